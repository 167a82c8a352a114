' Implements a search form over people: two lists (organism and country) are filled from stored
' procedures the first time each drops down, and a text box takes part of a name. The toolbar runs
' the search, export, reset or close. The search builds a call to spBuscaPerBol from the three
' filters, loads the result into clGrid and binds its first table to the grid. Export and reset
' both work on that same loaded result, so a search must run first.
Imports System.Windows.Forms
Imports CLIENTE.aExcel
Public Class PersonasBol
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Fills cmbOrganismo; a separate instance from clCmp1 and clGrid.
    ''' </summary>
    Dim clCmp As New clsComplejo
    Dim clCmp1 As New clsComplejo
    Dim clGrid As New clsComplejo
    Dim tipoCombo As Integer = 0
    ''' <summary>
    ''' BanPais and BanOrg record whether each list has been filled, so the stored procedure runs
    ''' only on the first drop-down.
    ''' </summary>
    Dim BanPais As Boolean
    Dim BanOrg As Boolean
   
    
    Private Sub PersonasBol_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BanPais = False
        BanOrg = False
    End Sub

    Private Sub Refrescar()
        ' The data source is cleared before Items, because Items cannot be changed while the list
        ' is bound.
        cmbPais.DataSource = Nothing
        cmbPais.Items.Clear()
        cmbOrganismo.DataSource = Nothing
        cmbOrganismo.Items.Clear()
        DataGrid1.DataSource = Nothing
        DataGrid1.DataBindings.Clear()
        If clGrid.ds IsNot Nothing Then
            clGrid.ds.Tables.Clear()
        End If
        lblResultados.Text = ""
        txtPersona.Text = ""
        ' Resetting the flags makes the next drop-down reload the lists that were just emptied.
        BanPais = False
        BanOrg = False
    End Sub

    Private Sub tlbInusualesDivisas_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbInusualesDivisas.ButtonClick
        ' Dispatch goes by the button's caption, so renaming a button's text breaks its action
        ' here.
        Select Case e.Button.Text
            Case "Consultar"
                sbBuscar()
            Case "Exportar"
                Exportar()
            Case "Refrescar"
                Refrescar()
            Case "Salir"
                Me.Close()
        End Select
    End Sub

    Private Sub sbBuscar()
        Try
            Dim strMensaje As String = ""
            Dim intResultados As Integer
            strMensaje = fsDefineSQL("spBuscaPerBol ")

            clGrid.fdtDataSetTabla(strMensaje)
            ' The grid shows the table named "Tabla", while the count below reads the first table.
            DataGrid1.SetDataBinding(clGrid.ds.Tables("Tabla"), "")
            intResultados = clGrid.ds.Tables(0).Rows.Count
            lblResultados.Text = "Elementos: " & intResultados

        Catch Exp As Exception
            MessageBox.Show(Exp.Message, "MIDS", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The command text is built by concatenation: the procedure name, a filter code, then
    ''' organism, country and person as quoted literals or NULL.
    ''' </summary>
    Private Function fsDefineSQL(ByVal SP As String) As String
        Dim strSQL As String
        Dim intNumParametros As Integer
        Dim strOrg, strPais, strPer As String
        ' Typed text that names a list item selects that item, so its value is sent.
        For Each combo As ComboBox In {cmbOrganismo, cmbPais}
            If combo.FindStringExact(combo.Text) >= 0 Then clGrid.sbBuscaEnCombo(combo.Text, combo)
        Next
        Dim strValOrg As String = fsLiteral(cmbOrganismo.SelectedValue)
        Dim strValPais As String = fsLiteral(cmbPais.SelectedValue)
        Dim strValPer As String = fsLiteral(txtPersona.Text)
        ' Whether a filter counts depends on the shown Text; its value comes from SelectedValue,
        ' so typed text first selects the list item that has it.
        If cmbOrganismo.Text = "" And cmbPais.Text = "" And txtPersona.Text = "" Then
            intNumParametros = 0 'Sin parametro
            strOrg = ", NULL, "
            strPais = " NULL, "
            strPer = " NULL "
        ElseIf cmbOrganismo.Text = "" And cmbPais.Text = "" And txtPersona.Text <> "" Then
            intNumParametros = 1  'persona
            strOrg = ", NULL, "
            strPais = " NULL, "
            ' The person filter is wrapped in % signs for a partial match on both sides.
            strPer = "'%" & strValPer & "%'"
        ElseIf cmbOrganismo.Text = "" And cmbPais.Text <> "" And txtPersona.Text = "" Then
            intNumParametros = 2 'pais
            strOrg = ", NULL, "
            strPais = "'" & strValPais & "', "
            strPer = " NULL "
        ElseIf cmbOrganismo.Text = "" And cmbPais.Text <> "" And txtPersona.Text <> "" Then
            intNumParametros = 3 'pais-persona
            strOrg = ", NULL, "
            strPais = "'" & strValPais & "', "
            strPer = "'%" & strValPer & "%'"
        ElseIf cmbOrganismo.Text <> "" And cmbPais.Text = "" And txtPersona.Text = "" Then
            intNumParametros = 4  'organimso
            strOrg = " ,'" & strValOrg & "', "
            strPais = "NULL, "
            strPer = "NULL"
        ElseIf cmbOrganismo.Text <> "" And cmbPais.Text = "" And txtPersona.Text <> "" Then
            intNumParametros = 5  'organimso-persona
            strOrg = " ,'" & strValOrg & "', "
            strPais = "NULL, "
            strPer = "'%" & strValPer & "%'"
        ElseIf cmbOrganismo.Text <> "" And cmbPais.Text <> "" And txtPersona.Text = "" Then
            intNumParametros = 6  'organimso-pais
            strOrg = " ,'" & strValOrg & "', "
            strPais = "'" & strValPais & "', "
            strPer = "NULL"
        ElseIf cmbOrganismo.Text <> "" And cmbPais.Text <> "" And txtPersona.Text <> "" Then
            intNumParametros = 7  'organismo-pais-persona
            strOrg = " ,'" & strValOrg & "', "
            strPais = "'" & strValPais & "', "
            strPer = "'%" & strValPer & "%'"

        End If
        ' strSQL starts as Nothing, which concatenates as an empty string.
        strSQL = strSQL & SP & " "
        strSQL = strSQL & intNumParametros
        strSQL = strSQL & strOrg
        strSQL = strSQL & strPais
        strSQL = strSQL & strPer

        Return strSQL
    End Function

    Private Function fsLiteral(ByVal valor As Object) As String
        ' A null value converts to an empty string. Doubling each single quote keeps the value
        ' inside its quoted literal.
        Return Convert.ToString(valor).Replace("'", "''")
    End Function

    Private Sub Exportar()
        Try
            ' These checks come before the confirmation, so the user is only asked when there are
            ' rows to export.
            If clGrid.ds.Tables.Count = 0 Then
                MessageBox.Show("Realiza una consulta ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If clGrid.ds.Tables(0).Rows.Count = 0 Then
                MessageBox.Show("No hay datos para exportar ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim Resultado As DialogResult = MessageBox.Show("Este proceso puede tardar varios minutos, ¿Deseas continuar? ", _
                                        "ZENLERIO", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If Resultado = DialogResult.Yes Then
                Dim exApp As New aExcel
                ' The whole loaded result is handed to the aExcel export, not just the grid's
                ' rows.
                exApp.ExportDataset(clGrid.ds)
            Else
                Exit Sub
            End If
        Catch Exp As Exception
            MessageBox.Show(Exp.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub cmbPais_DropDown(ByVal sender As Object, ByVal e As EventArgs) Handles cmbPais.DropDown
        ' On later drop-downs the list keeps its items and any selection made.
        If BanPais = False Then
            clCmp1.sbLlenaCombo("spListaPais", cmbPais)
        End If
        BanPais = True
    End Sub
    Private Sub cmbOrganismo_DropDown(ByVal sender As Object, ByVal e As EventArgs) Handles cmbOrganismo.DropDown

        If BanOrg = False Then
            clCmp.sbLlenaCombo("spLlenaComboOrgInt", cmbOrganismo)
        End If
        BanOrg = True
    End Sub
End Class
