''' <summary>
''' Maintains the account-purpose catalog table CAT_PROPOSITOCUENTA through a form. On load it
''' resets the editor controls and fills the grid from the table. The flag opcion chooses between
''' insert and update. Agregar clears the controls and sets the flag True, while a grid double-click
''' copies the current row into the controls, keeps its id in idName and sets it False. Ok validates
''' the name, builds the SQL statement and passes it to clsComplejo.sbGuardaModifica, then clears
''' the controls and reloads the grid. Each helper function catches its own exceptions and shows the
''' message instead of passing it on.
''' </summary>
Public Class frmPropositoCuenta
    ''' <summary>
    ''' True makes the next save an INSERT; False makes it an UPDATE of the row whose id is in
    ''' idName.
    ''' </summary>
    Dim opcion As Boolean
    ''' <summary>
    ''' Set only by llenarDatos and read only in the UPDATE's WHERE clause.
    ''' </summary>
    Dim idName As Integer

    Private Sub frmPropositoCuenta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.Iniciar()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' resultado is set after the Try block, so True comes back even when a step failed; the other
    ''' helper functions follow the same pattern.
    ''' </summary>
    Private Function Iniciar() As Boolean
        Dim resultado As Boolean = False
        Try
            Call Me.Limpiar()
            Call Me.llenarGrid()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        resultado = True
        Return resultado
    End Function

    ''' <summary>
    ''' Leaves the form read-only with Ok and Editar disabled, so nothing can be saved until
    ''' Agregar, or a double-clicked row followed by Editar, enables the controls again.
    ''' </summary>
    Private Function Limpiar() As Boolean
        Try
            Me.txtNombre.Enabled = False
            Me.txtNombre.Text = ""
            Me.chkActivo.Enabled = False
            Me.chkActivo.Checked = False
            Me.BtnOk.Enabled = False
            Me.BtnEditar.Enabled = False
            opcion = False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function

    Private Function llenarGrid() As Boolean
        Dim resultado As Boolean = False
        Try
            Dim clsCatalogos As New CLIENTE.ClassCatalogos
            ' The grid is kept read-only, so edits only go through the text box and check box.
            Me.GridMaster.AllowUpdate = False
            clsCatalogos.LlenaGrid("select * from CAT_PROPOSITOCUENTA", Me.GridMaster)
            ' Assumes at least three columns, the same positions llenarDatos reads.
            Me.GridMaster.Splits(0).DisplayColumns(0).AutoSize()
            Me.GridMaster.Splits(0).DisplayColumns(1).AutoSize()
            Me.GridMaster.Splits(0).DisplayColumns(2).AutoSize()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        resultado = True
        Return resultado
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub BtnAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAgregar.Click
        Call Me.Limpiar()
        Call Me.habilitar()
        ' Must come after Limpiar, which resets opcion to False.
        opcion = True
    End Sub

    Private Function habilitar() As Boolean
        Dim resultado As Boolean = False
        Try
            Me.txtNombre.Enabled = True
            Me.chkActivo.Enabled = True
            Me.BtnOk.Enabled = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        resultado = True
        Return resultado
    End Function

    Private Sub GridMaster_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaster.DoubleClick
        Call Me.llenarDatos()
    End Sub

    Private Function llenarDatos() As Boolean
        Dim resultado As Boolean = False
        Try
            ' Cells are read by position from the current row: 0 is the id, 1 the name, 2 the
            ' active flag.
            idName = Me.GridMaster.Columns(0).Value
            Me.txtNombre.Text = Me.GridMaster.Columns(1).Value
            Me.chkActivo.Checked = Me.GridMaster.Columns(2).Value
            ' Only Editar is enabled here; the text box stays locked until it is clicked.
            Me.BtnEditar.Enabled = True
            opcion = False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        resultado = True
        Return resultado
    End Function

    Private Sub BtnEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditar.Click
        opcion = False
        Call Me.habilitar()
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Call Me.Guardar()
    End Sub

    Private Function Guardar() As Boolean
        Dim resultado As Boolean = False
        Dim Complejo As clsComplejo = New clsComplejo
        Try
            If Me.ValidarDatos() Then
                Dim Query As String
                ' Trims the name and doubles single quotes so it stays inside the SQL string
                ' literal; O'Neil becomes O''Neil.
                Dim nombre As String = Me.txtNombre.Text.Trim.Replace("'", "''")
                ' The CheckState enum becomes a number: Unchecked gives 0 and Checked gives 1.
                Dim activo As Integer = Me.chkActivo.CheckState
                If opcion Then
                    Query = "INSERT INTO CAT_PROPOSITOCUENTA(PROPOSITOCUENTA,ACTIVO) "
                    Query = Query + " VALUES ('" + nombre + "', " & activo & ")"
                Else
                    Query = "UPDATE CAT_PROPOSITOCUENTA SET PROPOSITOCUENTA ='" + nombre + "',"
                    Query = Query + "ACTIVO = " & activo & " WHERE IDPROPOSITOCUENTA =" & idName
                End If
                Complejo.sbGuardaModifica(Query)
                MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Clearing resets opcion, and reloading makes the new or changed row show up in
                ' the grid.
                Limpiar()
                llenarGrid()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        resultado = True
        Return resultado
    End Function

    Private Function ValidarDatos() As Boolean
        Dim resultado As Boolean = False
        Try
            ' A name made only of spaces also fails; Exit Function returns resultado while it is
            ' still False.
            If Me.txtNombre.Text.Trim = "" Then
                MessageBox.Show("Es Necesario Introducir el Nombre ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Exit Function
            End If
            resultado = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return resultado
    End Function
End Class
