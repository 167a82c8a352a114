''' <summary>
''' Shows the rows returned for the date in dtpFecha in a C1TrueDBGrid and opens a detail dialog for
''' a double-clicked row. cargarHits runs on load, on each date change and after each detail dialog
''' closes. Around every rebind it saves the column filter texts into ColumnFilterText and writes
''' them back, so user filters survive a reload. abrirDetalle copies cells of the current row,
''' hidden ones included, into frmDetalleHit before showing it modally, and every step is written
''' through Util.LogProcesoHit.
''' </summary>
Public Class FrmProcesoHit
    Private Util As New ClassMyUtils
    ''' <summary>
    ''' One filter string per display column of split 0, kept in display order; SaveColumnFilterText
    ''' fills it and ReloadColumnFilterText reads it back by position.
    ''' </summary>
    Public ColumnFilterText As New ArrayList

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub FrmProcesoHit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Util.LogProcesoHit("FrmProcesoHit_Load", "---------------------------------------------------")

        cargarHits()

    End Sub

    Private Function cargarHits()
        Dim ds As New DataSet
        Dim qry As String
        Dim c As clsComplejo


        Util.LogProcesoHit("cargarHits", "Iniciando")

        Try
            ' Filters must be captured before ClearFields drops the current columns; saving after
            ' the rebind would only pick up the new columns' filters.
            SaveColumnFilterText()
            c = New clsComplejo
            ' The date goes out in day/month/year form under the invariant culture, so the text
            ' sent does not vary with the machine's regional settings.
            qry = "spS_procesoHIT '" & dtpFecha.Value.Date.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "'"
            ds = c.fdtDataSetTablaESP(qry)

            gridHits.DataSource = Nothing
            gridHits.AllowUpdate = False
            gridHits.ClearFields()
            gridHits.Refresh()
            ' The dataset must contain a table named "Tabla" for the binding to find its rows.
            gridHits.SetDataBinding(ds, "Tabla")


            For Each d As C1.Win.C1TrueDBGrid.C1DisplayColumn In gridHits.Splits(0).DisplayColumns
                d.AutoSize()
            Next
            ' Columns are hidden by position; abrirDetalle still reads several of these hidden
            ' columns, so a change in the query's column order must be matched here and there.
            gridHits.Splits(0).DisplayColumns(0).Visible = False
            gridHits.Splits(0).DisplayColumns(2).Visible = False
            gridHits.Splits(0).DisplayColumns(5).Visible = False
            gridHits.Splits(0).DisplayColumns(6).Visible = False
            gridHits.Splits(0).DisplayColumns(10).Visible = False
            gridHits.Splits(0).DisplayColumns(14).Visible = False

            Util.LogProcesoHit("cargarHits", "Grid llenado")

            ' Reapplied by position after binding, so each filter lands on the column at the same
            ' index it had before.
            ReloadColumnFilterText()

        Catch ex As Exception
            ' The error is logged and shown but not rethrown, so the grid can stay cleared after a
            ' failed load.
            Util.LogProcesoHit("cargarHits", "Error: " & ex.Message)
            MessageBox.Show(ex.Message)

        End Try
    End Function

    Private Sub gridHits_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridHits.DoubleClick
        If gridHits.Row >= 0 Then
            abrirDetalle()
        End If
    End Sub

    Private Function abrirDetalle() As Boolean
        Dim frm As New frmDetalleHit
        Util.LogProcesoHit("abrirDetalle", "Iniciando")
        Try
            Util.LogProcesoHit("abrirDetalle", "Enviando datos al detalle")
            frm.Id = CInt(gridHits.Columns(0).CellValue(gridHits.Row))
            Util.LogProcesoHit("abrirDetalle", "ID: " & frm.Id)
            frm.IdOT = gridHits.Columns(1).CellValue(gridHits.Row)
            Util.LogProcesoHit("abrirDetalle", "IdOT: " & frm.IdOT)
            frm.CadenaOT = gridHits.Columns(2).CellValue(gridHits.Row)
            Util.LogProcesoHit("abrirDetalle", "CadenaOT: " & frm.CadenaOT)
            ' True only when column 3 holds exactly "OK"; any other value gives False.
            frm.IsOk = IIf(gridHits.Columns(3).CellValue(gridHits.Row) = "OK", True, False)
            Util.LogProcesoHit("abrirDetalle", "IsOk: " & frm.IsOk)
            frm.Detalles = gridHits.Columns(5).CellValue(gridHits.Row)
            Util.LogProcesoHit("abrirDetalle", "Detalles: " & frm.Detalles)
            ' DBNull user ids become 0 here and in the next two assignments; DBNull grades from
            ' columns 8, 12 and 16 become False.
            frm.IdUsuario1 = IIf(IsDBNull(gridHits.Columns(6).CellValue(gridHits.Row)), 0, gridHits.Columns(6).CellValue(gridHits.Row))
            Util.LogProcesoHit("abrirDetalle", "IdUsuario1: " & frm.IdUsuario1)
            frm.IdUsuario2 = IIf(IsDBNull(gridHits.Columns(10).CellValue(gridHits.Row)), 0, gridHits.Columns(10).CellValue(gridHits.Row))
            Util.LogProcesoHit("abrirDetalle", "IdUsuario2: " & frm.IdUsuario2)
            frm.IdUsuarioOC = IIf(IsDBNull(gridHits.Columns(14).CellValue(gridHits.Row)), 0, gridHits.Columns(14).CellValue(gridHits.Row))
            Util.LogProcesoHit("abrirDetalle", "IdUsuarioOC: " & frm.IdUsuarioOC)
            frm.calif1 = IIf(IsDBNull(gridHits.Columns(8).CellValue(gridHits.Row)), False, gridHits.Columns(8).CellValue(gridHits.Row))
            Util.LogProcesoHit("abrirDetalle", "calif1: " & frm.calif1)
            frm.calif2 = IIf(IsDBNull(gridHits.Columns(12).CellValue(gridHits.Row)), False, gridHits.Columns(12).CellValue(gridHits.Row))
            Util.LogProcesoHit("abrirDetalle", "calif2: " & frm.calif2)
            frm.califOC = IIf(IsDBNull(gridHits.Columns(16).CellValue(gridHits.Row)), False, gridHits.Columns(16).CellValue(gridHits.Row))
            Util.LogProcesoHit("abrirDetalle", "califOC: " & frm.califOC)

            Util.LogProcesoHit("abrirDetalle", "abiendo detalle")

            ' Blocks until the detail closes, then the grid is reloaded so any change made in the
            ' detail shows up.
            frm.ShowDialog(Me)

            Util.LogProcesoHit("abrirDetalle", "finalizo detalle cargando Hits")
            cargarHits()

            Util.LogProcesoHit("abrirDetalle", "finalizado")
        Catch ex As Exception
            Util.LogProcesoHit("abrirDetalle", "Error: " & ex.Message)
            MessageBox.Show(ex.Message)
        Finally
            ' Disposed in both the success and the error path.
            frm.Dispose()
        End Try

    End Function

    Private Sub SaveColumnFilterText()
        ColumnFilterText.Clear()
        For Each column As C1.Win.C1TrueDBGrid.C1DisplayColumn In gridHits.Splits(0).DisplayColumns
            ColumnFilterText.Add(column.DataColumn.FilterText)
        Next
    End Sub

    Private Sub ReloadColumnFilterText()
        Dim i As Integer = 0
        For Each column As C1.Win.C1TrueDBGrid.C1DisplayColumn In gridHits.Splits(0).DisplayColumns
            ' Stops when the saved list runs out; e.g. with 17 saved texts and 18 columns, the
            ' 18th column's filter is left unchanged.
            If i = ColumnFilterText.Count Then
                Exit For
            End If
            column.DataColumn.FilterText = CStr(ColumnFilterText(i))
            i += 1
        Next
    End Sub

    Private Sub cmdConfig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdConfig.Click
        Try
            ' Using disposes the config dialog once it closes; the grid is not reloaded
            ' afterwards.
            Using f As New frmConfigHit
                f.ShowDialog(Me)
            End Using
        Catch ex1 As Exception
            MessageBox.Show(ex1.Message)
        End Try
    End Sub

    Private Sub dtpFecha_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFecha.ValueChanged
        ' Every date change triggers a full reload, which also resets the column sizes and hidden
        ' columns.
        cargarHits()
    End Sub
End Class
