''' <summary>
''' Searches fractioned operations through a product-specific stored procedure and lists them in
''' dgvFraccionada, loading the selected row's detail into Flgdetalle. Clicking Buscar runs
''' sbBuscar, which fills the grid. Moving the selection then runs llenarDetalle through
''' SelectionChanged, and that binds the detail grid, which Exportar later copies to Excel. The
''' limpiando flag keeps SelectionChanged quiet while grid columns are being removed.
''' productoBuscado and productoBuscadoTexto hold the product of the last search, so detail lookups
''' and dialogs follow the grid's contents even if the combo has changed since. Double-clicks write
''' the row's values into the shared clsVaribles fields or module variables before opening a modal
''' detail form.
''' </summary>
Public Class FRMFraccionadas
    Dim clCmpCte As New clsComplejo
    Dim clCmpCta As New clsComplejo
    Dim clCmpPro As New clsComplejo
    Dim clCmp As New clsComplejo
    Dim Estatus As New clsComplejo
    Dim clCmpDev As New clsComplejo
    Dim Cuenta As New clsComplejo
    ''' <summary>
    ''' Fills the client combo at load; sbBuscar declares a local Cliente that hides this field.
    ''' </summary>
    Dim Cliente As New clsComplejo
    ''' <summary>
    ''' Written by dgvFraccionada_DoubleClick from column 1 of the current row; fsDefineSQL inserts
    ''' it only when opcion is 2.
    ''' </summary>
    Dim gsidtran As String = ""
    Dim BanCliente As Boolean
    Dim BanCuenta As Boolean
    Dim BanPatron As Boolean
    Dim BanStatus As Boolean
    Dim BanProducto As Boolean
    Dim lgfila As Integer = 0
    Dim aPath As String
    Dim aName As String
    Dim clsVar As New clsVaribles
    Dim strVariables As New clsVaribles
    ''' <summary>
    ''' Set to True around every Columns.Clear on dgvFraccionada, so that
    ''' dgvFraccionada_SelectionChanged does not query detail for rows that are being removed.
    ''' </summary>
    Dim limpiando As Boolean = False
    ''' <summary>
    ''' SelectedValue of the product at the last search that reached a known procedure;
    ''' llenarDetalle picks its detail procedure from this value.
    ''' </summary>
    Dim productoBuscado As Object = Nothing
    ''' <summary>
    ''' Display text of that same product; spaces are stripped before it is handed to
    ''' FrmFraccionadaDET.
    ''' </summary>
    Dim productoBuscadoTexto As String = ""

    Private Sub tlbCliente_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbCliente.ButtonClick
        Try
            ' Dispatch is on the button caption, so renaming a toolbar button silently disables
            ' its action.
            Dim aStr As String = e.Button.Text
            Select Case aStr
                Case "Buscar"
                    sbBuscar()
                Case "Exportar"
                    sbExportar()
                Case "Limpiar"
                    txtTotFraccionada.Text = ""
                    txtTotFrac.Text = ""
                    cboProducto.SelectedIndex = -1
                    txtCuenta.Text = ""
                    cboEstatus.SelectedIndex = -1
                    cmbCliente.SelectedIndex = -1
                    cmbCliente.SelectedIndex = -1
                    limpiando = True
                    ' Clearing columns is the only step wrapped in limpiando; the detail grid is
                    ' unbound right after, so Exportar reports that nothing has been searched
                    ' until a new search and selection.
                    dgvFraccionada.Columns.Clear()
                    Flgdetalle.DataSource = Nothing
                    limpiando = False

                Case "Salir", "Cerrar"
                    Me.Close()
            End Select
        Catch eg As Exception
            MessageBox.Show("Error al Buscar datos", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub RepFraccionadas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
    End Sub

    ''' <summary>
    ''' Every combo starts with index -1, so no filter is preselected; sbBuscar then sends NULL for
    ''' each filter left empty.
    ''' </summary>
    Private Sub RepFraccionadas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        dgvFraccionada.RowsDefaultCellStyle.BackColor = Color.White
        dgvFraccionada.AlternatingRowsDefaultCellStyle.BackColor = Color.LightSteelBlue
        Dim clsCombo As New clsComplejo
        '----------------Producto--------
        clsCombo = New clsComplejo
        clsCombo.sbLlenaCombo("spConProducto", cboProducto)
        cboProducto.SelectedIndex = -1
        clsCombo = Nothing
        '--------------Estatus------------------

        clsCombo = New clsComplejo
        clsCombo.sbLlenaCombo("spLlenaComboEstatusTransacciones", cboEstatus)

        cboEstatus.SelectedIndex = -1
        'Cliente--------------------------------------------
        Cliente.sbLlenaCombo("spLlenaComboCliente 1 ", cmbCliente)
        cmbCliente.SelectedIndex = -1
    End Sub

    Private Sub sbIniciaForma()

    End Sub

    ''' <summary>
    ''' Builds six positional arguments in this order: product, client, account, status, start date,
    ''' end date. It then chooses the procedure from the product text, binds the first result table
    ''' and hides ID columns.
    ''' </summary>
    Sub sbBuscar()
        Try
            Dim Cliente As New clsComplejo
            Dim Variable As New clsVaribles
            Dim strSQL As String = ""
            Dim lista As New List(Of String)
            If cboProducto.SelectedIndex = -1 Then
                MessageBox.Show("Es necesario Seleccionar un Producto, favor de Validar", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
                cboProducto.Focus()
                Exit Sub
            End If
            ' As in Limpiar: emptying the grid can raise SelectionChanged for the row it removes.
            limpiando = True
            dgvFraccionada.Columns.Clear()
            limpiando = False
            ' id de la transaccion
            lista.Add(IIf(cboProducto.SelectedValue <> Nothing, cboProducto.SelectedValue, "NULL"))
            lista.Add(IIf(cmbCliente.SelectedValue <> Nothing, cmbCliente.SelectedValue, "NULL"))
            ' Doubling apostrophes keeps the account inside one literal. For example, product 1
            ' with account O'Neil and no other filters gives
            ' 1,NULL,'O''Neil',NULL,'yyyy/MM/dd','yyyy/MM/dd'.
            lista.Add(IIf(Not txtCuenta.Text.Trim() = "", "'" & txtCuenta.Text.Trim().Replace("'", "''") & "'", "NULL"))
            lista.Add(IIf(cboEstatus.SelectedValue <> Nothing, cboEstatus.SelectedValue, "NULL"))
            lista.Add("'" & dtpFechaInicial.Value.ToString("yyyy/MM/dd") & "'")
            lista.Add("'" & dtpFechaFinal.Value.ToString("yyyy/MM/dd") & "'")
            ' The procedure is chosen by display text, not by value, and MERCADO DE DINERO maps to
            ' the MCAPITALES procedure. Any other text exits after the grid has already been
            ' cleared, leaving productoBuscado unchanged.
            Select Case cboProducto.Text
                Case "BANCA INTERNACIONAL"
                    strSQL = "sp_ReportFraccionadasBI " + String.Join(",", lista.ToArray())
                Case "BANCA TRADICIONAL"
                    strSQL = "sp_ReportFraccionadasBT " + String.Join(",", lista.ToArray())
                Case "CREDITO"
                    strSQL = "sp_ReportFraccionadasCDTO " + String.Join(",", lista.ToArray())
                Case "DIVISAS"
                    strSQL = "sp_ReportFraccionadasDIVISAS " + String.Join(",", lista.ToArray())
                Case "MERCADO DE DINERO"
                    strSQL = "sp_ReportFraccionadasMCAPITALES " + String.Join(",", lista.ToArray())
                Case Else
                    Exit Sub
            End Select
            ' Keeps the exact command text in a shared clsVaribles field.
            clsVaribles.varProceso = strSQL
            ' Recorded before the grid is bound at the DataSource assignment below. Binding moves
            ' the selection, which makes SelectionChanged run llenarDetalle, and that call needs
            ' the product of this search.
            productoBuscado = cboProducto.SelectedValue
            productoBuscadoTexto = cboProducto.Text

            ' The result is read back from Cliente.ds instead of from the return value.
            Cliente.fdtDataSetTabla(strSQL)
            If Cliente.ds.Tables(0).Rows.Count > 0 Then
                txtTotFrac.Text = Cliente.ds.Tables(0).Rows.Count
                dgvFraccionada.DataSource = Cliente.ds.Tables(0)
                ' Formats the eighth column as currency with two decimals, so every report
                ' procedure must return at least eight columns.
                dgvFraccionada.Columns(7).DefaultCellStyle.Format = "c2"
                dgvFraccionada.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                For Each columns As DataGridViewColumn In dgvFraccionada.Columns
                    ' InStr returns 1 only when the name starts with ID, e.g. IDTRANSACCION. Such
                    ' columns stay readable by name in the double-click handlers.
                    If InStr(columns.Name, "ID") = 1 Then
                        columns.Visible = False
                    End If
                Next
            Else
                ' With no rows, both totals show 0 and both grids are emptied.
                txtTotFrac.Text = 0
                txtTotFraccionada.Text = 0
                dgvFraccionada.Columns.Clear()
                Flgdetalle.ClearFields()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            ' Rethrowing passes the failure to the caller's own handler after the message box.
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Runs Exportar and always restores the default cursor afterwards, even when the export fails.
    ''' </summary>
    Sub sbExportar()
        Dim clsComponentes As New aExcel
        Try
            Call Exportar()
        Catch eg As Exception
            MessageBox.Show(eg.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' Exports the detail grid Flgdetalle, not the main grid, so a search and a row selection must
    ''' come first.
    ''' </summary>
    Private Sub Exportar()
        If Flgdetalle.DataSource Is Nothing Then
            MessageBox.Show("Presione primero el botón de consultar y despues el boton de exportar.", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' The bound DataSet is copied, so the columns removed below do not disappear from the grid
        ' on screen.
        Dim ds As DataSet = Flgdetalle.DataSource.Copy()
        If ds.Tables(0) Is Nothing Then
            MessageBox.Show("Presione primero el botón de consultar y despues el boton de exportar.", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If ds.Tables(0).Rows.Count = 0 Then
            MessageBox.Show("No existen datos para exportar", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        Else
            ' Se mostrara solo los datos que se encuentran visibles
            Dim response As DialogResult
            response = MessageBox.Show("Este proceso puede tardar varios minutos, ¿Deseas continuar? ", "ZENLERIO", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If response = DialogResult.No Then
                Exit Sub
            End If

            Dim obj As Integer
            ' Each column hidden in split 0 is removed from the copy by exact name. Exit For is
            ' needed because the removal shifts the later column indexes.
            For obj = 0 To Me.Flgdetalle.Columns.Count - 1
                If Me.Flgdetalle.Splits(0).DisplayColumns(obj).Visible = False Then
                    Dim k As Integer
                    For k = 0 To ds.Tables(0).Columns.Count - 1
                        If Me.Flgdetalle.Splits(0).DisplayColumns(obj).Name = ds.Tables(0).Columns(k).ColumnName Then
                            ds.Tables(0).Columns.Remove(ds.Tables(0).Columns(k).ColumnName)
                            Exit For
                        End If
                    Next
                End If
            Next

            Try
                Dim ruta As String = ""
                Dim Exp As New aExcel

                ' The title must be set before ExportDataset is called.
                Exp.Titulo = "Rep. Oper. Inusuales Frac."
                Call Exp.ExportDataset(ds)
            Catch eg As Exception
                MessageBox.Show(eg.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Assembles an alternative argument list: start date, end date, an option-specific segment,
    ''' client, account and status. Dates come from ObtenFecha in YYYYMMDD form, and unselected
    ''' filters become quoted empty literals instead of NULL.
    ''' </summary>
    Private Function fsDefineSQL(ByVal SP As String, ByVal opcion As Integer) As String
        Dim Sql As String
        Dim strFechaI As String
        Dim strFechaF As String
        Dim strCliente As String
        Dim strCuenta As String
        Dim strStatus As String
        Dim lcCliente As New clsComplejo
        Dim clsVar As New clsVaribles

        strFechaI = lcCliente.ObtenFecha(dtpFechaInicial.Value.Date, "YYYYMMDD")
        strFechaI = "'" & strFechaI & "'"
        strFechaF = lcCliente.ObtenFecha(dtpFechaFinal.Value.Date, "YYYYMMDD")
        If opcion = 1 Then
            strFechaF = "'" & strFechaF & "',1,'0'"
        ElseIf opcion = 2 Then
            ' With opcion 3 and no filters the result reads SP 'start', 'end',3,'','', '', ''.
            strFechaF = "'" & strFechaF & "',2,'" & gsidtran & "',"
        Else
            strFechaF = "'" & strFechaF & "',3,'',"
        End If

        If cboEstatus.SelectedIndex <> -1 Then

            strStatus = cboEstatus.SelectedValue
            strStatus = "'" & strStatus & "'"
        Else
            strStatus = "''"
        End If

        If cmbCliente.SelectedIndex <> -1 Then
            strCliente = cmbCliente.SelectedValue
            strCliente = "'" & strCliente & "'"
        Else
            strCliente = "''"
        End If

        If txtCuenta.Text.Trim() <> "" Then
            ' Account is the only value whose apostrophes are doubled here.
            strCuenta = txtCuenta.Text.Trim().Replace("'", "''")
            strCuenta = "'" & strCuenta & "'"
        Else
            strCuenta = "''"
        End If

        Sql = ""
        Sql = Sql & SP & " "
        Sql = Sql & strFechaI & ", "
        Sql = Sql & strFechaF
        Sql = Sql & strCliente & ", "
        Sql = Sql & strCuenta & ", "
        Sql = Sql & strStatus
        fsDefineSQL = Sql
    End Function

    Private Sub dtgFraccionadas_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub cboCliente_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            BanCuenta = False

        Catch eg As Exception

        End Try
    End Sub
    Private Sub cmbCliente_DropDown(sender As Object, e As System.EventArgs) Handles cmbCliente.DropDown
    End Sub

    ''' <summary>
    ''' Copies columns 1, 2 and 6 of the current row into gsidtran and the shared clsVaribles
    ''' fields, then reruns the search.
    ''' </summary>
    Private Sub dgvFraccionada_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim clCmp As New clsComplejo
        Dim clCmpBtn As New clsComplejo
        Try
            If dgvFraccionada.Rows.Count > 0 Then

                gsidtran = Me.dgvFraccionada.Item(1, dgvFraccionada.CurrentRow.Index).Value
                clsVaribles.No_Referencia = Me.dgvFraccionada.Item(2, dgvFraccionada.CurrentRow.Index).Value
                clsVaribles.Id_EstatusTransaccion = Me.dgvFraccionada.Item(6, dgvFraccionada.CurrentRow.Index).Value
                Dim strError As String = ""
                Call sbBuscar()
            End If
        Catch eg As Exception
            MessageBox.Show(eg.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ' A double-click on a cell opens the detail of that fractioned alarm.
    Private Sub dgvFraccionada_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvFraccionada.CellDoubleClick
        ' A header cell has a row or column index of -1 and is ignored.
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        ' For example, BANCA TRADICIONAL becomes BANCATRADICIONAL; both module values are set
        ' before the dialog opens.
        strProdFraccionada = productoBuscadoTexto.Replace(" ", "")
        ' CLng throws if IDTRANSACCION holds DBNull or text that is not numeric.
        lngIDFraccionada = CLng(dgvFraccionada.Item("IDTRANSACCION", e.RowIndex).Value)
        Dim frm As New FrmFraccionadaDET
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Reads the transaction id from column 0 of the current row and picks the detail procedure
    ''' from productoBuscado; an unlisted product leaves the detail as it was. It then binds the
    ''' result and shows its row count.
    ''' </summary>
    Private Function llenarDetalle() As Boolean
        Dim clsCmp As New clsComplejo
        Dim ds As DataSet
        Dim strSQL As String
        Dim strIdTran As String
        Try
            ' Parsed as (CurrentCell Is Nothing) = False, meaning the grid has a current cell.
            If Me.dgvFraccionada.CurrentCell Is Nothing = False Then

                strIdTran = Me.dgvFraccionada.Item(0, dgvFraccionada.CurrentCell.RowIndex).Value.ToString()

                Select Case productoBuscado
                    Case 1
                        strSQL = "sp_ReportFraccionadasBT_Detalle "
                    Case 2
                        strSQL = "sp_ReportFraccionadasMCAP_Detalle "
                    Case 7
                        strSQL = "sp_ReportFraccionadasBI_Detalle "
                    Case 8
                        strSQL = "sp_ReportFraccionadasCDTO_Detalle "
                    Case 11
                        strSQL = "sp_ReportFraccionadasDIV_Detalle "
                    Case Else
                        Exit Function

                End Select

                ' The id is appended unquoted as the procedure's only argument.
                strSQL = strSQL & strIdTran
                ds = clsCmp.fdtDataSetTabla(strSQL)
                clsCmp = Nothing
                ' An empty detail result empties Flgdetalle and sets txtTotFraccionada to 0.
                'Transacciones
                clsVaribles.Nombre = dgvFraccionada.Item(2, dgvFraccionada.CurrentCell.RowIndex).Value.ToString()
                clsVaribles.Id_Transaccion = dgvFraccionada.Item(0, dgvFraccionada.CurrentCell.RowIndex).Value.ToString
                If ds.Tables(0).Rows.Count > 0 Then
                    ' Binds the member named Tabla, while the count below reads Tables(0); both
                    ' must be the same table for the total to match the grid.
                    Flgdetalle.SetDataBinding(ds, "Tabla")
                    txtTotFraccionada.Text = ds.Tables(0).Rows.Count

                Else
                    Flgdetalle.DataSource = Nothing
                    txtTotFraccionada.Text = 0
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Each selection move re-queries the detail unless a column clear is under way.
    ''' </summary>
    Private Sub dgvFraccionada_SelectionChanged(sender As System.Object, e As System.EventArgs) Handles dgvFraccionada.SelectionChanged
        If limpiando = False Then
            Call llenarDetalle()
        End If
    End Sub
    Private Sub cmbCliente_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCliente.SelectedIndexChanged
        Try
            BanCuenta = False
        Catch eg As Exception

        End Try
    End Sub

    ' A double-click on a row header opens Detalles (Mono's grid raises no RowHeaderMouseDoubleClick).
    Private Sub dgvFraccionada_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles dgvFraccionada.MouseDoubleClick
        Dim hit = dgvFraccionada.HitTest(e.X, e.Y)
        ' Forwards with column -1, which dgvFraccionada_RowHeaderMouseDoubleClick ignores; it uses
        ' only RowIndex.
        If hit.Type = DataGridViewHitTestType.RowHeader Then dgvFraccionada_RowHeaderMouseDoubleClick(sender, New DataGridViewCellMouseEventArgs(-1, hit.RowIndex, e.X, e.Y, e))
    End Sub

    ''' <summary>
    ''' Loads the row's values by column name into the shared clsVaribles fields read by Detalles,
    ''' with a fixed patron of 104 and ReportadoPor FRACCIONADA.
    ''' </summary>
    Private Sub dgvFraccionada_RowHeaderMouseDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs)
        Try
            Dim id As Integer
            Dim strNombre As String
            Dim Row As Integer
            Dim ID_TRANSACCION As Integer
            Dim clsCmp As New clsComplejo
            Row = e.RowIndex
            ' The assignment converts column 0 to Integer and throws if the value is not numeric,
            ' ending the handler in its message box.
            ID_TRANSACCION = dgvFraccionada.Rows(Row).Cells(0).Value

            clsVaribles.ReportadoPor = "FRACCIONADA"
            clsVaribles.Nombre = dgvFraccionada.Item("NOMBREORAZONS", Row).Value.ToString()
            clsVaribles.No_Referencia = dgvFraccionada.Item("NUMEROREFERENCIA", Row).Value.ToString()
            clsVaribles.Id_Transaccion = dgvFraccionada.Item("IDTRANSACCION", Row).Value.ToString()
            clsVaribles.Id_Producto = productoBuscado
            clsVaribles.Id_SubProducto = dgvFraccionada.Item("IDSUBPRODUCTO", Row).Value.ToString()
            clsVaribles.Id_Patron = 104
            clsVaribles.Id_EstatusTransaccion = dgvFraccionada.Item("idestatusalarma", Row).Value.ToString()

            Dim cls As New Detalles
            ' The caption and the hidden chk24H apply to every product, not only credit.
            cls.Text = "Detalle Crédito"
            cls.chk24H.Visible = False
            cls.ShowDialog()
            ' Searching again after the modal form closes refreshes the grid with any status
            ' change made there.
            sbBuscar()
        Catch eg As Exception
            MessageBox.Show(eg.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
