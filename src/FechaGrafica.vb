' Draws a chart of operability for one account over a date range, taking the account, dates and
' report type from clsComplejo's shared members. On form load, confChart first sets up the chart's
' toolbar, legend, tooltips, scrolling, grid and titles. Then cargaGrafica builds a call to
' spFechaGrafica, runs it through the form's clCmp instance and binds the returned reader to the
' chart. Each step catches its own exceptions and shows them in a message box, so a setup failure
' does not stop the data load.
Imports System.Windows.Forms
Public Class FechaGrafica
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' cargaGrafica runs fdDataReader on this instance, and its dr field becomes the chart's data
    ''' source.
    ''' </summary>
    Dim clCmp As New clsComplejo()

    Public Sub New()
        MyBase.New()
        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
    End Sub

    Private Sub FechaGrafica_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.confChart()
        ' Runs after confChart, so the appearance settings are in place before data is bound.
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

            End With
            Chart1.Axis(2).AutoScale = True
            Chart1.Titles(0).Text = "Cuenta - " & clsComplejo._NoCuenta
            Chart1.Grid = SoftwareFX.ChartFX.ChartGrid.Both
            Chart1.AxisY.Title.Text = "Operatividad"
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cargaGrafica()
        Try
            Dim vTipo As Integer
            Dim vCta, vFechaIni, vFechaFin As String
            Dim inst As New clsComplejo

            ' All inputs come from shared members of clsComplejo rather than from parameters of
            ' this form.
            vTipo = clsComplejo.TipoReporte
            vCta = clsComplejo._NoCuenta
            vFechaIni = clsComplejo._FechaIni
            vFechaFin = clsComplejo._FechaFin

            Dim query As String = ""

            ' The result looks like spFechaGrafica 'ini', 'fin', 'cuenta', 3: dates and account
            ' are quoted, and the integer type is appended without quotes. An account such as
            ' O'Neil is sent as 'O''Neil'.
            query = "spFechaGrafica "
            query = query & "'" & inst.ObtenFecha(vFechaIni, "yyyymmdd") & "', "
            query = query & "'" & inst.ObtenFecha(vFechaFin, "yyyymmdd") & "', "
            query = query & "'" & Replace(vCta, "'", "''") & "', "
            query = query & vTipo
            clCmp.fdDataReader(query)

            ' The open reader itself is the data source, so the chart reads rows straight from it.
            Chart1.DataSourceSettings.DataSource = clCmp.dr
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Chart1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart1.Load

    End Sub
End Class
