' Runs the monthly transactional-profile alarm report and exports it to Excel. BTEjecutar_Click
' first checks that the chosen month has exchange-rate rows. It then calls the stored procedure,
' binds the result to the grid, writes an audit entry and saves the query text in
' clsVaribles.strSQL. BTExportar_Click reruns that saved text, so an export reflects the last
' executed report and must come after it.
Imports CLIENTE.clsVaribles
Public Class FRAlarmasKYC

    ''' <summary>
    ''' Fills the alarm-type combo and leaves nothing selected, so an untouched combo makes the
    ''' report pass NULL as the alarm filter.
    ''' </summary>
    Private Sub FRAlarmasKYC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Try
            CMBTipoReporte.Items.Clear()
            CMBTipoReporte.Items.Add("REBASO EL MONTO DECLARADO")
            CMBTipoReporte.Items.Add("REBASO EL NUMERO DE OPERACIONES DECLARADO")
            CMBTipoReporte.SelectedIndex = -1
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub


    ''' <summary>
    ''' DateSerial treats day 0 as the day before the first of the month. For intMonth = 4 it builds
    ''' day 0 of month 5, which is day 30 of month 4. Month 13 rolls into the next year.
    ''' </summary>
    Public Function GetLastDayOfMonth(ByVal intMonth, ByVal intYear) As Date
        GetLastDayOfMonth = DateSerial(intYear, intMonth + 1, 0)
    End Function


    Private Sub BTEjecutar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTEjecutar.Click
        Dim oData As New CLIENTE.clsComplejo
        Dim fdtFechaCadena As String

        Try
            Dim fecha As Date
            Dim tcMAX As Boolean = False

            fecha = Me.DTPPerfilT.Value
            fdtFechaCadena = oData.ObtenFecha(fecha, "dd/mm/yyyy")

            '*********** Cargar Tipo de Cambio ************************
            Dim strSQL As String
            Dim RegCatalogo As DataRow
            Dim varNoDia As Integer
            Dim varTipoCambio As Double

            '******************* Elejimos el dia para sacar el tipo de cambio ******************
            Dim oDataTCC As New CLIENTE.clsComplejo
            Dim oDataTC As New CLIENTE.clsComplejo

            ' MAX over no matching rows still returns one row holding NULL, so Rows(0) exists and
            ' the IsDBNull test below is what detects an empty month.
            strSQL = "select day(max(FechaCambio)) as noDIA from Cat_TipoDeCambio " & _
            "where year(FechaCambio) = " & "YEAR(convert(datetime,'" & fdtFechaCadena & "',103))" & _
            " and month(FechaCambio) = " & "month(convert(datetime,'" & fdtFechaCadena & "',103)) and IdMoneda = 2 "

            oDataTCC.fdtDataSet(strSQL)
            If IsDBNull(oDataTCC.ds.Tables(0).Rows(0).Item("noDIA")) Then
                MessageBox.Show("No existe ningun tipo de cambio, para el MES " & Mid(fdtFechaCadena, 4, 2) & " DE " & Mid(fdtFechaCadena, 7, 4) & ". Por favor definir los tipos de cambio del dolar en el mes que esta solicitando. ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Without any rate in the selected month, the report is not run at all.
                Exit Sub
            Else
                If oDataTCC.ds.Tables(0).Rows.Count <> 0 Then
                    RegCatalogo = oDataTCC.ds.Tables(0).Rows(0)
                    varNoDia = RegCatalogo.Item("noDIA")

                    ' Takes the rate from the latest dated day found above. If no row comes back,
                    ' the rate falls back to 0.
                    strSQL = "select DivisaBX from Cat_TipoDeCambio " & _
                            "where year(FechaCambio) = " & "YEAR(convert(datetime,'" & fdtFechaCadena & "',103))" & _
                            " and month(FechaCambio) = " & "month(convert(datetime,'" & fdtFechaCadena & "',103)) and day(FechaCambio) = " & varNoDia

                    oDataTC.fdtDataSet(strSQL)

                    If oDataTC.ds.Tables(0).Rows.Count <> 0 Then
                        RegCatalogo = oDataTC.ds.Tables(0).Rows(0)
                        varTipoCambio = RegCatalogo.Item("DivisaBX")
                    Else : varTipoCambio = 0
                    End If
                End If

            End If
            '-----------------------------------------------------------------------

            Dim strQuery As String
            ' Builds a call such as sp_ConsultarAlarmasPerfilT 'alarm text',yyyy,MM. An empty
            ' combo becomes NULL. Year and month come from the picker, not from the exchange-rate
            ' lookup.
            strQuery = "sp_ConsultarAlarmasPerfilT " & IIf(CMBTipoReporte.Text <> "", "'" & CMBTipoReporte.Text & "'", "NULL") & "," & Me.DTPPerfilT.Value.ToString("yyyy") & "," & Me.DTPPerfilT.Value.ToString("MM")
            oData.fdtDataSetTabla(strQuery)

            ' Saved so the export handler can rerun exactly this call.
            clsVaribles.strSQL = strQuery
            GRDMasterRep.SetDataBinding(oData.ds, "Tabla")
            ' Columns 5 and 6 are addressed by position, so they depend on the column order the
            ' procedure returns.
            GRDMasterRep.Columns(5).NumberFormat = "###,###,##0.00"
            GRDMasterRep.Columns(6).NumberFormat = "###,###,##0.00"
            GRDMasterRep.Visible = True

            '//////////////////////////////////////////////// BITACORA DE  AUDITORIA \\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\  
            Dim oAuditoria As New ClassMyUtils
            Dim comentario As String
            comentario = "Perfil transaccional, mes y Año: " & Me.DTPPerfilT.Value.ToString("MMMM/yyyy")
            If Not CMBTipoReporte.Text = "" Then
                comentario = comentario & ", Alarma:" & CMBTipoReporte.Text
            End If

            ' The audit comment records the month name and year, plus the alarm type only when one
            ' was chosen.
            oAuditoria.RT_Auditoria(varUsuario, 118, 1, comentario)
            '//////////////////////////////////////////////// BITACORA DE  AUDITORIA \\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub BTExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTExportar.Click
        Dim odata As New CLIENTE.clsComplejo

        Try

            ' strSQL is not a local here; through the clsVaribles import it holds the last query
            ' stored by BTEjecutar_Click.
            odata.fdtDataSetTabla(strSQL)
            ' No table in the result is taken to mean no report has been run yet.
            If odata.ds.Tables.Count = 0 Then
                MessageBox.Show("Realiza una consulta ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                If odata.ds.Tables(0).Rows.Count = 0 Then
                    MessageBox.Show("No hay datos para exportar ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    Dim dso As DialogResult
                    dso = MessageBox.Show("Este proceso puede tardar varios minutos, ¿Deseas continuar? ", "ZENLERIO", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If dso = Windows.Forms.DialogResult.Yes Then
                        ' The export works on a copy of the DataSet, and the sheet title comes
                        ' from the form caption.
                        Dim ds As DataSet = odata.ds.Copy
                        Dim xls As New aExcel
                        'Exporta el DataSet rellenado en el formulario al libro xls
                        xls.Titulo = Me.Text
                        xls.ExportDataset(ds)
                    End If
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
