' Stands in for the MS Common Controls-2 ActiveX wrapper (AxInterop.MSComCtl2.dll): AxDTPicker, the date picker, as a
' DateTimePicker. The forms only declare it.
Imports System.Windows.Forms

Namespace AxMSComCtl2

    Public Class AxDTPicker
        Inherits DateTimePicker
    End Class

End Namespace
