''' <summary>
''' A report form for flagged operations lets the user pick a product, an optional official and a
''' date range, and lists matching transactions in a C1 TrueDBGrid. The query button builds a
''' stored-procedure call whose name depends on the product text, shows the first result table and
''' keeps a copy in copyDS for the Excel export. Other buttons and a grid double-click read the
''' current row into shared variables such as Id_Transaccion, Id_Producto and Id_Patron, then open
''' the detail, related-persons, admin or additional-detail dialogs. A result must be loaded before
''' the export or the row-based buttons can act on it.
''' </summary>
Public Class ReporteOperPreo
    Dim clCmp, clCmp1, clCmp2 As New clsComplejo

    Dim Bandera As Boolean = False
    ''' <summary>
    ''' Holds a copy of the last query's DataSet, so the export still has the results after the grid
    ''' is unbound or rebound.
    ''' </summary>
    Private copyDS As DataSet

    ''' <summary>
    ''' Resets the shared transaction id when the form is disposed, so a later form does not see
    ''' this form's last selection.
    ''' </summary>
    Private Sub ReporteOperPreo_Disposed(sender As Object, e As System.EventArgs) Handles Me.Disposed
        lnidTranPreo = 0
    End Sub

    Private Sub ReporteOperPreo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' In demo mode the combos are never filled, so the other handlers also exit early on the
        ' same flag.
        If lbDemo Then Exit Sub
        clCmp.sbLlenaCombo("sp_ConsultarProducto 0,1", cmbProducto)
        clCmp1.sbLlenaCombo("sp_ConsultaXFuncionario ", cmbFuncionario)

        lnidTranPreo = 0
        lnidFunPreo = 0

        ' Clears the selections that filling the combos may have made, so both combos start with
        ' nothing chosen.
        cmbFuncionario.SelectedIndex = -1
        cmbProducto.SelectedIndex = -1

        Bandera = True

        dtpFechaInicial.Value = Date.Now.Date
        dtpFechaFinal.Value = Date.Now.Date


    End Sub

    Private Sub AsiganarCampos()
    End Sub

    Private Sub cmbFuncionario_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFuncionario.SelectedIndexChanged
        If lbDemo Then Exit Sub
        Try

        Catch ex As Exception
            MessageBox.Show("Error al Cargar Datos del Agente " & ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    Private Sub DataGrid1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGrid1.DoubleClick

        AbrirDetalle()

    End Sub

    ''' <summary>
    ''' Reads the grid's current row into the shared report variables, looks up the stored alarm
    ''' status for that transaction, then opens the Detalles dialog modally.
    ''' </summary>
    Private Sub AbrirDetalle()
        Try


            ' These checks stop the lookup when the grid is empty or the product is "NO APLICA".
            If DataGrid1.RowCount = 0 Then
                Exit Sub
            End If

            If cmbProducto.Text = "NO APLICA" Then
                Exit Sub
            End If

            If (DataGrid1.RowCount = -1) Then
                Exit Sub
            End If

            Dim intRow As Integer = DataGrid1.Row
            Dim dataRow As DataRow
            dataRow = DataGrid1.Item(intRow).Row


            ' These shared variables are set before the dialog opens, and no arguments are passed
            ' to it.
            ReportadoPor = "PREOCUPANTE"
            'cosas del nuevo reporte
            Nombre = dataRow.Item("NOMBREORAZONS")
            No_Referencia = dataRow.Item("NUMEROREFERENCIA")
            Id_Transaccion = dataRow.Item("IDTransaccion")
            Id_Producto = CType(cmbProducto.SelectedValue, String)
            Id_SubProducto = dataRow.Item("IdSubproducto")
            Id_Patron = dataRow.Item("IdPatron")
            Dim dt As DataTable
            Dim cmp As New clsComplejo
            ' The filter uses the transaction, product, subproduct and pattern ids taken from the
            ' row and the combo.
            Dim strsql As String = "SELECT IDESTATUSALARMA FROM TRANSACCIONREPORTE"
            strsql = strsql & " WHERE IDTRANSACCION =" & Id_Transaccion & " AND IDPRODUCTO = " & Id_Producto
            strsql = strsql & " AND IDSUBPRODUCTO = " & Id_SubProducto & "  AND IDPATRON = " & Id_Patron
            dt = cmp.fdtDataTable(strsql)
            ' If no status row matches, Rows(0) throws, and the Catch below shows the message
            ' instead of the dialog.
            Id_EstatusTransaccion = dt.Rows(0).Item(0).ToString
            Dim NumOperFraccionadas As New Detalles


            NumOperFraccionadas.chk24H.Visible = False
            NumOperFraccionadas.IdTipoAlarma = 3
            NumOperFraccionadas.ShowDialog(Me)
            ' Runs only after the modal dialog closes, which clears the shared transaction id for
            ' the next selection.
            lnidTranPreo = 0

            If lbDemo Then Exit Sub
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Preocupantes", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub DataGrid1_Navigate(ByVal sender As System.Object, ByVal ne As System.Windows.Forms.NavigateEventArgs)

    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub btnConsulta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConsulta.Click

        Dim objComplejo As New clsComplejo
        Dim qryConsulta As String

        If lbDemo Then Exit Sub

        ' A product is required because both the procedure name and one of its arguments come from
        ' the product combo.
        If cmbProducto.SelectedIndex = -1 Then
            MessageBox.Show("Es necesario Seleccionar un Producto, favor de Validar", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
            cmbProducto.Focus()
            Exit Sub
        End If

        ' Typed text that matches no item is treated as no official, so SelectedValue becomes
        ' Nothing and "NULL" is sent.
        If cmbFuncionario.Text = "" Then
            cmbFuncionario.SelectedIndex = -1
        End If


        Dim nameProductoTabla As String
        If UCase(cmbProducto.Text.Trim) = UCase("Daños") Then
            nameProductoTabla = "Danos"
        Else
            nameProductoTabla = cmbProducto.Text.Trim
        End If

        ' The grid is unbound before the query, so an unmatched product or an empty result leaves
        ' it empty.
        DataGrid1.DataSource = Nothing

        DataGrid1.DataBindings.Clear()

        ' Argument order is official, product, start date, end date and then 3. With no official
        ' and product value 2, the call reads "sp_ReportPreocupanteBT NULL,2,'<start>','<end>',3"
        ' for the traditional-banking product.
        Dim stw As New List(Of String)

        If cmbFuncionario.SelectedValue <> Nothing Then
            stw.Add(cmbFuncionario.SelectedValue.ToString)
        Else
            stw.Add("NULL")
        End If
        If cmbProducto.SelectedValue <> Nothing Then
            stw.Add(cmbProducto.SelectedValue.ToString)
        Else
            stw.Add("NULL")
        End If

        ' Dates are sent as quoted text in the form year/month/day, so they do not depend on the
        ' machine's culture settings.
        stw.Add("'" & dtpFechaInicial.Value.ToString("yyyy/MM/dd") & "'")
        stw.Add("'" & dtpFechaFinal.Value.ToString("yyyy/MM/dd") & "'")
        stw.Add("3")

        ' The procedure is chosen by the exact visible product text. For any other text the
        ' handler exits before querying and before writing the audit entry.
        Select Case cmbProducto.Text
            Case "CREDITO"
                qryConsulta = " sp_ReportPreocupanteCredito " & String.Join(",", stw.ToArray)
            Case "BANCA INTERNACIONAL"
                qryConsulta = "sp_ReportPreocupanteBI " & String.Join(",", stw.ToArray)
            Case "MERCADO DE DINERO"
                qryConsulta = "sp_ReportPreocupanteMCapitales " & String.Join(",", stw.ToArray)
            Case "BANCA TRADICIONAL"
                qryConsulta = "sp_ReportPreocupanteBT " & String.Join(",", stw.ToArray)
            Case "DIVISAS"
                qryConsulta = "sp_ReportPreocupanteDivisas " & String.Join(",", stw.ToArray)
            Case Else
                Exit Sub
        End Select


        objComplejo.fdtDataSet(qryConsulta)

        ' Copying keeps the export independent of the grid binding to objComplejo's own table.
        copyDS = objComplejo.ds.Copy()

        If objComplejo.ds.Tables(0).Rows.Count <> 0 Then
            DataGrid1.DataSource = objComplejo.ds.Tables(0)
            'otros métodos para ampliar el tamaño de las columnas
            For Each c As C1.Win.C1TrueDBGrid.C1DisplayColumn In DataGrid1.Splits(0).DisplayColumns
                c.AutoSize()

                ' Columns whose name contains "ID" as matched by InStr stay bound but are hidden.
                ' The row buttons still read IdTransaccion and IdPatron from them.
                If InStr(c.Name, "ID") > 0 Then
                    c.Visible = False
                End If
            Next
        End If

        ' An audit entry records the period, plus the product and official when their text is not
        ' empty.
        Dim aud As New ClassMyUtils
        Dim strAud As String = "Reporte de Operaciones preocupantes, periodo del " & CStr(dtpFechaInicial.Value) & " al " & CStr(dtpFechaFinal.Value)

        If cmbProducto.Text <> "" Then
            strAud &= ", Producto:" & cmbProducto.Text
        End If
        If cmbFuncionario.Text <> "" Then
            strAud &= ", funcionario:" & cmbFuncionario.Text
        End If

        'bitacora
        aud.RT_Auditoria(varUsuario, 118, 1, strAud)

    End Sub

    Private Sub BtnAlta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAlta.Click

        Try
            ' A product value of 5 makes the button do nothing. Otherwise the product and the
            ' date-only range are stored in shared variables for OperPreoAdmin to read.
            If cmbProducto.SelectedValue = 5 Then Exit Sub
            idproducto = cmbProducto.SelectedValue
            Finicio = dtpFechaInicial.Value.Date
            Ffin = dtpFechaFinal.Value.Date
            Dim OperPreo As New OperPreoAdmin()
            OperPreo.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Preocupantes", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub BntSalie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BntSalie.Click
        Me.Close()
    End Sub

    Private Sub BtnImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImprimir.Click
        Exportar()
    End Sub

    ''' <summary>
    ''' Clears both combos, the summary labels and the grid. It does not clear copyDS, so the export
    ''' still has the previous query's data.
    ''' </summary>
    Private Sub BtnLimpiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLimpiar.Click

        cmbFuncionario.SelectedIndex = -1
        cmbProducto.SelectedIndex = -1

        Label11.Text = ""
        Label13.Text = ""
        Label12.Text = ""
        Label14.Text = ""
        Label15.Text = ""
        Label16.Text = ""



        cmbFuncionario.SelectedIndex = -1
        cmbProducto.SelectedIndex = -1

        cmbFuncionario.Text = ""
        cmbProducto.Text = ""

        DataGrid1.DataSource = Nothing
        DataGrid1.DataBindings.Clear()

    End Sub

    Private Sub cmbProducto_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbProducto.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' The checks run in order. An unbound grid means no query has shown rows yet, then a missing
    ''' or empty copied table is reported before the user is asked to confirm the export.
    ''' </summary>
    Private Sub Exportar()

        If DataGrid1.DataSource Is Nothing Then
            MessageBox.Show("Presione primero el botón de consultar y despues el boton de exportar.", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If copyDS.Tables(0) Is Nothing Then
            MessageBox.Show("Presione primero el botón de consultar y despues el boton de exportar.", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If copyDS.Tables(0).Rows.Count = 0 Then
            MessageBox.Show("No existen datos para exportar", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        Else

            Dim dialog2 As DialogResult
            dialog2 = MessageBox.Show("Este proceso puede tardar varios minutos, ¿Deseas continuar? ", "ZENLERIO", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If dialog2 = DialogResult.No Then
                Exit Sub
            End If
            Try

                Dim Filtros As String = ""

                Dim oExcel As New aExcel
                oExcel.Titulo = "Rep. Oper. Preocupantes"
                ' Exports the whole copied DataSet, including the columns hidden in the grid.
                oExcel.ExportDataset(copyDS)

            Catch ex As Exception
                MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Works only when exactly one grid row is selected. It reads the transaction and pattern ids
    ''' from that row, looks up its status through BuscaValores, then opens the related-persons
    ''' dialog modally.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Dim oMetodos As New SenteciasSQL.ClassSQL

        If DataGrid1.SelectedRows.Count = 1 Then
            Id_Transaccion = DataGrid1.Columns.Item("IdTransaccion").Text
            Id_Producto = cmbProducto.SelectedValue
            Id_Patron = DataGrid1.Columns.Item("IdPatron").Text

            Id_EstatusTransaccion = oMetodos.BuscaValores("idestatusalarma", "transaccionreporte", "idtransaccion = " & Id_Transaccion & " and idproducto = " & Id_Producto & " and idpatron = " & Id_Patron & " and idtipoalarma = 3")

            Dim DetalleAdd As New PersonasRelacionadas()
            DetalleAdd.IdTipoalarma = 3
            DetalleAdd.ShowDialog()

        Else
            MessageBox.Show("Seleccione un registro.", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' The local Id_Transaccion hides the shared variable of the same name, so this handler leaves
    ''' the shared value unchanged.
    ''' </summary>
    Private Sub btnDetalle_Click(sender As System.Object, e As System.EventArgs) Handles btnDetalle.Click
        Dim Id_Transaccion As String
        Dim Idtransaccion As Integer
        Dim Idtipoalarma As Integer = 3
        Dim idtipousuario As Integer = 1
        Dim idproducto As Integer = cmbProducto.SelectedValue

        If DataGrid1.SelectedRows.Count = 1 Then
            ' The grid cell text is converted to Integer here. A product of 0, or no selected
            ' product, falls through to the message below instead of opening the dialog.
            Idtransaccion = DataGrid1.Columns.Item("IdTransaccion").Text
            Id_Transaccion = DataGrid1.Columns.Item("IdTransaccion").Text

        Else
            MessageBox.Show("Seleccione un registro para capturar los datos adicionales.", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If DataGrid1.SelectedRows.Count = 1 And Idtransaccion > 0 And idproducto > 0 Then
            ' The constructor gets the id both as text and as a number, together with the product,
            ' the alarm type and the user type.
            Dim DetalleAdd As New OperPreoAdminDetalle(Id_Transaccion, Idtransaccion, idproducto, Idtipoalarma, idtipousuario)
            DetalleAdd.ShowDialog()
        Else
            MessageBox.Show("Seleccione un registro para capturar los datos adicionales.", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

End Class
