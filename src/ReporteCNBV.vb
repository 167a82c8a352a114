' Form that reads a start and end date and calls a ClassSITI method chosen by which radio button
' is checked. Its other buttons close the form or open FrmParamSITI.
Imports System.Data.SqlClient

Public Class ReporteCNBV

    Private Sub ReporteCNBV_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each option is tested on its own, so any checked option triggers its call, in the order
    ''' below. Only the date part of each picker is passed, dropping the time of day.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTGenerar.Click

        Dim clssit As New ClassSITI

        If RDBInusual.Checked = True Then
            clssit.ArchivoInusuales(DTPInicio.Value.Date, DTPFinal.Value.Date, False)
        End If

        If RDBRelevante.Checked = True Then
            clssit.ReporteRelevantes(DTPInicio.Value.Date, DTPFinal.Value.Date)
        End If

        If RadioButton1.Checked = True Then
            clssit.ArchivoPre(DTPInicio.Value.Date, DTPFinal.Value.Date)
        End If

        ' Calls ArchivoInusuales with True as the third argument, where RDBInusual passes False.
        If RD24H.Checked Then
            clssit.ArchivoInusuales(DTPInicio.Value.Date, DTPFinal.Value.Date, True)
        End If


    End Sub

    Private Sub BTParametros_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTParametros.Click
        Dim frm As New FrmParamSITI
        ' ShowDialog blocks this form until FrmParamSITI closes.
        frm.ShowDialog()
    End Sub
End Class
