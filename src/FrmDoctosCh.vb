''' <summary>
''' Lets the user review and record, per client, which identity documents in a checklist have been
''' delivered, storing one KYC_Checklist row per client and document. Load fills the client labels
''' and the checked list LSTDoctos with the documents for the client's person type plus the common
''' ones, ticking each from stored data, and sets blnActualizaFecha from a date returned alongside.
''' Clicking an item copies its stored row into the radio buttons and date box and shows Panel4. The
''' update button then updates or inserts that row, and the close button may stamp today as the
''' extension date for all of the client's rows.
''' </summary>
Public Class FrmDoctosCh

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTApo.Click

    End Sub

    ''' <summary>
    ''' Nothing is loaded when IDCliente is 0, so the list stays empty and blnActualizaFecha keeps
    ''' whatever value it already had.
    ''' </summary>
    Private Sub FrmDoctosCh_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim myConsulta As New clsComplejo
        Dim myRow As System.Data.DataRow
        Dim lsstrSQL, strfechaparaconsulta As String
        Try
            'checa si hay cliente
            If IDCliente <> 0 Then
                '*** Lee Información del cliente para la lista Box
                'cliente
                If TipoPersona = 1 Then
                    ' Person type 1 shows the three name parts joined by spaces, while type 2 uses
                    ' only nombre as the full name.
                    lsstrSQL = "SELECT c.nombre + ' ' + c.apaterno + ' ' + c.amaterno as Nombre,cta.no_cuenta "
                ElseIf TipoPersona = 2 Then
                    lsstrSQL = "SELECT c.nombre as Nombre,cta.no_cuenta "
                End If


                ' The join with cuenta can return several rows for one client, and only the first
                ' row's name and account number are shown.
                lsstrSQL += " FROM Cliente c,cuenta cta"
                lsstrSQL += " WHERE c.idcliente = " & IDCliente
                lsstrSQL += " AND c.idcliente = cta.idcliente"


                myConsulta.fdtDataSet(lsstrSQL)

                If myConsulta.ds.Tables(0).Rows.Count() <> 0 Then
                    myRow = Nothing
                    myRow = myConsulta.ds.Tables(0).Rows(0)
                    LBLCliente.Text = myRow("Nombre")
                    LBLCuenta.Text = myRow("no_cuenta")

                End If


                '*** LLenaLista Box de Checklist
                myRow = Nothing
                ' A fresh clsComplejo is used so that its ds holds only the checklist rows and not
                ' the client query's result.
                myConsulta = New clsComplejo

                lsstrSQL = "SELECT ID_DoctoCheckList clave,Nombre nombre "
                lsstrSQL += " FROM DoctosChecklist "

                'todos los doctos (que sean de las personas) + los que son 0(default)
                lsstrSQL += " WHERE tipopersona in ( " & TipoPersona & ",0)"

                ' Ordering matters because the loop below pairs list index i with row i of ds;
                ' sbLlenaLista runs this same query, so both hold the documents in the same order.
                lsstrSQL += " ORDER BY ID_DoctoCheckList "

                myConsulta.fdtDataSet(lsstrSQL)

                If myConsulta.ds.Tables(0).Rows.Count() <> 0 Then
                    'LLena lista
                    myConsulta.sbLlenaLista(lsstrSQL, LSTDoctos)

                    'Pinta Checklist de acuerdo a Doctos
                    For i As Integer = 0 To (LSTDoctos.Items.Count - 1)
                        'obtiene al idcliente con el ID_DoctoCheckList
                        myRow = myConsulta.ds.Tables(0).Rows(i)
                        ' The client, document key and strfechaparaconsulta are passed for each
                        ' document; after the loop the test below uses whatever value
                        ' strfechaparaconsulta holds.
                        LSTDoctos.SetItemChecked(i, myConsulta.VerificaCheckList(IDCliente, myRow("clave"), strfechaparaconsulta))
                    Next


                    '*** muestra el mensaje de fecha de prorroga
                    If strfechaparaconsulta <> "" Then
                        ' Both dates go through ObtenFecha with the same format. When the strings
                        ' differ, the flag is set so that closing offers to stamp the extension
                        ' date, and the picker shows the stored date; when strfechaparaconsulta
                        ' was never given a value, VB compares Nothing as equal to "", so the flag
                        ' is False.
                        If myConsulta.ObtenFecha(Now, "yyyymmdd") <> myConsulta.ObtenFecha(strfechaparaconsulta, "yyyymmdd") Then
                            blnActualizaFecha = True
                            DTPfecha_vigencia.Value = strfechaparaconsulta
                        Else
                            blnActualizaFecha = False
                        End If
                    Else
                        blnActualizaFecha = False
                    End If


                Else


                End If
            End If
        Catch ex As System.Exception
            ' Any failure is only reported; the form stays open with whatever labels and items
            ' were already filled.
            MessageBox.Show("error en Lectura de la Forma; FrmDoctosCh_Load: " & ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the panel's values for the selected document. It updates the KYC_Checklist row when
    ''' one exists for this client and document and inserts one otherwise. With no item selected,
    ''' GetItemChecked(-1) throws and the catch below reports it.
    ''' </summary>
    Private Sub BTActuaizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTActuaizar.Click
        Dim myConsulta As New clsComplejo
        Dim lsstrSQL As String
        Dim myRow As System.Data.DataRow
        Dim intCambiaTipoDoc As Integer
        Dim lsstrExistDoc As String
        Dim bitvigente, bitExento As Integer
        Dim clsUtilerias As New ClassMyUtils
        Try

            lsstrExistDoc = "SELECT * "
            lsstrExistDoc += " FROM KYC_Checklist "
            lsstrExistDoc += " WHERE idcliente = " & IDCliente
            lsstrExistDoc += " AND Id_DoctoCheckList = " & LSTDoctos.SelectedValue

            ' Replaces the instance created above so that ds holds only this existence check.
            myConsulta = New clsComplejo
            myConsulta.fdtDataSet(lsstrExistDoc)

            If myConsulta.ds.Tables(0).Rows.Count() <> 0 Then

                lsstrSQL = "UPDATE  KYC_Checklist SET  "

                If TXT0FechaId.Text <> "" Then
                    ' An empty date box leaves the stored fecha_vigencia untouched on update,
                    ' while the insert path writes NULL. CDate parses the text in the current
                    ' culture, and style 112 tells SQL Server the string is yyyymmdd. The trailing
                    ' comma is needed because the vigente clause always follows.
                    lsstrSQL += " fecha_vigencia = CONVERT(DATETIME,'" & myConsulta.ObtenFecha(CDate(TXT0FechaId.Text), "yyyymmdd") & "',112) ,"
                End If

                ' Each radio button becomes a 0/1 column; for example, a checked RDBvigente
                ' appends " vigente = 1,".
                bitvigente = 0
                If RDBvigente.Checked Then
                    bitvigente = 1
                Else
                    bitvigente = 0
                End If
                lsstrSQL += " vigente = " & bitvigente & ","

                bitExento = 0
                If RDBExento.Checked Then
                    bitExento = 1
                Else
                    bitExento = 0
                End If
                lsstrSQL += " exento = " & bitExento & ","

                intCambiaTipoDoc = 0
                If RDBOriginal.Checked Then
                    intCambiaTipoDoc = 1
                Else
                    intCambiaTipoDoc = 0
                End If
                lsstrSQL += " original = " & intCambiaTipoDoc & ","


                intCambiaTipoDoc = 0
                If RDBCopia.Checked Then
                    intCambiaTipoDoc = 1
                Else
                    intCambiaTipoDoc = 0
                End If
                lsstrSQL += " copia = " & intCambiaTipoDoc & ","

                intCambiaTipoDoc = 0
                ' cumple comes from the list item's own check mark, not from a radio button.
                If LSTDoctos.GetItemChecked(LSTDoctos.SelectedIndex) Then
                    intCambiaTipoDoc = 1
                Else
                    intCambiaTipoDoc = 0
                End If
                lsstrSQL += " cumple = " & intCambiaTipoDoc

                ' The invariant culture keeps the slashes and digits fixed, so the dd/MM/yyyy text
                ' matches SQL Server style 103, which reads day before month.
                lsstrSQL += ", fecha_prorroga = convert(datetime,'" & DTPfecha_vigencia.Value.Date().ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "',103)"

                lsstrSQL += " WHERE idcliente = " & IDCliente
                lsstrSQL += " AND Id_DoctoCheckList = " & LSTDoctos.SelectedValue
                ' The WHERE clause uses the same client and document keys as the existence query,
                ' so only that one row changes.
                myConsulta.sbModifica2(lsstrSQL)


                'inserta en auditoria
                clsUtilerias.RT_Auditoria(varUsuario, 3, 1, "Actualización Checklist de IdCliente: " & IDCliente)

                MessageBox.Show("Actualizacion Realizada con Exito ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)


                ' Only the date box is cleared after an update; the radio buttons keep their
                ' values, unlike after an insert.
                TXT0FechaId.Text = ""
            Else

                lsstrSQL = "INSERT INTO KYC_Checklist "
                ' The value list built below must follow this exact column order: the two keys,
                ' fecha_vigencia, the four flags in the listed order, fecha_prorroga, cumple, then
                ' the user, machine and server time.
                lsstrSQL += " (idcliente,Id_DoctoCheckList,fecha_vigencia,vigente,exento,original,copia,fecha_prorroga,cumple,AUDUSRID,AUDMAQUINA,AUDFECHRA)"
                lsstrSQL += " VALUES ("
                lsstrSQL += IDCliente & ","
                lsstrSQL += LSTDoctos.SelectedValue & ","


                If TXT0FechaId.Text <> "" Then
                    lsstrSQL += " CONVERT(DATETIME,'" & myConsulta.ObtenFecha(CDate(TXT0FechaId.Text), "yyyymmdd") & "',112) ,"
                Else
                    ' NULL is written when no validity date was entered.
                    lsstrSQL += " NULL,"
                End If

                intCambiaTipoDoc = 0
                If RDBvigente.Checked Then
                    intCambiaTipoDoc = 1
                Else
                    intCambiaTipoDoc = 0
                End If
                lsstrSQL += intCambiaTipoDoc & ","

                intCambiaTipoDoc = 0
                If RDBExento.Checked Then
                    intCambiaTipoDoc = 1
                Else
                    intCambiaTipoDoc = 0
                End If
                lsstrSQL += intCambiaTipoDoc & ","

                intCambiaTipoDoc = 0
                If RDBOriginal.Checked Then
                    intCambiaTipoDoc = 1
                Else
                    intCambiaTipoDoc = 0
                End If
                lsstrSQL += intCambiaTipoDoc & ","

                intCambiaTipoDoc = 0
                If RDBCopia.Checked Then
                    intCambiaTipoDoc = 1
                Else
                    intCambiaTipoDoc = 0
                End If
                lsstrSQL += intCambiaTipoDoc & ","
                ' On insert the extension date is sent as yyyymmdd with style 112, whereas the
                ' update path sends dd/MM/yyyy with style 103.
                lsstrSQL += " CONVERT(DATETIME,'" & myConsulta.ObtenFecha(DTPfecha_vigencia.Value, "yyyymmdd") & "',112),"

                intCambiaTipoDoc = 0
                If LSTDoctos.GetItemChecked(LSTDoctos.SelectedIndex) Then
                    intCambiaTipoDoc = 1
                Else
                    intCambiaTipoDoc = 0
                End If
                ' Single quotes in the Windows user and machine names are doubled so they stay
                ' inside their SQL literals. The audit timestamp is the server's GETDATE.
                lsstrSQL += intCambiaTipoDoc & ",'" & My.User.Name.Replace("'", "''") & "','" & My.Computer.Name.Replace("'", "''") & "',GETDATE())"

                myConsulta.sbInserta(lsstrSQL)

                MessageBox.Show("Actualizacion Realizada con Exito ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)

                'inserta en auditoria
                clsUtilerias.RT_Auditoria(varUsuario, 3, 1, "Inserción Checklist de IdCliente: " & IDCliente)

                ' Resets every panel control after an insert so the next document starts from a
                ' blank state.
                TXT0FechaId.Text = ""
                RDBvigente.Checked = False
                RDBExento.Checked = False
                RDBCopia.Checked = False
                RDBOriginal.Checked = False
                DTPfecha_vigencia.Value = Now
            End If

            'Desactiva Panel
            Panel4.Visible = False
        Catch ex As System.Exception
            MessageBox.Show("error en Boton Actualizar: " & ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Hides the panel without writing anything, and the controls keep their values for the next
    ''' item clicked.
    ''' </summary>
    Private Sub BTCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTCancelar.Click
        'Desactiva Panel
        Panel4.Visible = False
    End Sub

    ''' <summary>
    ''' The four action buttons share this hover pattern: blue while the mouse moves over them and
    ''' MidnightBlue once it leaves.
    ''' </summary>
    Private Sub BTApo_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BTApo.MouseMove
        Dim btnBoton As Button
        btnBoton = CType(sender, Button)
        btnBoton.BackColor = Color.Blue
    End Sub

    ''' <summary>
    ''' Answering No to the first prompt keeps the form open. After Yes, the form closes whether or
    ''' not the date question is asked or accepted.
    ''' </summary>
    Private Sub BTCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTCerrar.Click
        If MessageBox.Show("¿Deseas salir de CheckList?", "ZENLERIO", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

            If blnActualizaFecha = True Then
                If MessageBox.Show("¿Deseas Actualizar la Fecha de Varificacion para este Cliente?", "ZENLERIO", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Dim objclsUtilerias As ClassMyUtils
                    objclsUtilerias = New ClassMyUtils
                    Dim objclsConsulta As New clsComplejo

                    ' This UPDATE has no document filter, so it sets FECHA_PRORROGA to the
                    ' server's current date on every checklist row of the client.
                    objclsConsulta.sbInserta("UPDATE KYC_CHECKLIST SET FECHA_PRORROGA = GETDATE() WHERE idcliente = " & IDCliente)
                    objclsUtilerias.RT_Auditoria(varUsuario, 3, 1, "Inserción Checklist de IdCliente: " & IDCliente)
                End If
                Me.Close()
            Else
                Me.Close()
            End If
        Else

        End If
    End Sub

    Private Sub BTCerrar_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BTCerrar.MouseMove
        Dim btnBoton As Button
        btnBoton = CType(sender, Button)
        btnBoton.BackColor = Color.Blue
    End Sub

    Private Sub BTCancelar_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BTCancelar.MouseMove
        Dim btnBoton As Button
        btnBoton = CType(sender, Button)
        btnBoton.BackColor = Color.Blue
    End Sub

    Private Sub BTActuaizar_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BTActuaizar.MouseMove
        Dim btnBoton As Button
        btnBoton = CType(sender, Button)
        btnBoton.BackColor = Color.Blue
    End Sub

    ''' <summary>
    ''' Restores the normal button colour after the blue hover colour set on MouseMove.
    ''' </summary>
    Private Sub BTActuaizar_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BTActuaizar.MouseLeave
        Dim btnBoton As Button
        btnBoton = CType(sender, Button)
        btnBoton.BackColor = Color.MidnightBlue
    End Sub

    Private Sub BTCancelar_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BTCancelar.MouseLeave
        Dim btnBoton As Button
        btnBoton = CType(sender, Button)
        btnBoton.BackColor = Color.MidnightBlue
    End Sub

    Private Sub BTApo_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BTApo.MouseLeave
        Dim btnBoton As Button
        btnBoton = CType(sender, Button)
        btnBoton.BackColor = Color.MidnightBlue
    End Sub

    Private Sub BTCerrar_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BTCerrar.MouseLeave
        Dim btnBoton As Button
        btnBoton = CType(sender, Button)
        btnBoton.BackColor = Color.MidnightBlue
    End Sub

    ''' <summary>
    ''' Loads the stored row of the clicked document into the panel and shows it. When there is no
    ''' row, or a column is NULL, the controls keep the values left by the previous item, so the
    ''' panel can show another document's state.
    ''' </summary>
    Private Sub LSTDoctos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LSTDoctos.Click
        Dim myConsulta As New clsComplejo
        Dim lsstrSQL As String
        Dim myRow As System.Data.DataRow


        If LSTDoctos.Items.Count() <= 0 Then
            Exit Sub
        End If

        lsstrSQL = "SELECT * "
        lsstrSQL += " FROM KYC_Checklist "
        lsstrSQL += " WHERE idcliente = " & IDCliente
        lsstrSQL += " AND Id_DoctoCheckList = " & LSTDoctos.SelectedValue

        myConsulta.fdtDataSet(lsstrSQL)

        If myConsulta.ds.Tables(0).Rows.Count() <> 0 Then
            myRow = myConsulta.ds.Tables(0).Rows(0)

            'Asigna fecha
            If Not IsDBNull(myRow("fecha_vigencia")) Then
                ' The stored date is turned into text in the current culture, and the update
                ' button later parses it back with CDate.
                TXT0FechaId.Text = myRow("fecha_vigencia")
            Else
                TXT0FechaId.Text = ""
            End If


            'Checa checklist
            If Not IsDBNull(myRow("vigente")) Then
                ' Any nonzero value counts as checked, not only 1.
                If myRow("vigente") = 0 Then
                    RDBvigente.Checked = False
                Else
                    RDBvigente.Checked = True
                End If
            Else
                'si no esta checado deja como esta y sale
            End If

            If Not IsDBNull(myRow("exento")) Then
                If myRow("exento") = 0 Then
                    RDBExento.Checked = False
                Else
                    RDBExento.Checked = True
                End If
            Else
                'si no esta checado deja como esta y sale
            End If

            If Not IsDBNull(myRow("original")) Then
                If myRow("original") = 0 Then
                    RDBOriginal.Checked = False
                Else
                    RDBOriginal.Checked = True
                End If
            Else
                'si no esta checado deja como esta y sale
            End If

            If Not IsDBNull(myRow("copia")) Then
                If myRow("copia") = 0 Then
                    RDBCopia.Checked = False
                Else
                    RDBCopia.Checked = True
                End If
            Else
                'si no esta checado deja como esta y sale
            End If

        End If

        'Actiiva panel
        Panel4.Visible = True
    End Sub

    Private Sub LSTDoctos_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LSTDoctos.SelectedIndexChanged

    End Sub

    Private Sub LSTDoctos_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LSTDoctos.DoubleClick

    End Sub

    Private Sub BTCerrar_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles BTCerrar.Validated

    End Sub

    Private Sub LSTDoctos_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LSTDoctos.EnabledChanged

    End Sub

    Private Sub LSTDoctos_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles LSTDoctos.HandleDestroyed

    End Sub

    Private Sub LSTDoctos_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles LSTDoctos.Validated

    End Sub

    Private Sub LSTDoctos_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles LSTDoctos.ItemCheck
        ' Runs before the new check state is applied. It matches the checked item's exact text
        ' and forces Original for that document.
        If LSTDoctos.GetItemText(LSTDoctos.Items.Item(e.Index)) = "Tarjeta de Firma (Crédito)" Then
            RDBOriginal.Checked = True
        End If
    End Sub

    Private Sub LSTDoctos_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LSTDoctos.SelectedValueChanged

    End Sub

    Private Sub LSTDoctos_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles LSTDoctos.Validating

    End Sub

    Private Sub LSTDoctos_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles LSTDoctos.MouseEnter

    End Sub

    Private Sub LSTDoctos_BackColorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LSTDoctos.BackColorChanged

    End Sub

    ''' <summary>
    ''' Opens the calendar modally and then copies FechaComodin into the date box, so whatever
    ''' FrmCal leaves there becomes the validity date text.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTFecha.Click
        Dim Formcal As New FrmCal
        Formcal.ShowDialog()
        TXT0FechaId.Text = FechaComodin
    End Sub

    ''' <summary>
    ''' Panel5 is visible only while "vigente" is checked.
    ''' </summary>
    Private Sub RDBvigente_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RDBvigente.CheckedChanged
        If RDBvigente.Checked = True Then
            Panel5.Visible = True
        Else
            Panel5.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Marking a document exempt clears the validity date, so an update keeps the stored
    ''' fecha_vigencia and an insert writes NULL. Unchecking it changes nothing.
    ''' </summary>
    Private Sub RDBExento_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RDBExento.CheckedChanged
        If RDBExento.Checked = True Then
            TXT0FechaId.Text = ""
            Panel5.Visible = False
        Else

        End If
    End Sub
End Class
