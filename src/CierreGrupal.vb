Imports System.Data.SqlClient
Imports System.Math

Public Class CierreGrupal
    Inherits System.Windows.Forms.Form

    Public frmReporteDivisas As New InusualesDivisas
    ''' <summary>
    ''' clCmp serves both the single-row read in CargaDatos and every UPDATE in ejecutoQuery, while
    ''' clCmpCombo only fills the status combo when the form loads.
    ''' </summary>
    Dim clCmp As New clsComplejo
    Dim clCmp1 As New clsComplejo
    Dim clCmpCombo As New clsComplejo
    Private clCmpGrid As New clsComplejo
    Private clsVAr As New clsVaribles
    Dim i As Integer
    Dim statusT As String
    Dim CadSQL As String
    ''' <summary>
    ''' The caller sets this before the form loads. Load copies it into txtLista, and
    ''' btnAgregarEvidencia splits that text on ';' to get the transaction ids.
    ''' </summary>
    Public ListaTransacciones As String

#Region " Windows Form Designer generated code "

#End Region

    Private Sub DetalleDivisas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The combo shows nombre and holds clave as its value. SelectedValue becomes
            ' IDESTATUSALARMA in the updates, and Text is compared with "Cerrado".
            clCmpCombo.sbLlenaCombo("SELECT IDESTATUSALARMA AS clave, ESTATUSALARMA AS nombre FROM CAT_ESTATUSALARMA", cmbEstatus)
            ' If the catalog returns no rows, setting index 0 throws, and the catch below reports
            ' it.
            Me.cmbEstatus.SelectedIndex = 0
            Me.txtLista.Text = ListaTransacciones

        Catch ex As Exception
            MessageBox.Show("Detalle de cierre grupal:" + ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub CargaDatos()
        Try
            Dim sql As String

            ' isnull turns NULL columns into '' so the assignments to the text boxes below never
            ' receive DBNull.
            sql = "SELECT isnull(Nota,'') nota , isnull(Razon,'') razon  FROM  TransaccionReporte TR WHERE TR.IdTransaccion = " & clsVaribles.Id_Transaccion & " AND TR.IdProducto =  " & clsVaribles.Id_Producto & " AND TR.IdPatron = " & clsVaribles.Id_Patron
            clCmp.fdtDataSet(sql)
            ' If no row matches, Rows(0) throws. The catch shows the message and leaves both text
            ' boxes unchanged.
            Dim r As DataRow = clCmp.ds.Tables(0).Rows(0)

            txtDescripcion.Text = r("Nota")
            txtRazon.Text = r("Razon")
            Dim txtProdu As String = ""
            ' Only product ids 1, 2, 5 and 6 get a name; any other id leaves txtProdu empty.
            Select Case clsVaribles.Id_Producto

                Case 1
                    txtProdu = "BANCATRADICIONAL"
                Case 2
                    txtProdu = "MERCADODEDINERO"
                Case 5
                    txtProdu = "TESORERIA"
                Case 6
                    txtProdu = "DERIVADOS"
            End Select

        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    ''' <summary>
    ''' Applies the same Nota, Razon and status to every filled row of arreglo. Each row holds
    ''' IdTransaccion, IdProducto and IdPatron, and each row becomes one UPDATE.
    ''' </summary>
    Public Sub ejecutoQuery()
        Try
            For i As Integer = 0 To arreglo.GetUpperBound(0) Step 1
              If arreglo(i, 0) <> Nothing Then 
                  ' Both branches set the same four columns to the same values, so the stored
                  ' result does not depend on which status is selected.
                  If cmbEstatus.Text = "Cerrado" Then
                            Dim strQuery As String = ""
                            ' Single quotes are doubled so typed apostrophes stay inside the SQL
                            ' literal; for example, O'Hara is sent as O''Hara.
                            strQuery = "UPDATE TransaccionReporte SET Nota = '" & txtDescripcion.Text.Replace("'", "''") & "', Razon = '" _
                            & txtRazon.Text.Replace("'", "''") & "', IDESTATUSALARMA = " & cmbEstatus.SelectedValue _
                            & " ,FECHADETECCION = getdate() " _
                            & " WHERE IdTransaccion = " & arreglo(i, 0) & " AND IdProducto = " & arreglo(i, 1) _
                            & " AND IdPatron = " & arreglo(i, 2)
                            clCmp.sbGuardaModifica(strQuery)
                Else
                    If cmbEstatus.Text<>"Cerrado"
                        Dim strQuery As String = ""
                            strQuery = "UPDATE TransaccionReporte SET FECHADETECCION = getdate(), Nota = '" & txtDescripcion.Text.Replace("'", "''") & "', Razon = '" _
                            & txtRazon.Text.Replace("'", "''") & "', IDESTATUSALARMA = " & cmbEstatus.SelectedValue _
                            & " WHERE IdTransaccion = " & arreglo(i, 0) & " AND IdProducto = " & arreglo(i, 1) _
                            & " AND IdPatron = " & arreglo(i, 2)
                            clCmp.sbGuardaModifica(strQuery)

                    End If

                End If
              Else
                ' The loop stops at the first row whose transaction id is Nothing, so callers must
                ' fill rows contiguously from 0. With rows 0 to 2 filled, exactly three updates
                ' run.
                Exit for
              End If
            Next 

            MessageBox.Show("Actualización grupal realizada", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            ' An exception in any update skips the remaining rows, but the rows already updated
            ' keep their changes.
            MessageBox.Show("Actualización de estatus grupal:" + ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' VB bounds are inclusive, so this holds 10001 rows of three columns: transaction, product and
    ''' pattern.
    ''' </summary>
    Public arreglo(10000, 2) As String

    Private Sub BtnGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGuardar.Click
        ' Both fields must be non-blank after trimming. The form closes after ejecutoQuery
        ' returns, whether it showed success or an error.
        If txtRazon.Text.Trim <> "" And txtDescripcion.Text.Trim <> "" Then
            ejecutoQuery()

            Me.Close()
        Else
            MessageBox.Show("Debe de indicar una descripción y razón, favor de revisar!", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If


    End Sub

    Private Sub BtnSal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()

    End Sub

    Private Sub cmbEstatus_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbEstatus.SelectedIndexChanged

    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCerrar.Click
        Me.Close()
    End Sub

    Private Sub BtnA24Hr_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnA24Hr.Click

    End Sub


    Private Sub btnAgregarEvidencia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAgregarEvidencia.Click
        Dim fichero As String
        Dim directorio As String
        directorio = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        Dim theDialog As OpenFileDialog = New OpenFileDialog()
        Dim clCompl As New clsComplejo
        theDialog.InitialDirectory = directorio
        theDialog.Filter = "All files (*.*)|*.*"

        If theDialog.ShowDialog() = DialogResult.OK Then

            Try
                If theDialog.FileName IsNot Nothing Then

                    ' The whole file is read into memory once, and the same bytes are passed to
                    ' every insert below.
                    Dim data As Object = My.Computer.FileSystem.ReadAllBytes(theDialog.FileName)
                    Dim clSql As New SenteciasSQL.ClassSQL
                    'Valido que no exista un archivo con el mismo nombre
                    Dim txtProducto As String = clsVaribles.Id_Producto
                    Dim txtPatron As String = clsVaribles.Id_Patron

                    ' Every listed transaction is checked before anything is inserted. If any one
                    ' of them already has a file with this name, the attachment is abandoned with
                    ' nothing written.
                    Dim txtListaOriginal() As String = Split(txtLista.Text, ";")
                    Dim i As Integer
                    For i = 0 To txtListaOriginal.Length - 1
                        If txtListaOriginal(i).Trim = String.Empty Then
                            Continue For
                        End If
                        If clSql.BuscaDatos("select * from tbl_Evidencias where nombrearchivo = '" & theDialog.SafeFileName.Replace("'", "''") & "' AND IdTransaccion = " & txtListaOriginal(i)) Then
                            MessageBox.Show("La alarma " & txtListaOriginal(i) & " ya cuenta con un archivo del mismo nombre, favor de verificar!", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Exit Sub
                        End If
                    Next

                    ' Both id strings are treated as comma lists and their last two characters are
                    ' dropped; for example, "1,5, " becomes "1,5". A string shorter than two
                    ' characters throws here, and the catch below reports it.
                    txtProducto = txtProducto.Substring(0, txtProducto.Length - 2)
                    txtPatron = txtPatron.Substring(0, txtPatron.Length - 2)
                    Dim txtProductoArr() As String = Split(txtProducto, ",")
                    Dim txtPatronArr() As String = Split(txtPatron, ",")
                    Dim txtListaArr() As String = Split(txtLista.Text, ";")
                    Dim insertaOK As Boolean
                    Dim todosOK As Boolean = True
                    ' Position i pairs the i-th product, pattern and transaction, so the three
                    ' lists must line up. Blank transaction entries are skipped but still use up
                    ' an index: with "10;;12" and products "1,2,5", transaction 10 pairs with 1
                    ' and 12 pairs with 5.
                    For i = 0 To txtListaArr.Length - 1
                        If txtListaArr(i).Trim <> String.Empty Then
                            If clSql.IngresaArchivoAlarma(txtProductoArr(i), txtPatronArr(i), txtListaArr(i), theDialog.SafeFileName, data) Then
                                insertaOK = True
                            Else
                                todosOK = False
                            End If
                        End If
                    Next

                    ' insertaOK is set once at least one insert succeeds, and then a single audit
                    ' row is written.
                    If insertaOK Then
                        ' The audit text records the shared ids from clsVaribles, not each
                        ' transaction that received the file.
                        Dim auditoria As String = "spGrabaAuditoria 115," & clsVaribles.varUsuario & ", 24,'Se agregó archivo de evidencia en Id. Producto = " &
                       clsVaribles.Id_Producto & ";Id. Transaccion = " & clsVaribles.Id_Transaccion & ";Id. Patron = " & clsVaribles.Id_Patron & "','" & My.Application.Info.ProductName &
                       "/" & gblUsuario & "','" & gblMaquina & "','" & clCompl.ObtenFecha(Date.Now.Date, "YYYYMMDD") & "'"
                        'Guardo la auditoria
                        clCompl.sbInserta(auditoria)

                        ' The success message appears only when every insert succeeded; a partial
                        ' failure shows no message at all.
                        If todosOK Then
                            MessageBox.Show("Los archivos se agregaron correctamente !", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                End If
            Catch ex As Exception
                ' This catch covers the file read, the duplicate lookups, out-of-range list
                ' pairing, the inserts and the audit write.
                MessageBox.Show("No se puede obtener el archivo seleccionado. Original error: " & ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If
    End Sub

End Class
