''' <summary>
''' Form for viewing reports over a date range chosen in two pickers. The relevant and unusual
''' buttons build SQL text from the dates, run it through a new clsComplejo, and bind the grid to
''' the "tabla" member of its dataset before showing the grid and central panel. The unusual report
''' first calls a stored procedure once per active product, then reads ReporteInusualesPaso. The
''' concerning button only sets the title; other buttons close the form or open FrmParamSITI.
''' </summary>
Public Class ReporteSITI

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub PNCentral_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PNCentral.Paint

    End Sub

    Private Sub BTAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTAceptar.Click

        PNPrincipal.Visible = True
    End Sub

    Private Sub BTRelevantes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTRelevantes.Click
        Dim sQuery As String
        Dim itfa As New clsComplejo
        LBLTitulo.Text = "Reporte de Operaciones Relevantes del Periodo de " & CStr(DTMFecha1.Value.Date) & " AL " & CStr(DTMFecha2.Value.Date)
        ' Dates go in as eight-digit year-month-day text, so the query string does not depend on
        ' the machine's date format.
        sQuery = "prueba2 '" & DTMFecha1.Value.Date.ToString("yyyyMMdd") & "','" & DTMFecha2.Value.Date.ToString("yyyyMMdd") & "'"
        itfa.fdtDataSetTabla(sQuery)
        GridPrincipal.SetDataBinding(itfa.ds, "tabla", False)
        GridPrincipal.Visible = True
        PNCentral.Visible = True


    End Sub

    Private Sub BTParam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTParam.Click
        Dim itf As New FrmParamSITI
        itf.Show()
    End Sub

    Private Sub BTInusuales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTInusuales.Click

        Dim sQuery As String
        Dim itfa As New clsComplejo

        LBLTitulo.Text = "Reporte de Operaciones Inusuales del Periodo de " & CStr(Me.DTMFecha1.Value.Date) & " AL " & CStr(Me.DTMFecha2.Value.Date)

        sQuery = "SELECT NOMBREPRODUCTO FROM PRODUCTO WHERE ACTIVO = 1 "
        itfa.fdtDataSet(sQuery)

        ' With no active products the loop is skipped, but the date query below still runs.
        If itfa.ds.Tables(0).Rows.Count <> 0 Then

            For i As Integer = 0 To itfa.ds.Tables(0).Rows.Count - 1

                ' Quotes in the product name are doubled so it stays one SQL string literal, e.g.
                ' O'Brien becomes O''Brien. These dates use the default ToString format, not
                ' yyyyMMdd.
                sQuery = "SPReporteInusualesSITI '" + itfa.ds.Tables(0).Rows(i)("nombrePRODUCTO").ToString().Replace("'", "''") & "' , '" & CStr(Me.DTMFecha1.Value.Date.ToString) & "','" & CStr(Me.DTMFecha2.Value.Date.ToString) & "'"
                itfa.sbInserta(sQuery)

            Next

        End If

        sQuery = "SELECT * FROM ReporteInusualesPaso "
        ' Style 112 in convert parses exactly the yyyyMMdd text built here.
        sQuery = sQuery & " WHERE fecha BETWEEN convert(datetime,'" & Me.DTMFecha1.Value.Date.ToString("yyyyMMdd") & "',112) AND convert(datetime,'" & Me.DTMFecha2.Value.Date.ToString("yyyyMMdd") & "',112) "


        itfa.fdtDataSetTabla(sQuery)


        GridPrincipal.SetDataBinding(itfa.ds, "tabla", False)

        GridPrincipal.Visible = True

        PNCentral.Visible = True

    End Sub

    Private Sub BTPre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTPre.Click

        LBLTitulo.Text = "Reporte de Operaciones Preocupantes del Periodo de " & CStr(DTMFecha1.Value.Date) & " AL " & CStr(DTMFecha2.Value.Date)



    End Sub

End Class
