''' <summary>
''' Lists the CAT_PLAZA rows in a grid and lets the user change the active flag of a chosen row.
''' Double-clicking a row copies its key, name and active value into the edit fields and enables the
''' edit button. Editing enables the checkbox and OK button, and OK validates, writes the update,
''' then clears the fields and reloads the grid. The idName field carries the selected key from the
''' double-click to the save. Errors in each step are shown in a message box rather than passed to
''' the caller.
''' </summary>
Public Class frmLocalidad

    Private Sub frmLocalidad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Iniciar()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the fields before loading the grid, so the form opens with nothing selected.
    ''' </summary>
    Private Function Iniciar() As Boolean
        Dim ok As Boolean = False
        Try
            Call Limpiar()
            Call llenarGrid()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ok = True
        Return ok
    End Function

    ''' <summary>
    ''' Returns the form to its idle state: both edit fields empty and disabled and both OK and edit
    ''' disabled, so a row must be double-clicked before anything can be saved.
    ''' </summary>
    Private Function Limpiar() As Boolean
        Dim ok As Boolean
        Try
            txtNombre.Enabled = False
            txtNombre.Text = ""
            chkActivo.Enabled = False
            chkActivo.Checked = False
            BtnOk.Enabled = False
            BtnEditar.Enabled = False
            opcion = False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return ok
    End Function

#Region "Metodos"
    ''' <summary>
    ''' Key of the row last double-clicked. Limpiar does not reset it, so it keeps the previous
    ''' selection.
    ''' </summary>
    Private idName As String
    Dim opcion As Boolean

    Private Function llenarGrid() As Boolean
        Dim ok As Boolean = False
        Try
            Dim oCat As New ClassCatalogos
            GridMaster.AllowUpdate = False
            ' The other methods read these columns by index: 0 is IDPLAZA, 1 is PLAZA and 3 is
            ' ACTIVO. Changing the select list order would shift what llenarDatos reads.
            oCat.LlenaGrid("select IDPLAZA,PLAZA,ALIASID,ACTIVO from CAT_PLAZA ORDER BY 1", GridMaster)
            GridMaster.Splits(0).DisplayColumns(0).AutoSize()
            GridMaster.Splits(0).DisplayColumns(1).AutoSize()
            GridMaster.Splits(0).DisplayColumns(2).AutoSize()
            GridMaster.Splits(0).DisplayColumns(3).AutoSize()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ok = True
        Return ok
    End Function
#End Region

#Region "Botones "

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub BtnAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Limpiar()
        habilitar()
        opcion = True
    End Sub

    ''' <summary>
    ''' Only the checkbox and OK are enabled, so txtNombre stays read-only and only the active flag
    ''' can change.
    ''' </summary>
    Private Function habilitar() As Boolean
        Dim ok As Boolean = False
        Try
            chkActivo.Enabled = True
            BtnOk.Enabled = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ok = True
        Return ok
    End Function

    Private Sub GridMaster_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaster.DoubleClick
        Call llenarDatos()
    End Sub

    Private Function llenarDatos() As Boolean
        Dim ok As Boolean = False
        Try
            ' Values come from the grid's current row, which the double-click has just selected.
            idName = GridMaster.Columns(0).Value
            txtNombre.Text = GridMaster.Columns(1).Value
            chkActivo.Checked = GridMaster.Columns(3).Value
            BtnEditar.Enabled = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ok = True
        Return ok
    End Function

    Private Sub BtnEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditar.Click
        opcion = False
        Call habilitar()
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Guardar()
    End Sub

    Private Function Guardar() As Boolean
        Dim ok As Boolean = False
        Dim oComplejo As New clsComplejo
        Try
            If ValidarDatos() = True Then
                Dim nombre, sql As String
                nombre = txtNombre.Text.Trim
                ' CheckState converts to 0 when unchecked and 1 when checked, which is written
                ' straight into the SQL.
                Dim Activo As Integer = chkActivo.CheckState
                sql = "UPDATE CAT_PLAZA SET "
                ' Single quotes in the key are doubled, so a key O'X becomes 'O''X' inside the SQL
                ' literal.
                sql &= "Activo = " & Activo & " WHERE IDPLAZA ='" & Replace(idName, "'", "''") & "'"
                oComplejo.sbGuardaModifica(sql)
                MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Call Limpiar()
                Call llenarGrid()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ok = True
        Return ok
    End Function

    Private Function ValidarDatos() As Boolean
        Dim ok As Boolean = False
        Try
            ' The name box is filled only by a double-click, so in practice this requires a row to
            ' be selected first.
            If txtNombre.Text.Trim = "" Then
                MessageBox.Show("Es Necesario Introducir el Nombre ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return ok
            End If
            ok = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return ok
    End Function

#End Region

End Class
