''' <summary>
''' Charts the rows returned by the stored procedure spGeografiaGrafica for the account held in the
''' shared clsComplejo._NoCuenta. On load, confChart sets up the chart first and cargaGrafica then
''' binds it to the reader that clCmp.fdDataReader leaves in clCmp.dr, so the settings are in place
''' before data arrives. The call is built as the procedure name plus the quoted account, for
''' example spGeografiaGrafica '123'. Both steps show any error in a message box and leave the form
''' open.
''' </summary>
Public Class GeografiaGrafica
    Dim clCmp As New clsComplejo

    Private Sub GeografiaGrafica_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call confChart()

        Call cargaGrafica()
    End Sub

    Private Sub confChart()
        Try
            With Me.Chart1
                .ToolBar = True
                .SerLegBox = True
                .DataEditor = True
            End With

            Chart1.Axis(2).AutoScale = True
            Chart1.Grid = SoftwareFX.ChartFX.ChartGrid.Both
            Chart1.BottomGap = 20

        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cargaGrafica()
        Try
            Dim cta As String = clsComplejo._NoCuenta

            If clsComplejo.TipoReporte = 1 Then
            Else
            End If


            Dim consulta As String = ""
            consulta = "spGeografiaGrafica "
            consulta = consulta & "'" & cta & "'"

            clCmp.fdDataReader(consulta)

            Chart1.DataSourceSettings.DataSource = clCmp.dr


        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
