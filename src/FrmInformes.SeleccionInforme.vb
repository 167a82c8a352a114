' When a row of the informes grid is clicked, this loads that report's record from IEF_INFORMES
' into the form's fields. It then appends the report's authorized charges (TIPO 1) and
' financial-entity charges (TIPO 2) from IEF_CARGOSAUT to two grids. Limpiar runs before any value
' is loaded. The report's ESTATUS decides whether the editing controls and action buttons are
' enabled, and after that the history checkbox can still turn off the sent button. Any exception
' along the way is caught and shown in a warning box, so the click never propagates an error.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Net.Mail
Imports System.ComponentModel 'libreria que permite utilizar el BackgroundWorker
Partial Public Class FrmInformes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Does nothing when the grid has no rows. Otherwise it reads the selected row's IDINFORME
    ''' three times, once for each query.
    ''' </summary>
    Private Sub DgvInformes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvInformes.Click
        Dim ClComplejo As New clsComplejo
        Dim CatObjeto As New ClassCatalogos
        Dim Query As String
        Dim Fila As DataRow
        Dim MyArrayList As New ArrayList
        Dim Datos As New DataSet
        Dim CrgA As New DataSet
        Dim CrgE As New DataSet
        Dim index As Integer
        Dim dr As New DataGridViewRow
        Dim drCE As New DataGridViewRow
        Try
            If DgvInformes.Rows.Count > 0 Then
                Limpiar()
                ' Single quotes in the id are doubled so the id sits inside one SQL string
                ' literal. For example, A'1 is embedded as 'A''1'.
                Query = "SELECT IDINFORME,ID_ORG_REGULADOR,CLAVE_INSTITUCION,FECHA_FIRMA,TIPO_VIGENCIA,INICIO_VIGENCIA,FIN_VIGENCIA,OBJETO_CONVENIO,CLAVE_PAIS,UNIFICADO,DOMICILIO_UNIFICADO,CIUDAD_POBLACIONU,COLONIAU,CODIGO_POSTALU,ESTADO_PROVINCIAS,CODIGO_POSTALS,CIUDAD_POBLACIONS,COLONIAS,CALLES,NUM_EXTS,NUM_INTS,NOM_ENT_FIN_EXT,ESTATUS" & _
                        " FROM IEF_INFORMES WHERE IDINFORME = '" & Replace(Convert.ToString(DgvInformes.CurrentRow.Cells("IDINFORME").Value), "'", "''") & "'"
                ' Only the first table and its first row are read. If no record matches, Rows(0)
                ' throws and the Catch below shows the message.
                Datos = ClComplejo.fdtDataSet(Query)

                ' The loaded id is kept in the form-level VIDInf for the form's other members.
                VIDInf = Datos.Tables(0).Rows(0).Item("IDINFORME")
                CmbOrg.SelectedValue = Datos.Tables(0).Rows(0).Item("ID_ORG_REGULADOR")
                CmbInst.SelectedValue = Datos.Tables(0).Rows(0).Item("CLAVE_INSTITUCION")
                ' A null signing date leaves the picker at whatever value it already holds.
                If Not IsDBNull(Datos.Tables(0).Rows(0).Item("FECHA_FIRMA")) Then DtpFechaConvenio.Value = Datos.Tables(0).Rows(0).Item("FECHA_FIRMA")
                ' The leading zero makes the code match the combo's two-character values. For
                ' example, TIPO_VIGENCIA 2 becomes "02", but 10 would become "010".
                CmbVigencia.SelectedValue = "0" & Datos.Tables(0).Rows(0).Item("TIPO_VIGENCIA")
                ' Start and end dates are loaded only for vigencia "02", the same case that shows
                ' GbFechas further down.
                If CmbVigencia.SelectedValue = "02" Then
                    If Not IsDBNull(Datos.Tables(0).Rows(0).Item("INICIO_VIGENCIA")) Then DtpFechaIni.Value = Datos.Tables(0).Rows(0).Item("INICIO_VIGENCIA")
                    If Not IsDBNull(Datos.Tables(0).Rows(0).Item("FIN_VIGENCIA")) Then DtpFechaFin.Value = Datos.Tables(0).Rows(0).Item("FIN_VIGENCIA")
                End If
                ' IIf evaluates both branches, which works here because reading a DBNull item does
                ' not throw. Null text becomes "".
                TxtObjeto.Text = IIf(IsDBNull(Datos.Tables(0).Rows(0).Item("OBJETO_CONVENIO")) = True, "", Datos.Tables(0).Rows(0).Item("OBJETO_CONVENIO"))
                TxtNombreEFE.Text = IIf(IsDBNull(Datos.Tables(0).Rows(0).Item("NOM_ENT_FIN_EXT")) = True, "", Datos.Tables(0).Rows(0).Item("NOM_ENT_FIN_EXT"))
                ' 1 selects the unified address and 0 the separate one. A null becomes -1, so
                ' neither is checked and both address groups are hidden.
                If IIf(IsDBNull(Datos.Tables(0).Rows(0).Item("UNIFICADO")) = True, -1, Datos.Tables(0).Rows(0).Item("UNIFICADO")) = 1 Then
                    RDBUnificado.Checked = True
                ElseIf IIf(IsDBNull(Datos.Tables(0).Rows(0).Item("UNIFICADO")) = True, -1, Datos.Tables(0).Rows(0).Item("UNIFICADO")) = 0 Then
                    RDBSeparado.Checked = True
                Else
                    RDBUnificado.Checked = False
                    RDBSeparado.Checked = False
                    GRPDomicilioUnificado.Visible = False
                    GRPDomicilioSeparado.Visible = False
                End If
                TxtDomicilioU.Text = IIf(IsDBNull(Datos.Tables(0).Rows(0).Item("DOMICILIO_UNIFICADO")) = True, "", Datos.Tables(0).Rows(0).Item("DOMICILIO_UNIFICADO"))
                TxtCPU.Text = IIf(IsDBNull(Datos.Tables(0).Rows(0).Item("CODIGO_POSTALU")) = True, "", Datos.Tables(0).Rows(0).Item("CODIGO_POSTALU"))
                ' The single CLAVE_PAIS column feeds both the unified and the separate country
                ' combo, so the two always start with the same country.
                CmbPaisU.SelectedValue = IIf(IsDBNull(Datos.Tables(0).Rows(0).Item("CLAVE_PAIS")) = True, "", Datos.Tables(0).Rows(0).Item("CLAVE_PAIS"))

                TxtCiudadU.Text = IIf(IsDBNull(Datos.Tables(0).Rows(0).Item("CIUDAD_POBLACIONU")) = True, "", Datos.Tables(0).Rows(0).Item("CIUDAD_POBLACIONU"))
                TxtColoniaU.Text = IIf(IsDBNull(Datos.Tables(0).Rows(0).Item("COLONIAU")) = True, "", Datos.Tables(0).Rows(0).Item("COLONIAU"))


                TxtCalleS.Text = IIf(IsDBNull(Datos.Tables(0).Rows(0).Item("CALLES")) = True, "", Datos.Tables(0).Rows(0).Item("CALLES"))
                TxtNumExtS.Text = IIf(IsDBNull(Datos.Tables(0).Rows(0).Item("NUM_EXTS")) = True, "", Datos.Tables(0).Rows(0).Item("NUM_EXTS"))
                TxtNumIntS.Text = IIf(IsDBNull(Datos.Tables(0).Rows(0).Item("NUM_INTS")) = True, "", Datos.Tables(0).Rows(0).Item("NUM_INTS"))
                TxtCPS.Text = IIf(IsDBNull(Datos.Tables(0).Rows(0).Item("CODIGO_POSTALS")) = True, "", Datos.Tables(0).Rows(0).Item("CODIGO_POSTALS"))
                CmbPaisS.SelectedValue = IIf(IsDBNull(Datos.Tables(0).Rows(0).Item("CLAVE_PAIS")) = True, "", Datos.Tables(0).Rows(0).Item("CLAVE_PAIS"))
                TxtEstadoS.Text = IIf(IsDBNull(Datos.Tables(0).Rows(0).Item("ESTADO_PROVINCIAS")) = True, "", Datos.Tables(0).Rows(0).Item("ESTADO_PROVINCIAS"))
                TxtCiudadS.Text = IIf(IsDBNull(Datos.Tables(0).Rows(0).Item("CIUDAD_POBLACIONS")) = True, "", Datos.Tables(0).Rows(0).Item("CIUDAD_POBLACIONS"))
                TxtColoniaS.Text = IIf(IsDBNull(Datos.Tables(0).Rows(0).Item("COLONIAS")) = True, "", Datos.Tables(0).Rows(0).Item("COLONIAS"))
                ' Only the status "E" locks the form. Any other value, including null (mapped to
                ' ""), unlocks every control that the E branch locks.
                If IIf(IsDBNull(Datos.Tables(0).Rows(0).Item("ESTATUS")) = True, "", Datos.Tables(0).Rows(0).Item("ESTATUS")) = "E" Then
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
                '********************PROCEDIMIENTO PARA OBTENER CARGOS AUTORIZADOS************************
                Query = "SELECT IDINFORME,CARGO,TIPO FROM IEF_CARGOSAUT WHERE IDINFORME = '" & Replace(Convert.ToString(DgvInformes.CurrentRow.Cells("IDINFORME").Value), "'", "''") & "' AND TIPO = '1'"
                ' The query fetches the authorized charges, which are rows with TIPO '1'. These
                ' grids are not cleared here, so rows are added after whatever they already
                ' contain.
                CrgA = ClComplejo.fdtDataSet(Query)
                If CrgA.Tables(0).Rows.Count > 0 Then
                    For Each Fila In CrgA.Tables(0).Rows
                        ' Inserting at index Rows.Count places each charge at the end, so the grid
                        ' keeps the order in which the query returns the rows.
                        index = DgvCargos.Rows.Count
                        dr = New DataGridViewRow
                        ' CreateCells gives the new row the grid's column layout. Cell 0 then
                        ' receives the charge name.
                        dr.CreateCells(DgvCargos)
                        dr.Cells(0).Value = Fila.Item("CARGO")
                        DgvCargos.Rows.Insert(index, dr)
                    Next
                End If
                'PROCEDIMIENTO PARA OBTENER CARGOS ENTIDAD FINANCIERA
                Query = "SELECT IDINFORME,CARGO,TIPO FROM IEF_CARGOSAUT WHERE IDINFORME = '" & Replace(Convert.ToString(DgvInformes.CurrentRow.Cells("IDINFORME").Value), "'", "''") & "' AND TIPO = '2'"
                ' The same pattern runs for the financial-entity charges, which are rows with TIPO
                ' '2', filling dgvCargosE.
                CrgE = ClComplejo.fdtDataSet(Query)
                If CrgE.Tables(0).Rows.Count > 0 Then
                    For Each Fila In CrgE.Tables(0).Rows
                        drCE = New DataGridViewRow
                        index = dgvCargosE.Rows.Count
                        drCE.CreateCells(dgvCargosE)
                        drCE.Cells(0).Value = Fila.Item("CARGO")
                        dgvCargosE.Rows.Insert(index, drCE)
                    Next
                End If
                ' Visibility is set after the status block, so the date group shows for "02"
                ' whether or not the form is locked.
                If CmbVigencia.SelectedValue = "02" Then
                    GbFechas.Visible = True
                Else
                    GbFechas.Visible = False
                End If
                ' This runs after the status branch, so an unchecked ChkHistoria disables
                ' BtnEnviado even for a report whose status just enabled it.
                If ChkHistoria.Checked = False Then
                    BtnEnviado.Enabled = False
                End If

            End If
        Catch ex As Exception
            ' The exception text is appended directly after "Error de conexión" with no separator.
            ' The same box appears for any failure, not only connection errors.
            MessageBox.Show("Error de conexión" & ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub


End Class
