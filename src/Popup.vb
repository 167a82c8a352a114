''' <summary>
''' Counts pending compliance work when the form loads and shows two totals: expired or
''' soon-expiring documents, and client files due for review. Each of four queries runs on a new
''' clsComplejo through fdtDataSetTabla, and only the row count of ds.Tables(0) is used. Three
''' counts are added into the documents total and one forms the files total. The form closes itself
''' when both are zero. Its two buttons open the matching detail lists as modal dialogs.
''' </summary>
Public Class PopUp

    Private Sub PopUp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sqlst As String
        Dim fServicios_Bus As New clsComplejo
        Dim lTotDoctos As Int64
        Dim lTotIrregularidades As Int64
        Try
            ' dia_ini (today) and mes_fin (one month ahead) are formatted by ObtenFecha and used
            ' only by the checklist query.
            Dim dia_ini As String = fServicios_Bus.ObtenFecha(Now, "yyyymmdd")
            Dim mes_fin As String = fServicios_Bus.ObtenFecha(DateAdd(DateInterval.Month, 1, Now), "yyyymmdd")
            lTotDoctos = 0
            ' The first count covers representatives of clients with TipoPersona 2 whose migration
            ' form date is filled in and falls on or before one month from today. Already-past
            ' dates match as well. The selected columns and the ORDER BY do not change the count.
            sqlst = "SELECT apo.FechaFormaMig as 'Fecha Vigencia',cli.clientenom as CLIENTE,"
            sqlst += " cli.idcliente as 'Numero de Cliente',apo.nombre as 'Nombre Apoderado',"
            sqlst += " apo.apaterno as 'Paterno Apoderado',apo.amaterno as 'Materno Apoderado'"
            sqlst += " FROM Kyc_apoderado apo,cliente cli "
            sqlst += " WHERE apo.idcliente = cli.idcliente"
            sqlst += " AND apo.FechaFormaMig is not null "
            sqlst += " AND apo.FechaFormaMig <> ''"
            sqlst += " AND apo.FechaFormaMig <> '01/01/1900'"
            ' The cutoff starts from Now.Date, so the time of day plays no part. VB's DateAdd
            ' clamps to the month's end, so a run on 31 January gives a cutoff on the last day of
            ' February.
            sqlst &= " AND apo.FechaFormaMig <= convert(smalldatetime,'" & fServicios_Bus.ObtenFecha(DateAdd(DateInterval.Month, 1, Now.Date), "yyyymmdd") & "',112)"
            sqlst += " AND apo.FormaMigratoria is not null "
            sqlst += " AND apo.FormaMigratoria <> ''"
            sqlst += " AND cli.TipoPersona = 2 "
            sqlst += " ORDER BY cli.clientenom "
            fServicios_Bus.fdtDataSetTabla(sqlst)
            ' If fdtDataSetTabla leaves no table, indexing Tables(0) throws and the Catch shows
            ' the message. TXTDocum then keeps its designer text.
            If fServicios_Bus.ds.Tables(0).Rows.Count <> 0 Then lTotDoctos = lTotDoctos + fServicios_Bus.ds.Tables(0).Rows.Count
            ' The second count has the same shape but uses the identification date, and it
            ' requires Id_Identificacion to be non-null, non-empty and not 15.
            sqlst = "SELECT apo.FechaId as 'Fecha Vigencia',cli.clientenom as Empresa,"
            sqlst += " cli.idcliente as 'Numero de Cliente',apo.nombre as 'Nombre Apoderado',"
            sqlst += " apo.apaterno as 'Paterno Apoderado',apo.amaterno as 'Materno Apoderado'"
            sqlst += " FROM Kyc_apoderado apo,cliente cli "
            sqlst += " WHERE apo.idcliente = cli.idcliente"
            sqlst += " AND apo.FechaId is not null "
            sqlst += " AND apo.FechaId <> ''"
            sqlst += " AND apo.FechaId <> '01/01/1900'"
            sqlst &= " AND apo.FechaId <= convert(smalldatetime,'" & fServicios_Bus.ObtenFecha(DateAdd(DateInterval.Month, 1, Now.Date), "yyyymmdd") & "',112)"
            sqlst += " AND apo.Id_Identificacion is not null "
            sqlst += " AND apo.Id_Identificacion <> ''"
            sqlst += " AND apo.Id_Identificacion <> 15 "
            sqlst += " ORDER BY cli.clientenom "
            ' A new clsComplejo per query makes each count read the ds of the instance that ran
            ' that query.
            fServicios_Bus = New clsComplejo
            fServicios_Bus.fdtDataSetTabla(sqlst)
            If fServicios_Bus.ds.Tables(0).Rows.Count <> 0 Then lTotDoctos = lTotDoctos + fServicios_Bus.ds.Tables(0).Rows.Count

            ' Checklist documents already expired or expiring within a month. The join with CUENTA
            ' yields one row per account, as the list that Documentos opens (frmConsultaAlarmas)
            ' does, so a client with two accounts counts each document twice.
            sqlst = "SELECT "
            sqlst += " CT.nic as 'NUMERO DE CLIENTE',A.CLIENTENOM AS 'NOMBRE CLIENTE',D.NOMBRE AS DOCUMENTO,C.RIESGO AS RIESGO "
            sqlst += " FROM CLIENTE A,KYC_CHECKLIST B,KYC_MODELORIESGO C,DOCTOSCHECKLIST D,CUENTA CT"
            sqlst += " WHERE(A.idcliente = B.idcliente)"
            sqlst += " AND A.idcliente = C.idcliente"
            sqlst += " AND A.idcliente = CT.idcliente"
            sqlst += " AND B.FECHA_VIGENCIA IS NOT NULL"
            sqlst += " AND D.ID_DoctoCheckList = B.Id_DoctoCheckList"
            ' The OR with the earlier bound makes the filter "anything up to mes_fin". A document
            ' that expired last year and one expiring in two weeks both count.
            sqlst += " AND (FECHA_VIGENCIA  "
            sqlst &= " BETWEEN CONVERT(DATETIME,'" & dia_ini & "',103) AND CONVERT(DATETIME,'" & mes_fin & "',112) "
            sqlst &= " or FECHA_VIGENCIA < CONVERT(DATETIME,'" & dia_ini & "',103)) "

            fServicios_Bus = New clsComplejo
            fServicios_Bus.fdtDataSetTabla(sqlst)
            If fServicios_Bus.ds.Tables(0).Rows.Count <> 0 Then lTotDoctos = lTotDoctos + fServicios_Bus.ds.Tables(0).Rows.Count
            TXTDocum.Text = "Documentos Vencidos = " & lTotDoctos
            lTotIrregularidades = 0
            ' The files total combines three risk levels. Each adds its own interval to
            ' fecha_prorroga: 36 months for BAJO, 18 for MEDIO and 12 for ALTO. A client matches
            ' if that due date is already past, falls within the next month, or has no
            ' fecha_prorroga at all. For example, a MEDIO client extended 17 months ago is due in
            ' one month and is included. One extended 20 months ago is overdue and is also
            ' included.
            sqlst = "SELECT  distinct "
            sqlst += " CT.nic as 'NUMERO DE CLIENTE',A.CLIENTENOM AS 'NOMBRE CLIENTE',C.RIESGO AS RIESGO "
            sqlst += " FROM CLIENTE A,KYC_CHECKLIST B,KYC_MODELORIESGO C,CUENTA CT "
            sqlst += " WHERE(A.idcliente = B.idcliente)"
            sqlst += " AND A.idcliente = C.idcliente"
            sqlst += " AND A.idcliente = CT.idcliente"
            sqlst += " AND C.RIESGO = 'BAJO RIESGO'"
            ' fechahoy round-trips through a String, so CDate here parses it with the current
            ' culture.
            Dim fechahoy As String = Now.Date
            Dim mesfin As String = DateAdd(DateInterval.Month, 1, CDate(fechahoy))
            sqlst += " AND (dateadd(month,36,fecha_prorroga) "
            sqlst &= " BETWEEN CONVERT(DATETIME,'" & fServicios_Bus.ObtenFecha(CDate(fechahoy), "yyyymmdd") & "',112) "
            sqlst &= " AND CONVERT(DATETIME,'" & fServicios_Bus.ObtenFecha(CDate(mesfin), "yyyymmdd") & "',112) or dateadd(month,36,fecha_prorroga) < CONVERT(DATETIME,'" & fServicios_Bus.ObtenFecha(CDate(fechahoy), "yyyymmdd") & "',112)"
            sqlst += " or B.fecha_prorroga IS NULL)"
            ' UNION removes duplicate rows across the three risk branches. A client with several
            ' accounts still yields one row per nic.
            sqlst += " UNION "
            sqlst += "SELECT  DISTINCT "
            sqlst += " CT.nic as 'NUMERO DE CLIENTE',A.CLIENTENOM AS 'NOMBRE CLIENTE',C.RIESGO AS RIESGO "
            sqlst += " FROM CLIENTE A,KYC_CHECKLIST B,KYC_MODELORIESGO C,CUENTA CT"
            sqlst += " WHERE(A.idcliente = B.idcliente)"
            sqlst += " AND A.idcliente = C.idcliente"
            sqlst += " AND A.idcliente = CT.idcliente"
            sqlst += " AND C.RIESGO = 'MEDIO RIESGO'"
            fechahoy = Now.Date
            mesfin = DateAdd(DateInterval.Month, 1, CDate(fechahoy))
            sqlst += " AND (dateadd(month,18,fecha_prorroga) "
            sqlst &= " BETWEEN CONVERT(DATETIME,'" & fServicios_Bus.ObtenFecha(CDate(fechahoy), "yyyymmdd") & "',112) "
            sqlst &= " AND CONVERT(DATETIME,'" & fServicios_Bus.ObtenFecha(CDate(mesfin), "yyyymmdd") & "',112) or dateadd(month,18,fecha_prorroga) < CONVERT(DATETIME,'" & fServicios_Bus.ObtenFecha(CDate(fechahoy), "yyyymmdd") & "',112)"
            sqlst += " or B.fecha_prorroga IS NULL)"
            sqlst += " UNION "
            sqlst += "SELECT DISTINCT "
            sqlst += " CT.nic as 'NUMERO DE CLIENTE',A.CLIENTENOM AS 'NOMBRE CLIENTE',C.RIESGO AS RIESGO "
            sqlst += " FROM CLIENTE A,KYC_CHECKLIST B,KYC_MODELORIESGO C,CUENTA CT"
            sqlst += " WHERE(A.idcliente = B.idcliente)"
            sqlst += " AND A.idcliente = C.idcliente"
            sqlst += " AND A.idcliente = CT.idcliente"
            sqlst += " AND C.RIESGO = 'ALTO RIESGO'"
            fechahoy = Now.Date
            mesfin = DateAdd(DateInterval.Month, 1, CDate(fechahoy))
            sqlst += " AND (dateadd(month,12,fecha_prorroga) "
            sqlst &= " BETWEEN CONVERT(DATETIME,'" & fServicios_Bus.ObtenFecha(CDate(fechahoy), "yyyymmdd") & "',112) "
            sqlst &= " AND CONVERT(DATETIME,'" & fServicios_Bus.ObtenFecha(CDate(mesfin), "yyyymmdd") & "',112) or dateadd(month,12,fecha_prorroga) < CONVERT(DATETIME,'" & fServicios_Bus.ObtenFecha(CDate(fechahoy), "yyyymmdd") & "',112)"
            sqlst += " or B.fecha_prorroga IS NULL)"
            fServicios_Bus = New clsComplejo
            fServicios_Bus.fdtDataSetTabla(sqlst)
            ' lTotIrregularidades holds exactly this row count, because only this one query feeds
            ' it.
            If fServicios_Bus.ds.Tables(0).Rows.Count <> 0 Then lTotIrregularidades = lTotIrregularidades + fServicios_Bus.ds.Tables(0).Rows.Count
            TXTExp.Text = "Expedientes por Verificar = " & lTotIrregularidades
            ' When there is nothing to report, the form closes from inside Load and is never seen.
            If lTotDoctos = 0 And lTotIrregularidades = 0 Then
                Me.Close()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try
    End Sub

    Private Sub BTDocum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTDocum.Click
        ' ShowDialog blocks until the list closes. A form shown modally is not disposed on close,
        ' which is why Dispose is called explicitly.
        Dim fConsultaAlarmas = New CLIENTE.frmConsultaAlarmas()
        fConsultaAlarmas.ShowDialog()
        fConsultaAlarmas.Dispose()
    End Sub

    Private Sub BTExp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTExp.Click
        Dim fAlarmasExpVencer = New CLIENTE.FrmAlarmasExp()
        fAlarmasExpVencer.ShowDialog()
        fAlarmasExpVencer.Dispose()
    End Sub
End Class
