' Lets the user browse avisos, edit the selected one and its authorised people, and export it as
' an XML file. Selecting a row in DgvAvisos reads that aviso and its two person lists from the
' database into the form's controls. The history check box switches the list between the "A" and
' "C" loads, and the buttons are re-enabled per record. Add and remove buttons edit DgvPersonas
' and dgvPersonasE only on screen. BtnGenerar validates, writes the file through AddData, calls
' ActualizaTipo and reloads the list in whichever mode the check box shows.
Partial Public Class FrmAvisos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the aviso whose IDAVISO is in the current grid row and copies it into the controls. It
    ''' unlocks or locks editing according to ESTATUS. It then appends that aviso's TIPO 1 people
    ''' (with RFC and CURP) to DgvPersonas and its TIPO 2 people (with CARGO) to dgvPersonasE. Any
    ''' exception, including a lookup that returns no row, ends up in the single Catch below.
    ''' </summary>
    Private Sub DgvAvisos_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvAvisos.CurrentCellChanged
        Dim c As New clsComplejo
        Dim cs As New ClassCatalogos
        Dim sSQL As String
        Dim r As DataRow
        Dim rr As DataRow
        Dim mat As New ArrayList
        Dim ds As New DataSet
        Dim dsp As New DataSet
        Dim dse As New DataSet
        Dim index As Integer
        Dim row As New DataGridViewRow
        Dim rowe As New DataGridViewRow
        Try

            ' CurrentRow is Nothing when the grid is empty or has no current cell. In that case
            ' nothing is loaded, but the date-group visibility and BtnEnviado checks after this
            ' block still run.
            If Not IsNothing(DgvAvisos.CurrentRow) Then ' no mandar excepcion cvuando no haya registros en el grid

                ' The person rows further down are inserted after whatever the two grids already
                ' hold. Anything left there from the previously shown aviso stays unless it is
                ' cleared before this point.
                Limpiar()
                ' Single quotes in the ID are doubled so that the value stays inside the SQL
                ' string literal, e.g. O'B becomes 'O''B'. The same escaping is repeated in both
                ' person queries.
                sSQL = "SELECT IDAVISO,ID_ORG_REGULADOR,CLAVE_INSTITUCION,FECHA_FIRMA,TIPO_VIGENCIA,INICIO_VIGENCIA,FIN_VIGENCIA," & _
                            "OBJETO_CONVENIO,CLAVE_PAIS,UNIFICADO,DOMICILIO_UNIFICADO,CIUDAD_POBLACIONU,COLONIAU,CODIGO_POSTALU," & _
                            "ESTADO_PROVINCIAS,CODIGO_POSTALS,CIUDAD_POBLACIONS,COLONIAS,CALLES,NUM_EXTS,NUM_INTS,NOM_ENT_FIN_EXT,ESTATUS " & _
                            "FROM IEF_AVISOS WHERE IDAVISO = '" & Convert.ToString(DgvAvisos.CurrentRow.Cells("IDAVISO").Value).Replace("'", "''") & "'"
                ds = c.fdtDataSet(sSQL)

                ' Rows(0) expects the ID to match a row. If nothing matches, the indexer throws
                ' and the user only sees the "Error de conexión" message.
                VIDAvisos = ds.Tables(0).Rows(0)("IDAVISO")
                CmbOrg.SelectedValue = ds.Tables(0).Rows(0)("ID_ORG_REGULADOR")
                CmbInst.SelectedValue = ds.Tables(0).Rows(0)("CLAVE_INSTITUCION")
                If Not IsDBNull(ds.Tables(0).Rows(0)("FECHA_FIRMA")) Then DtpFechaConvenio.Value = ds.Tables(0).Rows(0)("FECHA_FIRMA")
                ' The stored code is prefixed with "0" to match the combo's values, so a code of 2
                ' selects "02".
                CmbVigencia.SelectedValue = "0" & ds.Tables(0).Rows(0)("TIPO_VIGENCIA")
                ' The validity start and end dates are loaded only for type "02". For other types,
                ' DtpFechaIni and DtpFechaFin keep whatever they held before.
                If CmbVigencia.SelectedValue = "02" Then
                    If Not IsDBNull(ds.Tables(0).Rows(0)("INICIO_VIGENCIA")) Then DtpFechaIni.Value = ds.Tables(0).Rows(0)("INICIO_VIGENCIA")
                    If Not IsDBNull(ds.Tables(0).Rows(0)("FIN_VIGENCIA")) Then DtpFechaFin.Value = ds.Tables(0).Rows(0)("FIN_VIGENCIA")
                End If
                TxtObjeto.Text = IIf(IsDBNull(ds.Tables(0).Rows(0)("OBJETO_CONVENIO")), "", ds.Tables(0).Rows(0)("OBJETO_CONVENIO"))
                TxtNombreEFE.Text = IIf(IsDBNull(ds.Tables(0).Rows(0)("NOM_ENT_FIN_EXT")), "", ds.Tables(0).Rows(0)("NOM_ENT_FIN_EXT"))

                ' A null UNIFICADO is mapped to -1 so that it matches neither case. A value of 1
                ' selects the unified address and 0 the separate address. Any other value clears
                ' both radio buttons and hides both address groups.
                If IIf(IsDBNull(ds.Tables(0).Rows(0)("UNIFICADO")), -1, ds.Tables(0).Rows(0)("UNIFICADO")) = 1 Then
                    RDBUnificado.Checked = True
                ElseIf IIf(IsDBNull(ds.Tables(0).Rows(0)("UNIFICADO")), -1, ds.Tables(0).Rows(0)("UNIFICADO")) = 0 Then
                    RDBSeparado.Checked = True
                Else
                    RDBUnificado.Checked = False
                    RDBSeparado.Checked = False
                    GRPDomicilioUnificado.Visible = False
                    GRPDomicilioSeparado.Visible = False
                End If

                ' Both address sets are filled whatever UNIFICADO says. CLAVE_PAIS feeds both
                ' country combos, CmbPaisU and CmbPaisS, and nulls become empty text.
                TxtDomicilioU.Text = IIf(IsDBNull(ds.Tables(0).Rows(0)("DOMICILIO_UNIFICADO")), "", ds.Tables(0).Rows(0)("DOMICILIO_UNIFICADO"))
                TxtCPU.Text = IIf(IsDBNull(ds.Tables(0).Rows(0)("CODIGO_POSTALU")), "", ds.Tables(0).Rows(0)("CODIGO_POSTALU"))
                CmbPaisU.SelectedValue = IIf(IsDBNull(ds.Tables(0).Rows(0)("CLAVE_PAIS")), "", ds.Tables(0).Rows(0)("CLAVE_PAIS"))
                TxtCiudadU.Text = IIf(IsDBNull(ds.Tables(0).Rows(0)("CIUDAD_POBLACIONU")), "", ds.Tables(0).Rows(0)("CIUDAD_POBLACIONU"))
                TxtColoniaU.Text = IIf(IsDBNull(ds.Tables(0).Rows(0)("COLONIAU")), "", ds.Tables(0).Rows(0)("COLONIAU"))
                TxtCalleS.Text = IIf(IsDBNull(ds.Tables(0).Rows(0)("CALLES")), "", ds.Tables(0).Rows(0)("CALLES"))
                TxtNumExtS.Text = IIf(IsDBNull(ds.Tables(0).Rows(0)("NUM_EXTS")), "", ds.Tables(0).Rows(0)("NUM_EXTS"))
                TxtNumIntS.Text = IIf(IsDBNull(ds.Tables(0).Rows(0)("NUM_INTS")), "", ds.Tables(0).Rows(0)("NUM_INTS"))
                TxtCPS.Text = IIf(IsDBNull(ds.Tables(0).Rows(0)("CODIGO_POSTALS")), "", ds.Tables(0).Rows(0)("CODIGO_POSTALS"))
                CmbPaisS.SelectedValue = IIf(IsDBNull(ds.Tables(0).Rows(0)("CLAVE_PAIS")), "", ds.Tables(0).Rows(0)("CLAVE_PAIS"))
                TxtEstadoS.Text = IIf(IsDBNull(ds.Tables(0).Rows(0)("ESTADO_PROVINCIAS")), "", ds.Tables(0).Rows(0)("ESTADO_PROVINCIAS"))
                TxtCiudadS.Text = IIf(IsDBNull(ds.Tables(0).Rows(0)("CIUDAD_POBLACIONS")), "", ds.Tables(0).Rows(0)("CIUDAD_POBLACIONS"))
                TxtColoniaS.Text = IIf(IsDBNull(ds.Tables(0).Rows(0)("COLONIAS")), "", ds.Tables(0).Rows(0)("COLONIAS"))

                ' An aviso with ESTATUS "E" is shown read-only, with its inputs and all four
                ' action buttons disabled. The Else branch re-enables everything, because the
                ' previously shown aviso may have left them disabled.
                If IIf(IsDBNull(ds.Tables(0).Rows(0)("ESTATUS")), "", ds.Tables(0).Rows(0)("ESTATUS")) = "E" Then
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


                ' TIPO '1' people fill the five columns of DgvPersonas: name, both surnames, RFC
                ' and CURP. CARGO is selected but not shown here.
                sSQL = "SELECT IDAVISO,NOMBRE,AP_PAT,AP_MAT,RFC,CURP,CARGO,TIPO FROM IEF_PERSONASAUT WHERE IDAVISO = '" & Convert.ToString(DgvAvisos.CurrentRow.Cells("IDAVISO").Value).Replace("'", "''") & "' AND TIPO = '1'"
                dsp = c.fdtDataSet(sSQL)
                If dsp.Tables(0).Rows.Count > 0 Then
                    For Each r In dsp.Tables(0).Rows
                        ' Using Rows.Count as the insert index places each row after the existing
                        ' ones, so the rows keep the order the query returned them in.
                        index = DgvPersonas.Rows.Count
                        row = New DataGridViewRow()
                        row.CreateCells(DgvPersonas)
                        row.Cells(0).Value = r("NOMBRE")
                        row.Cells(1).Value = r("AP_PAT")
                        row.Cells(2).Value = r("AP_MAT")
                        row.Cells(3).Value = r("RFC")
                        row.Cells(4).Value = r("CURP")
                        DgvPersonas.Rows.Insert(index, row)
                    Next
                End If

                ' TIPO '2' people go to dgvPersonasE, whose fourth column holds CARGO instead of
                ' RFC and CURP.
                sSQL = "SELECT IDAVISO,NOMBRE,AP_PAT,AP_MAT,RFC,CURP,CARGO,TIPO FROM IEF_PERSONASAUT WHERE IDAVISO = '" & Convert.ToString(DgvAvisos.CurrentRow.Cells("IDAVISO").Value).Replace("'", "''") & "' AND TIPO = '2'"

                dse = c.fdtDataSet(sSQL)
                If dse.Tables(0).Rows.Count > 0 Then
                    For Each rr In dse.Tables(0).Rows
                        rowe = New DataGridViewRow()
                        index = dgvPersonasE.Rows.Count
                        rowe.CreateCells(dgvPersonasE)
                        rowe.Cells(0).Value = rr("NOMBRE")
                        rowe.Cells(1).Value = rr("AP_PAT")
                        rowe.Cells(2).Value = rr("AP_MAT")
                        rowe.Cells(3).Value = rr("CARGO")
                        dgvPersonasE.Rows.Insert(index, rowe)
                    Next
                End If

            End If ' no mandar excepcion cvuando no haya registros en el grid


            ' Setting SelectedValue in code does not raise SelectionChangeCommitted. The date
            ' group's visibility therefore has to be set here as well, after loading.
            If CmbVigencia.SelectedValue = "02" Then
                GbFechas.Visible = True
            Else
                GbFechas.Visible = False
            End If

            ' Outside history mode, BtnEnviado stays disabled even for an aviso whose status
            ' enabled it above.
            If ChkHistoria.Checked = False Then
                BtnEnviado.Enabled = False
            End If
        Catch ex As Exception
            MessageBox.Show("Error de conexión" + ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    Private Sub DgvAvisos_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvAvisos.DoubleClick

    End Sub

    ''' <summary>
    ''' Checked loads the list with "C" and shows the ENVIADO column; unchecked loads it with "A"
    ''' and hides the column. In both cases, BtnEnviado is enabled only in the checked state at this
    ''' step.
    ''' </summary>
    Private Sub ChkHistoria_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkHistoria.CheckedChanged

        If ChkHistoria.Checked = True Then
            BtnEnviado.Enabled = True
            CargaGridA("C")
            DgvAvisos.Columns("ENVIADO").Visible = True
        Else
            BtnEnviado.Enabled = False
            CargaGridA("A")
            DgvAvisos.Columns("ENVIADO").Visible = False
        End If
        Limpiar()

        If DgvAvisos.Rows.Count > 0 Then
            BtnEliminar.Enabled = True
        Else
            BtnEliminar.Enabled = False
        End If

        ' Whatever the row count, this block leaves BtnEliminar, BtnGenerar, BtnEnviado and
        ' BtnGuardar all disabled. When rows exist, the first cell is also selected.
        If DgvAvisos.Rows.Count > 0 Then
            DgvAvisos.Rows(0).Cells(0).Selected = True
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
        ' DgvAvisos_Click is called with Nothing for both sender and e, so that handler must not
        ' rely on either argument.
        DgvAvisos_Click(Nothing, Nothing)
    End Sub


    Private Sub CmbVigencia_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbVigencia.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' This event fires only when the user changes the combo, not when code sets its value. It
    ''' shows the date group only for validity type "02".
    ''' </summary>
    Private Sub CmbVigencia_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbVigencia.SelectionChangeCommitted
        If CmbVigencia.SelectedValue = "02" Then
            GbFechas.Visible = True

        Else
            GbFechas.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' Prepares the form for entering a new aviso. The list is reloaded with CargaGridAN("A") and
    ''' any selection in DgvAvisos is dropped.
    ''' </summary>
    Private Sub BtnNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNuevo.Click

        CargaGridAN("A")

        If DgvAvisos.Rows.Count > 0 Then
            DgvAvisos.CurrentRow.Selected = False
        End If

        ' If the box was checked, this raises ChkHistoria_CheckedChanged, which disables
        ' BtnGuardar. Enabling BtnGuardar must therefore come after this line.
        ChkHistoria.Checked = False
        BtnGuardar.Enabled = True
        Limpiar()
        DgvAvisos.ClearSelection()
        TxtObjeto.Focus()
    End Sub

    ''' <summary>
    ''' Validates the typed person and appends it to DgvPersonas as untrimmed text, then empties the
    ''' inputs. Each failed check shows a message and returns without adding anything.
    ''' </summary>
    Private Sub CmdAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAgregar.Click
        Dim index As Integer
        Dim row As New DataGridViewRow
        Try
            If TxtNombre.Text.Trim.Length = 0 Then MsgBox("Debe Capturar un Nombre", 0, "Mensaje") : Exit Sub
            If TxtApPat.Text.Trim.Length = 0 Then MsgBox("Debe Capturar un Apellido Paterno o Cuatro Equis (XXXX)", 0, "Mensaje") : Exit Sub
            If TxtApMat.Text.Trim.Length = 0 Then MsgBox("Debe Capturar un Apellido Materno o Cuatro Equis (XXXX)", 0, "Mensaje") : Exit Sub
            ' A surname may be given as "XXXX", but only one of the two at a time.
            If TxtApPat.Text.Trim = "XXXX" And TxtApMat.Text.Trim = "XXXX" Then MsgBox("Apellido Paterno o Materno solo uno puede contener XXXX", 0, "Mensaje") : Exit Sub
            ' Only an empty RFC is rejected here. Shorter non-empty values, e.g. 12 characters,
            ' pass this check.
            If TxtRFC.Text.Trim.Length = 0 Or TxtRFC.Text.Trim.Length < 13 Then
                If TxtRFC.Text.Trim.Length = 0 Then MsgBox("Debe Capturar el RFC", 0, "Mensaje") : Exit Sub
            End If
            ' A CURP may be left empty or be 18 or more characters. Lengths from 2 to 17 are
            ' rejected, while a single character passes this check.
            If TxtCurp.Text.Trim.Length > 1 And TxtCurp.Text.Trim.Length < 18 Then MsgBox("Debe Completar la CURP", 0, "Mensaje") : Exit Sub
            ' When both values have at least 10 characters, characters 5 to 10 of each must be
            ' equal; the message calls them the date. For example, RFC AAAA123456XYZ and CURP
            ' BBBB123456… both give 123456 and pass.
            If TxtCurp.Text.Trim.Length >= 10 And TxtRFC.Text.Trim.Length >= 10 Then
                If TxtCurp.Text.Trim.Substring(4, 6) <> TxtRFC.Text.Trim.Substring(4, 6) Then
                    MsgBox("La fecha de RFC y CURP son distintas", 0, "Mensaje") : Exit Sub
                End If
            End If

            index = DgvPersonas.Rows.Count
            row.CreateCells(DgvPersonas)

            row.Cells(0).Value = TxtNombre.Text
            row.Cells(1).Value = TxtApPat.Text
            row.Cells(2).Value = TxtApMat.Text
            row.Cells(3).Value = TxtRFC.Text
            row.Cells(4).Value = TxtCurp.Text

            DgvPersonas.Rows.Insert(index, row)
            TxtNombre.Text = ""
            TxtApPat.Text = ""
            TxtApMat.Text = ""
            TxtRFC.Text = ""
            TxtCurp.Text = ""
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Same flow as CmdAgregar_Click for dgvPersonasE, with the same surname rules. There is no RFC
    ''' or CURP here, and a Cargo is required instead.
    ''' </summary>
    Private Sub CmdAgregarE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAgregarE.Click
        Dim index As Integer
        Dim row As New DataGridViewRow
        Try
            If TxtNombreE.Text.Trim.Length = 0 Then MsgBox("Debe Capturar un Nombre", 0, "Mensaje") : Exit Sub
            If TxtApPatE.Text.Trim.Length = 0 Then MsgBox("Debe Capturar un Apellido Paterno o Cuatro Equis (XXXX)", 0, "Mensaje") : Exit Sub
            If TxtApMatE.Text.Trim.Length = 0 Then MsgBox("Debe Capturar un Apellido Materno o Cuatro Equis (XXXX)", 0, "Mensaje") : Exit Sub
            If TxtApPatE.Text.Trim = "XXXX" And TxtApMatE.Text.Trim = "XXXX" Then MsgBox("Apellido Paterno o Materno solo uno puede contener XXXX", 0, "Mensaje") : Exit Sub

            If TxtCargo.Text.Trim.Length = 0 Then MsgBox("Debe Capturar un Cargo", 0, "Mensaje") : Exit Sub

            index = dgvPersonasE.Rows.Count

            row.CreateCells(dgvPersonasE)

            row.Cells(0).Value = TxtNombreE.Text
            row.Cells(1).Value = TxtApPatE.Text
            row.Cells(2).Value = TxtApMatE.Text
            row.Cells(3).Value = TxtCargo.Text

            dgvPersonasE.Rows.Insert(index, row)
            TxtNombreE.Text = ""
            TxtApPatE.Text = ""
            TxtApMatE.Text = ""
            TxtCargo.Text = ""
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Removes the current row of DgvPersonas. This changes only the grid; nothing here writes to
    ''' the database.
    ''' </summary>
    Private Sub CmdQuitar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdQuitar.Click
        If DgvPersonas.Rows.Count > 0 Then
            DgvPersonas.Rows.Remove(DgvPersonas.CurrentRow)
        End If
    End Sub

    Private Sub CmdQuitarE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdQuitarE.Click
        If dgvPersonasE.Rows.Count > 0 Then
            dgvPersonasE.Rows.Remove(dgvPersonasE.CurrentRow)
        End If
    End Sub

    ''' <summary>
    ''' Writes the selected aviso to an XML file chosen by the user. VALIDACIONES must return True
    ''' first. Afterwards ActualizaTipo runs and the list is reloaded in the mode ChkHistoria shows.
    ''' </summary>
    Private Sub BtnGenerar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGenerar.Click

        Dim SaveFileDialog1 As New SaveFileDialog
        Dim result As String = Nothing
        If IsNothing(DgvAvisos.CurrentRow) Then
            MsgBox("Es necesario seleccionar un aviso de la lista para poderlo generar", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim strD As String = Now.Day
        Dim strM As String = Now.Month
        Dim strYYYY As String = Now.Year
        ' The day and month are padded to two digits, so day 5 of month 3 gives "05" and "03". The
        ' default name is then "0503" followed by the year and "_ACID.xml".
        strD = strD.PadLeft(2, "0")
        strM = strM.PadLeft(2, "0")


        If VALIDACIONES() Then
            SaveFileDialog1.Filter = "Archivos XML | *.XML"
            SaveFileDialog1.FileName = strD + strM + strYYYY + "_ACID.xml"
            SaveFileDialog1.Title = "Guardar Archivo"
            ' The DialogResult is kept as text, so OK is stored as "1". VB converts that text back
            ' to a number for the comparison with 1 on the next line, so only OK continues.
            result = SaveFileDialog1.ShowDialog()
            If result = 1 Then
                AddData(SaveFileDialog1.FileName)
                ActualizaTipo()
                MsgBox("Archivo de Aviso Generado", 0, "Mensaje")
                If ChkHistoria.Checked = True Then
                    BtnEnviado.Enabled = True
                    CargaGridA("C")
                Else
                    BtnEnviado.Enabled = False
                    CargaGridA("A")
                End If
            End If
        End If

    End Sub


End Class
