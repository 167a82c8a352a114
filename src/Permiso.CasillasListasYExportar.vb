' Handles the check boxes, list boxes and export button of the Permiso form, which edits a
' profile's permissions. Checking a child box checks its parent box. Two parent boxes,
' chkListasrest and chkserver, push their own state down to every box in their group, so one click
' can cascade through several handlers; while the inicio flag is True that push is skipped. In the
' KYC status section, the Agregar and Quitar functions keep lstDisponibles and lstAutorizados in
' step with dicDesde and dicHacia, which map each shown text to its numeric id, while the Pasa and
' Borra buttons move only list box items. limpiarPermisos fills both lists from stored procedures
' for the profile liperfil, and Exportar sends the profile's full permission set to aExcel.
Imports System.Windows.Forms
Partial Public Class Permiso
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Checking this box also checks chkIntitucional and chkCatalogos; unchecking it leaves them as
    ''' they are, and the same one-way rule holds for the child handlers below.
    ''' </summary>
    Private Sub chkSubproductos_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If chkSubproductos.Checked = True Then
            chkIntitucional.Checked = True : chkCatalogos.Checked = True
        End If
    End Sub

    Private Sub ChkMant_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If ChkMant.Checked = True Then : chkCatalogos.Checked = True : End If
    End Sub

    ''' <summary>
    ''' chkPerfil, chkAuditoria and chkConfigClaves each imply chkSeguridad, so checking any of them
    ''' forces it on.
    ''' </summary>
    Private Sub chkPerfil_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If chkPerfil.Checked = True Then
            chkSeguridad.Checked = True
        End If
    End Sub

    Private Sub chkAuditoria_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If chkAuditoria.Checked = True Then
            chkSeguridad.Checked = True
        End If
    End Sub

    Private Sub chkConfigClaves_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If chkConfigClaves.Checked = True Then
            chkSeguridad.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Copies this box's state onto every control in GroupBox11, checking or clearing the whole
    ''' group at once. The cast assumes each control is a CheckBox; if one is not, the cast throws,
    ''' the empty Catch ends the loop, and the remaining controls keep their state.
    ''' </summary>
    Private Sub chkListasrest_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkListasrest.CheckedChanged
        Try
            ' While inicio is True the group push is skipped, so setting this box in code does not
            ' overwrite the other boxes in GroupBox11.
            If inicio = True Then Exit Sub
            For Each ccontrol As Control In Me.GroupBox11.Controls
                CType(ccontrol, CheckBox).Checked = chkListasrest.Checked
            Next
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Checking ChkPersonas or chkClientes checks chkListasrest, which in turn checks every box in
    ''' GroupBox11 unless inicio is True.
    ''' </summary>
    Private Sub ChkPersonas_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If ChkPersonas.Checked = True Then
            chkListasrest.Checked = True
        End If
    End Sub

    Private Sub chkClientes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If chkClientes.Checked = True Then
            chkListasrest.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Only controls two levels down are touched: the GroupBoxes directly inside GroupBox3 and the
    ''' CheckBoxes inside each of them. Any other direct child of GroupBox3 is skipped by the TypeOf
    ''' test.
    ''' </summary>
    Private Sub chkserver_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkserver.CheckedChanged
        Try
            If inicio = True Then Exit Sub

            For Each ccontrol As Control In Me.GroupBox3.Controls
                If TypeOf ccontrol Is GroupBox Then
                    For Each ccontrol1 As Control In ccontrol.Controls
                        CType(ccontrol1, CheckBox).Checked = chkserver.Checked
                    Next
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Each child handler from here on checks chkserver. Because CheckedChanged fires only when the
    ''' value changes, this cascades only when chkserver was unchecked. In that case its handler
    ''' checks every box in the nested group boxes, so ticking one child ticks all of them.
    ''' </summary>
    Private Sub chkTCambio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTCambio.CheckedChanged
        If chkTCambio.Checked = True Then
            chkserver.Checked = True
        End If
    End Sub
    Private Sub chktran_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chktran.CheckedChanged
        If chktran.Checked = True Then
            chkserver.Checked = True
        End If
    End Sub

    Private Sub chkListas_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkListas.CheckedChanged
        If chkListas.Checked = True Then
            chkserver.Checked = True
        End If
    End Sub
    Private Sub ChkrelevantesS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkrelevantesS.CheckedChanged
        If ChkrelevantesS.Checked = True Then
            chkserver.Checked = True
        End If
    End Sub
    Private Sub ChkFraccS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkFraccS.CheckedChanged
        If ChkFraccS.Checked = True Then
            chkserver.Checked = True
        End If
    End Sub
    Private Sub ChkInuS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkInuS.CheckedChanged
        If ChkInuS.Checked = True Then
            chkserver.Checked = True
        End If
    End Sub
    Private Sub chkReproceso_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkReproceso.CheckedChanged
        If chkReproceso.Checked = True Then
            chkserver.Checked = True
        End If
    End Sub
    Private Sub ChkListasS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkListasS.CheckedChanged
        If ChkListasS.Checked = True Then
            chkserver.Checked = True
        End If
    End Sub
    Private Sub chkConfigCarga_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkConfigCarga.CheckedChanged
        If chkConfigCarga.Checked = True Then
            chkserver.Checked = True
        End If
    End Sub
    Private Sub chkPerfilTranServer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPerfilTranServer.CheckedChanged
        If chkPerfilTranServer.Checked = True Then
            chkserver.Checked = True
        End If
    End Sub
    Private Sub chkLogs_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLogs.CheckedChanged
        If chkLogs.Checked = True Then
            chkserver.Checked = True
        End If
    End Sub
    Private Sub chkAuditS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAuditS.CheckedChanged
        If chkAuditS.Checked = True Then
            chkserver.Checked = True
        End If
    End Sub
    Private Sub ChkRiesgo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If ChkRiesgo.Checked = True Then
            chkserver.Checked = True
        End If
    End Sub
    ''' <summary>
    ''' Moves the selected item only when lstAutorizados does not already hold an equal item. If it
    ''' does, the click does nothing and the item stays in lstDisponibles. Neither this nor the
    ''' other three move buttons touches dicDesde or dicHacia.
    ''' </summary>
    Private Sub btnPasaUno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPasaUno.Click
        If lstDisponibles.SelectedIndex >= 0 Then
            If Not lstAutorizados.Items.Contains(lstDisponibles.SelectedItem) Then
                lstAutorizados.Items.Add(lstDisponibles.SelectedItem)
                lstDisponibles.Items.Remove(lstDisponibles.SelectedItem)
            End If
        Else
            MessageBox.Show("Debe seleccionar al menos un elemento de los disponibles", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub btnPasaTodos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPasaTodos.Click
        Dim c As Integer
        For c = 0 To lstDisponibles.Items.Count - 1
            ' As in the single move, an item already in lstAutorizados is not added again.
            If Not lstAutorizados.Items.Contains(lstDisponibles.Items.Item(c)) Then
                lstAutorizados.Items.Add(lstDisponibles.Items.Item(c))
            End If
        Next
        ' Clearing after the loop means items that were already authorized are dropped from
        ' lstDisponibles rather than kept. A name present in both lists therefore ends up once, in
        ' lstAutorizados.
        lstDisponibles.Items.Clear()
    End Sub

    Private Sub btnBorraUno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBorraUno.Click
        If lstAutorizados.SelectedIndex >= 0 Then
            If Not lstDisponibles.Items.Contains(lstAutorizados.SelectedItem) Then
                lstDisponibles.Items.Add(lstAutorizados.SelectedItem)
                lstAutorizados.Items.Remove(lstAutorizados.SelectedItem)
            End If
        Else
            MessageBox.Show("Debe seleccionar al menos un elemento de los autorizados", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub btnBorraTodos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBorraTodos.Click
        Dim c As Integer
        For c = 0 To lstAutorizados.Items.Count - 1
            ' As in the single move, an item already in lstDisponibles is not added again.
            If Not lstDisponibles.Items.Contains(lstAutorizados.Items.Item(c)) Then
                lstDisponibles.Items.Add(lstAutorizados.Items.Item(c))
            End If
        Next
        ' As with btnPasaTodos, a name present in both lists ends up once, here in lstDisponibles.
        lstAutorizados.Items.Clear()
    End Sub

    Private Sub chkKYCEstatus_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkKYCEstatus.CheckedChanged
        limpiarPermisos()
    End Sub
    ''' <summary>
    ''' Rebuilds the KYC status section from scratch each time chkKYCEstatus changes. When the box
    ''' is checked, it enables the panel and reloads both lists and dictionaries for profile
    ''' liperfil. When it is unchecked, it empties the lists and disables the panel but leaves
    ''' dicDesde and dicHacia holding their last contents. Any error is shown in a message box
    ''' titled with the method name.
    ''' </summary>
    Private Sub limpiarPermisos()
        Dim str As String
        Dim c_complejo As clsComplejo = New clsComplejo
        Dim ds As DataSet
        Try
            If chkKYCEstatus.Checked Then
                Me.pnlPermisosKYCEstatus.Enabled = True

                'LLAMO EL PERMISO PARA AGREGAR
                c_complejo.ds.Tables.Clear()
                Me.lstDisponibles.Items.Clear()
                dicDesde.Clear()
                ' The profile id is appended to the procedure name as command text. Each returned
                ' row gives the id in column 0 and the display text in column 1; the text becomes
                ' both the dictionary key and the list item.
                str = "spS_PERFIL_KYCEstatus_Permitidos " & liperfil
                ds = c_complejo.fdtDataSet(str)
                If Not ds.Tables(0) Is Nothing Then
                    For Each dr As DataRow In ds.Tables(0).Rows
                        dicDesde.Add(CStr(dr(1)), CInt(dr(0)))
                        Me.lstDisponibles.Items.Add(dr(1))
                    Next
                End If

                'LLAMO PARA QELIMINAR
                ds.Tables.Clear()
                dicHacia.Clear()
                Me.lstAutorizados.Items.Clear()
                str = "spS_tblPermiso_KYCEstatus_Perfil " & liperfil
                ds = c_complejo.fdtDataSet(str)
                If Not ds.Tables(0) Is Nothing Then
                    For Each dr As DataRow In ds.Tables(0).Rows
                        dicHacia.Add(CStr(dr(1)), CInt(dr(0)))
                        Me.lstAutorizados.Items.Add(dr(1))
                    Next
                End If

            Else
                Me.lstDisponibles.Items.Clear()
                Me.lstAutorizados.Items.Clear()
                Me.pnlPermisosKYCEstatus.Enabled = False
            End If
        Catch ex As Exception : MessageBox.Show(ex.Message, "limpiarPermisos", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub btnAdd1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd1.Click
        AgregarDesde()
    End Sub

    ''' <summary>
    ''' Adds the status chosen in cmbKYCESTATUS1 to lstDisponibles and dicDesde, keyed by its text,
    ''' with the combo's SelectedValue as id. Returns False when nothing is selected or the text is
    ''' already listed. Otherwise it returns True, including when the add raised an error that was
    ''' shown in a message.
    ''' </summary>
    Private Function AgregarDesde() As Boolean
        AgregarDesde = False
        If cmbKYCESTATUS1.SelectedIndex = -1 Then
            Exit Function
        Else
            Try
                If Me.lstDisponibles.Items.Count > 0 Then
                    Dim ccp As String
                    For Each cp As String In Me.lstDisponibles.Items
                        ccp = cp
                        ' The duplicate check trims both sides, but the key and item are stored
                        ' untrimmed. With "Alta" listed, choosing "Alta " is rejected here; an
                        ' empty list skips the check entirely through the Else branch.
                        If ccp.Trim = cmbKYCESTATUS1.Text.Trim Then
                            Exit Function
                        End If
                    Next
                    dicDesde.Add(cmbKYCESTATUS1.Text, CInt(cmbKYCESTATUS1.SelectedValue))
                    Me.lstDisponibles.Items.Add(cmbKYCESTATUS1.Text)
                Else
                    dicDesde.Add(cmbKYCESTATUS1.Text, CInt(cmbKYCESTATUS1.SelectedValue))
                    Me.lstDisponibles.Items.Add(cmbKYCESTATUS1.Text)
                End If

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
            AgregarDesde = True
        End If
    End Function

    ''' <summary>
    ''' Mirror of AgregarDesde for cmbKYCESTATUS2, lstAutorizados and dicHacia, with the same
    ''' trimmed duplicate check and the same return values.
    ''' </summary>
    Private Function AgregarHacia() As Boolean
        AgregarHacia = False
        If cmbKYCESTATUS2.SelectedIndex = -1 Then
            Exit Function
        Else
            Try
                If Me.lstAutorizados.Items.Count > 0 Then
                    Dim ccp As String
                    For Each cp As String In Me.lstAutorizados.Items
                        ccp = cp
                        If ccp.Trim = cmbKYCESTATUS2.Text.Trim Then
                            Exit Function
                        End If
                    Next
                    dicHacia.Add(cmbKYCESTATUS2.Text, CInt(cmbKYCESTATUS2.SelectedValue))
                    Me.lstAutorizados.Items.Add(cmbKYCESTATUS2.Text)
                Else
                    dicHacia.Add(cmbKYCESTATUS2.Text, CInt(cmbKYCESTATUS2.SelectedValue))
                    Me.lstAutorizados.Items.Add(cmbKYCESTATUS2.Text)
                End If

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
            AgregarHacia = True
        End If
    End Function

    Private Sub btnAdd2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd2.Click
        AgregarHacia()
    End Sub
    Private Sub btnQuitar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuitar1.Click
        QuitarDesde()
    End Sub
    ''' <summary>
    ''' Removes the selected item's text from dicDesde and then the item itself from lstDisponibles.
    ''' Errors are shown in a message, and the function returns True in every case that reaches the
    ''' end.
    ''' </summary>
    Private Function QuitarDesde() As Boolean
        QuitarDesde = False
        Try
            dicDesde.Remove(CStr(Me.lstDisponibles.SelectedItem))
            Me.lstDisponibles.Items.Remove(Me.lstDisponibles.SelectedItem)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        QuitarDesde = True
    End Function
    ''' <summary>
    ''' Same as QuitarDesde, applied to dicHacia and lstAutorizados.
    ''' </summary>
    Private Function QuitarHacia() As Boolean
        QuitarHacia = False
        Try
            dicHacia.Remove(CStr(Me.lstAutorizados.SelectedItem))
            Me.lstAutorizados.Items.Remove(Me.lstAutorizados.SelectedItem)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        QuitarHacia = True
    End Function
    Private Sub btnQuitar2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuitar2.Click
        QuitarHacia()
    End Sub
    Private Sub chkProcesoHIT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkProcesoHIT.CheckedChanged
        Try
        Catch ex As Exception
        End Try
    End Sub

    Private Sub chkReviewer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkReviewer.CheckedChanged
        ' chkReviewer and chkComp are mutually exclusive: checking one clears the other. The
        ' cleared box's handler then sees False and does nothing, so the pair never loops.
        If Me.chkReviewer.Checked = True Then chkComp.Checked = Not chkReviewer.Checked
    End Sub
    Private Sub chkComp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkComp.CheckedChanged
        If Me.chkComp.Checked = True Then chkReviewer.Checked = Not chkComp.Checked
    End Sub

    Private Sub chkOperPreocupantes_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOperPreocupantes.CheckedChanged

        ' Checking chkOperPreocupantes forces chkReportes on; unchecking it leaves chkReportes
        ' unchanged.
        If chkOperPreocupantes.Checked = True Then
            chkReportes.Checked = True
        Else
        End If

    End Sub

    Private Sub BtnImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImprimir.Click
        Exportar()
    End Sub
    ''' <summary>
    ''' Exports all permissions of profile liperfil. Any failure is shown in a message.
    ''' </summary>
    Private Sub Exportar()
        Try
            Dim ds As DataSet
            Dim exc As New aExcel
            Dim act As New clsComplejo

            ' Uses the same profile id as limpiarPermisos, appended as command text. The export
            ' title comes from the profile name text box rather than from the id.
            ds = act.fdtDataSet("spS_PerfilPermisos " & liperfil)

            exc.Titulo = "Permisos: " & txtNombrePerfil.Text

            exc.ExportDataset(ds)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Exportar", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
''' <summary>
''' Pairs a display text with an integer value. ToString returns the text, so a ListBox holding
''' LBItem objects shows Contenido while Valor travels with the item.
''' </summary>
Class LBItem
    Public Contenido As String
    Public Valor As Integer
    Public Sub New(ByVal c As String, ByVal v As Integer)
        Contenido = c
        Valor = v
    End Sub
    Public Overrides Function ToString() As String
        Return Contenido
    End Function
End Class
