''' <summary>
''' Charts the rows of sbOperatividadBajaGraf for the account in OperatividadBaja.No_Cuenta over a
''' window around the day in OperatividadBaja._Fecha. The window runs from 30 days before that day
''' to 4 days after it, which is 35 calendar days including the day itself. Both window ends are
''' passed as text produced by CStr, so their format follows the current culture settings. Any
''' single quote in the account is doubled before it goes into the call. On load, the chart is
''' configured before the query runs, and a query failure shows a message box.
''' </summary>
Public Class OperBaja
    Dim clCmp As New clsComplejo
    Private FrmOperBaja As New OperatividadBaja

    Private Sub OperBaja_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call confChart()

        Call cargaGrafica()
    End Sub

    Private Sub confChart()
        With Me.Chart1
            .ToolBar = True
            .SerLegBox = True

            .AllowDrag = False
            .AllowEdit = False

            .ContextMenus = False
            .ShowTips = True

            .Scrollable = True
            .DataEditor = True
        End With

        Chart1.AxisX.AutoScale = True
        Chart1.AxisY.AutoScale = True

        Chart1.Grid = SoftwareFX.ChartFX.ChartGrid.Both
        Chart1.BottomGap = 20
    End Sub

    Private Sub cargaGrafica()

        Dim dia As Date = CDate(OperatividadBaja._Fecha)
        Dim fechaI As String = CStr(DateAdd(DateInterval.Day, -30, dia))
        Dim fechaF As String = CStr(DateAdd(DateInterval.Day, 4, dia))
        Dim cta As String = OperatividadBaja.No_Cuenta
        Dim idProducto As Integer = OperatividadBaja._IdProducto
        Dim tipoReporte As Integer

        Dim consulta As String = ""
        consulta = "sbOperatividadBajaGraf "
        consulta = consulta & "'" & fechaI & "', "
        consulta = consulta & "'" & fechaF & "', "
        consulta = consulta & "'" & Replace(cta, "'", "''") & "' "

        Try
            clCmp.fdDataReader(consulta)
            Chart1.DataSourceSettings.DataSource = clCmp.dr

        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub
End Class
