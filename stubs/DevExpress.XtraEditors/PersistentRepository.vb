' Stands in for DevExpress XtraEditors (DevExpress.XtraEditors.dll): PersistentRepository, a designer component that
' holds shared editor settings. The forms create it and use none.
Imports System.ComponentModel

Namespace DevExpress.XtraEditors.Repository

    Public Class PersistentRepository
        Inherits Component
    End Class

End Namespace
