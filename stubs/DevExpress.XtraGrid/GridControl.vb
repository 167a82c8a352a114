' Stands in for DevExpress XtraGrid (DevExpress.XtraGrid.dll): GridControl, a grid that shows its DataSource, as a
' DataGridView.
Imports System.Windows.Forms

Namespace DevExpress.XtraGrid

    Public Class GridControl
        Inherits DataGridView
    End Class

End Namespace
