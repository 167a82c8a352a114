''' <summary>
''' Searches for unusual operations by product and shows them for rating. The user must pick a
''' product, may narrow by client and account, and sets a date range. BtnConsultar then runs the
''' stored procedure chosen from the product name and binds the rows to GridCentral. The same click
''' also writes an audit entry through RT_Auditoria. Clients come from the load-time list or the
''' FrmBuscaListas search, and accounts are filled from the chosen client and product.
''' Double-clicking a row puts its fields in module-level variables, opens FRCalificacion modally
''' and then repeats the query.
''' </summary>
Public Class FrmNewInsuales

    ''' <summary>
    ''' Kept for the form's lifetime and used only by the client search to fill cmbCuenta through
    ''' sbLlenaCombo1.
    ''' </summary>
    Dim Cuenta As New clsComplejo

    Private Sub CMBProducto_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMBProducto.DropDown
        Dim cboTypeDeclaration As New clsComplejo
        Try
            If lbDemo Then Exit Sub
            ' Drops the old binding so sbLlenaCombo can rebind a fresh product list on every
            ' drop-down.
            CMBProducto.DataSource = Nothing
            cboTypeDeclaration.sbLlenaCombo("sp_ConsultarProducto 0,1", CMBProducto)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub CMBCliente_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMBCliente.DropDown
        If lbDemo Then Exit Sub
        Try

        Catch ex As Exception
            MessageBox.Show("Error CBOFun_DropDown: " & ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub CMBCliente_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMBCliente.SelectedIndexChanged

    End Sub

    Private Sub cmbCuenta_DropDown(ByVal sender As Object, ByVal e As EventArgs) Handles cmbCuenta.DropDown
        ' Rebuilt on every drop-down so the accounts match the client and product selected at that
        ' moment.
        LLenaComboCuenta()
    End Sub

    Private Sub cmbCuenta_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub FrmNewInsuales_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cboTypeDeclaration As New clsComplejo
        Dim tablaComprobacion As New DataTable
        Try
            If lbDemo Then Exit Sub

            cboTypeDeclaration.sbLlenaCombo("sp_ConsultarProducto 0,1 ", CMBProducto)
            ' Binding a ComboBox selects its first item, so the index is reset to leave the
            ' product and client unselected until the user chooses.
            CMBProducto.SelectedIndex = -1
            CMBCliente.SelectedIndex = -1

            cboTypeDeclaration = New clsComplejo
            cboTypeDeclaration.sbLlenaCombo("spLlenaComboCliente 1", CMBCliente)
            CMBCliente.SelectedIndex = -1

            ' The client search reports its pick through these shared names, and a non-empty
            ' lsClienteNombre counts as a selection, so they are cleared on load.
            lsClienteNombre = ""
            lsClienteNombreT = ""

        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub GridCentral_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridCentral.DoubleClick
        If lbDemo Then Exit Sub
        ' An empty grid shows a message instead of opening the rating dialog.
        If Not GridCentral.EmptyRows Then
            If GridCentral.RowCount > 0 Then
                ' The current row's name, reference, first-column transaction and date are stored
                ' in variables outside this class before FRCalificacion opens.
                Nombre = Me.GridCentral.Columns("NOMBRE O RAZON SOCIAL").Value
                No_Referencia = Me.GridCentral.Columns("NUMERO REFERENCIA").Value
                varTransaccion = Me.GridCentral.Item(Me.GridCentral.Row, 0).ToString
                varFecha = CDate(Me.GridCentral.Columns("FECHA").Value)

                Dim frm As New FRCalificacion()
                With frm
                    .ShowDialog()
                End With
                ' Repeats the query after the modal dialog closes so the grid shows the data as it
                ' is now.
                Me.BtnConsultar.PerformClick()
            End If
        Else
            MsgBox("No hay datos para editar.")
        End If
    End Sub

    ''' <summary>
    ''' Clears the selections and hides the grid but leaves Label6's text; Button1 also resets the
    ''' client names, the combo texts and the count label.
    ''' </summary>
    Private Sub BTLimpiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTLimpiar.Click
        Me.CMBCliente.SelectedIndex = -1
        Me.cmbCuenta.SelectedIndex = -1
        Me.CMBProducto.SelectedIndex = -1

        Me.GridCentral.DataSource = Nothing
        Me.GridCentral.Visible = False

        Me.Label6.Visible = True
    End Sub

    Private Sub BntSalie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BntSalie.Click
        Me.Close()
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.CMBCliente.SelectedIndex = -1
        Me.cmbCuenta.SelectedIndex = -1
        Me.CMBProducto.SelectedIndex = -1


        Me.GridCentral.DataSource = Nothing
        Me.GridCentral.Visible = False

        lsClienteNombre = ""
        lsClienteNombreT = ""
        CMBCliente.Text = ""
        CMBCliente.SelectedValue = 0
        cmbCuenta.SelectedValue = 0
        cmbCuenta.Text = ""
        Me.Label6.Text = "Total de Registros 0"
        Me.Label6.Visible = True
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnConsultar.Click
        Dim SQLFinal As String
        Dim cboTypeDeclaration As clsComplejo
        Dim rs As New ADODB.Recordset
        Dim lsTexto As String
        Dim ClaseUtilerias As ClassMyUtils

        If lbDemo Then Exit Sub
        Try
            cboTypeDeclaration = New clsComplejo
            Me.GridCentral.ClearFields()
            ' Either no selected index or blank text counts as no product.
            If Me.CMBProducto.SelectedIndex = -1 Or Me.CMBProducto.Text = "" Then

                MsgBox("Seleccione un Producto")
                Exit Sub
            End If
            idproducto = Me.CMBProducto.SelectedValue
            ' Looks up the producto column of cat_producto for the selected id.
            strProdFraccionada = cboTypeDeclaration.BuscaValores("producto", "cat_producto", " idproducto = " & idproducto)


            SQLFinal = ""
            ' The product's display text picks the procedure, e.g. "DIVISAS" gives
            ' "sp_NuevaInusualDivisas ". Any other text exits silently, leaving the grid cleared.
            Select Case Me.CMBProducto.Text
                Case "BANCA TRADICIONAL"
                    SQLFinal = "sp_NuevaInusualBT "
                Case "MERCADO DE DINERO"
                    SQLFinal = "sp_NuevaInusualMCapitales "
                Case "CREDITO"
                    SQLFinal = "sp_NuevaInusualCredito "
                Case "BANCA INTERNACIONAL"
                    SQLFinal = "sp_NuevaInusualBI "
                Case "DIVISAS"
                    SQLFinal = "sp_NuevaInusualDivisas "
                Case Else
                    Exit Sub
            End Select
            ' Arguments are the client value or NULL, then the account value or NULL, then both
            ' dates quoted as yyyy/MM/dd; client 15 with no account starts "sp_NuevaInusualBT
            ' 15,NULL,".
            SQLFinal = SQLFinal & IIf(Me.CMBCliente.SelectedValue <> Nothing, Me.CMBCliente.SelectedValue, "NULL")
            SQLFinal = SQLFinal & "," & IIf(Me.cmbCuenta.SelectedValue <> Nothing, Me.cmbCuenta.SelectedValue, "NULL")
            SQLFinal = SQLFinal & ",'" & Me.DTMFecha1.Value.ToString("yyyy/MM/dd") & "'"
            SQLFinal = SQLFinal & ",'" & Me.DTMFecha2.Value.ToString("yyyy/MM/dd") & "'"

            cboTypeDeclaration = New clsComplejo
            cboTypeDeclaration.fdtDataSetTabla(SQLFinal)
            ' Binds only when rows came back, and on zero rows the label shows 0 while the grid is
            ' still made visible below.
            If cboTypeDeclaration.ds.Tables(0).Rows.Count <> 0 Then
                GridCentral.SetDataBinding(cboTypeDeclaration.ds, "tabla")
                ' Columns are hidden by position, so the procedure's column order decides which
                ' fields disappear.
                GridCentral.Splits(0).DisplayColumns(1).Visible = False
                GridCentral.Splits(0).DisplayColumns(4).Visible = False
                GridCentral.Splits(0).DisplayColumns(6).Visible = False
                GridCentral.Splits(0).DisplayColumns(8).Visible = False
                GridCentral.Splits(0).DisplayColumns(10).Visible = False
                GridCentral.Splits(0).DisplayColumns(12).Visible = False
                GridCentral.Splits(0).DisplayColumns(14).Visible = False
                Me.Label6.Text = "Total de Registros " & cboTypeDeclaration.ds.Tables(0).Rows.Count
                Me.Label6.Visible = True
                cboTypeDeclaration.ColsGridAutosize(GridCentral)
            Else
                Me.Label6.Text = "Total de Registros 0"
            End If

            ' Builds the audit description, adding the client id and trimmed account only when
            ' their combos have text.
            lsTexto = "Consulta Nuevas Inusuales. Producto=" & Me.CMBProducto.Text & ","

            If Me.CMBCliente.Text <> "" Then lsTexto = lsTexto & " IdCliente=" & Me.CMBCliente.SelectedValue & ","


            If Me.cmbCuenta.Text <> "" Then lsTexto = lsTexto & " Numcuenta=" & Me.cmbCuenta.Text.Trim() & ","

            lsTexto = lsTexto & " Fechas entre " & DTMFecha1.Text & " y " & DTMFecha2.Text

            ClaseUtilerias = New ClassMyUtils
            Call ClaseUtilerias.RT_Auditoria(varUsuario, 121, 27, lsTexto)

            Me.Label6.Visible = True
            Me.GridCentral.Visible = True
        Catch ex As Exception
            MessageBox.Show("Error CBOFun_DropDown: " & ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim FBuscar As FrmBuscaListas
        Dim lssql As String

        ' The typed client text plus "%" is passed as the search pattern, and a dialog Text of "0"
        ' means no match was found.
        FBuscar = New FrmBuscaListas(Me.CMBCliente.Text + "%")

        If FBuscar.Text <> "0" Then

            FBuscar.ShowDialog()

            ' A non-empty lsClienteNombre after the dialog closes means a client was chosen, so
            ' accounts are loaded and the combo shows lsClienteNombreT.
            If lsClienteNombre <> "" Then
                lssql = "spLlenaComboCuenta "
                lssql = lssql & CInt(CMBProducto.SelectedValue) & ",2"

                Cuenta.sbLlenaCombo1(lssql, cmbCuenta)

                cmbCuenta.SelectedIndex = -1
                Me.CMBCliente.Text = lsClienteNombreT
            End If
        Else
            MessageBox.Show("No se Encontraron coincidencias en cliente", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ' The search form is disposed in both branches, whether or not it was shown.
        FBuscar.Dispose()
    End Sub




    Private Sub LLenaComboCuenta()
        Dim cboTypeDeclaration As New clsComplejo
        Dim LSQL As String


        ' Product is required first because both the query and the account filter depend on it.
        If CMBProducto.Text = "" Then
            MessageBox.Show("Seleccione un producto", "Zenlerio Cliente", MessageBoxButtons.OK, MessageBoxIcon.Information)
            CMBProducto.Focus()
            Exit Sub
        End If

        If CMBCliente.SelectedIndex > -1 Then
            ' The product name is passed without spaces, e.g. "BANCA TRADICIONAL" becomes
            ' 'BANCATRADICIONAL', together with the selected client value.
            LSQL = "sp_ConsultarCtaXProducto " & CMBCliente.SelectedValue & ",'" & CMBProducto.Text.Replace(" ", "") & "'"
            cboTypeDeclaration.sbLlenaCombo(LSQL, cmbCuenta)
            cmbCuenta.SelectedIndex = -1
            cmbCuenta.SelectedIndex = -1

        Else
            MsgBox("Seleccione un Cliente", MsgBoxStyle.Information)
        End If
    End Sub

End Class
