Imports Microsoft.VisualBasic
Imports System
Imports System.Windows.Forms
''' <summary>
''' Catalogue form for states. Double-clicking the grid loads a row into the detail controls. The
''' Agregar and Editar buttons set a mode in varProceso and unlock fields. BtnOk_Click reads that
''' mode to decide which database command to send.
''' </summary>
Public Class FRMyEstado
    Private Sub FRMyEstado_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Cmd As New clsComplejo
        Dim Tabla As New ClassCatalogos
        Me.PnPais.Visible = False
        Me.Text = "Estados"
        Me.PnPais.Visible = True
        ' When lbDemo is set, the form returns before any database call, so the grid and the
        ' country combo stay unfilled and every field keeps its designer state.
        If lbDemo Then Exit Sub
        Tabla.LlenaGrid("sp_ConsultarEstado ", Me.GridMaster)
        Cmd.sbLlenaCombo("sp_ConsultarPais ", Me.cmbOrganismo)
        ' The combo is cleared after filling so no country is preselected; BtnOk treats an empty
        ' cmbOrganismo.Text as a missing country and rejects the save.
        Me.cmbOrganismo.SelectedIndex = -1
        ' The detail fields start locked and are unlocked only by BtnAgregar or BtnEditar, so
        ' nothing can be typed until a mode is chosen.
        Me.txtNombre.Enabled = False
        Me.cmbOrganismo.Enabled = False
        Me.txtCalRiesgo.Enabled = False
        Me.chkFronterizo.Enabled = False
        Me.chkActivo.Enabled = False
    End Sub
    Private Sub tlbCorteCaja_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs)
        Dim Cmd As New clsComplejo
        Select Case e.Button.Text
            Case "Agregar"
                Me.txtClave.Enabled = True
                txtClave.ReadOnly = False
                Me.txtClave.Text = ""
                Me.txtNombre.Text = ""
                varProceso = "Agregar"
                Me.txtClave.Focus()
                Me.BtnOk.Enabled = True
                txtClave.Visible = False
                txtNombre.Enabled = True
                Me.cmbOrganismo.Enabled = True
                Me.chkActivo.Enabled = True
            Case "Actualizar"
                varProceso = "Actualizar"
                Me.txtClave.Enabled = False
                Me.txtNombre.Enabled = True
                Me.cmbOrganismo.Enabled = True
                Me.chkActivo.Enabled = True
                Me.BtnOk.Enabled = True
            Case "Desactivar"
                varProceso = "Eliminar"
                Me.txtClave.Enabled = False
                Me.txtNombre.Enabled = False
                Me.cmbOrganismo.Enabled = False
                Me.BtnOk.Enabled = True
            Case "Salir"
                Me.Close()
        End Select
    End Sub
    Private Sub GridMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridMaster.Click
    End Sub
    ''' <summary>
    ''' Copies the grid's current row into the detail controls, then locks them again. Enabling
    ''' BtnEditar here means an update can only start from a row loaded this way, which also fills
    ''' txtClave with the key that BtnOk needs.
    ''' </summary>
    Private Sub GridMaster_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaster.DoubleClick
        Me.txtClave.Text = GridMaster.Columns("CLAVE").Value
        Me.txtNombre.Text = GridMaster.Columns("Nombre").Value
        Me.cmbOrganismo.SelectedValue = GridMaster.Columns("IDpais").Value
        Me.chkActivo.Checked = CType(GridMaster.Columns("ACTIVO").Value, Boolean)
        Me.txtCalRiesgo.Text = GridMaster.Columns("CALRIESGO").Value
        Me.chkFronterizo.Checked = CType(GridMaster.Columns("FRONTERIZO").Value, Boolean)
        ' If assigning SelectedValue did not select the row's country, the combo is cleared rather
        ' than left showing a different country than the row holds.
        If Me.cmbOrganismo.SelectedValue <> GridMaster.Columns("idpais").Value Then Me.cmbOrganismo.SelectedIndex = -1
        txtClave.Visible = True
        txtClave.Enabled = False
        txtNombre.Enabled = False
        cmbOrganismo.Enabled = False
        Dim fromwhere As String = ""
        txtClave.Enabled = False
        ' Editing is offered only after a row is loaded; BtnAgregar disables it again.
        BtnEditar.Enabled = True
        chkActivo.Enabled = False
        chkFronterizo.Enabled = False
        txtCalRiesgo.Enabled = False
        cmbOrganismo.Enabled = False
    End Sub
    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Cmd As New clsComplejo, SQL As String
        Dim Clase As New ClassMyUtils, IdTabla As Long
        Dim Bitacora As New clsComplejo, SQLA As String
        Dim Tabla As ClassCatalogos
        Select Case UCase(varProceso)
            Case "AGREGAR"
                Me.txtClave.Enabled = True
                If txtNombre.Text = "" Then
                    MessageBox.Show("Es Necesario Introducir el Nombre ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                If Me.cmbOrganismo.Text = "" Then
                    MessageBox.Show("Es Necesario Introducir el Pais ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                SQL = "SELECT id_estado FROM estado WHERE nombreestado = '" + Replace(txtNombre.Text, "'", "''") + "' And id_pais = " & cmbOrganismo.SelectedValue
                If Cmd.BuscaDatos(SQL) Then
                    MessageBox.Show("Este Nombre de Estado ya Existe en el Catalogo para el Mismo Pais ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                SQL = "INSERT INTO  estado (NombreEstado,id_pais,Id_Catalogo,Activo) VALUES ("
                SQL = SQL & "'" & Replace(txtNombre.Text, "'", "''") & "'," & cmbOrganismo.SelectedValue & " ,8," & chkActivo.CheckState & ")"
                Cmd.sbInserta(SQL)
                Clase.RT_Auditoria(varUsuario, 83, 1, txtNombre.Text)
                MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Case "ACTUALIZAR"
                If txtNombre.Text = "" Then
                    MessageBox.Show("Es Necesario Introducir el Nombre del Estado ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                If Me.cmbOrganismo.Text = "" Then
                    MessageBox.Show("Es Necesario Introducir el Pais ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                SQL = "UPDATE estado SET "
                SQL = SQL & " nombreestado = '" & Replace(Me.txtNombre.Text, "'", "''") & "',Activo = " & chkActivo.CheckState & " , id_pais = " & cmbOrganismo.SelectedValue
                SQL = SQL & " where id_estado = " & txtClave.Text
                Cmd.sbInserta(SQL)
                Clase.RT_Auditoria(varUsuario, 84, 1, txtNombre.Text)
                MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Cmd = New clsComplejo
            Case "ELIMINAR"
                If txtClave.Text = "" Then
                    MessageBox.Show("Es Necesario Introducir el Numero del Estado ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                SQL = "UPDATE Estado SET ACTIVO = 0 where id_estado = '" & txtClave.Text & "' AND id_pais = " & cmbOrganismo.SelectedValue
                Cmd.sbInserta(SQL)
                Clase.RT_Auditoria(varUsuario, 84, 1, txtNombre.Text)
                MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Select
        Me.BtnOk.Enabled = False
        Tabla = New ClassCatalogos
        Me.GridMaster.DataSource = Nothing
        SQL = "SELECT id_estado CLAVE,NombreEstado NOMBRE,id_pais PAIS,ACTIVO FROM estado ORDER BY NombreEstado"
        Tabla.LlenaGrid(SQL, Me.GridMaster)
        Tabla.sbLimpiaControlesEsp(PnPais)
    End Sub
    Private Sub BtnConsulta_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Enters add mode. The key box is emptied and made read-only because in this mode BtnOk sends
    ''' NULL as the key to sp_CargarEstado instead of reading txtClave.
    ''' </summary>
    Private Sub BtnAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAgregar.Click
        If lbDemo Then Exit Sub
        Me.txtClave.Enabled = True
        txtClave.ReadOnly = True
        Me.txtClave.Text = ""
        Me.txtNombre.Text = ""
        varProceso = "Agregar"
        Me.BtnOk.Enabled = True
        Me.txtNombre.Enabled = True
        Me.cmbOrganismo.Enabled = True
        Me.chkActivo.Enabled = True
        Me.cmbOrganismo.SelectedIndex = -1
        ' Zero is the same default that fnCalRiesgo and the LostFocus handler use for a blank
        ' rating, so an untouched box still saves.
        Me.txtCalRiesgo.Text = 0
        Me.chkFronterizo.Checked = False
        Me.chkActivo.Checked = False
        Me.chkFronterizo.Enabled = True
        Me.chkFronterizo.Checked = False
        Me.txtCalRiesgo.Enabled = True
        ' Disabling Editar prevents switching to update mode while the key box is empty, which
        ' would leave sp_CargarEstado without a key.
        BtnEditar.Enabled = False
        txtNombre.Focus()
    End Sub
    ''' <summary>
    ''' Switches to update mode for the row last loaded by double-click. txtClave stays locked
    ''' because its text is passed unchanged as the first argument of sp_CargarEstado and identifies
    ''' the row being changed.
    ''' </summary>
    Private Sub BtnEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditar.Click
        If lbDemo Then Exit Sub
        varProceso = "Actualizar"
        Me.txtClave.Enabled = False
        Me.txtClave.ReadOnly = True
        Me.txtNombre.Enabled = True
        Me.cmbOrganismo.Enabled = True
        Me.chkActivo.Enabled = True
        Me.BtnOk.Enabled = True
        BtnEditar.Enabled = False
        Me.chkActivo.Enabled = True
        Me.txtCalRiesgo.Enabled = True
        Me.txtNombre.Enabled = True
        Me.txtNombre.Focus()
        Me.chkFronterizo.Enabled = True
    End Sub
    ''' <summary>
    ''' Acts on the mode left in varProceso by BtnAgregar or BtnEditar. Each failed check shows a
    ''' message and exits before any database call, keeping the typed values for correction. Only a
    ''' completed branch reaches the refresh and reset at the end.
    ''' </summary>
    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        If lbDemo Then Exit Sub
        Dim Cmd As New clsComplejo, SQL As String
        Dim Clase As New ClassMyUtils, IdTabla As Long
        Dim Bitacora As New clsComplejo, SQLA As String
        Dim Tabla As ClassCatalogos
        ' UCase makes the match independent of casing, so "Agregar" set by BtnAgregar matches
        ' "AGREGAR" here.
        Select Case UCase(varProceso)
            Case "AGREGAR"
                Me.txtClave.Enabled = True
                If txtNombre.Text = "" Then
                    MessageBox.Show("Es Necesario Introducir el Nombre del estado.", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Me.txtNombre.Focus()
                    Exit Sub
                End If
                If Me.cmbOrganismo.Text = "" Then
                    MessageBox.Show("Es Necesario Selecionar el País.", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Me.cmbOrganismo.Focus()
                    Exit Sub
                End If
                Dim lsCalRiesgo As String = ""
                ' fnCalRiesgo both validates the rating and returns it in invariant form through
                ' its ByRef argument; on failure nothing is written.
                If Not fnCalRiesgo(lsCalRiesgo) Then
                    MessageBox.Show("Es Necesario Introducir una Calificación de Riesgo Numérica.", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Me.txtCalRiesgo.Focus()
                    Exit Sub
                End If

                ' Rejects a second state with the same name in the same country. The same name
                ' under another country passes. Single quotes are doubled to keep the literal
                ' intact, so O'Higgins is sent as O''Higgins.
                SQL = "SELECT idestado FROM cat_estado WHERE estado = '" + Replace(txtNombre.Text, "'", "''") + "' And idpais = " & cmbOrganismo.SelectedValue
                If Cmd.BuscaDatos(SQL) Then
                    MessageBox.Show("Este Nombre de Estado ya Existe en el Catalogo para el Mismo País ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                ' Arguments go in the order key, country id, trimmed name, rating, frontier flag,
                ' active flag. CheckState concatenates as its number. Example: country 3, name
                ' "Jalisco", rating "2.5", frontier checked, active unchecked gives
                ' sp_CargarEstado NULL,3,'Jalisco',2.5,1,0.
                SQL = "sp_CargarEstado NULL,"
                SQL = SQL & cmbOrganismo.SelectedValue & ",'" & Replace(txtNombre.Text.Trim, "'", "''") & "'," & lsCalRiesgo & "," & chkFronterizo.CheckState & "," & chkActivo.CheckState
                Cmd.sbInserta(SQL)
                ' The add path passes 83 to RT_Auditoria and the update path passes 84, each with
                ' a text listing the values just saved.
                Clase.RT_Auditoria(varUsuario, 83, 1, "Valores Nuevos: Estado: " + txtNombre.Text + ", Pais = " + cmbOrganismo.Text + ",Activo = " + CStr(chkActivo.CheckState))
                MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Case "ACTUALIZAR"
                If txtNombre.Text = "" Then
                    MessageBox.Show("Es Necesario Introducir el Nombre del Estado ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                If Me.cmbOrganismo.Text = "" Then
                    MessageBox.Show("Es Necesario Seleccionar el País ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                Dim lsCalRiesgoAct As String = ""
                If Not fnCalRiesgo(lsCalRiesgoAct) Then
                    MessageBox.Show("Es Necesario Introducir una Calificación de Riesgo Numérica.", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Me.txtCalRiesgo.Focus()
                    Exit Sub
                End If
                ' Same procedure and argument order as the add branch. The only difference is the
                ' first argument, which is the existing key from txtClave instead of NULL.
                SQL = "sp_CargarEstado " & txtClave.Text & ","
                SQL = SQL & cmbOrganismo.SelectedValue & ",'" & Replace(txtNombre.Text.Trim, "'", "''") & "'," & lsCalRiesgoAct & "," & chkFronterizo.CheckState & "," & chkActivo.CheckState
                Cmd.sbInserta(SQL)
                ' The audit text is lsValAnt followed by the new values, so the entry holds
                ' whatever lsValAnt contains next to the saved state.
                Clase.RT_Auditoria(varUsuario, 84, 1, lsValAnt + " | Valores Nuevos: Estado: " + txtNombre.Text + ", Pais = " + cmbOrganismo.Text + ",Activo = " + CStr(chkActivo.CheckState))
                MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Cmd = New clsComplejo
            Case "ELIMINAR"
                If txtClave.Text = "" Then
                    MessageBox.Show("Es Necesario Introducir el Numero del Estado ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                SQL = "UPDATE Estado SET ACTIVO = 0 where id_estado = '" & txtClave.Text & "' AND id_pais = " & cmbOrganismo.SelectedValue
                Cmd.sbInserta(SQL)
                Clase.RT_Auditoria(varUsuario, 84, 1, txtNombre.Text)
                MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Select
        ' Returns the form to browsing: BtnOk is disabled until a mode is chosen again, the grid
        ' is reloaded from sp_ConsultarEstado, and the detail controls are emptied and locked.
        Me.BtnOk.Enabled = False
        Tabla = New ClassCatalogos
        Me.GridMaster.DataSource = Nothing
        SQL = "sp_ConsultarEstado "
        Tabla.LlenaGrid(SQL, Me.GridMaster)
        Me.txtClave.Text = ""
        Me.txtNombre.Text = ""
        Me.cmbOrganismo.SelectedIndex = -1
        ' Assigning the integer 0 to Text stores the string "0", matching the add-mode default.
        Me.txtCalRiesgo.Text = 0
        Me.chkFronterizo.Checked = False
        Me.chkActivo.Checked = False
        Me.chkActivo.Enabled = False
        Me.txtCalRiesgo.Enabled = False
        txtNombre.Enabled = False
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Produces the rating text embedded in the stored-procedure call. Blank input counts as zero.
    ''' Parsing and formatting both use the invariant culture, so the decimal separator is always a
    ''' point whatever the machine's regional settings. Example: " 2.50 " trims to "2.50", parses to
    ''' 2.50 and returns "2.50" with True. "abc" fails to parse, returns False and leaves valor
    ''' unchanged.
    ''' </summary>
    Private Function fnCalRiesgo(ByRef valor As String) As Boolean
        Dim texto As String = txtCalRiesgo.Text.Trim
        Dim numero As Decimal
        If texto = "" Then texto = "0"
        ' NumberStyles.Number accepts leading and trailing spaces, a leading sign, a decimal point
        ' and thousands separators, but no currency symbol or exponent.
        If Not Decimal.TryParse(texto, Globalization.NumberStyles.Number, Globalization.CultureInfo.InvariantCulture, numero) Then Return False
        valor = numero.ToString(Globalization.CultureInfo.InvariantCulture)
        Return True
    End Function

    ''' <summary>
    ''' Each typed character is passed to ValidaCampos with the "numeros" rule, and the character it
    ''' returns replaces the one typed.
    ''' </summary>
    Private Sub txtCalRiesgo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCalRiesgo.KeyPress
        Dim Cmd As New clsComplejo
        e.KeyChar = Cmd.ValidaCampos("numeros", e.KeyChar)
    End Sub
    ''' <summary>
    ''' Refills an emptied rating box with 0 when focus leaves it. This keeps the box non-blank
    ''' between edits, in line with fnCalRiesgo treating blank as zero.
    ''' </summary>
    Private Sub txtCalRiesgo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCalRiesgo.LostFocus
        txtCalRiesgo.Text = IIf(txtCalRiesgo.Text = "", 0, txtCalRiesgo.Text)
    End Sub

    Private Sub txtCalRiesgo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCalRiesgo.TextChanged
    End Sub

    Private Sub chkFronterizo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFronterizo.CheckedChanged
    End Sub

    Private Sub txtClave_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtClave.TextChanged

    End Sub
End Class
