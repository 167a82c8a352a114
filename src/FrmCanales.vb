Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports C1.Win.C1TrueDBGrid
Public Class FrmCanales

    ''' <summary>
    ''' On load the grid is filled from sp_ConsultarCanal with argument 0. Name and active flag are
    ''' locked so nothing can be edited until a mode button enables them, and the key box gets
    ''' focus.
    ''' </summary>
    Private Sub FrmCanales_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cs As New clsComplejo
        Dim clsCata As New ClassCatalogos
        Panel.Visible = False
        Me.Text = "Canales"
        Panel.Visible = True
        ' GridMaster_DoubleClick reads columns named CLAVE, Nombre and ACTIVO by name, so the
        ' result set loaded here has to supply them.
        clsCata.LlenaGrid("sp_ConsultarCanal 0", Me.GridMaster)
        txtNombre.Enabled = False
        chkActivo.Enabled = False
        txtClave.Focus()
    End Sub

    ''' <summary>
    ''' Maps a toolbar button's caption to a mode stored in varProceso, which the save handlers
    ''' later upper-case to pick a branch. "Desactivar" stores "Eliminar", which only clears Activo
    ''' and keeps the row. "Salir" closes the form.
    ''' </summary>
    Private Sub tlbCorteCaja_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs)
        Dim cs As New clsComplejo
        Select Case e.Button.Text
            Case "Agregar"
                txtClave.Enabled = True
                txtClave.ReadOnly = False
                txtClave.Text = ""
                txtNombre.Text = ""
                varProceso = "Agregar"
                txtClave.Focus()
                txtClave.Visible = True
                txtNombre.Enabled = True
                chkActivo.Enabled = True
            Case "Actualizar"
                varProceso = "Actualizar"
                txtClave.Enabled = False
                txtNombre.Enabled = True
                chkActivo.Enabled = True
            Case "Desactivar"
                varProceso = "Eliminar"
                txtClave.Enabled = False
                txtNombre.Enabled = False
            Case "Salir"
                Me.Close()
        End Select
    End Sub

    Private Sub GridMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridMaster.Click
    End Sub
    ''' <summary>
    ''' Loads the chosen row into the fields, keeps them all locked and enables BtnEditar, so a row
    ''' has to be loaded before update mode can be entered.
    ''' </summary>
    Private Sub GridMaster_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridMaster.DoubleClick
        Dim str As String
        txtClave.Text = Me.GridMaster.Columns("CLAVE").Value
        txtNombre.Text = Me.GridMaster.Columns("Nombre").Value
        chkActivo.Checked = Me.GridMaster.Columns("ACTIVO").Value
        ' The alias is not among the grid columns, so it is looked up in Cat_Canal by the row's
        ' IdCanal.
        TXTAlias.Text = New clsComplejo().BuscaValores("AliasId", "Cat_Canal", "IdCanal = " & txtClave.Text) & ""
        'cargar campos 
        txtClave.Visible = True
        txtClave.Enabled = False
        txtNombre.Enabled = False
        TXTAlias.Enabled = False
        chkActivo.Enabled = False
        str = ""
        txtClave.Enabled = False

        BtnEditar.Enabled = True

    End Sub
    ''' <summary>
    ''' Add mode uses the key the user typed as IdCanal, after checking that no row has it. Update
    ''' rewrites name and Activo, and delete only sets Activo to 0. Each successful branch writes an
    ''' audit entry through RT_Auditoria. Afterwards the grid is reloaded from a direct query.
    ''' </summary>
    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim cs As New clsComplejo
        Dim cQuery As String
        Dim clsUtilis As New ClassMyUtils
        Dim lAuditoria As Long
        Dim csAudit As New clsComplejo
        Dim MySQL As String
        Dim clsCata As ClassCatalogos
        ' UCase lets the mixed-case mode texts match these cases. Any other value matches no case,
        ' so only the refresh below runs.
        Select Case UCase(varProceso)
            Case "AGREGAR"
                txtClave.Enabled = True
                'Agregar
                If txtClave.Text = "" Then
                    MessageBox.Show("Es Necesario Introducir Clave del Canal ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                If txtNombre.Text = "" Then
                    MessageBox.Show("Es Necesario Introducir el Nombre del Canal ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                ' A True result from BuscaDatos means a row with this key exists, so the insert is
                ' refused.
                cQuery = "SELECT IdCanal FROM Cat_Canal WHERE IdCanal = " & txtClave.Text
                If cs.BuscaDatos(cQuery) = True Then
                    MessageBox.Show("La clave del Canal ya existe en el catalogo ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                Else 'se inserta el Registro
                    cQuery = "INSERT INTO  Cat_Canal(IdCanal,Canal,AliasId,Activo) VALUES ("
                    ' Single quotes are doubled so they stay inside the SQL literals. CheckState
                    ' goes in as its number: Unchecked 0, Checked 1, Indeterminate 2. For example,
                    ' key 7, name O'Neil, empty alias and checked build VALUES (7,'O''Neil','',1).
                    cQuery = cQuery & txtClave.Text & ",'" & Replace(txtNombre.Text, "'", "''") & "','" & Replace(TXTAlias.Text, "'", "''") & "'," & chkActivo.CheckState & ")"
                    cs.sbInserta(cQuery)
                    ' The add branch passes 5 as the second audit argument, while update and
                    ' deactivate pass 15.
                    clsUtilis.RT_Auditoria(varUsuario, 5, 1, txtNombre.Text)
                    MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If
            Case "ACTUALIZAR"
                If txtClave.Text = "" Then
                    MessageBox.Show("Es Necesario Introducir la Clave del canal ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                If txtNombre.Text = "" Then
                    MessageBox.Show("Es Necesario Introducir el Nombre del Canal ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                cQuery = "UPDATE Cat_Canal SET "
                cQuery = cQuery & " Canal = '" & Replace(txtNombre.Text, "'", "''") & "',Activo = " & chkActivo.CheckState
                cQuery = cQuery & " where IdCanal = " & txtClave.Text
                cs.sbInserta(cQuery)
                clsUtilis.RT_Auditoria(varUsuario, 15, 1, txtNombre.Text)
                MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                cs = New clsComplejo
            Case "ELIMINAR"
                If txtClave.Text = "" Then
                    MessageBox.Show("Es Necesario Introducir el Número  del Canal ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                Else 'se inserta el Registro
                    cQuery = "UPDATE Cat_Canal SET ACTIVO = 0 where IdCanal = " & txtClave.Text
                    cs.sbInserta(cQuery)
                    clsUtilis.RT_Auditoria(varUsuario, 15, 1, txtNombre.Text)
                    MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
        End Select
        BtnOk.Enabled = False

        clsCata = New ClassCatalogos
        GridMaster.DataSource = Nothing
        ' Aliasing IdCanal as CLAVE and Canal as NOMBRE keeps the by-name column lookups in
        ' GridMaster_DoubleClick working after this refresh.
        MySQL = "SELECT IdCanal CLAVE, Canal NOMBRE,ACTIVO FROM Cat_Canal ORDER BY Canal"
        clsCata.LlenaGrid(MySQL, Me.GridMaster)
        clsCata.sbLimpiaControlesEsp(Panel)
    End Sub

    ''' <summary>
    ''' Each keystroke goes through ValidaCampos with "numeros", and the returned character replaces
    ''' the typed one. The queries put txtClave.Text unquoted into IdCanal comparisons, so it is
    ''' expected to hold a number.
    ''' </summary>
    Private Sub txtClave_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtClave.KeyPress
        Dim cs As New clsComplejo
        e.KeyChar = cs.ValidaCampos("numeros", e.KeyChar)
    End Sub

    Private Sub txtClave_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtClave.TextChanged
    End Sub

    ''' <summary>
    ''' Save handler behind BtnOk, driven by varProceso. Additions pass NULL as the key to
    ''' sp_CargarCanal, since BtnConsulta leaves the key box read-only, and duplicates are checked
    ''' by name rather than key.
    ''' </summary>
    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Dim cs As New clsComplejo
        Dim cQuery As String
        Dim clsUtilis As New ClassMyUtils
        Dim lAuditoria As Long
        Dim csAudit As New clsComplejo
        Dim MySQL As String
        Dim clsCata As ClassCatalogos
        Select Case UCase(varProceso)
            Case "AGREGAR"
                txtClave.Enabled = True
                'Agregar
                If txtNombre.Text = "" Then
                    MessageBox.Show("Es Necesario Introducir el Nombre ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtNombre.Focus()
                    Exit Sub
                End If
                ' Duplicates are detected on the Canal name, so this path refuses a second channel
                ' with the same name. The message text still speaks of the key.
                cQuery = "SELECT CANAL FROM Cat_Canal WHERE CANAL = '" & Replace(txtNombre.Text(), "'", "''") & "'"
                If cs.BuscaDatos(cQuery) = True Then
                    MessageBox.Show("La clave del canal ya Existe en el Catalogo ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtNombre.Focus()
                    Exit Sub
                Else 'se inserta el Registro
                    ' For example, name Norte unchecked builds sp_CargarCanal NULL,'Norte',0. The
                    ' alias box is not sent when adding.
                    cQuery = "sp_CargarCanal NULL,'" & Replace(txtNombre.Text, "'", "''") & "'," & chkActivo.CheckState
                    cs.sbInserta(cQuery)
                End If
            Case "ACTUALIZAR"
                If txtNombre.Text = "" Then
                    MessageBox.Show("Es Necesario Introducir el Nombre del canal ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtNombre.Focus()
                    Exit Sub
                Else 'Se actualizan los datos
                    ' Update calls the same procedure with the existing key, then a separate
                    ' statement stores the alias. NULLIF turns an empty alias box into NULL
                    ' instead of an empty string.
                    cQuery = "sp_CargarCanal " & txtClave.Text & ",'" & Replace(txtNombre.Text, "'", "''") & "'," & chkActivo.CheckState
                    cs.sbInserta(cQuery)
                    cQuery = "UPDATE Cat_Canal SET AliasId = NULLIF('" & Replace(TXTAlias.Text, "'", "''") & "', '') where IdCanal = " & txtClave.Text
                    csAudit.sbInserta(cQuery)
                    ' The audit text joins lsValAnt, which is held outside this method, with the
                    ' new values. For example, it gives "... | Valores Nuevos: IdCanal: 3, Canal =
                    ' Sur,Activo = 1,aliasid = S".
                    clsUtilis.RT_Auditoria(varUsuario, 15, 1, lsValAnt & " | Valores Nuevos: IdCanal: " & txtClave.Text & ", Canal = " & txtNombre.Text & ",Activo = " & chkActivo.CheckState & ",aliasid = " & TXTAlias.Text)
                    'Se inserta en la auditoria
                    MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    cs = New clsComplejo
                End If
            Case "ELIMINAR"
                If txtClave.Text = "" Then
                    MessageBox.Show("Es Necesario Introducir el Numero  del Canal ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                Else 'se inserta el Registro
                    ' The key is quoted here as a string literal, unlike the unquoted comparison
                    ' in btnAceptar_Click. This branch writes no audit entry.
                    cQuery = "UPDATE Cat_Canal SET ACTIVO = 0 where IdCanal = '" & Replace(txtClave.Text, "'", "''") & "'"
                    cs.sbInserta(cQuery)
                    MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
        End Select
        ' Every branch that reaches this point returns the form to a locked, empty state. BtnOk
        ' stays disabled until BtnConsulta or BtnEditar enables it again, and the grid is reloaded
        ' with the call used on load. A validation Exit Sub skips all of this, leaving the fields
        ' editable for correction.
        BtnOk.Enabled = False

        clsCata = New ClassCatalogos
        GridMaster.DataSource = Nothing
        MySQL = "sp_ConsultarCanal 0"
        clsCata.LlenaGrid(MySQL, Me.GridMaster)
        txtNombre.Text = ""
        chkActivo.Checked = False
        chkActivo.Enabled = False
        txtNombre.Enabled = False
        txtClave.Text = ""
    End Sub
    ''' <summary>
    ''' Switches the loaded row into update mode for BtnOk_Click. The key stays locked because it
    ''' identifies the row the update statements target.
    ''' </summary>
    Private Sub BtnEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditar.Click
        varProceso = "Actualizar"
        txtClave.Enabled = False
        txtNombre.Enabled = True
        chkActivo.Enabled = True
        TXTAlias.Enabled = True
        BtnOk.Enabled = True
        BtnEditar.Enabled = False
        txtNombre.Focus()
    End Sub
    ''' <summary>
    ''' Starts a new entry by setting varProceso to "Agregar". It clears name, alias and the active
    ''' flag and makes the key box read-only, because BtnOk_Click adds with a NULL key.
    ''' </summary>
    Private Sub BtnConsulta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnConsulta.Click
        txtClave.Enabled = True
        txtClave.ReadOnly = True
        txtClave.Text = ""
        txtNombre.Text = ""
        varProceso = "Agregar"
        BtnOk.Enabled = True
        txtClave.Visible = True
        txtNombre.Enabled = True
        chkActivo.Enabled = True
        chkActivo.Checked = False
        TXTAlias.Enabled = True
        TXTAlias.Clear()
        BtnEditar.Enabled = False
        txtNombre.Focus()
    End Sub
    ''' <summary>
    ''' Closes the form without saving, so any values typed since the last BtnOk are discarded.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
