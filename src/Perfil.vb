' Shows user profiles in a grid and opens the Permiso dialog for the selected profile or for a new
' one, then reloads the grid. On load, IniciaCargaForm fills a DataSet from spConperfil with
' arguments 1 and 2, and LlenarGrid binds query 1 to grdPerfil. Selecting a grid row stores the
' profile's id and name in fields that the Alta button reads. When lbDemo is true, loading and
' grid refresh do nothing. The print button exports the grid data to Excel.
Imports System.Data.OleDb
Imports System.Data.OleDb.OleDbCommand
Imports System.Data.OleDb.OleDbConnection
Imports System.Data.OleDb.OleDbDataAdapter
Imports System.Data.OleDb.OleDbParameter
Imports System.Data.OleDb.OleDbParameterCollection
Imports System.Data.OleDb.OleDbDataReader
Public Class Perfil



    Private clCmp As clsComplejo = New clsComplejo
    Private desh As clsDeshabilita = New clsDeshabilita
    Private dap As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter
    Private cmd As SqlClient.SqlCommand
    Private das As DataSet
    Private cnn As SqlClient.SqlConnection
    Private _Accion As String
    ''' <summary>
    ''' Zero means no profile is selected. It is set from the grid on selection change, reset to
    ''' zero by the new-profile button, and passed to Permiso together with NombrePerfil.
    ''' </summary>
    Private idPerfil As Integer
    Private NombrePerfil As String
    Private Fila As DataRow
    Private Idperfilx As Integer


    ''' <summary>
    ''' Being Shared, one value serves every instance of the form and can be reached through the
    ''' class name. The code here only sets it to False.
    ''' </summary>
    Public Shared NuevoPerfil As Boolean

    Private Sub Perfiles_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If lbDemo = True Then Exit Sub
        NuevoPerfil = False

        IniciaCargaForm()
        LlenarGrid()
        enlazar()
    End Sub
    Private Sub enlazar()
        If lbDemo = True Then Exit Sub
    End Sub
    Private Sub IniciaCargaForm()
        Dim rg As LeeEditorRegistro = New LeeEditorRegistro
        If lbDemo = True Then Exit Sub
        Try
            Dim cadenaConexion As String = Conexion.ConnectionString

            cnn = New SqlClient.SqlConnection(cadenaConexion)
            ' The procedure argument is written inline in the command text. The adapter opens and
            ' closes the connection itself during Fill.
            cmd = New SqlClient.SqlCommand("spConperfil 1", cnn)
            dap.SelectCommand = cmd
            das = New DataSet
            dap.Fill(das, "Perfil")
            ' Reusing the same command and adapter puts the second result in a separate table,
            ' PerfilCount, of the same DataSet.
            cmd.CommandText = ("spConperfil 2")
            dap.Fill(das, "PerfilCount")
        Catch ex As Exception
            MessageBox.Show("Error en el método 'IniciaCargaForm' del formulario 'Perfil'" + ex.Message)
        End Try
        Try
            ' The connection is opened and then closed at once, only to report an SQL error on
            ' opening. No work is done while it is open.
            cnn.Open()
        Catch myerror As SqlClient.SqlException
            MsgBox("Error al abrir la conexion, en el método 'IniciaCargaForm' en el formulario 'Perfil': " & myerror.Message)
        Finally
            cnn.Close()
        End Try
    End Sub
    Private Sub LlenarGrid()
        Dim occ As New clOcultarColumna
        If lbDemo = True Then Exit Sub
        Dim cls As New ClassCatalogos
        Try
            Dim strConsulta As String = "spConperfil 1"
            cls.LlenaGrid(strConsulta, grdPerfil)
        Catch ex As Exception
            MsgBox("Error en el metodo 'LlenarGrid' del formulario 'Perfil': " & ex.Message)
        End Try
    End Sub


    Private Sub BntSalie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BntSalie.Click
        Me.Close()

    End Sub

    Private Sub BtnAlta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAlta.Click
        ' Right after the new-profile button resets idPerfil to 0, this message appears until the
        ' grid selection changes again.
        If idPerfil = 0 Then
            MsgBox("Favor de seleccionar un perfil ", MsgBoxStyle.Information, "ZenleRio")
            Exit Sub
        Else
            Dim ofrmUS As New Permiso(idPerfil, NombrePerfil)
            ofrmUS.ShowDialog()
            'Actualizamos el grid
            LlenarGrid()
            If lbDemo = True Then Exit Sub
        End If

    End Sub

    Private Sub BtnCambios_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If lbDemo = True Then Exit Sub
        NuevoPerfil = False

        idPerfil = lblIdPerfil.Text
        NombrePerfil = lblNombrePerfil.Text


        Dim ofrmUS As New Permiso
        ofrmUS.ShowDialog()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNuevo.Click
        idPerfil = 0
        NombrePerfil = ""

        Dim ofrmUS As New Permiso(idPerfil, NombrePerfil)
        ofrmUS.ShowDialog()
        'Actualizamos el grid
        LlenarGrid()
        If lbDemo = True Then Exit Sub
    End Sub

    Private Sub grdPerfil_SelChange(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.CancelEventArgs) Handles grdPerfil.SelChange
        Dim SenderGrid As New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        SenderGrid = DirectCast(sender, C1.Win.C1TrueDBGrid.C1TrueDBGrid)
        ' The destination row is made current first, so the column values read next come from the
        ' newly selected row and not the previous one.
        grdPerfil.Row = SenderGrid.DestinationRow
        idPerfil = grdPerfil.Columns("idperfil").Value
        NombrePerfil = grdPerfil.Columns("perfil").Value

    End Sub


    Private Sub BtnImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImprimir.Click
        Exportar()
    End Sub
    Private Function Exportar() As Boolean
        Try
            If grdPerfil.RowCount = 0 Then
                MessageBox.Show("Realiza una consulta ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            ' DataSource is late-bound, so Copy must yield a DataSet. Otherwise the conversion
            ' error is shown by the Catch below.
            Dim das As DataSet = grdPerfil.DataSource.Copy

            'Instancia de la clase que captura a Excel
            Dim xls As New aExcel

            xls.Titulo = Me.Text()
            xls.ExportDataset(das)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Function
        End Try

    End Function
End Class
