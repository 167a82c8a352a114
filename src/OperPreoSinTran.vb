''' <summary>
''' Form to record, list and export suspicious operations with no linked transaction. The hidden
''' label holds the ID of the row loaded from the grid, or is empty after loading or Limpiar. It is
''' sent as the procedure's first argument.
''' </summary>
Public Class OperPreoSinTran

    'Variables Publicas
    Public bProvieneDeRepAnonimo As Boolean = False

    ''' <summary>
    ''' Runs once when the form opens and fills every lookup list from its catalog query. Each list
    ''' is left with no selection, so the save checks in BtnAlta_Click stop the user until a value
    ''' is picked. The grid is then loaded and the hidden ID is cleared, which means a save made
    ''' straight after opening sends an empty ID.
    ''' </summary>
    Private Sub OperPreoAdminDetalle_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim clsCom As New clsComplejo
        Dim strSQL As String

        ' Stops the operation date picker at the moment the form opened, so a future operation
        ' date cannot be chosen.
        dtpFechaOper.MaxDate = Now

        Try
            strSQL = "SELECT IdEstado clave, Estado as Nombre FROM Cat_Estado WHERE IdEstado BETWEEN 1 AND 33 ORDER BY IdEstado"
            clsCom.sbLlenaCombo(strSQL, cmbEstado)
            cmbEstado.SelectedIndex = -1

            clsCom = Nothing
            clsCom = New clsComplejo
            strSQL = "SELECT IdActividadEconomica Clave,ActividadEconomica as Nombre FROM Cat_ActividadEconomica ORDER BY ActividadEconomica "
            clsCom.sbLlenaCombo(strSQL, cmbActEconom)
            cmbActEconom.SelectedIndex = -1

            ' The city list stays empty until a state is chosen, so it gets the placeholder entry
            ' here. Index 0 selects that entry, and because it is not data-bound its SelectedValue
            ' is Nothing, which the save check treats as a missing city.
            Call addRegistro()
            cmbPlaza.SelectedIndex = 0

            clsCom = Nothing
            clsCom = New clsComplejo
            strSQL = "SELECT IdEstatusAlarma as clave, EstatusAlarma as nombre FROM CAT_ESTATUSALARMA"
            clsCom.sbLlenaCombo(strSQL, cmbEstatusOper)
            cmbEstatusOper.SelectedIndex = -1

            clsCom = Nothing
            clsCom = New clsComplejo
            strSQL = "select ISO clave, pais nombre FROM cat_pais where len(iso) > 0"
            clsCom.sbLlenaCombo(strSQL, cboNacionalidad)
            cboNacionalidad.SelectedIndex = -1

            clsCom = Nothing
            clsCom = New clsComplejo
            strSQL = "select idproducto clave, producto nombre FROM cat_producto where activo = 1"
            clsCom.sbLlenaCombo(strSQL, cboProducto)
            cboProducto.SelectedIndex = -1
            ' The grid is loaded only after every combo has its items. A grid double-click sets
            ' the combos by value, which needs those items to be present.
            Call ActualizaGrid()
            lblIdPreocupSinTran.Text = ""

            ' The detection date is never typed by the user: it is today's date after Limpiar or
            ' the stored date of a loaded row. DesBloqueaCtrls disables it again for the same
            ' reason.
            dtpFechaDetecion.Enabled = False

        Catch ex As Exception
            ' Any failure in a catalog query lands here. Combos filled before the failure keep
            ' their items and the rest stay empty.
            MessageBox.Show(ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    Private Sub BntSalie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BntSalie.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Typed digits are discarded in the first-name box, and every other character passes. Both
    ''' surname boxes use the same filter.
    ''' </summary>
    Private Sub txtNombre_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombre.KeyPress
        If Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtApePaterno_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtApePaterno.KeyPress

        If Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If

    End Sub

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
    ''' Validates, saves through the stored procedure, writes an audit entry, then reloads the grid
    ''' and clears the form. Saving needs both the typed fields and the hidden ID set by a grid
    ''' double-click, or left empty.
    ''' </summary>
    Private Sub BtnAlta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAlta.Click

        Dim clsComp As New clsComplejo
        Dim strSQL As String

        ' The checks run in a fixed order, and the first missing value shows its message and ends
        ' the method. Surnames and CURP are not required here, because empty surnames are replaced
        ' below.
        Try

            'Valida Datos obligatorios 
            If txtNombre.Text = "" Then
                MessageBox.Show("Definir el nombre.", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            ElseIf txtRFC.Text = "" Then
                MessageBox.Show("Definir el RFC.", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            ElseIf txtDomicilio.Text = "" Then
                MessageBox.Show("Definir el domicilio.", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            ElseIf txtColonia.Text = "" Then
                MessageBox.Show("Definir la colonia.", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            ElseIf cmbEstado.SelectedValue Is Nothing Then
                MessageBox.Show("Definir el Estado.", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            ElseIf cmbPlaza.SelectedValue Is Nothing Then
                MessageBox.Show("Definir la ciudad.", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            ElseIf txtTelefono.Text = "" Then
                MessageBox.Show("Definir el teléfono.", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            ElseIf cmbActEconom.SelectedValue Is Nothing Then
                MessageBox.Show("Definir la actividad económica.", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            ElseIf cboNacionalidad.SelectedValue Is Nothing Then
                MessageBox.Show("Definir la nacionalidad.", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            ElseIf cboProducto.SelectedValue Is Nothing Then
                MessageBox.Show("Definir el producto.", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            ElseIf txtNota.Text = "" Then
                MessageBox.Show("Definir la descripción de la operación.", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            ElseIf txtRazon.Text = "" Then
                MessageBox.Show("Definir la razón de la operación.", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            ElseIf cmbEstatusOper.SelectedValue Is Nothing Then
                MessageBox.Show("Definir el estatus de la operación.", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            ElseIf cmbEstatusOper.SelectedValue = 5 Then
                MessageBox.Show("No es posible almacenar una alarma con estatus 'Enviado', este estatus es informativo.", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else

                ' The text boxes are uppercased in place, so the form, the stored values and the
                ' audit detail all show the same uppercase text. Nota and Razon keep their case.
                txtNombre.Text = txtNombre.Text.ToUpper
                txtApePaterno.Text = txtApePaterno.Text.ToUpper
                txtApeMaterno.Text = txtApeMaterno.Text.ToUpper
                txtRFC.Text = txtRFC.Text.ToUpper
                txtCURP.Text = txtCURP.Text.ToUpper
                txtDomicilio.Text = txtDomicilio.Text.ToUpper
                txtColonia.Text = txtColonia.Text.ToUpper
                txtTelefono.Text = txtTelefono.Text.ToUpper

                ' Builds the procedure call as one string of positional arguments. Each text
                ' argument is wrapped in quotes with embedded quotes doubled, so a name like
                ' O'NEIL is sent as 'O''NEIL'. The order of the arguments must match the
                ' procedure's parameter list.
                strSQL = "spOperacionesSinTran '" & lblIdPreocupSinTran.Text.Replace("'", "''") & "','" & txtNombre.Text.Replace("'", "''") & "',"

                ' An empty surname is sent as 'XXXX' rather than an empty string. The grid later
                ' shows that placeholder for records saved without a surname.
                If txtApePaterno.Text = "" Then
                    strSQL &= "'XXXX',"
                Else
                    strSQL &= "'" & txtApePaterno.Text.Replace("'", "''") & "',"
                End If

                If txtApeMaterno.Text = "" Then
                    strSQL &= "'XXXX',"
                Else
                    strSQL &= "'" & txtApeMaterno.Text.Replace("'", "''") & "',"
                End If

                strSQL &= "'" & txtRFC.Text.Replace("'", "''") & "',"
                strSQL &= "'" & txtCURP.Text.Replace("'", "''") & "',"
                ' Dates are sent as year, two-digit month and two-digit day with no separators.
                ' For example, month 3 and day 7 become 03 and 07, so the value sorts and parses
                ' as an eight-digit string.
                strSQL &= "'" & dtpFechaNac.Value.Year.ToString & dtpFechaNac.Value.Month.ToString("d2") & dtpFechaNac.Value.Day.ToString("d2") & "',"
                strSQL &= "'" & txtDomicilio.Text.Replace("'", "''") & "',"
                strSQL &= "'" & txtColonia.Text.Replace("'", "''") & "',"
                strSQL &= "'" & cmbPlaza.SelectedValue.ToString.Replace("'", "''") & "',"
                strSQL &= "'" & txtTelefono.Text.Replace("'", "''") & "',"
                strSQL &= "'" & cmbActEconom.SelectedValue.ToString.Replace("'", "''") & "',"
                strSQL &= "'" & txtNota.Text.Replace("'", "''") & "',"
                strSQL &= "'" & txtRazon.Text.Replace("'", "''") & "',"
                strSQL &= "'" & dtpFechaDetecion.Value.Year.ToString & dtpFechaDetecion.Value.Month.ToString("d2") & dtpFechaDetecion.Value.Day.ToString("d2") & "',"
                strSQL &= "'" & cmbEstatusOper.SelectedValue.ToString.Replace("'", "''") & "',"
                ' The product is sent as the combo's displayed text. A grid double-click, by
                ' contrast, selects the product by its key.
                strSQL &= "'" & cboProducto.Text.Replace("'", "''") & "',"
                strSQL &= "NULL,"
                ' These two fixed strings mark the record's pattern and alarm type. ActualizaGrid
                ' lists only rows whose alarm type is named PREOCUPANTE, so changing that literal
                ' would hide new records from the grid.
                strSQL &= "'PATRON INTERNA PREOCUPANTE',"
                ' The flag goes in as an unquoted 1 or 0. BtnLimpiar resets it to False, so only
                ' the first save after it was set sends 1.
                strSQL &= "'PREOCUPANTE', " & IIf(bProvieneDeRepAnonimo, "1", "0") & ","
                strSQL &= "'" & dtpFechaOper.Value.Year.ToString & dtpFechaOper.Value.Month.ToString("d2") & dtpFechaOper.Value.Day.ToString("d2") & "',"
                strSQL &= "'" & cboNacionalidad.SelectedValue.ToString.Replace("'", "''") & "'"

                clsComp = New clsComplejo
                ' The procedure answers with a result row. A Resultado of -1 carries the error
                ' text in MsgError, and any other value is taken as success.
                clsComp.fdtDataSetTabla(strSQL)

                If clsComp.ds.Tables(0).Rows(0).Item("Resultado") = -1 Then

                    MessageBox.Show(clsComp.ds.Tables(0).Rows(0).Item("MsgError"), "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Else

                    Dim rs As New ClassMyUtils
                    Dim clsComp1 As New clsComplejo
                    Dim strDetalle As String
                    Dim cls As New clsComplejo

                    ' Builds a readable audit text of "label = value; " pairs from the visible
                    ' values, using the combos' display text rather than their keys.
                    strDetalle = "Detalle de alarma preocupante sin transacción ; "
                    strDetalle += "Nombre = " & txtNombre.Text.Trim & "; "
                    strDetalle += "Apellido Paterno = " & txtApePaterno.Text.Trim & "; "
                    strDetalle += "Apellido Materno = " & txtApeMaterno.Text.Trim & "; "
                    strDetalle += "RFC = " & txtRFC.Text.Trim & "; "
                    strDetalle += "CURP = " & txtCURP.Text.Trim & "; "
                    strDetalle += "Fecha Nacimiento o Constitución = " & dtpFechaNac.Text & "; "
                    strDetalle += "Domicilio = " & txtDomicilio.Text.Trim & "; "
                    strDetalle += "Colonia = " & txtColonia.Text.Trim & "; "
                    strDetalle += "Estado = " & cmbEstado.Text.Trim & "; "
                    strDetalle += "Ciudad = " & cmbPlaza.Text.Trim & "; "
                    strDetalle += "Telefono = " & txtTelefono.Text.Trim & "; "
                    strDetalle += "Act. Económica = " & cmbActEconom.Text.Trim & "; "
                    strDetalle += "Fecha Operación = " & dtpFechaOper.Text & "; "
                    strDetalle += "País Nacionalidad = " & cboNacionalidad.Text.Trim & "; "
                    ' Line breaks in the two multi-line boxes become spaces, which keeps the whole
                    ' detail on one line in the audit record.
                    strDetalle += "Descripción = " & txtNota.Text.Trim.Replace(vbCrLf, " ") & "; "
                    strDetalle += "Razón = " & txtRazon.Text.Trim.Replace(vbCrLf, " ") & "; "
                    strDetalle += "Fecha detección = " & dtpFechaDetecion.Text & "; "
                    strDetalle += "Estatus Operación = " & cmbEstatusOper.Text.Trim

                    ' Called only after the procedure reported success, with the current user, the
                    ' fixed number 126, the machine name and the detail text.
                    rs.RT_Auditoria(gblIdUsuario, 126, My.Computer.Name, "Zenlerio Cliente", strDetalle)

                    MessageBox.Show("Registro creado o actualizado correctamente.", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' The grid is reloaded before the form is cleared. PerformClick runs
                    ' BtnLimpiar_Click, which also empties the hidden ID, so the next save starts
                    ' without one.
                    Call ActualizaGrid()
                    BtnLimpiar.PerformClick()

                End If

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Copies the grid's current row into the form so it can be edited and saved again. The hidden
    ''' ID receives the row's key, and the form is then locked or unlocked according to the row's
    ''' status.
    ''' </summary>
    Private Sub DataGrid1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGrid1.MouseDoubleClick

        Try

            Dim dr As DataRow
            ' The current row comes from the form's BindingContext for the grid's source and
            ' member. That is the row under the grid's cursor, which the double-click has already
            ' moved to.
            dr = CType(Me.BindingContext(DataGrid1.DataSource, DataGrid1.DataMember).Current, DataRowView).Row

            ' Column lookups ignore case when no exact match exists, so "Apellido Paterno" finds
            ' the APELLIDO PATERNO alias from ActualizaGrid. Any DBNull value fails to convert to
            ' text and jumps to the catch block, and the fields filled before it keep their new
            ' values.
            lblIdPreocupSinTran.Text = dr("ID")
            txtNombre.Text = dr("Nombre")
            txtApePaterno.Text = dr("Apellido Paterno")
            txtApeMaterno.Text = dr("Apellido Materno")
            txtRFC.Text = dr("RFC")
            txtCURP.Text = dr("CURP")
            dtpFechaNac.Value = dr("FechaNacimiento")
            txtDomicilio.Text = dr("Domicilio")
            txtColonia.Text = dr("Colonia")
            ' The state must be set and cargarPlaza called before the city is set. Otherwise
            ' cmbPlaza would still hold another state's list or the placeholder, and the city
            ' value would not be found.
            cmbEstado.SelectedValue = dr("IdEstado")
            Call cargarPlaza()

            cmbPlaza.SelectedValue = dr("Ciudad")
            txtTelefono.Text = dr("Telefono")
            cmbActEconom.SelectedValue = dr("ACT. ECONOMICA")
            txtNota.Text = dr("Nota")
            txtRazon.Text = dr("Razon")
            dtpFechaDetecion.Value = dr("FechaDeteccion")
            cmbEstatusOper.SelectedValue = dr("IdEstatusTransaccion")
            dtpFechaOper.Value = dr("FechaOperacion")
            cboNacionalidad.SelectedValue = dr("PaisNacionalidad")
            cboProducto.SelectedValue = dr("IdProducto")

            cmbEstatusOper.SelectedValue = dr("IdEstatusTransaccion")

            ' Rows with status 3, 4 or 5 open read-only through BloqueaCtrls, and any other status
            ' reopens the controls. The comparison works whether the column holds a number or
            ' text, because of late-bound conversion.
            If dr("IdEstatusTransaccion") = "3" Or dr("IdEstatusTransaccion") = "4" Or dr("IdEstatusTransaccion") = "5" Then
                Call BloqueaCtrls()
            Else
                Call DesBloqueaCtrls()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Reloads every row whose alarm type is PREOCUPANTE, along with its plaza, state and status
    ''' names. The grid is rebound only when at least one row comes back, so an empty result leaves
    ''' the grid showing whatever it showed before.
    ''' </summary>
    Private Sub ActualizaGrid()

        Dim clsCom2 As New clsComplejo
        Dim strSQL As String
        Dim ds As DataSet = New DataSet()

        Try

            ' Column aliases here are the names that the double-click handler reads, so renaming
            ' an alias breaks loading a row into the form.
            strSQL = "SELECT idSinTransaccion ID, IDPRODUCTO, IDPATRON, IDALARMA, PD.NOMBRE, ApePaterno 'APELLIDO PATERNO', ApeMaterno 'APELLIDO MATERNO', "
            strSQL &= " RFC, CURP, FECHANACIMIENTO, DOMICILIO, COLONIA, CIUDAD, TELEFONO, "
            strSQL &= " ActividadEcon 'ACT. ECONOMICA', NOTA, RAZON, PD.IDESTATUSTRANSACCION,  ET.EstatusAlarma ESTATUSTRANSACCION, FECHADETECCION, "
            strSQL &= " CP.PLAZA, CP.IDESTADO, CE.ESTADO, PD.PAISNACIONALIDAD, PD.FECHAOPERACION"
            strSQL &= " FROM OperacionesSinTran PD "
            ' Inner joins drop any record whose city, status or alarm type has no matching catalog
            ' row. Such records never appear in the grid or the export.
            strSQL &= " INNER JOIN Cat_Plaza CP ON PD.Ciudad = CP.IdPlaza "
            strSQL &= " INNER JOIN Cat_Estado CE ON CE.IdEstado = CP.IdEstado "
            strSQL &= " INNER JOIN CAT_ESTATUSALARMA ET on ET.IdEstatusAlarma = PD.IdEstatusTransaccion "
            strSQL &= " INNER JOIN CAT_TIPO_ALARMA TA ON  PD.IdAlarma=TA.IdTipoAlarma "
            strSQL &= " WHERE TA.Alarma='PREOCUPANTE'"

            clsCom2.fdtDataSetTabla(strSQL)

            ' Binds to the table named "tabla" in the returned DataSet. BtnImprimir_Click reads
            ' that same DataSet back from the grid's DataSource.
            If clsCom2.ds.Tables(0).Rows.Count <> 0 Then

                DataGrid1.SetDataBinding(clsCom2.ds, "tabla")

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Returns the form to the new-record state: an empty hidden ID, empty text, today's dates, no
    ''' selections, a cleared flag and unlocked controls. BtnAlta_Click relies on it after a
    ''' successful save.
    ''' </summary>
    Private Sub BtnLimpiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLimpiar.Click

        Try

            lblIdPreocupSinTran.Text = ""
            txtNombre.Text = ""
            txtApePaterno.Text = ""
            txtApeMaterno.Text = ""
            txtRFC.Text = ""
            txtCURP.Text = ""
            ' Dates are reset to today, because a DateTimePicker cannot be left empty.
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
            cmbEstatusOper.SelectedIndex = -1
            ' Clearing the flag here means a save from this point sends 0, until outside code sets
            ' the public field again.
            bProvieneDeRepAnonimo = False
            cboProducto.SelectedValue = -1

            ' A row loaded with a locked status leaves controls disabled. Unlocking here lets a
            ' new record be typed after Limpiar.
            Call DesBloqueaCtrls()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Exports what the grid currently holds to a spreadsheet, after the user confirms, using the
    ''' form's caption as the title.
    ''' </summary>
    Private Sub BtnImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImprimir.Click

        Dim clsc As New clsComplejo
        ' The grid only gets a DataSource once ActualizaGrid has found rows, so this guard covers
        ' a form whose first load was empty.
        If DataGrid1.DataSource Is Nothing Then
            MessageBox.Show("No hay datos para exportar ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' The export works on a copy of the bound DataSet, so the grid's own data is not touched
        ' while the export runs.
        Dim ds As DataSet = DataGrid1.DataSource.Copy
        Try

            If ds.Tables.Count = 0 Then
                MessageBox.Show("Realiza una consulta ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            Else
                If ds.Tables(0).Rows.Count = 0 Then
                    MessageBox.Show("No hay datos para exportar ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                Else
                    Dim res As DialogResult
                    res = MessageBox.Show("Este proceso puede tardar varios minutos, ¿Deseas continuar? ", "ZENLERIO", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If res = DialogResult.Yes Then
                        Dim documento As aExcel = New aExcel
                        documento.Titulo = Me.Text
                        documento.ExportDataset(ds)
                    End If
                End If
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Disables input controls by checking their runtime type names at three levels: the form
    ''' itself, group boxes on the form, and group boxes on each tab page. Only exact type names
    ''' match, so controls of derived types, or controls nested deeper, keep their state.
    ''' </summary>
    Private Sub BloqueaCtrls()

        'Bloquea Ctrls del Form
        For Each c In Me.Controls

            ' Top-level buttons include Salir, Imprimir and Limpiar, which are re-enabled after
            ' the loop so a locked record can still be closed, exported or cleared.
            If c.GetType.Name.ToUpper = "BUTTON" Then
                c.Enabled = False
            End If

            If c.GetType.Name.ToUpper = "TEXTBOX" Then
                c.Enabled = False
            End If

            If c.GetType.Name.ToUpper = "GROUPBOX" Then
                For Each c2 In c.Controls
                    If c2.GetType.Name.ToUpper = "TEXTBOX" Then
                        c2.Enabled = False
                    End If
                Next
            End If

            ' A tab control's children are its pages, and group boxes are looked for directly on
            ' each page. Only those group boxes have their combos and date pickers disabled as
            ' well as their text boxes.
            If c.GetType.Name.ToUpper = "TABCONTROL" Then
                For Each c2 In c.Controls
                    For Each c3 In c2.Controls
                        If c3.GetType.Name.ToUpper = "GROUPBOX" Then
                            For Each c4 In c3.Controls
                                If c4.GetType.Name.ToUpper = "TEXTBOX" Then
                                    c4.Enabled = False
                                End If
                                If c4.GetType.Name.ToUpper = "COMBOBOX" Then
                                    c4.Enabled = False
                                End If
                                If c4.GetType.Name.ToUpper = "DATETIMEPICKER" Then
                                    c4.Enabled = False
                                End If
                            Next
                        End If
                    Next
                Next
            End If

        Next

        BntSalie.Enabled = True
        BtnImprimir.Enabled = True
        BtnLimpiar.Enabled = True

    End Sub

    ''' <summary>
    ''' Mirrors BloqueaCtrls over the same controls and levels, enabling instead of disabling. Both
    ''' methods must walk the same set of controls, or some controls would stay locked after
    ''' Limpiar.
    ''' </summary>
    Private Sub DesBloqueaCtrls()

        'Desbloquea Ctrls del Form
        For Each c In Me.Controls

            If c.GetType.Name.ToUpper = "BUTTON" Then
                c.Enabled = True
            End If

            If c.GetType.Name.ToUpper = "TEXTBOX" Then
                c.Enabled = True
            End If

            If c.GetType.Name.ToUpper = "GROUPBOX" Then
                For Each c2 In c.Controls
                    If c2.GetType.Name.ToUpper = "TEXTBOX" Then
                        c2.Enabled = True
                    End If
                Next
            End If

            If c.GetType.Name.ToUpper = "TABCONTROL" Then
                For Each c2 In c.Controls
                    For Each c3 In c2.Controls
                        If c3.GetType.Name.ToUpper = "GROUPBOX" Then
                            For Each c4 In c3.Controls
                                If c4.GetType.Name.ToUpper = "TEXTBOX" Then
                                    c4.Enabled = True
                                End If
                                If c4.GetType.Name.ToUpper = "COMBOBOX" Then
                                    c4.Enabled = True
                                End If
                                If c4.GetType.Name.ToUpper = "DATETIMEPICKER" Then
                                    c4.Enabled = True
                                End If
                            Next
                        End If
                    Next
                Next
            End If

        Next

        ' The loop enables every date picker it reaches, so the detection date is disabled again
        ' afterwards to keep it read-only.
        dtpFechaDetecion.Enabled = False

    End Sub

    ''' <summary>
    ''' The city list is rebuilt when the state drop-down closes, not while it is scrolled. A state
    ''' changed only with the keyboard does not rebuild the list.
    ''' </summary>
    Private Sub cmbEstado_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbEstado.DropDownClosed
        Call cargarPlaza()
    End Sub

    ''' <summary>
    ''' Fills the city combo with the chosen state's cities and no selection, or puts back the
    ''' placeholder when no state is selected. The double-click handler calls it directly between
    ''' setting the state and the city.
    ''' </summary>
    Private Sub cargarPlaza()

        Dim clsCom3 As New clsComplejo
        Dim strSQL As String

        Try

            ' The state key is put straight into the query text, so it must be numeric. The
            ' catalog in OperPreoAdminDetalle_Load provides such keys.
            If cmbEstado.SelectedValue <> Nothing Then
                strSQL = "select Idplaza as Clave, plaza Nombre from cat_plaza where IdEstado =" & cmbEstado.SelectedValue & " ORDER BY plaza"
                clsCom3.sbLlenaCombo(strSQL, cmbPlaza)
                ' No city is preselected, so the user has to pick one before the save check for
                ' the city passes.
                cmbPlaza.SelectedIndex = -1
            Else
                Call addRegistro()
                cmbPlaza.SelectedIndex = 0
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Swaps the city combo to a single unbound text entry that asks for a state first.
    ''' </summary>
    Private Sub addRegistro()
        ' The data source is removed before Items.Clear, because WinForms throws when Items is
        ' changed while a DataSource is set.
        cmbPlaza.DataSource = Nothing
        cmbPlaza.Items.Clear()
        cmbPlaza.Refresh()
        cmbPlaza.Items.Add("Elija primero Estado")
    End Sub
End Class
