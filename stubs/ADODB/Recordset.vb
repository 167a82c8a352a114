' Stands in for the ADO type library (adodb.dll): Recordset. The code declares and creates it and calls no member.

Namespace ADODB

    Public Class Recordset
    End Class

End Namespace
