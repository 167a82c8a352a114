Imports System.Data.SqlClient
Public Class frmInstrumento
    ''' <summary>
    ''' Chooses the statement Guardar builds. BtnAgregar sets it to True for an INSERT. Limpiar,
    ''' llenarDatos and BtnEditar reset it to False, which means an UPDATE of the row in idName.
    ''' </summary>
    Private opcion As Boolean
    ''' <summary>
    ''' Id of the row picked in the grid, read from column 0 by llenarDatos. The UPDATE in Guardar
    ''' uses it in its WHERE clause. Until a row is double-clicked it keeps its last value, which
    ''' starts at 0.
    ''' </summary>
    Private idName As Integer
    Private Sub frmActividadVulnerable_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Iniciar()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True even when Limpiar or llenarGrid failed, because their errors are shown and
    ''' swallowed inside them.
    ''' </summary>
    Private Function Iniciar() As Boolean
        Dim _Resultado As Boolean = False
        Try
            Limpiar()
            llenarGrid()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        _Resultado = True
        Return _Resultado
    End Function
    ''' <summary>
    ''' Puts the form back into its idle state. After load or a save, the user must press Agregar or
    ''' double-click a row before anything can be saved.
    ''' </summary>
    Private Function Limpiar() As Boolean
        Dim _Resultado As Boolean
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
        Return _Resultado
    End Function
    Private Function llenarGrid() As Boolean
        Dim _resultado As Boolean = False
        Try
            Dim objCatalogos As New ClassCatalogos()
            ' The grid is read-only, so all edits go through txtNombre and chkActivo.
            GridMaster.AllowUpdate = False

            objCatalogos.LlenaGrid("select * from CAT_INSTRUMENTO", GridMaster)

            ' Only the first three display columns are sized. llenarDatos reads these same columns
            ' as id, name and active flag.
            GridMaster.Splits(0).DisplayColumns(0).AutoSize()
            GridMaster.Splits(0).DisplayColumns(1).AutoSize()
            GridMaster.Splits(0).DisplayColumns(2).AutoSize()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        _resultado = True
        Return _resultado
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
    Private Sub BtnAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAgregar.Click
        ' Limpiar resets opcion to False, so opcion must be set to True after these calls, not
        ' before them.
        Limpiar()
        habilitar()
        opcion = True
    End Sub
    Private Function habilitar() As Boolean
        Dim _Resultado As Boolean = False
        Try
            txtNombre.Enabled = True
            chkActivo.Enabled = True
            BtnOk.Enabled = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        _Resultado = True
        Return _Resultado
    End Function
    Private Sub GridMaster_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaster.DoubleClick
        llenarDatos()
    End Sub
    Private Function llenarDatos() As Boolean
        Dim _Resultado As Boolean = False
        Try
            ' A null or non-numeric id makes CInt throw. The Catch then shows the message, and the
            ' remaining fields are left unchanged.
            idName = CInt(GridMaster.Columns(0).Value)
            txtNombre.Text = CStr(GridMaster.Columns(1).Value)
            ' DBNull is tested first because CBool would throw on it, so a null flag shows as
            ' unchecked.
            chkActivo.Checked = Not IsDBNull(GridMaster.Columns(2).Value) AndAlso CBool(GridMaster.Columns(2).Value)
            BtnEditar.Enabled = True
            opcion = False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        _Resultado = True
        Return _Resultado
    End Function
    ''' <summary>
    ''' BtnEditar is only enabled by llenarDatos, so by the time it is clicked idName already refers
    ''' to a grid row.
    ''' </summary>
    Private Sub BtnEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditar.Click
        opcion = False
        habilitar()
    End Sub
    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Guardar()
    End Sub
    Private Function Guardar() As Boolean
        Dim _resultado As Boolean = False
        Dim objComplejo As New clsComplejo
        Try
            If ValidarDatos() Then
                Dim _query As String
                ' Single quotes are doubled so the name stays inside the SQL string literal, e.g.
                ' ab'c becomes ab''c.
                Dim _nombre As String = txtNombre.Text.Trim.Replace("'", "''")
                ' A Checked box gives 1 and an Unchecked box gives 0.
                Dim _activo As Integer = CInt(chkActivo.CheckState)
                If opcion Then
                    _query = "INSERT INTO CAT_INSTRUMENTO(INSTRUMENTO,Activo) "
                    _query += " VALUES ('" + _nombre + "', " + CStr(_activo) + ")"
                Else
                    _query = "UPDATE CAT_INSTRUMENTO SET INSTRUMENTO ='" + _nombre + "',"
                    _query += "Activo = " + CStr(_activo) + " WHERE IDINSTRUMENTO =" + CStr(idName)
                End If
                ' If this call throws, the success message, Limpiar and the grid refresh are all
                ' skipped, and the form keeps its entered values.
                objComplejo.sbGuardaModifica(_query)
                MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Limpiar()
                llenarGrid()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' Returns True whether validation passed, failed, or the save threw.
        _resultado = True
        Return _resultado
    End Function
    Private Function ValidarDatos() As Boolean
        Dim _resultado As Boolean = False
        Try
            ' A name made only of spaces is rejected. Exit Function returns _resultado, which is
            ' still False, so Guardar saves nothing.
            If txtNombre.Text.Trim = "" Then
                MessageBox.Show("Es Necesario Introducir el Nombre ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
            _resultado = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return _resultado
    End Function
End Class
