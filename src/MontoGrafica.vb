''' <summary>
''' Charts amounts for one account over a date range by running the stored procedure spMontoGrafica
''' and binding the chart to the reader it returns. The account, start and end dates and report type
''' are read from shared members of clsComplejo, so they must be set before this form loads. On
''' load, confChart sets currency labels on Axis(0), the axis titles and a title naming the account.
''' Then cargaGrafica builds the call text: both dates are converted by ObtenFecha to YYYYMMDD text,
''' quotes in the trimmed account are doubled, and the report type is appended as a bare number. The
''' result takes the form spMontoGrafica 'start', 'end', 'account', type. Each step reports its own
''' errors in a message box.
''' </summary>
Public Class MontoGrafica
    Dim clCmp As New clsComplejo

    Private Sub MontoGrafica_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call confChart()

        Call cargaGrafica()
    End Sub

    Private Sub confChart()
        Try
            With Me.Chart1
                .ToolBar = True
                .SerLegBox = True

                .AllowDrag = False
                .AllowEdit = False

                .ContextMenus = False
                .ShowTips = True

                .Scrollable = True
                .DataEditor = True
                .AutoScroll = True
            End With

            Chart1.Axis(0).LabelsFormat.Format = SoftwareFX.ChartFX.AxisFormat.Currency
            Chart1.AxisY.Title.Text = "Monto"
            Chart1.AxisX.Title.Text = "Fecha (dd/mm/yyyy)"
            Chart1.Titles(0).Text = "Cuenta - " & clsComplejo._NoCuenta
            Chart1.Grid = SoftwareFX.ChartFX.ChartGrid.Both

        Catch ex As Exception
            MessageBox.Show("Error en MontoGrafica; confChart: " & ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cargaGrafica()
        Try
            Dim fechaI As String, fechaF As String, cta As String, tipoMonto As Integer
            Dim objMonto As New clsComplejo
            tipoMonto = clsComplejo.TipoReporte
            cta = clsComplejo._NoCuenta
            fechaI = clsComplejo._FechaIni
            fechaF = clsComplejo._FechaFin

            Dim consulta As String = ""
            consulta = "spMontoGrafica "
            consulta = consulta & "'" & objMonto.ObtenFecha(CDate(fechaI), "YYYYMMDD") & "', "
            consulta = consulta & "'" & objMonto.ObtenFecha(CDate(fechaF), "YYYYMMDD") & "', "
            consulta = consulta & "'" & cta.Trim.Replace("'", "''") & "', "
            consulta = consulta & tipoMonto


            clCmp.fdDataReader(consulta)

            Chart1.DataSourceSettings.DataSource = clCmp.dr
            Chart1.DataEditor = True

        Catch ex As Exception
            MessageBox.Show("Error en MontoGrafica; cargaGrafica: " & ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Chart1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart1.Load

    End Sub
End Class
