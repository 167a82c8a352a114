Partial Public Class FrmAvisos
    Inherits System.Windows.Forms.Form

#Region "Controles generador por el Diseñador de Windows Forms"

#End Region

End Class
