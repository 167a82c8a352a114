' Lists the evidence files stored for one product, pattern and transaction in a grid, and on
' double-click saves the selected file's bytes to the temp folder and opens it with Explorer. The
' caller must set the three public ID fields before the form loads, since the load query reads
' them. The grid's hidden first column supplies the file ID used for the download.
Imports CLIENTE.SenteciasSQL

Public Class frmListaEvidenciasAlarmas

#Region "Declaracion de Variables"

    Dim clCmp As New clsComplejo
    Public Id_Producto, Id_Transaccion, Id_Patron As String

#End Region

    Private Sub frmListaEvidenciasAlarmas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Each ID passes through SoloNumero, so a non-numeric value becomes NULL, and "= NULL"
        ' matches no row, which leaves the grid empty.
        Dim strQ As String = "Select IdArchivo, NombreArchivo from tbl_Evidencias where IdProducto = " & SoloNumero(Id_Producto) & " and IdPatron = " & SoloNumero(Id_Patron) & " and IdTransaccion = " & SoloNumero(Id_Transaccion)
        Call clCmp.fdtDataSetTabla(strQ)
        Me.grdLista.SetDataBinding(clCmp.ds, "Tabla")
        'Ocultamos la primer columna
        Me.grdLista.Splits(0).DisplayColumns(0).Visible = False
        Me.grdLista.Splits(0).DisplayColumns(1).Width = 280

    End Sub

    ''' <summary>
    ''' Returns the parsed value rewritten, so " 42" becomes "42", or the text NULL when parsing
    ''' fails.
    ''' </summary>
    Private Function SoloNumero(ByVal valor As String) As String
        Dim numero As Long
        If Long.TryParse(valor, numero) Then
            Return numero.ToString()
        End If
        Return "NULL"
    End Function

    Private Sub grdLista_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdLista.DoubleClick
        Dim cla As New SenteciasSQL.ClassSQL
        Dim archivoAdjunto As Byte()
        archivoAdjunto = cla.ObtenerArchivoAlarma(Me.grdLista.Columns(0).Text())

        ' The trailing separator is removed so the folder compares equal to what GetDirectoryName
        ' returns in the check below.
        Dim carpeta As String = System.IO.Path.GetTempPath().TrimEnd(System.IO.Path.DirectorySeparatorChar)
        Dim nombreArchivo As String = System.IO.Path.GetFileName(Me.grdLista.Columns(1).Text())
        If String.IsNullOrEmpty(nombreArchivo) Then
            Exit Sub
        End If
        Dim rutaArchivo As String = System.IO.Path.GetFullPath(System.IO.Path.Combine(carpeta, nombreArchivo))
        ' A file is written only when its full path lies directly inside the temp folder;
        ' otherwise the handler does nothing.
        If Not String.Equals(System.IO.Path.GetDirectoryName(rutaArchivo), carpeta, StringComparison.OrdinalIgnoreCase) Then
            Exit Sub
        End If

        If Not My.Computer.FileSystem.DirectoryExists(carpeta) Then
            My.Computer.FileSystem.CreateDirectory(carpeta)
        End If
        ' Passing False overwrites any existing file with the same name.
        My.Computer.FileSystem.WriteAllBytes(rutaArchivo, archivoAdjunto, False)
        System.Diagnostics.Process.Start("explorer.exe", rutaArchivo)
    End Sub

    Private Sub grdLista_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdLista.Click

    End Sub
End Class
