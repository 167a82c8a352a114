''' <summary>
''' Maintains the account-type catalog stored in CAT_TIPOCUENTA: a grid lists every row, and the
''' edit fields feed an insert or an update. Agregar clears and unlocks the fields for a new row,
''' while double-clicking the grid copies the current row into the fields and enables Editar, which
''' unlocks them to change that row. Ok validates the name, builds the SQL statement from the fields
''' and runs it through clsComplejo, then clears the form and reloads the grid. Two form fields
''' carry state between these handlers: the insert/update mode and the key of the loaded row.
''' </summary>
Public Class frmTipoCuenta
    ''' <summary>
    ''' True makes Guardar build an INSERT, False an UPDATE. Only BtnAgregar sets it to True;
    ''' Limpiar, llenarDatos and BtnEditar set it back to False.
    ''' </summary>
    Dim opcion As Boolean
    ''' <summary>
    ''' Key of the row last loaded by llenarDatos, used in the WHERE clause of the UPDATE.
    ''' </summary>
    Dim idName As Integer
    Private Sub frmTipoCuenta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Iniciar()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Function Iniciar() As Boolean
        Iniciar = False

        Try
            Limpiar()
            llenarGrid()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


        ' Errors are shown and caught inside the Try, so the function still returns True after a
        ' failure.
        Iniciar = True
    End Function
    Private Function Limpiar() As Boolean
        Limpiar = Nothing
        Try

            txtNombre.Enabled = False
            txtNombre.Text = ""
            chkActivo.Enabled = False
            chkActivo.Checked = False
            BtnOk.Enabled = False
            BtnEditar.Enabled = False
            ' Resetting here means the next save is an update unless Agregar sets the mode again.
            opcion = False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function
    Private Function llenarGrid() As Boolean
        llenarGrid = False
        Try
            Dim obj As New ClassCatalogos
            GridMaster.AllowUpdate = False
            ' Later code relies on the column order of this query: 0 is the key, 1 the name and 2
            ' the active flag.
            obj.LlenaGrid("select * from CAT_TIPOCUENTA", GridMaster)

            GridMaster.Splits(0).DisplayColumns(0).AutoSize()
            GridMaster.Splits(0).DisplayColumns(1).AutoSize()


            GridMaster.Splits(0).DisplayColumns(2).AutoSize()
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
        ' Must come after Limpiar, which sets opcion back to False.
        opcion = True
    End Sub
    Private Function habilitar() As Boolean
        habilitar = False
        Try

            txtNombre.Enabled = True
            chkActivo.Enabled = True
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
            ' Reads cells from the grid's current row, which is the row that was double-clicked.
            idName = GridMaster.Columns.Item(0).Value
            txtNombre.Text = GridMaster.Columns.Item(1).Value
            chkActivo.Checked = GridMaster.Columns.Item(2).Value

            BtnEditar.Enabled = True
            opcion = False

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        llenarDatos = True
    End Function

    Private Sub BtnEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditar.Click
        opcion = False
        habilitar()
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Guardar()
    End Sub
    Private Function Guardar() As Boolean
        Guardar = False
        Dim obj As New clsComplejo

        Try
            If ValidarDatos() = True Then
                ' Doubling quotes keeps the name inside the SQL string literal; for example,
                ' O'Neil becomes O''Neil.
                Dim tipocuenta As String = txtNombre.Text.Trim.Replace("'", "''")
                ' The CheckState enum stores Unchecked as 0 and Checked as 1.
                Dim activo As Integer = chkActivo.CheckState
                Dim sqlins As String
                If opcion = True Then
                    sqlins = "INSERT INTO CAT_TIPOCUENTA(TIPOCUENTA,ACTIVO) "
                    sqlins += " VALUES ('" & tipocuenta & "', " & activo & ")"
                Else
                    sqlins = "UPDATE CAT_TIPOCUENTA SET TIPOCUENTA ='" & tipocuenta & "',"
                    ' Without a prior double-click, idName still holds its default of 0.
                    sqlins += "ACTIVO = " & activo & " WHERE IDTIPOCUENTA =" & idName

                End If

                obj.sbGuardaModifica(sqlins)
                MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Clears the form before reloading the grid, so the saved row appears and the
                ' fields are locked again.
                Limpiar()
                llenarGrid()
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Guardar = True
    End Function

    Private Function ValidarDatos() As Boolean
        Dim bln As Boolean = False
        Try

            If txtNombre.Text.Trim = "" Then
                MessageBox.Show("Es Necesario Introducir el Nombre ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Leaves bln as False, so Guardar skips the save.
                Exit Function
            End If

            bln = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return bln
    End Function
End Class
