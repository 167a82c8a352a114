Imports System.ServiceModel
Imports CLIENTE.FTR2
Public Class OperInuSinTran

    ''' <summary>
    ''' Public flag sent as the 1 or 0 argument of the save call. BtnLimpiar_Click sets it back to
    ''' False, and a successful save clicks BtnLimpiar, so it lasts for one save only.
    ''' </summary>
    Public bProvieneDeRepAnonimo As Boolean = False

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Fills each lookup combo in turn and leaves each one unselected. It then puts cmbPlaza in its
    ''' placeholder state until a state is chosen, and finally loads the grid. Any exception stops
    ''' the remaining steps and only shows the message, so one failing query leaves every later
    ''' combo and the grid empty.
    ''' </summary>
    Private Sub OperPreoAdminDetalle_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim clsConsultas As New clsComplejo
        ' The operation date can't be set later than the moment the form loaded.
        dtpFechaOper.MaxDate = Now
        Try

            'LLENAR COMBO DE ESTADO.
            Dim SQL As String = "SELECT IdEstado clave, Estado as Nombre FROM Cat_Estado WHERE IdEstado BETWEEN 1 AND 33 ORDER BY IdEstado"
            clsConsultas.sbLlenaCombo(SQL, cmbEstado)
            cmbEstado.SelectedIndex = -1

            'LLENAR COMBO DE ACTIVIDAD ECONOMICA.
            clsConsultas = Nothing
            clsConsultas = New clsComplejo()
            SQL = "SELECT IdActividadEconomica Clave,ActividadEconomica as Nombre FROM Cat_ActividadEconomica ORDER BY ActividadEconomica "
            clsConsultas.sbLlenaCombo(SQL, cmbActEconom)
            cmbActEconom.SelectedIndex = -1

            'LLENAR COMBO DE CIUDAD.
            addRegistro()
            ' addRegistro leaves one placeholder item and index 0 selects it. BtnAlta_Click's city
            ' check rejects both a Nothing value and the placeholder text, so a save is refused
            ' until a state's real cities are loaded.
            cmbPlaza.SelectedIndex = 0

            ' llenar los estatus de las operaciones
            clsConsultas = Nothing
            clsConsultas = New clsComplejo()
            clsConsultas.sbLlenaCombo("SELECT IdEstatusAlarma as clave, EstatusAlarma as nombre FROM CAT_ESTATUSALARMA", cmbEstatusOper)
            cmbEstatusOper.SelectedIndex = -1

            'Llenar combo de Pais de la nacionalidad
            clsConsultas = Nothing
            clsConsultas = New clsComplejo()
            clsConsultas.sbLlenaCombo("select ISO clave, pais nombre FROM cat_pais where len(iso) > 0", cboNacionalidad)
            cboNacionalidad.SelectedIndex = -1

            'Llenar combo DE PRODUCTOS
            clsConsultas = Nothing
            clsConsultas = New clsComplejo()
            clsConsultas.sbLlenaCombo("select idproducto clave, producto nombre FROM cat_producto where activo = 1", cboProducto)
            cboProducto.SelectedIndex = -1


            ActualizaGrid()     'SE ACTUALIZA EL GRID
            ' An empty id is sent as '' to spOperacionesSinTran. Only a grid double-click fills
            ' this label with a row's ID, and a successful save clears it again through
            ' BtnLimpiar.
            lblIdPreocupSinTran.Text = ""
            ' The detection date is never user-editable. DesBloqueaCtrls disables it again after
            ' enabling everything else.
            dtpFechaDetecion.Enabled = False

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub BntSalie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BntSalie.Click
        Close()
    End Sub

    ''' <summary>
    ''' Digits are dropped by marking the key as handled. Only typed keys pass through KeyPress, so
    ''' pasted text is not filtered.
    ''' </summary>
    Private Sub txtNombre_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombre.KeyPress

        If Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same digit filter as for txtNombre.
    ''' </summary>
    Private Sub txtApePaterno_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtApePaterno.KeyPress

        If Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same digit filter as for txtNombre.
    ''' </summary>
    Private Sub txtApeMaterno_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtApeMaterno.KeyPress

        If Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtRFC_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtRFC.Validating
    End Sub

    Private Sub txtCURP_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCURP.Validating
    End Sub

    ''' <summary>
    ''' Doubles every single quote so the value can sit inside a quoted SQL literal. For example
    ''' O'NEIL becomes O''NEIL, which the server reads back as O'NEIL.
    ''' </summary>
    Private Function fnComillas(ByVal sValor As String) As String
        Return sValor.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Checks required fields in a fixed order and stops at the first one missing. It then
    ''' uppercases the text boxes in place, builds a positional call to spOperacionesSinTran and
    ''' reads the first result row. On success it writes an audit entry, reloads the grid and resets
    ''' the form.
    ''' </summary>
    Private Sub BtnAlta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAlta.Click
        Dim clsComplejo As New clsComplejo
        Dim SQL As String
        Try

            If txtNombre.Text = "" Then
                MessageBox.Show("Definir el nombre.", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If txtRFC.Text = "" Then
                MessageBox.Show("Definir el RFC.", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If txtDomicilio.Text = "" Then
                MessageBox.Show("Definir el domicilio.", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If txtColonia.Text = "" Then
                MessageBox.Show("Definir la colonia.", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If cmbPlaza.SelectedValue Is Nothing OrElse (cmbPlaza.SelectedValue.ToString = "" Or cmbPlaza.SelectedValue.ToString = "Elija primero Entidad") Then
                MessageBox.Show("Definir la ciudad.", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If txtTelefono.Text = "" Then
                MessageBox.Show("Definir el teléfono.", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Under late binding, comparing a Nothing SelectedValue with "" is True in VB, so an
            ' unselected combo is caught here as well.
            If cmbActEconom.SelectedValue = "" Then
                MessageBox.Show("Definir la actividad económica.", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If txtNota.Text = "" Then
                MessageBox.Show("Definir la descripción de la operación.", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If txtRazon.Text = "" Then
                MessageBox.Show("Definir la razón de la operación.", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If


            If cmbEstatusOper.SelectedValue Is Nothing Then
                MessageBox.Show("Definir el estatus de la operación.", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            Else
                ' The value 5 is refused, with the message calling the 'Enviado' status
                ' informative only. The comparison converts SelectedValue at run time.
                If cmbEstatusOper.SelectedValue = 5 Then
                    MessageBox.Show("No es posible almacenar una alarma con estatus 'Enviado', este estatus es informativo.", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
            End If

            If cboNacionalidad.SelectedValue Is Nothing Then
                MessageBox.Show("Definir la nacionalidad.", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If cboProducto.SelectedValue Is Nothing Then
                MessageBox.Show("Definir el producto.", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The state is checked last, although the city that depends on it was already checked
            ' above.
            If cmbEstado.SelectedValue Is Nothing Then
                MessageBox.Show("Definir el Estado.", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Uppercasing writes back into the controls, so the user sees the uppercase text and
            ' the audit string below records the uppercased values.
            txtNombre.Text = txtNombre.Text.ToUpper
            txtApePaterno.Text = txtApePaterno.Text.ToUpper
            txtApeMaterno.Text = txtApeMaterno.Text.ToUpper
            txtRFC.Text = txtRFC.Text.ToUpper
            txtCURP.Text = txtCURP.Text.ToUpper
            txtDomicilio.Text = txtDomicilio.Text.ToUpper
            txtColonia.Text = txtColonia.Text.ToUpper
            txtTelefono.Text = txtTelefono.Text.ToUpper


            'Agrega/modifica datos
            SQL = "spOperacionesSinTran '" + lblIdPreocupSinTran.Text + "','" + fnComillas(txtNombre.Text) + "',"

            ' An empty surname is sent as the literal XXXX, while the audit text further down
            ' still records it as empty.
            If txtApePaterno.Text = "" Then SQL &= "'XXXX'," Else SQL &= "'" + fnComillas(txtApePaterno.Text) + "',"
            If txtApeMaterno.Text = "" Then SQL &= "'XXXX'," Else SQL &= "'" + fnComillas(txtApeMaterno.Text) + "',"
            SQL &= "'" + fnComillas(txtRFC.Text) + "',"
            SQL &= "'" + fnComillas(txtCURP.Text) + "',"
            ' Dates go as yyyyMMdd text, with "d2" padding month and day. For example, 5 March
            ' 1990 becomes '19900305'.
            SQL &= "'" + dtpFechaNac.Value.Year.ToString + dtpFechaNac.Value.Month.ToString("d2") + dtpFechaNac.Value.Day.ToString("d2") + "',"
            SQL &= "'" + fnComillas(txtDomicilio.Text) + "',"
            SQL &= "'" + fnComillas(txtColonia.Text) + "',"
            ' Combo values are concatenated without fnComillas, unlike the typed text fields.
            SQL &= "'" & cmbPlaza.SelectedValue & "',"
            SQL &= "'" & fnComillas(txtTelefono.Text) & "',"
            SQL &= "'" & cmbActEconom.SelectedValue & "',"
            SQL &= "'" & fnComillas(txtNota.Text) & "',"
            SQL &= "'" & fnComillas(txtRazon.Text) & "',"
            SQL &= "'" & dtpFechaDetecion.Value.Year.ToString + dtpFechaDetecion.Value.Month.ToString("d2") + dtpFechaDetecion.Value.Day.ToString("d2") & "',"
            SQL &= "'" & cmbEstatusOper.SelectedValue & "',"
            ' The product is sent by its display text, while DataGrid1_MouseDoubleClick puts
            ' IdProducto back into cboProducto.SelectedValue.
            SQL &= "'" & fnComillas(cboProducto.Text) & "',"
            ' The next values are fixed for every record from this form. The 'INUSUAL' type
            ' matches the WHERE filter in ActualizaGrid, which is why saved records show up in
            ' this grid.
            SQL &= "NULL,"
            SQL &= "'PATRON NUEVA INUSUAL',"
            ' Sends "1" when bProvieneDeRepAnonimo is True and "0" otherwise.
            SQL &= "'INUSUAL', " & IIf(bProvieneDeRepAnonimo, "1", "0") & ","
            SQL &= "'" & dtpFechaOper.Value.Year.ToString + dtpFechaOper.Value.Month.ToString("d2") + dtpFechaOper.Value.Day.ToString("d2") & "',"
            SQL &= "'" & cboNacionalidad.SelectedValue & "'"

            ' A new instance replaces the one created at the top of the method before the call
            ' runs.
            clsComplejo = New clsComplejo
            clsComplejo.fdtDataSetTabla(SQL)

            ' The procedure's first result row must carry Resultado and MsgError columns. Only -1
            ' is treated as failure, with MsgError shown; any other value counts as success. An
            ' empty result throws and ends in the Catch.
            If clsComplejo.ds.Tables(0).Rows(0)("Resultado") = -1 Then
                MessageBox.Show(clsComplejo.ds.Tables(0).Rows(0)("MsgError"), "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else


                Dim clsUtils As New ClassMyUtils

                Dim clsBitacora As New clsComplejo

                Dim clsComplejoAuditoria As New clsComplejo

                Dim sAuditoria As String
                ' The audit text is one line of "label = value;" pairs. Line breaks in the
                ' description and reason are replaced by spaces to keep it on one line.
                sAuditoria = "Detalle de alarma preocupante sin transacción ; "
                sAuditoria &= "Nombre = " & txtNombre.Text.Trim & "; "
                sAuditoria &= "Apellido Paterno = " & txtApePaterno.Text.Trim & "; "
                sAuditoria &= "Apellido Materno = " & txtApeMaterno.Text.Trim & "; "
                sAuditoria &= "RFC = " & txtRFC.Text.Trim & "; "
                sAuditoria &= "CURP = " & txtCURP.Text.Trim & "; "
                sAuditoria &= "Fecha Nacimiento o Constitución = " & dtpFechaNac.Text & "; "
                sAuditoria &= "Domicilio = " & txtDomicilio.Text.Trim & "; "
                sAuditoria &= "Colonia = " & txtColonia.Text.Trim & "; "
                sAuditoria &= "Estado = " & cmbEstado.Text.Trim & "; "
                sAuditoria &= "Ciudad = " & cmbPlaza.Text.Trim & "; "
                sAuditoria &= "Telefono = " & txtTelefono.Text.Trim & "; "
                sAuditoria &= "Act. Económica = " & cmbActEconom.Text.Trim & "; "
                sAuditoria &= "Fecha Operación = " & dtpFechaOper.Text & "; "
                sAuditoria &= "País Nacionalidad = " & cboNacionalidad.Text.Trim & "; "
                sAuditoria &= "Descripción = " & txtNota.Text.Trim.Replace(vbNewLine, " ") & "; "
                sAuditoria &= "Razón = " & txtRazon.Text.Trim.Replace(vbNewLine, " ") & "; "
                sAuditoria &= "Fecha detección = " & dtpFechaDetecion.Text & "; "
                sAuditoria &= "Estatus Operación = " & cmbEstatusOper.Text.Trim

                ' The audit entry is written only after the procedure reports success, with the
                ' global user id and the machine name.
                clsUtils.RT_Auditoria(gblIdUsuario, 126, My.Computer.Name, "Zenlerio Cliente", sAuditoria)

                MessageBox.Show("Registro creado o actualizado correctamente.", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
                'limpiar
                ActualizaGrid()
                ' PerformClick runs BtnLimpiar_Click, which clears the id and the flag and unlocks
                ' the controls. It only fires while the button is enabled and visible, and
                ' BloqueaCtrls always re-enables it.
                BtnLimpiar.PerformClick()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the grid's current binding row into the form and stores its ID so the next save sends
    ''' it. The row comes from the BindingContext position, not from the point clicked. Column names
    ''' must match the aliases in ActualizaGrid; DataRow lookup falls back to a case-insensitive
    ''' match, so "Apellido Paterno" finds 'APELLIDO PATERNO'. A DBNull in a text column throws into
    ''' the Catch and leaves the form partly filled.
    ''' </summary>
    Private Sub DataGrid1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGrid1.MouseDoubleClick
        Dim dRow As DataRow
        Try

            dRow = CType(Me.BindingContext(DataGrid1.DataSource, DataGrid1.DataMember).Current, DataRowView).Row

            lblIdPreocupSinTran.Text = dRow("ID")
            txtNombre.Text = dRow("Nombre")
            txtApePaterno.Text = dRow("Apellido Paterno")
            txtApeMaterno.Text = dRow("Apellido Materno")
            txtRFC.Text = dRow("RFC")
            txtCURP.Text = dRow("CURP")
            dtpFechaNac.Value = dRow("FechaNacimiento")
            txtDomicilio.Text = dRow("Domicilio")
            txtColonia.Text = dRow("Colonia")
            ' The state must be set and cargarPlaza run before the city is assigned. Otherwise
            ' cmbPlaza still holds only the placeholder and the city id has nothing to match.
            cmbEstado.SelectedValue = dRow("IdEstado")
            cargarPlaza()
            cmbPlaza.SelectedValue = dRow("Ciudad")
            txtTelefono.Text = dRow("Telefono")
            cmbActEconom.SelectedValue = dRow("ACT. ECONOMICA")
            txtNota.Text = dRow("Nota")
            txtRazon.Text = dRow("Razon")
            dtpFechaDetecion.Value = dRow("FechaDeteccion")
            dtpFechaOper.Value = dRow("FechaOperacion")
            cboNacionalidad.SelectedValue = dRow("PaisNacionalidad")
            cboProducto.SelectedValue = dRow("IdProducto")
            ' The status loaded here decides below whether the form is locked. The values 3, 4 and
            ' 5, compared as strings, call BloqueaCtrls; any other value calls DesBloqueaCtrls.
            cmbEstatusOper.SelectedValue = dRow("IdEstatusTransaccion")

            'desbloquear o bloquear controles de acuerdo al estatus
            If dRow("IdEstatusTransaccion") = "3" Or dRow("IdEstatusTransaccion") = "4" Or dRow("IdEstatusTransaccion") = "5" Then
                'bloquear todo.
                Call BloqueaCtrls()
            Else
                'desbloquear todo.
                Call DesBloqueaCtrls()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Loads every record whose alarm type is 'INUSUAL'. The inner joins drop any row with no
    ''' matching plaza, state, status or alarm type. When no rows come back, the existing binding is
    ''' left in place, so the grid keeps showing the previous result.
    ''' </summary>
    Private Sub ActualizaGrid()
        Dim clsComplejo As New clsComplejo
        Dim SQL As String
        Dim ds As New DataSet
        Try

            ' These aliases are the column names DataGrid1_MouseDoubleClick reads back, so
            ' renaming one here breaks loading a row.
            SQL = "SELECT idSinTransaccion ID, IDPRODUCTO, IDPATRON, IDALARMA, PD.NOMBRE, ApePaterno 'APELLIDO PATERNO', ApeMaterno 'APELLIDO MATERNO', "
            SQL &= " RFC, CURP, FECHANACIMIENTO, DOMICILIO, COLONIA, CIUDAD, TELEFONO, "
            SQL &= " ActividadEcon 'ACT. ECONOMICA', NOTA, RAZON, PD.IDESTATUSTRANSACCION,  ET.EstatusAlarma ESTATUSTRANSACCION, FECHADETECCION, "
            SQL &= " CP.PLAZA, CP.IDESTADO, CE.ESTADO, PD.PAISNACIONALIDAD, PD.FECHAOPERACION"
            SQL &= " FROM OperacionesSinTran PD "
            SQL &= " INNER JOIN Cat_Plaza CP ON PD.Ciudad = CP.IdPlaza "
            SQL &= " INNER JOIN Cat_Estado CE ON CE.IdEstado = CP.IdEstado "
            SQL &= " INNER JOIN CAT_ESTATUSALARMA ET on ET.IdEstatusAlarma = PD.IdEstatusTransaccion "
            SQL &= " INNER JOIN CAT_TIPO_ALARMA TA ON  PD.IdAlarma=TA.IdTipoAlarma "
            SQL &= " WHERE TA.Alarma='INUSUAL'"

            clsComplejo.fdtDataSetTabla(SQL)
            If clsComplejo.ds.Tables(0).Rows.Count <> 0 Then

                ' The grid binds to the table named "tabla" inside clsComplejo.ds, and
                ' BtnImprimir_Click later copies that same data source.
                DataGrid1.SetDataBinding(clsComplejo.ds, "tabla")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Resets every input, the loaded id and the anonymous flag, then unlocks the controls so a
    ''' locked record can't leave the form read-only.
    ''' </summary>
    Private Sub BtnLimpiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLimpiar.Click
        Try
            lblIdPreocupSinTran.Text = ""
            txtNombre.Text = ""
            txtApePaterno.Text = ""
            txtApeMaterno.Text = ""
            txtRFC.Text = ""
            txtCURP.Text = ""
            dtpFechaNac.Value = Now.Date
            txtDomicilio.Text = ""
            txtColonia.Text = ""
            cmbEstado.SelectedValue = -1
            cmbPlaza.SelectedValue = -1
            txtTelefono.Text = ""
            cmbActEconom.SelectedValue = -1
            txtNota.Text = ""
            txtNota.ReadOnly = False
            txtRazon.Text = ""
            dtpFechaDetecion.Value = Now.Date
            cmbEstatusOper.SelectedValue = -1
            cmbEstado.SelectedValue = -1
            cmbPlaza.SelectedValue = -1
            cmbActEconom.SelectedValue = -1
            dtpFechaOper.Value = Now.Date
            cboNacionalidad.SelectedValue = -1
            ' Status is cleared both by value and by index, leaving no item selected.
            cmbEstatusOper.SelectedIndex = -1
            bProvieneDeRepAnonimo = False
            cboProducto.SelectedValue = -1

            DesBloqueaCtrls()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Exports a copy of the grid's data source through CLIENTE.aExcel, with the form title, after
    ''' a confirmation. Before any binding it uses an empty DataSet, which hits the "no tables"
    ''' message. Only the first table's row count is checked.
    ''' </summary>
    Private Sub BtnImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImprimir.Click
        Dim clsComplejo As New clsComplejo
        ' Copy is resolved at run time on the bound DataSet, so the export works on a snapshot
        ' rather than the grid's live data.
        Dim ds As DataSet = If(DataGrid1.DataSource Is Nothing, New DataSet, DataGrid1.DataSource.Copy)
        Try

            If ds.Tables.Count = 0 Then
                MessageBox.Show("Realiza una consulta ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            Else
                If ds.Tables(0).Rows.Count = 0 Then
                    MessageBox.Show("No hay datos para exportar ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                Else

                    Dim msg As DialogResult = MessageBox.Show("Este proceso puede tardar varios minutos, ¿Deseas continuar? ", "ZENLERIO", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                    If msg = Windows.Forms.DialogResult.Yes Then
                        Dim clsExcel As New CLIENTE.aExcel
                        clsExcel.Titulo = Me.Text
                        clsExcel.ExportDataset(ds)
                    Else
                        Exit Sub
                    End If
                End If
            End If

        Catch ex As System.Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Disables controls found by exact type name. It covers top-level buttons and text boxes, text
    ''' boxes inside top-level group boxes, and text boxes, combos and date pickers inside group
    ''' boxes on tab pages. Deeper nesting, other control types and subclasses with other type names
    ''' are left untouched.
    ''' </summary>
    Private Sub BloqueaCtrls()

        Dim Ctl As New Object

        For Each Ctl In Me.Controls
            If Ctl.GetType.Name.ToUpper = "BUTTON" Then
                Ctl.Enabled = False
            End If

            If Ctl.GetType.Name.ToUpper = "TEXTBOX" Then
                Ctl.Enabled = False
            End If

            If Ctl.GetType.Name.ToUpper = "GROUPBOX" Then
                For Each ctlg In Ctl.Controls
                    If ctlg.GetType.Name.ToUpper = "TEXTBOX" Then
                        ctlg.Enabled = False
                    End If
                Next
            End If

            ' Within a tab control, only group boxes placed directly on a tab page are searched.
            If Ctl.GetType.Name.ToUpper = "TABCONTROL" Then
                For Each tabpage As Object In Ctl.Controls
                    For Each ctl2b As Object In tabpage.controls
                        If ctl2b.GetType.Name.ToUpper = "GROUPBOX" Then
                            For Each ctl3c As Object In ctl2b.Controls
                                If ctl3c.GetType.Name.ToUpper = "TEXTBOX" Then
                                    ctl3c.Enabled = False
                                End If
                                If ctl3c.GetType.Name.ToUpper = "COMBOBOX" Then
                                    ctl3c.Enabled = False
                                End If
                                If ctl3c.GetType.Name.ToUpper = "DATETIMEPICKER" Then
                                    ctl3c.Enabled = False
                                End If
                            Next

                        End If

                    Next

                Next
            End If

        Next

        ' These three buttons are re-enabled after the loop so the user can still leave, export or
        ' clear a locked record.
        BntSalie.Enabled = True
        BtnImprimir.Enabled = True
        BtnLimpiar.Enabled = True

    End Sub

    ''' <summary>
    ''' Enables the same set of controls BloqueaCtrls disables, walked the same way. It then turns
    ''' the detection date off again, so that control stays locked as it was at load.
    ''' </summary>
    Private Sub DesBloqueaCtrls()

        Dim Ctl As New Object

        For Each Ctl In Me.Controls
            If Ctl.GetType.Name.ToUpper = "BUTTON" Then
                Ctl.Enabled = True
            End If

            If Ctl.GetType.Name.ToUpper = "TEXTBOX" Then
                Ctl.Enabled = True
            End If

            If Ctl.GetType.Name.ToUpper = "GROUPBOX" Then
                For Each ctlg In Ctl.Controls
                    If ctlg.GetType.Name.ToUpper = "TEXTBOX" Then
                        ctlg.Enabled = True
                    End If
                Next
            End If

            If Ctl.GetType.Name.ToUpper = "TABCONTROL" Then
                For Each tabpage As Object In Ctl.Controls
                    For Each ctl2b As Object In tabpage.controls
                        If ctl2b.GetType.Name.ToUpper = "GROUPBOX" Then
                            For Each ctl3c As Object In ctl2b.Controls
                                If ctl3c.GetType.Name.ToUpper = "TEXTBOX" Then
                                    ctl3c.Enabled = True
                                End If
                                If ctl3c.GetType.Name.ToUpper = "COMBOBOX" Then
                                    ctl3c.Enabled = True
                                End If
                                If ctl3c.GetType.Name.ToUpper = "DATETIMEPICKER" Then
                                    ctl3c.Enabled = True
                                End If
                            Next

                        End If

                    Next

                Next
            End If

        Next
        dtpFechaDetecion.Enabled = False


    End Sub

    ''' <summary>
    ''' Cities are reloaded only when the state list's dropdown closes, not on every change of
    ''' selection.
    ''' </summary>
    Private Sub cmbEstado_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbEstado.DropDownClosed
        cargarPlaza()
    End Sub

    ''' <summary>
    ''' Fills cmbPlaza with the selected state's cities, left unselected, or goes back to the single
    ''' placeholder when no state is selected. Errors are only shown, leaving cmbPlaza as it was.
    ''' </summary>
    Private Sub cargarPlaza()
        Dim clsComplejo As New clsComplejo
        Try
            If cmbEstado.SelectedValue <> Nothing Then
                ' The state id is concatenated without quotes, so it is used in the query as a
                ' number.
                Dim sql As String = "select Idplaza as Clave, plaza Nombre from cat_plaza where IdEstado =" & cmbEstado.SelectedValue & " ORDER BY plaza"

                clsComplejo.sbLlenaCombo(sql, cmbPlaza)
                cmbPlaza.SelectedIndex = -1
            Else
                addRegistro()
                cmbPlaza.SelectedIndex = 0
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try


    End Sub

    ''' <summary>
    ''' DataSource must be cleared before Items.Clear, because Items can't be changed while the
    ''' combo is bound. The one item added is the text BtnAlta_Click checks to reject a missing
    ''' city.
    ''' </summary>
    Private Sub addRegistro()
        cmbPlaza.DataSource = Nothing
        cmbPlaza.Items.Clear()
        cmbPlaza.Refresh()
        cmbPlaza.Items.Add("Elija primero Entidad")
    End Sub

End Class
