''' <summary>
''' Audit codes of the report screens: the event and the operation type with which they audit
''' their entry.
''' </summary>
Public Class EntSistemas
    Public Enum EnumSistemas As Long
        REPORTES_RELEVANTES_y_UNUSUALES = 125
    End Enum
End Class

Public Enum CATEnOpPerAud As Long
    ENT_REPORTES = 28
End Enum
