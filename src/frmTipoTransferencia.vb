''' <summary>
''' Maintains the CAT_TIPOTRANSFERENCIA catalog from a form: on load it clears the inputs and shows
''' the table's rows in GridMaster. The user either adds a new description or double-clicks a row
''' and edits it. The opcion field carries the mode set by those actions, True for insert and False
''' for update, and idName holds the id of the row last double-clicked. Guardar reads both to build
''' the SQL, then resets the form and reloads the grid. Each helper function shows caught exceptions
''' in a message box instead of passing them on.
''' </summary>
Public Class frmTipoTransferencia
    ''' <summary>
    ''' True only after Add, so Guardar inserts; Limpiar, a double-click and Edit set it False, so
    ''' Guardar updates the row in idName.
    ''' </summary>
    Dim opcion As Boolean
    ''' <summary>
    ''' Id read from column 0 of the double-clicked row; it keeps its default 0 until a row is
    ''' picked.
    ''' </summary>
    Dim idName As Integer

    Private Sub TipoTransferencia_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call Iniciar()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Function Iniciar() As Boolean
        Iniciar = False
        Try
            Call Limpiar()
            Call llenarGrid()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Iniciar = True
    End Function
    ''' <summary>
    ''' Puts the form back in read-only mode: text box, OK and Edit are disabled and the mode falls
    ''' back to update, so OK stays off until Add or Edit calls habilitar.
    ''' </summary>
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
        Llenargrid = False
        Try
            Dim data As New ClassCatalogos
            ' Rows can't be edited in the grid itself; changes go only through txtNombre and
            ' Guardar.
            GridMaster.AllowUpdate = False
            data.LlenaGrid("select * from CAT_TIPOTRANSFERENCIA", GridMaster)
            ' Only the first two columns are sized, matching llenarDatos, which reads column 0 as
            ' the id and column 1 as the description.
            GridMaster.Splits(0).DisplayColumns(0).AutoSize()
            GridMaster.Splits(0).DisplayColumns(1).AutoSize()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Llenargrid = True
    End Function

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub BtnAgregar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAgregar.Click
        Call Limpiar()
        habilitar()
        ' Set after the calls because Limpiar has just reset opcion to False.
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
            ' Columns(n).Value reads the grid's current row.
            idName = GridMaster.Columns(0).Value
            txtNombre.Text = GridMaster.Columns(1).Value
            BtnEditar.Enabled = True
            opcion = False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        llenarDatos = True
    End Function

    Private Sub BtnEditar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnEditar.Click
        ' Keeps the id and text loaded by llenarDatos; Edit is only enabled after a double-click
        ' has filled them.
        opcion = False
        habilitar()
    End Sub

    Private Sub BtnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        guardar()
    End Sub

    Private Function Guardar() As Boolean
        guardar = False
        Dim objGuardar As New clsComplejo
        Try
            If ValidarDatos() Then
                Dim strSql As String
                ' Doubling single quotes keeps the name inside one SQL literal, so A'B is sent as
                ' A''B.
                Dim name As String = txtNombre.Text.Trim.Replace("'", "''")
                If opcion = True Then
                    strSql = "INSERT INTO CAT_TIPOTRANSFERENCIA(DESCRIPCION)"
                    strSql = strSql + "VALUES ('" & name & "')"
                Else
                    strSql = "UPDATE CAT_TIPOTRANSFERENCIA SET DESCRIPCION ='" & name & "'"
                    ' idName is numeric, so it is appended without quotes, e.g. 5 gives "WHERE
                    ' IDTIPOTRANSFERENCIA =5".
                    strSql = strSql + " WHERE IDTIPOTRANSFERENCIA =" & idName
                End If
                objGuardar.sbGuardaModifica(strSql)
                MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Locks the inputs again and reloads the grid so the new or changed row appears.
                Call Limpiar()
                Call llenarGrid()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        guardar = True
    End Function
    Private Function ValidarDatos() As Boolean
        ValidarDatos = False
        Try
            ' Trim makes a name of only spaces count as empty; the function then returns False and
            ' Guardar skips the save.
            If txtNombre.Text.Trim = "" Then
                MessageBox.Show("Es Necesario Introducir el Nombre ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
            ValidarDatos = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function
End Class
