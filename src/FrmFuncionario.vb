Imports C1.Win.C1TrueDBGrid
Public Class FrmFuncionario
    ''' <summary>
    ''' On load, LLenaGrid fills the grid and every catalog combo first, and then DeshabilitaCampos
    ''' locks the panel. The form starts in a view-only state: nothing can be edited until Agregar
    ''' is pressed or a grid row is double-clicked. Ok and Editar stay disabled because no operation
    ''' is pending yet.
    ''' </summary>
    Private Sub FrmFuncionario_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Funcionarios"
        PnDatos.Visible = True
        BtnOk.Enabled = False
        BtnEditar.Enabled = False
        LLenaGrid()
        DeshabilitaCampos()
    End Sub

    ''' <summary>
    ''' Starts add mode. LimpiaCampos clears and locks the panel, and then the inputs are unlocked
    ''' again. The value "Agregar" stored in clsVaribles.varProceso is what BtnOk_Click upper-cases
    ''' to choose the insert branch.
    ''' </summary>
    Private Sub BtnAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAgregar.Click
        LimpiaCampos()
        HabilitaCampos()
        chkActivo.CheckState = CheckState.Checked
        clsVaribles.varProceso = "Agregar"
        BtnOk.Enabled = True
        chkActivo.Enabled = True
        ' Only direct children of PnDatos are enumerated, so controls placed inside a nested
        ' container in the panel are not enabled by this loop.
        For Each lista As Control In PnDatos.Controls
            If TypeOf lista Is TextBox = True Or TypeOf lista Is ComboBox = True Or TypeOf lista Is CheckBox = True Or TypeOf lista Is DateTimePicker Then
                lista.Enabled = True
            End If
        Next
        ' The key box stays locked on insert because the insert call sends NULL as the first
        ' argument instead of its text.
        txtClave.Enabled = False
        ' Unticking the picker makes the save send NULL for the birth date. The "NULL" custom
        ' format shows that empty state, and dtpFechaNac_ValueChanged switches it back to a
        ' day/month/year format once a value is ticked.
        dtpFechaNac.Checked = False
        dtpFechaNac.CustomFormat = "NULL"
        txtNumEmpleado.Focus()
        ' LimpiaCampos resets the other location combos but not this one, so it is cleared here.
        cboDelegacion.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' BtnEditar is enabled only by GridMaster_DoubleClick. That handler has already set varProceso
    ''' and filled txtClave, and the update branch of BtnOk_Click uses txtClave as its first
    ''' argument.
    ''' </summary>
    Private Sub BtnEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditar.Click
        clsVaribles.varProceso = "Actualizar"
        HabilitaCampos()
        txtClave.Enabled = False
        BtnOk.Enabled = True
        BtnAgregar.Enabled = True
        txtNumEmpleado.Enabled = True
        txtNumEmpleado.Focus()
        BtnEditar.Enabled = False
    End Sub

    ''' <summary>
    ''' Doubles each single quote so user text stays inside one SQL string literal. For example,
    ''' O'Brien is sent as 'O''Brien'.
    ''' </summary>
    Private Function fnTextoSQL(ByVal valor As String) As String
        Return Replace(valor, "'", "''")
    End Function

    ''' <summary>
    ''' Both insert and update build one text call to sp_CargarFuncionario with the same argument
    ''' order. The order is: the key, nine catalog ids, the employee number, the three name parts,
    ''' the birth date, tax ids, address, contact and job fields, today's date, a NULL, and the
    ''' active flag. fnInserta returns an empty string on success and a message otherwise.
    ''' </summary>
    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Dim mensaje As String
        Dim Cadena As String
        Dim objBD As New clsComplejo
        Dim objMyUtils As New ClassMyUtils
        Dim miModulo As Long
        Dim objFormularios As New clsComplejo
        ' Resets every label in the panel to dark blue before valiarCampos may paint failing
        ' controls red.
        colorLabel()
        Try
            ' UCase lets the mixed-case "Agregar" set by BtnAgregar and the upper-case
            ' "ACTUALIZAR" set by the grid double-click both match. Any other value runs neither
            ' branch but still reaches the reset after End Select.
            Select Case UCase(clsVaribles.varProceso)
                Case "AGREGAR"
                    txtClave.Enabled = True
                    If mensaje <> "" Then
                        MessageBox.Show(mensaje, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    Else
                        ' valiarCampos has already shown its own message box when it returns
                        ' False, so the handler only needs to leave. The form keeps the user's
                        ' input for correction.
                        If valiarCampos() = False Then
                            Exit Sub
                        End If
                        ' Each combo contributes its SelectedValue unquoted, or the bare word NULL
                        ' when nothing is selected. For example, with PaisNac set to 52 and
                        ' EstadoNac empty, the text starts "sp_CargarFuncionario NULL,52,NULL".
                        ' Because the comparison with Nothing is late-bound, a value of 0 also
                        ' equals Nothing and is sent as NULL.
                        Cadena = "sp_CargarFuncionario NULL," & IIf(cboPaisNac.SelectedValue <> Nothing, cboPaisNac.SelectedValue, "NULL")
                        Cadena = Cadena & "," & IIf(cboEstadoNac.SelectedValue <> Nothing, cboEstadoNac.SelectedValue, "NULL")
                        Cadena = Cadena & "," & IIf(cboPais.SelectedValue <> Nothing, cboPais.SelectedValue, "NULL")
                        Cadena = Cadena & "," & IIf(cboEstado.SelectedValue <> Nothing, cboEstado.SelectedValue, "NULL")
                        Cadena = Cadena & "," & IIf(cboDelegacion.SelectedValue <> Nothing, cboDelegacion.SelectedValue, "NULL")
                        Cadena = Cadena & "," & IIf(cbobPlaza.SelectedValue <> Nothing, cbobPlaza.SelectedValue, "NULL")
                        Cadena = Cadena & "," & IIf(cboNacionalidad.SelectedValue <> Nothing, cboNacionalidad.SelectedValue, "NULL")
                        Cadena = Cadena & "," & IIf(cboSucursal.SelectedValue <> Nothing, cboSucursal.SelectedValue, "NULL")
                        Cadena = Cadena & "," & IIf(cboGenero.SelectedValue <> Nothing, cboGenero.SelectedValue, "NULL")
                        ' Free-text fields are always quoted and escaped. An empty box therefore
                        ' goes as '' rather than NULL.
                        Cadena = Cadena & ",'" & fnTextoSQL(txtNumEmpleado.Text) & "'"
                        Cadena = Cadena & ",'" & fnTextoSQL(txtNombre.Text) & "'"
                        Cadena = Cadena & ",'" & fnTextoSQL(txtApePaterno.Text) & "'"
                        Cadena = Cadena & ",'" & fnTextoSQL(txtApeMaterno.Text) & "'"
                        ' The birth date is sent only when the picker is ticked. A date of 5 March
                        ' 1980 becomes '1980/03/05'; the "/" in the format string is the current
                        ' culture's date separator.
                        Cadena = Cadena & "," & IIf(dtpFechaNac.Checked, "'" & dtpFechaNac.Value.ToString("yyyy/MM/dd") & "'", "NULL")
                        Cadena = Cadena & ",'" & fnTextoSQL(txtRFC.Text) & "'"
                        Cadena = Cadena & ",'" & fnTextoSQL(txtCurp.Text) & "'"
                        Cadena = Cadena & ",'" & fnTextoSQL(txtCalle.Text) & "'"
                        Cadena = Cadena & ",'" & fnTextoSQL(txtNoExterior.Text) & "'"
                        Cadena = Cadena & ",'" & fnTextoSQL(txtNoInterior.Text) & "'"
                        Cadena = Cadena & ",'" & fnTextoSQL(txtColonia.Text) & "'"
                        Cadena = Cadena & ",'" & fnTextoSQL(txtCP.Text) & "'"
                        Cadena = Cadena & ",'" & fnTextoSQL(txtTelefono.Text) & "'"
                        Cadena = Cadena & ",'" & fnTextoSQL(txtEmail.Text) & "'"
                        Cadena = Cadena & ",'" & fnTextoSQL(txtArea.Text) & "'"
                        Cadena = Cadena & ",'" & fnTextoSQL(txtDepartamento.Text) & "'"
                        Cadena = Cadena & ",'" & fnTextoSQL(txtPuesto.Text) & "'"
                        ' Now.Date drops the time, so only today's calendar date is sent in this
                        ' position.
                        Cadena = Cadena & ",'" & Now.Date.ToString("yyyy/MM/dd") & "'"
                        Cadena = Cadena & ",NULL"
                        ' Concatenating the CheckState enum writes its number: Checked gives 1 and
                        ' Unchecked gives 0.
                        Cadena = Cadena & "," & chkActivo.CheckState
                        ' A non-empty result is shown to the user and the method exits. This skips
                        ' the reset below, so the entered data stays on screen.
                        mensaje = objBD.fnInserta(Cadena)
                        If mensaje <> "" Then
                            MessageBox.Show(mensaje, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        Else
                            ' The audit entry is written only after a successful insert. It uses
                            ' code 95, where the update branch uses 96, and records the key and
                            ' the three name parts.
                            objMyUtils.RT_Auditoria(clsVaribles.varUsuario, 95, 1, "Funcionario Nuevo: " & "IdFuncionario: " & txtClave.Text & ", Nombre: " & txtNombre.Text & ",Apellido Paterno: " & txtApePaterno.Text & ", Apellido Materno: " & txtApeMaterno.Text)
                            MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                Case "ACTUALIZAR"
                    If mensaje <> "" Then
                        MessageBox.Show(mensaje, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    Else
                        If valiarCampos() = False Then
                            Exit Sub
                        End If
                        ' The update differs from the insert only in the first argument. The key
                        ' text is placed unquoted, so for id 17 the call begins
                        ' "sp_CargarFuncionario 17,". The code relies on txtClave holding the
                        ' numeric id that was copied from the grid.
                        Cadena = "sp_CargarFuncionario " & txtClave.Text & "," & IIf(cboPaisNac.SelectedValue <> Nothing, cboPaisNac.SelectedValue, "NULL")
                        Cadena = Cadena & "," & IIf(cboEstadoNac.SelectedValue <> Nothing, cboEstadoNac.SelectedValue, "NULL")
                        Cadena = Cadena & "," & IIf(cboPais.SelectedValue <> Nothing, cboPais.SelectedValue, "NULL")
                        Cadena = Cadena & "," & IIf(cboEstado.SelectedValue <> Nothing, cboEstado.SelectedValue, "NULL")
                        Cadena = Cadena & "," & IIf(cboDelegacion.SelectedValue <> Nothing, cboDelegacion.SelectedValue, "NULL")
                        Cadena = Cadena & "," & IIf(cbobPlaza.SelectedValue <> Nothing, cbobPlaza.SelectedValue, "NULL")
                        Cadena = Cadena & "," & IIf(cboNacionalidad.SelectedValue <> Nothing, cboNacionalidad.SelectedValue, "NULL")
                        Cadena = Cadena & "," & IIf(cboSucursal.SelectedValue <> Nothing, cboSucursal.SelectedValue, "NULL")
                        Cadena = Cadena & "," & IIf(cboGenero.SelectedValue <> Nothing, cboGenero.SelectedValue, "NULL")
                        Cadena = Cadena & ",'" & fnTextoSQL(txtNumEmpleado.Text) & "'"
                        Cadena = Cadena & ",'" & fnTextoSQL(txtNombre.Text) & "'"
                        Cadena = Cadena & ",'" & fnTextoSQL(txtApePaterno.Text) & "'"
                        Cadena = Cadena & ",'" & fnTextoSQL(txtApeMaterno.Text) & "'"
                        Cadena = Cadena & "," & IIf(dtpFechaNac.Checked, "'" & dtpFechaNac.Value.ToString("yyyy/MM/dd") & "'", "NULL")
                        Cadena = Cadena & ",'" & fnTextoSQL(txtRFC.Text) & "'"
                        Cadena = Cadena & ",'" & fnTextoSQL(txtCurp.Text) & "'"
                        Cadena = Cadena & ",'" & fnTextoSQL(txtCalle.Text) & "'"
                        Cadena = Cadena & ",'" & fnTextoSQL(txtNoExterior.Text) & "'"
                        Cadena = Cadena & ",'" & fnTextoSQL(txtNoInterior.Text) & "'"
                        Cadena = Cadena & ",'" & fnTextoSQL(txtColonia.Text) & "'"
                        Cadena = Cadena & ",'" & fnTextoSQL(txtCP.Text) & "'"
                        Cadena = Cadena & ",'" & fnTextoSQL(txtTelefono.Text) & "'"
                        Cadena = Cadena & ",'" & fnTextoSQL(txtEmail.Text) & "'"
                        Cadena = Cadena & ",'" & fnTextoSQL(txtArea.Text) & "'"
                        Cadena = Cadena & ",'" & fnTextoSQL(txtDepartamento.Text) & "'"
                        Cadena = Cadena & ",'" & fnTextoSQL(txtPuesto.Text) & "'"
                        Cadena = Cadena & ",'" & Now.Date.ToString("yyyy/MM/dd") & "'"
                        Cadena = Cadena & ",NULL"
                        Cadena = Cadena & "," & chkActivo.CheckState
                        objBD = New clsComplejo
                        ' The same success convention applies as for the insert: an empty string
                        ' means the update was accepted.
                        mensaje = objBD.fnInserta(Cadena)
                        If mensaje <> "" Then
                            MessageBox.Show(mensaje, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        Else
                            ' The audit text for an update is prefixed with whatever
                            ' clsVaribles.lsValAnt holds at this moment.
                            objMyUtils.RT_Auditoria(clsVaribles.varUsuario, 96, 1, clsVaribles.lsValAnt & "Funcionario Actualizado: " & "IdFuncionario: " & txtClave.Text & ", Nombre: " & txtNombre.Text & ",Apellido Paterno: " & txtApePaterno.Text & ", Apellido Materno: " & txtApeMaterno.Text)
                            MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
            End Select
            ' This point is reached only after a successful save or an unmatched varProceso. The
            ' grid and combos are reloaded, the panel is cleared and locked, and the buttons
            ' return to the idle state set on load.
            BtnOk.Enabled = False
            LLenaGrid()
            Dim objCatalogos As New ClassCatalogos
            objCatalogos.sbLimpiaControlesEsp(PnDatos)
            DeshabilitaCampos()
            BtnOk.Enabled = False
            BtnEditar.Enabled = False
            BtnAgregar.Enabled = True
        Catch ex As Exception
            ' Any exception, from building the text or from the database call, is reported here.
            ' The form state is left untouched so the user can retry.
            MessageBox.Show("Hubo un error al actualizar los datos." & vbCrLf & ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCerrar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies the grid's current row into the panel, reading each column by name. A column missing
    ''' from sp_ConsultarFuncionario's result would throw here. The fields end up read-only until
    ''' Editar is pressed.
    ''' </summary>
    Private Sub GridMaster_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaster.DoubleClick
        For Each lista As Control In PnDatos.Controls
            If TypeOf lista Is TextBox = True Or TypeOf lista Is ComboBox = True Or TypeOf lista Is CheckBox = True Then
                lista.Enabled = False
            End If
        Next
        ' LimpiaCampos also runs DeshabilitaCampos, which disables every non-label control,
        ' including the date picker that the loop above skips.
        LimpiaCampos()
        clsVaribles.varProceso = "ACTUALIZAR"
        ' ToString turns a DBNull cell into an empty string, so null text columns load as blank
        ' boxes.
        txtClave.Text = GridMaster.Columns.Item("IdFuncionario").Value.ToString
        txtNombre.Text = GridMaster.Columns.Item("Nombre1").Value.ToString
        txtApePaterno.Text = GridMaster.Columns.Item("ApellidoPaterno").Value.ToString
        txtApeMaterno.Text = GridMaster.Columns.Item("ApellidoMaterno").Value.ToString
        txtNumEmpleado.Text = GridMaster.Columns.Item("NoEmpleado").Value.ToString
        ' A blank birth date leaves the picker in the cleared state from LimpiaCampos, so a later
        ' save sends NULL. A non-blank value is converted with CType, which parses the text using
        ' the current culture.
        If GridMaster.Columns.Item("FECHANACIMIENTO").Value.ToString.Trim <> "" Then
            ' Windows' picker ticks its box when given a value, Mono's does not; unticked, the save sends no birth date.
            dtpFechaNac.Checked = True
            dtpFechaNac.Value = CType(GridMaster.Columns.Item("FECHANACIMIENTO").Value.ToString, Date)
        End If
        ' A blank id maps to -1, meaning no selection. Otherwise the raw cell value is assigned,
        ' and the combo matches it against its value member.
        cboGenero.SelectedValue = IIf(GridMaster.Columns.Item("IDSEXO").Value.ToString.Trim = "", -1, GridMaster.Columns.Item("IDSEXO").Value)
        cboEstadoNac.SelectedValue = IIf(GridMaster.Columns.Item("IDESTADONACIMIENTO").Value.ToString.Trim = "", -1, GridMaster.Columns.Item("IDESTADONACIMIENTO").Value)
        cboPaisNac.SelectedValue = IIf(GridMaster.Columns.Item("IDPAISNACIMIENTO").Value.ToString.Trim = "", -1, GridMaster.Columns.Item("IDPAISNACIMIENTO").Value)
        txtNoInterior.Text = GridMaster.Columns.Item("NUMEROINT").Value.ToString
        txtNoExterior.Text = GridMaster.Columns.Item("NUMEROEXT").Value.ToString()
        cboPais.SelectedValue = IIf(GridMaster.Columns.Item("IDPAIS").Value.ToString = "", -1, GridMaster.Columns.Item("IDPAIS").Value)
        txtArea.Text = GridMaster.Columns.Item("Area").Value.ToString
        txtRFC.Text = GridMaster.Columns.Item("RFC").Value.ToString
        txtCurp.Text = GridMaster.Columns.Item("CURP").Value.ToString
        txtCalle.Text = GridMaster.Columns.Item("Calle").Value.ToString
        txtColonia.Text = GridMaster.Columns.Item("Colonia").Value.ToString
        txtCP.Text = GridMaster.Columns.Item("CP").Value.ToString
        txtTelefono.Text = GridMaster.Columns.Item("Telefono").Value.ToString
        txtPuesto.Text = GridMaster.Columns.Item("Puesto").Value.ToString
        txtDepartamento.Text = GridMaster.Columns.Item("Departamento").Value.ToString
        cboSucursal.SelectedValue = IIf(GridMaster.Columns.Item("IdSucursal").Value.ToString = "", -1, GridMaster.Columns.Item("IdSucursal").Value)
        cboEstado.SelectedValue = IIf(GridMaster.Columns.Item("IdEstado").Value.ToString = "", -1, GridMaster.Columns.Item("IdEstado").Value)
        cboNacionalidad.SelectedValue = IIf(GridMaster.Columns.Item("IdNacionalidad").Value.ToString = "", -1, GridMaster.Columns.Item("IdNacionalidad").Value)
        cbobPlaza.SelectedValue = IIf(GridMaster.Columns.Item("IdPlaza").Value.ToString = "", -1, GridMaster.Columns.Item("IdPlaza").Value)
        cboDelegacion.SelectedValue = IIf(GridMaster.Columns.Item("IDMUNICIPIO").Value.ToString = "", -1, GridMaster.Columns.Item("IDMUNICIPIO").Value)
        txtEmail.Text = GridMaster.Columns.Item("EMAIL").Value.ToString
        ' A DBNull status loads as unchecked. Any other stored value is converted to Boolean, so a
        ' nonzero value ticks the box.
        chkActivo.Checked = IIf(IsDBNull(GridMaster.Columns.Item("ESTATUS").Value) = True, 0, GridMaster.Columns.Item("ESTATUS").Value)
        chkActivo.Enabled = True
        txtClave.Enabled = False
        ' Editar becomes available only after a row has been loaded, which is the precondition
        ' that BtnEditar_Click relies on.
        BtnEditar.Enabled = True
    End Sub
    ''' <summary>
    ''' Clears the panel through sbLimpiaControlesEsp, locks it, and resets the listed combos to no
    ''' selection. Genero and Delegacion are not in this list.
    ''' </summary>
    Sub LimpiaCampos()
        Dim objCatalogos As New ClassCatalogos
        objCatalogos.sbLimpiaControlesEsp(PnDatos)
        DeshabilitaCampos()
        cboSucursal.SelectedIndex = -1
        cboEstado.SelectedIndex = -1
        cboNacionalidad.SelectedIndex = -1
        cbobPlaza.SelectedIndex = -1
        cboSucursal.SelectedIndex = -1
        cboEstado.SelectedIndex = -1
        cboNacionalidad.SelectedIndex = -1
        cbobPlaza.SelectedIndex = -1
        cboEstadoNac.SelectedIndex = -1
        cboPaisNac.SelectedIndex = -1
        cboPais.SelectedIndex = -1
    End Sub
    ''' <summary>
    ''' Runs on load and after every successful save. It binds the grid to sp_ConsultarFuncionario 0
    ''' and refills all nine combos from their catalog procedures, so newly saved rows and catalogs
    ''' are visible.
    ''' </summary>
    Sub LLenaGrid()
        Dim objBD As New clsComplejo()
        Dim objCatalogos As New ClassCatalogos
        Dim lsSQL As String = "sp_ConsultarFuncionario 0"
        objCatalogos.LlenaGrid(lsSQL, GridMaster)
        ' Sizes each column to its content and hides any column whose name contains "ID". IDSEXO
        ' and IDPAIS are hidden; whether mixed-case names such as IdSucursal are hidden depends on
        ' the project's Option Compare setting.
        For Each col As C1DisplayColumn In GridMaster.Splits(0).DisplayColumns
            col.AutoSize()
            If InStr(col.Name, "ID") > 0 Then
                col.Visible = False
            End If
        Next
        objBD = New clsComplejo
        ' A fresh clsComplejo is created for each combo. The birth and residence state combos
        ' share one procedure, and so do the two country combos.
        objBD.sbLlenaCombo("sp_ConsultarGenero 0", cboGenero)
        objBD = New clsComplejo
        objBD.sbLlenaCombo("sp_ConsultarEstado 0", cboEstadoNac)
        objBD = New clsComplejo
        objBD.sbLlenaCombo("sp_ConsultarPais ", cboPaisNac)
        objBD = New clsComplejo
        objBD.sbLlenaCombo("sp_ConsultarSucursal 0", cboSucursal)
        objBD = New clsComplejo
        objBD.sbLlenaCombo("sp_ComboPlaza 0", cbobPlaza)
        objBD = New clsComplejo
        objBD.sbLlenaCombo("sp_ConsultarMunicipio 0", cboDelegacion)
        objBD = New clsComplejo
        objBD.sbLlenaCombo("sp_ConsultarNacionalidad 0", cboNacionalidad)
        objBD = New clsComplejo
        objBD.sbLlenaCombo("sp_ConsultarEstado 0", cboEstado)
        objBD = New clsComplejo
        objBD.sbLlenaCombo("sp_ConsultarPais ", cboPais)
        ' Clears every combo after filling so that none of them starts with an item chosen.
        cboSucursal.SelectedIndex = -1
        cboEstado.SelectedIndex = -1
        cboNacionalidad.SelectedIndex = -1
        cbobPlaza.SelectedIndex = -1
        cboSucursal.SelectedIndex = -1
        cboEstado.SelectedIndex = -1
        cboNacionalidad.SelectedIndex = -1
        cbobPlaza.SelectedIndex = -1
        cboGenero.SelectedIndex = -1
        cboEstadoNac.SelectedIndex = -1
        cboPaisNac.SelectedIndex = -1
        cboPais.SelectedIndex = -1
    End Sub
    ''' <summary>
    ''' Disables every direct child of PnDatos except labels, including any buttons placed in the
    ''' panel. Labels stay enabled so they keep their normal appearance.
    ''' </summary>
    Sub DeshabilitaCampos()
        For Each lista As Control In PnDatos.Controls
            If TypeOf lista Is Label = True Then
                lista.Enabled = True
            Else
                lista.Enabled = False
            End If
        Next
    End Sub
    ''' <summary>
    ''' Gives every label in the panel the same dark blue fore color.
    ''' </summary>
    Private Sub colorLabel()
        For Each lista As Control In PnDatos.Controls
            If TypeOf lista Is Label = True Then
                lista.ForeColor = Color.DarkBlue
            End If
        Next
    End Sub
    ''' <summary>
    ''' Enables only input controls (text boxes, combos, check boxes and date pickers) and leaves
    ''' labels and other controls as they are.
    ''' </summary>
    Sub HabilitaCampos()
        For Each lista As Control In PnDatos.Controls
            If TypeOf lista Is TextBox = True Or TypeOf lista Is ComboBox = True Or TypeOf lista Is CheckBox = True Or TypeOf lista Is DateTimePicker Then
                lista.Enabled = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds one message line for each failed check. An empty result means every check passed. The
    ''' postal code is optional, but if filled it must be numeric and exactly five characters:
    ''' "06600" passes, "6600" fails on length and "0660A" fails IsNumeric.
    ''' </summary>
    Function ValidaCampos() As String
        Dim llsMensaje As String
        llsMensaje = ""
        'valida el FuncionarioID
        If txtClave.Text = "" Then
            llsMensaje = llsMensaje & "Es Necesario Introducir el Id del Funcionario. " & vbCrLf
        End If
        'VALIDAR LA SUCURSAL
        If cboSucursal.SelectedValue Is Nothing Then
            llsMensaje = llsMensaje & "Es Necesario Introducir la Sucursal del Funcionario. " & vbCrLf
        End If
        'VALIDAR EL ESTADO
        If cboEstado.SelectedValue Is Nothing Then
            llsMensaje = llsMensaje & "Es Necesario Introducir el Estado. " & vbCrLf
        End If
        'VALIDAR LA NACIONALIDAD
        If cboNacionalidad.SelectedValue Is Nothing Then
            llsMensaje = llsMensaje & "Es Necesario Introducir la Nacionalidad del Funcionario. " & vbCrLf
        End If
        'VALIDAR EL NOMBRE
        If txtNombre.Text = "" Then
            llsMensaje = llsMensaje & "Es Necesario Introducir el nombre del Funcionario. " & vbCrLf
        End If
        'VALIDAR EL APELLIDO PATERNO
        If txtApePaterno.Text = "" Then
            llsMensaje = llsMensaje & "Es Necesario Introducir el apellido paterno del Funcionario. " & vbCrLf
        End If
        'VALIDAR EL APELLIDO MATERNO
        If txtApeMaterno.Text = "" Then
            llsMensaje = llsMensaje & "Es Necesario Introducir el apellido materno del Funcionario. " & vbCrLf
        End If
        'VALIDAR EL NUMERO DE EMPLEADO
        If txtNumEmpleado.Text = "" Then
            llsMensaje = llsMensaje & "Es Necesario Introducir el Número de Empleado del Funcionario. " & vbCrLf
        End If
        'validamos el codigo postal
        If txtCP.Text <> "" Then
            If Not IsNumeric(txtCP.Text) Or txtCP.Text.Length <> 5 Then
                llsMensaje = llsMensaje & "El código postal debe ser un número de 5 digitos. " & vbCrLf
            End If
        End If
        ValidaCampos = llsMensaje
    End Function
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPais.SelectedIndexChanged, cboPaisNac.SelectedIndexChanged

    End Sub
    Private Sub Label27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPais.Click, lblPaisNac.Click

    End Sub
    Private Sub PnDatos_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PnDatos.Paint

    End Sub
    ''' <summary>
    ''' Whenever the picker's value changes, shows a day/month/year date when it is ticked and the
    ''' text "NULL" when it is unticked.
    ''' </summary>
    Private Sub dtpFechaNac_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFechaNac.ValueChanged
        If dtpFechaNac.Checked Then
            dtpFechaNac.CustomFormat = "dd/MM/yyyy"
        Else
            dtpFechaNac.CustomFormat = "NULL"
        End If
    End Sub
    ''' <summary>
    ''' Walks the whole form recursively. Controls with a Tag become candidates, and every control
    ''' goes into the full list. Both lists are handed to VariablesGlobales.validarFuncionario,
    ''' which returns the failures. The failure messages are joined into one box and each failing
    ''' control is painted red. Returns True only when no failures come back.
    ''' </summary>
    Private Function valiarCampos() As Boolean
        Dim listaControlesParaValidacion As New List(Of Control)
        Dim listaControlesTotal As New List(Of Control)
        Dim listaValidaciones As New List(Of elementoLista)
        Dim txtMensaje As String
        'obtener una lista de todos los controles que estan en la forma (menos las que no se estan enlazando.
        'en el tag ponemos el texto a capturar.
        'se obtiene recursivamente
        For Each ctrl As Control In Me.Controls
            If ctrl.Tag <> Nothing Then
                listaControlesParaValidacion.Add(ctrl)
            End If
            listaControlesTotal.Add(ctrl)
            ObtenerControlesHijos(ctrl, listaControlesParaValidacion, listaControlesTotal)
        Next
        listaValidaciones = VariablesGlobales.validarFuncionario(listaControlesParaValidacion, listaControlesTotal)
        txtMensaje = ""
        ' Sorting by Orden shows the messages in the order the rules define, not in the order the
        ' controls were found on the form.
        For Each item As elementoLista In listaValidaciones.OrderBy(Function(e) e.Orden)
            txtMensaje = txtMensaje & item.Mensaje & Environment.NewLine
            'remarcamos en rojos los textbox que tienen problemas
            item.ctrl.ForeColor = Color.Red
        Next
        If txtMensaje = "" Then
            valiarCampos = True
        Else
            MessageBox.Show(txtMensaje)
            valiarCampos = False
        End If
    End Function
    ''' <summary>
    ''' Adds descendants depth-first: each child is added, then its own children, before moving on
    ''' to the next sibling. This lets validation find tagged controls nested at any depth inside
    ''' panels.
    ''' </summary>
    Private Sub ObtenerControlesHijos(ByVal ctrl As Control, ByRef listaControlesParaValidacion As List(Of Control), ByRef listaControlesTotal As List(Of Control))
        'Obtener los controles hijos de un control (los controles contenidos dentro de otro)
        For Each chilctrl As Control In ctrl.Controls
            If chilctrl.Tag <> Nothing Then
                listaControlesParaValidacion.Add(chilctrl)
            End If
            listaControlesTotal.Add(chilctrl)
            ObtenerControlesHijos(chilctrl, listaControlesParaValidacion, listaControlesTotal)
        Next
    End Sub

    ''' <summary>
    ''' Restricts the employee number to the characters allowed by the "numeros" rule. Backspace
    ''' passes through unchanged so the user can still delete. Any other key is replaced by the
    ''' first character of the string that ValidaCampos returns.
    ''' </summary>
    Private Sub txtNumEmpleado_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumEmpleado.KeyPress
        Dim objCatalogos As New ClassCatalogos
        Dim lsChar As String

        If e.KeyChar = Convert.ToChar(Keys.Back) Then
        Else
            lsChar = objCatalogos.ValidaCampos("numeros", e.KeyChar)
            e.KeyChar = CChar(lsChar)
        End If
    End Sub

    Private Sub btnExportar_Click(sender As System.Object, e As System.EventArgs) Handles btnExportar.Click
        Call Exportar()
    End Sub

    ''' <summary>
    ''' The grid's DataSource is used only to check that data has been loaded. The export itself
    ''' queries spS_FuncionariosExport again, so the workbook's columns come from that procedure
    ''' rather than from the grid's visible columns.
    ''' </summary>
    Private Sub Exportar()

        Try
            If GridMaster.DataSource Is Nothing Then
                MessageBox.Show("No hay datos para exportar.", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim objComplejoInstancia As clsComplejo = New clsComplejo()
            Dim ObjetoDataSet As DataSet = objComplejoInstancia.fdtDataSet("spS_FuncionariosExport")
            Dim lsEncabezados12 As String = ""

            Dim objExportarExcel As New aExcel               ' creamos la variable del modulo
            ' The title is set before ExportDataset so the export can use it for the output it
            ' produces.
            objExportarExcel.Titulo = "Funcionarios"
            objExportarExcel.ExportDataset(ObjetoDataSet)        ' exportamos el DataSet
        Catch ex As Exception
            ' Any failure in the query or the export is reported in a message box instead of
            ' closing the form.
            MessageBox.Show("Hubo un error al exportar los datos." & vbCrLf & ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
End Class
