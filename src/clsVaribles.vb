''' <summary>
''' Session and selection values shared by the screens. Every member is Shared, so the instances
''' that screens create all see the same values; the project imports the class so screens read
''' the members unqualified.
''' </summary>
Public Class clsVaribles
    ' Session, set by Login.
    Public Shared varUsuario As Integer
    Public Shared liPerfilB As Integer
    Public Shared lbDemo As Boolean
    Public Shared Conexion As New System.Data.SqlClient.SqlConnection

    ' Values handed from one screen to the next.
    Public Shared FechaComodin As String
    Public Shared IDCliente As Long
    Public Shared Id_Producto As String
    Public Shared Id_Patron As String
    Public Shared Id_Transaccion As String
    Public Shared Id_SubProducto As String
    Public Shared Id_EstatusTransaccion As String
    Public Shared Nombre As String
    Public Shared No_Referencia As String
    Public Shared ReportadoPor As String
    Public Shared lsClienteNombre As String
    Public Shared lsClienteNombreT As String
    Public Shared lsValAnt As String
    Public Shared varProceso As String
    Public Shared strSQL As String
    Public Shared strSQLGlobal As String
    Public Shared LsTituloExcel As String
    Public Shared Finicio As Date
    Public Shared Ffin As Date
    Public Shared blnActualizaFecha As Boolean
    Public Shared idproducto As Integer
    Public Shared idtransaccion As Long
    Public Shared VarIdCliente As String
    Public Shared TipoPersona As Integer
    Public Shared lngFiltroIDCliente As Long
    Public Shared strProdFraccionada As String
    Public Shared lngIDFraccionada As Long
    Public Shared varFecha As Date
    Public Shared varTransaccion As String
    Public Shared numCuenta As String
    Public Shared idCuenta As Integer
    Public Shared lnidTranPreo As Integer
    Public Shared lnidFunPreo As Integer
    Public Shared Tabla As String
    Public Shared CampoID As String
    Public Shared ARR1 As Array
    Public Shared ARR2 As Array
    Public Shared ARR3 As Array
    Public Shared ARR4 As Array
End Class
