' Stands in for Microsoft Excel (Office interop assembly): the constants and types the program names.
Namespace Microsoft.Office.Interop.Excel
    Public Enum XlWBATemplate
        xlWBATWorksheet = -4167
    End Enum

    Public Enum XlAutoFilterOperator
        xlAnd = 1
    End Enum

    Public Enum XlBorderWeight
        xlThin = 2
    End Enum

    Public Enum XlColorIndex
        xlColorIndexAutomatic = -4105
    End Enum

    Public Enum XlSheetVisibility
        xlSheetVisible = -1
    End Enum

    ''' <summary>Declared by the program, never used.</summary>
    Public Class Chart
    End Class
End Namespace
