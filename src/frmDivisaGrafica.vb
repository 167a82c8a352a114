' Draws a pie chart of currency values for one account over a date range, using clsComplejo's
' shared account, date and report-type values. On load, confChart sets toolbar, legend, tooltips,
' scrolling, axis titles and the pie gallery. cargaGrafica then runs spdivisaGrafica and binds its
' reader to the chart. Unlike the report type itself, the last argument is an id_parmedicion value
' looked up from productopatron. Error messages name the failing method, so a user report shows
' which step failed.
Imports System.Windows.Forms
Public Class FrmDivisaGrafica
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' cargaGrafica runs the reader on this instance, and the chart is bound to its dr field.
    ''' </summary>
    Dim clCmp As New clsComplejo()

    Private Sub FrmDivisaGrafica_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.confChart()
        Me.cargaGrafica()
    End Sub

    Private Sub confChart()
        Try
            With Chart1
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
            Chart1.AxisY.Title.Text = "Divisa"
            Chart1.AxisX.Title.Text = "Fecha (dd/mm/yyyy)"
            Chart1.Titles(0).Text = "Cuenta - " & clsComplejo._NoCuenta
            Chart1.Grid = SoftwareFX.ChartFX.ChartGrid.Both
            ' Pie gallery replaces the default chart type. The date axis title is still set above
            ' it.
            Chart1.Gallery = SoftwareFX.ChartFX.Gallery.Pie
        Catch ex As Exception
            MessageBox.Show("Error en MontoGrafica; confChart: " & ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cargaGrafica()
        Try
            Dim vTipo As Integer
            Dim vCta, vFechaIni, vFechaFin As String
            Dim vPatron As Long
            Dim inst As New clsComplejo

            vTipo = clsComplejo.TipoReporte
            vCta = clsComplejo._NoCuenta
            vFechaIni = clsComplejo._FechaIni
            vFechaFin = clsComplejo._FechaFin

            ' For TipoReporte 4, the condition becomes "idproducto = 4 and id_patron = 1". The
            ' id_parmedicion found this way, not the type, goes to the procedure.
            vPatron = inst.BuscaValores("id_parmedicion", "productopatron", "idproducto = " & vTipo & " and id_patron = 1")
            Dim query As String = ""

            query = "spdivisaGrafica "
            query = query & "'" & inst.ObtenFecha(vFechaIni, "yyyymmdd") & "', "
            query = query & "'" & inst.ObtenFecha(vFechaFin, "yyyymmdd") & "', "
            ' The account is trimmed before quote doubling, so padded values arrive without
            ' spaces.
            query = query & "'" & Replace(vCta.Trim, "'", "''") & "', "
            ' The Long is appended unquoted, as a numeric argument.
            query = query & vPatron
            clCmp.fdDataReader(query)

            Chart1.DataSourceSettings.DataSource = clCmp.dr
            ' DataEditor is set again after the data source changes.
            Chart1.DataEditor = True

        Catch ex As Exception
            MessageBox.Show("Error en MontoGrafica; cargaGrafica: " & ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Chart1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart1.Load

    End Sub
End Class
