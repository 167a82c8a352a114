' Saves a profile's permissions from the form's checkboxes and keeps related checkboxes consistent
' while the user edits them. guardaModificacion validates the profile name and runs spConPerfil,
' which for a new profile supplies the id in liperfil. It records an audit entry and takes a
' snapshot of the permission string. It then walks the tab pages, sending one spGrabaPermiso per
' checkbox, with the checkbox Tag as the permission id and 1 or 0 for its state, and finally
' audits the before and after snapshots. The CheckedChanged handlers cascade between checkboxes: a
' master box copies its state to its group box unless inicio is True, a child forces its parents
' on, and clearing a parent clears its children.
Partial Public Class Permiso
    Inherits System.Windows.Forms.Form

    Private Sub guardaModificacion()
        Dim lsConsultaCon, lsConsultaKYCPerfilEstatus As String
        Dim lsValNvo As String
        Dim ldrd As DataRow
        Dim lnKYCEstatusPermitidos As String
        Dim lnKYCEstatusAutorizados As String
        'VARIABLE PARA PODER USAR LA FUNCION DE LA CLASE CLASSMYUTILS
        Dim clfunc As New ClassMyUtils
        Dim lcPermisos As clsComplejo
        Dim lcKYCPerfilEstatus As clsComplejo
        ' Demo mode saves nothing. The check is repeated here as well as in BtnAlta_Click, so this
        ' method refuses to write whoever calls it.
        If lbDemo = True Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor

            ' The cursor must be reset before Exit Sub, because leaving here skips both the reset
            ' at the end of the Try and the Catch.
            If Len(txtNombrePerfil.Text.Trim) = 0 Then
                Me.Cursor = Cursors.Default
                MessageBox.Show("El Nombre del Perfil no puede ser un valor nulo, Favor de validar", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            lcPermisos = New clsComplejo

            ' Single quotes are doubled so the name stays inside its quoted literal, e.g. A'B is
            ' sent as 'A''B'. For a new profile, liperfil is whatever value it holds before the
            ' save. The result's first table is read through ds, with a "Perfil" column.
            lsConsultaCon = "spConPerfil 6," & liperfil & ",'" & txtNombrePerfil.Text.Replace("'", "''") & "'"
            lcPermisos.fdtDataSet(lsConsultaCon)

            ' liperfil must be final before anything below runs, because every spGrabaPermiso
            ' call, the KYC inserts and both snapshots are built from it.
            If Perfil.NuevoPerfil = True Then
                'ASGINACION DE VALOR DE LA IDENTIDAD
                If lcPermisos.ds.Tables(0).Rows.Count <> 0 Then
                    ldrd = lcPermisos.ds.Tables(0).Rows(0)
                    ' Each row overwrites lblIdPerfil and liperfil, so if several rows come back
                    ' the last one wins. With no rows, both keep their previous values.
                    For Each ldrd In lcPermisos.ds.Tables(0).Rows
                        lblIdPerfil.Text = ldrd.Item("Perfil")
                        liperfil = ldrd.Item("Perfil")
                    Next
                End If
                ' The audit entry for a new profile is written only after the id lookup, but it
                ' logs just the name.
                clfunc.RT_Auditoria(varUsuario, 45, 1, "Nuevo perfil: " & txtNombrePerfil.Text)
            Else
                clfunc.RT_Auditoria(varUsuario, 47, 1, "Modificación de perfil: " & txtNombrePerfil.Text)
            End If

            'OBTIENE VALOR ACTUAL
            clsVaribles.lsValAnt = ""
            ' The snapshot must be taken before any spGrabaPermiso call so that it holds the
            ' pre-save state. It is kept in the shared clsVaribles.lsValAnt for the final audit
            ' entry.
            clsVaribles.lsValAnt = clfunc.FnObtenValAnterior("SpConPermisosCad " & liperfil)

            ' The first pass covers only the page named TABServer, and only checkboxes nested two
            ' group boxes deep. Every such checkbox is written with module code 2, checked or not,
            ' so unticked permissions are stored as 0 rather than left untouched.
            For Each tbTabServer As Control In Me.TabControl3.Controls
                If TypeOf tbTabServer Is TabPage AndAlso tbTabServer.Name = "TABServer" Then
                    For Each gbGroupBox As Control In tbTabServer.Controls
                        If TypeOf gbGroupBox Is GroupBox Then
                            For Each gbGroupBoxInterno As Control In gbGroupBox.Controls
                                If TypeOf gbGroupBoxInterno Is GroupBox Then
                                    For Each chkVariable As Control In gbGroupBoxInterno.Controls
                                        If TypeOf chkVariable Is CheckBox Then

                                            ' Example: with profile 5 and a checked box whose Tag
                                            ' is 17, the command is "spGrabaPermiso 5,2, 17, 1".
                                            ' Unchecked, it ends in ", 0".
                                            If CType(chkVariable, CheckBox).Checked Then
                                                lsConsultaCon = "spGrabaPermiso " & liperfil & ",2, " & chkVariable.Tag & ", 1"
                                            Else
                                                lsConsultaCon = "spGrabaPermiso " & liperfil & ",2, " & chkVariable.Tag & ", 0"
                                            End If

                                            'Inserta
                                            lcPermisos = New clsComplejo()
                                            ' Each command gets its own clsComplejo instance.
                                            lcPermisos.sbInserta(lsConsultaCon)

                                        End If
                                    Next
                                End If
                            Next
                        End If
                    Next
                End If
            Next

            ' The second pass covers every other tab page, one group-box level deep. The module
            ' code comes from the page name: Modulos uses the checkbox text (1 to 4), KYCControles
            ' uses 3, SIARA uses 5, and any other page uses 1.
            For Each tbTabServer As Control In Me.TabControl3.Controls

                'LOS QUE NO SON DE SERVER
                If TypeOf tbTabServer Is TabPage AndAlso tbTabServer.Name <> "TABServer" Then
                    For Each gbGroupBox As Control In tbTabServer.Controls
                        If TypeOf gbGroupBox Is GroupBox Then
                            For Each chkVariable As Control In gbGroupBox.Controls
                                If TypeOf chkVariable Is CheckBox Then
                                    If CType(chkVariable, CheckBox).Checked Then

                                        ' Only the listed cases assign lsConsultaCon. A checkbox
                                        ' that matches none leaves in place the command built for
                                        ' the previous checkbox (or the spConPerfil text), and
                                        ' that command is what the shared call after this Select
                                        ' sends.
                                        Select Case tbTabServer.Name

                                            Case "Modulos"
                                                ' Modulos boxes are told apart by their visible
                                                ' Text, so renaming a caption changes which module
                                                ' code is sent.
                                                Select Case chkVariable.Text
                                                    Case "Módulo Clientes"
                                                        lsConsultaCon = "spGrabaPermiso " & liperfil & ",1, " & chkVariable.Tag & ", 1"
                                                    Case "Módulo Server"
                                                        lsConsultaCon = "spGrabaPermiso " & liperfil & ",2, " & chkVariable.Tag & ", 1"
                                                    Case "Módulo KYC"
                                                        lsConsultaCon = "spGrabaPermiso " & liperfil & ",3, " & chkVariable.Tag & ", 1"
                                                    Case "Módulo KYE"
                                                        lsConsultaCon = "spGrabaPermiso " & liperfil & ",4, " & chkVariable.Tag & ", 1"
                                                End Select

                                            ' Every checked box on KYCControles repeats the whole
                                            ' status rebuild below. With three checked boxes, the
                                            ' delete and all inserts run three times, and the
                                            ' result is the same each time.
                                            Case "KYCControles"

                                                Select Case chkVariable.Name
                                                    Case "chkKYCEstatus"
                                                        lsConsultaCon = "spGrabaPermiso " & liperfil & ",3, " & chkVariable.Tag & ", 1"
                                                End Select
                                                ' chkKYCEditReg is stored only through
                                                ' spIU_PERFIL_KYC_EDITAR_REGISTRO with flag 1. It
                                                ' sets no lsConsultaCon of its own.
                                                lcKYCPerfilEstatus = New clsComplejo()
                                                Select Case chkVariable.Name
                                                    Case "chkKYCEditReg"
                                                        lsConsultaKYCPerfilEstatus = "spIU_PERFIL_KYC_EDITAR_REGISTRO " & liperfil & ", 1"
                                                        lcKYCPerfilEstatus.sbInserta(lsConsultaKYCPerfilEstatus)
                                                End Select
                                                ' spD_KYCEstatus_Perfil runs before the inserts, so
                                                ' the lists are rebuilt from the current list
                                                ' contents instead of being added to the stored
                                                ' rows.
                                                lsConsultaKYCPerfilEstatus = "spD_KYCEstatus_Perfil " & liperfil
                                                lcKYCPerfilEstatus.sbInserta(lsConsultaKYCPerfilEstatus)
                                                ' Each lstDisponibles item is cast to String and
                                                ' looked up in dicDesde to get the id that is
                                                ' inserted into PERFIL_KYCEstatus_Permitidos. An
                                                ' item missing from dicDesde raises an exception
                                                ' that ends the save in the Catch.
                                                For Each item As Object In lstDisponibles.Items
                                                    lnKYCEstatusPermitidos = item
                                                    lsConsultaKYCPerfilEstatus = "INSERT INTO PERFIL_KYCEstatus_Permitidos (IdPerfil,IdKYCEstatus)"
                                                    lsConsultaKYCPerfilEstatus += "VALUES (" & liperfil & "," & dicDesde(lnKYCEstatusPermitidos) & ")"
                                                    lcKYCPerfilEstatus.sbInserta(lsConsultaKYCPerfilEstatus)
                                                Next

                                                Select Case chkVariable.Name
                                                    Case "chkKYCNuevoCliente"
                                                        lsConsultaCon = "spGrabaPermiso " & liperfil & ",3, " & chkVariable.Tag & ", 1"
                                                    Case "chkCalificacionOC"
                                                        lsConsultaCon = "spGrabaPermiso " & liperfil & ",3, " & chkVariable.Tag & ", 1"
                                                    Case "chkCalifRiesgoABC"
                                                        lsConsultaCon = "spGrabaPermiso " & liperfil & ",3, " & chkVariable.Tag & ", 1"
                                                End Select
                                                ' In the same way, lstAutorizados items go through
                                                ' dicHacia into tblPermiso_KYCEstatus_Perfil.
                                                For Each item As Object In lstAutorizados.Items
                                                    lnKYCEstatusAutorizados = item
                                                    lsConsultaKYCPerfilEstatus = "INSERT INTO tblPermiso_KYCEstatus_Perfil (IdPerfil,IdKYCEstatus)"
                                                    lsConsultaKYCPerfilEstatus += "VALUES (" & liperfil & "," & dicHacia(lnKYCEstatusAutorizados) & ")"
                                                    lcKYCPerfilEstatus.sbInserta(lsConsultaKYCPerfilEstatus)
                                                Next

                                            Case "SIARA"

                                                lsConsultaCon = "spGrabaPermiso " & liperfil & ",5, " & chkVariable.Tag & ", 1"

                                            Case Else
                                                lsConsultaCon = "spGrabaPermiso " & liperfil & ",1, " & chkVariable.Tag & ", 1"

                                        End Select

                                    Else

                                        ' The unchecked branch mirrors the checked one with flag
                                        ' 0, except that on KYCControles the "KYC Estatus" box is
                                        ' matched by Text instead of Name.
                                        Select Case tbTabServer.Name
                                            Case "Modulos"
                                                Select Case chkVariable.Text
                                                    Case "Módulo Clientes"
                                                        lsConsultaCon = "spGrabaPermiso " & liperfil & ",1, " & chkVariable.Tag & ", 0"
                                                    Case "Módulo Server"
                                                        lsConsultaCon = "spGrabaPermiso " & liperfil & ",2, " & chkVariable.Tag & ", 0"
                                                    Case "Módulo KYC"
                                                        lsConsultaCon = "spGrabaPermiso " & liperfil & ",3, " & chkVariable.Tag & ", 0"
                                                    Case "Módulo KYE"
                                                        lsConsultaCon = "spGrabaPermiso " & liperfil & ",4, " & chkVariable.Tag & ", 0"
                                                End Select
                                            Case "KYCControles"
                                                Select Case chkVariable.Text
                                                    Case "KYC Estatus"
                                                        lsConsultaCon = "spGrabaPermiso " & liperfil & ",3, " & chkVariable.Tag & ", 0"
                                                End Select

                                                ' chkKYCEditReg is switched off through the same
                                                ' procedure with flag 0.
                                                lcKYCPerfilEstatus = New clsComplejo()
                                                Select Case chkVariable.Name
                                                    Case "chkKYCEditReg"
                                                        lsConsultaKYCPerfilEstatus = "spIU_PERFIL_KYC_EDITAR_REGISTRO " & liperfil & ", 0"
                                                        lcKYCPerfilEstatus.sbInserta(lsConsultaKYCPerfilEstatus)
                                                End Select

                                                If chkVariable.Name = "chkKYCNuevoCliente" Then
                                                    lsConsultaCon = "spGrabaPermiso " & liperfil & ",3, " & chkVariable.Tag & ", 0"
                                                End If
                                                If chkVariable.Name = "chkCalificacionOC" Then
                                                    lsConsultaCon = "spGrabaPermiso " & liperfil & ",3, " & chkVariable.Tag & ", 0"
                                                End If
                                                If chkVariable.Name = "chkCalifRiesgoABC" Then
                                                    lsConsultaCon = "spGrabaPermiso " & liperfil & ",3, " & chkVariable.Tag & ", 0"
                                                End If

                                                ' An unchecked KYCControles box runs the delete with
                                                ' no reinsert. The final list contents therefore
                                                ' depend on control order: if the last KYCControles
                                                ' checkbox visited is unchecked, the lists end up
                                                ' empty.
                                                lsConsultaKYCPerfilEstatus = "spD_KYCEstatus_Perfil " & liperfil
                                                lcKYCPerfilEstatus.sbInserta(lsConsultaKYCPerfilEstatus)

                                            Case "SIARA"
                                                lsConsultaCon = "spGrabaPermiso " & liperfil & ",5, " & chkVariable.Tag & ", 0"
                                            Case Else
                                                lsConsultaCon = "spGrabaPermiso " & liperfil & ",1, " & chkVariable.Tag & ", 0"
                                        End Select

                                    End If

                                    ' One spGrabaPermiso is sent per checkbox on these pages,
                                    ' whichever branch built the command.
                                    lcPermisos = New clsComplejo()
                                    lcPermisos.sbInserta(lsConsultaCon)

                                End If
                            Next
                        End If
                    Next
                End If
            Next

            ' The same query as the first snapshot, taken after all writes, so the audit entry
            ' pairs the old and new permission strings.
            lsValNvo = clfunc.FnObtenValAnterior("SpConPermisosCad " & liperfil)
            clfunc.RT_Auditoria(varUsuario, 53, 1, "Valores Anteriores: " & clsVaribles.lsValAnt & " | Valores Nuevos: " & lsValNvo)

            Me.Cursor = Cursors.Default
            ' The message tells the user that saved permissions take effect in the client only
            ' after a restart.
            MessageBox.Show("Permisos Registrados Correctamente. Los cambios efectuados surtiran efecto cuando vuelva a iniciar ZENLERIO CLIENTE.", "ZenleRio", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            ' Any exception from validation, lookups or commands ends up here. Commands already
            ' sent before the failure stay sent, because nothing in this method undoes them.
            Me.Cursor = Cursors.Default
            MessageBox.Show("Error al grabar Permisos " & ex.Message, "ZenleRio", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub


    Private Sub BtnAlta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAlta.Click
        ' Demo mode also blocks the call, so NuevoPerfil is never recomputed while in demo mode.
        If lbDemo = True Then Exit Sub
        guardaModificacion()
        ' Once the new profile has its id, later clicks take the modification path, which uses
        ' the liperfil already set.
        Perfil.NuevoPerfil = liperfil = 0
    End Sub

    Private Sub BntSalie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BntSalie.Click
        ' Closing discards unsaved checkbox changes; nothing is written unless BtnAlta was
        ' clicked.
        Me.Close()
    End Sub

#Region " Reportes"
    ''' <summary>
    ''' Master switch for GroupBox13: its state is copied to every control in that box. While inicio
    ''' is True the copy is skipped, so setting the saved states through code does not overwrite the
    ''' box's members.
    ''' </summary>
    Private Sub chkReportes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkReportes.CheckedChanged
        Try
            If inicio = True Then Exit Sub
            Dim gbGroupBox As CheckBox
            ' The loop variable is typed CheckBox, so a non-CheckBox control in the group raises
            ' an exception. The empty Catch swallows it, and the loop stops at that control.
            For Each gbGroupBox In Me.GroupBox13.Controls
                gbGroupBox.Checked = chkReportes.Checked
            Next gbGroupBox
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Checking forces chkReportes on, which in turn checks all of GroupBox13 unless inicio is
    ''' True. Unchecking clears its four dependent boxes but leaves chkReportes as it is.
    ''' </summary>
    Private Sub chkInusuales_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkInusuales.CheckedChanged
        If chkInusuales.Checked = True Then
            Me.chkReportes.Checked = True
        Else
            chkNueva.Checked = False : chkTodosProductos.Checked = False : chkOperInusuales.Checked = False
            chkInuSnT.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' A child forces both of its parents on. Setting Checked to the value it already has raises no
    ''' CheckedChanged, which keeps the chain of handlers from looping.
    ''' </summary>
    Private Sub chkNueva_CheckedChanged(sender As System.Object, e As System.EventArgs)
        If chkNueva.Checked = True Then Me.chkReportes.Checked = True : Me.chkInusuales.Checked = True
    End Sub

    Private Sub chkTodosProductos_CheckedChanged(sender As System.Object, e As System.EventArgs)
        ' In a single-line If, everything after Then up to Else belongs to the Then part. Checking
        ' sets both parents, and unchecking clears chkOperInusuales, which depends on this box.
        If chkTodosProductos.Checked = True Then Me.chkReportes.Checked = True : Me.chkInusuales.Checked = True Else Me.chkOperInusuales.Checked = False
    End Sub

    Private Sub chkOperInusuales_CheckedChanged(sender As System.Object, e As System.EventArgs)
        ' chkOperInusuales needs its parent chkTodosProductos, so checking it sets all three
        ' ancestors. Unchecking leaves them as they are.
        If chkOperInusuales.Checked = True Then Me.chkReportes.Checked = True : Me.chkInusuales.Checked = True : Me.chkTodosProductos.Checked = True
    End Sub

    Private Sub chkFormatoCNBV_CheckedChanged(sender As System.Object, e As System.EventArgs)
        ' Each of the following report boxes only forces chkReportes on when checked. Unchecking
        ' one never clears the parent.
        If chkFormatoCNBV.Checked = True Then Me.chkReportes.Checked = True
    End Sub

    Private Sub chkTransacciones_CheckedChanged(sender As System.Object, e As System.EventArgs)
        If chkTransacciones.Checked = True Then Me.chkReportes.Checked = True
    End Sub

    Private Sub chkOperInusualesF_CheckedChanged(sender As System.Object, e As System.EventArgs)
        If chkOperInusualesF.Checked = True Then Me.chkReportes.Checked = True
    End Sub

    Private Sub chkOperPreocupantes_CheckedChanged(sender As System.Object, e As System.EventArgs)
        If chkOperPreocupantes.Checked = True Then Me.chkReportes.Checked = True
    End Sub

    Private Sub chkRelevantes_CheckedChanged(sender As System.Object, e As System.EventArgs)
        If chkRelevantes.Checked = True Then Me.chkReportes.Checked = True
    End Sub

    Private Sub chkDormant_CheckedChanged(sender As System.Object, e As System.EventArgs)
        If chkDormant.Checked = True Then Me.chkReportes.Checked = True
    End Sub

    Private Sub chkPerfTran_CheckedChanged(sender As System.Object, e As System.EventArgs)
        If chkPerfTran.Checked = True Then Me.chkReportes.Checked = True
    End Sub

#End Region

    Private Sub chkKYC_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkKYC.CheckedChanged
        ' Both assignments follow Then, so unchecking chkKYC clears both dependent KYC boxes.
        ' Checking it changes nothing else.
        If chkKYC.Checked = False Then Me.chkCteSinKYC.Checked = False : Me.chkAlarmaKYC.Checked = False
    End Sub

    Private Sub chkCteSinKYC_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkCteSinKYC.CheckedChanged
        ' Checking a dependent KYC box turns its parent chkKYC back on, which keeps the rule that
        ' neither dependent can stay checked without the parent.
        If chkCteSinKYC.Checked = True Then Me.chkKYC.Checked = True
    End Sub

    Private Sub chkAlarmaKYC_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkAlarmaKYC.CheckedChanged
        If chkAlarmaKYC.Checked = True Then Me.chkKYC.Checked = True
    End Sub

#Region " Cambio de Tipo de Cambio"

    ''' <summary>
    ''' Same master pattern as chkReportes, applied to GroupBox8 with the same inicio guard and
    ''' swallowed cast errors.
    ''' </summary>
    Private Sub chkActual_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkActual.CheckedChanged
        Try
            If inicio = True Then Exit Sub
            Dim gbGroupBox As CheckBox
            For Each gbGroupBox In Me.GroupBox8.Controls
                gbGroupBox.Checked = chkActual.Checked
            Next gbGroupBox
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ParametrosDeGrupoMenu_CheckedChanged(sender As System.Object, e As System.EventArgs)
        ' The three boxes below each turn on chkActual when checked, which unless inicio is True
        ' then checks all of GroupBox8.
        If ParametrosDeGrupoMenu.Checked = True Then Me.chkActual.Checked = True
    End Sub

    Private Sub chkTipoCambio_CheckedChanged(sender As System.Object, e As System.EventArgs)
        If chkTipoCambio.Checked = True Then Me.chkActual.Checked = True
    End Sub

    Private Sub chkAsigGrpo_CheckedChanged(sender As System.Object, e As System.EventArgs)
        If chkAsigGrpo.Checked = True Then Me.chkActual.Checked = True
    End Sub

#End Region

    ''' <summary>
    ''' Master switch for GroupBox9, using the same pattern and guard.
    ''' </summary>
    Private Sub chkSeguridad_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSeguridad.CheckedChanged
        Try
            If inicio = True Then Exit Sub
            Dim gbGroupBox As CheckBox
            For Each gbGroupBox In Me.GroupBox9.Controls
                gbGroupBox.Checked = chkSeguridad.Checked
            Next gbGroupBox
        Catch ex As Exception

        End Try

    End Sub

#Region " Catalogos "

    ''' <summary>
    ''' Master switch for GroupBox10. It is also set by the catalog handlers below, so checking any
    ''' catalog child can tick the whole group.
    ''' </summary>
    Private Sub chkCatalogos_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkCatalogos.CheckedChanged
        Try
            If inicio = True Then Exit Sub
            Dim gbGroupBox As CheckBox
            For Each gbGroupBox In Me.GroupBox10.Controls
                gbGroupBox.Checked = chkCatalogos.Checked
            Next gbGroupBox
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Unchecking clears its five catalog children, whose own handlers act only on checking, so
    ''' nothing cascades back. chkCatalogos is not cleared.
    ''' </summary>
    Private Sub chkOficiales_CheckedChanged(sender As System.Object, e As System.EventArgs)
        If chkOficiales.Checked = True Then
            Me.chkCatalogos.Checked = True
        Else
            chkActEco.Checked = False
            ChkInsFin.Checked = False
            chkTipOp.Checked = False
            chkInstrumMon.Checked = False
            chkMoneda.Checked = False
        End If
    End Sub

    Private Sub chkConf_CheckedChanged(sender As System.Object, e As System.EventArgs)
        ' The Else part holds all three assignments, so unchecking clears country, state and
        ' international organization together.
        If chkConf.Checked = True Then Me.chkCatalogos.Checked = True Else chkPais.Checked = False : chkEstado.Checked = False : chkOrgInter.Checked = False
    End Sub

    Private Sub chkIntitucional_CheckedChanged(sender As System.Object, e As System.EventArgs)
        ' Unchecking clears only chkProductos and chkSubproductos. Checking turns on chkCatalogos.
        If chkIntitucional.Checked = True Then Me.chkCatalogos.Checked = True Else chkProductos.Checked = False : chkSubproductos.Checked = False
    End Sub

    Private Sub chkUsuario_CheckedChanged(sender As System.Object, e As System.EventArgs)
        ' A user-related box forces the security master on, which can check the rest of GroupBox9.
        If chkUsuario.Checked = True Then Me.chkSeguridad.Checked = True
    End Sub

    Private Sub chkActEco_CheckedChanged(sender As System.Object, e As System.EventArgs)
        ' Each child below turns on its direct parent and chkCatalogos. Turning on chkOficiales a
        ' second time through its own handler is harmless, because the value is already True.
        If chkActEco.Checked = True Then Me.chkOficiales.Checked = True : Me.chkCatalogos.Checked = True
    End Sub

    Private Sub ChkInsFin_CheckedChanged(sender As System.Object, e As System.EventArgs)
        If ChkInsFin.Checked = True Then Me.chkOficiales.Checked = True : Me.chkCatalogos.Checked = True
    End Sub

    Private Sub chkTipOp_CheckedChanged(sender As System.Object, e As System.EventArgs)
        If chkTipOp.Checked = True Then Me.chkOficiales.Checked = True : Me.chkCatalogos.Checked = True
    End Sub

    Private Sub chkInstrumMon_CheckedChanged(sender As System.Object, e As System.EventArgs)
        If chkInstrumMon.Checked = True Then Me.chkOficiales.Checked = True : Me.chkCatalogos.Checked = True
    End Sub

    Private Sub chkMoneda_CheckedChanged(sender As System.Object, e As System.EventArgs)
        If chkMoneda.Checked = True Then Me.chkOficiales.Checked = True : Me.chkCatalogos.Checked = True
    End Sub

    Private Sub chkPais_CheckedChanged(sender As System.Object, e As System.EventArgs)
        ' The same pattern under chkConf: a checked geography box forces chkConf and chkCatalogos
        ' on.
        If chkPais.Checked = True Then Me.chkConf.Checked = True : Me.chkCatalogos.Checked = True
    End Sub

    Private Sub chkEstado_CheckedChanged(sender As System.Object, e As System.EventArgs)
        If chkEstado.Checked = True Then Me.chkConf.Checked = True : Me.chkCatalogos.Checked = True
    End Sub

    Private Sub chkOrgInter_CheckedChanged(sender As System.Object, e As System.EventArgs)
        If chkOrgInter.Checked = True Then Me.chkConf.Checked = True : Me.chkCatalogos.Checked = True
    End Sub

    Private Sub chkProductos_CheckedChanged(sender As System.Object, e As System.EventArgs)
        ' chkProductos forces chkIntitucional and chkCatalogos on. Unchecking it does not clear
        ' chkSubproductos.
        If chkProductos.Checked = True Then Me.chkIntitucional.Checked = True : Me.chkCatalogos.Checked = True
    End Sub

#End Region

End Class
