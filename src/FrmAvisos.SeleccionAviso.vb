' Loads one notice from IEF_AVISOS into the editing controls of FrmAvisos when a row of DgvAvisos
' is clicked. The key comes from the IDAVISO cell of the grid's current row, and that key is also
' kept in VIDAvisos. The handler first calls Limpiar, then fills the dates, texts, country combos
' and address fields. Status "E" locks editing and any other status unlocks it. It then appends
' the authorised people of type 1 to DgvPersonas and those of type 2 to dgvPersonasE, and any
' exception on the way ends in a message box.
Partial Public Class FrmAvisos
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The key is read from CurrentRow, not from the clicked cell, so a click anywhere in the grid
    ''' reloads whichever row is current.
    ''' </summary>
    Private Sub DgvAvisos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DgvAvisos.Click

        Dim Fun As New clsComplejo, cls As New ClassCatalogos

        Dim Comando As String
        Dim aux As DataRow
        Dim auxP As DataRow
        Dim DTauxiliar As New ArrayList
        Dim Tabla As New DataSet
        Dim TablaP As New DataSet
        Dim TablaPE As New DataSet
        Dim auxI As Integer
        Dim renglon As New DataGridViewRow
        Dim renglon2 As New DataGridViewRow
        Dim auxP2 As DataRow

        Try
            ' With an empty grid nothing is cleared or loaded, and the form keeps its previous
            ' contents.
            If DgvAvisos.Rows.Count > 0 Then
                ' Limpiar runs before anything is filled, and the two person grids below are only
                ' appended to, so any clearing they get happens here.
                Limpiar()
                ' Single quotes in the key are doubled, so O'Hara becomes O''Hara inside the
                ' literal, and the & "" turns a Nothing cell value into an empty string.
                Comando = "SELECT IDAVISO,ID_ORG_REGULADOR,CLAVE_INSTITUCION,FECHA_FIRMA,TIPO_VIGENCIA,INICIO_VIGENCIA,FIN_VIGENCIA,OBJETO_CONVENIO,CLAVE_PAIS,UNIFICADO,DOMICILIO_UNIFICADO,CIUDAD_POBLACIONU,COLONIAU,CODIGO_POSTALU,ESTADO_PROVINCIAS,CODIGO_POSTALS,CIUDAD_POBLACIONS,COLONIAS,CALLES,NUM_EXTS,NUM_INTS,NOM_ENT_FIN_EXT,ESTATUS FROM IEF_AVISOS WHERE IDAVISO = '" & Replace(DgvAvisos.CurrentRow.Cells.Item("IDAVISO").Value & "", "'", "''") & "'"
                Tabla = Fun.fdtDataSet(Comando)
                ' Only the first row is used; if the query returns no rows, Rows(0) throws and the
                ' Catch block shows the message.
                VIDAvisos = Tabla.Tables(0).Rows(0).Item("IDAVISO")
                Me.CmbOrg.SelectedValue = Tabla.Tables(0).Rows(0).Item("ID_ORG_REGULADOR")
                Me.CmbInst.SelectedValue = Tabla.Tables(0).Rows(0).Item("CLAVE_INSTITUCION")
                ' IIf evaluates both branches, and a null FECHA_FIRMA leaves the picker at its
                ' current value instead of assigning DBNull.
                Me.DtpFechaConvenio.Value = IIf(IsDBNull(Tabla.Tables(0).Rows(0).Item("FECHA_FIRMA")), Me.DtpFechaConvenio.Value, Tabla.Tables(0).Rows(0).Item("FECHA_FIRMA"))
                ' A "0" is prefixed to the stored type, so 2 becomes "02" and only that value
                ' matches the checks below; 12 would become "012".
                Me.CmbVigencia.SelectedValue = "0" & Tabla.Tables(0).Rows(0).Item("TIPO_VIGENCIA")

                ' For any other validity type the start and end pickers are not reloaded and keep
                ' their earlier values.
                If Me.CmbVigencia.SelectedValue = "02" Then
                    Me.DtpFechaIni.Value = IIf(IsDBNull(Tabla.Tables(0).Rows(0).Item("INICIO_VIGENCIA")), Me.DtpFechaIni.Value, Tabla.Tables(0).Rows(0).Item("INICIO_VIGENCIA"))
                    Me.DtpFechaFin.Value = IIf(IsDBNull(Tabla.Tables(0).Rows(0).Item("FIN_VIGENCIA")), Me.DtpFechaFin.Value, Tabla.Tables(0).Rows(0).Item("FIN_VIGENCIA"))
                End If
                Me.TxtObjeto.Text = IIf(IsDBNull(Tabla.Tables(0).Rows(0).Item("OBJETO_CONVENIO")), "", Tabla.Tables(0).Rows(0).Item("OBJETO_CONVENIO"))
                Me.TxtNombreEFE.Text = IIf(IsDBNull(Tabla.Tables(0).Rows(0).Item("NOM_ENT_FIN_EXT")), "", Tabla.Tables(0).Rows(0).Item("NOM_ENT_FIN_EXT"))

                ' A null UNIFICADO maps to -1, so it checks neither option; 1 selects unified, 0
                ' selects separate, and any other number such as 5 also falls to the Else branch.
                If IIf(IsDBNull(Tabla.Tables(0).Rows(0).Item("UNIFICADO")), -1, Tabla.Tables(0).Rows(0).Item("UNIFICADO")) = 1 Then
                    Me.RDBUnificado.Checked = True
                ElseIf IIf(IsDBNull(Tabla.Tables(0).Rows(0).Item("UNIFICADO")), -1, Tabla.Tables(0).Rows(0).Item("UNIFICADO")) = 0 Then
                    Me.RDBSeparado.Checked = True
                Else
                    ' Both radios are cleared and both address groups are hidden so that no
                    ' address layout is shown when the mode is unknown.
                    Me.RDBUnificado.Checked = False
                    Me.RDBSeparado.Checked = False
                    Me.GRPDomicilioUnificado.Visible = False
                    Me.GRPDomicilioSeparado.Visible = False
                End If
                ' Both the unified and the separate address fields are filled whatever the mode,
                ' so switching the radio later shows stored data.
                Me.TxtDomicilioU.Text = IIf(IsDBNull(Tabla.Tables(0).Rows(0).Item("DOMICILIO_UNIFICADO")), "", Tabla.Tables(0).Rows(0).Item("DOMICILIO_UNIFICADO"))
                Me.TxtCPU.Text = IIf(IsDBNull(Tabla.Tables(0).Rows(0).Item("CODIGO_POSTALU")), "", Tabla.Tables(0).Rows(0).Item("CODIGO_POSTALU"))
                Me.CmbPaisU.SelectedValue = IIf(IsDBNull(Tabla.Tables(0).Rows(0).Item("CLAVE_PAIS")), "", Tabla.Tables(0).Rows(0).Item("CLAVE_PAIS"))
                Me.TxtCiudadU.Text = IIf(IsDBNull(Tabla.Tables(0).Rows(0).Item("CIUDAD_POBLACIONU")), "", Tabla.Tables(0).Rows(0).Item("CIUDAD_POBLACIONU"))
                Me.TxtColoniaU.Text = IIf(IsDBNull(Tabla.Tables(0).Rows(0).Item("COLONIAU")), "", Tabla.Tables(0).Rows(0).Item("COLONIAU"))

                Me.TxtCalleS.Text = IIf(IsDBNull(Tabla.Tables(0).Rows(0).Item("CALLES")), "", Tabla.Tables(0).Rows(0).Item("CALLES"))
                Me.TxtNumExtS.Text = IIf(IsDBNull(Tabla.Tables(0).Rows(0).Item("NUM_EXTS")), "", Tabla.Tables(0).Rows(0).Item("NUM_EXTS"))
                Me.TxtNumIntS.Text = IIf(IsDBNull(Tabla.Tables(0).Rows(0).Item("NUM_INTS")), "", Tabla.Tables(0).Rows(0).Item("NUM_INTS"))
                Me.TxtCPS.Text = IIf(IsDBNull(Tabla.Tables(0).Rows(0).Item("CODIGO_POSTALS")), "", Tabla.Tables(0).Rows(0).Item("CODIGO_POSTALS"))
                ' The same CLAVE_PAIS column feeds the country combos of both address layouts.
                Me.CmbPaisS.SelectedValue = IIf(IsDBNull(Tabla.Tables(0).Rows(0).Item("CLAVE_PAIS")), "", Tabla.Tables(0).Rows(0).Item("CLAVE_PAIS"))
                Me.TxtEstadoS.Text = IIf(IsDBNull(Tabla.Tables(0).Rows(0).Item("ESTADO_PROVINCIAS")), "", Tabla.Tables(0).Rows(0).Item("ESTADO_PROVINCIAS"))
                Me.TxtCiudadS.Text = IIf(IsDBNull(Tabla.Tables(0).Rows(0).Item("CIUDAD_POBLACIONS")), "", Tabla.Tables(0).Rows(0).Item("CIUDAD_POBLACIONS"))
                Me.TxtColoniaS.Text = IIf(IsDBNull(Tabla.Tables(0).Rows(0).Item("COLONIAS")), "", Tabla.Tables(0).Rows(0).Item("COLONIAS"))

                ' Only the status "E" locks the form; a null status becomes "" and, like every
                ' other value, falls to the unlocking branch.
                If IIf(IsDBNull(Tabla.Tables(0).Rows(0).Item("ESTATUS")), "", Tabla.Tables(0).Rows(0).Item("ESTATUS")) = "E" Then
                    Me.DtpFechaConvenio.Enabled = False
                    Me.CmbVigencia.Enabled = False
                    Me.GbFechas.Enabled = False
                    Me.TxtObjeto.Enabled = False
                    Me.TxtNombreEFE.Enabled = False
                    Me.GbP.Enabled = False
                    Me.GbPE.Enabled = False
                    Me.GbTD.Enabled = False
                    Me.GRPDomicilioUnificado.Enabled = False
                    Me.GRPDomicilioSeparado.Enabled = False
                    Me.BtnGuardar.Enabled = False
                    Me.BtnEliminar.Enabled = False
                    Me.BtnEnviado.Enabled = False
                    Me.BtnGenerar.Enabled = False
                Else
                    ' Every control is re-enabled explicitly so that moving from a locked notice
                    ' to an unlocked one restores editing.
                    Me.DtpFechaConvenio.Enabled = True
                    Me.GbFechas.Enabled = True
                    Me.CmbVigencia.Enabled = True
                    Me.TxtObjeto.Enabled = True
                    Me.TxtNombreEFE.Enabled = True
                    Me.GbP.Enabled = True
                    Me.GbPE.Enabled = True
                    Me.GbTD.Enabled = True
                    Me.GRPDomicilioUnificado.Enabled = True
                    Me.GRPDomicilioSeparado.Enabled = True
                    Me.BtnGuardar.Enabled = True
                    Me.BtnEliminar.Enabled = True
                    Me.BtnEnviado.Enabled = True
                    Me.BtnGenerar.Enabled = True

                End If

                'Tablas

                Comando = "SELECT IDAVISO,NOMBRE,AP_PAT,AP_MAT,RFC,CURP,CARGO,TIPO FROM IEF_PERSONASAUT WHERE IDAVISO = '" & Replace(DgvAvisos.CurrentRow.Cells.Item("IDAVISO").Value & "", "'", "''") & "' AND TIPO = '1'"

                ' Type 1 people fill cells 0 to 4 with name, both surnames, RFC and CURP, so
                ' DgvPersonas needs at least five columns.
                TablaP = Fun.fdtDataSet(Comando)

                If TablaP.Tables(0).Rows.Count > 0 Then

                    For Each auxP In TablaP.Tables(0).Rows
                        ' Inserting at the current row count appends the row, which keeps the
                        ' order in which the query returned them.
                        auxI = Me.DgvPersonas.Rows.Count
                        renglon = New DataGridViewRow
                        ' CreateCells builds cells that match the grid's columns, and the indexed
                        ' assignments below rely on that.
                        renglon.CreateCells(Me.DgvPersonas)

                        renglon.Cells(0).Value = auxP("NOMBRE")
                        renglon.Cells(1).Value = auxP("AP_PAT")
                        renglon.Cells(2).Value = auxP("AP_MAT")
                        renglon.Cells(3).Value = auxP("RFC")
                        renglon.Cells(4).Value = auxP("CURP")

                        Me.DgvPersonas.Rows.Insert(auxI, renglon)
                    Next
                End If

                Comando = "SELECT IDAVISO,NOMBRE,AP_PAT,AP_MAT,RFC,CURP,CARGO,TIPO FROM IEF_PERSONASAUT WHERE IDAVISO = '" & Replace(DgvAvisos.CurrentRow.Cells.Item("IDAVISO").Value & "", "'", "''") & "' AND TIPO = '2'"
                ' Type 2 people go to dgvPersonasE with CARGO in the fourth cell instead of RFC
                ' and CURP.
                TablaPE = Fun.fdtDataSet(Comando)

                If TablaPE.Tables(0).Rows.Count > 0 Then

                    For Each auxP2 In TablaPE.Tables(0).Rows
                        renglon2 = New DataGridViewRow
                        auxI = Me.dgvPersonasE.Rows.Count
                        renglon2.CreateCells(Me.dgvPersonasE)

                        renglon2.Cells(0).Value = auxP2("NOMBRE")
                        renglon2.Cells(1).Value = auxP2("AP_PAT")
                        renglon2.Cells(2).Value = auxP2("AP_MAT")
                        renglon2.Cells(3).Value = auxP2("CARGO")

                        Me.dgvPersonasE.Rows.Insert(auxI, renglon2)
                    Next
                End If

                ' The date group is shown only for validity "02", the same test that decides
                ' whether the dates were loaded.
                If Me.CmbVigencia.SelectedValue = "02" Then
                    Me.GbFechas.Visible = True
                Else
                    Me.GbFechas.Visible = False
                End If

                ' This runs after the status branch, so an unchecked ChkHistoria disables
                ' BtnEnviado even when the notice is editable.
                If ChkHistoria.Checked = False Then
                    Me.BtnEnviado.Enabled = False
                End If

            End If
        Catch ex As Exception
            ' Any failure in the query, a missing row or a bad combo value ends here, and the form
            ' is left partly filled.
            MessageBox.Show("Error de conexión" & ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub


End Class
