''' <summary>
''' Maintains the CAT_TIPOESTRUCTURACORP catalog: loading clears the editor and fills GridMaster
''' from the table. Double-clicking a row copies its id and description into the form, Editar
''' unlocks the text box for changing it, and Agregar unlocks it for a new entry. The opcion flag
''' carries the mode from those buttons to Guardar, which builds an INSERT when it is True and an
''' UPDATE keyed by idName otherwise, then clears and reloads the grid.
''' </summary>
Public Class frmEstructuraCorp
    Private opcion As Boolean
    ''' <summary>
    ''' Holds the first-column value of the last double-clicked row; Limpiar does not reset it, so
    ''' an update targets whichever row was picked last.
    ''' </summary>
    Private idName As Integer
    Private Sub frmEstructuraCorp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Iniciar()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Function Iniciar() As Boolean
        ' Errors are shown in the Catch and not rethrown, so this returns True even when a step
        ' fails.
        Iniciar = False
        Try
            Limpiar()
            llenarGrid()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Iniciar = True
    End Function
    Private Function Limpiar() As Boolean
        Try
            txtNombre.Enabled = False
            txtNombre.Text = ""
            BtnOk.Enabled = False
            BtnEditar.Enabled = False
            opcion = False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function
    Private Function llenarGrid() As Boolean
        llenarGrid = False
        Try
            Dim clscat As New ClassCatalogos
            ' Keeps the grid read-only; edits go through txtNombre and Guardar instead.
            GridMaster.AllowUpdate = False
            clscat.LlenaGrid("select * from CAT_TIPOESTRUCTURACORP", GridMaster)
            GridMaster.Splits(0).DisplayColumns(0).AutoSize()
            GridMaster.Splits(0).DisplayColumns(1).AutoSize()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        llenarGrid = True
    End Function
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
    Private Sub BtnAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAgregar.Click
        Limpiar()
        habilitar()
        ' Must follow Limpiar, which sets opcion back to False.
        opcion = True
    End Sub
    Private Function habilitar() As Boolean
        habilitar = False
        Try
            txtNombre.Enabled = True
            BtnOk.Enabled = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        habilitar = True
    End Function
    Private Sub GridMaster_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaster.DoubleClick
        llenarDatos()
    End Sub
    Private Function llenarDatos() As Boolean
        llenarDatos = False
        Try
            ' Reads the current row; a DBNull id cannot convert to Integer and ends in the Catch
            ' message.
            idName = GridMaster.Columns(0).Value
            txtNombre.Text = GridMaster.Columns(1).Value
            BtnEditar.Enabled = True
            opcion = False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        llenarDatos = True
    End Function
    Private Sub BtnEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditar.Click
        ' Stays in update mode, so Guardar writes to idName; only llenarDatos enables this button,
        ' so a row has been picked first.
        opcion = False
        habilitar()
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Guardar()
    End Sub
    Private Function Guardar() As Boolean
        Guardar = False
        Dim clscomp As New clsComplejo
        Try
            If ValidarDatos() = True Then
                Dim qry As String
                ' Doubling single quotes keeps the text inside the SQL literal, e.g. O'Neil
                ' becomes O''Neil.
                Dim strDescripcion As String = txtNombre.Text.Trim.Replace("'", "''")
                If opcion = True Then
                    qry = "INSERT INTO CAT_TIPOESTRUCTURACORP(DESCRIPCION)"
                    qry += "VALUES ('" & strDescripcion & "')"
                Else
                    qry = "UPDATE CAT_TIPOESTRUCTURACORP SET DESCRIPCION ='" & strDescripcion & "'"
                    qry += " WHERE IDTIPOESTCORP =" & idName
                End If
                ' If this throws, the Catch skips Limpiar and llenarGrid, so the typed text stays
                ' for another try.
                clscomp.sbGuardaModifica(qry)
                MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Limpiar()
                llenarGrid()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Guardar = True
    End Function
    Private Function ValidarDatos() As Boolean
        ValidarDatos = False
        Try
            ' Whitespace-only input counts as empty; Exit Try leaves the result False, so Guardar
            ' saves nothing.
            If txtNombre.Text.Trim = "" Then
                MessageBox.Show("Es Necesario Introducir el Nombre ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Try
            End If
            ValidarDatos = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function
End Class
