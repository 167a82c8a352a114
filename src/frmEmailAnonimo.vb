''' <summary>
''' Lists the rows of the EMailReporteAnonimo table in GridMaster and lets the user add an address
''' or edit the double-clicked one, each with an active flag. The opcion field chooses the save:
''' True (set by BtnAgregar) builds an INSERT, and False (set by Limpiar, llenarDatos and BtnEditar)
''' builds an UPDATE of row idName. BtnEditar stays disabled until a grid double-click loads a row.
''' After a successful save the inputs are reset and the grid is reloaded.
''' </summary>
Public Class frmEmailAnonimo
    ''' <summary>
    ''' True means the next save inserts a row; False means it updates the row with Id idName.
    ''' </summary>
    Dim opcion As Boolean
    ''' <summary>
    ''' Id taken from column 0 of the grid's current row; only llenarDatos sets it, so it keeps its
    ''' last value (0 at start).
    ''' </summary>
    Dim idName As Integer
    Private Sub frmEmailAnonimo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Iniciar()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True even when a step raised, because each error is only shown in a message box.
    ''' </summary>
    Private Function Iniciar() As Boolean
        Dim res As Boolean = False
        Try
            Limpiar()
            llenarGrid()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        res = True
        Return res
    End Function

    ''' <summary>
    ''' Puts the form back in its read-only state and into update mode; with no Return it yields the
    ''' default False.
    ''' </summary>
    Private Function Limpiar() As Boolean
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
    End Function

    Private Function llenarGrid() As Boolean
        Dim res As Boolean = False
        Try
            Dim clase As New ClassCatalogos
            GridMaster.AllowUpdate = False
            ' Later code reads columns by index, so this order must stay Id, Email, Estatus.
            clase.LlenaGrid("select Id,EMail_RA as Email, Estatus from EMailReporteAnonimo", GridMaster)

            GridMaster.Splits(0).DisplayColumns(0).AutoSize()
            GridMaster.Splits(0).DisplayColumns(1).AutoSize()
            GridMaster.Splits(0).DisplayColumns(2).AutoSize()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        res = True
        Return res
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub BtnAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAgregar.Click
        Limpiar()
        habilitar()
        ' Limpiar has just cleared opcion, so setting it here, after the reset, is what makes the
        ' next save an INSERT.
        opcion = True
    End Sub

    Private Function habilitar() As Boolean
        Dim res As Boolean = False
        Try
            txtNombre.Enabled = True
            chkActivo.Enabled = True
            BtnOk.Enabled = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        res = True
        Return res
    End Function

    Private Sub GridMaster_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaster.DoubleClick
        llenarDatos()
    End Sub
    Private Function llenarDatos() As Boolean
        Dim res As Boolean = False
        Try
            ' Columns(n).Value reads the grid's current row, which is the double-clicked one;
            ' Estatus is converted to Boolean for the check box.
            idName = GridMaster.Columns(0).Value
            txtNombre.Text = GridMaster.Columns(1).Value
            chkActivo.Checked = GridMaster.Columns(2).Value
            BtnEditar.Enabled = True
            opcion = False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        res = True
        Return res
    End Function

    Private Sub BtnEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditar.Click
        ' Reuses idName from the last double-click, so the UPDATE targets that row.
        opcion = False
        habilitar()
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Guardar()
    End Sub
    Private Function Guardar() As Boolean
        Dim res As Boolean = False

        Dim clase As New clsComplejo
        Try
            If (ValidarDatos() = True) Then
                Dim sQueryIns As String
                ' Doubling single quotes keeps the text inside the SQL literal, e.g. O'Neil
                ' becomes O''Neil.
                Dim i As String = txtNombre.Text.Trim.Replace("'", "''")
                ' CheckState Checked converts to 1 and Unchecked to 0, the value stored in
                ' estatus.
                Dim c As Integer = chkActivo.CheckState

                If (opcion) Then
                    sQueryIns = "INSERT INTO EMailReporteAnonimo(email_ra,estatus) "
                    sQueryIns = sQueryIns & " VALUES ('" & i & "', " & c & ")"
                Else
                    sQueryIns = "UPDATE EMailReporteAnonimo SET email_ra ='" & i & "',"
                    sQueryIns = sQueryIns & "estatus = " & c & " WHERE id =" & idName
                End If
                clase.sbGuardaModifica(sQueryIns)
                MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Skipped when sbGuardaModifica throws, so the form keeps its inputs for another
                ' try.
                Limpiar()
                llenarGrid()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        res = True
        Return res
    End Function
    Private Function ValidarDatos() As Boolean
        Dim res As Boolean = False
        Try
            ' Only blank or whitespace-only input is rejected.
            If (txtNombre.Text.Trim = "") Then
                MessageBox.Show("Es necesario introducir el E-mail ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
            res = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return res
    End Function
End Class
