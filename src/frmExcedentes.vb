' Runs an excess-transactions report through a stored procedure, filtered by a date range and an
' optional client and account, and shows the rows in a C1 TrueDBGrid that can then be exported to
' Excel. Toolbar buttons route to sbBuscar, Exportar or refrescar. sbBuscar builds the call text
' with fsDefineSQL, fills clCmp's DataSet, hides id columns, writes an audit entry and binds the
' grid. Exportar reads that same DataSet and the grid's hidden-column state, so it needs a prior
' search. The account combo is filled each time it drops down, from the selected client.
Imports Microsoft.Office.Interop

Public Class frmExcedentes

    ''' <summary>
    ''' clCmp owns the DataSet that both the grid binding and the export read.
    ''' </summary>
    Dim clCmp As New clsComplejo
    Dim Periodo As New clsComplejo
    Dim Cliente As New clsComplejo
    Dim Estatus As New clsComplejo
    Dim Cuenta As New clsComplejo
    Dim clsVar As New clsVaribles


    ''' <summary>
    ''' These flags are reset on load and on Limpiar; in this form only cmbCuenta_DropDown sets one
    ''' of them, BanCuenta, to True.
    ''' </summary>
    Private BanCliente As Boolean
    Private BanCuenta As Boolean
    Private BanPatron As Boolean
    Private BanStatus As Boolean
    Dim FilaActual As Integer = 0

    Private Sub frmExcedentes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        BanCliente = False
        BanCuenta = False
        BanPatron = False
        BanStatus = False

        ' Combo Cliente
        Cliente.sbLlenaCombo("spLlenaComboCliente " & clsVaribles.liPerfilB, cmbCliente)
        ' With no client selected, fsDefineSQL sends NULL for the client parameter.
        cmbCliente.SelectedIndex = -1

        cmbCuenta.Text = ""
        cmbCuenta.SelectedIndex = -1

        cmbCuenta.SelectedIndex = -1

    End Sub

    Private Sub tlbInusualesDivisas_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbInusualesDivisas.ButtonClick
        ' Dispatch is by button caption, so renaming a button's text disconnects its action;
        ' unmatched captions do nothing.
        Select Case e.Button.Text
            Case "Consultar", "Buscar"
                sbBuscar()
            Case "Exportar"
                Exportar()
            Case "Limpiar"
                refrescar()
            Case "Salir", "Cerrar"
                Me.Close()

        End Select
    End Sub

    ' Procedimiento para consultar los excedentes a pantalla
    Public Sub sbBuscar()
        Try
            Dim SQL As String = ""
            SQL = fsDefineSQL("spReporteExcedente  ")
            ' Fills clCmp.ds, whose table "Tabla" is bound to the grid further down.
            clCmp.fdtDataSetTabla(SQL)
            ' Must follow the fill because it acts on the newly loaded table; the columns hidden
            ' here are also dropped from the export.
            OcultaColums()

            Dim Util As ClassMyUtils = New ClassMyUtils()

            ' The audit text always has the date range and adds the client id or account only when
            ' that combo shows text.
            Dim Bitacora As String = "Reporte Excedentes, Periodo del " & dtpFechaInicio.Value.Date & " al " & dtpFechaFin.Value.Date

            If cmbCliente.Text <> "" Then
                Bitacora = Bitacora & ", IdCliente:" & cmbCliente.SelectedValue
            End If

            If cmbCuenta.Text <> "" Then
                Bitacora = Bitacora & ", Cuenta:" & cmbCuenta.Text
            End If

            Util.RT_Auditoria(clsVaribles.varUsuario, 118, 1, Bitacora)

            ' Clearing the source and binding before rebinding to "Tabla" makes the grid pick up
            ' the refilled DataSet.
            C1TrueDBGrid1.DataSource = Nothing
            C1TrueDBGrid1.SetDataBinding()
            C1TrueDBGrid1.SetDataBinding(clCmp.ds, "Tabla")

            C1TrueDBGrid1.Visible = True
            LblNumReg.Text = "Elementos: " & C1TrueDBGrid1.RowCount
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' Procedimiento para refrescar todos los controles y limpiarlos
    Private Sub refrescar()
        cmbCliente.SelectedIndex = -1
        cmbCliente.SelectedIndex = -1
        cmbCuenta.Text = ""
        cmbCuenta.SelectedIndex = -1
        cmbCuenta.SelectedIndex = -1

        C1TrueDBGrid1.Visible = False

        C1TrueDBGrid1.DataSource = Nothing
        C1TrueDBGrid1.DataBindings.Clear()
        LblNumReg.Text = ""

        BanCliente = False
        BanCuenta = False
        BanPatron = False
        BanStatus = False
    End Sub

    ' Procedimiento para exportar a excel los datos del grid
    Private Sub Exportar()

        ' DataSource is Nothing until a search runs, and again after Limpiar.
        If C1TrueDBGrid1.DataSource Is Nothing Then
            MessageBox.Show("Presione primero el botón de consultar y despues el boton de exportar.", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' Works on a copy so that removing columns for the file leaves the grid's bound table
        ' unchanged.
        Dim ds1 As DataSet = clCmp.ds.Copy

        If ds1.Tables(0).Rows.Count = 0 Then
            MessageBox.Show("No existen datos para exportar", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim Result As DialogResult = MessageBox.Show("Este proceso puede tardar varios minutos, ¿Deseas continuar? ", "ZENLERIO", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If Result = DialogResult.No Then
            Exit Sub
        End If

        ' quita las columnas no visibles
        Dim i As Integer, y As Integer

        ' For each hidden display column, removes the DataTable column with the same name; Exit
        ' For stops after the first match because column names are unique within a DataTable.
        For i = 0 To C1TrueDBGrid1.Columns.Count - 1
            If C1TrueDBGrid1.Splits(0).DisplayColumns(i).Visible = False Then ' Si la columnas no es visible entonces tenemos que borrarlo
                For y = 0 To ds1.Tables(0).Columns.Count - 1
                    If C1TrueDBGrid1.Splits(0).DisplayColumns(i).Name = ds1.Tables(0).Columns(y).ColumnName Then
                        ds1.Tables(0).Columns.Remove(ds1.Tables(0).Columns(y).ColumnName)
                        Exit For
                    End If
                Next
            End If
        Next


        ' Exportar a excel
        Dim xls As New ClassTablaAExcel

        Try
            Me.Cursor = Cursors.WaitCursor

            Dim Name As String = ""

            Dim xlss As New aExcel
            xlss.Titulo = "Reporte de Excedentes de BT"

            xlss.ExportDataset(ds1)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Runs after the Try block, so the cursor is restored whether or not the export fails.
        Me.Cursor = Cursors.Default


    End Sub

    Private Sub OcultaColums()

        Try
            ' Skips when no table has been loaded; errors are swallowed so a failed hide does not
            ' stop the search.
            If clCmp.ds.Tables.Count <> 0 Then

                clCmp.OcultarColumna("IdTransaccion")
                clCmp.OcultarColumna("IdProducto")
                clCmp.OcultarColumna("IdSubproducto")
                clCmp.OcultarColumna("IdPatron")
                clCmp.OcultarColumna("IdEstatusTransaccion")
                clCmp.OcultarColumna("idCuenta")

            End If
        Catch ex As Exception
        End Try

    End Sub

    ' Funcion para definir el SQL que se va ejecutar
    Private Function fsDefineSQL(ByVal SP As String) As String

        Dim SQL As String = ""

        Try

            Dim clComplejo As New clsComplejo
            ' Each date goes through ObtenFecha and is wrapped in quotes; the leading space in the
            ' start value separates it from the procedure name.
            Dim vlsFechaIni As String = clComplejo.ObtenFecha(dtpFechaInicio.Value.ToShortDateString, "yyyymmdd")
            vlsFechaIni = " '" & vlsFechaIni & "'"
            Dim vlsFechaFin As String = clComplejo.ObtenFecha(dtpFechaFin.Value.ToShortDateString, "yyyymmdd")
            vlsFechaFin = "'" & vlsFechaFin & "'"
            Dim vlsCliente As String
            If cmbCliente.SelectedIndex = -1 Then
                vlsCliente = "NULL"
            Else
                ' The client id is sent as a bare integer; CInt throws on a non-numeric value, and
                ' the Catch below reports it.
                vlsCliente = CStr(CInt(cmbCliente.SelectedValue))
            End If

            Dim vlsCuenta As String
            If cmbCuenta.SelectedIndex = -1 Then
                vlsCuenta = "NULL"
            Else
                ' Doubling embedded single quotes keeps the account value inside its quoted
                ' literal.
                vlsCuenta = "'" & Replace(CStr(cmbCuenta.SelectedValue), "'", "''") & "'"

            End If


            ' Example: client value 15 with no account gives the procedure name, the quoted start
            ' and end dates, then ",15,NULL".
            SQL = SP & vlsFechaIni & "," & vlsFechaFin & "," & vlsCliente & "," & vlsCuenta

            fsDefineSQL = SQL

        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Leaving at this point without assigning the result makes the function return
            ' Nothing.
            Exit Function
        End Try

    End Function

    Private Sub C1TrueDBGrid1_AfterFilter(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FilterEventArgs) Handles C1TrueDBGrid1.AfterFilter
        ' After filtering, RowCount gives only the rows that remain visible.
        LblNumReg.Text = "Elementos: " & C1TrueDBGrid1.RowCount

    End Sub

    Private Sub C1TrueDBGrid1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TrueDBGrid1.Click

    End Sub

    ''' <summary>
    ''' The list is reloaded on every dropdown, so it follows the current client; "2" is always
    ''' passed as the second argument.
    ''' </summary>
    Private Sub cmbCuenta_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCuenta.DropDown

        Try
            Dim SQL As String

            If cmbCliente.Text = "" Then
                cmbCliente.Focus()
                MessageBox.Show("Debes de seleccionar un cliente ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ' With no client chosen, the user is warned, and the list is still filled using
                ' client id 0.
                SQL = "spLlenaComboCuenta "
                SQL = SQL & CStr(0) & ",2"
                Cuenta.sbLlenaCombo1(SQL, cmbCuenta)
            Else

                SQL = "spLlenaComboCuenta "
                SQL = SQL & CStr(CInt(cmbCliente.SelectedValue)) & ",2"
                Cuenta.sbLlenaCombo1(SQL, cmbCuenta)

                BanCuenta = True

            End If


        Catch exc As Exception
            MessageBox.Show(exc.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

End Class
