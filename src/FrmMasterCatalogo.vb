''' <summary>
''' Maintains a country catalog: a grid lists countries, and a panel of fields is used to view, add,
''' edit or deactivate one of them. The shared varProceso string holds the current mode. The Agregar
''' and Editar buttons, or the toolbar captions, set that mode and enable the panel; the save
''' handlers read it to choose which SQL to send through clsComplejo.sbInserta. A double-click on a
''' grid row copies that row into the panel, querying cat_pais once for each risk flag. After a
''' save, the grid is reloaded and the panel is locked or cleared.
''' </summary>
Public Class FrmMasterCatalogo

    ''' <summary>
    ''' Fills the grid from sp_ConsultarPais when the form opens and leaves the panel disabled until
    ''' the user picks a row or presses Agregar.
    ''' </summary>
    Private Sub FrmMasterCatalogo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim clsFun As New clsComplejo
        Dim cat As New ClassCatalogos

        Me.PnPais.Visible = False

        Me.Text = "Paises"
        Me.PnPais.Visible = True

        cat.LlenaGrid("sp_ConsultarPais ", Me.GridMaster)
        ' Index 13 is the fourteenth display column of the first split. The same column is hidden
        ' again after each reload in the save handlers.
        GridMaster.Splits(0).DisplayColumns(13).Visible = False
        Call enabledCamposPanel(False)

    End Sub
    ''' <summary>
    ''' Chooses by the clicked button's caption text, so changing a button's Text takes it out of
    ''' its case. Desactivar sets the mode to Eliminar, which the save handlers read as the
    ''' deactivation path. Only the mode and field states change here; nothing is written until a
    ''' save handler runs.
    ''' </summary>
    Private Sub tlbCorteCaja_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs)
        Dim clsFun As New clsComplejo

        Select Case e.Button.Text
            Case "Agregar"

                ' Unlike BtnAgregar_Click, this leaves the key box writable, since the PAIS insert
                ' in btnAceptar_Click uses the typed key.
                txtClave.Enabled = True
                txtClave.ReadOnly = False
                txtClave.Text = ""
                txtNombre.Text = ""
                txtNombreIngles.Text = ""
                cmbOrganismo.Text = ""

                varProceso = "Agregar"

                txtClave.Focus()

                Me.BtnOk.Enabled = True
                Me.txtClave.Enabled = True
                Me.txtNombre.Enabled = True
                Me.txtNombreIngles.Enabled = True
                Me.cmbOrganismo.Enabled = True
                Me.chkActivo.Enabled = True

            Case "Actualizar"

                varProceso = "Actualizar"

                txtClave.Enabled = True
                txtNombre.Enabled = True
                txtNombreIngles.Enabled = True
                cmbOrganismo.Enabled = True
                chkActivo.Enabled = True
                Me.BtnOk.Enabled = True

            Case "Desactivar"

                varProceso = "Eliminar"

                ' Fields are locked for deactivation because only the key already in the box is
                ' used.
                txtClave.Enabled = False
                txtNombre.Enabled = False
                txtNombreIngles.Enabled = False
                cmbOrganismo.Enabled = False
                chkActivo.Enabled = False

                Me.BtnOk.Enabled = True

            Case "Salir"

                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Saves against the PAIS table with inline SQL, whereas BtnOk_Click uses cat_pais and
    ''' sp_CargarPais. Both read varProceso in upper case, so "Agregar" and "AGREGAR" match alike.
    ''' </summary>
    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim clsFun As New clsComplejo
        Dim strSql As String
        Dim mifun As New ClassMyUtils
        Dim ret As Long

        Select Case UCase(varProceso)
            Case "AGREGAR"
                txtClave.Enabled = True

                If txtClave.Text = "" Then
                    MessageBox.Show("Es Necesario Introducir el Numero del Pais ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                If txtNombre.Text = "" Then
                    MessageBox.Show("Es Necesario Introducir el Nombre del Pais ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                If cmbOrganismo.Text = "" Then
                    MessageBox.Show("Es Necesario Introducir el Organismo ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                ' The duplicate check is by numeric key: the text goes through NumeroSql, so "007"
                ' and "7" both look for key 7.
                strSql = "SELECT ID_PAIS FROM PAIS WHERE ID_PAIS = " & NumeroSql(txtClave.Text)
                If clsFun.BuscaDatos(strSql) = True Then
                    MessageBox.Show("Esta Clave de Pais ya Existe en el Catalogo ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                ' Id_Catalogo is fixed at 15. Id_Organismo is the combo's list position rather
                ' than an item value, so the order of the combo items decides which number is
                ' saved.
                strSql = "INSERT INTO  Pais (Id_Pais,Id_Organismo,Id_Catalogo,Nombre,NombreUs,Activo,nocooperante,restringido,paraisofiscal,pasonarcoticos,fabricantenarcoticos) VALUES ("
                ' CInt(True) is -1 in Visual Basic, so Math.Abs turns each checked flag into 1 and
                ' each unchecked flag into 0. chkActivo.CheckState is written raw: 0 unchecked, 1
                ' checked, 2 indeterminate.
                strSql = strSql & NumeroSql(txtClave.Text) & "," & cmbOrganismo.SelectedIndex & ",15,'" & Replace(txtNombre.Text, "'", "''") & "','" & Replace(txtNombreIngles.Text, "'", "''") & "'," & chkActivo.CheckState & "," & Math.Abs(CInt(CHK1.Checked)) & "," & Math.Abs(CInt(CHK2.Checked)) & "," & Math.Abs(CInt(CHK3.Checked)) & "," & Math.Abs(CInt(CHK4.Checked)) & "," & Math.Abs(CInt(CHK5.Checked)) & ")"
                clsFun.sbInserta(strSql)

                ' Audit action 31 records this insert; the update and status change below use 39.
                mifun.RT_Auditoria(varUsuario, 31, 1, "ALTA DE PAIS " + txtNombre.Text)
                MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Case "ACTUALIZAR"

                If txtClave.Text = "" Then
                    MessageBox.Show("Es Necesario Introducir el Numero del Pais ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                If txtNombre.Text = "" Then
                    MessageBox.Show("Es Necesario Introducir el Nombre del Pais ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                If cmbOrganismo.Text = "" Then
                    MessageBox.Show("Es Necesario Introducir el Organismo ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                ' The key is both set and matched from the same box, so the row updated is the one
                ' whose ID equals the typed key, and its ID stays the same.
                strSql = "UPDATE PAIS SET Id_Pais  = " & NumeroSql(txtClave.Text) & " ,Id_Organismo = " & cmbOrganismo.SelectedIndex & ""
                strSql = strSql & ",Nombre = '" & Replace(txtNombre.Text, "'", "''") & "',NombreUs = '" & Replace(txtNombreIngles.Text, "'", "''") & "',Activo = " & chkActivo.CheckState
                strSql = strSql & ",nocooperante = " & Math.Abs(CInt(CHK1.Checked))
                strSql = strSql & ",restringido = " & Math.Abs(CInt(CHK2.Checked))
                strSql = strSql & ",paraisofiscal = " & Math.Abs(CInt(CHK3.Checked))
                strSql = strSql & ",pasonarcoticos = " & Math.Abs(CInt(CHK4.Checked))
                strSql = strSql & ",fabricantenarcoticos = " & Math.Abs(CInt(CHK5.Checked))
                strSql = strSql & " where ID_PAIS = " & NumeroSql(txtClave.Text)
                clsFun.sbInserta(strSql)
                mifun.RT_Auditoria(varUsuario, 39, 1, txtNombre.Text)
                MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)

                clsFun = New clsComplejo

            Case "ELIMINAR"
                If txtClave.Text = "" Then
                    MessageBox.Show("Es Necesario Introducir el Numero del Pais ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                ' Deactivation keeps the row and only sets ACTIVO to 0.
                strSql = "UPDATE pais SET ACTIVO = 0 where id_pais = " & NumeroSql(txtClave.Text)
                clsFun.sbInserta(strSql)
                mifun.RT_Auditoria(varUsuario, 39, 1, "CAMBIO DE ESTATUS DEL PAIS " & txtClave.Text)
                MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Select

        ' Runs after every mode, including one that matched no case, so the grid is reloaded even
        ' when nothing was written. Validation failures exit earlier and skip this.
        Me.BtnOk.Enabled = False
        Dim CMBCon As New ClassCatalogos
        Me.GridMaster.DataSource = Nothing

        ' This reload uses an inline SELECT ordered by name, not sp_ConsultarPais.
        strSql = "SELECT ID_PAIS CLAVE,ID_ORGANISMO ORGANISMO,NOMBRE,NOMBREUS,ACTIVO FROM PAIS ORDER BY NOMBRE"
        CMBCon.LlenaGrid(strSql, Me.GridMaster)
        GridMaster.Splits(0).DisplayColumns(13).Visible = False
        ' Clears the panel controls through sbLimpiaControlesEsp, so the next action starts from
        ' empty fields.
        CMBCon.sbLimpiaControlesEsp(Me.PnPais)

    End Sub

    Private Sub GridMaster_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaster.Click


    End Sub

    ''' <summary>
    ''' Copies the current grid row into the panel. The columns CLAVE, Nombre, PAISUS, ISO, ACTIVO,
    ''' RIESGO, COORPORATIVO and LEGISLACIONPLD are read by name from the grid. The five risk flags
    ''' are read one by one from cat_pais by idpais.
    ''' </summary>
    Private Sub GridMaster_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaster.DoubleClick
        Dim clsFun As New clsComplejo
        
        ' Disabled first, so the loaded row stays read-only until BtnEditar is pressed.
        Call enabledCamposPanel(False)

        txtClave.Text = GridMaster.Columns("CLAVE").Value
        txtNombre.Text = GridMaster.Columns("Nombre").Value
        txtNombreIngles.Text = GridMaster.Columns("PAISUS").Value
        txtIso.Text = GridMaster.Columns("ISO").Value
        chkActivo.Checked = GridMaster.Columns("ACTIVO").Value
        txtRiesgo.Text = GridMaster.Columns("RIESGO").Value
        chkCoorporativo.Checked = GridMaster.Columns("COORPORATIVO").Value
        chkLegislacionPLD.Checked = GridMaster.Columns("LEGISLACIONPLD").Value

        ' A NULL column comes back as DBNull, which cannot be converted to Boolean, so it is shown
        ' as unchecked. Any other value is converted implicitly: a numeric 0 gives False and any
        ' other number gives True.
        Dim Valor = clsFun.BuscaValores("nocooperante", "cat_pais", " idpais = " & NumeroSql(GridMaster.Columns("CLAVE").Value))
        If IsDBNull(Valor) Then
            CHK1.Checked = False
        Else
            CHK1.Checked = Valor
        End If

        Valor = clsFun.BuscaValores("restringido", "cat_pais", " idpais = " & NumeroSql(GridMaster.Columns("CLAVE").Value))
        If IsDBNull(Valor) Then
            CHK2.Checked = False
        Else
            CHK2.Checked = Valor
        End If

        Valor = clsFun.BuscaValores("paraisofiscal", "cat_pais", " idpais = " & NumeroSql(GridMaster.Columns("CLAVE").Value))
        If IsDBNull(Valor) Then
            CHK3.Checked = False
        Else
            CHK3.Checked = Valor
        End If

        Valor = clsFun.BuscaValores("pasonarcoticos", "cat_pais", " idpais = " & NumeroSql(GridMaster.Columns("CLAVE").Value))
        If IsDBNull(Valor) Then
            CHK4.Checked = False
        Else
            CHK4.Checked = Valor
        End If

        Valor = clsFun.BuscaValores("fabricantenarcoticos", "cat_pais", " idpais = " & NumeroSql(GridMaster.Columns("CLAVE").Value))
        If IsDBNull(Valor) Then
            CHK5.Checked = False
        Else
            CHK5.Checked = Valor
        End If

        Dim strSql As String

        txtClave.Enabled = False
        txtNombre.Enabled = False
        txtNombreIngles.Enabled = False
        cmbOrganismo.Enabled = False
        chkActivo.Enabled = False

        strSql = ""
        txtClave.Enabled = False


        ' Editing can be started only after a row has been loaded.
        BtnEditar.Enabled = True

    End Sub

    Private Sub txtClave_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtClave.KeyPress
        Dim lvaliCampos As New ClassCatalogos
        ' ValidaCampos with "numeros" returns the character to keep, and that result replaces the
        ' typed key.
        e.KeyChar = lvaliCampos.ValidaCampos("numeros", (e.KeyChar))
    End Sub

    Private Sub txtClave_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtClave.TextChanged

    End Sub

    ''' <summary>
    ''' Prepares the panel for a new country. The key box is read-only because the insert in
    ''' BtnOk_Click passes NULL in place of a key.
    ''' </summary>
    Private Sub BtnAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAgregar.Click
        Call enabledCamposPanel(True)

        txtClave.Enabled = True
        txtClave.ReadOnly = True
        txtClave.Text = ""
        txtNombre.Text = ""
        txtNombreIngles.Text = ""
        cmbOrganismo.Text = ""

        varProceso = "Agregar"

        Me.BtnOk.Enabled = True
        Me.txtClave.Enabled = True
        Me.txtNombre.Enabled = True
        Me.txtNombreIngles.Enabled = True
        Me.cmbOrganismo.Enabled = True
        Me.chkActivo.Enabled = True


        txtIso.Text = ""
        ' Assigning the integer 0 to Text stores the string "0", the same default that
        ' txtRiesgo_Leave restores.
        txtRiesgo.Text = 0
        CHK1.Checked = False
        CHK2.Checked = False
        CHK3.Checked = False
        CHK4.Checked = False
        CHK5.Checked = False
        chkActivo.Checked = False
        BtnOk.Enabled = True

        chkLegislacionPLD.Checked = False
        chkCoorporativo.Checked = False

        txtNombre.Focus()

        ' Editing stays off while adding, so the mode cannot switch to Actualizar partway through
        ' an entry.
        BtnEditar.Enabled = False

    End Sub

    Private Sub BtnEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditar.Click

        Call enabledCamposPanel(True)

        ' Actualizar makes BtnOk_Click call sp_CargarPais with the loaded key instead of NULL.
        varProceso = "Actualizar"

        txtClave.Enabled = True
        txtNombre.Enabled = True
        txtNombreIngles.Enabled = True
        cmbOrganismo.Enabled = True
        chkActivo.Enabled = True
        BtnOk.Enabled = True

        BtnEditar.Enabled = False
        txtNombre.Focus()

    End Sub

    ''' <summary>
    ''' Reads varProceso, validates, and sends one statement through sbInserta. It writes an audit
    ''' entry for adds and updates, then reloads the grid and disables the panel.
    ''' </summary>
    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Dim clsFun As New clsComplejo
        Dim strSql As String
        Dim mifun As New ClassMyUtils
        Dim ret As Long


        Select Case UCase(varProceso)
            Case "AGREGAR"
                txtClave.Enabled = True
                
                If txtNombre.Text = "" Then
                    MessageBox.Show("Es Necesario Introducir el Nombre del Pais ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                ' Duplicates are found by country name rather than key, since no key is entered on
                ' add. The name is compared as typed, after its quotes are doubled.
                strSql = "SELECT IDPAIS FROM cat_PAIS WHERE PAIS = '" & Replace(txtNombre.Text, "'", "''") & "'"
                If clsFun.BuscaDatos(strSql) = True Then
                    MessageBox.Show("Esta Clave de Pais ya Existe en el Catalogo ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                ' The arguments are positional: key, ISO, name, English name, active, the five
                ' flags, PLD legislation, corporate, risk, and a last value that is NULL on add
                ' and '999999' on update. CheckState is sent directly, so a checked box gives 1
                ' and an unchecked one 0. Each text value has its single quotes doubled, so the
                ' quoted literal stays intact.
                strSql = "sp_CargarPais " & "NULL,'" & Replace(txtIso.Text, "'", "''") & "','" & Replace(txtNombre.Text, "'", "''") & "','" & Replace(txtNombreIngles.Text, "'", "''") & "'," & chkActivo.CheckState & "," & CHK1.CheckState & "," & CHK2.CheckState & "," & CHK3.CheckState & "," & CHK4.CheckState & "," & CHK5.CheckState & "," & chkLegislacionPLD.CheckState & "," & chkCoorporativo.CheckState & "," & NumeroSql(txtRiesgo.Text) & ",NULL"
                clsFun.sbInserta(strSql)

                ' The audit text converts the flags with Math.Abs(CInt(...)), giving the same 0 or
                ' 1 that the procedure receives for two-state boxes.
                mifun.RT_Auditoria(varUsuario, 37, 1, "Valores Nuevos: idpais: " & txtClave.Text & ", pais = " & txtNombre.Text & ",organismointernacional = " & cmbOrganismo.Text & ",Activo: " & chkActivo.CheckState & ",paisUs = " & txtNombreIngles.Text & ", nocooperante: " & Math.Abs(CInt(CHK1.Checked)) & ",restringido = " & Math.Abs(CInt(CHK2.Checked)) & ",paraisofiscal = " & Math.Abs(CInt(CHK3.Checked)) & ",pasonarcoticos = " & Math.Abs(CInt(CHK4.Checked)) & ",fabricantenarcoticos = " & Math.Abs(CInt(CHK5.Checked)))
                MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Case "ACTUALIZAR"

                If txtNombre.Text = "" Then
                    MessageBox.Show("Es Necesario Introducir el Nombre del Pais ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                ' Uses the same argument order as the add call. NumeroSql turns an empty or
                ' non-numeric risk into 0; for example, "" becomes "0".
                strSql = "sp_CargarPais " & NumeroSql(txtClave.Text) & ",'" & Replace(txtIso.Text, "'", "''") & "','" & Replace(txtNombre.Text, "'", "''") & "','" & Replace(txtNombreIngles.Text, "'", "''") & "'," & chkActivo.CheckState & "," & CHK1.CheckState & "," & CHK2.CheckState & "," & CHK3.CheckState & "," & CHK4.CheckState & "," & CHK5.CheckState & "," & chkLegislacionPLD.CheckState & "," & chkCoorporativo.CheckState & "," & NumeroSql(txtRiesgo.Text) & ",'999999'"
                clsFun.sbInserta(strSql)


                ' Audit 39 puts lsValAnt before the new values, so the entry holds that variable's
                ' text followed by the values just saved.
                mifun.RT_Auditoria(varUsuario, 39, 1, lsValAnt + " | Valores Nuevos: idpais: " & txtClave.Text & ", pais = " & txtNombre.Text & ",organismointernacional = " & cmbOrganismo.Text & ",Activo: " & chkActivo.CheckState & ",paisUs = " & txtNombreIngles.Text & ", nocooperante: " & Math.Abs(CInt(CHK1.Checked)) & ",restringido = " & Math.Abs(CInt(CHK2.Checked)) & ",paraisofiscal = " & Math.Abs(CInt(CHK3.Checked)) & ",pasonarcoticos = " & Math.Abs(CInt(CHK4.Checked)) & ",fabricantenarcoticos = " & Math.Abs(CInt(CHK5.Checked)))
                MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)

                clsFun = New clsComplejo

            Case "ELIMINAR"
                If txtClave.Text = "" Then
                    MessageBox.Show("Es Necesario Introducir el Numero del Pais ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                ' Deactivation here sets ACTIVO on cat_pais, and this path writes no audit entry.
                strSql = "UPDATE cat_pais SET ACTIVO = 0 where id_pais = " & NumeroSql(txtClave.Text)
                clsFun.sbInserta(strSql)

                MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Select

        ' Resets after a save: reloads through sp_ConsultarPais, hides column 13 again, disables
        ' the panel and restores the risk default.
        Me.BtnOk.Enabled = False
        Dim CMBCon As New ClassCatalogos
        Me.GridMaster.DataSource = Nothing

        strSql = "sp_ConsultarPais "
        CMBCon.LlenaGrid(strSql, Me.GridMaster)
        GridMaster.Splits(0).DisplayColumns(13).Visible = False
        Call enabledCamposPanel(False)
        txtRiesgo.Text = "0"
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub chkActivo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkActivo.CheckedChanged

    End Sub

    Private Sub txtRiesgo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRiesgo.KeyPress
        ' Lets through only digits and backspace (code 8); any other key is marked handled and
        ' dropped.
        If Char.IsDigit(e.KeyChar) = False And Asc(e.KeyChar) <> 8 Then
            e.Handled = True
        Else
            e.Handled = False
        End If

    End Sub

    Private Sub txtRiesgo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRiesgo.Leave
        ' Leaving the box empty stores "0", so the box is not left blank after focus moves away.
        txtRiesgo.Text = IIf(txtRiesgo.Text = "", 0, txtRiesgo.Text)
    End Sub

    Private Sub txtRiesgo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRiesgo.TextChanged

    End Sub

    ''' <summary>
    ''' Sets Enabled on each direct child of PnPais; controls inside an inner container follow that
    ''' container's state.
    ''' </summary>
    Private Sub enabledCamposPanel(ByVal bool As Boolean)
        For Each ctl As Control In PnPais.Controls
            ctl.Enabled = bool
        Next
    End Sub

    ''' <summary>
    ''' Val reads the leading numeric part of the text and ignores the rest, then Convert.ToInt64
    ''' rounds half to even. For example, "12abc" gives "12", "" or "abc" gives "0", "3.6" gives
    ''' "4", and "2.5" gives "2". Invariant culture keeps the digits free of locale formatting, and
    ''' a value outside the Int64 range throws OverflowException.
    ''' </summary>
    Private Function NumeroSql(ByVal texto As Object) As String
        Return Convert.ToInt64(Val(texto)).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

End Class
