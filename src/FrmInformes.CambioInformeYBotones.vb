' Loads, edits and exports reports on this form. When the current row of DgvInformes changes, the
' report's general data is read from IEF_INFORMES into the form's controls. Its two kinds of
' positions are read from IEF_CARGOSAUT into DgvCargos and dgvCargosE, and editing is locked or
' unlocked according to ESTATUS. The history checkbox switches the list between CargaGridA("C")
' and CargaGridA("A"), and the add and remove buttons change the two position grids in memory.
' Generating an XML file must pass VALIDACIONES first; then AddData writes the chosen file,
' ActualizaTipo runs, and the list is reloaded.
Partial Public Class FrmInformes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears the form with Limpiar, then refills every field from the IEF_INFORMES row whose
    ''' IDINFORME matches the current grid row, then fills the two position grids. Any exception
    ''' from the queries or the value conversions is caught and shown in a message box.
    ''' </summary>
    Private Sub DgvInformes_CurrentCellChanged(sender As Object, e As System.EventArgs) Handles DgvInformes.CurrentCellChanged
        Dim oBase As New clsComplejo
        Dim clase As New ClassCatalogos
        Dim VSQL As String
        Dim GComb As DataRow

        Dim VColPer As New ArrayList

        Dim DsDatosGen As New DataSet
        Dim DsCargosA As New DataSet
        Dim DsCargosE As New DataSet
        Dim Grid As Integer
        Dim row As New DataGridViewRow
        Dim rowE As New DataGridViewRow

        Try
            ' With no current row, for example on an empty grid, nothing is loaded, but the
            ' date-group visibility and the history check at the end still run.
            If Not IsNothing(DgvInformes.CurrentRow) Then
                ' Runs before loading because the position grids below are appended to, not
                ' replaced.
                Limpiar()
                'CARGA DATOS GENERALES
                VSQL = "SELECT IDINFORME,ID_ORG_REGULADOR,CLAVE_INSTITUCION,FECHA_FIRMA,TIPO_VIGENCIA,INICIO_VIGENCIA,FIN_VIGENCIA,OBJETO_CONVENIO,CLAVE_PAIS,UNIFICADO,DOMICILIO_UNIFICADO,CIUDAD_POBLACIONU,COLONIAU,CODIGO_POSTALU,ESTADO_PROVINCIAS,CODIGO_POSTALS,CIUDAD_POBLACIONS,COLONIAS,CALLES,NUM_EXTS,NUM_INTS,NOM_ENT_FIN_EXT,ESTATUS FROM IEF_INFORMES WHERE IDINFORME = '" & CInt(DgvInformes.CurrentRow.Cells("IDINFORME").Value) & "'"
                ' One row is expected; if the ID is no longer in the table, Rows(0) throws and
                ' control goes to the Catch block.
                DsDatosGen = oBase.fdtDataSet(VSQL)
                ' VIDInf is a form-level field, so the loaded report's ID stays available after
                ' this handler returns.
                VIDInf = DsDatosGen.Tables(0).Rows(0).Item("IDINFORME")
                CmbOrg.SelectedValue = DsDatosGen.Tables(0).Rows(0).Item("ID_ORG_REGULADOR")
                CmbInst.SelectedValue = DsDatosGen.Tables(0).Rows(0).Item("CLAVE_INSTITUCION")
                ' A null FECHA_FIRMA leaves the picker on whatever date it already showed.
                DtpFechaConvenio.Value = IIf(IsDBNull(DsDatosGen.Tables(0).Rows(0).Item("FECHA_FIRMA")), DtpFechaConvenio.Value, DsDatosGen.Tables(0).Rows(0).Item("FECHA_FIRMA"))
                ' Prefixing "0" turns a stored TIPO_VIGENCIA of 2 into "02", the form the combo
                ' values are compared against below.
                CmbVigencia.SelectedValue = "0" & DsDatosGen.Tables(0).Rows(0).Item("TIPO_VIGENCIA")
                ' Start and end dates are read only for "02"; for any other type the pickers keep
                ' their previous values.
                If CmbVigencia.SelectedValue = "02" Then
                    DtpFechaIni.Value = IIf(IsDBNull(DsDatosGen.Tables(0).Rows(0).Item("INICIO_VIGENCIA")), DtpFechaIni.Value, DsDatosGen.Tables(0).Rows(0).Item("INICIO_VIGENCIA"))
                    DtpFechaFin.Value = IIf(IsDBNull(DsDatosGen.Tables(0).Rows(0).Item("FIN_VIGENCIA")), DtpFechaFin.Value, DsDatosGen.Tables(0).Rows(0).Item("FIN_VIGENCIA"))
                End If
                ' Text fields turn a database null into an empty string, so the controls never
                ' receive DBNull.
                TxtObjeto.Text = IIf(IsDBNull(DsDatosGen.Tables(0).Rows(0).Item("OBJETO_CONVENIO")), "", DsDatosGen.Tables(0).Rows(0).Item("OBJETO_CONVENIO"))
                TxtNombreEFE.Text = IIf(IsDBNull(DsDatosGen.Tables(0).Rows(0).Item("NOM_ENT_FIN_EXT")), "", DsDatosGen.Tables(0).Rows(0).Item("NOM_ENT_FIN_EXT"))
                ' UNIFICADO 1 selects the unified address and 0 the separated one. A null becomes
                ' -1, so neither radio is checked and both address groups are hidden.
                If IIf(IsDBNull(DsDatosGen.Tables(0).Rows(0).Item("UNIFICADO")), -1, DsDatosGen.Tables(0).Rows(0).Item("UNIFICADO")) = 1 Then
                    RDBUnificado.Checked = True
                ElseIf IIf(IsDBNull(DsDatosGen.Tables(0).Rows(0).Item("UNIFICADO")), -1, DsDatosGen.Tables(0).Rows(0).Item("UNIFICADO")) = 0 Then
                    RDBSeparado.Checked = True
                Else
                    RDBUnificado.Checked = False
                    RDBSeparado.Checked = False
                    GRPDomicilioUnificado.Visible = False
                    GRPDomicilioSeparado.Visible = False
                End If
                ' Both the unified and the separated address fields are filled, whatever the
                ' UNIFICADO value.
                TxtDomicilioU.Text = IIf(IsDBNull(DsDatosGen.Tables(0).Rows(0).Item("DOMICILIO_UNIFICADO")), "", DsDatosGen.Tables(0).Rows(0).Item("DOMICILIO_UNIFICADO"))
                TxtCPU.Text = IIf(IsDBNull(DsDatosGen.Tables(0).Rows(0).Item("CODIGO_POSTALU")), "", DsDatosGen.Tables(0).Rows(0).Item("CODIGO_POSTALU"))
                ' The unified and separated country combos are both set from the single CLAVE_PAIS
                ' column.
                CmbPaisU.SelectedValue = (IIf(IsDBNull(DsDatosGen.Tables(0).Rows(0).Item("CLAVE_PAIS")), "", DsDatosGen.Tables(0).Rows(0).Item("CLAVE_PAIS")))
                TxtCiudadU.Text = IIf(IsDBNull(DsDatosGen.Tables(0).Rows(0).Item("CIUDAD_POBLACIONU")), "", DsDatosGen.Tables(0).Rows(0).Item("CIUDAD_POBLACIONU"))
                TxtColoniaU.Text = IIf(IsDBNull(DsDatosGen.Tables(0).Rows(0).Item("COLONIAU")), "", DsDatosGen.Tables(0).Rows(0).Item("COLONIAU"))
                TxtCalleS.Text = IIf(IsDBNull(DsDatosGen.Tables(0).Rows(0).Item("CALLES")), "", DsDatosGen.Tables(0).Rows(0).Item("CALLES"))
                TxtNumExtS.Text = IIf(IsDBNull(DsDatosGen.Tables(0).Rows(0).Item("NUM_EXTS")), "", DsDatosGen.Tables(0).Rows(0).Item("NUM_EXTS"))
                TxtNumIntS.Text = IIf(IsDBNull(DsDatosGen.Tables(0).Rows(0).Item("NUM_INTS")), "", DsDatosGen.Tables(0).Rows(0).Item("NUM_INTS"))
                TxtCPS.Text = IIf(IsDBNull(DsDatosGen.Tables(0).Rows(0).Item("CODIGO_POSTALS")), "", DsDatosGen.Tables(0).Rows(0).Item("CODIGO_POSTALS"))
                CmbPaisS.SelectedValue = (IIf(IsDBNull(DsDatosGen.Tables(0).Rows(0).Item("CLAVE_PAIS")), "", DsDatosGen.Tables(0).Rows(0).Item("CLAVE_PAIS")))
                TxtEstadoS.Text = IIf(IsDBNull(DsDatosGen.Tables(0).Rows(0).Item("ESTADO_PROVINCIAS")), "", DsDatosGen.Tables(0).Rows(0).Item("ESTADO_PROVINCIAS"))
                TxtCiudadS.Text = IIf(IsDBNull(DsDatosGen.Tables(0).Rows(0).Item("CIUDAD_POBLACIONS")), "", DsDatosGen.Tables(0).Rows(0).Item("CIUDAD_POBLACIONS"))
                TxtColoniaS.Text = IIf(IsDBNull(DsDatosGen.Tables(0).Rows(0).Item("COLONIAS")), "", DsDatosGen.Tables(0).Rows(0).Item("COLONIAS"))

                ' ****  habilitar deshabilitar según el estatus ********
                If IIf(IsDBNull(DsDatosGen.Tables(0).Rows(0).Item("ESTATUS")), "", DsDatosGen.Tables(0).Rows(0).Item("ESTATUS")) = "E" Then

                    ' An ESTATUS of "E" disables every input group and the save, delete, sent and
                    ' generate buttons. Any other value, null included, enables them all.
                    DtpFechaConvenio.Enabled = False
                    CmbVigencia.Enabled = False
                    GbFechas.Enabled = False
                    TxtObjeto.Enabled = False
                    TxtNombreEFE.Enabled = False
                    GbP.Enabled = False
                    GbPE.Enabled = False
                    GbTD.Enabled = False
                    GRPDomicilioUnificado.Enabled = False
                    GRPDomicilioSeparado.Enabled = False
                    BtnGuardar.Enabled = False
                    BtnEliminar.Enabled = False
                    BtnEnviado.Enabled = False
                    BtnGenerar.Enabled = False

                Else

                    ' Each control is enabled explicitly here because an earlier "E" report leaves
                    ' the same controls disabled.
                    DtpFechaConvenio.Enabled = True
                    GbFechas.Enabled = True
                    CmbVigencia.Enabled = True
                    TxtObjeto.Enabled = True
                    TxtNombreEFE.Enabled = True
                    GbP.Enabled = True
                    GbPE.Enabled = True
                    GbTD.Enabled = True
                    GRPDomicilioUnificado.Enabled = True
                    GRPDomicilioSeparado.Enabled = True
                    BtnGuardar.Enabled = True
                    BtnEliminar.Enabled = True
                    BtnEnviado.Enabled = True
                    BtnGenerar.Enabled = True

                End If

                'CARGA DATOS DE CARGOS PERSONAS AUTORIZADAS
                VSQL = "SELECT IDINFORME,CARGO,TIPO FROM IEF_CARGOSAUT WHERE IDINFORME = '" & CInt(DgvInformes.CurrentRow.Cells("IDINFORME").Value) & "' AND TIPO = '1'"
                ' TIPO '1' rows fill DgvCargos and TIPO '2' rows fill dgvCargosE; both queries
                ' filter on the same IDINFORME.
                DsCargosA = oBase.fdtDataSet(VSQL)
                If DsCargosA.Tables(0).Rows.Count > 0 Then
                    For Each GComb In DsCargosA.Tables(0).Rows
                        ' Inserting at index Rows.Count appends each position at the end, so the
                        ' grid keeps the query's row order.
                        Grid = Me.DgvCargos.Rows.Count
                        row = New DataGridViewRow()
                        row.CreateCells(DgvCargos)
                        row.Cells(0).Value = GComb.Item("CARGO")
                        Me.DgvCargos.Rows.Insert(Grid, row)
                    Next
                End If
                'CARGA DATOS DE CARGOS PERSONAS ENTIDAD EXTRANJERA
                VSQL = "SELECT IDINFORME,CARGO,TIPO FROM IEF_CARGOSAUT WHERE IDINFORME = '" & CInt(DgvInformes.CurrentRow.Cells("IDINFORME").Value) & "' AND TIPO = '2'"
                DsCargosE = oBase.fdtDataSet(VSQL)
                If DsCargosE.Tables(0).Rows.Count > 0 Then
                    For Each GComb In DsCargosE.Tables(0).Rows
                        ' A new row object is created on each pass because a DataGridViewRow
                        ' instance can be added to a grid only once.
                        rowE = New DataGridViewRow()
                        Grid = Me.dgvCargosE.Rows.Count
                        rowE.CreateCells(dgvCargosE)
                        rowE.Cells(0).Value = GComb.Item("CARGO")
                        Me.dgvCargosE.Rows.Insert(Grid, rowE)
                    Next
                End If

            End If
            ' Sits outside the current-row check, so the date group follows the combo's value even
            ' when nothing was loaded.
            If CmbVigencia.SelectedValue = "02" Then
                GbFechas.Visible = True
            Else
                GbFechas.Visible = False
            End If
            ' Applied last so it overrides the status branch above: outside history view the sent
            ' button ends up disabled.
            If Not ChkHistoria.Checked Then BtnEnviado.Enabled = False
        Catch ex As Exception
            ' Fields assigned before the failure keep their new values; the rest stay as Limpiar
            ' left them.
            MessageBox.Show("Error de conexión" & ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub DgvInformes_DoubleClick(sender As Object, e As EventArgs) Handles DgvInformes.DoubleClick

    End Sub

    ''' <summary>
    ''' Checking shows the list from CargaGridA("C") with the ENVIADO column visible; unchecking
    ''' shows CargaGridA("A") with it hidden. The form is cleared in both cases.
    ''' </summary>
    Private Sub ChkHistoria_CheckedChanged(sender As Object, e As EventArgs) Handles ChkHistoria.CheckedChanged
        If ChkHistoria.Checked = True Then
            BtnEnviado.Enabled = True
            CargaGridA("C")
            DgvInformes.Columns("ENVIADO").Visible = True
        Else
            BtnEnviado.Enabled = False
            CargaGridA("A")
            DgvInformes.Columns("ENVIADO").Visible = False
        End If
        Limpiar()
        If DgvInformes.Rows.Count > 0 Then
            BtnEliminar.Enabled = True
        Else
            BtnEliminar.Enabled = False
        End If

        '**** control de la deshabilitación ****

        If DgvInformes.Rows.Count > 0 Then
            BtnEliminar.Enabled = False
            BtnGenerar.Enabled = False
            BtnEnviado.Enabled = False
            BtnGuardar.Enabled = False
        Else
            BtnEliminar.Enabled = False
            BtnGenerar.Enabled = False
            BtnEnviado.Enabled = False
            BtnGuardar.Enabled = False
        End If

        ' The checks above leave delete, generate, sent and save disabled whatever the row count.
        ' DgvInformes_Click is then called directly with Nothing for sender and event args, so
        ' that handler must not rely on them.
        DgvInformes_Click(Nothing, Nothing)

    End Sub

    Private Sub CmbVigencia_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbVigencia.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only for changes the user makes. Setting SelectedValue from
    ''' code, as the load handler does, does not reach this handler, so the load handler sets
    ''' GbFechas visibility itself.
    ''' </summary>
    Private Sub CmbVigencia_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbVigencia.SelectionChangeCommitted
        If CmbVigencia.SelectedValue = "02" Then
            GbFechas.Visible = True
        Else
            GbFechas.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' If the history box was checked, unchecking it fires ChkHistoria_CheckedChanged, which
    ''' reloads the list and disables save. BtnGuardar is enabled after that call, so it stays
    ''' enabled for the new report.
    ''' </summary>
    Private Sub BtnNuevo_Click(sender As Object, e As EventArgs) Handles BtnNuevo.Click
        CargaGridAN("A")
        ' Guarded by the row count because CurrentRow is Nothing on an empty grid.
        If DgvInformes.Rows.Count > 0 Then DgvInformes.CurrentRow.Selected = False

        ChkHistoria.Checked = False
        BtnGuardar.Enabled = True
        Limpiar()
        DgvInformes.ClearSelection()
        TxtObjeto.Focus()
    End Sub


    ''' <summary>
    ''' Appends the typed position to DgvCargos and clears the text box. Blank or whitespace-only
    ''' input is rejected with a message; accepted text is stored untrimmed.
    ''' </summary>
    Private Sub CmdAgregar_Click(sender As Object, e As EventArgs) Handles CmdAgregar.Click
        Dim grid As Integer
        Dim row = New DataGridViewRow()
        Try

            If TxtCargo.Text.Trim.Length = 0 Then
                MsgBox("Debe Capturar un Cargo", MsgBoxStyle.OkOnly, "Mensaje")
                Exit Sub
            End If

            grid = Me.DgvCargos.Rows.Count
            row.CreateCells(DgvCargos)
            row.Cells(0).Value = TxtCargo.Text
            Me.DgvCargos.Rows.Insert(grid, row)
            TxtCargo.Text = ""
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as CmdAgregar_Click, but it reads TxtCargoE and appends to dgvCargosE.
    ''' </summary>
    Private Sub CmdAgregarE_Click(sender As Object, e As EventArgs) Handles CmdAgregarE.Click
        Dim grid As Integer
        Dim rowE = New DataGridViewRow()
        Try
            If TxtCargoE.Text.Trim.Length = 0 Then
                MsgBox("Debe Capturar un Cargo", MsgBoxStyle.OkOnly, "Mensaje")
                Exit Sub
            End If

            grid = Me.dgvCargosE.Rows.Count
            rowE.CreateCells(dgvCargosE)
            rowE.Cells(0).Value = TxtCargoE.Text
            Me.dgvCargosE.Rows.Insert(grid, rowE)
            TxtCargoE.Text = ""
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Removes the grid's current row; on an empty grid nothing happens.
    ''' </summary>
    Private Sub CmdQuitar_Click(sender As Object, e As EventArgs) Handles CmdQuitar.Click
        If DgvCargos.Rows.Count > 0 Then
            DgvCargos.Rows.Remove(DgvCargos.CurrentRow)
        End If
    End Sub

    ''' <summary>
    ''' Same as CmdQuitar_Click, acting on dgvCargosE.
    ''' </summary>
    Private Sub CmdQuitarE_Click(sender As Object, e As EventArgs) Handles CmdQuitarE.Click
        If dgvCargosE.Rows.Count > 0 Then
            dgvCargosE.Rows.Remove(dgvCargosE.CurrentRow)
        End If

    End Sub

    ''' <summary>
    ''' A file is generated only after three steps succeed in order: a report row is selected,
    ''' VALIDACIONES passes, and the save dialog is confirmed. Then AddData writes the file,
    ''' ActualizaTipo runs, and the list is reloaded.
    ''' </summary>
    Private Sub BtnGenerar_Click(sender As Object, e As EventArgs) Handles BtnGenerar.Click
        Dim DIALOGO As New SaveFileDialog
        Dim respuesta As String = Nothing
        Dim DiaStr As String
        Dim MesStr As String
        Dim AnioStr As String

        If IsNothing(DgvInformes.CurrentRow) Then
            MsgBox("Es necesario seleccionar un aviso de la lista para poderlo generar", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        DiaStr = CStr(Now.Day)
        MesStr = CStr(Now.Month)
        AnioStr = CStr(Now.Year)
        ' Day and month are padded to two digits, so day 5 and month 3 become "05" and "03". The
        ' default name then reads day, month and four-digit year followed by "_ICII.xml".
        DiaStr = DiaStr.PadLeft(2, "0")
        MesStr = MesStr.PadLeft(2, "0")

        If VALIDACIONES() Then

            DIALOGO.Filter = "Archivos XML | *.XML"
            DIALOGO.FileName = DiaStr & MesStr & AnioStr & "_ICII.xml"
            DIALOGO.Title = "Guardar Archivo"
            respuesta = DIALOGO.ShowDialog()
            If respuesta = DialogResult.OK Then
                AddData(DIALOGO.FileName)
                ActualizaTipo()
                MsgBox("Archivo de Informe Generado", MsgBoxStyle.OkOnly + MsgBoxStyle.ApplicationModal, "Mensaje")
                ' Reloads the list in the same mode that ChkHistoria_CheckedChanged uses for the
                ' checkbox's current state.
                If ChkHistoria.Checked Then
                    BtnEnviado.Enabled = True
                    CargaGridA("C")
                Else
                    BtnEnviado.Enabled = False
                    CargaGridA("A")
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Checks the data returned by GetData, GetCargos and GetCargosE, adding one line to mensaje
    ''' for each missing item. All lines are shown in a single message, and True is returned only
    ''' when no line was added. A Nothing from GetData returns False with no message.
    ''' </summary>
    Private Function VALIDACIONES() As Boolean
        DIM VALIDA As Boolean = false
        DIM Data As DataSet = New DataSet
        DIM Cargos As DataSet = New DataSet
        DIM CargosE As DataSet = New DataSet
        Dim mensaje As String = Nothing

        Data = GetData()
        If Data Is Nothing Then Return False
        Cargos = GetCargos()
        CargosE = GetCargosE()

        ' ToString.Length treats DBNull and an empty string alike, so both count as missing.
        If Data.Tables(0).Rows(0).Item("OBJETO_CONVENIO").ToString.Length = 0 Then
            mensaje = mensaje & "FALTA CAPTURAR OBJETO DEL CONVENIO CELEBRADO" & Chr(13)
        End If
        If Data.Tables(0).Rows(0).Item("NOM_ENT_FIN_EXT").ToString.Length = 0 Then
            mensaje = mensaje & "FALTA CAPTURAR NOMBRE DE LA ENTIDAD FINANCIERA EXTRANJERA" & Chr(13)
        End If

        ' An empty or null UNIFICADO reports the address type as missing. A value of 1 checks the
        ' unified fields, and any other value checks the separated fields.
        If Data.Tables(0).Rows(0).Item("UNIFICADO").ToString.Length = 0 Then
            mensaje = mensaje & "FALTA CAPTURAR TIPO DE DOMICILIO" & Chr(13)
        Else
            ' Only the first row of the general data table is checked.
            If Data.Tables(0).Rows(0).Item("UNIFICADO") = 1 Then
                If Data.Tables(0).Rows(0).Item("DOMICILIO_UNIFICADO").ToString.Length = 0 Then
                    mensaje = mensaje & "FALTA CAPTURAR DOMICILIO UNIFICADO" & Chr(13)
                End If
                If Data.Tables(0).Rows(0).Item("CIUDAD_POBLACIONU").ToString.Length = 0 Then
                    mensaje = mensaje & "FALTA CAPTURAR CIUDAD O POBLACION DOM. UNIFICADO" & Chr(13)
                End If
                If Data.Tables(0).Rows(0).Item("CODIGO_POSTALU").ToString.Length = 0 Then
                    mensaje = mensaje & "FALTA CAPTURAR CODIGO POSTAL DOM. UNIFICADO" & Chr(13)
                End If
                If Data.Tables(0).Rows(0).Item("COLONIAU").ToString.Length = 0 Then
                    mensaje = mensaje & "FALTA CAPTURAR COLONIA DOM. UNIFICADO" & Chr(13)
                End If
            Else
                ' In the separated branch all seven fields are required, interior number included.
                If Data.Tables(0).Rows(0).Item("ESTADO_PROVINCIAS").ToString.Length = 0 Then
                    mensaje = mensaje & "FALTA CAPTURAR ESTADO DOM. SEPARADO" & Chr(13)
                End If
                If Data.Tables(0).Rows(0).Item("CODIGO_POSTALS").ToString.Length = 0 Then
                    mensaje = mensaje & "FALTA CAPTURAR CODIGO POSTAL DOM. SEPARADO" & Chr(13)
                End If
                If Data.Tables(0).Rows(0).Item("CIUDAD_POBLACIONS").ToString.Length = 0 Then
                    mensaje = mensaje & "FALTA CAPTURAR CIUDAD O POBLACION DOM. SEPARADO" & Chr(13)
                End If
                If Data.Tables(0).Rows(0).Item("CALLES").ToString.Length = 0 Then
                    mensaje = mensaje & "FALTA CAPTURAR CALLE DOM. SEPARADO" & Chr(13)
                End If
                If Data.Tables(0).Rows(0).Item("NUM_EXTS").ToString.Length = 0 Then
                    mensaje = mensaje & "FALTA CAPTURAR NUMERO EXTERIOR DOM. SEPARADO" & Chr(13)
                End If
                If Data.Tables(0).Rows(0).Item("NUM_INTS").ToString.Length = 0 Then
                    mensaje = mensaje & "FALTA CAPTURAR NUMERO INTERIOR DOM. SEPARADO" & Chr(13)
                End If
                If Data.Tables(0).Rows(0).Item("COLONIAS").ToString.Length = 0 Then
                    mensaje = mensaje & "FALTA CAPTURAR COLONIA DOM. SEPARADO" & Chr(13)
                End If
            End If
        End If

        ' Each blank position adds a line, and an empty table adds the same line once; two blank
        ' rows therefore repeat the message twice.
        For Each row As DataRow In Cargos.Tables(0).Rows
            If row.Item("CARGO").ToString.Length = 0 Then
                mensaje = mensaje & "FALTA CAPTURAR CARGO PERSONA AUTORIZADA" & Chr(13)
            End If
        Next
        If Cargos.Tables(0).Rows.Count = 0 Then
            mensaje = mensaje & "FALTA CAPTURAR CARGO PERSONA AUTORIZADA" & Chr(13)
        End If

        ' Foreign-entity positions follow the same rule as the authorized positions above, with
        ' their own message text.
        For Each row As DataRow In CargosE.Tables(0).Rows
            If row.Item("CARGO").ToString.Length = 0 Then
                mensaje = mensaje & "FALTA CAPTURAR CARGO PERSONA AUTORIZADA EXTRANJERA" & Chr(13)
            End If
        Next
        If CargosE.Tables(0).Rows.Count = 0 Then
            mensaje = mensaje & "FALTA CAPTURAR CARGO PERSONA AUTORIZADA EXTRANJERA" & Chr(13)
        End If

        ' mensaje starts as Nothing and becomes a string on the first append, so a Nothing here
        ' means every check passed.
        If Not mensaje Is Nothing Then
            MsgBox(mensaje, MsgBoxStyle.Exclamation, "Mensaje")
        Else
            VALIDA = True
        End If

        Return VALIDA

    End Function

End Class
