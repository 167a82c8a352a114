Imports System.Data.SqlClient
Imports CLIENTE.clsVaribles
''' <summary>
''' Runs SQL text supplied by callers against SQL Server and either binds the results to Windows
''' Forms list, combo and grid controls or hands them back as a reader, table, data set, row count,
''' flag or single value. Most query methods follow the same order: open cn through sbConectaBD or
''' ConectaBD if it is closed, point the shared cm at cn with the caller's SQL, fill or execute,
''' then close cn with sbCierraCn. Most methods catch errors and show them in a message box instead
''' of throwing, so a failed query usually comes back as Nothing, 0 or False. Because cm, dt and ds
''' are reused across calls on one instance, a later call can overwrite or add to an earlier result,
''' which is why some helpers work on a fresh clsComplejo or on local objects. The class also
''' clears, enables and disables form controls, validates text and combo input, and formats dates.
''' </summary>
Public Class clsComplejo

    ''' <summary>
    ''' Holds the index found by the last sbBuscaEnCombo or sbBuscaEnLista call, -1 when there was
    ''' no exact match, so a caller can test it afterwards.
    ''' </summary>
    Public Indice As Integer
    Public cnString As String
    Public lsSQL As String
    ''' <summary>
    ''' One connection per instance, shared by every query method; it is opened only when closed and
    ''' closed again at the end of each call.
    ''' </summary>
    Public cn As New SqlConnection
    ''' <summary>
    ''' Reused by most methods, which overwrite Connection and CommandText each time; a
    ''' CommandTimeout of 0 set by one method stays on cm for later calls until sbModifica2 replaces
    ''' the object.
    ''' </summary>
    Public cm As New SqlCommand
    ''' <summary>
    ''' Keeps the last reader opened by fdDataReader or sbLlenaMSFGrid so that sbCierraDataReader
    ''' can close it later.
    ''' </summary>
    Public dr As SqlDataReader
    ''' <summary>
    ''' Filled by fdtDataSet, fdtDataSetTabla and BuscaDatos; callers read ds.Tables(0) or the Tabla
    ''' table right after those calls.
    ''' </summary>
    Public ds As New DataSet
    Public ad As New SqlDataAdapter
    ''' <summary>
    ''' Some fill methods replace dt with a new table and others Clear and refill the same object,
    ''' and the second kind changes every control still bound to it.
    ''' </summary>
    Public dt As New DataTable
    ''' <summary>
    ''' Shared fields hold one value for the whole program, whatever instance sets them.
    ''' </summary>
    Public Shared TipoReporte As Integer
    Public Shared _NoCuenta As String
    Public Shared _FechaIni As String
    Public Shared _FechaFin As String

    ''' <summary>
    ''' The query must return columns named nombre and clave: nombre is shown in the list and clave
    ''' becomes SelectedValue.
    ''' </summary>
    Public Sub sbLlenaCombo3(ByVal SQL As String, ByRef miCombo As ComboBox)
        sbConectaBD()
        Try
            miCombo.DataBindings.Clear()
            ' DataSource is released before Items.Clear because a ComboBox refuses changes to its
            ' item collection while it is data bound.
            miCombo.DataSource = Nothing
            miCombo.Items.Clear()

            cm.Connection = cn
            cm.CommandText = SQL
            ad.SelectCommand = cm

            ' A new table per call keeps this combo from sharing rows with controls bound earlier
            ' to dt.
            dt = New DataTable
            ad.Fill(dt)
            miCombo.DataSource = dt
            miCombo.DisplayMember = "nombre"
            miCombo.ValueMember = "clave"
        Catch ex As Exception
            MessageBox.Show("Error en ClsComplejo; sbLlenaCombo3: " & ex.Message, "ZENLERIO", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Runs after success and after failure; closing a connection that is already closed does
        ' nothing.
        sbCierraCn()
    End Sub


    ''' <summary>
    ''' Return leaves before sbCierraCn, so on success cn stays open under the returned reader; the
    ''' caller must read it, then call sbCierraDataReader and sbCierraCn before running another
    ''' command on this instance. On failure it shows the error, closes cn and returns Nothing.
    ''' </summary>
    Public Function fdDataReader(ByVal SQL As String) As SqlDataReader
        sbConectaBD()
        Try
            cm.Connection = cn
            cm.CommandText = SQL
            ' Zero means no time limit, and the setting stays on the shared cm for later calls.
            cm.CommandTimeout = 0
            dr = cm.ExecuteReader
            Return dr
        Catch ex As Exception
            MessageBox.Show("Error en ClsComplejo; fdDataReader: " & ex.Message.ToString, "ZENLERIO", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        sbCierraCn()
    End Function

    ''' <summary>
    ''' Counts rows by filling the whole result into dt, so a query returning 12 rows yields 12; on
    ''' error the function falls out without Return and yields 0.
    ''' </summary>
    Public Function fiCuantosRegistros(ByVal SQL As String) As Integer
        sbConectaBD()
        Try
            cm.Connection = cn
            cm.CommandText = SQL
            ad.SelectCommand = cm
            ' Clear removes rows but keeps columns, so columns from an earlier fill on this
            ' instance stay in dt's schema next to the new ones.
            dt.Clear()
            ad.Fill(dt)
            sbCierraCn()
            Return dt.Rows.Count
        Catch ex As Exception
            MessageBox.Show("Error en ClsComplejo; fiCuantosRegistros: ", "ZENLERIO", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        sbCierraCn()
    End Function

    ''' <summary>
    ''' Returns the shared dt itself. With no Clear before Fill, rows are added to whatever dt
    ''' already holds: 5 existing rows plus a 3-row result give 8. On error it returns Nothing.
    ''' </summary>
    Public Function fdtDataTable(ByVal SQL As String) As DataTable
        sbConectaBD()
        Try
            cm.Connection = cn
            cm.CommandText = SQL
            cm.CommandTimeout = 0
            ad.SelectCommand = cm
            ad.Fill(dt)
            sbCierraCn()
            Return dt
        Catch ex As Exception
            MessageBox.Show("Error en ClsComplejo; fdtDataTable: ", "ZENLERIO", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        sbCierraCn()
    End Function

    ''' <summary>
    ''' Fill without a table name writes into a table called Table, which is ds.Tables(0) on a fresh
    ''' instance. ds.Clear empties the rows of every table but keeps the tables, so repeated calls
    ''' refill that same table. The shared ds is returned, so an earlier result held by a caller
    ''' changes on the next call.
    ''' </summary>
    Public Function fdtDataSet(ByVal SQL As String) As DataSet
        sbConectaBD()
        Try
            ds.Clear()
            cm.Connection = cn
            cm.CommandText = SQL
            cm.CommandTimeout = 0
            ad.SelectCommand = cm
            ad.Fill(ds)
            sbCierraCn()
            Return ds
        Catch ex As Exception
            MessageBox.Show("Error en ClsComplejo; fdtDataSet: ", "ZENLERIO", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        sbCierraCn()
    End Function

    ''' <summary>
    ''' Unlike fdtDataSet, removes every table first and fills into a table named Tabla, the name
    ''' OcultarColumna looks up. On failure the message uses the Information icon and the function
    ''' returns Nothing.
    ''' </summary>
    Public Function fdtDataSetTabla(ByVal SQL As String) As DataSet

        sbConectaBD()
        Try
            cm.Connection = cn
            cm.CommandText = SQL
            cm.CommandTimeout = 0
            ad.SelectCommand = cm
            ds.Clear()
            ds.Tables.Clear()
            ad.Fill(ds, "Tabla")
            sbCierraCn()
            Return ds
        Catch ex As Exception
            MessageBox.Show("Problemas al recuperar los datos, en fdtDataSetTabla:  " & ex.Message, _
                            "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Function

    ''' <summary>
    ''' Runs any statement that returns no rows; the affected-row count is discarded and errors are
    ''' only shown. The second close through sbCierraCn is harmless.
    ''' </summary>
    Public Sub sbGuardaModifica(ByVal SQL As String)
        sbConectaBD()
        Try
            cm.Connection = cn
            cm.CommandText = SQL
            cm.ExecuteNonQuery()
            cm.Connection.Close()
        Catch ex As Exception
            MessageBox.Show("error en ClsComplejo; sbGuardaModifica: " & ex.Message, "ZENLERIO", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        sbCierraCn()

    End Sub

    ''' <summary>
    ''' Opens only when State is Closed, so a nested call while cn is open reuses it. The connection
    ''' string comes from strConnection. Errors are shown and not thrown, so the calling method
    ''' carries on and reports any resulting failure in its own handler.
    ''' </summary>
    Public Sub sbConectaBD()
        Try
            If cn.State = ConnectionState.Closed Then
                Dim leer As New LeeEditorRegistro
                Dim s As String = clsVaribles.Conexion.ConnectionString
                cn.ConnectionString = strConnection
                cn.Open()
            End If
        Catch ex As Exception
            MessageBox.Show("error en ClsComplejo; sbConectaBD: " & ex.Message, "ZENLERIO", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same open-only-when-closed rule as sbConectaBD, but the connection string is read from
    ''' clsVaribles.Conexion; sbLlenaLista, BuscaDatos and fnInserta use this one.
    ''' </summary>
    Public Sub ConectaBD()
        Try
            If cn.State = ConnectionState.Closed Then
                Dim leer As New LeeEditorRegistro
                Dim s As String = clsVaribles.Conexion.ConnectionString
                cn.ConnectionString = s
                cn.Open()
            End If
        Catch ex As Exception
            MessageBox.Show("error en ClsComplejo; ConectaBD: " & ex.Message, "ZENLERIO", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Safe to call repeatedly: Close on a closed SqlConnection does nothing.
    ''' </summary>
    Public Sub sbCierraCn()
        cn.Close()
    End Sub

    ''' <summary>
    ''' Throws NullReferenceException if no reader has been stored in dr yet on this instance.
    ''' </summary>
    Public Sub sbCierraDataReader()
        dr.Close()
    End Sub

    ''' <summary>
    ''' Binds the shared dt, so any other control bound to this instance's dt is emptied and then
    ''' shows this query's rows too.
    ''' </summary>
    Public Sub sbLlenaLista(ByVal SQL As String, ByVal miLista As ListBox)
        Try
            miLista.DataSource = Nothing
            miLista.Items.Clear()
            dt.Clear()

            ' Opened after the control is reset, inside the Try, so a connection failure is
            ' reported by this method's handler.
            ConectaBD()

            cm.Connection = cn
            cm.CommandText = SQL
            ad.SelectCommand = cm
            ad.Fill(dt)
            miLista.DataSource = dt
            miLista.DisplayMember = "nombre"
            miLista.ValueMember = "clave"
        Catch ex As Exception
            MessageBox.Show("error en ClsComplejo; sbLlenaLista: " & ex.Message, "ZENLERIO", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        sbCierraCn()
    End Sub
    'metodo para un fgrid
    Public Sub sbLlenaMSFGrid(ByVal SQL As String, ByVal miFGrid As AxMSFlexGridLib.AxMSFlexGrid)

        ' Writes a reader into the grid cell by cell: row 0 gets the column names and each record
        ' adds one row below. A query with 3 columns and 2 records leaves Rows = 3 and Cols = 3.
        ' Empty SQL does nothing except the Finally cleanup.
        Try
            If SQL <> "" Then
                Dim ncol, NumCol, NumReg As Integer
                Dim Valor As String
                sbConectaBD()
                cm.Connection = cn
                cm.CommandText = SQL
                dr = cm.ExecuteReader
                ''Nombre de las columnas
                With miFGrid
                    ' Errors while writing the header row are swallowed here and the record loop
                    ' still runs.
                    Try
                        ' Hidden while cells are written and shown again only at the end, so an
                        ' error in the loop leaves the grid hidden.
                        .Visible = False
                        ' Cutting back to one row drops the previous contents and keeps only the
                        ' header row.
                        .Rows = 1
                        NumCol = dr.FieldCount
                        .Cols = NumCol
                        .FixedCols = 0
                        .Row = 0
                        For ncol = 0 To .Cols - 1
                            .Col = ncol
                            .Text = dr.GetName(ncol)
                        Next
                    Catch
                    End Try
                End With
                Valor = ""
                While dr.Read
                    ' Each record adds a row, and Row = Rows - 1 points the writes at that new
                    ' last row.
                    miFGrid.Rows = miFGrid.Rows + 1
                    For ncol = 0 To NumCol - 1
                        miFGrid.Col = ncol
                        miFGrid.Row = miFGrid.Rows - 1
                        ' Null columns become empty text; IIf evaluates both branches, and
                        ' GetValue on a null column returns DBNull.Value without throwing.
                        miFGrid.Text = IIf(dr.IsDBNull(ncol), "", dr.GetValue(ncol))
                    Next
                End While
                miFGrid.Visible = True
            End If
        Catch ex As Exception
            MessageBox.Show("Error en ClsComplejo; sbLlenaMSFGrid: " & ex.Message, "ZENLERIO", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs on every path, including empty SQL, where dr may still hold a reader from an
            ' earlier call.
            If dr IsNot Nothing Then dr.Close()
            sbCierraCn()
        End Try

    End Sub

    ''' <summary>
    ''' Binds the shared dt, so other controls bound to this instance's dt see the same rows.
    ''' </summary>
    Public Sub sbLlenaDataGrid(ByVal SQL As String, ByVal miDataGrid As DataGrid)
        sbConectaBD()
        Try

            cm.Connection = cn
            cm.CommandText = SQL
            ad.SelectCommand = cm

            ' Unbound first: Mono's DataGrid keeps the old rows when the refilled table is bound again.
            miDataGrid.DataSource = Nothing
            ' Fill adds to existing rows, so without this Clear each refresh would stack the new
            ' result under the old one.
            dt.Clear()

            ad.Fill(dt)
            miDataGrid.DataSource = dt
        Catch ex As Exception
            MessageBox.Show("Error en ClsComplejo; sbLlenaDataGrid: " & ex.Message, "ZENLERIO", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        sbCierraCn()
    End Sub

    ''' <summary>
    ''' Works only after fdtDataSetTabla on the same instance, since it looks up the Tabla table in
    ''' ds and marks the named column Hidden in its ColumnMapping. A missing table or column is
    ''' ignored without any message, and the function returns Nothing.
    ''' </summary>
    Public Function OcultarColumna(ByVal NombreColumna As String)
        Try
            ds.Tables.Item("Tabla").Columns.Item(NombreColumna).ColumnMapping = MappingType.Hidden
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Binds the shared dt without unbinding the grid first; the connection is closed in Finally on
    ''' success and on failure.
    ''' </summary>
    Public Sub sbLlenaDevExpress(ByVal SQL As String, ByVal miDevExpress As DevExpress.XtraGrid.GridControl)
        Try
            sbConectaBD()
            cm.Connection = cn
            cm.CommandText = SQL
            ad.SelectCommand = cm

            dt.Clear()
            ad.Fill(dt)
            miDevExpress.DataSource = dt
        Catch ex As Exception
            MessageBox.Show("Error en ClsComplejo; sbLlenaDevExpress: " & ex.Message, "ZENLERIO", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            sbCierraCn()
        End Try
    End Sub

    ''' <summary>
    ''' Adds one table style mapped to the grid's DataMember and sets column widths by position: an
    ''' array {80, 120} makes column 0 80 wide and column 1 120 wide.
    ''' </summary>
    Public Sub sbConfiguraGrid(ByVal miDGrid As DataGrid, ByVal aiAncho() As Integer)
        Try
            Dim GridStyle As New DataGridTableStyle
            Dim i As Integer
            With miDGrid
                GridStyle.MappingName = miDGrid.DataMember
                .TableStyles.Clear()
                .TableStyles.Add(GridStyle)
            End With
            ' Counting 1 to UBound + 1 and indexing with i - 1 visits positions 0 to UBound; an
            ' array longer than the style's columns raises an error that is shown, and widths set
            ' before it stay.
            For i = 1 To UBound(aiAncho) + 1
                With miDGrid
                    .TableStyles(0).GridColumnStyles(i - 1).Width = aiAncho(i - 1)
                End With
            Next i
        Catch ex As Exception
            MessageBox.Show("Error en ClsComplejo; sbConfiguraGrid: " & ex.Message, "ZENLERIO", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same binding as sbLlenaCombo3 with a fresh table, plus an unlimited timeout and closing in
    ''' Finally.
    ''' </summary>
    Public Sub sbLlenaCombo(ByVal SQL As String, ByRef miCombo As ComboBox)
        sbConectaBD()
        Try
            miCombo.DataBindings.Clear()
            miCombo.DataSource = Nothing
            miCombo.Items.Clear()
            dt = New DataTable

            cm.Connection = cn
            cm.CommandText = SQL
            cm.CommandTimeout = 0
            ad.SelectCommand = cm

            dt.Clear()
            ad.Fill(dt)
            miCombo.DataSource = dt
            miCombo.DisplayMember = "nombre"
            miCombo.ValueMember = "clave"
        Catch ex As Exception
            MessageBox.Show("Error en ClsComplejo; sbLlenaCombo: " & ex.Message, "ZENLERIO", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            sbCierraCn()
        End Try
    End Sub

    ''' <summary>
    ''' Binds the shared dt with nombre shown and clave as the value; clearing dt also empties other
    ''' controls bound to it.
    ''' </summary>
    Public Sub sbLlenaCheckListBox(ByVal SQL As String, ByRef miCheckedListBox As CheckedListBox)
        sbConectaBD()
        Try
            miCheckedListBox.DataBindings.Clear()
            miCheckedListBox.DataSource = Nothing
            miCheckedListBox.Items.Clear()
            dt.Clear()

            cm.Connection = cn
            cm.CommandText = SQL
            ad.SelectCommand = cm

            dt.Clear()

            ad.Fill(dt)
            miCheckedListBox.DataSource = dt
            miCheckedListBox.DisplayMember = "nombre"
            miCheckedListBox.ValueMember = "clave"
        Catch ex As Exception
            MessageBox.Show("Error en ClsComplejo; sbLlenaCheckListBox: " & ex.Message, "ZENLERIO", _
                                       MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            sbCierraCn()
        End Try
    End Sub

    ''' <summary>
    ''' Expects the columns to be named Nombre and Clave.
    ''' </summary>
    Public Sub sbLlenaCombo1(ByVal SQL As String, ByRef miCombo As ComboBox)
        sbConectaBD()
        Try
            miCombo.DataBindings.Clear()
            miCombo.DataSource = Nothing
            miCombo.Items.Clear()

            cm.Connection = cn
            cm.CommandText = SQL
            ad.SelectCommand = cm

            dt = New DataTable
            ad.Fill(dt)
            miCombo.DataSource = dt
            miCombo.DisplayMember = "Nombre"
            miCombo.ValueMember = "Clave"
        Catch ex As Exception
            MessageBox.Show("Error en ClsComplejo; sbLlenaCombo1: " & ex.Message, "ZENLERIO", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        sbCierraCn()
    End Sub

    ''' <summary>
    ''' FindStringExact ignores case; with no match it returns -1, and setting SelectedIndex to -1
    ''' clears the selection.
    ''' </summary>
    Public Sub sbBuscaEnCombo(ByVal Valor As String, ByVal miCombo As ComboBox)
        Indice = miCombo.FindStringExact(Valor)
        miCombo.SelectedIndex = Indice
    End Sub

    ''' <summary>
    ''' Same lookup as sbBuscaEnCombo, applied to a ListBox; the result also lands in Indice.
    ''' </summary>
    Public Sub sbBuscaEnLista(ByVal Valor As String, ByVal miLista As ListBox)
        Indice = miLista.FindStringExact(Valor)
        miLista.SelectedIndex = Indice
    End Sub

    ''' <summary>
    ''' Touches only controls placed directly on the form; controls inside panels or group boxes are
    ''' not reached. Members are late bound through Object, and the empty Finally lets any exception
    ''' reach the caller.
    ''' </summary>
    Public Sub sbLimpiaControles(ByVal Forma As Form)
        Dim NombreControl As Object
        Try
            For Each NombreControl In Forma.Controls
                If TypeOf (NombreControl) Is TextBox Then
                    NombreControl.text = ""
                End If
                If TypeOf NombreControl Is ComboBox Then
                    NombreControl.Selectedindex = -1
                    NombreControl.text = ""
                End If
                If TypeOf NombreControl Is CheckBox Then
                    NombreControl.Checked = False
                End If
            Next
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Disables only direct children of the form of the three listed types.
    ''' </summary>
    Public Sub sbDesHabilitaControles(ByVal Forma As Form)
        Dim NombreControl As Object
        Try
            For Each NombreControl In Forma.Controls
                If TypeOf NombreControl Is TextBox Then
                    NombreControl.Enabled = False
                End If
                If TypeOf NombreControl Is CheckBox Then
                    NombreControl.Enabled = False
                End If
                If TypeOf NombreControl Is ComboBox Then
                    NombreControl.Enabled = False
                End If
            Next
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Re-enables only direct children of the form of the three listed types, mirroring
    ''' sbDesHabilitaControles.
    ''' </summary>
    Public Sub sbHabilitaControles(ByVal Forma As Form)
        Dim NombreControl As Object
        Try
            For Each NombreControl In Forma.Controls
                If TypeOf NombreControl Is TextBox Then
                    NombreControl.Enabled = True
                End If
                If TypeOf NombreControl Is CheckBox Then
                    NombreControl.Enabled = True
                End If
                If TypeOf NombreControl Is ComboBox Then
                    NombreControl.Enabled = True
                End If
            Next
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Accepts only non-empty text made entirely of digits, in two stages. "12.5" passes IsNumeric
    ''' but fails at the dot, and "-3" fails at the minus sign. Each failure shows a message and
    ''' puts focus back on the box.
    ''' </summary>
    Public Function fbSoloNumeroEntero(ByVal Caja As TextBox, ByVal Tipo As Object) As Boolean

        Dim lenght, i As Integer
        Dim cadena As Char()
        Dim caracter As Char
        If Len(Caja.Text) = 0 Then
            MessageBox.Show("Es obligatorio el campo", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Caja.Focus()
            Return False
        End If
        If Not IsNumeric(Caja.Text) Then
            MessageBox.Show("Debes escribir un numero", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Caja.Focus()
            Return False
        End If
        ' Index of the last character, so the loop covers the whole text.
        lenght = Caja.Text.Length - 1
        cadena = Caja.Text.ToCharArray()
        For i = 0 To lenght
            caracter = cadena(i)
            If Not System.Char.IsDigit(caracter) Then
                MessageBox.Show("Debes escribir un numero entero", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Caja.Focus()
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Returns True with the converted value in Var; on False, Var is left as it was. A Tipo other
    ''' than int, str or dbl returns True without touching Var.
    ''' </summary>
    Public Function fbValidaTexto(ByVal Texto As TextBox, ByRef Var As Object, ByVal Tipo As String) As Boolean

        If Len(Texto.Text) = 0 Then
            Return False
        Else
            Select Case Tipo
                Case "int"
                    If Not IsNumeric(Texto.Text) Then
                        Return False
                    Else
                        ' CInt rounds to the nearest even number ("2.5" gives 2, "3.5" gives 4);
                        ' text beyond the Integer range throws OverflowException to the caller,
                        ' since there is no Try here.
                        Var = CInt(Texto.Text)
                    End If

                Case "str"
                    ' Any non-empty text passes, so "   " returns True with Var set to "".
                    Var = Trim(Texto.Text)

                Case "dbl"
                    If Not IsNumeric(Texto.Text) Then
                        Return False
                    Else
                        Var = CDbl(Texto.Text)
                    End If
            End Select
            Return True
        End If

    End Function

    ''' <summary>
    ''' SelectedValue is the clave column when the combo was filled by the fill helpers in this
    ''' class.
    ''' </summary>
    Public Function fbValidaCombo(ByVal Combo As ComboBox, ByRef Var As Object) As Boolean
        If Combo.SelectedIndex = -1 Then
            Return False
        Else
            Var = Combo.SelectedValue
            Return True

        End If
    End Function

    ''' <summary>
    ''' Uses a new clsComplejo so this instance's shared ds and dt are left alone. Returns True when
    ''' the client has a row for that document with cumple = 1, and puts that row's fecha_prorroga
    ''' in FVer as text, or "" when it is null.
    ''' </summary>
    Public Function VerificaCheckList(ByVal IdCliente As Int64, ByVal IDDocto As Integer, ByRef FVer As String) As Boolean
        Dim objComplejo As New clsComplejo
        Dim SQL As String

        SQL = "SELECT Id_DoctoCheckList,cumple,fecha_prorroga FROM KYC_CheckList"
        SQL = SQL & " WHERE idcliente = " & IdCliente
        SQL = SQL & " AND Id_DoctoCheckList = " & IDDocto
        SQL = SQL & " AND cumple = 1 "

        objComplejo.fdtDataSet(SQL)
        ' If the query fails, the helper's ds has no table and Tables(0) throws to the caller.
        If objComplejo.ds.Tables(0).Rows.Count <> 0 Then
            If IsDBNull(objComplejo.ds.Tables(0).Rows(0).Item("fecha_prorroga")) Then
                FVer = ""
            Else
                FVer = CStr(objComplejo.ds.Tables(0).Rows(0).Item("fecha_prorroga"))
            End If
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Reads the client's tipopersona, then counts DoctosCheckList rows of that type. When no
    ''' client row is found, the function falls out without Return and yields 0.
    ''' </summary>
    Public Function SumaDoctos(ByVal IdCliente As Int64) As Int64
        Dim objComplejo As New clsComplejo
        Dim SQL As String
        SQL = "SELECT tipopersona  FROM cliente"
        SQL = SQL & " WHERE idcliente = " & IdCliente
        objComplejo.fdtDataSet(SQL)
        If objComplejo.ds.Tables(0).Rows.Count <> 0 Then
            With objComplejo.ds.Tables(0).Rows(0)
                SQL = "SELECT COUNT(*) as suma FROM DoctosCheckList "
                ' The value is placed in the SQL unquoted, so it must be numeric for the statement
                ' to be valid.
                SQL = SQL & " WHERE TipoPersona = " & .Item("Tipopersona")

                ' The second fill clears rows and refills the same Table, which still carries the
                ' tipopersona column; Rows(0) now holds the new suma.
                objComplejo.fdtDataSet(SQL)
                With objComplejo.ds.Tables(0).Rows(0)
                    Return CLng(.Item("suma"))
                End With
            End With
        End If
    End Function

    ''' <summary>
    ''' Replaces the shared cm with a new command, so later calls on this instance use an object
    ''' with the default timeout, and ad.SelectCommand keeps the old one until a method assigns it
    ''' again. Clearing dt also empties controls bound to it.
    ''' </summary>
    Public Sub sbModifica2(ByVal SQL As String)
        sbConectaBD()
        Try
            dt.Clear()
            cm.Connection = cn
            cm.Prepare()
            cm = New SqlCommand(SQL, cn)
            cm.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show("error en ClsComplejo; sbModifica2: " & ex.Message, "ZENLERIO", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        sbCierraCn()
    End Sub

    'Procedimiento que realiza una instrucion INSERT en la base de datos
    Public Sub sbInserta(ByVal SQL As String)
        ' Same flow as sbGuardaModifica, except that dt is cleared first and the connection is
        ' opened inside the Try.
        Try

            dt.Clear()
            sbConectaBD()
            cm.Connection = cn
            cm.CommandText = SQL
            cm.ExecuteNonQuery()
            cm.Connection.Close()
        Catch ex As Exception
            MessageBox.Show("error en ClsComplejo; sbInserta: " & ex.Message, "ZENLERIO", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        sbCierraCn()
    End Sub

    Public Sub GeneraCarta(ByVal Ruta As String, ByVal NombreArchivo As String)

    End Sub

    ''' <summary>
    ''' Uses a local table, so this combo does not share rows with the instance's dt; the column
    ''' shown comes from ValDisplay and the value column is clave.
    ''' </summary>
    Public Sub sbLlenaComboESP(ByVal SQL As String, ByRef miCombo As ComboBox, ByRef ValDisplay As String)
        Dim objDT As New DataTable

        sbConectaBD()
        Try
            miCombo.DataBindings.Clear()
            miCombo.DataSource = Nothing
            miCombo.Items.Clear()

            cm.Connection = cn
            cm.CommandText = SQL
            ad.SelectCommand = cm

            objDT.Clear()
            ad.Fill(objDT)
            miCombo.DataSource = objDT
            miCombo.DisplayMember = ValDisplay
            miCombo.ValueMember = "clave"
        Catch ex As Exception
            MessageBox.Show("Error en ClsComplejo; sbLlenaComboESP: " & ex.Message, "ZENLERIO", _
                                   MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        sbCierraCn()
    End Sub

    Public Sub SaveFieldsApo1(ByVal Nombre, _
                              ByVal relacion, _
                              ByVal ejercicio, _
                              ByVal noActa, _
                              ByVal fechaAct, _
                              ByVal noNotaria, _
                              ByVal Notario, _
                              ByVal plazaNot, _
                              ByVal rpc, _
                              ByVal fechaRPC, ByVal plazaRPC)
        Dim NOMBRE1 As String = "Nombre:  "
        Dim RELA1 As String = "Relación:  "
        Dim EJERC1 As String = "Ejercicio de Poderes:  "
        Dim NOACTA1 As String = "No. Acta:  "
        Dim FECHA1 As String = "Fecha de acta:  "
        Dim NOTAR1 As String = "No. Notaria:  "
        Dim NOTARIO1 As String = "Notario:  "
        Dim PLAZA1 As String = "Plaza de la notaria:  "
        Dim RPC1 As String = "RPC:  "
        Dim FECHARPC1 As String = "Fecha RPC:  "
        Dim PLAZARCP1 As String = "Plaza de inscripción:  "
        Dim APO As String = "APODERADOS"

    End Sub
    Public Sub SaveFieldsApo2(ByVal Nombre, _
                              ByVal relacion, _
                              ByVal ejercicio, _
                              ByVal noActa, _
                              ByVal fechaAct, _
                              ByVal noNotaria, _
                              ByVal Notario, _
                              ByVal plazaNot, _
                              ByVal rpc, _
                                  ByVal fechaRPC, ByVal plazaRPC)
        Dim NOMBRE2 As String = "Nombre:  "
        Dim RELA2 As String = "Relación:  "
        Dim EJERC2 As String = "Ejercicio de Poderes:  "
        Dim NOACTA2 As String = "No. Acta:  "
        Dim FECHA2 As String = "Fecha de acta:  "
        Dim NOTAR2 As String = "No. Notaria:  "
        Dim NOTARIO2 As String = "Notario:  "
        Dim PLAZA2 As String = "Plaza de la notaria:  "
        Dim RPC2 As String = "RPC:  "
        Dim FECHARPC2 As String = "Fecha RPC:  "
        Dim PLAZARCP2 As String = "Plaza de inscripción:  "
        Dim APO As String = "APODERADOS"

    End Sub
    Public Sub SaveFieldsApo3(ByVal Nombre, _
                              ByVal relacion, _
                              ByVal ejercicio, _
                              ByVal noActa, _
                              ByVal fechaAct, _
                              ByVal noNotaria, _
                              ByVal Notario, _
                              ByVal plazaNot, _
                              ByVal rpc, _
                                    ByVal fechaRPC, ByVal plazaRPC)
        Dim NOMBRE3 As String = "Nombre:  "
        Dim RELA3 As String = "Relación:  "
        Dim EJERC3 As String = "Ejercicio de Poderes:  "
        Dim NOACTA3 As String = "No. Acta:  "
        Dim FECHA3 As String = "Fecha de acta:  "
        Dim NOTAR3 As String = "No. Notaria:  "
        Dim NOTARIO3 As String = "Notario:  "
        Dim PLAZA3 As String = "Plaza de la notaria:  "
        Dim RPC3 As String = "RPC:  "
        Dim FECHARPC3 As String = "Fecha RPC:  "
        Dim PLAZARCP3 As String = "Plaza de inscripción:  "
        Dim APO As String = "APODERADOS"

    End Sub
    Public Sub SaveFieldsApo4(ByVal Nombre, _
                              ByVal relacion, _
                              ByVal ejercicio, _
                              ByVal noActa, _
                              ByVal fechaAct, _
                              ByVal noNotaria, _
                              ByVal Notario, _
                              ByVal plazaNot, _
                              ByVal rpc, _
                                ByVal fechaRPC, ByVal plazaRPC)
        Dim NOMBRE4 As String = "Nombre:  "
        Dim RELA4 As String = "Relación:  "
        Dim EJERC4 As String = "Ejercicio de Poderes:  "
        Dim NOACTA4 As String = "No. Acta:  "
        Dim FECHA4 As String = "Fecha de acta:  "
        Dim NOTAR4 As String = "No. Notaria:  "
        Dim NOTARIO4 As String = "Notario:  "
        Dim PLAZA4 As String = "Plaza de la notaria:  "
        Dim RPC4 As String = "RPC:  "
        Dim FECHARPC4 As String = "Fecha RPC:  "
        Dim PLAZARCP4 As String = "Plaza de inscripción:  "
        Dim APO As String = "APODERADOS"
    End Sub

    ''' <summary>
    ''' Builds a SELECT from the three pieces and returns column 0 of the first row, "" when that
    ''' value is null, and Nothing when there are no rows or the query fails.
    ''' </summary>
    Public Function BuscaValores(ByVal SqlSELECT As String, ByVal SqlFROM As String, _
                                 ByVal SqlWHERE As String)
        Dim objComplejo As New clsComplejo
        Dim objData As DataRow
        Dim SQL As String
        Dim Valor

        Try
            ' MERCADO DE DINERO reads the same table as MERCADO DE CAPITALES.
            If SqlFROM = "MERCADO DE DINERO" Then
                SqlFROM = "MERCADO DE CAPITALES"
            End If
            ' Spaces are stripped to form the table name, so "MERCADO DE CAPITALES" becomes
            ' "MERCADODECAPITALES".
            SQL = "SELECT " & SqlSELECT & "  FROM " & SqlFROM.Replace(" ", "")

            ' An empty SqlWHERE selects the whole table, and only its first row is used.
            If SqlWHERE <> "" Then
                SQL = SQL & " WHERE " & SqlWHERE
            End If


            objComplejo.fdtDataSet(SQL)
            If objComplejo.ds.Tables(0).Rows.Count <> 0 Then
                If IsDBNull(objComplejo.ds.Tables(0).Rows(0).Item(0)) Then
                    Valor = ""
                Else
                    Valor = objComplejo.ds.Tables(0).Rows(0).Item(0)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Error en ClsComplejo; BuscaValores: ", "ZENLERIO", _
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return Valor
    End Function

    ''' <summary>
    ''' Same behaviour as sbLlenaCombo3: a new table per call, nombre shown and clave as the value.
    ''' </summary>
    Public Sub sbLlenaCombo2(ByVal SQL As String, ByRef miCombo As ComboBox)
        sbConectaBD()
        Try
            miCombo.DataBindings.Clear()
            miCombo.DataSource = Nothing
            miCombo.Items.Clear()

            cm.Connection = cn
            cm.CommandText = SQL
            ad.SelectCommand = cm

            dt = New DataTable
            ad.Fill(dt)
            miCombo.DataSource = dt
            miCombo.DisplayMember = "nombre"
            miCombo.ValueMember = "clave"
        Catch ex As Exception
            MessageBox.Show("Error en ClsComplejo; sbLlenaCombo2: " & ex.Message, "ZENLERIO", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        sbCierraCn()
    End Sub

    ''' <summary>
    ''' UCase makes the format match ignore case. Only the seven Case strings below are recognized;
    ''' any other text returns Nothing through the function name. Format "00" pads day and month, so
    ''' day 5 becomes "05".
    ''' </summary>
    Public Function ObtenFecha(ByVal FOriginal As Date, ByVal strFormato As String) As String
        'Formatos de entrada:
        '0. DD/MM/YYYY
        '1. YYYY/MM/DD
        '2. YYYYMMDD
        '3. DD/MMM/YY (Ej. 21/oct/2000)
        '4. DD/MMM/YY (Ej. 21/10/2000)
        '5. MM/DD/YYYY (Ej. 10/21/2000)
        '6. DDMMYY
        '7. YYMMDD
        '8. YYYYMM
        Select Case UCase(strFormato)
            Case "DD/MM/YYYY" 'Formato 0
                ObtenFecha = Format(DateAndTime.Day(FOriginal), "00") & "/" & Format(Month(FOriginal), "00") & "/" & Year(FOriginal)
            Case "YYYY/MM/DD" 'Formato 1
                ObtenFecha = Year(FOriginal) & "/" & Format(Month(FOriginal), "00") & "/" & Format(DateAndTime.Day(FOriginal), "00")
            Case "MM/DD/YYYY" 'Formato 5
                ObtenFecha = Format(Month(FOriginal), "00") & "/" & Format(DateAndTime.Day(FOriginal), "00") & "/" & Year(FOriginal)
            Case "DDMMYYYY" 'Formato 6
                ObtenFecha = Format(DateAndTime.Day(FOriginal), "00") & Format(Month(FOriginal), "00") & Year(FOriginal)
            Case "DD/MMM/YY" 'Formato 3
                ' MMM gives the month abbreviation of the current culture, and Year adds four
                ' digits despite the YY in the case name.
                ObtenFecha = Format(DateAndTime.Day(FOriginal), "00") & "/" & Format(FOriginal, "MMM") & "/" & Year(FOriginal)
            Case "YYMMDD" 'Formato 7
                ' yy keeps only the last two digits of the year.
                ObtenFecha = Format(FOriginal, "yy") & Format(FOriginal, "MM") & Format(DateAndTime.Day(FOriginal), "00")
            Case "YYYYMMDD" 'Formato 8
                ObtenFecha = Year(FOriginal) & Format(FOriginal, "MM") & Format(DateAndTime.Day(FOriginal), "00")
        End Select
    End Function

    ''' <summary>
    ''' Like the other sbLlenaCombo1, but the column shown comes from ValDisplay and the timeout is
    ''' unlimited.
    ''' </summary>
    Public Sub sbLlenaCombo1(ByVal SQL As String, ByRef miCombo As ComboBox, ByRef ValDisplay As String)
        sbConectaBD()
        Try
            miCombo.DataBindings.Clear()
            miCombo.DataSource = Nothing
            miCombo.Items.Clear()

            cm.Connection = cn
            cm.CommandText = SQL
            ad.SelectCommand = cm

            dt = New DataTable
            cm.CommandTimeout = 0
            ad.Fill(dt)
            miCombo.DataSource = dt
            miCombo.DisplayMember = ValDisplay
            miCombo.ValueMember = "clave"

        Catch ex As Exception
            MessageBox.Show("Error en ClsComplejo; sbLlenaCombo1: " & ex.Message, "ZENLERIO", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        sbCierraCn()
    End Sub

    ''' <summary>
    ''' Key filter: for "NUMEROS" only the first character is checked against the digits and Chr(8),
    ''' the backspace. The input comes back unchanged when allowed and Nothing otherwise, and any
    ''' other strParam also gives Nothing.
    ''' </summary>
    Public Function ValidaCampos(ByVal strParam As String, _
                                 ByVal strCHAR As String) As String

        Select Case UCase(strParam)
            Case "NUMEROS"
                ' For an empty strCHAR, Mid returns "" and InStr with an empty search string
                ' returns 1, so "" is accepted.
                If InStr("0123456789" & Chr(8), Mid(strCHAR, 1, 1).ToString, CompareMethod.Text) = 0 Then
                    ValidaCampos = Nothing
                Else
                    ValidaCampos = strCHAR
                End If
            Case Else

        End Select

        Return ValidaCampos
    End Function

    ''' <summary>
    ''' Returns True when the query yields rows and leaves them in the shared ds for the caller to
    ''' read; on error it returns False.
    ''' </summary>
    Public Function BuscaDatos(ByVal SQL As String) As Boolean
        Try
            BuscaDatos = False
            ConectaBD()
            cm.Connection = cn
            cm.CommandText = SQL
            ad.SelectCommand = cm
            'Cambio para meter la instriccion select en el Dataset
            ds.Clear()
            ad.Fill(ds)
            If ds.Tables(0).Rows.Count <> 0 Then
                BuscaDatos = True
            End If
        Catch ex As Exception
            MessageBox.Show("Error en ClsComplejo; BuscaDatos: ", "ZENLERIO", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        sbCierraCn()
    End Function


    ''' <summary>
    ''' Adds items without removing the ones already in the list: column 0 of each row, with
    ''' Valordefault as its check state. A new instance runs the query, so this instance's ds is
    ''' untouched.
    ''' </summary>
    Public Sub LLenaCheckLis(ByVal Chklist As CheckedListBox, ByVal SQL As String, ByVal Valordefault As Boolean)
        Dim objDatos As New clsComplejo
        Dim clReadC As New clsComplejo
        Dim objData As DataRow

        objDatos.fdtDataSet(SQL)
        If objDatos.ds.Tables(0).Rows.Count <> 0 Then
            For i = 0 To objDatos.ds.Tables(0).Rows.Count - 1
                objData = Nothing
                objData = objDatos.ds.Tables(0).Rows(i)
                Chklist.Items.Add(objData.Item(0), Valordefault)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Same as LLenaCheckLis but takes the column at index FilaIN from each row.
    ''' </summary>
    Public Sub LLenaCheckLisESP(ByVal Chklist As CheckedListBox, ByVal SQL As String, ByVal Valordefault As Boolean, ByVal FilaIN As Integer)
        Dim objDatos As New clsComplejo
        Dim clReadC As New clsComplejo
        Dim objData As DataRow

        objDatos.fdtDataSet(SQL)
        If objDatos.ds.Tables(0).Rows.Count <> 0 Then
            For i = 0 To objDatos.ds.Tables(0).Rows.Count - 1
                objData = Nothing
                objData = objDatos.ds.Tables(0).Rows(i)
                Chklist.Items.Add(objData.Item(FilaIN), Valordefault)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Clears only direct children of the GroupBox; a DateTimePicker is reset to the current date
    ''' and time.
    ''' </summary>
    Public Sub sbLimpiaControlesEsp(ByVal Forma As GroupBox)
        Dim NombreControl As Object
        Try
            For Each NombreControl In Forma.Controls
                If TypeOf (NombreControl) Is TextBox Then
                    NombreControl.text = ""
                End If
                If TypeOf NombreControl Is ComboBox Then
                    NombreControl.Selectedindex = -1
                    NombreControl.text = ""
                End If
                If TypeOf NombreControl Is CheckBox Then
                    NombreControl.Checked = False
                End If
                If TypeOf NombreControl Is DateTimePicker Then
                    NombreControl.value = Now
                End If
            Next
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Autosizes each display column of the first split; the count comes from Grid.Columns, so
    ''' split 0 must list every column.
    ''' </summary>
    Public Sub ColsGridAutosize(ByRef Grid As C1.Win.C1TrueDBGrid.C1TrueDBGrid)
        Dim II As Integer
        For II = 0 To Grid.Columns.Count - 1
            Grid.Splits(0).DisplayColumns(II).AutoSize()
        Next II
    End Sub

    ''' <summary>
    ''' Shows no message: it returns "" on success and the error text otherwise, leaving the caller
    ''' to report it.
    ''' </summary>
    Public Function fnInserta(ByVal SQL As String) As String
        'Procedimiento que realiza una instrucion INSERT en la base de datos
        Try
            ConectaBD()
            cm.Connection = cn
            cm.CommandText = SQL
            cm.ExecuteNonQuery()
            fnInserta = ""
        Catch ex As Exception
            fnInserta = "Hubo un error al guardar los datos. " & vbNewLine & ex.Message
        End Try
        sbCierraCn()
    End Function

    ''' <summary>
    ''' Uses its own command, adapter and DataSet, so each result is independent of the shared ds
    ''' and cm and is not changed by later calls. The table is named Tabla, the timeout is
    ''' unlimited, and it returns Nothing on failure.
    ''' </summary>
    Public Function fdtDataSetTablaESP(ByVal SQL As String) As DataSet
        Dim objComando As New SqlCommand
        Dim objadapter As New SqlDataAdapter
        Dim objDS As New DataSet
        sbConectaBD()
        Try
            objComando.Connection = cn
            objComando.CommandText = SQL
            objComando.CommandTimeout = 0
            objadapter.SelectCommand = objComando
            objDS.Clear()
            objadapter.Fill(objDS, "Tabla")
            objComando.Connection.Close()
            cn.Close()
            Return objDS
        Catch ex As Exception
            MessageBox.Show("Problemas al recuperar los datos, en fdtDataSetTablaESP:  " & ex.Message, _
                            "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        cn.Close()
    End Function

End Class
