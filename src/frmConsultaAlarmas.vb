' Lists compliance items whose validity date falls in a month range picked in CMBRango and shows
' them in two grids. The first grid holds client checklist documents with their risk, and the
' second holds migration-form and identification dates from Kyc_apoderado. Both queries are built
' by string concatenation from dates computed in BTConsultar_Click, run through clsComplejo, and
' bound to that instance's ds table "Tabla". Loading the form selects the first range and runs the
' query immediately. Cells reading "VENCIDO" or "POR VENCER" are coloured, and double-clicking a
' client row opens FrmDocChk for that client through clsVaribles.IDCliente.
Imports C1.Win.C1TrueDBGrid
Public Class frmConsultaAlarmas

    Private Sub BTSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTSalir.Click
        Me.Close()
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXTMeses.KeyPress
        ' ValidaCampos gets the typed key with the "numeros" rule, and its returned string is
        ' turned back into the key via CChar, so the result replaces the character that reaches
        ' the box.
        Dim cls As New clsComplejo
        ' busca si presiono un numero
        e.KeyChar = CChar(cls.ValidaCampos("numeros", CStr(e.KeyChar)))
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXTMeses.TextChanged

    End Sub

    Private Sub BTConsultar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTConsultar.Click
        Dim sCadena As String
        Dim cls1 As New clsComplejo
        Dim cls2 As New clsComplejo
        Dim FechaFin As String = Nothing
        Dim FechaInicio As String = Nothing

        Try
            ' The ranges are matched on the exact combo text, so renaming an item needs the same
            ' change here and in the three "<= 1 Mes" tests below. Each bucket starts where the
            ' previous one ends; for example "1 a 3 Meses" runs from one to three months after
            ' Now.
            Select Case CMBRango.Text
                Case Is = "<= 1 Mes"
                    FechaInicio = cls2.ObtenFecha(Now, "yyyymmdd")
                    FechaFin = cls2.ObtenFecha(DateAdd(DateInterval.Month, 1, Now), "yyyymmdd")
                Case Is = "1 a 3 Meses"
                    FechaInicio = cls2.ObtenFecha(DateAdd(DateInterval.Month, 1, Now), "yyyymmdd")
                    FechaFin = cls2.ObtenFecha(DateAdd(DateInterval.Month, 3, Now), "yyyymmdd")
                Case Is = "3 a 6 Meses"
                    FechaInicio = cls2.ObtenFecha(DateAdd(DateInterval.Month, 3, Now), "yyyymmdd")
                    FechaFin = cls2.ObtenFecha(DateAdd(DateInterval.Month, 6, Now), "yyyymmdd")
                Case Is = "6 Meses a 1 Año"
                    FechaInicio = cls2.ObtenFecha(DateAdd(DateInterval.Month, 6, Now), "yyyymmdd")
                    FechaFin = cls2.ObtenFecha(DateAdd(DateInterval.Month, 12, Now), "yyyymmdd")
            End Select


            ' Implicit joins in the WHERE clause link the client, checklist, risk model, document
            ' name and account. A client with several CUENTA rows appears once per account for
            ' each checklist document.
            sCadena = "SELECT "
            sCadena = sCadena & " CT.nic as 'NUMERO DE CLIENTE',A.CLIENTENOM AS 'NOMBRE CLIENTE',D.NOMBRE AS DOCUMENTO,C.RIESGO AS RIESGO "
            sCadena = sCadena & " FROM CLIENTE A,KYC_CHECKLIST B,KYC_MODELORIESGO C,DOCTOSCHECKLIST D,CUENTA CT"
            sCadena = sCadena & " WHERE(A.idcliente = B.idcliente)"
            sCadena = sCadena & " AND A.idcliente = C.idcliente"
            sCadena = sCadena & " AND A.idcliente = CT.idcliente"
            sCadena = sCadena & " AND B.FECHA_VIGENCIA IS NOT NULL"
            sCadena = sCadena & " AND D.ID_DoctoCheckList = B.Id_DoctoCheckList"

            ' Only the first bucket also takes dates before its start, so items that have already
            ' passed their validity date show there and in no later bucket.
            If CMBRango.Text = "<= 1 Mes" Then
                sCadena = sCadena & " AND (FECHA_VIGENCIA  "
                sCadena = sCadena & " BETWEEN CONVERT(DATETIME,'" & FechaInicio & "',112) AND CONVERT(DATETIME,'" & FechaFin & "',112) "
                sCadena = sCadena & " or FECHA_VIGENCIA < CONVERT(DATETIME,'" & FechaInicio & "',112)) "
            Else
                sCadena = sCadena & " AND FECHA_VIGENCIA  "
                sCadena = sCadena & " BETWEEN CONVERT(DATETIME,'" & FechaInicio & "',112) AND CONVERT(DATETIME,'" & FechaFin & "',112) "

            End If

            ' After this call the grid binds to the "Tabla" table of cls1.ds, which is filled by
            ' the query just built.
            cls1.fdtDataSetTabla(sCadena)
            Me.C1TrueDBGrid1.SetDataBinding(cls1.ds, "Tabla")
            Me.C1TrueDBGrid1.Visible = True

            ' Two SELECTs are joined by UNION ALL, so both must keep the same seven columns in the
            ' same order. The first reports the migration form date and the second reports the
            ' identification date with its type name from identificacion.
            sCadena = "SELECT 'FORMA MIGRATORIA' IDENTIFICACION,apo.FechaFormaMig as 'FECHA VIGENCIA',cli.clientenom as CLIENTE,"
            sCadena = sCadena & " ct.no_cuenta as 'NUMERO DE CLIENTE',apo.nombre as 'NOMBRE APODERADO',"
            sCadena = sCadena & " apo.apaterno as 'PATERNO APODERADO',apo.amaterno as 'MARTERNO APODERADO'"
            sCadena = sCadena & " FROM Kyc_apoderado apo,cliente cli,cuenta ct "
            sCadena = sCadena & " WHERE apo.idcliente = cli.idcliente"
            sCadena = sCadena & " AND apo.idcliente = ct.idcliente"
            ' Rows whose date is null, empty or '01/01/1900' are dropped before the range test.
            sCadena = sCadena & " AND apo.FechaFormaMig is not null "
            sCadena = sCadena & " AND apo.FechaFormaMig <> ''"
            sCadena = sCadena & " AND apo.FechaFormaMig <> '01/01/1900'"

            If CMBRango.Text = "<= 1 Mes" Then
                sCadena = sCadena & " AND (apo.FechaFormaMig  "
                sCadena = sCadena & " BETWEEN CONVERT(DATETIME,'" & FechaInicio & "',112) AND CONVERT(DATETIME,'" & FechaFin & "',112) "
                sCadena = sCadena & " or apo.FechaFormaMig < CONVERT(DATETIME,'" & FechaInicio & "',103)) "
            Else
                sCadena = sCadena & " AND apo.FechaFormaMig  "
                sCadena = sCadena & " BETWEEN CONVERT(DATETIME,'" & FechaInicio & "',112) AND CONVERT(DATETIME,'" & FechaFin & "',112) "
            End If


            sCadena = sCadena & " AND apo.FormaMigratoria is not null "
            sCadena = sCadena & " AND apo.FormaMigratoria <> ''"
            ' The TipoPersona = 2 filter belongs to the first SELECT only, so identification rows
            ' are not limited by person type.
            sCadena = sCadena & " AND cli.TipoPersona = 2 "
            sCadena = sCadena & " UNION ALL "
            sCadena = sCadena & " SELECT i.identificacion IDENTIFICACION,apo.FechaId as 'FECHA VIGENCIA',cli.clientenom as CLIENTE,"
            sCadena = sCadena & " ct.no_cuenta as 'NUMERO DE CLIENTE',apo.nombre as 'NOMBRE APODERADO',"
            sCadena = sCadena & " apo.apaterno as 'PATERNO APODERADO',apo.amaterno as 'MARTERNO APODERADO'"
            sCadena = sCadena & " FROM Kyc_apoderado apo,cliente cli,identificacion i,cuenta ct "
            sCadena = sCadena & " WHERE apo.idcliente = cli.idcliente"
            sCadena = sCadena & " AND apo.idcliente = ct.idcliente"
            sCadena = sCadena & " AND apo.FechaId is not null "
            sCadena = sCadena & " AND apo.FechaId <> ''"
            sCadena = sCadena & " AND apo.FechaId <> '01/01/1900'"
            If CMBRango.Text = "<= 1 Mes" Then
                sCadena = sCadena & " AND (apo.FechaId  "
                sCadena = sCadena & " BETWEEN CONVERT(DATETIME,'" & FechaInicio & "',112) AND CONVERT(DATETIME,'" & FechaFin & "',112) "
                sCadena = sCadena & " or apo.FechaId < CONVERT(DATETIME,'" & FechaInicio & "',103)) "
            Else
                sCadena = sCadena & " AND apo.FechaId  "
                sCadena = sCadena & " BETWEEN CONVERT(DATETIME,'" & FechaInicio & "',112) AND CONVERT(DATETIME,'" & FechaFin & "',112) "
            End If
            sCadena = sCadena & " AND apo.Id_Identificacion is not null "
            sCadena = sCadena & " AND apo.Id_Identificacion <> ''"
            sCadena = sCadena & " AND apo.id_identificacion = i.id_identificacion "
            ' Identification type 15 is excluded from this half only.
            sCadena = sCadena & " AND apo.Id_Identificacion <> 15 "
            ' ORDER BY after a UNION sorts the combined result, so both kinds of rows are mixed
            ' and ordered by client name.
            sCadena = sCadena & " ORDER BY cli.clientenom "

            ' A fresh instance is used so Grid2 binds to a different object's ds than the one
            ' C1TrueDBGrid1 was just bound to.
            cls1 = New clsComplejo
            cls1.fdtDataSetTabla(sCadena)
            Me.Grid2.SetDataBinding(cls1.ds, "Tabla")
            Me.Grid2.Visible = True

        Catch ex As Exception
            ' If the second query fails, the first grid keeps the results already bound to it, and
            ' only the error message is shown.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    Private Sub frmConsultaAlarmas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' SelectedIndex is set before the call because the query reads CMBRango.Text. An empty
        ' combo skips the initial load entirely.
        If Me.CMBRango.Items.Count <> 0 Then
            Me.CMBRango.SelectedIndex = 0
            BTConsultar_Click(BTConsultar, EventArgs.Empty)
        End If

    End Sub

    Private Sub Grid2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid2.DoubleClick

    End Sub

    Private Sub grid2_FetchCellStyle(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs) Handles Grid2.FetchCellStyle
        Dim dato As String
        ' Appending "" gives a string even when the cell value is Nothing, so the comparisons
        ' below always have text to test.
        dato = Me.Grid2(e.Row, e.Col) & ""
        ' Only exact matches are styled: "VENCIDO" turns red with white text and "POR VENCER"
        ' turns yellow with black text. Any other value keeps the grid's default style.
        If dato = "VENCIDO" Then
            e.CellStyle.BackColor = Color.Red
            e.CellStyle.ForeColor = Color.White

        End If
        If dato = "POR VENCER" Then
            e.CellStyle.BackColor = Color.Yellow
            e.CellStyle.ForeColor = Color.Black
        End If

    End Sub

    Private Sub C1TrueDBGrid1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TrueDBGrid1.DoubleClick
        Dim frmDoctos As New FrmDocChk
        Dim retorno As Object
        Dim cls1 As New clsComplejo
        ' The client id is found by matching the name shown in column 1 against clientenom.
        ' Apostrophes are doubled so they stay inside the SQL literal; for example a'b becomes
        ' a''b.
        retorno = cls1.BuscaValores("idcliente", "cliente", " clientenom = '" & Replace(Me.C1TrueDBGrid1.Columns(1).Text, "'", "''") & "'")
        If Not IsDBNull(retorno) Then
            ' The dialog opens only when a client was found and column 0 of the row is not blank,
            ' and the id is stored first so FrmDocChk can read it from clsVaribles.
            If Me.C1TrueDBGrid1.Columns(0).Text <> "" Then
                clsVaribles.IDCliente = CLng(retorno)
                frmDoctos.ShowDialog()
            End If
        Else
            ' If no client matches the name, the shared id is reset to 0 and no dialog opens.
            clsVaribles.IDCliente = 0
        End If
    End Sub

    Private Sub C1TrueDBGrid1_FetchCellStyle(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs) Handles C1TrueDBGrid1.FetchCellStyle
        Dim dato As String
        ' This uses the same colouring rule as Grid2, applied here to the first grid's cells.
        dato = Me.C1TrueDBGrid1(e.Row, e.Col) & ""
        If dato = "VENCIDO" Then
            e.CellStyle.BackColor = Color.Red
            e.CellStyle.ForeColor = Color.White
        End If
        If dato = "POR VENCER" Then
            e.CellStyle.BackColor = Color.Yellow
            e.CellStyle.ForeColor = Color.Black
        End If

    End Sub

    Private Sub C1TrueDBGrid1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TrueDBGrid1.Click

    End Sub

    Private Sub Grid2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid2.Click

    End Sub
End Class
