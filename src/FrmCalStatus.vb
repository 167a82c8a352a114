''' <summary>
''' Shows one restricted-list client record and lets the user set its status and comment, then
''' writes the change back and audits it. The caller fills the public string fields (pb through
''' pbIdFigura, fecha, Comentario) before showing the form. Load copies them into the text boxes and
''' selects the status whose key equals pb5. Saving checks that a comment and a status are present,
''' updates the listacliente row matched by both the restricted-list ID and the figura ID, and then
''' records an audit entry.
''' </summary>
Public Class FrmCalStatus
    Dim clCmpOrg As New clsComplejo
    Public pb, pb1, pb2, pb3, pb4, pb5, pbNomFigura, pb7, pb8, pb9, pb10, fecha, Comentario, pbIdFigura As String
    Dim das As DataSet


    ''' <summary>
    ''' Finds an item by moving SelectedIndex to each entry and comparing the displayed Text, so the
    ''' combo's selection changes along the way and stays on the match, or on the last item. Returns
    ''' 0 when nothing matches or the combo is empty, which cannot be told apart from a match at
    ''' index 0.
    ''' </summary>
    Public Function Buscaindice(ByVal nomvariabl As String, ByVal ocombo As ComboBox) As Integer
        Dim i As Integer
        Dim pos As Integer = 0

        For i = 0 To ocombo.Items.Count - 1
            ocombo.SelectedIndex = i

            If ocombo.Text = nomvariabl Then
                pos = i
                Exit For
            End If
        Next
        Return pos

    End Function

    Private Sub CatStatus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call sbIniciaForma()

        Call clCmpOrg.sbLlenaCombo("select descStatus as nombre,Id_status as clave from status",
                                   Me.cmbstatus)

        txtpersonaboletinada.Text = pb
        txtporcentaje.Text = pb1
        txtorganismo.Text = pb2
        txtpais.Text = pb3
        txtclientenombre.Text = pb7
        txtnic.Text = pb4
        txtestatus.Text = pb8
        txtfecha.Text = fecha
        txtidlistarestringida.Text = pb9
        txtcomentarios.Text = Comentario
        ' pb5 must be numeric text; CInt throws otherwise, for example on an empty string.
        cmbstatus.SelectedValue = CInt(pb5)
        txtNomFigura.Text = pbNomFigura
        TxtId_Figura.Text = pbIdFigura
    End Sub

    ''' <summary>
    ''' Binds the combo to das's "Status" table using the same nombre/clave column names as the load
    ''' query.
    ''' </summary>
    Private Sub LlenoCmb()
        cmbstatus.DataBindings.Clear()
        cmbstatus.DataBindings.Add("selectedtext", das, "pb11")
        cmbstatus.DataSource = das.Tables("Status")
        cmbstatus.DisplayMember = "nombre"
        cmbstatus.ValueMember = "clave"
    End Sub

    Private Sub sbIniciaForma()

    End Sub

    Private Sub btnInsertar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInsertar.Click
        Try


            Dim ClaseMe As New ClassMyUtils
            Dim vlstrsql As String
            Dim cll As New clsComplejo
            Dim clmun23 As New clsComplejo
            Dim dass As New DataSet
            Dim cllinfo As String
            Dim varest As Integer
            Dim varesl As String

            If txtcomentarios.Text = "" Then
                MessageBox.Show("Es Necesario Introducir el Comentario ", "ZENLERIO", MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
                txtcomentarios.Focus()
                Exit Sub
            End If

            If cmbstatus.Text = "" Then
                MessageBox.Show("Es Necesario Introducir el Status ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                cmbstatus.Focus()
                Exit Sub
            End If

            ' The value comes from the clave column, so it is numeric and is concatenated into the
            ' SQL unquoted.
            varest = cmbstatus.SelectedValue
            varesl = "'"

            vlstrsql = "UPDATE listacliente "
            ' Single quotes are doubled so the comment stays one SQL string literal.
            vlstrsql = vlstrsql & "SET Comentario  = '" & txtcomentarios.Text.Replace("'", "''") & "', "
            vlstrsql = vlstrsql & "id_Status = " & varest & ", "
            vlstrsql = vlstrsql & "status = '" & cmbstatus.Text.Replace("'", "''") & "', "
            ' Convert style 112 stores the server date as yyyymmdd text.
            vlstrsql = vlstrsql & "fechaCambio= Convert(VARCHAR, GETDATE(), 112)  "
            ' CLng throws on a non-numeric ID; the Catch below reports it and the form stays open.
            vlstrsql = vlstrsql & "Where ID_ListaRestringida = " & CLng(txtidlistarestringida.Text) & " "
            vlstrsql = vlstrsql & "and id_figura=" & CLng(TxtId_Figura.Text)


            cll.sbGuardaModifica(vlstrsql)
            cllinfo = "Modificacion Lista Restringida "
            ' A whitespace-only comment passes the earlier check, but it leaves both the ID and
            ' the comment out of the audit text.
            If txtcomentarios.Text.Trim <> "" Then cllinfo = cllinfo & " ID=" & txtidlistarestringida.Text.Trim
            If txtcomentarios.Text.Trim <> "" Then cllinfo = cllinfo & " comentario=" & Me.txtcomentarios.Text.Trim

            If cmbstatus.Text.Trim <> "" Then cllinfo = cllinfo & "  cambio de status=" & Me.cmbstatus.Text.Trim
            cllinfo = cllinfo & " IdFigura= " & TxtId_Figura.Text.Trim
            cllinfo = cllinfo & " NomFigura= " & txtNomFigura.Text.Trim

            ' Caps the audit text at 8000 characters.
            cllinfo = Mid(cllinfo.Trim, 1, 8000)
            ' Runs only after sbGuardaModifica returns without throwing.
            ClaseMe.RT_Auditoria(clsVaribles.varUsuario, 115, My.Computer.Name, "MIND CLIENTE", cllinfo)

            MessageBox.Show("Datos Guardados correctamente", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub btncancelar_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancelar.Click
        Me.Close()
    End Sub

    Private Sub txtcomentarios_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtcomentarios.KeyPress
        ' Enter (13) is swallowed by replacing it with Chr(0), so it adds nothing to the comment.
        If Asc(e.KeyChar) = 13 Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Sub CreateMyMultilineTextBox()
        Dim TextBox1 As New TextBox
        TextBox1.Multiline = True
        TextBox1.ScrollBars = ScrollBars.Vertical

        ' With AcceptsReturn and AcceptsTab off, Enter and Tab go to the form instead of being
        ' typed into the multiline box.
        TextBox1.AcceptsReturn = False
        TextBox1.AcceptsTab = False

        TextBox1.WordWrap = True
    End Sub
End Class
