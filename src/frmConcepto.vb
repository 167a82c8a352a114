''' <summary>
''' A Windows form that maintains the CAT_CONCEPTO catalog: it lists the rows in a grid and lets the
''' user add a new description or edit an existing one. The opcion field chooses between insert and
''' update. The add button sets it to True, and a grid double-click or the edit button sets it to
''' False. idName holds the key of the row loaded from the grid. Saving validates the text box,
''' builds the SQL statement, passes it to clsComplejo, then resets the controls and reloads the
''' grid.
''' </summary>
Public Class frmConcepto


    ''' <summary>
    ''' True makes the next save insert a new row; False makes it update the row whose key is in
    ''' idName.
    ''' </summary>
    Private opcion As Boolean
    ''' <summary>
    ''' Key read from column 0 of the grid's current row; it is used only in the UPDATE statement.
    ''' </summary>
    Private idName As Integer
    Private Sub frmConcepto_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Iniciar()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Function Iniciar() As Boolean
        Dim flag As Boolean = False
        Try
            ' Puts the form in its idle state (text box and save button disabled, update mode)
            ' before the rows are loaded.
            Limpiar()
            llenarGrid()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        flag = True
        Return flag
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
        Dim flag As Boolean = False
        Try
            Dim objCat As New ClassCatalogos
            ' The grid is read-only; changes go through the text box and Guardar instead.
            GridMaster.AllowUpdate = False
            objCat.LlenaGrid("select * from CAT_CONCEPTO", GridMaster)
            ' Both autosize calls assume the query returns at least two columns, key first and
            ' description second, the same order llenarDatos reads.
            GridMaster.Splits(0).DisplayColumns(0).AutoSize()
            GridMaster.Splits(0).DisplayColumns(1).AutoSize()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        flag = True
        Return flag
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()

    End Sub

    Private Sub BtnAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAgregar.Click
        ' Limpiar resets opcion to False, so opcion must be set to True after these calls for the
        ' save to insert.
        Limpiar()
        habilitar()
        opcion = True


    End Sub
    Private Function habilitar() As Boolean
        Dim flag As Boolean = False
        Try
            txtNombre.Enabled = True
            BtnOk.Enabled = True

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        flag = True
        Return flag
    End Function

    Private Sub GridMaster_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaster.DoubleClick
        llenarDatos()

    End Sub
    Private Function llenarDatos() As Boolean
        Dim flag As Boolean = False
        Try
            ' Loads the current grid row into the form. Editing becomes possible only after this,
            ' which ensures idName holds a key before an update.
            idName = GridMaster.Columns(0).Value
            txtNombre.Text = GridMaster.Columns(1).Value
            BtnEditar.Enabled = True
            opcion = False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        flag = True
        Return flag
    End Function

    Private Sub BtnEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditar.Click
        ' Zero converts to False, so the save updates the row loaded by the double-click.
        opcion = 0
        habilitar()

    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Guardar()
    End Sub
    Private Function Guardar() As Boolean
        Dim flag As Boolean = False
        Dim objCliente As New clsComplejo
        Try
            If ValidarDatos() Then
                Dim sql As String
                ' Single quotes are doubled, so O'Neil becomes O''Neil inside the SQL string
                ' literal.
                Dim name As String = txtNombre.Text.Trim.Replace("'", "''")
                If opcion Then
                    sql = "INSERT INTO CAT_CONCEPTO(DESCRIPCION)"
                    sql += "VALUES ('" & name & "')"

                Else
                    sql = "UPDATE CAT_CONCEPTO SET DESCRIPCION ='" & name & "'"
                    sql += " WHERE IDCONCEPTO =" & idName

                End If
                objCliente.sbGuardaModifica(sql)
                MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' After a save, the form returns to idle and the grid is reloaded so the new or
                ' changed row appears.
                Limpiar()
                llenarGrid()

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        flag = True
        Return flag
    End Function
    Private Function ValidarDatos() As Boolean
        Dim flag = False
        Try

            ' Text made only of spaces counts as empty. Exit Try skips setting flag, so the method
            ' returns False and Guardar does nothing.
            If txtNombre.Text.Trim = "" Then

                MessageBox.Show("Es Necesario Introducir el Nombre ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Try
            End If
            flag = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return flag
    End Function


End Class
