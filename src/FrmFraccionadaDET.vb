Imports System.Data
Imports CapaNegocios
Imports System.Windows.Forms.DialogResult
Public Class FrmFraccionadaDET
    ''' <summary>
    ''' Load reassigns this field twice. After the second assignment it holds only the combo helper,
    ''' so the grid's data is reached through the grid's own binding, not through this field.
    ''' </summary>
    Dim clCmp As New clsComplejo

    ''' <summary>
    ''' Load runs four steps in order: resolve the product id, bind the detail grid, fill the status
    ''' combo, then restore any saved reason and status. Any exception jumps straight to the Catch.
    ''' For example, if the product lookup fails, the grid stays unbound and the combo stays empty.
    ''' </summary>
    Private Sub FrmFraccionadaDET_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strQuery As String
        Dim clsMetodos As New clsComplejo
        Dim lngIDproducto As Integer
        Dim oUtil As New ClassMyUtils
        Try
            ' The product name derived from strProdFraccionada is looked up in cat_producto to get
            ' idproducto. CInt throws if the lookup returns a value it cannot convert, which ends
            ' Load in the Catch. The id filters TransaccionReporte in both halves of the query
            ' below.
            lngIDproducto = CInt(clsMetodos.BuscaValores("idproducto", "cat_producto", "producto = '" + oUtil.ObtenNombreProducto(strProdFraccionada) + "'"))
            ' The two SELECTs differ only in the source table (BancaTradicional or Credito) and
            ' the literal Producto label. Each FraccionadasDET row reaches TransaccionReporte
            ' through ID_MaxTransaccion, which must match the product, pattern 104 and
            ' lngIDFraccionada. It reaches the operation through id_transaccionPROD. Inner joins
            ' drop operations with no branch, operation type, currency, instrument or account row.
            ' The subproduct is an outer join, so a missing one shows as ND. Exportar builds the
            ' same text, so both copies must change together.
            strQuery = "SELECT	DISTINCT 'Banca Tradicional'  AS Producto," & _
                                           " fdet.id_transaccionPROD IdTransaccion," & _
                                           " SC.SUCURSAL SUCURSAL," & _
                                           " A.FECHA," & _
                                           " CT.numcuenta Cuenta," & _
                                           " isnull(SB.SUBPRODUCTO,'ND') SubProducto," & _
                                           " TP.TIPOOPERACION TipoOperacion," & _
                                           " A.Monto," & _
                                           " MN.Moneda Moneda," & _
                                           " IM.IdInstrumentoMonetario Instrumento " & _
                                           "FROM	FraccionadasDET fdet	" & _
                                           "INNER JOIN TransaccionReporte TR	" & _
                                           "ON tr.IdTransaccion = fdet.ID_MaxTransaccion " & _
                                           "AND TR.idproducto = " & lngIDproducto & " " & _
                                           "AND TR.IDPATRON = 104 " & _
                                           "INNER JOIN BancaTradicional A				" & _
                                           "ON a.idtransaccion = fdet.id_transaccionPROD " & _
                                           "INNER JOIN CAT_SUCURSAL SC		" & _
                                           "ON A.IDSUCURSAL = SC.IDSUCURSAL " & _
                                           "INNER JOIN CAT_TIPOOPERACION TP	" & _
                                           "ON TP.IDTIPOOPERACION = A.IDTIPOOPERACION " & _
                                           "INNER JOIN CAT_MONEDA MN			" & _
                                           "ON A.idmoneda = MN.idmoneda " & _
                                           "INNER JOIN CAT_INSTRUMENTOMONETARIO IM ON A.IdInstrumentoMonetario = IM.IdInstrumentoMonetario " & _
                                           "INNER JOIN CUENTA CT				" & _
                                           "ON A.idcuenta = CT.idcuenta " & _
                                           "LEFT OUTER JOIN CAT_SUBPRODUCTO SB		" & _
                                           "ON SB.IDSUBPRODUCTO =  TR.IdSubProducto " & _
                                           "WHERE		tr.idtransaccion = " & lngIDFraccionada & _
                                           " UNION " & _
                                           " SELECT	DISTINCT 'Credito'  AS Producto," & _
                                           " fdet.id_transaccionPROD IdTransaccion," & _
                                           " SC.SUCURSAL SUCURSAL," & _
                                           " A.FECHA," & _
                                           " CT.numcuenta Cuenta," & _
                                           " isnull(SB.SUBPRODUCTO,'ND') SubProducto," & _
                                           " TP.TIPOOPERACION TipoOperacion," & _
                                           " A.Monto," & _
                                           " MN.Moneda Moneda," & _
                                           " IM.IdInstrumentoMonetario Instrumento " & _
                                           "FROM	FraccionadasDET fdet	" & _
                                           "INNER JOIN TransaccionReporte TR	" & _
                                           "ON tr.IdTransaccion = fdet.ID_MaxTransaccion " & _
                                           "AND TR.idproducto = " & lngIDproducto & " " & _
                                           "AND TR.IDPATRON = 104 " & _
                                           "INNER JOIN Credito A				" & _
                                           "ON a.idtransaccion = fdet.id_transaccionPROD " & _
                                           "INNER JOIN CAT_SUCURSAL SC		" & _
                                           "ON A.IDSUCURSAL = SC.IDSUCURSAL " & _
                                           "INNER JOIN CAT_TIPOOPERACION TP	" & _
                                           "ON TP.IDTIPOOPERACION = A.IDTIPOOPERACION " & _
                                           "INNER JOIN CAT_MONEDA MN			" & _
                                           "ON A.idmoneda = MN.idmoneda " & _
                                           "INNER JOIN CAT_INSTRUMENTOMONETARIO IM ON A.IdInstrumentoMonetario = IM.IdInstrumentoMonetario " & _
                                           "INNER JOIN CUENTA CT				" & _
                                           "ON A.idcuenta = CT.idcuenta " & _
                                           "LEFT OUTER JOIN CAT_SUBPRODUCTO SB		" & _
                                           "ON SB.IDSUBPRODUCTO =  TR.IdSubProducto " & _
                                           "WHERE		tr.idtransaccion = " & lngIDFraccionada

            clCmp = New clsComplejo
            ' The binding below expects fdtDataSetTabla to leave a table named Tabla in clCmp.ds.
            ' A different table name would leave the grid without data.
            clCmp.fdtDataSetTabla(strQuery)
            Me.C1TrueDBGrid1.SetDataBinding(clCmp.ds, "Tabla")
            ' Autosizing runs after the binding, so the widths are computed from the loaded
            ' columns.
            clCmp.ColsGridAutosize(Me.C1TrueDBGrid1)

            Me.C1TrueDBGrid1.Visible = True

            clCmp = New clsComplejo
            ' The combo must be filled before the saved status is assigned further down. Otherwise
            ' SelectedValue has no item to match.
            clCmp.sbLlenaCombo("spLlenaComboEstatusTransacciones ", Me.cboEstatus)

            clsMetodos = New clsComplejo
            strQuery = ""
            ' The fractioned transaction id and the product id are passed as comma-separated
            ' arguments. For example, ids 15 and 3 give spConsultaNDetFracc 15,3.
            strQuery = "spConsultaNDetFracc " + lngIDFraccionada.ToString + "," + lngIDproducto.ToString
            clsMetodos.fdtDataSet(strQuery)
            ' Only the first returned row is used. When there is none, the reason box and the
            ' combo keep their defaults, so an unsaved transaction opens blank.
            If clsMetodos.ds.Tables(0).Rows.Count <> 0 Then
                Me.txtrazon.Text = clsMetodos.ds.Tables(0).Rows(0)("razon").ToString
                ' The saved status is selected by value, which works only if the combo's value
                ' member holds idestatustransaccion values.
                Me.cboEstatus.SelectedValue = clsMetodos.ds.Tables(0).Rows(0)("idestatustransaccion")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    Private Sub BTCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTCerrar.Click
        Me.Close()
    End Sub
    Private Sub BTExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTExportar.Click
        ' The export does not read the grid. It queries the database again through Exportar.
        Call Exportar()
    End Sub
    ''' <summary>
    ''' The query is rebuilt here rather than reusing the grid's dataset. The export therefore
    ''' reflects the database at the moment of export, which can differ from what the grid loaded.
    ''' The data is then checked, the user confirms, a copy is exported, and an audit entry is
    ''' written.
    ''' </summary>
    Private Sub Exportar()

        Try
            Dim clsMetodos As New clsComplejo
            Dim strQuery As String
            Dim lngIDproducto As Integer

            Dim oUtil As New ClassMyUtils
            ' This is the same product lookup as in Load. A conversion failure ends in the Catch
            ' before any query runs.
            lngIDproducto = CInt(clsMetodos.BuscaValores("idproducto", "cat_producto", "producto = '" + oUtil.ObtenNombreProducto(strProdFraccionada) + "'"))
            ' This is identical to the query built in Load, including the pattern 104 filter and
            ' the UNION of the BancaTradicional and Credito rows.
            strQuery = "SELECT	DISTINCT 'Banca Tradicional'  AS Producto," & _
                                           " fdet.id_transaccionPROD IdTransaccion," & _
                                           " SC.SUCURSAL SUCURSAL," & _
                                           " A.FECHA," & _
                                           " CT.numcuenta Cuenta," & _
                                           " isnull(SB.SUBPRODUCTO,'ND') SubProducto," & _
                                           " TP.TIPOOPERACION TipoOperacion," & _
                                           " A.Monto," & _
                                           " MN.Moneda Moneda," & _
                                           " IM.IdInstrumentoMonetario Instrumento " & _
                                           "FROM	FraccionadasDET fdet	" & _
                                           "INNER JOIN TransaccionReporte TR	" & _
                                           "ON tr.IdTransaccion = fdet.ID_MaxTransaccion " & _
                                           "AND TR.idproducto = " & lngIDproducto & " " & _
                                           "AND TR.IDPATRON = 104 " & _
                                           "INNER JOIN BancaTradicional A				" & _
                                           "ON a.idtransaccion = fdet.id_transaccionPROD " & _
                                           "INNER JOIN CAT_SUCURSAL SC		" & _
                                           "ON A.IDSUCURSAL = SC.IDSUCURSAL " & _
                                           "INNER JOIN CAT_TIPOOPERACION TP	" & _
                                           "ON TP.IDTIPOOPERACION = A.IDTIPOOPERACION " & _
                                           "INNER JOIN CAT_MONEDA MN			" & _
                                           "ON A.idmoneda = MN.idmoneda " & _
                                           "INNER JOIN CAT_INSTRUMENTOMONETARIO IM ON A.IdInstrumentoMonetario = IM.IdInstrumentoMonetario " & _
                                           "INNER JOIN CUENTA CT				" & _
                                           "ON A.idcuenta = CT.idcuenta " & _
                                           "LEFT OUTER JOIN CAT_SUBPRODUCTO SB		" & _
                                           "ON SB.IDSUBPRODUCTO =  TR.IdSubProducto " & _
                                           "WHERE		tr.idtransaccion = " & lngIDFraccionada & _
                                           " UNION " & _
                                           " SELECT	DISTINCT 'Credito'  AS Producto," & _
                                           " fdet.id_transaccionPROD IdTransaccion," & _
                                           " SC.SUCURSAL SUCURSAL," & _
                                           " A.FECHA," & _
                                           " CT.numcuenta Cuenta," & _
                                           " isnull(SB.SUBPRODUCTO,'ND') SubProducto," & _
                                           " TP.TIPOOPERACION TipoOperacion," & _
                                           " A.Monto," & _
                                           " MN.Moneda Moneda," & _
                                           " IM.IdInstrumentoMonetario Instrumento " & _
                                           "FROM	FraccionadasDET fdet	" & _
                                           "INNER JOIN TransaccionReporte TR	" & _
                                           "ON tr.IdTransaccion = fdet.ID_MaxTransaccion " & _
                                           "AND TR.idproducto = " & lngIDproducto & " " & _
                                           "AND TR.IDPATRON = 104 " & _
                                           "INNER JOIN Credito A				" & _
                                           "ON a.idtransaccion = fdet.id_transaccionPROD " & _
                                           "INNER JOIN CAT_SUCURSAL SC		" & _
                                           "ON A.IDSUCURSAL = SC.IDSUCURSAL " & _
                                           "INNER JOIN CAT_TIPOOPERACION TP	" & _
                                           "ON TP.IDTIPOOPERACION = A.IDTIPOOPERACION " & _
                                           "INNER JOIN CAT_MONEDA MN			" & _
                                           "ON A.idmoneda = MN.idmoneda " & _
                                           "INNER JOIN CAT_INSTRUMENTOMONETARIO IM ON A.IdInstrumentoMonetario = IM.IdInstrumentoMonetario " & _
                                           "INNER JOIN CUENTA CT				" & _
                                           "ON A.idcuenta = CT.idcuenta " & _
                                           "LEFT OUTER JOIN CAT_SUBPRODUCTO SB		" & _
                                           "ON SB.IDSUBPRODUCTO =  TR.IdSubProducto " & _
                                           "WHERE		tr.idtransaccion = " & lngIDFraccionada

            clsMetodos = New clsComplejo
            clsMetodos.fdtDataSetTabla(strQuery)

            ' No table in the dataset means the fill produced no result set at all. The routine
            ' stops with a notice before rows are inspected.
            If clsMetodos.ds.Tables.Count = 0 Then
                MessageBox.Show("Realiza una consulta ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' An empty result stops here, so the confirmation and the audit entry only happen when
            ' there is at least one row.
            If clsMetodos.ds.Tables(0).Rows.Count = 0 Then
                MessageBox.Show("No hay datos para exportar ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' Only Yes proceeds. No ends the routine silently, with no export and no audit entry.
            Dim result As DialogResult = MessageBox.Show("Este proceso puede tardar varios minutos, ¿Deseas continuar? ", "ZENLERIO", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If result = DialogResult.Yes Then
                ' Copy duplicates both schema and rows, so the exporter works on a dataset
                ' separate from clsMetodos.ds.
                Dim ds As System.Data.DataSet = clsMetodos.ds.Copy
                Dim ExpExcel As New aExcel
                ' The exported title is taken from the form caption.
                ExpExcel.Titulo = Me.Text
                ExpExcel.ExportDataset(ds)
                Dim oUtilAud As New ClassMyUtils
                ' The audit entry is written after ExportDataset, so an export that throws goes to
                ' the Catch and leaves no audit record. The values 52 and 1 are passed unchanged.
                ' The description combines strProdFraccionada with the transaction id, for example
                ' "Exportacion a Excel X Transaccion Fraccionada num- 15".
                oUtilAud.RT_Auditoria(varUsuario, 52, 1, "Exportacion a Excel " & strProdFraccionada & " Transaccion Fraccionada num- " & CStr(lngIDFraccionada))
                Exit Sub

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Saving resolves the product id again and sends the fractioned transaction id, product id,
    ''' selected status and reason to a stored procedure in one call.
    ''' </summary>
    Private Sub BtGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtGuardar.Click
        Dim strQuery As String
        Dim lngIDproducto As Integer
        Dim clsMetodos As New clsComplejo
        Dim oUtil As New ClassMyUtils
        Try
            lngIDproducto = CInt(clsMetodos.BuscaValores("idproducto", "cat_producto", "producto = '" + oUtil.ObtenNombreProducto(strProdFraccionada) + "'"))
            ' Single quotes in the reason are doubled so the text stays one SQL string literal.
            ' For example, ids 15 and 3, status 2 and the text it's ok produce spinsertaNDetFracc
            ' 15,3,2,'it''s ok'.
            strQuery = "spinsertaNDetFracc " & lngIDFraccionada & "," & lngIDproducto & "," & Me.cboEstatus.SelectedValue & ",'" & Replace(Me.txtrazon.Text, "'", "''") & "'"
            clsMetodos.sbInserta(strQuery)
            ' This message appears whenever sbInserta returns without throwing. Nothing here
            ' checks how many rows were written.
            MessageBox.Show("Registro Grabado Correctamente", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            ' Every failure in this handler, including the product lookup, is reported with this
            ' same prefix.
            MessageBox.Show("Error Insertar nombre en listas : " & ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
