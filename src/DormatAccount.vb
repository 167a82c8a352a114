' Lists dormant accounts for a chosen product, shows them in a grid, exports them to Excel and
' opens a detail dialog for a row. A toolbar click sends the user to search, export, reset or
' close. A search validates the inputs and builds a text call to a stored procedure. It binds the
' first returned table to DataGrid1 and, when there are rows, writes an audit record. Export reads
' the data set held by clCmp, so it depends on an earlier search having filled it. A double-click
' copies the current row's keys into shared fields before the detail form opens.
Option Strict Off
Option Explicit On
Imports C1.Win.C1TrueDBGrid
Imports System.Windows.Forms
Public Class DormatAccount
    Dim clCmp As New clsComplejo
    Dim clProducto As New clsComplejo
    Dim BanProducto As Boolean
    ''' <summary>
    ''' These shared fields are written from the current grid row just before the detail dialog
    ''' opens, so they hold that row's values while the dialog is shown.
    ''' </summary>
    Public Shared _IdProducto As String
    Public Shared _IdTransaccion As String
    Public Shared _NoCuenta As String

    ''' <summary>
    ''' The enum's numeric value is put straight into the procedure text by consultarOpciones.
    ''' </summary>
    Private Enum spConsulta
        porDias = 0
        sinOperaciones = 1
        porAmbos = 2
    End Enum
    Private Sub DormatAccount_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Clearing the flag lets the first drop-down reload the alias list.
        BanProducto = False
        clProducto.sbLlenaCombo("spLlenaComboProducto", cmbProducto)
        cmbProducto.SelectedIndex = -1
    End Sub

    Private Sub tlbInusualesDivisas_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbInusualesDivisas.ButtonClick
        ' The action is picked by the button's caption, so renaming a button breaks its action.
        Select Case e.Button.Text
            Case "Buscar"
                sbBuscar2()
            Case "Exportar"
                Exportar()
            Case "Limpiar"
                refrescar()
            Case "Cerrar"
                Me.Close()
        End Select
    End Sub

    Private Sub Exportar()
        Try
            Dim DatasetExportar As DataSet
            ' The checks run in order: no table, then no rows, then more than 65000 rows, then a
            ' Yes/No confirmation before any export starts.
            If clCmp.ds.Tables.Count = 0 Then
                MessageBox.Show("Realiza una consulta ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                If clCmp.ds.Tables(0).Rows.Count = 0 Then
                    MessageBox.Show("No hay datos para exportar ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    If clCmp.ds.Tables(0).Rows.Count > 65000 Then
                        MessageBox.Show("El número de filas a exportar excede el número permitido de filas en Excel", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        Dim nResDlgInicio As DialogResult = MessageBox.Show("Este proceso requerirá algunos minutos, ¿Desea continuar? ", "ZENLERIO", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        If nResDlgInicio = Windows.Forms.DialogResult.Yes Then
                            ' The export gets a copy, so it does not work on the data set that the
                            ' form keeps.
                            DatasetExportar = clCmp.ds.Copy()
                            Dim objAExcel As New aExcel
                            objAExcel.Titulo = Me.Text
                            objAExcel.ExportDataset(DatasetExportar)
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO - DormatAccount - Exportar", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub refrescar()
        cmbProducto.SelectedIndex = -1
        DataGrid1.DataSource = Nothing
        DataGrid1.DataBindings.Clear()
        gpoBox.Text = "Resultados: "
        txtCliente.Text = ""
        txt_Dias.Text = ""
        BanProducto = False
    End Sub

    Private Sub cmbProducto_DropDown(ByVal sender As Object, ByVal e As System.EventArgs)
        If BanProducto = False Then
            ' The alias list replaces the list filled at load only on the first drop-down after
            ' load or a reset, because the flag then stays True.
            clProducto.sbLlenaCombo("spLlenaComboProductoAlias", cmbProducto)
        End If
        BanProducto = True
    End Sub
    Public Sub sbBuscar()
        Try
            Dim SQL As String = ""
            Dim Total As Integer
            ' The query text depends on the date pickers, the product and the customer filter.
            SQL = fsDefineSQL("spReporteDormantAccount ")
            clCmp.fdtDataSetTabla(SQL)
            OcultaColums()
            DataGrid1.SetDataBinding(clCmp.ds, "Tabla")
            Total = clCmp.ds.Tables(0).Rows.Count
            gpoBox.Text = "Resultados: " & Total
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO - DormatAccount - sbBuscar", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Public Sub sbBuscar2()
        Try
            Dim dias As Integer = 0
            ' Only the day-based options need a day count, and it must parse as an integer.
            If opt_Days.Checked = True Or opt_All.Checked = True Then
                If Trim(txt_Dias.Text) = "" Or Not Integer.TryParse(Trim(txt_Dias.Text), dias) Then
                    MessageBox.Show("Es necesario proporcionar el número de días a considerar.", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    txt_Dias.Focus()
                    Exit Sub
                End If
            End If
            ' A product is required, whichever option is chosen.
            If cmbProducto.Text = "" Then
                MessageBox.Show("Es necesario seleccionar un Producto.", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim SQL As String = ""
            Dim Idproducto As Integer = CType(cmbProducto.SelectedValue, Integer)
            ' Product value 2 is sent to the procedure as 3, so choosing it gives
            ' "spS_DormatAccount 3".
            If Idproducto = 2 Then
                Idproducto = 3
            End If

            Dim SP As String = "spS_DormatAccount " & Idproducto
            Dim TotalRows As Integer
            Dim razonConsulta As String = "Consulta de todas las Cuentas Dormidas sin filtrar."

            ' The options give codes 3 for both criteria, 2 for never operated, and 1 for days.
            ' With opt_All and 30 days, the text is "spS_DormatAccount 3,3,30". If no option is
            ' checked, only the product id is sent and the default reason stays.
            If opt_All.Checked = True Then
                razonConsulta = "Consulta de Cuentas Dormidas que no han operado; con las cuentas que no han operado en " & txt_Dias.Text & " días. (Ambos criterios)"
                SP = SP & ",3," & dias.ToString(System.Globalization.CultureInfo.InvariantCulture)
            Else
                If opt_NeverOp.Checked = True Then
                    razonConsulta = "Consulta de Cuentas Dormidas que no han operado."
                    SP = SP & ",2"
                Else
                    If opt_Days.Checked = True Then
                        razonConsulta = "Consulta de Cuentas Dormidas que no han operado en " & txt_Dias.Text & " días"
                        SP = SP & ",1," & dias.ToString(System.Globalization.CultureInfo.InvariantCulture)
                    End If
                End If
            End If

            Dim ds As New DataSet
            ' Each search replaces clCmp with a new instance, so nothing held by the previous
            ' instance carries over.
            clCmp = New clsComplejo
            ds = clCmp.fdtDataSet(SP)

            DataGrid1.DataSource = ds.Tables(0)
            ' An empty result writes no audit record and shows a count of 0 in gpoBox.
            If ds.Tables(0).Rows.Count = 0 Then
                gpoBox.Text = "Resultados: 0"

            Else
                ' Column formats are set only when rows exist. Columns 6, 5 and 2 are addressed by
                ' position, so they depend on the column order the procedure returns.
                DataGrid1.Columns(6).NumberFormat = "Currency"
                ' FetchStyle lets the grid raise its per-cell style event for display columns 5
                ' and 2.
                DataGrid1.Splits(0).DisplayColumns(5).FetchStyle = True
                DataGrid1.Splits(0).DisplayColumns(2).FetchStyle = True

                TotalRows = ds.Tables(0).Rows.Count
                gpoBox.Text = "Resultados: " & TotalRows

                ' The reason text is cut to at most 8000 characters before it goes into the audit
                ' description.
                razonConsulta = Mid(razonConsulta, 1, 8000)
                Dim objAudit As New ClassMyUtils
                Dim desc As String = "Producto: " & cmbProducto.Text & ". " & razonConsulta
                objAudit.RT_Auditoria(clsVaribles.varUsuario, 118, 1, desc)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO - DormatAccount - sbBuscar", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the procedure name followed by custId, the quoted start date, the quoted end date,
    ''' the product value and the customer pattern, each separated by a comma. If any step throws,
    ''' the message is shown and the function returns Nothing.
    ''' </summary>
    Private Function fsDefineSQL(ByVal SP As String) As String
        Try
            Dim strSQL As String = ""
            ' These NULL defaults stay in the text for whichever of product or customer is left
            ' empty.
            Dim Inicio As String = ", NULL,"
            Dim Fin As String = " NULL,"
            Dim CodCaja As String = " NULL, "
            Dim CodOficial As String = " NULL "

            Dim objutil As New clsComplejo
            Inicio = objutil.ObtenFecha(CDate(dtpFechaInicio.Value.ToShortDateString), "yyyymmdd")
            Inicio = ", " & "'" & Inicio & "'" & ", "
            Fin = objutil.ObtenFecha(CDate(dtpFechaFin.Value.ToShortDateString), "yyyymmdd")
            Fin = "'" & Fin & "'" & ", "
            Dim custId As Integer
            ' custId is 1 when both product and customer are empty, 2 for customer only, 3 for
            ' product only and 4 for both.
            If cmbProducto.Text = "" And txtCliente.Text = "" Then
                custId = 1
            ElseIf cmbProducto.Text = "" And txtCliente.Text <> "" Then
                custId = 2
                ' The customer text is wrapped in % as a LIKE pattern, and its single quotes are
                ' doubled so the quoted literal stays intact.
                CodOficial = "'%" & Replace(txtCliente.Text, "'", "''") & "%'"
            ElseIf cmbProducto.Text <> "" And txtCliente.Text = "" Then
                custId = 3
                CodCaja = CStr(cmbProducto.SelectedValue) & ", "
            ElseIf cmbProducto.Text <> "" And txtCliente.Text <> "" Then
                custId = 4
                CodCaja = CStr(cmbProducto.SelectedValue) & ", "
                CodOficial = "'%" & Replace(txtCliente.Text, "'", "''") & "%'"
            End If
            strSQL = ""
            strSQL = strSQL & SP
            strSQL = strSQL & custId
            strSQL = strSQL & Inicio
            strSQL = strSQL & Fin
            strSQL = strSQL & CodCaja
            strSQL = strSQL & CodOficial
            Return strSQL
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO - DormatAccount - fsDefineSQL", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function
    Private Sub DataGrid1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.DoubleClick
        Try
            _IdProducto = DataGrid1.Columns("Id_Producto").Text
            _NoCuenta = DataGrid1.Columns("Cuenta").Text
            _IdTransaccion = DataGrid1.Columns("IdTransaccion").Text
            Dim detalle As New DetalleDormantAccount
            ' ShowDialog is modal, so the shared fields cannot change until the detail form
            ' closes.
            detalle.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO - DormatAccount - DataGrid1_DoubleClick", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub OcultaColums()
        Try
            ' Hiding the column is skipped when the last query returned no tables.
            If Not clCmp.ds.Tables.Count = 0 Then
                clCmp.OcultarColumna("Id_Producto")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO - DormatAccount - OcultaColums", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a call to the procedure for the given product name, for example BANCATRADICIONAL with
    ''' porAmbos and 30 days gives "sp_CtasDormidaBT 2,30". A name that matches no case leaves
    ''' strSQL unassigned, so Nothing is returned.
    ''' </summary>
    Private Function consultarOpciones(ByVal nombreProducto As String, ByVal noOpcionSP As spConsulta, ByVal noDias As Int32) As String
        Dim strSQL As String
        Select Case nombreProducto
            Case "BANCATRADICIONAL"
                strSQL = "sp_CtasDormidaBT " & noOpcionSP & "," & noDias
            Case "BANCAINTERNACIONAL"
                strSQL = "sp_CtasDormidaBI " & noOpcionSP & "," & noDias
            Case "MERCADODECAPITALES"
                strSQL = "sp_CtasDormidaMCapitales " & noOpcionSP & "," & noDias
            Case "CREDITO"
                strSQL = "sp_CtasDormidaCredito " & noOpcionSP & "," & noDias
            Case "DIVISAS"
                strSQL = "sp_CtasDormidaDivisas " & noOpcionSP & "," & noDias
        End Select
        Return strSQL
    End Function
End Class
