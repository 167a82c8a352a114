' Edits one named catalog, and the aliases of its entries, by building stored-procedure text and
' sending it through the Command helper. The form title, with "á" replaced by "a", chooses the
' catalog: Load finds it in a hidden combo, fills the entry combo and grid, and loads the current
' row into the edit fields. A toolbar button sets TipoOperacion (1 add, 2 update, 3 delete or
' reactivate) and prepares the fields, and Aceptar confirms and saves. The bolAlias flag switches
' these steps between the catalog grid and the alias grid, while grid selection keeps Id_Comodin,
' Id_Catalgo and the name fields in step with the chosen row.
Imports System.Data.SqlClient
Imports System.Data
Imports System.Windows.Forms

Public Class frmCatalogosBinarios
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Shared helper: spsql holds the statement text, Lee opens dtReader for reading, and Ejecuta
    ''' sends a statement.
    ''' </summary>
    Private Command As New Command
    Private LlenaCombo As New LlenaCombo
    Private LlenaGrid As New LlenaGrid
    Private ValidaTexto As New ValidaTexto
    Public strTag As String
    ''' <summary>
    ''' Next codes, read from the "Maximo" column of the consecutive procedures and proposed in the
    ''' code boxes when adding.
    ''' </summary>
    Dim MaximoCatalogo As Integer
    Dim MaximoaAlias As Integer
    ''' <summary>
    ''' Catalog name used to find the catalog, passed into procedure calls with quotes doubled, and
    ''' compared to choose grid layout, extra field and audit calls.
    ''' </summary>
    Dim NombreCatalogo As String
    ''' <summary>
    ''' Caption of the last toolbar button pressed; lowercased into confirmation prompts and
    ''' uppercased to choose audit calls.
    ''' </summary>
    Dim DesOperacion As String
    Dim dtCatalogos As New DataTable
    Dim dtRegCatalogos As New DataTable
    Dim dtGrid As New DataTable
    Dim dtGridAlias As New DataTable
    Dim vwGrid As View
    ''' <summary>
    ''' Values of the selected catalog row: column 0 entry code, 1 catalog id, 2 name, 3 active
    ''' flag.
    ''' </summary>
    Dim Id_Comodin As Integer, Id_Catalgo As Integer, Nombre As String, NombreAlias As String, Activo As Integer
    Dim InsertaActivo As Integer
    ''' <summary>
    ''' Fifth column (index 4) of the catalog grid, then the txtExtra text or "N/A" when saving.
    ''' </summary>
    Dim CuartoCampo As Object
    ''' <summary>
    ''' True while the alias panel is open; the toolbar, Aceptar and Cancelar branch on it.
    ''' </summary>
    Dim bolAlias As Boolean = False
    ''' <summary>
    ''' Sent as the last argument of both save procedures.
    ''' </summary>
    Dim TipoOperacion As Int16
    Dim Id_Alias As Integer
    Dim DesAlias As String

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    ''' <summary>
    ''' Buttons are told apart by caption. CargarInformacion renames the third button "Activar" for
    ''' inactive rows, so both of its captions lead to operation 3.
    ''' </summary>
    Private Sub tlbCorteCaja_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbCatUnuarios.ButtonClick
        DesOperacion = e.Button.Text
        Select Case e.Button.Text
            Case "Agregar"
                AgregarCat(1)
            Case "Actualizar"
                SetSelectedIndex(dtgAlias)
                AgregarCat(2)
            Case "Eliminar"
                AgregarCat(3)
            Case "Activar"
                AgregarCat(3)
            Case "Salir"
                Me.Close()
        End Select

    End Sub
    Private Sub frmCatalogosBinarios_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RbtnActivo.Enabled = False
        cboRegCat.Visible = True
        cboRegCat.Visible = False
        Me.StartPosition = FormStartPosition.CenterScreen
        ' Only "á" is replaced, so names such as "Actividad Económica" keep their accents and
        ' still match the comparisons in AparienciaGrid.
        NombreCatalogo = Replace(Me.Text, "á", "a")
        Me.LlenaCombo.LlenaData("spcbDatosCombo  'Catalogos'", Me.cboCatalogos, Me.dtCatalogos)
        Dim Indice As Integer
        ' Selects each item in turn until its text equals the catalog name; if none matches, the
        ' last item stays selected.
        For Indice = 0 To Me.cboCatalogos.Items.Count - 1
            Me.cboCatalogos.SelectedIndex = Indice
            If Me.cboCatalogos.Text = Me.NombreCatalogo Then
                Me.cboCatalogos.SelectedValue = Me.cboCatalogos.SelectedValue
                Exit For
            End If
        Next
        Me.cboCatalogos.Visible = False
        ' Actualizar loads the grid from cboCatalogos.SelectedValue, so it must run after the
        ' search loop has positioned the combo.
        Actualizar()
        SetSelectedIndex(dtgCat)
        ' Row 0 is passed, so for "Catalogos" and "Productos" the grid must already hold at least
        ' one row here.
        Me.EtiquetaExtra(Me.NombreCatalogo, 0)
        Me.txtCat.Text = Me.cboCatalogos.Text
        ' Later overwritten by column 1 whenever a catalog row is loaded.
        Me.Id_Catalgo = Me.cboCatalogos.SelectedValue
    End Sub
    ''' <summary>
    ''' Returns the form to catalog browse mode: resets layout and enabled states, refills combo and
    ''' grid, restyles, and reloads the current row. It also serves as cancel and as the step after
    ''' a save.
    ''' </summary>
    Private Sub Actualizar()
        Me.pnlCatalgo.Enabled = True
        Me.pnlAlias.Visible = False
        Me.Location = New Point(250, 150)
        Me.Size = New Size(469, 330)
        Me.txtCat.Enabled = True
        Me.txtComodin.Enabled = True
        Me.RbtnActivo.Enabled = False
        Me.dtgCat.Enabled = True
        Me.cboRegCat.Visible = True
        Me.cboRegCat.Enabled = True
        Me.LlenaCombo.LlenaData("spcbDatosCombo  '" & Replace(Me.NombreCatalogo & "", "'", "''") & "'", Me.cboRegCat, Me.dtRegCatalogos)
        ' The catalog id is appended unquoted as a numeric argument.
        Me.LlenaGrid.LlenaData("spcbDatosGridCatalogos " & Me.cboCatalogos.SelectedValue, Me.dtgCat, Me.dtGrid)
        Me.AparienciaGrid(Me.dtgCat, 1)
        SetSelectedIndex(dtgCat)
        Me.btnAlias.Enabled = True
    End Sub
    ''' <summary>
    ''' Load rebuilds NombreCatalogo from Me.Text, so the name set here reaches Load with "á"
    ''' replaced.
    ''' </summary>
    Public Sub Entrar(ByVal NombreCatalgog As String)
        Me.Text = NombreCatalgog
        NombreCatalogo = NombreCatalgog
    End Sub
    ''' <summary>
    ''' Toggles alias mode; pnlBotones is moved between panels so the same Aceptar and Cancelar
    ''' buttons serve both modes.
    ''' </summary>
    Private Sub AsignaAlias(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAlias.Click
        If bolAlias = True Then
            bolAlias = False
            Me.btnAlias.Text = "Alias ..."
            Me.pnlCatalgo.Controls.Add(Me.pnlBotones)
            Actualizar()
        Else
            bolAlias = True
            Me.btnAlias.Text = "Salir Alias"
            Me.pnlBotones.Location = New Point(328, 8)
            Me.pnlDatosAlias.Controls.Add(Me.pnlBotones)
            Me.Size = New Size(470, 560)
            Me.pnlAlias.Visible = True
            Me.cboRegCat.Visible = False
            ' Copied before the combo is hidden, so the alias panel shows the entry selected in
            ' catalog mode.
            Me.txtNombre.Text = Me.cboRegCat.Text
            Me.pnlCatalgo.Enabled = False
            ActualizarAlias()
            SetSelectedIndex(dtgAlias)
            Me.Location = New Point(250, 70)
        End If
    End Sub
    Private Sub ActualizarAlias()
        ' For catalog 3 and entry 12 the text is "spcbDatosGridAliasCat 3,12".
        Me.LlenaGrid.LlenaData("spcbDatosGridAliasCat " & Me.Id_Catalgo.ToString & "," & Me.Id_Comodin.ToString, dtgAlias, dtGridAlias)
        Me.AparienciaGrid(Me.dtgAlias, 2)
    End Sub
    ''' <summary>
    ''' Prepares the fields for the chosen operation; only an alias deletion is sent to the database
    ''' from here, every other change waits for Aceptar.
    ''' </summary>
    Private Sub AgregarCat(ByVal Operacion As Integer)
        Try
            Me.TipoOperacion = Operacion
            If bolAlias = False Then
                Me.dtgCat.Enabled = False
                If Me.TipoOperacion = 1 Or Me.TipoOperacion = 2 Then
                    Me.txtNombre.Enabled = True
                    Me.RbtnActivo.Enabled = True
                    Me.cboRegCat.Visible = False
                    Me.btnAlias.Enabled = False
                    ' ProximoCodigo
                    If Me.TipoOperacion = 1 Then
                        ' The name goes inside quotes with a trailing space and doubled quotes, so
                        ' "Banco's" becomes 'Banco''s '.
                        Me.Command.spsql = "spcbConsecutivoCatalogo  '" & Replace(Me.NombreCatalogo & "", "'", "''") & " '"
                        Me.Command.Lee(Command.spsql)
                        ' The reader is closed right after reading so Command can be reused.
                        Me.MaximoCatalogo = Me.Command.dtReader("Maximo")
                        Me.Command.dtReader.Close()
                        Me.txtComodin.Text = Me.MaximoCatalogo.ToString
                        Me.txtNombre.Text = ""
                        Me.RbtnActivo.Checked = False
                        Me.txtExtra.Text = ""
                    End If
                ElseIf Me.TipoOperacion = 3 Then
                    Me.txtCat.Enabled = False
                    Me.cboCatalogos.Enabled = False
                    Me.cboRegCat.Enabled = False
                    Me.txtComodin.Enabled = False
                    Me.btnAlias.Enabled = False
                    Me.RbtnActivo.Enabled = True
                    ' An inactive row asks for reactivation: No calls Actualizar and leaves edit
                    ' mode, while Yes checks the radio so Aceptar saves with active 1. An active
                    ' row goes straight to the Aceptar confirmation.
                    If Me.RbtnActivo.Checked = False Then
                        If MessageBox.Show("Desea Volver activar " & Chr(34) & Me.Nombre & Chr(34), "Catàlogos", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                            Actualizar()
                        Else
                            Me.RbtnActivo.Checked = 1
                        End If
                    End If
                End If
            Else
                If Me.TipoOperacion = 1 Or Me.TipoOperacion = 2 Then
                    Me.txtNomAlias.ReadOnly = False
                    ' ProximoCodigo
                    If Me.TipoOperacion = 1 Then
                        ' The next alias number is per catalog and entry, taken from Id_Catalgo
                        ' and Id_Comodin.
                        Me.Command.spsql = "spcbConsecutivoAliasCatalogo " & Me.Id_Catalgo.ToString & "," & Me.Id_Comodin.ToString
                        Me.Command.Lee(Command.spsql)
                        Me.MaximoaAlias = Me.Command.dtReader("Maximo")
                        Me.Command.dtReader.Close()
                        Me.txtId_Alias.Text = Me.MaximoaAlias.ToString
                        Me.txtNomAlias.Text = ""
                        Me.txtExtra.Text = ""
                    End If
                ElseIf Me.TipoOperacion = 3 Then
                    ' Alias deletion is confirmed and sent at once, then the alias grid is
                    ' reloaded.
                    If MessageBox.Show("Realmente desea " + Me.DesOperacion.ToLower + Chr(34) & Me.NombreAlias & Chr(34) & " a " & Me.cboRegCat.Text.ToLower, Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        ' Arguments: catalog id, entry code, alias number, uppercased alias name
                        ' in quotes, operation.
                        Me.Command.spsql = "spcbActAliasCatUnuarios   " & Me.cboCatalogos.SelectedValue & " ," & Me.cboRegCat.SelectedValue & " , " & Me.Id_Alias & " ,'" & Replace(Me.NombreAlias.ToUpper, "'", "''") & " '," & Me.TipoOperacion
                        Me.Command.Ejecuta(Me.Command.spsql)
                        Me.ActualizarAlias()
                        Me.CargarInformacion(Me.dtgAlias)
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any failure, such as a missing "Maximo" column, is only shown, and the fields stay
            ' as already prepared.
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub SetSelectedIndex(ByVal myGrid As DataGrid)
        Me.CargarInformacion(myGrid)
        Exit Sub
    End Sub
    Private Sub dtgCat_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtgCat.DoubleClick
        Me.CargarInformacion(Me.dtgCat)
    End Sub
    ''' <summary>
    ''' Reads the selected row by CurrentRowIndex from the grid's own DataTable; the grid is
    ''' identified by its Name.
    ''' </summary>
    Private Sub CargarInformacion(ByVal GridOrigen As DataGrid)
        Dim Registro As Integer
        Registro = GridOrigen.CurrentRowIndex
        If GridOrigen.Name = "dtgCat" Then
            Try
                Me.Id_Comodin = CInt(Me.dtGrid.Rows(Registro).Item(0))
                Me.Id_Catalgo = CInt(Me.dtGrid.Rows(Registro).Item(1))
                Me.Nombre = CStr(Me.dtGrid.Rows(Registro).Item(2))
                Me.Activo = CInt(Me.dtGrid.Rows(Registro).Item(3))
                If Me.Activo = 0 Then
                    Me.tlbCatUnuarios.Buttons(2).Text = "Activar"
                Else
                    tlbCatUnuarios.Buttons(2).Text = "Eliminar"
                End If
                Me.EtiquetaExtra(Me.NombreCatalogo, Registro)
            Catch
            End Try
            Me.txtComodin.Text = Me.Id_Comodin.ToString
            Me.txtNombre.Text = Me.Nombre
            ' Setting the combo fires cboRegCat_SelectedValueChanged, which rewrites txtComodin
            ' and Id_Comodin from the combo's value.
            Me.cboRegCat.SelectedValue = Me.Id_Comodin
            Me.CatActivo(Me.Activo)
        Else
            Try
                Me.tlbCatUnuarios.Buttons(2).Text = "Eliminar"
                ' Alias rows carry the alias number in column 2 and its text in column 3; columns
                ' 0 and 1 are hidden by AparienciaGrid.
                Me.Id_Alias = CInt(Me.dtGridAlias.Rows(Registro).Item(2))
                Me.DesAlias = CStr(Me.dtGridAlias.Rows(Registro).Item(3))
                Me.txtId_Alias.Text = Id_Alias.ToString
                Me.txtNomAlias.Text = DesAlias
                Me.txtNomAlias.ReadOnly = True
                Me.NombreAlias = txtNomAlias.Text
            Catch
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Maps the stored flag to the radio: 1 checks it, any other value unchecks it.
    ''' </summary>
    Private Function CatActivo(Optional ByVal Activo As Integer = 0) As Integer
        If Activo = 1 Then
            Me.RbtnActivo.Checked = 1
        Else
            Me.RbtnActivo.Checked = 0
        End If
        Exit Function
    End Function
    ''' <summary>
    ''' Turns the radio state into the 1 or 0 the save procedure expects.
    ''' </summary>
    Private Sub InsertActivo()
        If Me.RbtnActivo.Checked = True Then
            Me.InsertaActivo = 1
        Else
            Me.InsertaActivo = 0
        End If
    End Sub
    ''' <summary>
    ''' Only "Catalogos" and "Productos" have a fifth column to show in txtExtra; other catalogs
    ''' clear the label and hide the box. The form is resized only outside alias mode.
    ''' </summary>
    Private Sub EtiquetaExtra(ByVal NombreCatalogo As String, ByVal indice As Integer)
        If NombreCatalogo = "Catalogos" Or NombreCatalogo = "Productos" Then
            Me.pnlCatalgo.Size = New Size(474, 150)
            If bolAlias = False Then
                Me.Size = New Drawing.Size(482, 390)
            End If
            Me.CuartoCampo = Me.dtGrid.Rows(indice).Item(4)
            If Me.NombreCatalogo = "Catalogos" Then
                Me.lblCuaCam.Text = "Tabla :"
                Me.txtExtra.Text = Me.CuartoCampo
            ElseIf Me.NombreCatalogo = "Productos" Then
                Me.lblCuaCam.Text = "NoCamposLayout :"
                Me.txtExtra.Text = Me.CuartoCampo
            End If
        Else
            Me.lblCuaCam.Text = ""
            Me.txtExtra.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' The sender is whichever grid's cell changed, so one handler serves both grids.
    ''' </summary>
    Private Sub SeleccionGrid(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtgCat.CurrentCellChanged, dtgAlias.CurrentCellChanged
        Me.CargarInformacion(sender)
    End Sub
    ''' <summary>
    ''' Aceptar: validates and saves for operations 1 and 2; for operation 3 the values already
    ''' loaded from the selected row are used.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        If Me.bolAlias = False Then
            If Me.TipoOperacion = 1 Or Me.TipoOperacion = 2 Then
                If Me.ValidaTexto.ValidaCadenas(Me.txtNombre) = False Then
                    MessageBox.Show("Ingrese datos necesarios", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Me.txtNombre.Focus()
                    Exit Sub
                End If
                Me.Nombre = Me.txtNombre.Text
                Me.Id_Comodin = CInt(Me.txtComodin.Text)
                Me.InsertActivo()
                ' "Productos" needs a numeric extra value: "12" passes, "12a" stops with a warning
                ' before anything is sent.
                If Me.NombreCatalogo = "Catalogos" Or Me.NombreCatalogo = "Productos" Then
                    If Me.NombreCatalogo = "Productos" Then
                        Dim EsNumerico As Boolean = IsNumeric(txtExtra.Text)
                        If EsNumerico = False Then
                            MessageBox.Show("Tipo de Datos Incorrecto", Me.NombreCatalogo, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Exit Sub
                        Else
                            CuartoCampo = txtExtra.Text
                        End If
                    End If
                    Me.CuartoCampo = Me.txtExtra.Text
                Else
                    Me.CuartoCampo = "N/A"
                End If

            End If
            If MessageBox.Show("¿Realmente desea " + Me.DesOperacion.ToLower + "  " & Chr(34) & Me.Nombre & Chr(34) & "  en el catálogo? ", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' For "Productos", code 5, catalog 2, name "Caja", active, extra "12" and
                ' operation 1 the text is: spcbActualizaCatalogosUnuarios  'Productos  ' , 5 , 2
                ' ,'caja ' ,1 , '12 ',1.
                Me.Command.spsql = "spcbActualizaCatalogosUnuarios  '" & Replace(Me.NombreCatalogo & "", "'", "''") & "  ' , " & Me.Id_Comodin & " , " & Me.Id_Catalgo & " ,'" & Replace(Me.Nombre.ToLower, "'", "''") & " ' ," & Me.InsertaActivo & " , '" & Replace(Me.CuartoCampo & "", "'", "''") & " ',"
                Me.Command.spsql = Me.Command.spsql & Me.TipoOperacion
                Me.Command.Ejecuta(Me.Command.spsql)
                Dim sw As New ClassMyUtils()
                Dim ObjAudit As New clsComplejo
                ' Audit calls are made only for these two catalog names, compared in upper case,
                ' each with its own codes per operation.
                Select Case UCase(Me.NombreCatalogo)
                    Case "INSTRUMENTO MONETARIO"
                        If Me.TipoOperacion = 1 Then
                            sw.RT_Auditoria(clsVaribles.varUsuario, 28, 1, Me.Nombre.ToLower)
                        End If
                        If UCase(Me.DesOperacion) = "ACTUALIZAR" Then
                            sw.RT_Auditoria(clsVaribles.varUsuario, 30, 1, Me.Nombre.ToLower)
                        End If
                        If UCase(Me.DesOperacion) = "ELIMINAR" Then
                            sw.RT_Auditoria(clsVaribles.varUsuario, 29, 1, Me.Nombre.ToLower)
                        End If
                    Case "ORGANISMO INTERNACIONAL"
                        If UCase(Me.DesOperacion) = "AGREGAR" Then
                            sw.RT_Auditoria(clsVaribles.varUsuario, 25, 1, Me.Nombre.ToLower)
                        End If
                        If UCase(Me.DesOperacion) = "ACTUALIZAR" Then
                            sw.RT_Auditoria(clsVaribles.varUsuario, 27, 1, Me.Nombre.ToLower)
                        End If
                        If UCase(Me.DesOperacion) = "ELIMINAR" Then
                            sw.RT_Auditoria(clsVaribles.varUsuario, 26, 1, Me.Nombre.ToLower)
                        End If
                End Select
            End If
            ' Runs whether or not the save was confirmed, so answering No also returns to browse
            ' mode.
            Me.Actualizar()
        Else 'Se actualiza o Inserta los Alias de los Catàlogos
            ' Alias deletion is handled in AgregarCat, so for operation 3 in alias mode Aceptar
            ' does nothing.
            If Me.TipoOperacion = 1 Or Me.TipoOperacion = 2 Then
                If Me.ValidaTexto.ValidaCadenas(Me.txtNomAlias) = False Then
                    MessageBox.Show("Ingerese datos necesarios")
                    Me.txtNomAlias.Focus()
                    Exit Sub
                End If
                ' The text box value is converted implicitly to Integer.
                Me.Id_Alias = Me.txtId_Alias.Text
                Me.NombreAlias = Me.txtNomAlias.Text.Trim
                If MessageBox.Show("Realmente desea " + Me.DesOperacion.ToLower + Chr(34) & Me.NombreAlias & Chr(34) & " a " & Me.cboRegCat.Text.ToLower, Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    Me.Command.spsql = "spcbActAliasCatUnuarios   " & Me.cboCatalogos.SelectedValue & " ," & Me.cboRegCat.SelectedValue & " , " & Me.Id_Alias & " ,'" & Replace(Me.NombreAlias.ToUpper, "'", "''") & " '," & Me.TipoOperacion
                    Me.Command.Ejecuta(Me.Command.spsql)
                    Me.ActualizarAlias()
                    Me.CargarInformacion(Me.dtgAlias)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' In catalog mode everything is rebuilt; in alias mode only the selected alias row is reloaded
    ''' into the fields.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        If Me.bolAlias = False Then
            Me.Actualizar()
        Else
            Me.CargarInformacion(Me.dtgAlias)
        End If
    End Sub
    ''' <summary>
    ''' Column widths of 0 hide columns; both layouts index four columns, so the bound table needs
    ''' at least that many.
    ''' </summary>
    Private Sub AparienciaGrid(ByVal Grid As DataGrid, ByVal Tipo As Integer)
        Dim ColStyle As New DataGridTableStyle
        ColStyle.MappingName = Grid.DataMember
        Grid.TableStyles.Clear()
        Grid.TableStyles.Add(ColStyle)
        If Tipo = 1 Then
            ' The entry code column is shown only for these two catalogs.
            If Me.NombreCatalogo = "Actividad Económica" Or Me.NombreCatalogo = "Institución Financiera" Then
                Grid.TableStyles(0).GridColumnStyles(0).Width = 100
            Else
                Grid.TableStyles(0).GridColumnStyles(0).Width = 0
            End If
            Grid.TableStyles(0).GridColumnStyles(1).Width = 0
            Grid.TableStyles(0).GridColumnStyles(2).Width = 200
            Grid.TableStyles(0).GridColumnStyles(2).HeaderText = Me.NombreCatalogo
            Grid.TableStyles(0).GridColumnStyles(3).Width = 0
        Else
            Grid.TableStyles(0).GridColumnStyles(0).Width = 0
            Grid.TableStyles(0).GridColumnStyles(1).Width = 0
            Grid.TableStyles(0).GridColumnStyles(2).Width = 50
            Grid.TableStyles(0).GridColumnStyles(2).HeaderText = "# Alias"
            Grid.TableStyles(0).GridColumnStyles(3).HeaderText = "Valor Alias"
            Grid.TableStyles(0).GridColumnStyles(3).Width = 200
        End If
    End Sub
    ''' <summary>
    ''' Keeps the code box and Id_Comodin in step with the combo; values that fail to convert are
    ''' ignored and the previous code stays.
    ''' </summary>
    Private Sub cboRegCat_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboRegCat.SelectedValueChanged
        Try
            Me.txtComodin.Text = Me.cboRegCat.SelectedValue
            Me.Id_Comodin = CInt(Me.txtComodin.Text.Trim)
        Catch
        End Try
    End Sub
    Private Sub dtgCat_Navigate(ByVal sender As Object, ByVal ne As System.Windows.Forms.NavigateEventArgs) Handles dtgCat.Navigate

    End Sub

    Private Sub Panel9_Paint(ByVal sy As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel9.Paint

    End Sub

    Private Sub pnlCatalgo_Paint(ByVal sy As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlCatalgo.Paint

    End Sub
End Class
