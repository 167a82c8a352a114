''' <summary>
''' Fills the caller's DataTable with the rows of a query and shows it in a DataGrid, through
''' clsComplejo.sbLlenaDataGrid.
''' </summary>
Public Class LlenaGrid
    Public Sub LlenaData(ByVal sql As String, ByVal grid As DataGrid, ByVal dt As DataTable)
        Dim datos As New clsComplejo
        datos.dt = dt
        datos.sbLlenaDataGrid(sql, grid)
    End Sub
End Class

''' <summary>
''' Fills the caller's DataTable with the clave/nombre rows of a query and binds a ComboBox to
''' it, through clsComplejo.sbLlenaCombo.
''' </summary>
Public Class LlenaCombo
    Public Sub LlenaData(ByVal sql As String, ByVal combo As ComboBox, ByVal dt As DataTable)
        Dim datos As New clsComplejo
        datos.dt = dt
        datos.sbLlenaCombo(sql, combo)
    End Sub
End Class
