' Lists customers whose verification date falls inside a window picked in CMBRango, where that
' date is fecha_prorroga plus 36, 18 or 12 months for 'BAJO RIESGO', 'MEDIO RIESGO' and 'ALTO
' RIESGO' respectively. BTConsultar_Click turns the combo text into a start and end date and
' builds a three-part UNION query, one part per risk level. It has clsComplejo fill a dataset,
' binds the grid to it and keeps the query text in strSQL. Loading the form selects the first
' range and runs the query at once. Double-clicking a row passes the first column's value through
' lngFiltroIDCliente to a modal FrmCartas.
Imports C1.Win.C1TrueDBGrid

Public Class FrmAlarmasExp

    Private Sub BTConsultar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTConsultar.Click
        Dim strQuery As String
        Dim objclsCliente As New clsComplejo
        Dim objclsCliente2 As New clsComplejo
        Dim fecha_inicio As String
        Dim fecha_fin As String
        Try

            Dim strFechaEntera As String
            strFechaEntera = CStr(objclsCliente2.ObtenFecha(Now.Date, "dd/mm/yyyy"))


            ' Each range is measured from today, for example "1 a 3 Meses" sets start to today
            ' plus 1 month and end to that plus 2 months (today plus 3), and "6 Meses a 1 Año"
            ' gives today plus 6 to today plus 12 months.
            Select Case CMBRango.Text

                Case "<= 1 Mes"
                    fecha_inicio = CStr(Now.Date)

                    ' The dates are kept as strings and parsed back with CDate, so both
                    ' conversions depend on the current culture's date format.
                    fecha_fin = DateAdd(DateInterval.Month, 1, CDate(fecha_inicio))

                Case "1 a 3 Meses"
                    fecha_inicio = CStr(Now.Date)
                    fecha_inicio = DateAdd(DateInterval.Month, 1, CDate(fecha_inicio))
                    fecha_fin = DateAdd(DateInterval.Month, 2, CDate(fecha_inicio))

                Case "3 a 6 Meses"
                    fecha_inicio = CStr(Now.Date)
                    fecha_inicio = DateAdd(DateInterval.Month, 3, CDate(fecha_inicio))
                    fecha_fin = DateAdd(DateInterval.Month, 3, CDate(fecha_inicio))

                Case "6 Meses a 1 Año"
                    fecha_inicio = CStr(Now.Date)
                    fecha_inicio = DateAdd(DateInterval.Month, 6, CDate(fecha_inicio))
                    fecha_fin = DateAdd(DateInterval.Month, 6, CDate(fecha_inicio))

            End Select


            objclsCliente = New clsComplejo


            ' First part, for low risk, where the verification date is fecha_prorroga plus 36
            ' months.
            strQuery = "SELECT  distinct "
            strQuery = strQuery & " CT.nic as 'NUMERO DE CLIENTE',A.CLIENTENOM AS 'NOMBRE CLIENTE',C.RIESGO AS RIESGO,dateadd(month,36,fecha_prorroga) AS 'FECHA VERIFICACION' "
            strQuery = strQuery & " FROM CLIENTE A,KYC_CHECKLIST B,KYC_MODELORIESGO C,CUENTA CT "
            strQuery = strQuery & " WHERE(A.idcliente = B.idcliente)"
            strQuery = strQuery & " AND A.idcliente = C.idcliente"
            strQuery = strQuery & " AND A.idcliente = CT.idcliente"
            strQuery = strQuery & " AND C.RIESGO = 'BAJO RIESGO'"

            ' For the first range the parenthesised OR also takes dates already before the start
            ' and rows with no fecha_prorroga, so overdue and never-set customers appear, and the
            ' grouping keeps the join and risk filters applied to all three alternatives.
            If CMBRango.Text = "<= 1 Mes" Then
                strQuery = strQuery & " AND (dateadd(month,36,fecha_prorroga) "
                ' ObtenFecha formats the date as yyyymmdd, which CONVERT style 112 reads back as a
                ' DATETIME regardless of server language settings.
                strQuery = strQuery & " BETWEEN CONVERT(DATETIME,'" & objclsCliente2.ObtenFecha(fecha_inicio, "yyyymmdd") & "',112) "
                strQuery = strQuery & " AND CONVERT(DATETIME,'" & objclsCliente2.ObtenFecha(fecha_fin, "yyyymmdd") & "',112) or dateadd(month,36,fecha_prorroga) < CONVERT(DATETIME,'" & objclsCliente2.ObtenFecha(fecha_inicio, "yyyymmdd") & "',112)"
                strQuery = strQuery & " Or B.fecha_prorroga IS NULL)"
            Else
                ' Other ranges drop rows with a null fecha_prorroga and keep only dates between
                ' start and end, both ends included.
                strQuery = strQuery & " AND B.fecha_prorroga IS NOT NULL"
                strQuery = strQuery & " AND dateadd(month,36,fecha_prorroga) "
                strQuery = strQuery & " BETWEEN CONVERT(DATETIME,'" & objclsCliente2.ObtenFecha(fecha_inicio, "yyyymmdd") & "',112) "
                strQuery = strQuery & " AND CONVERT(DATETIME,'" & objclsCliente2.ObtenFecha(fecha_fin, "yyyymmdd") & "',112)"
            End If


            ' UNION joins the parts and removes duplicate rows, so each SELECT must return the
            ' same four columns in the same order.
            strQuery = strQuery & " UNION "

            ' Second part, for medium risk, using 18 months after fecha_prorroga.
            strQuery = strQuery & "SELECT  DISTINCT "
            strQuery = strQuery & " CT.nic as 'NUMERO DE CLIENTE',A.CLIENTENOM AS 'NOMBRE CLIENTE',C.RIESGO AS RIESGO,dateadd(month,18,fecha_prorroga) AS 'FECHA VERIFICACION' "
            strQuery = strQuery & " FROM CLIENTE A,KYC_CHECKLIST B,KYC_MODELORIESGO C,CUENTA CT"
            strQuery = strQuery & " WHERE(A.idcliente = B.idcliente)"
            strQuery = strQuery & " AND A.idcliente = C.idcliente"
            strQuery = strQuery & " AND A.idcliente = CT.idcliente"
            strQuery = strQuery & " AND C.RIESGO = 'MEDIO RIESGO'"

            If CMBRango.Text = "<= 1 Mes" Then
                strQuery = strQuery & " AND (dateadd(month,18,fecha_prorroga) "
                strQuery = strQuery & " BETWEEN CONVERT(DATETIME,'" & objclsCliente2.ObtenFecha(fecha_inicio, "yyyymmdd") & "',112) "
                strQuery = strQuery & " AND CONVERT(DATETIME,'" & objclsCliente2.ObtenFecha(fecha_fin, "yyyymmdd") & "',112) or dateadd(month,18,fecha_prorroga) < CONVERT(DATETIME,'" & objclsCliente2.ObtenFecha(fecha_inicio, "yyyymmdd") & "',112)"
                strQuery = strQuery & " Or B.fecha_prorroga IS NULL)"
            Else
                strQuery = strQuery & " AND B.fecha_prorroga IS NOT NULL"
                strQuery = strQuery & " AND dateadd(month,18,fecha_prorroga) "
                strQuery = strQuery & " BETWEEN CONVERT(DATETIME,'" & objclsCliente2.ObtenFecha(fecha_inicio, "yyyymmdd") & "',112) "
                strQuery = strQuery & " AND CONVERT(DATETIME,'" & objclsCliente2.ObtenFecha(fecha_fin, "yyyymmdd") & "',112)"
            End If

            strQuery = strQuery & " UNION "

            ' Third part, for high risk, using 12 months after fecha_prorroga.
            strQuery = strQuery & "SELECT DISTINCT "
            strQuery = strQuery & " CT.nic as 'NUMERO DE CLIENTE',A.CLIENTENOM AS 'NOMBRE CLIENTE',C.RIESGO AS RIESGO,dateadd(month,12,fecha_prorroga) AS 'FECHA VERIFICACION' "
            strQuery = strQuery & " FROM CLIENTE A,KYC_CHECKLIST B,KYC_MODELORIESGO C,CUENTA CT"
            strQuery = strQuery & " WHERE(A.idcliente = B.idcliente)"
            strQuery = strQuery & " AND A.idcliente = C.idcliente"
            strQuery = strQuery & " AND A.idcliente = CT.idcliente"
            strQuery = strQuery & " AND C.RIESGO = 'ALTO RIESGO'"

            If CMBRango.Text = "<= 1 Mes" Then
                strQuery = strQuery & " AND (dateadd(month,12,fecha_prorroga) "
                strQuery = strQuery & " BETWEEN CONVERT(DATETIME,'" & objclsCliente2.ObtenFecha(fecha_inicio, "yyyymmdd") & "',112) "
                strQuery = strQuery & " AND CONVERT(DATETIME,'" & objclsCliente2.ObtenFecha(fecha_fin, "yyyymmdd") & "',112) or dateadd(month,12,fecha_prorroga) < CONVERT(DATETIME,'" & objclsCliente2.ObtenFecha(fecha_inicio, "yyyymmdd") & "',112)"
                strQuery = strQuery & " Or B.fecha_prorroga IS NULL)"
            Else
                strQuery = strQuery & " AND B.fecha_prorroga IS NOT NULL"
                strQuery = strQuery & " AND dateadd(month,12,fecha_prorroga) "
                strQuery = strQuery & " BETWEEN CONVERT(DATETIME,'" & objclsCliente2.ObtenFecha(fecha_inicio, "yyyymmdd") & "',112) "
                strQuery = strQuery & " AND CONVERT(DATETIME,'" & objclsCliente2.ObtenFecha(fecha_fin, "yyyymmdd") & "',112)"
            End If

            ' The grid binds to the table named "Tabla" in objclsCliente.ds, so this name must
            ' match the table fdtDataSetTabla fills.
            objclsCliente.fdtDataSetTabla(strQuery)
            ' Stores the last query in strSQL, which is declared outside this class and so is
            ' shared with other code.
            strSQL = strQuery
            C1TrueDBGrid1.SetDataBinding(objclsCliente.ds, "Tabla")
            C1TrueDBGrid1.Visible = True
        Catch ex As Exception
            ' Any failure while building or running the query is only shown to the user, and the
            ' grid keeps whatever it showed before.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub BTSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTSalir.Click
        Me.Close()
    End Sub


    Private Sub FrmAlarmasExp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With an empty combo nothing is selected and no query runs, which avoids querying with no
        ' range chosen.
        If CMBRango.Items.Count <> 0 Then
            CMBRango.SelectedIndex = 0
            BTConsultar_Click(BTConsultar, EventArgs.Empty)
        End If
    End Sub

    Private Sub C1TrueDBGrid1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TrueDBGrid1.Click

    End Sub

    Private Sub C1TrueDBGrid1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TrueDBGrid1.DoubleClick

        Dim Frmcartas As New FrmCartas

        ' Column 0 is 'NUMERO DE CLIENTE' (CT.nic) of the current row, and an empty cell gives 0.
        If C1TrueDBGrid1.Columns(0).Text <> "" Then
            lngFiltroIDCliente = C1TrueDBGrid1.Columns(0).Text
        Else
            lngFiltroIDCliente = 0
        End If

        ' ShowDialog blocks until FrmCartas closes, and a form shown modally is not disposed on
        ' close, so Dispose is called here.
        Frmcartas.ShowDialog()
        Frmcartas.Dispose()
    End Sub

End Class
