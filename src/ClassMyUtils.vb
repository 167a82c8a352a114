''' <summary>
''' Holds helpers for DBNull replacement, date-to-text formatting and product name mapping, plus
''' methods that write audit, log and access-control rows. Each database method builds a SQL string,
''' doubling single quotes in some text values, and passes it to clsComplejo.sbInserta. Exceptions
''' are shown in a message box and not rethrown, so callers carry on. The two RT_Auditoria overloads
''' write differently: one calls spGrabaAuditoria with a date from clsComplejo.ObtenFecha, the other
''' inserts into AUDITORIA with a dd/mm/yyyy date parsed by CONVERT style 103. No state is kept
''' between calls.
''' </summary>
Public Class ClassMyUtils

    ''' <summary>
    ''' Only DBNull.Value is replaced, so ISNull(DBNull.Value, 0) gives 0, while Nothing passes
    ''' through unchanged because IsDBNull is False for it.
    ''' </summary>
    Public Function ISNull(ByVal Comodin As Object, ByVal VarValReplace As Object) As Object
        If IsDBNull(Comodin) Then
            ISNull = VarValReplace
        Else
            ISNull = Comodin
        End If
    End Function
    ''' <summary>
    ''' Reads the Notas column of the first row of the first table the query returns, so the query
    ''' must yield at least one row with that column.
    ''' </summary>
    Public Function FnObtenValAnterior(ByVal SQLcad As String) As String
        Dim dsX As New clsComplejo
        Dim DR As DataRow
        dsX.fdtDataSet(SQLcad)
        DR = dsX.ds.Tables(0).Rows(0)
        FnObtenValAnterior = DR("Notas")
        FnObtenValAnterior = FnObtenValAnterior
    End Function

    Public Sub RT_Auditoria(ByVal idUsuario As Long, ByVal IdSuceso As Long, ByVal IdTipoSuceso As Long, ByVal AuditoriaTexto As String)

        Dim strSql As String
        Dim objd As New clsComplejo
        Dim cls As New ClassMyUtils

        Try

            ' Argument order is suceso, usuario, tipo, then text, product/user, machine and date;
            ' for example IdSuceso 5, idUsuario 12, IdTipoSuceso 3 and text O'Neil give
            ' "spGrabaAuditoria 5,12,3,'O''Neil',...".
            strSql = "spGrabaAuditoria " & CStr(IdSuceso) & "," & CStr(idUsuario) & "," & CStr(IdTipoSuceso) & ",'" & Replace(AuditoriaTexto, "'", "''") & "','" & Replace(My.Application.Info.ProductName & "/" & My.User.Name, "'", "''") & "','" & Replace(My.Computer.Name, "'", "''") & "','" & objd.ObtenFecha(Date.Now.Date, "YYYYMMDD") & "'"
            objd.sbInserta(strSql)

        Catch ex As Exception
            ' The SQL text is included in the message so the failing statement can be seen.
            MessageBox.Show("Error en RT_Auditoria: " & ex.Message & " sql:  " & strSql, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Public Sub LogProcesoHit(ByVal Funcion As String, ByVal Texto As String)
        Dim strSql As String
        Dim objd As New clsComplejo
        Dim cls As New ClassMyUtils

        Try

            ' FECHA comes from the server clock through getdate(), not from the client.
            strSql = "INSERT INTO PROCESOHITLOG(STRFUNCION,STRLOG,FECHA) VALUES ('" & Replace(Funcion, "'", "''") & "','" & Replace(Texto, "'", "''") & "',getdate())"
            objd.sbInserta(strSql)

        Catch ex As Exception
            MessageBox.Show("LogProcesoHit " & ex.Message & " sql:  " & strSql, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Public Sub RT_Auditoria(ByVal varUser As Long, ByVal varSuceso As Long, ByVal varPC As String, ByVal varProgram As String, ByVal varCTxtAud As String)
        Dim varSql As String
        Dim objd As New clsComplejo
        Dim cls As New ClassMyUtils
        Try
            varSql = ""
            varSql = "INSERT INTO AUDITORIA " & vbCr
            varSql = varSql & "(IdUsuario,IdSuceso,FechAudi,CTxtAud," & _
                              "PCname,AudPrgId,AudUsrId,AudMaquina,AudFecHra) " & vbCr
            ' FechAudi gets only the client date: day 7 of month 3 becomes '07/03/yyyy', which
            ' style 103 reads as day then month.
            varSql = varSql & "VALUES (" & CStr(varUser) & "," & _
                CStr(varSuceso) & ",convert(datetime,'" & _
                cls.ObtenFecha(Now.Date, "dd/mm/yyyy") & "',103),'" & _
                Replace(varCTxtAud, "'", "''") & "','" & _
                varPC & "','"
            ' AudFecHra takes the full server date and time, unlike FechAudi.
            varSql = varSql & varProgram & "','" & My.User.Name & "','" & My.Computer.Name & "',getdate()"
            varSql = varSql & ")"
            objd.sbInserta(varSql)
        Catch ex As Exception
            MessageBox.Show("Error en RT_Auditoria: " & ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Function ObtenFecha(ByVal FOriginal As Date, ByVal strFormato As String) As String

        ' Matching ignores case; any other format falls to Case Else and returns Nothing. With
        ' DDMMYYYY, day 7 of month 3 gives "0703" followed by the year.
        Select Case UCase(strFormato)
            Case "DD/MM/YYYY"
                ObtenFecha = Format(DateAndTime.Day(FOriginal), "00") & "/" & Format(Month(FOriginal), "00") & "/" & Year(FOriginal)
            Case "YYYY/MM/DD"
                ObtenFecha = Year(FOriginal) & "/" & Format(Month(FOriginal), "00") & "/" & Format(DateAndTime.Day(FOriginal), "00")
            Case "MM/DD/YYYY"
                ObtenFecha = Format(Month(FOriginal), "00") & "/" & Format(DateAndTime.Day(FOriginal), "00") & "/" & Year(FOriginal)
            Case "DDMMYYYY"
                ObtenFecha = Format(DateAndTime.Day(FOriginal), "00") & Format(Month(FOriginal), "00") & Year(FOriginal)
            Case Else

        End Select
    End Function

    Public Function ObtenALIASProducto(ByVal strNomProd As String) As String

        ' Matching is exact and case-sensitive; unknown names return Nothing.
        Select Case strNomProd
            Case "BANCATRADICIONAL"
                ObtenALIASProducto = "OPERACIONES COMERCIALES"
            Case "CREDITO"
                ObtenALIASProducto = "CREDITO"
            Case Else

        End Select

    End Function

    Public Function ObtenNombreProducto(ByVal strAliasProd As String) As String

        ' Comparison ignores case; with no Case Else, unmatched aliases return Nothing.
        Select Case UCase(strAliasProd)
            Case UCase("Credito")
                ObtenNombreProducto = "Credito"
            Case UCase("BANCATRADICIONAL")
                ObtenNombreProducto = "BANCA TRADICIONAL"
            Case UCase("BANCAINTERNACIONAL")
                ObtenNombreProducto = "BANCA INTERNACIONAL"
            Case UCase("TESORERIA")
                ObtenNombreProducto = "TESORERIA"
        End Select

    End Function

    Public Sub DesactivarControlAcceso(ByVal idUsuario As Integer)
        Dim varSql As String
        Dim ObjD As New clsComplejo
        Dim cls As New ClassMyUtils
        Try
            ' The user id is sent as a quoted string, followed by the fixed arguments 1 and 3.
            varSql = "spCRU_AccesoControl '" & idUsuario & "',1,3"
            ObjD.sbInserta(varSql)
        Catch ex As Exception
            MessageBox.Show("Error en ActualizaAccesoControlDesactivar: " & ex.Message & " sql:  " & varSql, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

End Class
