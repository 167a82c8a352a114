' Windows form that runs a stored procedure, built from two date pickers and optional client,
' account and product selections, and shows the result in a grid with a row count. Product and
' status lists fill on load. The client list fills on its first drop-down. The account list fills
' only after a client is chosen and reloads after each client change. BanCliente and BanCuenta are
' the shared state that keeps these lists from being reloaded on every drop-down.
Imports System.Data.SqlClient

Public Class RepFraccionadas
    '------------------- INICIO DECLARACIÓN DE VARIABLES ----------------------
    Private clCmpCte As New clsComplejo
    Private clCmpCta As New clsComplejo
    Private clCmpPro As New clsComplejo
    Private clCmp As New clsComplejo
    Private Estatus As New clsComplejo
    Private clCmpDev As New clsComplejo
    Private Cuenta As New clsComplejo
    Private Cliente As New clsComplejo
    ''' <summary>
    ''' BanCliente and BanCuenta become True once their combos are filled. BanCuenta goes back to
    ''' False when the client changes.
    ''' </summary>
    Private BanCliente, BanCuenta, BanPatron, BanStatus, BanProducto As Boolean


    '------------------ FIN DECLARACIÓN DE VARIABLES ----------------------

    Private Sub tlbCliente_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbCliente.ButtonClick
        Select Case e.Button.Text
            Case "Buscar"
                sbBuscar()
                ' Label21 holds the row count set by sbBuscar and is hidden again by Limpiar.
                Label21.Visible = True
            Case "Exportar"
                MessageBox.Show("Realiza una consulta ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Case "Limpiar"
                Label21.Visible = False
            Case "Salir"
                Me.Close()
        End Select
    End Sub

    Private Sub RepFraccionadas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sbIniciaForma()

    End Sub

    Private Sub sbIniciaForma()
        clCmpPro.sbLlenaCombo("splistaProducto", cboProducto)
        Estatus.sbLlenaCombo("spLlenaComboEstatusTransacciones", cmbStatus)
    End Sub


    Public Sub sbBuscar()
        Dim lsSQL As String
        lsSQL = fsDefineSQL("spGridFraccionadas")
        clCmp.sbLlenaDataGrid(lsSQL, dtgFraccionadas)
        ' The count comes from the rows in clCmp.dt after the grid fill.
        Label21.Text = clCmp.dt.Rows.Count
    End Sub
    Public Sub sbExportar()
        Dim lsSQL As String
        Dim clExcel As New aExcel
        lsSQL = fsDefineSQL("spGridFraccionadas")
    End Sub

    ''' <summary>
    ''' Builds the text "SP 'from', 'to', client, account, product". Any combo without a selection
    ''' becomes the bare word NULL. For example, with only product 3 selected the tail is "NULL,
    ''' NULL, 3". The dates are converted to text in the current culture's format.
    ''' </summary>
    Private Function fsDefineSQL(ByVal SP As String) As String

        Dim lsSQL, ldFI, ldFF, lsCuenta, lsProducto, lsCliente, nombre As String
        ldFI = DateTimePicker1.Value.Date
        ldFI = "'" & ldFI & "'"
        ldFF = DateTimePicker2.Value.Date
        ldFF = "'" & ldFF & "'"
        If cboCliente.SelectedIndex <> -1 Then
            ' The client value goes in unquoted, as a bare argument.
            lsCliente = cboCliente.SelectedValue
        Else
            lsCliente = "NULL"
        End If

        If cboCuenta.SelectedIndex <> -1 Then
            lsCuenta = cboCuenta.Text
            ' The account comes from the displayed text and is wrapped in quotes, with inner
            ' single quotes doubled so the literal stays intact.
            lsCuenta = "'" & lsCuenta.Replace("'", "''") & "'"
        Else
            lsCuenta = "NULL"
        End If
        If cboProducto.SelectedIndex <> -1 Then
            lsProducto = cboProducto.SelectedValue
        Else
            lsProducto = "NULL"
        End If
        lsSQL = ""

        lsSQL = lsSQL + SP + " "
        lsSQL = lsSQL + ldFI + ", "
        lsSQL = lsSQL + ldFF + ", "
        lsSQL = lsSQL + lsCliente + ", "
        lsSQL = lsSQL + lsCuenta + ", "
        lsSQL = lsSQL + lsProducto


        Return lsSQL
    End Function

    Private Sub dtgFraccionadas_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtgFraccionadas.DoubleClick

    End Sub

    Private Sub cboCuenta_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCuenta.DropDown
        Try

            ' Accounts depend on the client, so the list is not loaded until a client has text.
            If cboCliente.Text = "" Then

                cboCliente.Focus()

                Dim strMensaje As String

                strMensaje = "Debes de seleccionar un cliente "

                MessageBox.Show(strMensaje, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Exit Sub
            End If
            If BanCuenta = False Then
                Dim SqlCuenta As String
                SqlCuenta = "spLlenaComboCuenta "
                ' The Integer conversion throws if SelectedValue is not numeric, and the Catch
                ' below shows that message.
                SqlCuenta = SqlCuenta + CStr(CType(cboCliente.SelectedValue, Integer))
                Cuenta.sbLlenaCombo1(SqlCuenta, cboCuenta)
                BanCuenta = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub cboCliente_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCliente.SelectedIndexChanged
        Try

            ' Clearing the flag and the list makes the next account drop-down reload for the new
            ' client. DataSource must be cleared first, because Items cannot be cleared while the
            ' combo is bound.
            BanCuenta = False
            cboCuenta.DataSource = Nothing
            cboCuenta.Items.Clear()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cboCliente_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCliente.DropDown
        Try
            If BanCliente = False Then
                Cliente.sbLlenaCombo("spLlenaComboCliente", cboCliente)
            End If
            ' The flag is reached only when the fill does not throw. A failure is swallowed
            ' silently and the fill is tried again on the next drop-down.
            BanCliente = True
        Catch ex As Exception

        End Try
    End Sub
End Class
