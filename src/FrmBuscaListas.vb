''' <summary>
''' Searches clients by the name given to the constructor and shows the stored procedure's results
''' in the grid. Double-clicking a row copies its CLAVE and nombre values into shared clsVaribles
''' fields and closes the form, so the caller reads the selection there.
''' </summary>
Public Class FrmBuscaListas
    Dim _lsNombre As String
    Dim _lsApat As String
    Dim _lsAmater As String
    Dim _lsopen As String
    Dim cliente As String
    Dim refban As New DataTable

    Public Sub New(ByVal nombre As String)

        InitializeComponent()
        Me._lsNombre = nombre
        Text = "Busqueda de Clientes por Nombre"
        Dim classqlcli As New clsComplejo
        Dim classcat As New ClassCatalogos
        cliente = ""
        Dim selclientes As String
        ' Single quotes are doubled so the name stays one quoted literal inside the procedure call
        ' text.
        selclientes = "spBuscaClientePorNombre '" & Replace(_lsNombre, "'", "''") & "'"
        classcat.LlenaGrid(selclientes, GridMaster)
        ' Comparing Count with Nothing is a comparison with zero: with no matching rows the
        ' caption becomes "0".
        If classcat.Classcom.ds.Tables(0).Rows.Count = Nothing Then
            Me.Text = "0"
            Exit Sub
        End If
    End Sub
    Private Sub FrmBuscaListas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub BtnCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCerrar.Click
        Me.Close()
    End Sub

    Private Sub GridMaster_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaster.Click

    End Sub

    Private Sub GridMaster_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaster.DoubleClick
        clsVaribles.lsClienteNombre = GridMaster.Columns("CLAVE").Value
        clsVaribles.lsClienteNombreT = GridMaster.Columns("nombre").Value
        Me.Close()
    End Sub

End Class
