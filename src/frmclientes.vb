''' <summary>
''' Loads, when the form opens, a grid of customers who have no row in kyc_datosgenerales, showing
''' each customer's number, NIC and trimmed full name.
''' </summary>
Public Class frmclientes

    Private Sub BTCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTCerrar.Click
        Me.Close()
    End Sub

    Private Sub frmclientes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sSql As String
        Dim origen As New clsComplejo
        ' isnull turns a missing surname into an empty string, so the concatenated name is not
        ' null.
        sSql = "SELECT idcliente as 'NUMERO DE CLIENTE',NIC 'NUMERO SOCIO' ,rtrim(ltrim(clientenom)) + ' ' + ltrim(rtrim(isnull(apaterno,''))) + ' ' + ltrim(rtrim(isnull(amaterno,''))) 'NOMBRE' "
        sSql += " FROM cliente WHERE idcliente NOT IN (SELECT idcliente FROM kyc_datosgenerales)"
        origen.fdtDataSetTabla(sSql)
        GRDClientes.SetDataBinding(origen.ds, "Tabla")
    End Sub

End Class
