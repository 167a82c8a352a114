Imports CLIENTE.ClassAplicacion
Imports CLIENTE.ClassInformes
Imports CLIENTE.ClassInformesVELDELIA
Imports System.ServiceModel
Imports C1.Win.C1TrueDBGrid
Imports System.Data.SqlClient
Imports CLIENTE.ClassConvenios
Imports CLIENTE.ClassCatalogos
Imports CLIENTE.ClassExcel
Imports CLIENTE.ClassAfiliaciones

Partial Public Class FrmInformes
    Inherits System.Windows.Forms.Form
#Region "DESIGNER"

#End Region

End Class
