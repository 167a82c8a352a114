' Runs the relevant-operations report for one product: the load handler fills the product and
' client combos, sbBuscar builds a stored-procedure call from the chosen product, client, account
' and date range, and it binds the result to C1TrueDBGrid1 and writes an audit entry. The last
' result set lives in the clCmp field, which Exportar, OcultaColums and the two label click
' handlers read. refrescar replaces clCmp and clears the filters and the grid. So a search must
' run before an export or a row selection can find data. Every handler that checks lbDemo returns
' at once when it is true.
Imports CLIENTE.clsVaribles

Public Class ReporteRelevantes
    Public Shared No_Cuenta As Integer
    ''' <summary>
    ''' Holds the most recent search result; sbBuscar replaces it with a new instance on each
    ''' successful query, and refrescar replaces it when the form is cleared.
    ''' </summary>
    Dim clCmp As New clsComplejo
    ''' <summary>
    ''' Used only to fill cmbPatron; inside sbBuscar a local String with the same name hides this
    ''' field.
    ''' </summary>
    Dim Patron As New clsComplejo
    Dim Cliente As New clsComplejo
    Dim Estatus As New clsComplejo
    Dim Cuenta As New clsComplejo

    Dim clsVar As New clsVaribles
    ''' <summary>
    ''' These flags are reset on load and on clear; of the four, only BanPatron is read, in the load
    ''' handler.
    ''' </summary>
    Dim BanCliente As Boolean
    Dim BanCuenta As Boolean
    Dim BanPatron As Boolean
    Dim BanStatus As Boolean

    ''' <summary>
    ''' Sets the shared report type before the combos are filled, then leaves both combos with no
    ''' selection so the user must pick a product.
    ''' </summary>
    Private Sub InusualesDivisas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'Inicializa y setea los combos y opciones del form.

        If lbDemo Then Exit Sub
        clsComplejo.TipoReporte = 97
        BanCliente = False
        BanCuenta = False
        BanPatron = False
        BanStatus = False
        ' BanPatron was set to False just above, so this test always passes and the product combo
        ' is filled on every load.
        If BanPatron = False Then
            ''LLENA PATRON
            Patron.sbLlenaCombo("sp_ConsultarProducto 0,1", cmbPatron)
        End If
        ' Clearing the selection makes the product guard in sbBuscar fire until the user picks
        ' one.
        cmbPatron.SelectedIndex = -1
        ''Clientes
        Cliente.sbLlenaCombo("spLlenaComboCliente " & liPerfilB, cmbCliente)

        cmbCliente.SelectedIndex = -1
        cmbCliente.SelectedIndex = -1
        ' Setting this after the fill is what would let a later check skip refilling the product
        ' combo.
        BanPatron = True
    End Sub

    ''' <summary>
    ''' Dispatches on the button caption, so a renamed toolbar button stops matching its Case and
    ''' nothing happens.
    ''' </summary>
    Private Sub tlbInusualesDivisas_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs)
        ' manda a llamar las opciones del menu del form. 

        Select Case e.Button.Text
            Case "Consultar" 'consulta
                sbBuscar()
            Case "Exportar" 'exporta el reporte del form a excel.
                Exportar()
            Case "Limpiar" 'limpia 
                refrescar()
            Case "Salir" 'cierra el form
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Checks that a product is selected, confirms it exists as an active product, builds the
    ''' matching report procedure call, binds the result to the grid and records an audit entry; any
    ''' exception is shown in a message box.
    ''' </summary>
    Sub sbBuscar()
        'Busca los reportes relevantes correspondientes a cada producto.
        Try
            If lbDemo Then Exit Sub
            Dim clBusq As New clsComplejo
            Dim clCliCta As New clsComplejo
            Dim clUtileria As New ClassMyUtils
            Dim lsConsulta As String
            Dim Patron As String


            ' Without a product there is no procedure to choose, so the search stops here.
            If cmbPatron.SelectedIndex = -1 Then
                MessageBox.Show("Es necesario Seleccionar un Producto, favor de Validar", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
                cmbPatron.Focus()
                Exit Sub
            End If
            ''''''''''''''buscza el patron seleccionado
            lsConsulta = "SELECT * FROM cat_PRODUCTO WHERE ACTIVO = 1"
            ' Single quotes in the product text are doubled so the text stays inside the SQL
            ' string literal.
            If cmbPatron.Text <> "" Then
                lsConsulta = lsConsulta & " AND PRODUCTO = '" & cmbPatron.Text.Trim.Replace("'", "''") & "' "
            End If

            clBusq.fdtDataSet(lsConsulta)

            ' When the product is not found among active products, the grid keeps its previous
            ' contents, but the audit entry below is still written.
            If clBusq.ds.Tables(0).Rows.Count <> 0 Then
                Patron = ""
                ' Each row produces the same call, because the Select depends only on
                ' cmbPatron.Text and not on the row, so the last pass decides Patron.
                For i = 0 To clBusq.ds.Tables(0).Rows.Count - 1

                    Select Case cmbPatron.Text

                        Case "BANCA INTERNACIONAL"

                            ' IIf evaluates both branches before choosing. For example, no client
                            ' selected, account 12 and product CREDITO give sp_ReportRelevanteCDTO
                            ' NULL,'12','yyyy/MM/dd','yyyy/MM/dd', with the two dates from the
                            ' pickers.
                            Patron = "sp_ReportRelevanteBI " & IIf(cmbCliente.SelectedValue <> Nothing, cmbCliente.SelectedValue, "NULL")
                            Patron = Patron & "," & IIf(txtCuenta.Text.Trim <> "", "'" & txtCuenta.Text.Trim.Replace("'", "''") & "'", "NULL")
                            Patron = Patron & ",'" & dtpFechaInicio.Value.ToString("yyyy/MM/dd") & "','" & dtpFechaFin.Value.ToString("yyyy/MM/dd") & "'"

                        Case "BANCA TRADICIONAL"
                            Patron = "sp_ReportRelevanteBT " & IIf(cmbCliente.SelectedValue <> Nothing, cmbCliente.SelectedValue, "NULL")
                            Patron = Patron & "," & IIf(txtCuenta.Text.Trim <> "", "'" & txtCuenta.Text.Trim.Replace("'", "''") & "'", "NULL")
                            Patron = Patron & ",'" & dtpFechaInicio.Value.ToString("yyyy/MM/dd") & "','" & dtpFechaFin.Value.ToString("yyyy/MM/dd") & "'"

                        Case "CREDITO"
                            Patron = "sp_ReportRelevanteCDTO " & IIf(cmbCliente.SelectedValue <> Nothing, cmbCliente.SelectedValue, "NULL")
                            Patron = Patron & "," & IIf(txtCuenta.Text.Trim <> "", "'" & txtCuenta.Text.Trim.Replace("'", "''") & "'", "NULL")
                            Patron = Patron & ",'" & dtpFechaInicio.Value.ToString("yyyy/MM/dd") & "','" & dtpFechaFin.Value.ToString("yyyy/MM/dd") & "'"

                        Case "DIVISAS"

                            Patron = "sp_ReportRelevanteDivisas " & IIf(cmbCliente.SelectedValue <> Nothing, cmbCliente.SelectedValue, "NULL")
                            Patron = Patron & "," & IIf(txtCuenta.Text.Trim <> "", "'" & txtCuenta.Text.Trim.Replace("'", "''") & "'", "NULL")
                            Patron = Patron & ",'" & dtpFechaInicio.Value.ToString("yyyy/MM/dd") & "','" & dtpFechaFin.Value.ToString("yyyy/MM/dd") & "'"

                        Case "MERCADO DE DINERO"
                            Patron = "sp_ReportRelevanteMCapitales " & IIf(cmbCliente.SelectedValue <> Nothing, cmbCliente.SelectedValue, "NULL")
                            Patron = Patron & "," & IIf(txtCuenta.Text.Trim <> "", "'" & txtCuenta.Text.Trim.Replace("'", "''") & "'", "NULL")
                            Patron = Patron & ",'" & dtpFechaInicio.Value.ToString("yyyy/MM/dd") & "','" & dtpFechaFin.Value.ToString("yyyy/MM/dd") & "'"

                        ' A product text with no matching Case leaves the whole method, so the
                        ' grid, the record count and the audit entry stay unchanged.
                        Case Else

                            Exit Sub
                    End Select
                Next

                ' A fresh instance keeps rows from an earlier search out of this result.
                clCmp = New clsComplejo
                clCmp.fdtDataSetTabla(Patron)
                ' The binding names the table "Tabla", which fdtDataSetTabla is expected to create
                ' in ds.
                C1TrueDBGrid1.SetDataBinding(clCmp.ds, "Tabla")
                clCmp.ColsGridAutosize(C1TrueDBGrid1)
                ' Assumes the procedure returns at least 26 columns; fewer raise an exception that
                ' the Catch below shows as a message.
                C1TrueDBGrid1.Columns(24).NumberFormat = "Currency"
                C1TrueDBGrid1.Columns(25).NumberFormat = "Currency"
                ' Enables per-cell styling for the first display column only, so
                ' C1TrueDBGrid1_FetchCellStyle fires just for that column's cells.
                C1TrueDBGrid1.Splits(0).DisplayColumns(0).FetchStyle = True
                C1TrueDBGrid1.Visible = True
                For Each c As C1.Win.C1TrueDBGrid.C1DisplayColumn In C1TrueDBGrid1.Splits(0).DisplayColumns
                    ' InStr returns a position greater than 0 when "ID" occurs anywhere in the
                    ' column name, so every such column is hidden.
                    If InStr(c.Name, "ID") > 0 Then c.Visible = False 'OCULTA LO QUE CONTENGA ID
                Next

                Dim Contador As Integer
                ' The count comes from the first table in the DataSet, the same rows the grid
                ' shows.
                Contador = clCmp.ds.Tables(0).Rows.Count
                lblNumReg.Text = "Numero de Registros : " & Contador
            End If
            '''Auditoria
            Dim clAud As New ClassMyUtils
            Dim lsCadena As String
            ' Yields text such as "Reporte de Relevantes, Periodo del <start> al <end>,
            ' Producto:CREDITO, NumCuenta:12", with the dates in the current culture's format.
            lsCadena = "Reporte de Relevantes, " & "Periodo del " & dtpFechaInicio.Value.Date & " al " & dtpFechaFin.Value.Date
            If cmbPatron.Text <> "" Then
                lsCadena = lsCadena & ", Producto:" & cmbPatron.Text
            End If
            If cmbCliente.Text <> "" Then
                lsCadena = lsCadena & ", IdCliente:" & cmbCliente.SelectedValue
            End If

            If txtCuenta.Text.Trim <> "" Then
                lsCadena = lsCadena & ", NumCuenta:" & txtCuenta.Text
            End If
            ' The audit is written after the grid is filled, so a failed query skips it.
            clAud.RT_Auditoria(varUsuario, 118, 1, lsCadena)
            '''FiN Auditoria
        Catch ex As Exception
            ' Catches failures from the lookup, the procedure call, the grid formatting and the
            ' audit alike.
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' clCmp is reset here, so Exportar finds no result set after clearing.
    ''' </summary>
    Private Sub refrescar()
        'Limpia los valores del formulario.
        If lbDemo Then Exit Sub
        ' Both DataSource and DataBindings are cleared so the grid keeps no reference to the old
        ' DataSet.
        C1TrueDBGrid1.DataSource = Nothing
        C1TrueDBGrid1.DataBindings.Clear()
        clCmp = New clsComplejo
        ' The indexes are reset both before and after the Text properties are cleared, so the
        ' combos end with no selection even if clearing Text changes it.
        cmbPatron.SelectedIndex = -1
        cmbCliente.SelectedIndex = -1
        txtCuenta.Text = ""
        lblNumReg.Text = ""
        BanCliente = False
        BanCuenta = False
        BanPatron = False
        BanStatus = False
        ' Emptying these shared names keeps a later client search from reusing a previous choice.
        lsClienteNombre = ""
        lsClienteNombreT = ""
        cmbCliente.Text = ""
        cmbPatron.Text = ""
        cmbPatron.SelectedIndex = -1
        cmbCliente.SelectedIndex = -1
        ' Runs last, after the index resets.
        cmbCliente.SelectedValue = 0
    End Sub
    Private Sub Exportar()
        'Exporta a Excle el grid de datos con su respectiva información.
        Dim ClUty As New ClassMyUtils

        Try
            If lbDemo Then Exit Sub
            ' A search that never ran, or a cleared result, leaves no tables, so the user is asked
            ' to search first.
            If clCmp.ds.Tables.Count = 0 Then
                MessageBox.Show("Realiza una consulta ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' An empty result is reported instead of producing an empty workbook.
            If clCmp.ds.Tables(0).Rows.Count = 0 Then
                MessageBox.Show("No hay datos para exportar ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim Rpt As DialogResult
            Rpt = MessageBox.Show("Este proceso puede tardar varios minutos, ¿Deseas continuar? ", "ZENLERIO", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If Rpt = Windows.Forms.DialogResult.Yes Then
                Dim data As DataSet
                ' DataSet.Copy duplicates structure and data, so the export works on its own
                ' snapshot while the grid keeps the original.
                data = clCmp.ds.Copy
                Dim ae As New aExcel
                ae.Titulo = Me.Text
                ae.ExportDataset(data)
                '''Auditoria 
                Dim clAud As New ClassMyUtils
                ' Resolves the product name with ObtenNombreProducto before writing it to the
                ' audit entry.
                clAud.RT_Auditoria(varUsuario, 11, 1, "Exportacion a Excel Relevantes de " & ClUty.ObtenNombreProducto(cmbPatron.Text.Trim) & " entre la fecha " & dtpFechaInicio.Value.Date & " y " & dtpFechaFin.Value.Date)
                '''Fin Auditoria 
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Hides the listed identifier columns through clsComplejo.OcultarColumna when a result table
    ''' exists; any exception is ignored.
    ''' </summary>
    Private Sub OcultaColums()
        ' borra las columnas que no quieren que se desplieguen en el reporte
        If lbDemo Then Exit Sub
        Try
            If Not (clCmp.ds.Tables.Count = 0) Then
                clCmp.OcultarColumna("idtransaccion")
                clCmp.OcultarColumna("idproducto")
                clCmp.OcultarColumna("IdSubproducto")
                clCmp.OcultarColumna("IdPatron")
                clCmp.OcultarColumna("IdEstatusTransaccion")

            End If
        Catch ex As Exception

        End Try

    End Sub


    Private Sub C1TrueDBGrid1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TrueDBGrid1.DoubleClick
        ' regresa la row del grid que se da click.
        Try
            Dim no As Integer
            no = C1TrueDBGrid1.Row
            ' The row index is read before the empty-grid check, so no row value is used here.
            If C1TrueDBGrid1.RowCount = 0 Then Exit Sub

        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub lblMonto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If lbDemo Then Exit Sub
        Try

            ' Same guards as Exportar: no table means no search has run, and no rows means nothing
            ' to select.
            If clCmp.ds.Tables.Count = 0 Then
                MessageBox.Show("Realiza una consulta ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If clCmp.ds.Tables(0).Rows.Count = 0 Then
                MessageBox.Show("No hay resultados ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' The shared fields are emptied first, so if reading the row fails below they stay
            ' empty instead of keeping an earlier selection.
            clsComplejo._FechaFin = ""
            clsComplejo._FechaIni = ""
            clsComplejo._NoCuenta = ""
            Dim Dr As DataRow
            Dim no As Integer
            no = C1TrueDBGrid1.Row
            ' Rows(no) throws when the grid has no current row or its index falls outside the
            ' table, and the Catch reports it.
            Dr = clCmp.ds.Tables(0).Rows(no)
            ' The account is read from the grid's "numerocuenta" column at the current row, so the
            ' result must include that column.
            clsComplejo._NoCuenta = C1TrueDBGrid1.Columns("numerocuenta").Text
            ' ToShortDateString uses the current culture, so the stored dates follow the machine's
            ' date format.
            clsComplejo._FechaIni = dtpFechaInicio.Value.ToShortDateString
            clsComplejo._FechaFin = dtpFechaFin.Value.ToShortDateString


        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Does the same as lblMonto_Click: fills the shared account and date fields from the selected
    ''' grid row.
    ''' </summary>
    Private Sub lblFecha_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If lbDemo Then Exit Sub
        Try

            If clCmp.ds.Tables.Count = 0 Then
                MessageBox.Show("Realiza una consulta ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If clCmp.ds.Tables(0).Rows.Count = 0 Then
                MessageBox.Show("No hay resultados ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            clsComplejo._FechaFin = ""
            clsComplejo._FechaIni = ""
            clsComplejo._NoCuenta = ""
            Dim Dr As DataRow
            Dim no As Integer
            no = C1TrueDBGrid1.Row
            Dr = clCmp.ds.Tables(0).Rows(no)
            clsComplejo._NoCuenta = C1TrueDBGrid1.Columns("numerocuenta").Text
            clsComplejo._FechaIni = dtpFechaInicio.Value.ToShortDateString
            clsComplejo._FechaFin = dtpFechaFin.Value.ToShortDateString


        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    Private Sub PatronesMouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        If lbDemo Then Exit Sub
        Try
            Dim sEmp As Label
            sEmp = sender
            ' Enlarges the hovered label to 92 by 20 in 10.5-point bold; PatronesPrincipalLeave
            ' restores it, and a sender that is not a Label raises an exception shown by the
            ' Catch.
            sEmp.Size = New Size(92, 20)
            sEmp.Font = New Font("Microsoft Sans Serif", 10.5, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))


        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub PatronesPrincipalLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If lbDemo Then Exit Sub
        Try
            Dim sEmp As Label
            sEmp = sender
            ' Restores the size and font that PatronesMouseMove changed: 88 by 16, 8.5-point
            ' regular.
            sEmp.Size = New Size(88, 16)
            sEmp.Font = New Font("Microsoft Sans Serif", 8.5, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))

        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub cmbCliente_DropDown(ByVal sender As Object, ByVal e As System.EventArgs)
        Try

        Catch ex As Exception

        End Try
    End Sub
    Private Sub cmbPatron_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPatron.DropDown
    End Sub
    Private Sub cmbCliente_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub C1TrueDBGrid1_FetchCellStyle(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs) Handles C1TrueDBGrid1.FetchCellStyle

        Dim psPatron As String
        ' The cell value is read before the lbDemo check; since only display column 0 has
        ' FetchStyle set, this compares the first column's values.
        psPatron = C1TrueDBGrid1(e.Row, e.Col)
        If lbDemo Then Exit Sub
        ' Each comparison needs an exact, case-sensitive match, and because the strings differ, at
        ' most one colour pair is applied to a cell.
        If psPatron = "BANCATRADICIONAL" Then
            e.CellStyle.BackColor = Color.Yellow
            e.CellStyle.ForeColor = Color.Black
        End If

        If psPatron = "CREDITO" Then
            e.CellStyle.BackColor = Color.Purple
            e.CellStyle.ForeColor = Color.Black
        End If

        If psPatron = "BANCAINTERNACIONAL" Then
            e.CellStyle.BackColor = Color.Crimson
            e.CellStyle.ForeColor = Color.White
        End If

        If psPatron = "TESORERIA" Then
            e.CellStyle.BackColor = Color.Salmon
            e.CellStyle.ForeColor = Color.Black
        End If


        If psPatron = "PATRON MONTO" Then
            e.CellStyle.BackColor = Color.Red
            e.CellStyle.ForeColor = Color.White
        End If

        If psPatron = "PATRON GEOGRAFIA" Then
            e.CellStyle.BackColor = Color.Lime
            e.CellStyle.ForeColor = Color.Black
        End If


        If psPatron = "PATRON TRANSACCIONES" Then
            e.CellStyle.BackColor = Color.Blue
            e.CellStyle.ForeColor = Color.White
        End If
        If psPatron = "PATRON TASA" Then
            e.CellStyle.BackColor = Color.Aquamarine
            e.CellStyle.ForeColor = Color.Black
        End If

        If psPatron = "PATRON FUNCIONARIO" Then
            e.CellStyle.BackColor = Color.Pink
            e.CellStyle.ForeColor = Color.Black
        End If

        If psPatron = "PATRON REVOLVENCIA" Then
            e.CellStyle.BackColor = Color.DarkKhaki
            e.CellStyle.ForeColor = Color.Black
        End If


        If psPatron = "PATRON DIVISA" Then
            e.CellStyle.BackColor = Color.Gold
            e.CellStyle.ForeColor = Color.Black
        End If


        If psPatron = "PATRON TIPOCAMBIO" Then
            e.CellStyle.BackColor = Color.DarkTurquoise
            e.CellStyle.ForeColor = Color.Black
        End If

        If psPatron = "PATRON BANCO" Then
            e.CellStyle.BackColor = Color.SkyBlue
            e.CellStyle.ForeColor = Color.Black
        End If

        If psPatron = "PATRON ORDENANTE/BENEFICIARIO" Then
            e.CellStyle.BackColor = Color.DarkGreen
            e.CellStyle.ForeColor = Color.Black
        End If

    End Sub

    Private Sub BntSalie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Me.Close()

    End Sub

    Private Sub BntSalie_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BntSalie.Click
        Me.Close()
    End Sub

    Private Sub btnConsulta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConsulta.Click
        sbBuscar()
    End Sub

    Private Sub C1TrueDBGrid1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1TrueDBGrid1.Click

    End Sub

    Private Sub BtnImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImprimir.Click
        Exportar()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The client text plus "%" is passed as the search pattern, so typing a prefix lists every
        ' client that starts with it.
        Dim frmBusca As New FrmBuscaListas(cmbCliente.Text & "%")
        ' A caption of "0" after construction means no matches, and then the dialog is not shown.
        If frmBusca.Text <> "0" Then
            frmBusca.ShowDialog()
            ' lsClienteNombre is set elsewhere when a client is picked; the combo then gets the
            ' lsClienteNombreT text and the search runs at once.
            If lsClienteNombre <> "" Then
                cmbCliente.Text = lsClienteNombreT
                sbBuscar()
            End If
        Else
            MessageBox.Show("No se Encontraron Coincidencias en Cliente", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ' The form is disposed on both branches, whether or not it was shown.
        frmBusca.Dispose()
    End Sub

    Private Sub BtnLimpiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLimpiar.Click
        refrescar()
    End Sub

    Private Sub cmbCuenta_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub cmbPatron_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPatron.SelectedIndexChanged
    End Sub

    Private Sub cmbCliente_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCliente.SelectedIndexChanged

    End Sub
End Class
