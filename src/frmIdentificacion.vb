''' <summary>
''' Maintains the CAT_IDENTIFICACION table through a form. Loading clears the editor and fills
''' GridMaster with every row of the table. Add, or a double-click on a row followed by Edit,
''' enables the name box and check box. OK validates the name, runs an INSERT or UPDATE, then clears
''' the editor and refills the grid. The shared opcion flag picks INSERT when True and UPDATE when
''' False, and idName holds the key of the row last double-clicked, so an edit depends on that
''' double-click.
''' </summary>
Public Class frmIdentificacion
    ''' <summary>
    ''' True only in add mode. Limpiar, llenarDatos and BtnEditar reset it to False, which makes
    ''' Guardar issue an UPDATE.
    ''' </summary>
    Dim opcion As Boolean
    ''' <summary>
    ''' Key read from the grid's first column, set only in llenarDatos; it becomes the WHERE value
    ''' of the UPDATE.
    ''' </summary>
    Dim idName As Integer
    Private Sub frmDestinoRecurso_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Iniciar()
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try

    End Sub
    ''' <summary>
    ''' Errors are shown rather than raised, so this returns True even after a failure.
    ''' </summary>
    Private Function Iniciar() As Boolean
        Try
            Call Limpiar()
            Call llenarGrid()
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try
        Iniciar = True

    End Function
    ''' <summary>
    ''' Disables both OK and Edit, so nothing can be saved until habilitar runs again.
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
        Try
            Dim cls As ClassCatalogos = New ClassCatalogos
            GridMaster.AllowUpdate = False
            cls.LlenaGrid("select * from CAT_IDENTIFICACION", GridMaster)
            ' These are the three columns that llenarDatos reads as key, name and active flag.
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
        Call Limpiar()
        Call habilitar()
        ' This must come after Limpiar, because Limpiar sets opcion back to False.
        opcion = True

    End Sub
    Private Function habilitar() As Boolean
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
        Call llenarDatos()
    End Sub
    Private Function llenarDatos() As Boolean
        Try

            idName = GridMaster.Columns(0).Value
            txtNombre.Text = GridMaster.Columns(1).Value
            ' A database null in the active column becomes 0, which leaves the box unchecked.
            chkActivo.Checked = IIf(IsDBNull(GridMaster.Columns(2).Value), 0, GridMaster.Columns(2).Value)
            BtnEditar.Enabled = True
            opcion = False
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try
        llenarDatos = True
    End Function

    Private Sub BtnEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditar.Click
        opcion = False
        Call habilitar()
    End Sub


    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Call Guardar()
    End Sub
    Private Function Guardar() As Boolean
        Dim cls As clsComplejo = New clsComplejo
        Dim sql As String
        Try
            If ValidarDatos() = True Then
                ' Doubling single quotes keeps the name inside the SQL literal; for example, a'b
                ' is written as a''b.
                Dim nombre As String = txtNombre.Text.Trim.Replace("'", "''")
                ' CheckState is Unchecked 0 or Checked 1, and that number is stored directly in
                ' Activo.
                Dim activo As Integer = chkActivo.CheckState

                If opcion = True Then
                    sql = "INSERT INTO CAT_IDENTIFICACION(Identificacion,Activo) "
                    sql = sql & " VALUES ('" & nombre & "', " & activo & ")"
                Else
                    sql = "UPDATE CAT_IDENTIFICACION SET Identificacion ='" & nombre & "',"
                    sql = sql & "Activo = " & activo & " WHERE IdIdentificacion =" & idName
                End If
                cls.sbGuardaModifica(sql)
                MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The reset and reload happen only after a successful save; an exception skips
                ' them and keeps the entered values.
                Call Limpiar()
                Call llenarGrid()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try
        Guardar = True
    End Function
    ''' <summary>
    ''' Returns the default False when the trimmed name is empty, for example three spaces, so
    ''' Guardar skips the save.
    ''' </summary>
    Private Function ValidarDatos() As Boolean
        Try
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
