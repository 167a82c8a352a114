''' <summary>
''' Maintains the CAT_RELACION catalog: it loads every row into GridMaster, lets the user add a new
''' row or edit a double-clicked one, and saves the result with an INSERT or UPDATE. The opcion
''' field chooses the statement: Agregar sets it True for insert, while a grid double-click or
''' Editar leaves it False for an update of the row whose key is held in idName. Limpiar disables
''' the inputs and resets opcion, habilitar enables them, and after a save the form clears and
''' reloads the grid. Errors are shown in message boxes and not passed on.
''' </summary>
Public Class frmRelacionCuenta
    ''' <summary>
    ''' True makes the next save an INSERT; False makes it an UPDATE of the row in idName.
    ''' </summary>
    Dim opcion As Boolean
    ''' <summary>
    ''' Key of the row last loaded by llenarDatos; it is used only in the UPDATE WHERE clause.
    ''' </summary>
    Dim idName As Integer
    Private Sub frmRelacionCuenta_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Iniciar()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    Private Function Iniciar() As Boolean
        ' The result becomes True even when a step fails, because the catch only shows the
        ' message.
        Iniciar = False
        Try
            Call Limpiar()
            Call llenarGrid()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Iniciar = True
    End Function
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
        llenarGrid = False
        Try
            Dim catalogos As New ClassCatalogos
            GridMaster.AllowUpdate = False
            catalogos.LlenaGrid("select * from CAT_RELACION", GridMaster)
            ' Sizes the three columns that llenarDatos reads: 0 key, 1 name, 2 active flag.
            GridMaster.Splits(0).DisplayColumns(0).AutoSize()
            GridMaster.Splits(0).DisplayColumns(1).AutoSize()
            GridMaster.Splits(0).DisplayColumns(2).AutoSize()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return True
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub BtnAgregar_Click(sender As Object, e As EventArgs) Handles BtnAgregar.Click
        ' Limpiar sets opcion to False, so opcion must be set True after it.
        call Limpiar()

        Call habilitar()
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
        Return True
    End Function

    Private Sub GridMaster_DoubleClick(sender As Object, e As EventArgs) Handles GridMaster.DoubleClick
        llenarDatos()
    End Sub

    Private Function llenarDatos() As Boolean
        llenarDatos = False
        Try
            ' Reads the grid's current row, and the value in column 2 is converted to Boolean for
            ' the checkbox.
            idName = GridMaster.Columns(0).Value
            txtNombre.Text = GridMaster.Columns(1).Value
            chkActivo.Checked = GridMaster.Columns(2).Value
            opcion = False
            BtnEditar.Enabled = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return True
    End Function

    Private Sub BtnEditar_Click(sender As Object, e As EventArgs) Handles BtnEditar.Click
        ' Stays in update mode, and BtnEditar is only enabled after llenarDatos has stored idName.
        opcion = False
        Call habilitar()
    End Sub

    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        Call Guardar()
    End Sub

    Private Function Guardar() As Boolean
        Guardar = False
        Dim funciones As New clsComplejo
        Try
            If ValidarDatos() Then
                Dim Sql As String
                ' Doubling single quotes keeps the name inside the SQL literal, so O'Neil becomes
                ' O''Neil.
                Dim nombre = txtNombre.Text.Trim.Replace("'", "''")
                ' CheckState as an Integer gives 0 when unchecked and 1 when checked.
                Dim chk As Integer = chkActivo.CheckState

                If opcion = True Then 'nuevo
                    Sql = "INSERT INTO CAT_RELACION(RELACION,ACTIVO) "

                    Sql += " VALUES ('" & nombre & "', " & chk & ")"

                Else 'editar
                    Sql = "UPDATE CAT_RELACION SET RELACION ='" & nombre & "',"
                    Sql += "ACTIVO = " & chk & " WHERE IDRELACION =" & idName

                End If
                'ejecutar SQL
                funciones.sbGuardaModifica(Sql)
                MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Clears and reloads so the grid shows the saved row and the inputs are disabled
                ' again.
                Limpiar()
                llenarGrid()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return True
    End Function

    Private Function ValidarDatos() As Boolean
        ValidarDatos = False
        Try
            ' A name of only spaces trims to empty and fails, and the function then returns False
            ' from its first assignment.
            If txtNombre.Text.Trim = "" Then
                MessageBox.Show("Es Necesario Introducir el Nombre ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function
End Class
