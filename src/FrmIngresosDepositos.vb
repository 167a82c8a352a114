' Runs a stored procedure over a year-and-month range, shows the result in a grid and writes an
' audit entry describing the range. Export does not read the grid: it re-runs the query saved in
' the shared clsVaribles.strSQL by the last Execute click that got that far, then hands a copy of
' the result to aExcel.
Imports CLIENTE.clsComun
Public Class FrmIngresosDepositos
    Private Sub FrmIngresosDepositos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub BTEjecutar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTEjecutar.Click
        Dim cmp As New clsComplejo
        Dim strSQL As String
        Try
            ' Only the year and month of each picker are sent, as four comma-separated numbers:
            ' start year, start month, end year, end month.
            strSQL = "spSReporteIngreDepo " & DTPInicial.Value.Year.ToString & ", " & DTPInicial.Value.Month.ToString & ", " & DTPFinal.Value.Year.ToString & ", " & _
                                           DTPFinal.Value.Month.ToString
            cmp.fdtDataSetTabla(strSQL)
            GRDMasterRep.SetDataBinding(cmp.ds, "Tabla")
            ' Columns 2 and 3 get thousands separators and two decimals, so the result must have
            ' at least four columns.
            Me.GRDMasterRep.Columns(2).NumberFormat = "###,###,##0.00"
            Me.GRDMasterRep.Columns(3).NumberFormat = "###,###,##0.00"

            ' Saved only after binding succeeds, so a failed query leaves the previous one for
            ' export.
            clsVaribles.strSQL = strSQL

            Me.GRDMasterRep.Visible = True
            Dim _ClaseAudit As New ClassMyUtils
            Dim strSQL1 As String
            strSQL1 = "Reporte de Ingresos/Depositos , mes y año inicial: " & DTPInicial.Value.ToString("MMMM/yyyy") & ",  mes y año final: " & _
                                                DTPFinal.Value.ToString("MMMM/yyyy")


            _ClaseAudit.RT_Auditoria(clsVaribles.varUsuario, 118, 1, strSQL1)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BTExportar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BTExportar.Click
        Dim cmp As New clsComplejo
        Try
            ' Re-running the saved query means the export shows current data, not the grid's
            ' snapshot.
            cmp.fdtDataSetTabla(clsVaribles.strSQL)
            ' No tables means nothing was queried yet; a table with no rows means the query
            ' returned nothing.
            If cmp.ds.Tables.Count = 0 Then
                MessageBox.Show("Realiza una consulta ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                If cmp.ds.Tables(0).Rows.Count = 0 Then
                    MessageBox.Show("No hay datos para exportar ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    Dim result As DialogResult
                    result = MessageBox.Show("Este proceso puede tardar varios minutos, ¿Deseas continuar? ", "ZENLERIO", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If result = DialogResult.Yes Then

                        Dim ds As DataSet
                        ds = cmp.ds.Copy
                        Dim Excel As New aExcel
                        Excel.Titulo = Me.Text
                        Excel.ExportDataset(ds)
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BTSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTSalir.Click
        Close()
    End Sub
End Class
