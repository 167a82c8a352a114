Imports System.Data.SqlClient
Imports SoftwareFX.ChartFX.ChartCore

Public Class Patron_Transacciones
    ''' <summary>
    ''' Holds the reader for the chart data; cargaGrafica fills it through fdDataReader and then
    ''' binds its dr member, so the reader lives on this form instance.
    ''' </summary>
    Dim clCmp As New clsComplejo


    Private Sub Patron_Transacciones_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sets chart options and titles first; cargaGrafica then binds the data.
        confChart()
        cargaGrafica()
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

            Chart1.AxisY.Title.Text = "Transacciones"
            Chart1.AxisX.Title.Text = "Fecha (dd/mm/yyyy)"
            ' Reads the shared account number, so it must be set before the form loads.
            Chart1.Titles(0).Text = "Cuenta - " & clsComplejo._NoCuenta
            Chart1.Grid = SoftwareFX.ChartFX.ChartGrid.HorizVert

        Catch ex As Exception
            Call MessageBox.Show("Error en MontoGrafica; confChart: " & ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub cargaGrafica()
        Dim fechai, fechaf, cuenta As String
        Dim tpr As Integer
        Dim strQuery As String
        Try

            Dim clP As New clsComplejo
            tpr = clsComplejo.TipoReporte
            cuenta = clsComplejo._NoCuenta
            fechai = clsComplejo._FechaIni
            fechaf = clsComplejo._FechaFin

            ' Looks up id_parmedicion in productopatron for the current report type and patron 5;
            ' it becomes the last argument of the procedure.
            Dim idParamMed As Long = clP.BuscaValores("id_parmedicion", "productopatron", "idproducto = " & tpr & " and id_patron = 5")

            strQuery = ""
            strQuery = "spTransaccionGrafica "
            strQuery &= "'" & clP.ObtenFecha(fechai, "yyyymmdd") & "', "
            strQuery &= "'" & clP.ObtenFecha(fechaf, "yyyymmdd") & "', "
            ' Doubling single quotes keeps the account text inside its quoted literal; idParamMed
            ' is appended unquoted as a number.
            strQuery &= "'" & cuenta.Trim().Replace("'", "''") & "', "
            strQuery &= idParamMed
            clCmp.fdDataReader(strQuery)

            ' Binds the reader that fdDataReader stored in clCmp.dr.
            Chart1.DataSourceSettings.DataSource = clCmp.dr
            Chart1.DataEditor = True


        Catch ex As Exception
            ' Any failure in the lookup, query or binding shows this message, and the chart is
            ' left without data.
            Call MessageBox.Show("Error en MontoGrafica; cargaGrafica: " & ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Chart1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart1.Load

    End Sub
End Class
