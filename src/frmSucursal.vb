''' <summary>
''' Maintains a catalogue of branches stored in CAT_SUCURSAL. On load it clears and locks the edit
''' fields, fills the state combo and loads the branch list into the grid. Picking a state reloads
''' the plaza combo for that state, and double-clicking a grid row copies that row into the fields
''' and remembers its key. The form-level opcion flag decides whether saving inserts a new row
''' (Agregar) or updates the remembered row (Editar or a double-click). After a successful save the
''' fields are cleared and the grid is reloaded.
''' </summary>
Public Class frmSucursal

    Private Sub frmSucursal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            Call Iniciar()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' True makes the next save an INSERT; False makes it an UPDATE of the row whose key is in
    ''' idName.
    ''' </summary>
    Private opcion As Boolean
    ''' <summary>
    ''' Key (IDSUCURSAL) of the row last loaded by llenarDatos; it becomes the WHERE value of the
    ''' UPDATE built in Guardar.
    ''' </summary>
    Private idName As Integer
    ''' <summary>
    ''' Flag is set to True after the Try block, so this and the other Boolean helpers return True
    ''' even when an error message was shown.
    ''' </summary>
    Private Function Iniciar() As Boolean
        Dim Flag As Boolean = False
        Try

            Call Limpiar()
            Call llenarComboEdo()
            Call llenarGrid()


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Flag = True
        Return Flag
    End Function
    Private Function llenarComboEdo() As Boolean
        Dim Flag As Boolean = False
        Dim oCombos As New clsComplejo
        Try
            ' Resetting the index to -1 after filling leaves no state chosen, so llenarComboPlaza,
            ' run from the value-change handler, loads no plazas until the user picks a state.
            Call oCombos.sbLlenaCombo("sp_ConsultarEstado ", cboEstado)
            cboEstado.SelectedIndex = -1
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Flag = True
        Return Flag
    End Function
    Private Function llenarComboPlaza() As Boolean
        Dim Flag As Boolean = False
        Dim oCombos As New clsComplejo
        Try
            ' With a state selected, its numeric value is appended to the query; for example,
            ' state 9 yields "... where idestado = 9". Unlike the other helpers, errors here are
            ' swallowed without a message.
            If cboEstado.SelectedIndex <> -1 Then
                Call oCombos.sbLlenaCombo("SELECT ALIASID as Clave, PLAZA as Nombre  from cat_plaza where idestado = " & CInt(cboEstado.SelectedValue), cboPlaza)
                cboPlaza.SelectedIndex = -1
            End If

        Catch ex As Exception
        End Try
        Flag = True
        Return Flag
    End Function
    ''' <summary>
    ''' Puts the form in its idle, read-only state. It also resets opcion to False, so a caller that
    ''' wants insert mode must set the flag after calling this.
    ''' </summary>
    Private Function Limpiar() As Boolean
        Try
            txtNombre.Enabled = False
            txtNombre.Text = ""
            chkActivo.Enabled = False
            chkActivo.Checked = False
            txtAlias.Enabled = False
            txtAlias.Text = ""
            txtCP.Enabled = False
            txtCP.Text = ""
            cboEstado.SelectedIndex = -1
            cboEstado.Enabled = False
            cboPlaza.SelectedIndex = -1
            cboPlaza.Enabled = False
            BtnOk.Enabled = False
            BtnEditar.Enabled = False
            opcion = False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Function


    Private Function llenarGrid() As Boolean
        Dim Flag As Boolean = False
        Try

            Dim Sql As String
            Dim o As New ClassCatalogos

            ' The column order fixes the indexes used by the hiding code and by llenarDatos: 0
            ' IDSUCURSAL, 1 IDESTADO, 4 IDPLAZA, 6 name, 7 alias, 8 ACTIVO, 9 CODIGOPOSTAL.
            ' Reordering the select shifts them all. The inner joins leave out branches whose
            ' state or plaza has no match.
            Sql = "select CS.IDSUCURSAL,CS.IDESTADO,CE.ESTADO,CS.IDCATALOGO,CS.IDPLAZA,CP.PLAZA,CS.NOMBRESUCURSAL,CS.ALIAS,CS.ACTIVO,CS.CODIGOPOSTAL "
            Sql = Sql & "from CAT_SUCURSAL CS "
            Sql = Sql & " INNER JOIN CAT_ESTADO CE ON CS.IDESTADO = CE.IDESTADO "
            Sql = Sql & " INNER JOIN CAT_PLAZA CP ON CS.IDPLAZA = CP.ALIASID ORDER BY 1 ASC "

            ' The grid is read-only; edits go through the text fields instead.
            GridMaster.AllowUpdate = False

            Call o.LlenaGrid(Sql, GridMaster)

            GridMaster.Splits(0).DisplayColumns(0).AutoSize()
            ' Hides the raw state id and IDCATALOGO, since their readable counterparts or fixed
            ' values need no display.
            GridMaster.Splits(0).DisplayColumns(1).Visible = False
            GridMaster.Splits(0).DisplayColumns(2).AutoSize()
            GridMaster.Splits(0).DisplayColumns(3).Visible = False
            GridMaster.Splits(0).DisplayColumns(4).AutoSize()
            GridMaster.Splits(0).DisplayColumns(5).AutoSize()
            GridMaster.Splits(0).DisplayColumns(6).AutoSize()
            GridMaster.Splits(0).DisplayColumns(7).AutoSize()

        Catch ex As Exception

            MessageBox.Show(ex.Message)
        End Try

        Flag = True
        Return Flag
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub BtnAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAgregar.Click
        Call Limpiar()
        Call habilitar()
        ' Set after Limpiar, because Limpiar resets the flag to False.
        opcion = True
    End Sub
    Private Function habilitar() As Boolean
        Dim Flag As Boolean = False
        Try
            txtNombre.Enabled = True
            chkActivo.Enabled = True
            txtCP.Enabled = True
            txtAlias.Enabled = True
            cboEstado.Enabled = True
            cboPlaza.Enabled = True
            BtnOk.Enabled = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Flag = True
        Return Flag
    End Function
    Private Sub GridMaster_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaster.DoubleClick
        Call llenarDatos()
    End Sub
    Private Function llenarDatos() As Boolean
        Dim Flag As Boolean = False
        Try
            ' Reads the grid's current row. The state is assigned before the plaza so that its
            ' change handler reloads the plaza list first, and the plaza value can then be
            ' matched. A null plaza or ACTIVO is replaced by 0; for example, a null ACTIVO leaves
            ' the box unchecked.
            idName = CInt(GridMaster.Columns(0).Value)
            opcion = False
            cboEstado.SelectedValue = GridMaster.Columns(1).Value
            cboPlaza.SelectedValue = IIf(IsDBNull(GridMaster.Columns(4).Value), 0, GridMaster.Columns(4).Value)
            txtNombre.Text = GridMaster.Columns(6).Value
            txtAlias.Text = GridMaster.Columns(7).Value
            chkActivo.Checked = IIf(IsDBNull(GridMaster.Columns(8).Value), 0, GridMaster.Columns(8).Value)
            txtCP.Text = GridMaster.Columns(9).Value

            ' The fields stay disabled until Editar is pressed, so a double-click only previews
            ' the row.
            BtnEditar.Enabled = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try
        Flag = True
        Return Flag
    End Function

    Private Sub BtnEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditar.Click
        ' Keeps update mode, so the save targets the row in idName.
        opcion = False
        Call habilitar()
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Call Guardar()
    End Sub
    Private Function Guardar() As Boolean
        Dim Flag As Boolean = False
        Dim ocombos As New clsComplejo

        Try
            If ValidarDatos() = True Then

                Dim Sql As String
                Dim nomSucursal As String
                Dim activo As Integer

                Dim Alias1 As String
                Dim CP As String

                Dim estado As Integer
                Dim plaza As Integer

                ' Single quotes are doubled so the text stays inside the SQL string literal, for
                ' example Don't becomes Don''t. CheckState gives 1 when checked and 0 when
                ' unchecked.
                nomSucursal = txtNombre.Text.Trim.Replace("'", "''")
                activo = chkActivo.CheckState
                Alias1 = txtAlias.Text.Trim.Replace("'", "''")
                CP = txtCP.Text.Trim.Replace("'", "''")
                estado = cboEstado.SelectedValue
                plaza = cboPlaza.SelectedValue
                ' IDCATALOGO is written as 1 on both the insert and the update paths.
                If opcion = True Then   'insert
                    Sql = "INSERT INTO CAT_SUCURSAL(IDESTADO,IDCATALOGO,IDPLAZA,NOMBRESUCURSAL,ALIAS,ACTIVO,CODIGOPOSTAL) "
                    Sql = Sql & " VALUES (" & estado & ",1," & plaza & ",'" & nomSucursal & "','" & Alias1 & "'," & activo & ",'" & CP & "')"

                Else    'edit
                    Sql = "UPDATE CAT_SUCURSAL SET NOMBRESUCURSAL ='" & nomSucursal & "',ALIAS ='" & Alias1 & "',"
                    Sql = Sql & "CODIGOPOSTAL ='" & CP & "',ACTIVO = " & activo & ",IDESTADO =" & estado & ",IDPLAZA = " & plaza & ",IDCATALOGO=1 "
                    Sql = Sql & " WHERE IDSUCURSAL =" & idName
                End If
                ' On success, Limpiar returns the form to update mode and llenarGrid shows the new
                ' data. If the call throws, the fields keep their contents.
                ocombos.sbGuardaModifica(Sql)
                MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Call Limpiar()
                Call llenarGrid()
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Flag = True
        Return Flag
    End Function

    ''' <summary>
    ''' Checks the name, alias, CP, state and plaza in that order. The first missing value shows its
    ''' message, and Exit Try skips Flag = True, so the function returns False.
    ''' </summary>
    Private Function ValidarDatos() As Boolean
        Dim Flag As Boolean = False
        Try

            If txtNombre.Text.Trim = "" Then
                MessageBox.Show("Es necesario introducir el nombre ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Try
            End If
            If txtAlias.Text.Trim = "" Then
                MessageBox.Show("Es necesario Introducir el alias ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Try
            End If

            If txtCP.Text.Trim = "" Then
                MessageBox.Show("Es necesario introducir el CP ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Try
            End If


            If cboEstado.SelectedIndex = -1 Then
                MessageBox.Show("Es necesario elegir estado ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Try
            End If
            If cboPlaza.SelectedIndex = -1 Then
                MessageBox.Show("Es necesario elegir plaza ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Try
            End If


            Flag = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return Flag

    End Function

    ''' <summary>
    ''' Allows only backspace (code 8) and the digits 0–9 (codes 48–57). Any other key is marked
    ''' handled, so it never reaches the box.
    ''' </summary>
    Private Sub txtCP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCP.KeyPress
        'Solo permite introducir numeros.
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps the plaza list in step with the chosen state. This also runs when code sets the state,
    ''' as Limpiar and llenarDatos do.
    ''' </summary>
    Private Sub cboEstado_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboEstado.SelectedValueChanged
        Call llenarComboPlaza()
    End Sub
End Class
