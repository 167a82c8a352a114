' Shows the details of one hit record and lets the current user grade it as hit or no-hit. The
' caller sets the public fields before showing the form. On load, the form copies shared review,
' compliance and user flags and decides which reviewer slot the user fills; it disables both
' grading buttons if there is none. It then formats the order string and detail text. Grading runs
' a stored procedure, and for the second or compliance slot it forwards the returned text to a web
' service, reversing the grade if the reply is not OK.
Imports System.Text.RegularExpressions

Public Class frmDetalleHit
#Region "Variables internas"
    Private Util As New ClassMyUtils
    ''' <summary>
    ''' These values are concatenated into stored procedure calls as their numbers, so renumbering
    ''' them changes what the database receives.
    ''' </summary>
    Private Enum IdUsr
        Usr1 = 0
        Usr2 = 1
        UsrOC = 2
        Calificado = 3
        Err = 4
    End Enum
#End Region

#Region "Variables"
    ''' <summary>
    ''' Filled by the caller before the form loads. An IdUsuario field holding 0 (Integer Nothing)
    ''' means that reviewer slot is still empty, and IsOk forces the record to count as already
    ''' graded.
    ''' </summary>
    Public Id As Integer
    Public IdOT As String
    Public CadenaOT As String
    Public Detalles As String
    Public IdUsuario1 As Integer
    Public IdUsuario2 As Integer
    Public IdUsuarioOC As Integer
    Public calif1 As Boolean
    Public calif2 As Boolean
    Public califOC As Boolean
    Public IsOk As Boolean
    ''' <summary>
    ''' Private copies of shared globals, taken once in Load, so later changes to the globals do not
    ''' affect this form.
    ''' </summary>
    Dim review As Boolean
    Dim compli As Boolean
    Dim IdUser As Integer
    Dim EIdUsr As IdUsr
#End Region

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalir.Click
        Salir()
    End Sub

    Private Sub frmDetalleHit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Util.LogProcesoHit("frmDetalleHit_Load", "Iniciando")
        review = breview
        Util.LogProcesoHit("frmDetalleHit_Load", "Review: " & review)
        compli = bcompli
        Util.LogProcesoHit("frmDetalleHit_Load", "Compliance: " & compli)
        IdUser = gblIdUsuario
        Util.LogProcesoHit("frmDetalleHit_Load", "IdUser: " & IdUser)
        ' EIdUsr must be set here before either grading button can run Calificar, which reads it.
        verificarCalificado()
        CadenaDetalle()
        Util.LogProcesoHit("frmDetalleHit_Load", "Finalizando")
    End Sub

    Private Function verificarCalificado() As Boolean
        Util.LogProcesoHit("verificarCalificado", "Iniciando")

        Try
            ' The first matching branch wins, and And/Or evaluate both sides. Example:
            ' IdUsuario1=7, IdUsuario2=0, IdUsuarioOC=0, review on, compli off, IdUser=9. Branches
            ' 2 and 3 fail on slot 2, branch 4 fails on compli, branch 5 fails because 9 is
            ' neither 7 nor 0, and branch 6 fails because slot 1 is 7. Branch 7 then yields Usr2.
            If IsOk Then
                EIdUsr = IdUsr.Calificado
            ElseIf IdUsuario1 <> Nothing And IdUsuario2 <> Nothing And IdUsuarioOC <> Nothing Then
                EIdUsr = IdUsr.Calificado
            ElseIf IdUsuario1 <> Nothing And IdUsuario2 <> Nothing And (calif1 = False And calif2 = False) Then
                EIdUsr = IdUsr.Calificado
            ElseIf (IdUsuario1 = Nothing Or IdUsuario2 = Nothing) And compli Then
                EIdUsr = IdUsr.Calificado
            ElseIf IdUser = IdUsuario1 Or IdUser = IdUsuario2 Then
                EIdUsr = IdUsr.Calificado
            ElseIf IdUsuario1 = Nothing And review Then
                EIdUsr = IdUsr.Usr1
            ElseIf IdUsuario2 = Nothing And review Then
                EIdUsr = IdUsr.Usr2
            ElseIf IdUsuarioOC = Nothing And compli Then
                EIdUsr = IdUsr.UsrOC
            Else
                EIdUsr = IdUsr.Err
            End If
            Util.LogProcesoHit("verificarCalificado", "EIdUsr: " & EIdUsr)

            ' With both buttons disabled, Calificar can only run with Usr1, Usr2 or UsrOC.
            If EIdUsr = IdUsr.Calificado Or EIdUsr = IdUsr.Err Then
                btnHit.Enabled = False
                btnNoHit.Enabled = False
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Util.LogProcesoHit("verificarCalificado", "Error: " & ex.Message)
        End Try
    End Function

    Private Function CadenaDetalle() As Boolean
        Util.LogProcesoHit("CadenaDetalle", "Iniciando")
        Try
            Util.LogProcesoHit("CadenaDetalle", "Preparando cadena detalle")
            Label1.Text = "IdOT: " & IdOT
            rtxtDetalle.Text = ""
            ' The lazy pattern matches from each hyphen to the next closing brace, and the
            ' evaluator appends a carriage return. For example, "A-x}B-y}" becomes "A-x}" CR
            ' "B-y}" CR, one block per line.
            rtxtCadena.Text = Regex.Replace(CadenaOT, "-(.*?)}", AddressOf UpperEvaluator)

            ' Each tilde-separated piece is shown only if it has no pipe (a country line) or
            ' exactly nine pipe fields. Pieces with any other field count are skipped without
            ' notice.
            Dim dcts() As String = Regex.Split(Detalles, "~", RegexOptions.IgnoreCase)
            For Each dct As String In dcts
                Dim dvs() As String = dct.Split("|")
                If dvs.Length = 1 And dct.Trim.Length > 0 Then
                    rtxtDetalle.Text += "País Hit: " & Chr(13) & dct & Chr(13) & Chr(13)
                End If
                If dvs.Length = 9 Then
                    rtxtDetalle.Text += dvs(8) & vbCr
                    rtxtDetalle.Text += "Buscado: " & dvs(7) & vbCr
                    rtxtDetalle.Text += "Porcentaje Nombre: " & dvs(5) & "%" & vbCr
                    rtxtDetalle.Text += "Porcentaje Observaciones: " & dvs(6) & "%" & vbCr
                    rtxtDetalle.Text += "Coincidencia: " & dvs(1) & vbCr
                    rtxtDetalle.Text += dvs(2) & vbCr
                    rtxtDetalle.Text += dvs(3) & vbCr & vbCr
                End If
            Next
            Util.LogProcesoHit("CadenaDetalle", "Fin")

        Catch ex As Exception
            MessageBox.Show("Error cargando datos." & Chr(13) & ex.Message)
            Util.LogProcesoHit("CadenaDetalle", "Error: " & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Used as the MatchEvaluator above, so it receives each match separately.
    ''' </summary>
    Public Function UpperEvaluator(ByVal match As Match) As String
        Return (match.Value & Chr(13))
    End Function

    Private Sub rtxtCadena_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles rtxtCadena.KeyPress
        ' Overwrites each typed character so keystrokes do not insert text into the order-string
        ' box.
        e.KeyChar = ""
    End Sub

    Private Sub rtxtDetalle_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles rtxtDetalle.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub btnHit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHit.Click
        Calificar(True)
    End Sub

    ''' <summary>
    ''' Returns True only when the service answers "OK". Any other answer shows the reply and
    ''' reverses the grade. The reply is stored in both cases, but an exception skips the storing
    ''' and aborts the client instead of closing it.
    ''' </summary>
    Private Function EnviaServicio(ByVal resultado As String) As Boolean
        Dim resp As New ServiceMT.ZenlerioResponseDTO
        ' The string names an endpoint configuration, which supplies the address logged below.
        Dim servicio As New ServiceMT.ServiceMTmessageIntegratorClient("BasicHttpBinding_IServiceMTmessageIntegrator")

        Util.LogProcesoHit("EnviaServicio", "Iniciando")
        EnviaServicio = False
        Try
            Util.LogProcesoHit("EnviaServicio", "Enviando mensaje a ServiceMTmessageIntegratorClient")
            resp.MtMessageId = IdOT
            Util.LogProcesoHit("EnviaServicio", "Enviando IdOT: " & IdOT)
            resp.Comments = ""
            Util.LogProcesoHit("EnviaServicio", "Comments: ")
            resp.Response = resultado
            Util.LogProcesoHit("EnviaServicio", "Response: " & resultado)
            Util.LogProcesoHit("EnviaServicio", "URL: " & servicio.Endpoint.Address.ToString)
            Dim rst As String = servicio.SetZenlerioResponse(resp)
            Util.LogProcesoHit("EnviaServicio", "Hubo Respuesta")
            Util.LogProcesoHit("EnviaServicio", "Respuesta: " & rst)
            servicio.Close()

            If rst = "OK" Then
                EnviaServicio = True
            Else
                MessageBox.Show("Ocurrió un error intente nuevamente más tarde." & Chr(13) & rst, "EnviaServicio Else")
                Util.LogProcesoHit("EnviaServicio", "Reversando")
                ReversoCalificar()
            End If
            ' Runs after any reversal, so the stored reply sits beside an already reverted grade.
            GuardarRespuestaIntegrador(rst)
            Util.LogProcesoHit("EnviaServicio", "Fin")
        Catch ex As Exception
            servicio.Abort()
            MessageBox.Show(ex.Message, "EnviaServicio Error")
            ReversoCalificar()
            Util.LogProcesoHit("CadenaDetalle", "Error: " & ex.Message)
        End Try
    End Function

    Private Function GuardarRespuestaIntegrador(ByVal respuesta As String) As Boolean
        Dim Resultado As Boolean = False
        Util.LogProcesoHit("GuardarRespuestaIntegrador", "Inicio")
        Try
            Dim sentencia As String
            Dim clase As New clsComplejo
            ' Single quotes in the reply are doubled so the text stays inside the SQL string
            ' literal.
            sentencia = "spU_procesoHITCalificarIntegrador " & Id & ",'" & Replace(respuesta, "'", "''") & "'"
            clase.fnInserta(sentencia)
            Resultado = True
            Util.LogProcesoHit("GuardarRespuestaIntegrador", "Fin")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Util.LogProcesoHit("GuardarRespuestaIntegrador", "Error: " & ex.Message)
        End Try
        Return Resultado
    End Function

    Private Function ReversoCalificar() As Boolean
        Dim Resultado As Boolean = False
        Util.LogProcesoHit("ReversoCalificar", "Inicio")
        Try
            Dim sentencia As String
            Dim clase As New clsComplejo
            Util.LogProcesoHit("ReversoCalificar", "Reversando Id: " & Id & "EIdUsr: " & EIdUsr)
            ' Passes the slot so the procedure knows which reviewer's grade to undo.
            sentencia = "spU_procesoHITCalificarReverso " & Id & "," & EIdUsr
            clase.fnInserta(sentencia)
            Resultado = True
            Util.LogProcesoHit("ReversoCalificar", "Fin")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Util.LogProcesoHit("ReversoCalificar", "Error: " & ex.Message)
        End Try
        Return Resultado
    End Function

    ''' <summary>
    ''' Int(True) is -1 and Int(False) is 0. For example, Id 15 graded as a hit by user 9 in slot
    ''' Usr2 builds "spI_procesoHITCalificar 15,-1,9,1".
    ''' </summary>
    Private Function Calificar(ByVal calificacion As Boolean) As Boolean
        Dim sentencia As String
        Dim resp As String
        Dim clase As clsComplejo
        Dim Data As New DataSet()
        Calificar = False
        Me.Cursor = Cursors.WaitCursor

        Util.LogProcesoHit("Calificar", "Inicio")
        Try
            clase = New clsComplejo
            Util.LogProcesoHit("Calificando", "ID: " & Int(calificacion) & " IdUser: " & IdUser & " EIdUsr:" & EIdUsr)
            sentencia = "spI_procesoHITCalificar " & Id & "," & Int(calificacion) & "," & IdUser & "," & EIdUsr
            ' In slot 1, only the insert runs. The success message appears only when the procedure
            ' returns blank text, yet the form closes either way.
            If EIdUsr = IdUsr.Usr1 Then
                resp = clase.fnInserta(sentencia)
                If resp.Trim.Length = 0 Then
                    MessageBox.Show("Calificación registrada con éxito")
                End If
            End If
            ' The second and compliance slots read the first cell of the first returned table,
            ' treating DBNull as empty. Non-empty text is forwarded to the service. If forwarding
            ' fails, Exit Function leaves the form open with the result False, and Finally still
            ' restores the cursor.
            If EIdUsr = IdUsr.Usr2 Or EIdUsr = IdUsr.UsrOC Then
                Data = clase.fdtDataSetTablaESP(sentencia)
                resp = IIf(IsDBNull(Data.Tables(0).Rows(0).Item(0)), "", Data.Tables(0).Rows(0).Item(0))
                If resp.Trim.Length > 0 Then
                    If Not EnviaServicio(resp) Then Exit Function
                End If
                MessageBox.Show("Calificación registrada con éxito")
                Util.LogProcesoHit("Calificar", "Calificación registrada con éxito")
            End If
            ' Reached for every slot that did not exit early above.
            Me.Close()
            Calificar = True
            Util.LogProcesoHit("Calificar", "Fin")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Util.LogProcesoHit("Calificar", "Error: " & ex.Message)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Function

    Private Sub btnNoHit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNoHit.Click
        Calificar(False)
    End Sub

    ''' <summary>
    ''' Returns the default False, and nothing reads the result.
    ''' </summary>
    Private Function Salir() As Boolean
        Me.Close()
    End Function

End Class
