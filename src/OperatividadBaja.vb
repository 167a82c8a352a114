''' <summary>
''' Form that queries records for a chosen product and date range, shows them in a grid, and can
''' export them or open a chart for one row. Toolbar buttons are dispatched by caption to search,
''' export, chart, refresh or close. A search builds a stored-procedure call from the date pickers
''' and product combo, fills the DataSet held by clCmp, and binds its table to the grid. Export and
''' chart both read that DataSet's first table and stop unless a search has returned rows. The
''' product combo is filled on its first drop-down, and Refrescar clears the flag so the next
''' drop-down reloads it.
''' </summary>
Public Class OperatividadBaja
    Inherits System.Windows.Forms.Form

    Dim clCmp As New clsComplejo
    Dim clCmp1 As New clsComplejo


#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

#End Region

    Private Sub OperatividadBaja_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    Private Sub tlbInusualesDivisas_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbOperatividadBaja.ButtonClick
        ' Matching is on the button's visible Text, so changing a caption in the designer silently
        ' disables its action.
        Select Case e.Button.Text
            Case "Consultar"
                Call sbBuscar()
            Case "Exportar"
                Call Exportar()
            Case "Ver Grafica"
                Call Grafica()
            Case "Refrescar"
                Call Refrescar()
            Case "Salir"
                Me.Close()
        End Select

    End Sub
    Private Sub Exportar()
        Try
            ' The table count is checked before the row count, so Tables(0) is only read once a
            ' search has created it.
            If clCmp.ds.Tables.Count = 0 Then
                MessageBox.Show("Realiza una consulta ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If clCmp.ds.Tables(0).Rows.Count = 0 Then
                MessageBox.Show("No hay datos para exportar ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim msj As DialogResult
            msj = MessageBox.Show("Este proceso puede tardar varios minutos, ¿Deseas continuar? ", "ZENLERIO", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If msj = Windows.Forms.DialogResult.Yes Then

                Dim ax As New aExcel
                ax.Titulo = Me.Text
                ax.ExportDataset(clCmp.ds)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub Grafica()
        Try
            If clCmp.ds.Tables.Count = 0 Then
                MessageBox.Show("Realiza una consulta ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If clCmp.ds.Tables(0).Rows.Count = 0 Then
                MessageBox.Show("No hay resultados ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Call NoCuenta()
            Dim SKU As New OperBaja
            SKU.ShowDialog()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub
    Private Sub Refrescar()
        ' The DataSource is detached first because WinForms does not allow Items.Clear on a
        ' data-bound combo.
        cmbProducto.DataSource = Nothing
        cmbProducto.Items.Clear()
        dtgOperatividadBaja.DataSource = Nothing
        dtgOperatividadBaja.DataBindings.Clear()
        If Not clCmp.ds Is Nothing Then
            ' Clear empties the rows but keeps the tables, so export and chart then report that
            ' there is no data rather than asking for a search.
            clCmp.ds.Clear()
        End If
        Bandera = False
    End Sub
    ''' <summary>
    ''' These Shared values outlive the form instance; NoCuenta sets No_Cuenta and _Fecha from the
    ''' current row just before the OperBaja dialog is opened.
    ''' </summary>
    Public Shared No_Cuenta As String
    Public Shared _IdProducto As Integer

    Public Shared _Fecha As String
    Private Sub NoCuenta()
        Dim miFila As Integer = dtgOperatividadBaja.CurrentRowIndex
        ' CurrentRowIndex is resolved through the grid's bound view, so sorting is respected. The
        ' result must have "No_cuenta" and "Fecha" columns; a DBNull in either makes CStr throw,
        ' which Grafica reports.
        Dim cm As CurrencyManager = CType(Me.BindingContext(dtgOperatividadBaja.DataSource, dtgOperatividadBaja.DataMember), CurrencyManager)
        Dim fila As DataRow = CType(cm.List(miFila), DataRowView).Row
        No_Cuenta = CStr(fila("No_cuenta"))
        _Fecha = CStr(fila("Fecha"))

    End Sub
    Public Sub sbBuscar()
        Try
            ' Both checks are needed: typed text with no list selection, or a selection with blank
            ' text, is rejected.
            If cmbProducto.Text = "" OrElse cmbProducto.SelectedIndex = -1 Then
                MessageBox.Show("Es necesario seleccionar un producto", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim strSQL As String = ""
            strSQL = fsDefineSQL("spOperatividadBaja ")
            clCmp.fdtDataSetTabla(strSQL)
            ' Bound to the table itself so each search shows its own rows; the count, export and chart read Tables(0).
            dtgOperatividadBaja.SetDataBinding(clCmp.ds.Tables("Tabla"), "")
        Catch ex As Exception
            MessageBox.Show("Error al llenar el grid 'Sub: sbBuscar' " & ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' The row count is read in its own Try so that a failed fill leaves the label unchanged
        ' instead of showing a second error.
        Try
            Dim intNumReg As Integer
            intNumReg = clCmp.ds.Tables(0).Rows.Count
            lblNumReg.Text = "Número total de registros: " & intNumReg

        Catch ex As Exception

        End Try

    End Sub
    Public Shared _Opcion As Integer
    Private Function fsDefineSQL(ByVal SP As String) As String

        Dim strSQL As String
        Dim strFechaInicio As String, strFechaFin As String
        Dim intIdProducto As Integer
        Dim intOperatividad As Integer
        ' This local instance shadows the form's clCmp and is used here only for date formatting.
        Dim clCmp As New clsComplejo
        strFechaInicio = clCmp.ObtenFecha(CDate(dtpFechaInicio.Value.ToShortDateString), "yyyymmdd")
        ' ObtenFecha's result is wrapped in single quotes so that it is passed as a string literal
        ' in the procedure call.
        strFechaInicio = "'" & strFechaInicio & "'"

        strFechaFin = clCmp.ObtenFecha(CDate(dtpFechaFin.Value.ToShortDateString), "yyyymmdd")
        strFechaFin = "'" & strFechaFin & "'"

        If Not cmbProducto.SelectedIndex = -1 Then
            intIdProducto = CInt(cmbProducto.SelectedValue)
            intOperatividad = 2
        Else
            intOperatividad = 1
        End If


        strSQL = ""

        ' For example, with product id 7 the result is "spOperatividadBaja  '<start>', '<end>',
        ' 7", with two spaces because SP already ends in one. If no product is selected,
        ' intIdProducto stays 0, but sbBuscar rejects that case first.
        strSQL = strSQL & SP & " "
        strSQL = strSQL & strFechaInicio & ", "
        strSQL = strSQL & strFechaFin & ", "
        strSQL = strSQL & intIdProducto


        Return strSQL

    End Function
    Private Sub dtgOperatividadBaja_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtgOperatividadBaja.DoubleClick
        ' Double-clicking uses the grid's current row, so it charts whichever row has focus.
        Call Grafica()
    End Sub
    ''' <summary>
    ''' Set after a successful combo fill so that the procedure runs only once. It is reset by
    ''' Refrescar.
    ''' </summary>
    Dim Bandera As Boolean = False
    Private Sub cmbProducto_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbProducto.DropDown
        Try
            If Bandera = False Then
                clCmp.sbLlenaCombo("spLlenaComboAliasProductos", cmbProducto)
            End If

            ' If sbLlenaCombo throws, this line is skipped and the next drop-down retries the
            ' load.
            Bandera = True

        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    Private Sub dtgOperatividadBaja_Navigate(ByVal sender As System.Object, ByVal ne As System.Windows.Forms.NavigateEventArgs) Handles dtgOperatividadBaja.Navigate

    End Sub

    Private Sub cmbProducto_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbProducto.SelectedIndexChanged

    End Sub
End Class
