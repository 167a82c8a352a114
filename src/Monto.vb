' Reads the graficamonto table in two ways: into a DataSet through a SqlDataAdapter when the form
' opens, and through clsComplejo's reader when Button1 is clicked. Only the reader copy reaches
' the chart. conectar_BD has to call cadenas_select before opening, because the adapter's select
' command is bound to cnn1. The chart is configured only on the click, just before binding.
Imports System.Data.SqlClient
Public Class Monto
    Dim dap1 As New SqlDataAdapter
    Dim cnn1 As SqlConnection
    Dim cmd1 As SqlCommand
    Dim das1 As DataSet
    Dim i As Integer
    Dim clCmp As New clsComplejo

    Private Sub Monto_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        conectar_BD()
    End Sub

    Sub conectar_BD()
        ' strConnection is not defined in this class. A SqlException on open or fill shows two
        ' messages and closes the form, and Finally closes cnn1 in every case.
        Dim conex As String = strConnection
        cnn1 = New SqlConnection(conex)
        cadenas_select()
        Try
            cnn1.Open()
            Llenar_Dataset()
        Catch exp As SqlException
            MessageBox.Show(exp.Message & " Contacta al Administrador del Servidor", "Error al Conectar con el servidor", MessageBoxButtons.OK, MessageBoxIcon.Error)
            MessageBox.Show("Se cerrará esta Ventana")
            Me.Close()
            Exit Sub
        Finally
            cnn1.Close()
        End Try
    End Sub

    Private Sub confChart()
        With Me.Chart1
            .ToolBar = True
            .SerLegBox = True

            ' Dragging, editing and context menus are turned off, which leaves a read-only chart
            ' with tooltips and scrolling.
            .AllowDrag = False
            .AllowEdit = False

            .ContextMenus = False
            .ShowTips = True

            .Scrollable = True
        End With

        Chart1.Axis(2).AutoScale = True

        Chart1.Grid = SoftwareFX.ChartFX.ChartGrid.Both
    End Sub

    Private Sub cadenas_select()
        cmd1 = New SqlCommand("select * from graficamonto", cnn1)
        dap1.SelectCommand = cmd1

    End Sub
    Private Sub Llenar_Dataset()
        das1 = New DataSet()
        dap1.Fill(das1, "graficamonto")


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        confChart()
        Try
            clCmp.fdDataReader("select * from graficamonto")
            Chart1.DataSourceSettings.DataSource = clCmp.dr

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub
End Class
