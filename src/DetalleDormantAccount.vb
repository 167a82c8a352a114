Imports System.Data.SqlClient
Imports CLIENTE.clsVaribles
Imports CLIENTE.DormatAccount


Public Class DetalleDormantAccount
    Inherits System.Windows.Forms.Form
    Dim frmDA As New DormatAccount()
    Dim clCmpDDA As New clsComplejo

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    ''' <summary>
    ''' The DormatAccount shared fields must be set before this form loads, because the search reads
    ''' them.
    ''' </summary>
    Private Sub DetalleDormantAccount_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sbBuscar()
    End Sub

    Public Sub sbBuscar()
        Try
            Dim StrSql As String = ""
            'Se define SQL del SP a ejecutar
            StrSql = fsDefineSQL("spDetalleDormantAcount ")

            ' A failure here is shown to the user and leaves the grid unbound.
            clCmpDDA.fdtDataSetTabla(StrSql)
            DataGrid1.SetDataBinding(clCmpDDA.ds, "Tabla")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
    End Sub
    Private Function fsDefineSQL(ByVal SP As String) As String
        Try
            Dim strSql As String = ""
            strSql = ""

            strSql = strSql & SP
            strSql = strSql & DormatAccount._IdProducto
            ' The account number sits inside a quoted literal, so single quotes are doubled. The
            ' product and transaction ids are not quoted.
            strSql = strSql & " , '" & Replace(CStr(DormatAccount._NoCuenta), "'", "''") & "'"
            strSql = strSql & " , " & DormatAccount._IdTransaccion

            Return strSql
        Catch Exp As Exception
            ' After the message the function returns Nothing.
            MessageBox.Show(Exp.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Exit Function
        End Try

    End Function


End Class
