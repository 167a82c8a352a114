' Shows relevant transactions from reporterelevantes for a date range in a grid, filtered
' optionally by client, account, product and status. Combo lists are filled through clsComplejo
' helpers: product and status when the form loads, client and account lazily on drop-down, with
' flags so each list loads only once. Picking a new client resets the account flag and list.
' Buscar builds an inline SELECT, binds the result table to the grid and shows its row count.
' Double-clicking a row hands the client name and transaction id to clsVaribles shared fields
' before opening Detalles.
Option Explicit On 

Imports System.Data.SqlClient
Public Class RepRelevantes

    Dim clCmpCte As New clsComplejo
    Dim clCmpCta As New clsComplejo
    Dim clCmpPro As New clsComplejo
    ''' <summary>
    ''' Owns the dataset ds that sbBuscar binds to the grid, so the grid's rows live in this object
    ''' until the next search replaces them.
    ''' </summary>
    Dim clCmp As New clsComplejo
    Dim Estatus As New clsComplejo
    Dim clCmpDev As New clsComplejo
    Dim Cuenta As New clsComplejo
    Dim Cliente As New clsComplejo
    ''' <summary>
    ''' BanCliente and BanCuenta record that the client and account combos are already filled, which
    ''' keeps drop-down events from reloading them.
    ''' </summary>
    Dim BanCliente, BanCuenta, BanPatron, BanStatus, BanProducto As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Dispatches on the button caption, so renaming a button's Text silently disables its action.
    ''' </summary>
    Private Sub tlbCliente_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbCliente.ButtonClick
        Select Case e.Button.Text
            Case "Buscar"
                sbBuscar()
                ' Made visible after the search returns, so it also appears, with its previous
                ' text, when sbBuscar exits early on validation or an error.
                Label21.Visible = True
            Case "Exportar"
                MessageBox.Show("Realiza una consulta ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Case "Limpiar"
                Label21.Visible = False
                ' Reloads only the product and status combos; the client, account, dates and grid
                ' keep their current state.
                sbIniciaForma()
            Case "Salir"
                Me.Close()
        End Select
    End Sub

    Private Sub RepFraccionadas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sbIniciaForma()
    End Sub
    ''' <summary>
    ''' Fills the product and status combos from stored procedures; runs on load and on Limpiar.
    ''' </summary>
    Private Sub sbIniciaForma()
        Dim spProducto As String
        spProducto = "splistaProducto"
        clCmpPro.sbLlenaCombo(spProducto, cboProducto)

        Dim spEstatus As String
        spEstatus = "spLlenaComboEstatusTransacciones"
        Estatus.sbLlenaCombo(spEstatus, cmbStatus)
    End Sub
    Sub sbBuscar()
        Try

            Dim sp As String = "spGridRelevantes "
            sp = " SELECT f.idtransaccion AS TRANSACCION,prod.nombreproducto AS PRODUCTO,"
            sp += " c.nombre as CLIENTE,f.fecha AS FECHA ,f.monto AS MONTO,div.nombre AS DIVISA ,f.nota AS NOTA "
            sp += " FROM reporterelevantes f,moneda div,cuenta ct,PRODUCTO PROD,cliente c "
            ' Both dates are sent as yyyyMMdd and parsed with style 112, the ISO yyyymmdd format,
            ' so the server reads them the same way whatever its language settings. BETWEEN
            ' includes both bounds.
            sp += " WHERE fecha BETWEEN convert(datetime,'" & DTMInicio.Value.Date.ToString("yyyyMMdd") & "',112) AND convert(datetime,'" & DTMFinal.Value.Date.ToString("yyyyMMdd") & "',112)"
            sp += " AND f.idproducto = prod.idproducto "
            sp += " AND f.idmoneda = div.idmoneda "
            sp += " AND f.no_cuenta = ct.no_cuenta "
            sp += " AND ct.idcliente = c.idcliente "
            ' A client filter is added only together with an account; choosing a client without an
            ' account stops the search with a message.
            If cboCliente.Text <> "" Then
                sp = sp & " AND ct.idcliente = " & CStr(CInt(cboCliente.SelectedValue))
                If cboCuenta.Text = "" Then
                    MessageBox.Show("Seleccione Una Cuenta", "Validacion", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                    Exit Sub
                Else
                    ' Doubling single quotes keeps an account number containing a quote inside the
                    ' SQL string literal.
                    sp += " AND ct.no_cuenta = '" & cboCuenta.Text.Replace("'", "''") & "'"
                End If
            End If
            If cboProducto.Text <> "" Then
                sp = sp & " AND f.idproducto = " & CStr(CLng(cboProducto.SelectedValue))
            End If

            If cmbStatus.Text <> "" Then
                sp = sp & " AND f.id_estatus  = " & CStr(CInt(cmbStatus.SelectedValue))
            End If

            ' Fills clCmp.ds with a table named "Tabla", which must match the member name used in
            ' the binding below.
            clCmp.fdtDataSetTabla(sp)
            Me.dtgFraccionadas.SetDataBinding(clCmp.ds, "Tabla")


            ' Columns 1 to 6 follow the SELECT order, PRODUCTO through NOTA; TRANSACCION in column
            ' 0 keeps its width.
            Me.dtgFraccionadas.Splits(0).DisplayColumns(1).AutoSize()
            Me.dtgFraccionadas.Splits(0).DisplayColumns(2).AutoSize()
            Me.dtgFraccionadas.Splits(0).DisplayColumns(3).AutoSize()
            Me.dtgFraccionadas.Splits(0).DisplayColumns(4).AutoSize()
            Me.dtgFraccionadas.Splits(0).DisplayColumns(5).AutoSize()
            Me.dtgFraccionadas.Splits(0).DisplayColumns(6).AutoSize()

            ' Column 4 is MONTO in the SELECT list, so changing the column order would format the
            ' wrong column as currency.
            dtgFraccionadas.Columns.Item(4).NumberFormat = ("Currency")
            ' Turns on FetchCellStyle for the PRODUCTO column, which lets the handler at the end
            ' of the form color cells by product name.
            dtgFraccionadas.Splits(0).DisplayColumns(1).FetchStyle = True
            Me.dtgFraccionadas.Visible = True

            'Obtener el Total de las Transacciones
            Dim Total As Integer

            ' The count of rows returned is the total shown in Label21; the Integer is turned into
            ' text by implicit conversion.
            Total = clCmp.ds.Tables(0).Rows.Count
            Label21.Text = Total

        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Builds the argument string for spGridFraccionadas from the current filters through
    ''' fsDefineSQL.
    ''' </summary>
    Public Sub sbExportar()
        Dim clexcel As New aExcel
        Dim sp As String
        sp = fsDefineSQL("spGridFraccionadas")
    End Sub

    ''' <summary>
    ''' Returns the procedure name followed by start date, end date, client, account, product,
    ''' condition code and status, each defaulting to NULL. The ElseIf branches are tested in order
    ''' and the first match wins. For example, a client, an account and a status with no product
    ''' match the status branch first, giving condition 2 with only the status filled and client and
    ''' account left NULL. With no filters at all, the tail reads " NULL,  NULL,  NULL, 1, NULL ".
    ''' </summary>
    Private Function fsDefineSQL(ByVal SP As String) As String
        Try
            Dim Consulta As String = ""
            Dim Condicion As String = ", NULL,"
            Dim FechaInicio As String = ", NULL,"
            Dim Final As String = " NULL,"
            Dim idcliente As String = " NULL, "
            Dim cuenta As String = " NULL, "
            Dim Producto As String = " NULL, "
            Dim Estatus As String = ", NULL "

            ' The date is turned into text by implicit conversion, so its format follows the
            ' current culture.
            FechaInicio = DTMInicio.Value.Date
            FechaInicio = "'" & FechaInicio & "', "
            Final = DTMFinal.Value.Date
            Final = "'" & Final & "', "

            ' A client without an account only shows a message; the string is still returned, with
            ' dates and NULL defaults.
            If cboCliente.Text <> "" And cboCuenta.Text = "" Then
                MessageBox.Show("Selecciona una cuenta", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else


                If cboCliente.Text = "" And cboCuenta.Text = "" And cboProducto.Text = "" Then
                    Condicion = 1

                ElseIf cmbStatus.Text <> "" And cboProducto.Text = "" Then
                    Condicion = 2
                    Estatus = CInt(cmbStatus.SelectedValue)
                ElseIf cboProducto.Text <> "" Then
                    Condicion = 5
                    Producto = CStr(CLng(cboProducto.SelectedValue))

                ElseIf cboCliente.Text <> "" Then
                    Condicion = 3
                    idcliente = "'" & cboCliente.Text.Replace("'", "''") & "', "
                ElseIf cboCliente.Text <> "" And cboCuenta.Text <> "" And cboProducto.Text <> "" Then
                    Condicion = 6
                    idcliente = CInt(cboCliente.SelectedValue) & ", "
                    cuenta = "'" & Convert.ToString(cboCuenta.SelectedValue).Replace("'", "''") & "', "

                    Producto = CStr(CLng(cboProducto.SelectedValue))
                ElseIf cboCliente.Text <> "" And cboCuenta.Text <> "" And cmbStatus.Text <> "" And cboProducto.Text <> "" Then
                    Condicion = 7
                    idcliente = CInt(cboCliente.SelectedValue) & ", "
                    cuenta = "'" & Convert.ToString(cboCuenta.SelectedValue).Replace("'", "''") & "', "

                    Producto = CStr(CLng(cboProducto.SelectedValue))
                    Estatus = CInt(cmbStatus.SelectedValue)
                ElseIf cboCliente.Text <> "" And cboCuenta.Text <> "" And cmbStatus.Text = "" Then
                        Condicion = 4
                        idcliente = CInt(cboCliente.SelectedValue) & ", "
                        cuenta = "'" & Convert.ToString(cboCuenta.SelectedValue).Replace("'", "''") & "', "
                ElseIf cboCliente.Text <> "" And cboCuenta.Text <> "" And cmbStatus.Text <> "" Then
                        Condicion = 8
                        idcliente = CInt(cboCliente.SelectedValue) & ", "
                        cuenta = "'" & Convert.ToString(cboCuenta.SelectedValue).Replace("'", "''") & "', "

                        Estatus = CInt(cmbStatus.SelectedValue)

                    End If

            End If
            Consulta = "" 'cliente Fecha1 fecha2 idcliente cuenta producto condicion
            Consulta += SP
            Consulta += FechaInicio
            Consulta += Final
            Consulta += idcliente
            Consulta += cuenta
            Consulta += Producto
            Consulta += Condicion
            Consulta += Estatus
            Return Consulta
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    Private Sub dtgFraccionadas_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Accounts depend on the chosen client, so the list is fetched for that client's id and only
    ''' when BanCuenta says it is not yet loaded.
    ''' </summary>
    Private Sub cboCuenta_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCuenta.DropDown
        Try
            If cboCliente.Text = "" Then
                cboCliente.Focus()
                MessageBox.Show("Debes de seleccionar un cliente ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If BanCuenta = False Then

                Dim sp As String
                sp = "spLlenaComboCuenta "
                sp += CStr(CInt(cboCliente.SelectedValue))
                Cuenta.sbLlenaCombo1(sp, cboCuenta)

                BanCuenta = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Clears the binding before clearing Items, because a bound combo's Items cannot be changed;
    ''' resetting BanCuenta makes the next drop-down fetch the new client's accounts.
    ''' </summary>
    Private Sub cboCliente_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCliente.SelectedIndexChanged
        Try

            BanCuenta = False
            cboCuenta.DataSource = Nothing
            cboCuenta.Items.Clear()

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Fills the client list on the first drop-down only; errors are swallowed, and in that case
    ''' the flag stays False so a later drop-down tries again.
    ''' </summary>
    Private Sub cboCliente_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCliente.DropDown
        Try
            If BanCliente = False Then

                Cliente.sbLlenaCombo("spLlenaComboCliente", cboCliente)

            End If
            BanCliente = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub dtgFraccionadas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtgFraccionadas.Click

    End Sub

    Private Sub dtgFraccionadas_DoubleClick1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtgFraccionadas.DoubleClick
        Dim Clvar As New clsVaribles

        Dim xFila As Integer
        xFila = dtgFraccionadas.Row

        Dim dr As DataRow
        ' The cast works because the grid is bound to a DataTable, whose rows it exposes as
        ' DataRowView.
        dr = CType(dtgFraccionadas(xFila), DataRowView).Row

        ' The names match the SELECT aliases CLIENTE and TRANSACCION because DataRow column lookup
        ' ignores case.
        clsVaribles.Nombre = dr("cliente")
        clsVaribles.idtransaccion = dr("Transaccion")

        Dim D As New Detalles
        D.Text = "Detalle Divisas"
        ' Shown modally, so this handler waits until the detail form closes.
        D.ShowDialog()
    End Sub

    ''' <summary>
    ''' Called for cells of the PRODUCTO column, whose FetchStyle is set in sbBuscar. Known product
    ''' names get the back color of a legend label and a readable fore color; other values keep the
    ''' default style.
    ''' </summary>
    Private Sub dtgFraccionadas_FetchCellStyle(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs) Handles dtgFraccionadas.FetchCellStyle
        Dim sVal As String
        sVal = dtgFraccionadas(e.Row, e.Col)
        If sVal = "BANCATRADICIONAL" Then
            e.CellStyle.BackColor = Label18.BackColor
            e.CellStyle.ForeColor = Color.Black
        End If

        If sVal = "MERCADODEDINERO" Then
            e.CellStyle.BackColor = Label20.BackColor
            e.CellStyle.ForeColor = Color.Black
        End If

        If sVal = "TESORERIA" Then
            e.CellStyle.BackColor = Label16.BackColor
            e.CellStyle.ForeColor = Color.White
        End If

        If sVal = "DERIVADOS" Then
            e.CellStyle.BackColor = Label7.BackColor
            e.CellStyle.ForeColor = Color.White
        End If
    End Sub
End Class
