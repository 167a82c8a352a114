''' <summary>
''' A Windows form that loads, edits and saves the detail record of a reported person identified by
''' a transaction, product, alarm and pattern id. On load it fills the state and economic-activity
''' combos, then runs spConsultarDetFuncionarioReportado with the four ids and copies its first row
''' into the controls. Choosing a state reloads the plaza combo for that state. BtnAlta checks the
''' required fields, upper-cases the text, sends everything to spDetFuncionarioReportado, and writes
''' an audit entry once the procedure reports success. The values passed to the constructor are read
''' by both the load and the save path.
''' </summary>
Public Class OperPreoAdminDetalle
    ''' <summary>
    ''' _sTransaccion is only displayed; the four integer ids are passed, in this same order, to
    ''' both stored procedures.
    ''' </summary>
    Dim _sTransaccion As String
    Dim _IdTransaccion As Integer
    Dim _IdProducto As Integer
    Dim _IdAlarma As Integer
    Dim _IdPatron As Integer

    Public Sub New(ByVal sTransaccion As String, ByVal IdTransaccion As Integer, ByVal IdProducto As Integer, ByVal IdAlarma As Integer, ByVal IdPatron As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _sTransaccion = sTransaccion
        _IdTransaccion = IdTransaccion
        _IdProducto = IdProducto
        _IdAlarma = IdAlarma
        _IdPatron = IdPatron
    End Sub

    Private Sub OperPreoAdminDetalle_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim oComun As New clsComplejo
        Dim sSql As String

        Try
            ' Only state ids 1 through 33 inclusive are offered.
            sSql = "SELECT IdEstado clave, Estado as Nombre FROM Cat_Estado WHERE IdEstado BETWEEN 1 AND 33 ORDER BY IdEstado"
            oComun.sbLlenaCombo(sSql, cmbEstado)
            ' With no state selected, the user must pick one before the plaza combo is filled.
            cmbEstado.SelectedIndex = -1

            oComun = Nothing
            oComun = New clsComplejo

            sSql = "SELECT IdActividadEconomica Clave,ActividadEconomica as Nombre FROM Cat_ActividadEconomica ORDER BY ActividadEconomica"
            oComun.sbLlenaCombo(sSql, cmbActEconom)
            cmbActEconom.SelectedIndex = -1

            ' The placeholder text stays until a state selection loads real plazas.
            cmbPlaza.Text = "Seleccione primero un estado"

            txtTransaccion.Text = _sTransaccion

            ' The ids are concatenated as plain integers, in the order transaction, product,
            ' alarm, pattern.
            sSql = "spConsultarDetFuncionarioReportado " & _IdTransaccion & "," & _IdProducto & "," & _IdAlarma & "," & _IdPatron

            oComun = New clsComplejo
            oComun.fdtDataSetTabla(sSql)

            ' Only the first row is used; with no rows the fields stay empty. A null column cannot
            ' be converted to the control's type, so it throws, the Catch shows the message, and
            ' the remaining fields stay unset.
            If oComun.ds.Tables(0).Rows.Count > 0 Then
                txtNombre.Text = oComun.ds.Tables(0).Rows(0).Item("Nombre")
                txtApePaterno.Text = oComun.ds.Tables(0).Rows(0).Item("ApePaterno")
                txtApeMaterno.Text = oComun.ds.Tables(0).Rows(0).Item("ApeMaterno")
                txtRFC.Text = oComun.ds.Tables(0).Rows(0).Item("RFC")
                txtCURP.Text = oComun.ds.Tables(0).Rows(0).Item("CURP")
                dtpFechaNac.Value = CDate(oComun.ds.Tables(0).Rows(0).Item("FechaNacimiento"))
                txtDomicilio.Text = oComun.ds.Tables(0).Rows(0).Item("Domicilio")
                txtColonia.Text = oComun.ds.Tables(0).Rows(0).Item("Colonia")
                ' Setting the state raises cmbEstado_SelectedIndexChanged, which loads that
                ' state's plazas, so this line must come before the plaza is set.
                cmbEstado.SelectedValue = oComun.ds.Tables(0).Rows(0).Item("IdEstado")
                ' The plaza is set by Text rather than SelectedValue, so a value is selected only
                ' if this text matches one of the plaza names just loaded.
                cmbPlaza.Text = oComun.ds.Tables(0).Rows(0).Item("PLAZA")
                txtTelefono.Text = oComun.ds.Tables(0).Rows(0).Item("Telefono")
                cmbActEconom.SelectedValue = oComun.ds.Tables(0).Rows(0).Item("ActividadEcon")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub BntSalie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BntSalie.Click
        Me.Close()
    End Sub

    Private Sub txtNombre_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombre.KeyPress
        ' Only typed digits are rejected; text pasted into the box is not filtered.
        If Char.IsDigit(e.KeyChar) Then e.Handled = True
    End Sub

    Private Sub txtApePaterno_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtApePaterno.KeyPress
        If Char.IsDigit(e.KeyChar) Then e.Handled = True
    End Sub

    Private Sub txtApeMaterno_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtApeMaterno.KeyPress
        If Char.IsDigit(e.KeyChar) Then e.Handled = True
    End Sub

    Private Sub txtRFC_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtRFC.Validating
    End Sub

    Private Sub txtCURP_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCURP.Validating
    End Sub

    Private Sub cmbEstado_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEstado.SelectedIndexChanged
        Dim oComun As New clsComplejo
        Dim sSql As String

        Try

            ' Both guards skip calls that come while the combo is being bound, when SelectedValue
            ' is still empty or holds the bound row object instead of a key.
            If cmbEstado.SelectedValue Is Nothing Then Exit Sub

            If cmbEstado.SelectedValue.ToString.ToUpper = "SYSTEM.DATA.DATAROWVIEW" Then Exit Sub

            ' For state 9, for example, the query becomes "where IdEstado =9", and the plazas are
            ' listed by name.
            If cmbEstado.SelectedValue > 0 Then

                'Cargando los plazas
                sSql = "select Idplaza as Clave, plaza Nombre from cat_plaza where IdEstado =" & cmbEstado.SelectedValue & " ORDER BY plaza"
                oComun.sbLlenaCombo(sSql, cmbPlaza)
                ' The previous plaza selection is cleared, so a plaza from another state cannot
                ' remain selected.
                cmbPlaza.SelectedIndex = -1

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub BtnAlta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAlta.Click
        Dim lResultado As Long
        Dim oComun As New clsComplejo, sSql As String

        ''Validando los datos 

        If txtNombre.Text = "" Then
            ' The checks run in this order and stop at the first missing field, so nothing is
            ' saved; the surnames and CURP are not required.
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

        If cmbPlaza.SelectedValue Is Nothing OrElse cmbPlaza.SelectedValue.ToString = "" Then
            MessageBox.Show("Definir la ciudad.", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If txtTelefono.Text = "" Then
            MessageBox.Show("Definir el telefono.", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' An activity that was never selected leaves SelectedValue as Nothing, and it is refused
        ' as well.
        If cmbActEconom.SelectedValue Is Nothing OrElse cmbActEconom.SelectedValue.ToString = "" Then
            MessageBox.Show("Definir la actividad económica.", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' The upper-cased text is written back into the controls, so the form and the audit text
        ' show it too.
        txtNombre.Text = txtNombre.Text.ToUpper
        txtApePaterno.Text = txtApePaterno.Text.ToUpper
        txtApeMaterno.Text = txtApeMaterno.Text.ToUpper
        txtRFC.Text = txtRFC.Text.ToUpper
        txtCURP.Text = txtCURP.Text.ToUpper
        txtDomicilio.Text = txtDomicilio.Text.ToUpper
        txtColonia.Text = txtColonia.Text.ToUpper
        txtTelefono.Text = txtTelefono.Text.ToUpper

        'Grabando la información en la base datos...........................
        sSql = "exec spDetFuncionarioReportado " & _IdTransaccion & "," & _IdProducto & "," & _IdAlarma & "," & _IdPatron & ","
        ' Single quotes are doubled so the literal stays intact; a name such as O'NEIL is sent as
        ' 'O''NEIL'.
        sSql = sSql & "'" + txtNombre.Text.Replace("'", "''") + "',"

        If txtApePaterno.Text = "" Then
            ' An empty surname is sent as the literal XXXX, while the audit text below still
            ' records it as blank.
            sSql = sSql & "'" + "XXXX" + "',"
        Else
            sSql = sSql & "'" + txtApePaterno.Text.Replace("'", "''") + "',"
        End If

        If txtApeMaterno.Text = "" Then
            sSql = sSql & "'" + "XXXX" + "',"
        Else
            sSql = sSql & "'" + txtApeMaterno.Text.Replace("'", "''") + "',"
        End If
        sSql = sSql & "'" + txtRFC.Text.Replace("'", "''") + "',"
        sSql = sSql & "'" + txtCURP.Text.Replace("'", "''") + "',"
        ' The birth date is sent as yyyyMMdd text, so 5 March 1980 becomes '19800305'.
        sSql = sSql & "'" + dtpFechaNac.Value.Year.ToString() + dtpFechaNac.Value.Month.ToString("d2") + dtpFechaNac.Value.Day.ToString("d2") + "',"
        sSql = sSql & "'" + txtDomicilio.Text.Replace("'", "''") + "',"
        sSql = sSql & "'" + txtColonia.Text.Replace("'", "''") + "',"
        ' The plaza and activity keys are quoted without doubling quotes, because they come from
        ' the combo keys and not from typed text.
        sSql = sSql & "'" & cmbPlaza.SelectedValue & "',"
        sSql = sSql & "'" + txtTelefono.Text.Replace("'", "''") + "',"
        sSql = sSql & "'" & cmbActEconom.SelectedValue & "'"

        oComun = New clsComplejo
        oComun.fdtDataSetTabla(sSql)

        ' The procedure returns a row with Resultado; -1 shows its MsgError and stops before the
        ' audit, and any other value is treated as success.
        If oComun.ds.Tables(0).Rows(0).Item("Resultado") = -1 Then
            MessageBox.Show(oComun.ds.Tables(0).Rows(0).Item("MsgError"), "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ''Inicio Auditoria
        Dim oLog As New ClassMyUtils
        Dim oComunA As New clsComplejo, sDatosAudi As String, sNombreProducto As String
        Dim oBuscador As New clsComplejo
        sNombreProducto = oBuscador.BuscaValores("nombreproducto", "producto", "id_producto = " & _IdProducto)
        ' The audit text is a run of "field = value; " pairs, and it uses the displayed combo
        ' texts rather than the keys that were saved.
        sDatosAudi = "Detalle de alarma preocupante con transacción " _
                     & "Id Transacción = " & txtTransaccion.Text.Trim() & "; "
        sDatosAudi = sDatosAudi + "Nombre = " & txtNombre.Text.Trim() + "; "
        sDatosAudi = sDatosAudi + "Apellido Paterno = " & txtApePaterno.Text.Trim() + "; "
        sDatosAudi = sDatosAudi + "Apellido Materno = " & txtApeMaterno.Text.Trim() + "; "
        sDatosAudi = sDatosAudi + "RFC = " & txtRFC.Text.Trim() + "; "
        sDatosAudi = sDatosAudi + "CURP = " & txtCURP.Text.Trim() + "; "
        ' The date is taken from the picker's displayed text, not from the yyyyMMdd form sent to
        ' the procedure.
        sDatosAudi = sDatosAudi + "Fecha Nacimiento o Constitución = " & dtpFechaNac.Text + "; "
        sDatosAudi = sDatosAudi + "Domicilio = " & txtDomicilio.Text.Trim() + "; "
        sDatosAudi = sDatosAudi + "Colonia = " & txtColonia.Text.Trim() + "; "
        sDatosAudi = sDatosAudi + "Estado = " & cmbEstado.Text.Trim() + "; "
        sDatosAudi = sDatosAudi + "Ciudad = " & cmbPlaza.Text.Trim() + "; "
        sDatosAudi = sDatosAudi + "Telefono = " & txtTelefono.Text.Trim() + "; "
        sDatosAudi = sDatosAudi + "Act. Económica = " & cmbActEconom.Text.Trim()

        ' The audit entry is written only when the procedure did not return -1; the success
        ' message follows it.
        oLog.RT_Auditoria(gblIdUsuario, 126, My.Computer.Name, "Zenlerio Cliente", sDatosAudi)
        ''fin auditoria

        MessageBox.Show("Registro actualizado correctamente.", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub
End Class
