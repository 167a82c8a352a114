' Shows and saves a checklist of sixteen document items for the client whose id is held in
' clsVaribles.IDCliente, keeping one KYC_CHECKLIST row per client and item. Item n is made of a
' radio pair (RDBExento n and RDBvigente n), a date text box TXT0FechaId n and a panel that the
' vigente button shows and the exento button hides. On load the form first presets some exento
' buttons from other KYC tables. It then applies the stored checklist rows on top and records in
' clsVaribles.blnActualizaFecha whether the stored extension date differs from today. Saving calls
' InsertaDocumento once per item, and each call updates or inserts one row. Closing through
' BTCancelar may then stamp today's date on the client's rows and write an audit entry.
Imports System.Data.OleDb
Public Class FrmDocChk
    ''' <summary>
    ''' No Handles clause ties this empty routine to an event; the routine that handles
    ''' RDBvigente.CheckedChanged is RDBvigente_CheckedChanged_1.
    ''' </summary>
    Private Sub RDBvigente_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Handles Panel1.Paint with an empty body, so Panel1 keeps its default painting.
    ''' </summary>
    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

    ''' <summary>
    ''' As with RDBvigente above, the routine that handles RDBExento.CheckedChanged is
    ''' RDBExento_CheckedChanged_1.
    ''' </summary>
    Private Sub RDBExento_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Also attached to BTFecha10.Click, alongside BTFecha10_Click, so both run on a click; this
    ''' one does nothing, and the date copy for item 10 comes only from BTFecha10_Click.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTFecha10.Click

    End Sub

    ''' <summary>
    ''' Saves all sixteen items in order from 1 to 16, each with the same client id and its own date
    ''' text and radio pair. InsertaDocumento catches and reports its own errors, so a failing item
    ''' shows its message and the next call still runs. The success box below therefore appears once
    ''' the sixteen calls return, whatever each call did.
    ''' </summary>
    Private Sub BTActuaizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTActuaizar.Click
        '///////////////////////////////////////////////////////////////////////////////////////
        'GRABAR EL CHECKLIST
        '///////////////////////////////////////////////////////////////////////////////////////
        Dim clsRutinas As clsComplejo
        Dim strFecha As String
        Dim objAny As Object
        Dim clsMyUtils As ClassMyUtils
        Dim lngConsecutivo As Long

        Try
            ' Only exceptions raised outside InsertaDocumento, such as from this constructor,
            ' reach the Catch below, which ends the handler with no message and skips the success
            ' box.
            clsRutinas = New clsComplejo

            ' Item number, text box and radio pair must stay matched. Item 1 uses TXT0FechaId,
            ' RDBExento and RDBvigente with no suffix, and items 2 to 16 use a suffix equal to the
            ' item number.
            InsertaDocumento(1, clsVaribles.IDCliente, TXT0FechaId.Text, RDBExento, RDBvigente)

            InsertaDocumento(2, clsVaribles.IDCliente, TXT0FechaId2.Text, RDBExento2, RDBvigente2)

            InsertaDocumento(3, clsVaribles.IDCliente, TXT0FechaId3.Text, RDBExento3, RDBvigente3)

            InsertaDocumento(4, clsVaribles.IDCliente, TXT0FechaId4.Text, RDBExento4, RDBvigente4)

            InsertaDocumento(5, clsVaribles.IDCliente, TXT0FechaId5.Text, RDBExento5, RDBvigente5)

            InsertaDocumento(6, clsVaribles.IDCliente, TXT0FechaId6.Text, RDBExento6, RDBvigente6)

            InsertaDocumento(7, clsVaribles.IDCliente, TXT0FechaId7.Text, RDBExento7, RDBvigente7)

            InsertaDocumento(8, clsVaribles.IDCliente, TXT0FechaId8.Text, RDBExento8, RDBvigente8)

            InsertaDocumento(9, clsVaribles.IDCliente, TXT0FechaId9.Text, RDBExento9, RDBvigente9)

            InsertaDocumento(10, clsVaribles.IDCliente, TXT0FechaId10.Text, RDBExento10, RDBvigente10)

            InsertaDocumento(11, clsVaribles.IDCliente, TXT0FechaId11.Text, RDBExento11, RDBvigente11)

            InsertaDocumento(12, clsVaribles.IDCliente, TXT0FechaId12.Text, RDBExento12, RDBvigente12)

            InsertaDocumento(13, clsVaribles.IDCliente, TXT0FechaId13.Text, RDBExento13, RDBvigente13)

            InsertaDocumento(14, clsVaribles.IDCliente, TXT0FechaId14.Text, RDBExento14, RDBvigente14)

            InsertaDocumento(15, clsVaribles.IDCliente, TXT0FechaId15.Text, RDBExento15, RDBvigente15)

            InsertaDocumento(16, clsVaribles.IDCliente, TXT0FechaId16.Text, RDBExento16, RDBvigente16)

            MsgBox("Operacion Satisfactoria")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Writes one checklist row keyed by client and item number. BuscaDatos is asked whether a row
    ''' for that pair exists, and the method then builds either an UPDATE of that row or an INSERT
    ''' of a new one. Both carry the same two derived values: the date from strINFechaID and the
    ''' compliance flag from the radio pair. Example: client 42, item 3, empty date, exento checked,
    ''' row present gives UPDATE KYC_CHECKLIST SET FECHA_VIGENCIA = NULL,CUMPLE = 1 WHERE idcliente
    ''' = 42 AND Id_DoctoCheckList = 3.
    ''' </summary>
    Public Sub InsertaDocumento(ByVal lngINDocumento As Long, ByVal lngINidcliente As Long, ByVal strINFechaID As String, ByVal RBExento As RadioButton, ByVal RBVigente As RadioButton)

        Dim clsRutinas As clsComplejo
        Dim strSQL As String
        ' A fresh clsComplejo is created on each call; the lookup and the write below both go
        ' through it.
        clsRutinas = New clsComplejo

        Try
            'Revisar si existe ya el registro, de ser así entonces solo actualizar
            If clsRutinas.BuscaDatos("SELECT 1 FROM KYC_CHECKLIST WHERE idcliente = " & lngINidcliente & " AND Id_DoctoCheckList = " & lngINDocumento) Then
                strSQL = "UPDATE KYC_CHECKLIST SET "
                ' An empty text box means no date, so the column is set to NULL rather than
                ' parsed. This is the state the exento handlers leave behind by clearing the box.
                If strINFechaID = "" Then
                    strSQL = strSQL & "FECHA_VIGENCIA = NULL,"
                Else
                    ' CDate parses the text in the current culture, the same culture the load
                    ' routine used to write it. Text it cannot parse throws into the Catch below
                    ' before anything is written for this item. The ObtenFecha result for the
                    ' 'yyyymmdd' pattern is wrapped in CONVERT style 112, which SQL Server reads
                    ' as unseparated year, month and day digits.
                    strSQL = strSQL & "FECHA_VIGENCIA = CONVERT(DATETIME,'" & clsRutinas.ObtenFecha(CDate(strINFechaID), "yyyymmdd") & "',112),"
                End If
                ' CUMPLE is 0 only when neither button of the pair is checked; exento and vigente
                ' both give 1. The flag alone therefore does not tell the two apart, and the load
                ' routine picks the button from whether FECHA_VIGENCIA is NULL.
                If RBExento.Checked = False And RBVigente.Checked = False Then
                    'Se desmarco
                    strSQL = strSQL & "CUMPLE = 0"
                Else
                    strSQL = strSQL & "CUMPLE = 1"
                End If
                ' Both key values are Longs appended as plain digits, so this WHERE clause names
                ' the same row the lookup above probed.
                strSQL = strSQL & " WHERE idcliente = " & lngINidcliente & " AND Id_DoctoCheckList = " & lngINDocumento
                clsRutinas.sbInserta(strSQL)
            Else
                'Insertar
                'Armar el SQL con lo de la pantalla y solo insertar
                strSQL = "INSERT INTO KYC_CHECKLIST (idcliente,Id_DoctoCheckList,FECHA_VIGENCIA,CUMPLE)"
                strSQL = strSQL & " VALUES ("
                strSQL = strSQL & lngINidcliente & "," & lngINDocumento & ","
                ' Same date rule as the UPDATE branch; the trailing comma is there because the
                ' flag follows.
                If strINFechaID = "" Then
                    strSQL = strSQL & "NULL,"
                Else
                    strSQL = strSQL & "CONVERT(DATETIME,'" & clsRutinas.ObtenFecha(CDate(strINFechaID), "yyyymmdd") & "',112),"
                End If
                ' Same flag rule as the UPDATE branch: 0 only when both buttons are cleared.
                If RBExento.Checked = False And RBVigente.Checked = False Then
                    'Se desmarco
                    strSQL = strSQL & "0"
                Else
                    strSQL = strSQL & "1"
                End If
                ' Example: client 42, item 7, empty date, vigente checked gives INSERT INTO
                ' KYC_CHECKLIST (idcliente,Id_DoctoCheckList,FECHA_VIGENCIA,CUMPLE) VALUES
                ' (42,7,NULL,1). On the next load such a row is shown as exento, because the load
                ' routine checks vigente only when a date is stored.
                strSQL = strSQL & ")"
                clsRutinas.sbInserta(strSQL)
            End If
        Catch ex As Exception
            ' Errors from the lookup, CDate or the write are shown here and not rethrown, so the
            ' caller goes on to the next item.
            MessageBox.Show("Error en Insercion del Documento : " & ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub
    ''' <summary>
    ''' Item 1: checking vigente shows Panel1, and unchecking it hides Panel1. Every later item
    ''' repeats this pattern with its own panel.
    ''' </summary>
    Private Sub RDBvigente_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RDBvigente.CheckedChanged

        If Me.RDBvigente.Checked = True Then
            Me.Panel1.Visible = True
        Else
            Me.Panel1.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Acts only when exento becomes checked. It then hides the item's panel and clears the date,
    ''' so a later save writes FECHA_VIGENCIA as NULL. Unchecking exento does nothing here; the
    ''' panel then follows the vigente handler.
    ''' </summary>
    Private Sub RDBExento_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RDBExento.CheckedChanged

        If Me.RDBExento.Checked = True Then
            Me.Panel1.Visible = False
            Me.TXT0FechaId.Text = ""
        End If

    End Sub


    ''' <summary>
    ''' Item 2 pairs with Panel4. From item 2 to item 12 the panel number is twice the item number.
    ''' </summary>
    Private Sub RDBvigente2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RDBvigente2.CheckedChanged

        If Me.RDBvigente2.Checked = True Then
            Me.Panel4.Visible = True
        Else
            Me.Panel4.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Load may set this button from the KYC_APODERADO check, which fires this handler and clears
    ''' TXT0FechaId2 before the stored rows are applied.
    ''' </summary>
    Private Sub RDBExento2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RDBExento2.CheckedChanged
        If Me.RDBExento2.Checked = True Then
            Me.Panel4.Visible = False
            Me.TXT0FechaId2.Text = ""
        End If
    End Sub

    Private Sub RDBvigente3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RDBvigente3.CheckedChanged
        If Me.RDBvigente3.Checked = True Then
            Me.Panel6.Visible = True
        Else
            Me.Panel6.Visible = False
        End If
    End Sub

    Private Sub RDBExento3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RDBExento3.CheckedChanged
        If Me.RDBExento3.Checked = True Then
            Me.Panel6.Visible = False
            Me.TXT0FechaId3.Text = ""
        End If
    End Sub

    Private Sub RDBvigente4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RDBvigente4.CheckedChanged

        If Me.RDBvigente4.Checked = True Then
            Me.Panel8.Visible = True
        Else
            Me.Panel8.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Load also presets this button from KYC_APODERADO, so the same hiding and clearing happens on
    ''' load for item 4.
    ''' </summary>
    Private Sub RDBExento4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RDBExento4.CheckedChanged

        If Me.RDBExento4.Checked = True Then
            Me.Panel8.Visible = False
            Me.TXT0FechaId4.Text = ""
        End If
    End Sub

    Private Sub RDBvigente5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RDBvigente5.CheckedChanged

        If Me.RDBvigente5.Checked = True Then
            Me.Panel10.Visible = True
        Else
            Me.Panel10.Visible = False
        End If

    End Sub

    Private Sub RDBExento5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RDBExento5.CheckedChanged

        If Me.RDBExento5.Checked = True Then
            Me.Panel10.Visible = False
            Me.TXT0FechaId5.Text = ""
        End If
    End Sub

    Private Sub RDBvigente6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RDBvigente6.CheckedChanged

        If Me.RDBvigente6.Checked = True Then
            Me.Panel12.Visible = True
        Else
            Me.Panel12.Visible = False
        End If
    End Sub

    Private Sub RDBExento6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RDBExento6.CheckedChanged

        If Me.RDBExento6.Checked = True Then
            Me.Panel12.Visible = False
            Me.TXT0FechaId6.Text = ""
        End If
    End Sub

    Private Sub RDBvigente7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RDBvigente7.CheckedChanged

        If Me.RDBvigente7.Checked = True Then
            Me.Panel14.Visible = True
        Else
            Me.Panel14.Visible = False
        End If
    End Sub

    Private Sub RDBExento7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RDBExento7.CheckedChanged

        If Me.RDBExento7.Checked = True Then
            Me.Panel14.Visible = False
            Me.TXT0FechaId7.Text = ""
        End If
    End Sub

    Private Sub RDBvigente8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RDBvigente8.CheckedChanged

        If Me.RDBvigente8.Checked = True Then
            Me.Panel16.Visible = True
        Else
            Me.Panel16.Visible = False
        End If
    End Sub

    Private Sub RDBExento8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RDBExento8.CheckedChanged

        If Me.RDBExento8.Checked = True Then
            Me.Panel16.Visible = False
            Me.TXT0FechaId8.Text = ""
        End If
    End Sub

    Private Sub RDBvigente9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RDBvigente9.CheckedChanged

        If Me.RDBvigente9.Checked = True Then
            Me.Panel18.Visible = True
        Else
            Me.Panel18.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Item 9 is preset on load from kyc_usoproducto; becoming checked hides Panel18 and clears
    ''' TXT0FechaId9.
    ''' </summary>
    Private Sub RDBExento9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RDBExento9.CheckedChanged

        If Me.RDBExento9.Checked = True Then
            Me.Panel18.Visible = False
            Me.TXT0FechaId9.Text = ""
        End If
    End Sub

    Private Sub RDBvigente10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RDBvigente10.CheckedChanged

        If Me.RDBvigente10.Checked = True Then
            Me.Panel20.Visible = True
        Else
            Me.Panel20.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Item 10 is preset on load from the producto12 column of kyc_usoproducto.
    ''' </summary>
    Private Sub RDBExento10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RDBExento10.CheckedChanged

        If Me.RDBExento10.Checked = True Then
            Me.Panel20.Visible = False
            Me.TXT0FechaId10.Text = ""
        End If
    End Sub

    Private Sub RDBvigente11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RDBvigente11.CheckedChanged

        If Me.RDBvigente11.Checked = True Then
            Me.Panel22.Visible = True
        Else
            Me.Panel22.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Item 11 is preset from the same producto12 condition as item 10, so both handlers fire
    ''' together on load.
    ''' </summary>
    Private Sub RDBExento11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RDBExento11.CheckedChanged

        If Me.RDBExento11.Checked = True Then
            Me.Panel22.Visible = False
            Me.TXT0FechaId11.Text = ""
        End If
    End Sub

    Private Sub RDBvigente12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RDBvigente12.CheckedChanged

        If Me.RDBvigente12.Checked = True Then
            Me.Panel24.Visible = True
        Else
            Me.Panel24.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Item 12 is preset on load from kyc_estructuraCorporativa; becoming checked hides Panel24 and
    ''' clears TXT0FechaId12.
    ''' </summary>
    Private Sub RDBExento12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RDBExento12.CheckedChanged

        If Me.RDBExento12.Checked = True Then
            Me.Panel24.Visible = False
            Me.TXT0FechaId12.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Opens FrmCal modally. ShowDialog blocks until that form closes, and only then is
    ''' clsVaribles.FechaComodin copied into the item's text box. The calendar form must therefore
    ''' leave its chosen value in that shared field, and whatever the field holds when the dialog
    ''' returns is copied.
    ''' </summary>
    Private Sub BTFecha_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTFecha.Click
        Dim fec As New FrmCal
        fec.ShowDialog()
        Me.TXT0FechaId.Text = clsVaribles.FechaComodin
    End Sub

    ''' <summary>
    ''' Same pattern for each item; the button, the text box and the item number must match.
    ''' </summary>
    Private Sub BTFecha2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTFecha2.Click
        Dim fec As New FrmCal
        fec.ShowDialog()
        Me.TXT0FechaId2.Text = clsVaribles.FechaComodin
    End Sub

    Private Sub BTFecha3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTFecha3.Click
        Dim fec As New FrmCal
        fec.ShowDialog()
        Me.TXT0FechaId3.Text = clsVaribles.FechaComodin
    End Sub

    Private Sub BTFecha4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTFecha4.Click
        Dim fec As New FrmCal
        fec.ShowDialog()
        Me.TXT0FechaId4.Text = clsVaribles.FechaComodin
    End Sub

    Private Sub BTFecha5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTFecha5.Click
        Dim fec As New FrmCal
        fec.ShowDialog()
        Me.TXT0FechaId5.Text = clsVaribles.FechaComodin
    End Sub

    Private Sub BTFecha6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTFecha6.Click
        Dim fec As New FrmCal
        fec.ShowDialog()
        Me.TXT0FechaId6.Text = clsVaribles.FechaComodin
    End Sub

    Private Sub BTFecha7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTFecha7.Click
        Dim fec As New FrmCal
        fec.ShowDialog()
        Me.TXT0FechaId7.Text = clsVaribles.FechaComodin
    End Sub

    Private Sub BTFecha8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTFecha8.Click
        Dim fec As New FrmCal
        fec.ShowDialog()
        Me.TXT0FechaId8.Text = clsVaribles.FechaComodin
    End Sub

    Private Sub BTFecha9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTFecha9.Click
        Dim fec As New FrmCal
        fec.ShowDialog()
        Me.TXT0FechaId9.Text = clsVaribles.FechaComodin
    End Sub

    ''' <summary>
    ''' Runs on the same click as Button9_Click, which handles BTFecha10.Click too but does nothing.
    ''' </summary>
    Private Sub BTFecha10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTFecha10.Click
        Dim fec As New FrmCal
        fec.ShowDialog()
        Me.TXT0FechaId10.Text = clsVaribles.FechaComodin
    End Sub

    Private Sub BTFecha11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTFecha11.Click
        Dim fec As New FrmCal
        fec.ShowDialog()
        Me.TXT0FechaId11.Text = clsVaribles.FechaComodin
    End Sub

    Private Sub BTFecha12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTFecha12.Click
        Dim fec As New FrmCal
        fec.ShowDialog()
        Me.TXT0FechaId12.Text = clsVaribles.FechaComodin
    End Sub

    ''' <summary>
    ''' Closing path. The first prompt decides whether to leave at all, and answering No keeps the
    ''' form open with nothing written. With Yes the form closes in every branch. The date question
    ''' is asked only when Load set clsVaribles.blnActualizaFecha, that is, when the stored
    ''' extension date is not today.
    ''' </summary>
    Private Sub BTCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTCancelar.Click

        Dim clsRutinas As clsComplejo
        Dim clsMyUtils As ClassMyUtils
        Dim lngCuenta As Object
        Dim lngConsecutivo As Long
        Dim lngDirCont As Object

        clsRutinas = New clsComplejo

        'marcar si se requiero actualizar la fecha
        If MessageBox.Show("¿Deseas salir de CheckList?", "ZENLERIO", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

            ' blnActualizaFecha is shared state that FrmDocChk_Load sets, and clears on a load
            ' error, so a form that failed to load never offers the update.
            If clsVaribles.blnActualizaFecha Then
                If MessageBox.Show("¿Deseas Actualizar la Fecha de Verificacion para este Cliente?", "ZENLERIO", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    'Actualizar la nueva fecha
                    clsMyUtils = New ClassMyUtils
                    Dim i As New clsComplejo
                    Dim strFecha As String
                    ' Now.Date drops the time of day, so only today's calendar date is written;
                    ' style 112 in the statement below reads the 'yyyymmdd' result.
                    strFecha = i.ObtenFecha(Now.Date, "yyyymmdd")
                    ' Stamps FECHA_PRORROGA on every checklist row of the client, not on a single
                    ' item; if the client has no rows yet, the UPDATE changes none. Load compares
                    ' the first returned row's FECHA_PRORROGA with today. So once that row carries
                    ' this stamp, the question is not asked again on the same day.
                    i.sbInserta("UPDATE KYC_CHECKLIST SET FECHA_PRORROGA = convert(datetime,'" & strFecha & "',112) WHERE idcliente = " & clsVaribles.IDCliente)
                    ' The account number is looked up in the cuenta table by client id; a DBNull
                    ' result selects the second audit text.
                    lngCuenta = clsRutinas.BuscaValores("no_cuenta", "cuenta", " idcliente = " & clsVaribles.IDCliente)
                    If Not IsDBNull(lngCuenta) Then
                        ' Both branches log with the same user, the same two codes and the
                        ' looked-up value; only the message text differs.
                        clsMyUtils.RT_Auditoria(clsVaribles.varUsuario, 3, 1, "Consulta de Checklist de cliente: " & lngCuenta)
                    Else
                        clsMyUtils.RT_Auditoria(clsVaribles.varUsuario, 3, 1, "Actualización de Checklit de cliente: " & lngCuenta)
                    End If
                End If

                ' Close runs whether or not the date update was accepted.
                Me.Close()
            Else
                Me.Close()
            End If

        Else

        End If

    End Sub

    ''' <summary>
    ''' Fills the form from the database in two passes. First it presets the exento buttons of items
    ''' 2, 4, 9, 10, 11 and 12 from related KYC tables; setting Checked fires the CheckedChanged
    ''' handlers, which hide the item's panel and clear its date. Then it reads every KYC_CHECKLIST
    ''' row for the client, and rows with a date or with cumple 1 set their item's button after the
    ''' presets. Last it sets the shared blnActualizaFecha flag that BTCancelar_Click reads.
    ''' </summary>
    Private Sub FrmDocChk_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '///////////////////////////////////////////////////

        Dim clsRutinas As clsComplejo
        Dim strSqlCadena As String
        Dim clsMyUtils As ClassMyUtils
        Dim strFecha As String
        Dim clsVerifica As clsComplejo

        Dim lngConsecutivo As Long
        Dim dtINFecha As Date
        Dim bdrDR As OleDbDataReader
        Dim objAny As Object
        Dim clsObjeto As clsComplejo

        Try

            'Recuperar los valores que ya estan grabados
            clsRutinas = New clsComplejo
            clsVerifica = New clsComplejo 'Validar los accordion de las tabs

            'VALIDAR SI EXISTE Al APODERADO COMO PF
            If clsVerifica.BuscaDatos("SELECT 1 FROM KYC_APODERADO WHERE idcliente = " & clsVaribles.IDCliente & " AND (poderesespeciales <> 0 or poderesgenerales <> 0)") Then
                Me.RDBExento2.Checked = True
            Else
                Me.RDBExento2.Checked = False
            End If

            'VALIDAR SI TIENE IDENTIFICACIONES DEL APODERADO
            clsVerifica = New clsComplejo 'Validar los accordion de las tabs
            ' Item 4 is preset exento when any apoderado row exists for the client, without the
            ' powers condition that item 2 uses.
            If clsVerifica.BuscaDatos("SELECT 1 FROM KYC_APODERADO WHERE idcliente = " & clsVaribles.IDCliente) Then
                Me.RDBExento4.Checked = True
            Else
                Me.RDBExento4.Checked = False
            End If

            'VALIDAR USO DE SERVICIOS - PRODUCTOS EXCLUSIVO
            clsVerifica = New clsComplejo 'Validar los accordion de las tabs
            ' Item 9 follows the producto4 column of kyc_usoproducto.
            If clsVerifica.BuscaDatos("SELECT 1 FROM kyc_usoproducto WHERE idcliente = " & clsVaribles.IDCliente & " AND producto4 <> 0") Then
                Me.RDBExento9.Checked = True
            Else
                Me.RDBExento9.Checked = False
            End If

            'VALIDAR USO DE SERVICIOS - PRODUCTOS EXCLUSIVO
            clsVerifica = New clsComplejo 'Validar los accordion de las tabs
            ' Items 10 and 11 run the same producto12 query, so both always receive the same
            ' preset.
            If clsVerifica.BuscaDatos("SELECT 1 FROM kyc_usoproducto WHERE idcliente = " & clsVaribles.IDCliente & " AND producto12 <> 0") Then
                Me.RDBExento10.Checked = True
            Else
                Me.RDBExento10.Checked = False
            End If

            'VALIDAR USO DE SERVICIOS - PRODUCTOS EXCLUSIVO
            clsVerifica = New clsComplejo 'Validar los accordion de las tabs
            If clsVerifica.BuscaDatos("SELECT 1 FROM kyc_usoproducto WHERE idcliente = " & clsVaribles.IDCliente & " AND producto12 <> 0") Then
                Me.RDBExento11.Checked = True
            Else
                Me.RDBExento11.Checked = False
            End If

            'VALIDAR ESTRUCTURA CORPORATIVA
            clsVerifica = New clsComplejo 'Validar los accordion de las tabs
            ' Item 12 is preset exento when any corporate structure row exists for the client.
            If clsVerifica.BuscaDatos("SELECT 1 FROM kyc_estructuraCorporativa WHERE idcliente = " & clsVaribles.IDCliente) Then
                Me.RDBExento12.Checked = True
            Else
                Me.RDBExento12.Checked = False
            End If

            ' All checklist rows of the client are loaded into the DataSet held by clsRutinas, and
            ' the code below reads them from ds.Tables(0).
            strSqlCadena = "SELECT * FROM KYC_CHECKLIST WHERE idcliente = " & clsVaribles.IDCliente
            clsRutinas.fdtDataSet(strSqlCadena)

            'Recuperar la fecha de re-ejecución
            If clsRutinas.ds.Tables(0).Rows.Count <> 0 Then
                lngConsecutivo = 0


                ' The extension date comes from the first row only; a NULL there is shown as the
                ' fallback value given in the code.
                If IsDBNull(clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("Fecha_prorroga")) Then
                    ' The string is converted to Date implicitly; day and month are both 01, so it
                    ' reads the same under day-first and month-first cultures.
                    dtINFecha = "01/01/1900"
                    Me.DTPfecha_vigencia.Value = dtINFecha
                Else
                    dtINFecha = clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("Fecha_prorroga")
                    Me.DTPfecha_vigencia.Value = dtINFecha

                End If

                ' Each row drives one item through its Id_DoctoCheckList, and ids outside 1 to 16
                ' match no Case and are skipped. Rows are applied in the order returned.
                For lngConsecutivo = 0 To clsRutinas.ds.Tables(0).Rows.Count - 1
                    Select Case clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("Id_DoctoCheckList")
                        Case 1
                            ' A row with no date checks exento only when cumple is 1; with cumple
                            ' 0, item 1 stays as the earlier steps left it. A row with a date
                            ' shows vigente with that date. Example: a NULL date with cumple 1
                            ' checks RDBExento, whose handler hides Panel1 and clears the box.
                            If IsDBNull(clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("fecha_vigencia")) Then
                                Me.TXT0FechaId.Text = ""
                                If clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("cumple") = 1 Then
                                    Me.RDBExento.Checked = True
                                Else
                                End If
                            Else
                                ' The Date value becomes text through VB's implicit conversion in
                                ' the current culture, which InsertaDocumento later parses back
                                ' with CDate. Checking RDBvigente afterwards shows Panel1 without
                                ' touching the text.
                                Me.TXT0FechaId.Text = clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("fecha_vigencia")
                                Me.RDBvigente.Checked = True
                            End If

                        Case 2
                            If IsDBNull(clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("fecha_vigencia")) Then
                                Me.TXT0FechaId2.Text = ""
                                If clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("cumple") = 1 Then
                                    Me.RDBExento2.Checked = True
                                Else
                                End If
                            Else
                                Me.TXT0FechaId2.Text = clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("fecha_vigencia")
                                Me.RDBvigente2.Checked = True
                            End If

                        Case 3
                            If IsDBNull(clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("fecha_vigencia")) Then
                                Me.TXT0FechaId3.Text = ""
                                If clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("cumple") = 1 Then
                                    Me.RDBExento3.Checked = True
                                Else
                                End If
                            Else
                                Me.TXT0FechaId3.Text = clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("fecha_vigencia")
                                Me.RDBvigente3.Checked = True
                            End If

                        Case 4
                            If IsDBNull(clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("fecha_vigencia")) Then
                                Me.TXT0FechaId4.Text = ""
                                If clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("cumple") = 1 Then
                                    Me.RDBExento4.Checked = True
                                Else
                                End If
                            Else
                                Me.TXT0FechaId4.Text = clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("fecha_vigencia")
                                Me.RDBvigente4.Checked = True
                            End If

                        Case 5
                            If IsDBNull(clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("fecha_vigencia")) Then
                                Me.TXT0FechaId5.Text = ""
                                If clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("cumple") = 1 Then
                                    ' Items 5, 6, 8 and 13 to 16 also clear exento explicitly when
                                    ' cumple is not 1. The other items leave the button unchanged,
                                    ' which keeps any preset from the first pass.
                                    Me.RDBExento5.Checked = True
                                Else
                                    Me.RDBExento5.Checked = False
                                End If
                            Else
                                Me.TXT0FechaId5.Text = clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("fecha_vigencia")
                                Me.RDBvigente5.Checked = True
                            End If

                        Case 6
                            If IsDBNull(clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("fecha_vigencia")) Then
                                Me.TXT0FechaId6.Text = ""
                                If clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("cumple") = 1 Then
                                    Me.RDBExento6.Checked = True
                                Else
                                    Me.RDBExento6.Checked = False
                                End If
                            Else
                                Me.TXT0FechaId6.Text = clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("fecha_vigencia")
                                Me.RDBvigente6.Checked = True
                            End If

                        Case 7
                            If IsDBNull(clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("fecha_vigencia")) Then
                                Me.TXT0FechaId7.Text = ""
                                If clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("cumple") = 1 Then
                                    Me.RDBExento7.Checked = True
                                Else
                                End If
                            Else
                                Me.TXT0FechaId7.Text = clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("fecha_vigencia")
                                Me.RDBvigente7.Checked = True
                            End If

                        Case 8
                            If IsDBNull(clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("fecha_vigencia")) Then
                                Me.TXT0FechaId8.Text = ""
                                If clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("cumple") = 1 Then
                                    Me.RDBExento8.Checked = True
                                Else
                                    Me.RDBExento8.Checked = False
                                End If
                            Else
                                Me.TXT0FechaId8.Text = clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("fecha_vigencia")
                                Me.RDBvigente8.Checked = True
                            End If

                        Case 9

                            clsObjeto = New clsComplejo
                            If IsDBNull(clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("fecha_vigencia")) Then
                                Me.TXT0FechaId9.Text = ""
                                ' For item 9, cumple 1 with no date confirms the preset, while
                                ' cumple 0 leaves whatever the kyc_usoproducto check set.
                                If clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("cumple") = 1 Then
                                    Me.RDBExento9.Checked = True
                                Else
                                End If
                            Else
                                Me.TXT0FechaId9.Text = clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("fecha_vigencia")
                                Me.RDBvigente9.Checked = True
                            End If

                        Case 10

                            clsObjeto = New clsComplejo
                            If IsDBNull(clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("fecha_vigencia")) Then
                                Me.TXT0FechaId10.Text = ""
                                If clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("cumple") = 1 Then
                                    Me.RDBExento10.Checked = True
                                Else
                                End If
                            Else
                                Me.TXT0FechaId10.Text = clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("fecha_vigencia")
                                Me.RDBvigente10.Checked = True
                            End If

                        Case 11

                            clsObjeto = New clsComplejo
                            If IsDBNull(clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("fecha_vigencia")) Then
                                Me.TXT0FechaId11.Text = ""
                                If clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("cumple") = 1 Then
                                    Me.RDBExento11.Checked = True
                                Else
                                End If
                            Else
                                Me.TXT0FechaId11.Text = clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("fecha_vigencia")
                                Me.RDBvigente11.Checked = True
                            End If

                        Case 12

                            clsObjeto = New clsComplejo
                            If IsDBNull(clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("fecha_vigencia")) Then
                                Me.TXT0FechaId12.Text = ""
                                If clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("cumple") = 1 Then
                                    Me.RDBExento12.Checked = True
                                Else
                                End If
                            Else
                                Me.TXT0FechaId12.Text = clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("fecha_vigencia")
                                Me.RDBvigente12.Checked = True
                            End If

                        Case 13
                            If IsDBNull(clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("fecha_vigencia")) Then
                                Me.TXT0FechaId13.Text = ""
                                If clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("cumple") = 1 Then
                                    Me.RDBExento13.Checked = True
                                Else
                                    Me.RDBExento13.Checked = False
                                End If
                            Else
                                Me.TXT0FechaId13.Text = clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("fecha_vigencia")
                                Me.RDBvigente13.Checked = True
                            End If

                        Case 14
                            If IsDBNull(clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("fecha_vigencia")) Then
                                Me.TXT0FechaId14.Text = ""
                                If clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("cumple") = 1 Then
                                    Me.RDBExento14.Checked = True
                                Else
                                    Me.RDBExento14.Checked = False
                                End If
                            Else
                                Me.TXT0FechaId14.Text = clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("fecha_vigencia")
                                Me.RDBvigente14.Checked = True
                            End If

                        Case 15
                            If IsDBNull(clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("fecha_vigencia")) Then
                                Me.TXT0FechaId15.Text = ""
                                If clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("cumple") = 1 Then
                                    Me.RDBExento15.Checked = True
                                Else
                                    Me.RDBExento15.Checked = False
                                End If
                            Else
                                Me.TXT0FechaId15.Text = clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("fecha_vigencia")
                                Me.RDBvigente15.Checked = True
                            End If

                        Case 16
                            If IsDBNull(clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("fecha_vigencia")) Then
                                Me.TXT0FechaId16.Text = ""
                                If clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("cumple") = 1 Then
                                    Me.RDBExento16.Checked = True
                                Else
                                    Me.RDBExento16.Checked = False
                                End If
                            Else
                                Me.TXT0FechaId16.Text = clsRutinas.ds.Tables(0).Rows(lngConsecutivo).Item("fecha_vigencia")
                                Me.RDBvigente16.Checked = True
                            End If
                    End Select
                Next

                'verifica si la fecha de re-ejecución no es hoy
                If clsRutinas.ObtenFecha(dtINFecha, "yyyymmdd") <> clsRutinas.ObtenFecha(Now.Date, "yyyymmdd") Then
                    clsVaribles.blnActualizaFecha = True
                Else
                    clsVaribles.blnActualizaFecha = False
                End If

            Else
                ' No checklist rows: the fallback date is shown, and the same comparison with
                ' today sets the flag.
                dtINFecha = "01/01/1900"
                Me.DTPfecha_vigencia.Value = dtINFecha
                If clsRutinas.ObtenFecha(dtINFecha, "yyyymmdd") <> clsRutinas.ObtenFecha(Now.Date, "yyyymmdd") Then
                    clsVaribles.blnActualizaFecha = True
                Else
                    clsVaribles.blnActualizaFecha = False
                End If

            End If

        Catch ex As Exception
            ' A load error clears the flag, so closing the form does not offer the date update
            ' after a failed load.
            clsVaribles.blnActualizaFecha = False
            MessageBox.Show("Error al cargar el CheckList : " & ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub


    ''' <summary>
    ''' Items 13 and 14 follow the same calendar pattern as items 1 to 12.
    ''' </summary>
    Private Sub BTFecha13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTFecha13.Click
        Dim fec As New FrmCal
        fec.ShowDialog()
        Me.TXT0FechaId13.Text = clsVaribles.FechaComodin
    End Sub

    Private Sub BTFecha14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTFecha14.Click
        Dim fec As New FrmCal
        fec.ShowDialog()
        Me.TXT0FechaId14.Text = clsVaribles.FechaComodin
    End Sub

    ''' <summary>
    ''' Items 13 to 16 fall outside the doubling pattern of panel numbers: 13 uses Panel42, 14
    ''' Panel39, 15 Panel45 and 16 Panel48.
    ''' </summary>
    Private Sub RDBvigente13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RDBvigente13.CheckedChanged

        If Me.RDBvigente13.Checked = True Then
            Me.Panel42.Visible = True
        Else
            Me.Panel42.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Like the other exento handlers, this acts only on becoming checked. Item 13 has no preset in
    ''' the first load pass, so it changes only through a stored row or the user.
    ''' </summary>
    Private Sub RDBExento13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RDBExento13.CheckedChanged

        If Me.RDBExento13.Checked = True Then
            Me.Panel42.Visible = False
            Me.TXT0FechaId13.Text = ""
        End If
    End Sub

    Private Sub RDBvigente14_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RDBvigente14.CheckedChanged

        If Me.RDBvigente14.Checked = True Then
            Me.Panel39.Visible = True
        Else
            Me.Panel39.Visible = False
        End If
    End Sub

    Private Sub RDBExento14_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RDBExento14.CheckedChanged

        If Me.RDBExento14.Checked = True Then
            Me.Panel39.Visible = False
            Me.TXT0FechaId14.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Empty handler for dragging over the close button; no drag behaviour is added here.
    ''' </summary>
    Private Sub BTCancelar_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles BTCancelar.DragOver

    End Sub

    Private Sub BTFecha15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTFecha15.Click
        Dim fec As New FrmCal
        fec.ShowDialog()
        Me.TXT0FechaId15.Text = clsVaribles.FechaComodin
    End Sub

    ''' <summary>
    ''' Item 15 shows or hides Panel45 with its vigente button, the same way as the earlier items.
    ''' </summary>
    Private Sub RDBvigente15_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RDBvigente15.CheckedChanged

        If Me.RDBvigente15.Checked = True Then
            Me.Panel45.Visible = True
        Else
            Me.Panel45.Visible = False
        End If
    End Sub

    Private Sub RDBExento15_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RDBExento15.CheckedChanged

        If Me.RDBExento15.Checked = True Then
            Me.Panel45.Visible = False
            Me.TXT0FechaId15.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Item 16 shows or hides Panel48 with its vigente button.
    ''' </summary>
    Private Sub RDBvigente16_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RDBvigente16.CheckedChanged

        If Me.RDBvigente16.Checked = True Then
            Me.Panel48.Visible = True
        Else
            Me.Panel48.Visible = False
        End If
    End Sub

    Private Sub RDBExento16_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RDBExento16.CheckedChanged

        If Me.RDBExento16.Checked = True Then
            Me.Panel48.Visible = False
            Me.TXT0FechaId16.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Last calendar button; item 16 is also the last item that BTActuaizar_Click saves.
    ''' </summary>
    Private Sub BTFecha16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTFecha16.Click
        Dim fec As New FrmCal
        fec.ShowDialog()
        Me.TXT0FechaId16.Text = clsVaribles.FechaComodin
    End Sub

End Class
