''' <summary>
''' Windows form that searches with three optional filter combo boxes, shows the rows returned by a
''' stored procedure in a grid, and exports them to a spreadsheet. Each combo fills from its own
''' stored procedure the first time it drops down. A flag per combo records that fill until
''' Refrescar clears the lists and resets the flags. sbBuscar builds the call text with fsDefineSQL
''' and loads the result into clGrid. Exportar then reads that same dataset, so a search must run
''' before anything can be exported.
''' </summary>
Public Class PaisesBol
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' One helper object per combo box (clCmp1 to clCmp3) fills that combo. clGrid runs the search
    ''' and holds the dataset that both the grid and the export read.
    ''' </summary>
    Dim clCmp1 As New clsComplejo
    Dim clCmp2 As New clsComplejo
    Dim clCmp3 As New clsComplejo
    Dim clGrid As New clsComplejo
    ''' <summary>
    ''' The Ban flags are set once a combo has been filled, so later drop-downs keep the loaded list
    ''' instead of querying again.
    ''' </summary>
    Dim BanOrg As Boolean
    Dim BanPais As Boolean
    Dim BanTipoPais As Boolean

    Private Sub PaisesBol_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BanOrg = False
        BanPais = False
        BanTipoPais = False
    End Sub
    ''' <summary>
    ''' Dispatches on the button caption, so renaming a toolbar button silently disconnects its
    ''' action.
    ''' </summary>
    Private Sub tlbInusualesDivisas_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs)
        Select Case e.Button.Text
            Case Is = "Consultar"
                sbBuscar()
            Case Is = "Exportar"
                Me.Exportar()
            Case Is = "Refrescar"
                Me.Refrescar()
            Case Is = "Salir"
                Me.Close()
        End Select
    End Sub
    Private Sub Exportar()
        Dim myUC3 As ClassMyUtils
        myUC3 = New ClassMyUtils

        Dim drpe As DialogResult
        Try

            ' In demo mode export is skipped without any message.
            If clsVaribles.lbDemo Then
                Exit Sub
            End If

            ' No tables means sbBuscar has not filled clGrid yet, which is different from a search
            ' that returned zero rows.
            If clGrid.ds.Tables.Count = 0 Then
                MessageBox.Show("Realiza una consulta ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If clGrid.ds.Tables(0).Rows.Count = 0 Then
                MessageBox.Show("No hay datos para exportar ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            drpe = MessageBox.Show("Este proceso puede tardar varios minutos, ¿Deseas continuar? ", "ZENLERIO", MessageBoxButtons.YesNo, _
                        MessageBoxIcon.Question)
            Select Case drpe
                Case Windows.Forms.DialogResult.Yes
                    Dim xlsApp As New aExcel
                    xlsApp.ExportDataset(clGrid.ds)
                    ' The audit entry is written only after ExportDataset returns without
                    ' throwing; a failed export goes to the catch and is not audited.
                    myUC3.RT_Auditoria(clsVaribles.varUsuario, 113, 1, "EXPORTACIÓN DE PAISES BOLETINADOS")
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub sbBuscar()
        Try
            Dim ifNumFilas As Integer
            Dim fsSQL As String = ""

            ' Typed text that names a list item selects that item, so its value is sent.
            For Each combo As ComboBox In {cmbOrganismo, cmbPais, cmbTipoPais}
                If combo.FindStringExact(combo.Text) >= 0 Then clGrid.sbBuscaEnCombo(combo.Text, combo)
            Next
            ' In demo mode fsDefineSQL sets no return value, so this string is Nothing.
            fsSQL = fsDefineSQL("spBuscaPaisBol ")

            clGrid.fdtDataSetTabla(fsSQL)
            ' The grid binds the table named "Tabla" while the count reads the first table, so
            ' fdtDataSetTabla is expected to return a single table with that name.
            DataGrid1.SetDataBinding(clGrid.ds.Tables("Tabla"), "")
            ifNumFilas = clGrid.ds.Tables(0).Rows.Count
            Me.lblResultados.Text = "Elementos: " & ifNumFilas
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the stored procedure name, then a combination code, then one argument per filter,
    ''' with NULL for each empty combo. The code equals 1 + 4 when cmbOrganismo has text, + 2 for
    ''' cmbPais and + 1 for cmbTipoPais. For example, organism value 4 and type value 2 with no
    ''' country give code 6 and the text "spBuscaPaisBol  6, 4,  NULL, 2".
    ''' </summary>
    Private Function fsDefineSQL(ByVal SP As String) As String

        Dim fsSQL As String
        Dim ifCombinacion As Integer
        Dim fsOrganismo As String
        Dim fsPais As String
        Dim fsTipoPais As String

        If clsVaribles.lbDemo Then
        Else

            ' Emptiness is tested on Text, but the value sent is SelectedValue. A combo with text
            ' but no selected item makes CInt fail, and sbBuscar's catch reports the error.
            If Me.cmbOrganismo.Text = "" And Me.cmbPais.Text = "" And Me.cmbTipoPais.Text = "" Then

                ifCombinacion = 1

                fsOrganismo = ", NULL, "
                fsPais = " NULL, "
                fsTipoPais = " NULL "

            ElseIf Me.cmbOrganismo.Text = "" And Me.cmbPais.Text = "" And Me.cmbTipoPais.Text <> "" Then
                ifCombinacion = 2

                fsOrganismo = ", NULL, "
                fsPais = " NULL, "
                fsTipoPais = CInt(cmbTipoPais.SelectedValue)

            ElseIf Me.cmbOrganismo.Text = "" And Me.cmbPais.Text <> "" And Me.cmbTipoPais.Text = "" Then
                ifCombinacion = 3

                fsOrganismo = ", NULL, "
                fsPais = CInt(cmbPais.SelectedValue)
                ' Because fsPais carries no trailing comma in this branch, the separator moves to
                ' the front of this NULL.
                fsTipoPais = ", NULL "

            ElseIf Me.cmbOrganismo.Text = "" And Me.cmbPais.Text <> "" And Me.cmbTipoPais.Text <> "" Then
                ifCombinacion = 4

                fsOrganismo = ", NULL, "
                fsPais = CInt(cmbPais.SelectedValue) & ", "
                fsTipoPais = CInt(cmbTipoPais.SelectedValue)

            ElseIf Me.cmbOrganismo.Text <> "" And Me.cmbPais.Text = "" And Me.cmbTipoPais.Text = "" Then
                ifCombinacion = 5

                fsOrganismo = ", " & CInt(cmbOrganismo.SelectedValue) & ", "
                fsPais = " NULL, "
                fsTipoPais = " NULL "

            ElseIf Me.cmbOrganismo.Text <> "" And Me.cmbPais.Text = "" And Me.cmbTipoPais.Text <> "" Then
                ifCombinacion = 6

                fsOrganismo = ", " & CInt(cmbOrganismo.SelectedValue) & ", "
                fsPais = " NULL, "
                fsTipoPais = CInt(cmbTipoPais.SelectedValue)

            ElseIf Me.cmbOrganismo.Text <> "" And Me.cmbPais.Text <> "" And Me.cmbTipoPais.Text = "" Then
                ifCombinacion = 7

                fsOrganismo = ", " & CInt(cmbOrganismo.SelectedValue) & ", "
                fsPais = CInt(cmbPais.SelectedValue) & ", "
                fsTipoPais = " NULL "

            ElseIf Me.cmbOrganismo.Text <> "" And Me.cmbPais.Text <> "" And Me.cmbTipoPais.Text <> "" Then
                ifCombinacion = 8

                fsOrganismo = ", " & CInt(cmbOrganismo.SelectedValue) & ", "
                fsPais = CInt(cmbPais.SelectedValue) & ", "
                fsTipoPais = CInt(cmbTipoPais.SelectedValue)

            End If

            fsSQL = fsSQL & SP & " "
            fsSQL = fsSQL & ifCombinacion
            fsSQL = fsSQL & fsOrganismo
            fsSQL = fsSQL & fsPais
            fsSQL = fsSQL & fsTipoPais

            fsDefineSQL = fsSQL
        End If

    End Function
    ''' <summary>
    ''' Clears the lists and the grid and resets the Ban flags, so each combo refills from the
    ''' database on its next drop-down. clGrid.ds is not cleared, so Exportar still sees the
    ''' previous result.
    ''' </summary>
    Private Sub Refrescar()
        Me.cmbPais.DataSource = Nothing
        Me.cmbPais.Items.Clear()
        Me.cmbOrganismo.DataSource = Nothing
        Me.cmbOrganismo.Items.Clear()
        Me.cmbTipoPais.DataSource = Nothing
        Me.cmbTipoPais.Items.Clear()
        Me.DataGrid1.DataSource = Nothing
        Me.DataGrid1.DataBindings.Clear()
        BanPais = False
        BanOrg = False
        BanTipoPais = False
    End Sub

    Private Sub cmbOrganismo_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOrganismo.DropDown
        ' The Ban flags are set even if the fill throws, so a failed fill is not retried until
        ' Refrescar runs.
        If Not BanOrg Then
            clCmp1.sbLlenaCombo("spLlenaComboOrgInt", Me.cmbOrganismo)
        End If
        BanOrg = True
    End Sub

    Private Sub cmbPais_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPais.DropDown
        ' In demo mode the country and country type lists stay empty. The organism combo has no
        ' such check.
        If clsVaribles.lbDemo Then Exit Sub
        If Not BanPais Then
            clCmp2.sbLlenaCombo("spListaPais", Me.cmbPais)
        End If
        BanPais = True
    End Sub

    Private Sub cmbTipoPais_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTipoPais.DropDown
        If clsVaribles.lbDemo Then Exit Sub
        If Not BanTipoPais Then
            clCmp3.sbLlenaCombo("spLlenaTipoPais", Me.cmbTipoPais)
        End If
        BanTipoPais = True
    End Sub

    Private Sub btnConsulta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConsulta.Click
        sbBuscar()
    End Sub

    Private Sub BtnImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImprimir.Click
        Exportar()
    End Sub

    Private Sub BtnLimpiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLimpiar.Click
        Refrescar()
    End Sub

    Private Sub BntSalie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BntSalie.Click
        Me.Close()
    End Sub
End Class
