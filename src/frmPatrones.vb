' Maintains the pattern–product catalogue table through an editable grid filtered by two combos.
' On load, the combos are filled and their selection is cleared, then LlenarGrid opens a new
' connection through clsComplejo, builds a filtered SELECT, fills the shared DataSet and binds the
' grid. Each combo change reloads the grid. Guardar writes grid edits back through the adapter the
' last load created, so a load must come before it. Salir closes the connection held in cls before
' closing the form.
Imports System.Data.SqlClient
Public Class frmPatrones

    Private ds As New DataSet
    Private adapter As SqlDataAdapter
    Private cls As clsComplejo

    Private Sub frmPatrones_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Iniciar()
    End Sub

    Private Function llenarCombos() As Boolean
        Dim bExito As Boolean = False

        Try
            cls = New clsComplejo
            cls.sbLlenaCombo("spLlenaComboProducto", cboProducto)
            cls = New clsComplejo
            cls.sbLlenaCombo("spLlenaComboPatronProducto", cboPatron)
            ' Clearing both selections leaves the filters unset, so the first grid load in Iniciar
            ' lists every row.
            Limpiar()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        bExito = True
        Return bExito
    End Function


    Private Function Limpiar() As Boolean
        Dim bExito As Boolean = False
        Try
            cboProducto.SelectedIndex = -1
            cboPatron.SelectedIndex = -1
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        bExito = True
        Return bExito
    End Function

    Private Function Iniciar() As Boolean
        Try
            ' Unbinding and clearing the grid's fields drops any earlier binding and columns
            ' before LlenarGrid binds again.
            GrdPatrones.DataSource = Nothing
            GrdPatrones.ClearFields()
            GrdPatrones.Refresh()
            llenarCombos()
            LlenarGrid()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function


    Private Function LlenarGrid() As Boolean
        ' Emptying the shared DataSet first keeps a reload from adding rows to those of the
        ' previous filter.
        ds.Clear()
        Try
            ' The previous connection is closed before cls is replaced, so only the newest
            ' connection stays open for Guardar and Salir.
            If cls IsNot Nothing AndAlso cls.cn IsNot Nothing AndAlso cls.cn.State = ConnectionState.Open Then
                cls.sbCierraCn()
            End If
            cls = New clsComplejo
            cls.sbConectaBD()
            Dim sSql As String = "SELECT idPP,NombrePP,Activo FROM CAT_PATRONPRODUCTO WHERE 1=1 "
            ' And binds tighter than Or, so filters are added when a pattern is chosen, or when a
            ' product is chosen and both combos have items.
            If cboPatron.SelectedIndex <> -1 Or cboProducto.SelectedIndex <> -1 And (cboPatron.Items.Count > 0 And cboProducto.Items.Count > 0) Then
                ' An unset filter compares the column with itself. For example, with only a
                ' pattern chosen, the query ends "AND idPatron = @idPatron AND idProducto =
                ' idProducto".
                sSql += " AND idPatron = " & IIf(cboPatron.SelectedIndex = -1, "idPatron", "@idPatron")
                sSql += " AND idProducto = " & IIf(cboProducto.SelectedIndex = -1, "idProducto", "@idProducto")
            End If
            adapter = New SqlDataAdapter(sSql, cls.cn)
            If cboPatron.SelectedIndex <> -1 Then
                adapter.SelectCommand.Parameters.AddWithValue("@idPatron", cboPatron.SelectedValue)
            End If
            If cboProducto.SelectedIndex <> -1 Then
                adapter.SelectCommand.Parameters.AddWithValue("@idProducto", cboProducto.SelectedValue)
            End If
            adapter.Fill(ds, "CAT_PATRONPRODUCTO")
            GrdPatrones.SetDataBinding(ds, "CAT_PATRONPRODUCTO")
            ' Column indexes follow the SELECT order: NombrePP is made read-only and idPP is
            ' hidden.
            GrdPatrones.Splits(0).DisplayColumns(1).Locked = True
            GrdPatrones.Splits(0).DisplayColumns(0).Visible = False
            GrdPatrones.Splits(0).DisplayColumns(1).AutoSize()
        Catch ex As Exception
        End Try

    End Function

    Private Sub cmdGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGuardar.Click
        Guardar()
    End Sub

    Private Function Guardar() As Boolean
        Dim bExito As Boolean = False
        Try
            ' The command builder derives INSERT, UPDATE and DELETE commands from the adapter's
            ' SELECT, so Update applies the grid's added, changed and deleted rows.
            Dim cb As New SqlCommandBuilder(adapter)

            adapter.Update(ds, "CAT_PATRONPRODUCTO")
            MessageBox.Show("Registros guardados con éxito")
            ' A successful save also closes the form.
            Salir()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Salir()
    End Sub

    Private Function Salir() As Boolean
        Dim bExito As Boolean = False
        Try
            If cls.cn.State = ConnectionState.Open Then
                cls.sbCierraCn()
            End If
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function

    Private Sub cmdLimpiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLimpiar.Click
        Limpiar()
    End Sub

    Private Sub cboPatron_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPatron.SelectedValueChanged
        LlenarGrid()
    End Sub

    Private Sub cboProducto_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboProducto.SelectedValueChanged
        LlenarGrid()
    End Sub
End Class
