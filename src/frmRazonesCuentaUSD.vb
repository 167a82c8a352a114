''' <summary>
''' Maintains the CAT_RAZONCUENTAUSD catalog. It loads the table into GridMaster and lets the user
''' add or edit a row through txtNombre and chkActivo, then saves it with an INSERT or UPDATE
''' statement built in Guardar. Two fields carry state between events: opcion picks insert or
''' update, and idName holds the key of the row being edited. To edit, the user double-clicks a row,
''' presses Editar and then Ok. To add, the user presses Agregar and then Ok. After each save the
''' form is reset and the grid reloaded.
''' </summary>
Public Class frmRazonesCuentaUSD

    ''' <summary>
    ''' True makes Guardar run an INSERT, False an UPDATE. Limpiar, llenarDatos and BtnEditar all
    ''' set it back to False.
    ''' </summary>
    Dim opcion As Boolean
    ''' <summary>
    ''' Key of the row last double-clicked, read from grid column 0. It is used only in the UPDATE's
    ''' WHERE clause.
    ''' </summary>
    Dim idName As Integer

    Private Sub frmRazonesCuentaUSD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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
        Iniciar = True
    End Function

    ''' <summary>
    ''' Disables both inputs and both Ok and Editar, so nothing can be saved until Agregar, or a
    ''' double-click followed by Editar, enables them again.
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
        llenarGrid = False
        Try
            Dim cat As New ClassCatalogos()

            GridMaster.AllowUpdate = False
            ' The AutoSize calls need at least three columns, in the order llenarDatos reads them:
            ' id, name, active flag.
            cat.LlenaGrid("select * from CAT_RAZONCUENTAUSD", GridMaster)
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
        ' Limpiar runs first so the fields start empty. opcion is set last because Limpiar sets it
        ' to False.
        Limpiar()
        habilitar()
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
            ' Reads the grid's current row: column 0 is the id, 1 the name, 2 the active flag.
            idName = CInt(GridMaster.Columns(0).Value)
            opcion = False
            txtNombre.Text = GridMaster.Columns(1).Value
            chkActivo.Checked = CBool(GridMaster.Columns(2).Value)

            ' Only Editar is enabled here; the fields stay disabled until BtnEditar calls
            ' habilitar.
            BtnEditar.Enabled = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        llenarDatos = True
    End Function

    Private Sub BtnEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditar.Click
        ' Keeps update mode, so the save targets the idName taken from the last double-click.
        opcion = False
        habilitar()
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Guardar()
    End Sub

    Private Function Guardar() As Boolean
        Guardar = False
        Dim cat As New clsComplejo()
        Try
            If ValidarDatos() = True Then

                Dim sSQL As String
                ' Single quotes are doubled so the name stays inside the quoted SQL literal, e.g.
                ' O'Brien becomes O''Brien.
                Dim StrNombre As String = txtNombre.Text.Trim().Replace("'", "''")
                ' CheckState converts to 0 when unchecked and 1 when checked.
                Dim boolActivo As Integer = CInt(chkActivo.CheckState)

                If opcion = True Then
                    'Inserta
                    sSQL = "INSERT INTO CAT_RAZONCUENTAUSD(RAZONCUENTAUSD,ACTIVO) "
                    sSQL = sSQL & " VALUES ('" & StrNombre & "', " & boolActivo & ")"
                Else
                    'actualiza
                    sSQL = "UPDATE CAT_RAZONCUENTAUSD SET RAZONCUENTAUSD ='" & StrNombre & "',"
                    sSQL = sSQL & "ACTIVO = " & boolActivo & " WHERE IDRAZONCUENTAUSD =" & idName
                End If

                cat.sbGuardaModifica(sSQL)
                MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Clears and disables the fields, then reloads the grid so the saved row appears.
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
            ' The only check is that the name is not blank after trimming; the active flag is not
            ' validated.
            If txtNombre.Text.Trim() = "" Then
                MessageBox.Show("Es Necesario Introducir el Nombre ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                ValidarDatos = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Function

End Class
