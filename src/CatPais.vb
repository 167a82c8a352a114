''' <summary>
''' Maintains a country catalogue: classification and organism combos and two grids are filled from
''' stored-procedure calls through clsComplejo, a country row can be picked for editing, and edits
''' are saved as a stored-procedure command string. The "Agregar" and "Actualizar" toolbar buttons
''' move GroupBox2 and enable the name boxes. Actualizar is set only by the update button and
''' cleared on accept, and it decides whether double-clicking the classification grid sets the
''' combo. Saving asks for confirmation, validates and writes, then reloads every combo and grid
''' through sbIniciaForma.
''' </summary>
Public Class CatPais

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

#End Region

    Private clCmpOrg As New clsComplejo
    Private clCmpOrg1 As New clsComplejo
    Private clCmpOrg2 As New clsComplejo
    Private clCmpClas As New clsComplejo
    Private Actualizar As Boolean


    ''' <summary>
    ''' Buttons are told apart by caption text, so changing a caption silently drops its case. Add
    ''' and update move the group box to y=208, while load and picking a country row put it at 184.
    ''' </summary>
    Private Sub tlbCorteCaja_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbCorteCaja.ButtonClick

        Select Case e.Button.Text
            Case "Agregar"

                Me.GroupBox2.Location = New System.Drawing.Point(112, 208)
                ' Clearing txtClave makes fbValidaGrabar send -1 as the country key, which is how
                ' a new record is requested.
                Call Limpiar()
                Call Habilita(True)
            Case "Actualizar"
                Me.GroupBox2.Location = New System.Drawing.Point(112, 208)
                Call Habilita(True)
                Actualizar = True
            Case "Salir"
                Call Me.Close()
        End Select
    End Sub


    Private Sub Limpiar()
        Me.txtClave.Text = ""
        Me.txtNombre.Text = ""
        Me.txtNombreIngles.Text = ""
    End Sub

    ''' <summary>
    ''' Only the two name boxes are switched, and txtClave is never enabled here.
    ''' </summary>
    Private Sub Habilita(ByVal Bandera As Boolean)
        Me.txtNombre.Enabled = Bandera
        Me.txtNombreIngles.Enabled = Bandera
    End Sub
    Private Sub sbAlias()

    End Sub

    Private Sub CatPais_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.GroupBox2.Location = New System.Drawing.Point(112, 184)

        Call sbIniciaForma() 'Limpia los controles de la pantalla.
    End Sub

    ''' <summary>
    ''' Columns set to width 0 stay in the grid but are hidden. grdPaises column 0 holds the key and
    ''' column 4 the status text read on double-click, and grsClasPais column 1 holds the
    ''' classification id read by grsClasPais_DblClick. The fill calls sit outside the Try, so only
    ''' width errors are caught.
    ''' </summary>
    Private Sub sbIniciaForma()
        Call clCmpClas.sbLlenaCombo("spListaClasPais", cmbClasificacion)
        Call clCmpOrg1.sbLlenaCombo("spListaOrganismos", cmbOrganismo)
        Call clCmpOrg2.sbLlenaMSFGrid("spGridPais 0", grdPaises)
        Call clCmpOrg.sbLlenaMSFGrid("spGridPaisClasificacion 0", grsClasPais)
        Try
            With Me.grdPaises
                .ColWidth(0) = 0
                .ColWidth(1) = 1500
                .ColWidth(2) = 3200
                .ColWidth(3) = 3800
                .ColWidth(4) = 0
            End With

            With Me.grsClasPais
                .ColWidth(0) = 0
                .ColWidth(1) = 0
                .ColWidth(2) = 3200
            End With

        Catch ex As Exception
            MessageBox.Show("Error en CatPais; sbIniciaForma: " & ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End Try
    End Sub

    ''' <summary>
    ''' Answering No leaves everything unchanged, and a successful save reloads all lists so the
    ''' grid shows the new row.
    ''' </summary>
    Private Sub sbGuardar()

        Dim intRes As DialogResult
        intRes = MessageBox.Show("Desea guardar los cambios? ", "ZENLERIO", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If intRes = DialogResult.No Then
            Exit Sub
        End If
        Dim strMensaje As String
        If fbValidaGrabar() = True Then
            strMensaje = "Datos guardados correctamente"
            Call sbIniciaForma()
        Else
            strMensaje = "Los datos no fueron guardados"
        End If
        MsgBox(strMensaje, MsgBoxStyle.Information, "Cliente")

    End Sub

    ''' <summary>
    ''' Returns True only after every check passes and the write call returns. For example, an empty
    ''' key with organism 3, classification 2, active, and names Cote d'Ivoire and Ivory Coast
    ''' gives: spGrabaCatPais -1, 3, 15, 2, 'Cote d''Ivoire', 'Ivory Coast', 1.
    ''' </summary>
    Private Function fbValidaGrabar() As Boolean

        Dim lngPais, lngClasif, lngOrganismo, lngEstado As Integer
        Dim strNombre, strNombreIngles, strSentencia As String
        Dim clComp As New clsComplejo
        ' Any runtime error, such as CInt on a non-numeric SelectedValue or a failure inside
        ' sbGuardaModifica, jumps to LblError and returns False.
        On Error GoTo LblError

        fbValidaGrabar = False

        If Me.cmbClasificacion.SelectedIndex = -1 Then
            MsgBox("Clasificación no válida", MsgBoxStyle.Information, "Cliente")
            Exit Function
        End If

        If Me.cmbOrganismo.SelectedIndex = -1 Then
            MsgBox("Organismo no válido", MsgBoxStyle.Information, "Cliente")
            Exit Function
        End If

        If Len(Me.txtClave.Text) = 0 Then
            lngPais = -1
        Else
            ' Val reads only leading digits, so "12a" becomes 12 and "abc" becomes 0.
            lngPais = CInt(Val(Me.txtClave.Text))
        End If

        lngClasif = CInt(Me.cmbClasificacion.SelectedValue)
        lngOrganismo = CInt(Me.cmbOrganismo.SelectedValue)
        lngEstado = CInt(IIf(Me.chkActivo.Checked, 1, 0))
        strNombre = Me.txtNombre.Text.Trim
        strNombreIngles = Me.txtNombreIngles.Text.Trim
        If Len(strNombre.Trim) = 0 Then
            MsgBox("Nombre no válido", MsgBoxStyle.Information, "Cliente")
            Exit Function
        End If

        If Len(strNombreIngles.Trim) = 0 Then
            MsgBox("Nombre inglés no válido", MsgBoxStyle.Information, "Cliente")
            Exit Function
        End If

        strSentencia = ""
        strSentencia += "spGrabaCatPais "
        strSentencia += lngPais & ", "
        strSentencia += lngOrganismo & ", "
        strSentencia += 15 & ", "
        strSentencia += lngClasif & ", '"
        ' Single quotes are doubled so names containing an apostrophe stay inside the quoted SQL
        ' literal.
        strSentencia += strNombre.Replace("'", "''") & "', '"
        strSentencia += strNombreIngles.Replace("'", "''") & "', "
        strSentencia += CStr(lngEstado)
        clComp.sbGuardaModifica(strSentencia)

        Return True
LblError:
        Return False
    End Function

    ''' <summary>
    ''' Each value is read by moving .Col on the current row and then reading .Text. The
    ''' classification grid is reloaded for this country's key before the names are copied.
    ''' </summary>
    Private Sub grdPaises_DblClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdPaises.DblClick
        With Me.grdPaises
            .Col = 0
            Me.txtClave.Text = .Text
            .Col = 1
            Call clCmpOrg.sbLlenaMSFGrid("spGridPaisClasificacion " & Me.txtClave.Text.Trim, grsClasPais)
            With Me.grsClasPais
                .ColWidth(0) = 0
                .ColWidth(1) = 0
                .ColWidth(2) = 4000
            End With
            .Col = 2
            Me.txtNombre.Text = .Text
            .Col = 3
            Me.txtNombreIngles.Text = .Text
            .Col = 4
            ' Only the exact text "Activo" checks the box, and any other status clears it.
            If .Text = "Activo" Then
                Me.chkActivo.Checked = True
            Else
                Me.chkActivo.Checked = False
            End If
        End With

        Call Habilita(True)
        Me.GroupBox2.Location = New System.Drawing.Point(112, 184)
    End Sub

    ''' <summary>
    ''' Only acts in update mode. It reads the hidden id in column 1 and selects the combo item with
    ''' that value.
    ''' </summary>
    Private Sub grsClasPais_DblClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grsClasPais.DblClick
        If Actualizar = True Then
            Me.GroupBox2.Location = New System.Drawing.Point(112, 208)
            Dim lngClasificacion As Integer
            With Me.grsClasPais
                .Col = 1
                lngClasificacion = CInt(.Text)
                cmbClasificacion.SelectedValue = lngClasificacion
            End With
        End If


    End Sub

    ''' <summary>
    ''' Errors are ignored here. Each selection change reloads grdPaises with only the countries of
    ''' the chosen classification.
    ''' </summary>
    Private Sub cmbClasificacion_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbClasificacion.SelectedIndexChanged
        On Error Resume Next
        Dim strClasif As String
        Dim clCmpClasif As New clsComplejo

        strClasif = "spGridPais " & Me.cmbClasificacion.SelectedValue
        Call clCmpClasif.sbLlenaMSFGrid(strClasif, grdPaises)
    End Sub

    ''' <summary>
    ''' An empty txtClave means no country row has been double-clicked or the form was cleared for
    ''' adding.
    ''' </summary>
    Private Sub btnAliasPais_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAliasPais.Click

        If Me.txtClave.Text <> "" Then
            sbAlias()
        Else
            MessageBox.Show("Debe Selecionar un elemento", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Update mode ends before the save, even if the user declines or validation fails.
    ''' </summary>
    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        Actualizar = False
        Call sbGuardar()
    End Sub

End Class
