' Stands in for ComponentOne True DBGrid (C1.Win.C1TrueDBGrid): enumerations, event data and print settings.
Imports System.Drawing
Imports System.Drawing.Printing

Namespace C1.Win.C1TrueDBGrid

    Public Enum AlignVertEnum
        Top = 0
        Center = 1
        Bottom = 2
    End Enum

    ''' <summary>
    ''' Holds only None and Simple here, while True DBGrid's MultiSelectEnum also has Extended.
    ''' </summary>
    Public Enum MultiSelectEnum
        None
        Simple
    End Enum

    Public Enum RowSelectorEnum
        AllRows
        SelectedRows
    End Enum

    ''' <summary>
    ''' Holds only Normal and GroupBy, while True DBGrid's DataView also offers hierarchical and
    ''' other views.
    ''' </summary>
    Public Enum DataViewEnum
        Normal
        GroupBy
    End Enum

    Public Class FetchCellStyleEventArgs
        Inherits EventArgs

        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Col As Integer
        Public ReadOnly Property CellStyle As Style

        Friend Sub New(row As Integer, col As Integer, cellStyle As Style)
            Me.Row = row
            Me.Col = col
            Me.CellStyle = cellStyle
        End Sub
    End Class

    Public Class FilterEventArgs
        Inherits EventArgs
    End Class

    Public Class ColResizeEventArgs
        Inherits EventArgs

        Public ReadOnly Property ColIndex As Integer

        Friend Sub New(colIndex As Integer)
            Me.ColIndex = colIndex
        End Sub
    End Class

    Public Class ColEventArgs
        Inherits EventArgs

        Public ReadOnly Property Column As C1DisplayColumn

        Friend Sub New(column As C1DisplayColumn)
            Me.Column = column
        End Sub
    End Class

    Public Class CancelEventArgs
        Inherits System.ComponentModel.CancelEventArgs
    End Class

    Public Class GridImages
        Inherits System.Collections.ObjectModel.Collection(Of Image)
    End Class

    Public Class PrintInfo
        Public Property PageSettings As PageSettings
    End Class

    Public Class PrintPreviewWinSettings
        Public Property Location As Point
        Public Property Size As Size
        Public Property ZoomFactor As Double
    End Class

End Namespace
