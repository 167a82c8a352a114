' Windows Forms logic for building a report of client operations. The user picks a person type,
' finds a client by name or NIC, and double-clicks operations from DGVOperaciones into
' DGVDatosReporte, or double-clicks a saved report in DGVBuscaDatos to load its header, client and
' operation rows back. CboTipoPersona.Text steers the flow: AgregaColumnasOperaciones uses it to
' lay out the report grid, the client searches use it to filter, and the double-click handlers use
' it to choose AgregaRenglonPF, AgregaRenglonPM or AgregaRenglonFI. Those three build cells from
' the grid's existing columns, so the layout must be in place before rows are added. Report rows
' keep the operation they came from in their Tag, which OperacionElegida reads back, and
' PrimeraColumna is called before grids are cleared or rebound.
Imports CLIENTE.ClassLogin
Imports LINQtoCSV
Imports System.Windows.Forms.LinkLabel
Imports ClosedXML.Excel
Imports Microsoft.Office.Interop
Imports DevExpress.Office.Utils
Imports DevExpress.Office.History

Partial Public Class FrmRepInterExt
    Inherits System.Windows.Forms.Form

    'Procedimiento para Agregar datos al GRID desde las transacciones

    Private Sub AgregaRenglonFI(ByVal PRazonSoc As String, ByVal NumRef As String, ByVal PRFC As String,
                                ByVal TipoOperacion As String, ByVal InstrMonet As String, ByVal Cuenta As String,
                                ByVal Monto As String, ByVal Moneda As String, ByVal Fecha As String, ByVal NumReferencia As String)
        ' Builds a fideicomiso row from DGVDatosReporte's own columns and appends it. The ten
        ' values fill cells 0 to 9 in the order AgregaColumnasOperaciones uses for any type other
        ' than the two person types, so cell 1 is shown under NUMERO FIDEICOMISO. Monto arrives as
        ' text here, unlike in the two sibling methods. Any exception is shown in a message box
        ' and not rethrown.
        Dim renglon_nuevo As New DataGridViewRow
        Dim lngReng As Integer
        Try

            DGVBuscaDatos.Columns.Clear()
            ' Rows.Count is read before the insert, so the new row lands after every existing row.
            lngReng = DGVDatosReporte.Rows.Count
            ' CreateCells gives the row one cell per column of DGVDatosReporte, with each column's
            ' cell type, so the indexes below follow that grid's column order.
            renglon_nuevo.CreateCells(DGVDatosReporte)

            renglon_nuevo.Cells(0).Value = PRazonSoc
            renglon_nuevo.Cells(1).Value = NumRef
            renglon_nuevo.Cells(2).Value = PRFC
            renglon_nuevo.Cells(3).Value = TipoOperacion
            renglon_nuevo.Cells(4).Value = InstrMonet
            renglon_nuevo.Cells(5).Value = Cuenta
            renglon_nuevo.Cells(6).Value = Monto
            renglon_nuevo.Cells(7).Value = Moneda
            renglon_nuevo.Cells(8).Value = Fecha
            renglon_nuevo.Cells(9).Value = NumReferencia

            DGVDatosReporte.Rows.Insert(lngReng, renglon_nuevo)
            DGVDatosReporte.CurrentRow.Cells(0).ReadOnly = False
            DGVDatosReporte.CurrentRow.Cells(1).ReadOnly = False
            DGVDatosReporte.CurrentRow.Cells(2).ReadOnly = False
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub




    ''' <summary>
    ''' CreateCells with values fills the cells in column order, so the eleven arguments must match
    ''' the PERSONA FISICA layout from NOMBRE to FECHA. Moneda and Fecha land in MONEDA and FECHA,
    ''' which AgregaColumnasOperaciones hides. Monto stays a Double in its cell, and errors only
    ''' reach a message box.
    ''' </summary>
    Private Sub AgregaRenglonPF(ByVal PNombre As String, ByVal Appat As String, ByVal Apmat As String, ByVal tcurp As String,
                                ByVal PRFC As String, ByVal TipoOperacion As String, ByVal InstrMetar As String, ByVal NumCta As String,
                                ByVal Monto As Double, ByVal Moneda As String, ByVal Fecha As String)
        Dim renglon_nuevo As New DataGridViewRow
        Try
            renglon_nuevo.CreateCells(DGVDatosReporte, PNombre, Appat, Apmat, tcurp, PRFC, TipoOperacion, InstrMetar, NumCta, Monto, Moneda, Fecha)
            DGVDatosReporte.Rows.Insert(DGVDatosReporte.Rows.Count, renglon_nuevo)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Ten values in the PERSONA MORAL order: FechaActa goes under FECHA CONSTITUCION and
    ''' NumReferencia goes last. The row is appended after every existing row, and errors only reach
    ''' a message box.
    ''' </summary>
    Private Sub AgregaRenglonPM(ByVal PRazonSoc As String, ByVal FechaActa As String, ByVal PRFC As String, ByVal TipoOperacion As String,
                                ByVal InstrMetar As String, ByVal NumCta As String, ByVal Monto As Double, ByVal Moneda As String,
                                ByVal Fecha As String, ByVal NumReferencia As String)
        Dim renglon_nuevo As New DataGridViewRow
        Try
            renglon_nuevo.CreateCells(DGVDatosReporte, PRazonSoc, FechaActa, PRFC, TipoOperacion, InstrMetar, NumCta, Monto, Moneda, Fecha, NumReferencia)
            DGVDatosReporte.Rows.Insert(DGVDatosReporte.Rows.Count, renglon_nuevo)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets DGVDatosReporte's columns for the person type, in the cell order of AgregaRenglonPF, AgregaRenglonPM
    ''' and AgregaRenglonFI; FECHA and MONEDA are the names the code hides.
    ''' </summary>
    Private Sub AgregaColumnasOperaciones(ByVal TipoPersona As String)
        Dim columnas() As String
        Select Case TipoPersona
            Case "PERSONA FISICA"
                columnas = {"NOMBRE", "APELLIDO PATERNO", "APELLIDO MATERNO", "CURP", "RFC", "TIPO OPERACION", "INSTRUMENTO MONETARIO", "CUENTA", "MONTO", "MONEDA", "FECHA"}
            Case "PERSONA MORAL"
                columnas = {"RAZON SOCIAL", "FECHA CONSTITUCION", "RFC", "TIPO OPERACION", "INSTRUMENTO MONETARIO", "CUENTA", "MONTO", "MONEDA", "FECHA", "NUMERO REFERENCIA"}
            ' Any text other than the two person types, including an empty combo, gets the
            ' fideicomiso layout.
            Case Else
                columnas = {"RAZON SOCIAL", "NUMERO FIDEICOMISO", "RFC", "TIPO OPERACION", "INSTRUMENTO MONETARIO", "CUENTA", "MONTO", "MONEDA", "FECHA", "NUMERO REFERENCIA"}
        End Select
        ' Must come before the two clears below, while the old rows and columns still exist for it
        ' to move the current cell to column 0.
        PrimeraColumna(DGVDatosReporte)
        ' Clearing the rows discards every chosen operation, so each client search that rebuilds
        ' the layout also empties the report.
        DGVDatosReporte.Rows.Clear()
        DGVDatosReporte.Columns.Clear()
        For Each nombre In columnas
            DGVDatosReporte.Columns.Add(nombre, nombre)
        Next
        ' Columns are keyed by the names given to Add, so both lookups succeed in all three
        ' layouts; the values stay in the row's cells while hidden.
        DGVDatosReporte.Columns("FECHA").Visible = False
        DGVDatosReporte.Columns("MONEDA").Visible = False
    End Sub

    ''' <summary>
    ''' A double click on an operation adds it to the operations to report (DGVDatosReporte), in the layout
    ''' of the person type.
    ''' </summary>
    Private Sub DGVOperaciones_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGVOperaciones.CellDoubleClick
        ' RowIndex is -1 for a header double click, which has no operation to add.
        If e.RowIndex < 0 Then Exit Sub
        Dim r As DataGridViewRow = DGVOperaciones.Rows(e.RowIndex)
        ' v reads a cell of the clicked row by column name and turns DBNull into empty text; a
        ' name missing from DGVOperaciones makes Cells(name) throw.
        Dim v = Function(columna As String) If(IsDBNull(r.Cells(columna).Value), "", CStr(r.Cells(columna).Value))
        ' Val reads the leading number with '.' as the decimal point whatever the culture, and
        ' gives 0 when there is none; e.g. "1500.75" gives 1500.75, and an empty cell gives 0.
        Dim Monto As Double = Val(v("MONTO"))
        ' The layout is built only when the report grid has no columns, so one already in place is
        ' kept even if CboTipoPersona changed since.
        If DGVDatosReporte.Columns.Count = 0 Then AgregaColumnasOperaciones(CboTipoPersona.Text)
        If CboTipoPersona.Text = "PERSONA FISICA" Then
            AgregaRenglonPF(v("NOMBREORAZONS"), v("APATERNO"), v("AMATERNO"), v("CURP"), v("RFC"), v("IDTIPOOPERACION"), v("IDINSTRUMENTOMONETARIO"), v("CUENTA"), Monto, v("IDMONEDA"), v("FECHA"))
        ElseIf CboTipoPersona.Text = "PERSONA MORAL" Then
            ' For a persona moral the name comes from NOMBREORAZONS1, not NOMBREORAZONS.
            AgregaRenglonPM(v("NOMBREORAZONS1"), v("FECHAACTA"), v("RFC"), v("IDTIPOOPERACION"), v("IDINSTRUMENTOMONETARIO"), v("CUENTA"), Monto, v("IDMONEDA"), v("FECHA"), v("NUMEROREFERENCIA"))
        ElseIf CboTipoPersona.Text = "FIDEICOMISO" Then
            ' The fideicomiso row takes NUMEROREFERENCIA twice, as its second cell and its last.
            ' The amount goes back to text through CStr, which follows the current culture.
            AgregaRenglonFI(v("NOMBREORAZONS1"), v("NUMEROREFERENCIA"), v("RFC"), v("IDTIPOOPERACION"), v("IDINSTRUMENTOMONETARIO"), v("CUENTA"), CStr(Monto), v("IDMONEDA"), v("FECHA"), v("NUMEROREFERENCIA"))
        End If
        ' The row just appended is the last one, so its Tag keeps the clicked row's bound item, a
        ' DataRowView when DGVOperaciones is bound to a DataTable or DataView.
        If DGVDatosReporte.Rows.Count > 0 Then DGVDatosReporte.Rows(DGVDatosReporte.Rows.Count - 1).Tag = r.DataBoundItem
    End Sub

    ' The operation of chosen row i: the one it was taken from or loaded with (its Tag).
    Private Function OperacionElegida(ByVal i As Integer) As DataRowView
        ' Tag is an Object converted implicitly. A row whose Tag was never set gives Nothing, and
        ' a Tag of another type fails the conversion.
        Return DGVDatosReporte.Rows(i).Tag
    End Function

    Private Sub DGVOperaciones_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVOperaciones.CellContentClick

    End Sub

    ''' <summary>
    ''' Loads the report whose folio is in the current search row. It fills the header fields from
    ''' IEF_REPORTE_ENT_EXT, then selects the client, loads the client's operations and adds the
    ''' saved operation rows, leaving TxtAccion at CAMBIO.
    ''' </summary>
    Private Sub DGVBuscaDatos_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscaDatos.CellDoubleClick
        Dim Sqlcadena As String = "" 'Para guardar la cadena a utilizar
        Dim CteAdicio As String = ""
        Dim DsDatos As New DataSet
        Dim DsDatos2 As New DataSet
        Dim DsDatos3 As New DataSet
        Dim ClDatos As New clsComplejo
        Dim fila As Integer = 0
        Dim Pais As Integer = 0
        Dim TipoPersona As Integer = 0
        Dim Existe As Integer = 0
        Dim Total As Integer = 0
        Dim Entidad As Integer = 0
        Dim Consecutivo As String = ""
        Dim Anio As String = ""

        Dim FechaActa As String = ""
        Dim NumReferencia As String = ""
        Dim NumRef As String = ""
        Dim PRFC As String = ""
        Dim PRazonSoc As String = ""
        Dim PNombre As String = ""
        Dim Appat As String = ""
        Dim Apmat As String = ""
        Dim tcurp As String = ""
        Dim TipoOperacion As String = ""
        Dim InstrMetar As String = ""
        Dim NumCta As String = ""

        Dim Monto As Double = 0
        Dim Moneda As String = ""
        Dim Fecha As String = ""
        Dim FeRecep As String = ""
        Dim URMP As String = ""
        Dim Pstatus As String = ""
        Dim Unidad As String = ""
        Dim IdCliente As Integer = 0

        DGVDatosReporte.Columns.Clear()

        ' The folio is taken from the grid's current row, not from e. It is copied to
        ' TxtFolioBusca, and the query reads it from there.
        TxtFolioBusca.Text = DGVBuscaDatos.Rows(DGVBuscaDatos.CurrentRow.Index).Cells("FOLIO").Value
        ' Single quotes are doubled so the folio stays inside the SQL literal; e.g. A'1 becomes
        ' 'A''1'.
        Sqlcadena = "SELECT ANIO,CONSECUTIVO,ID_ORG_REGULADOR,ID_ENTIDAD_EMISORA,FOLIO,FECHA_RECEP_SOLIC,ENTIDAD_EXTRAN_SOLIC,ID_PAIS_ENT_EXTRAN,CARGO_FUNC_ENT_EXT,CARGO_FUNC_RECEP,NOMBRE_ARCHIVO,STATUS,IDTIPOPERSONA,IDCLIENTE " +
                     "FROM IEF_REPORTE_ENT_EXT WHERE FOLIO = '" + Replace(TxtFolioBusca.Text.Trim, "'", "''") + "'"
        DsDatos = ClDatos.fdtDataSet(Sqlcadena)


        ' With no matching report the header controls keep their values, and Anio, Consecutivo and
        ' IdCliente stay at their empty or zero defaults.
        If (DsDatos.Tables(0).Rows.Count > 0) Then


            TxtFolio.Text = DsDatos.Tables(0).Rows(0).Item("FOLIO")
            CboOrgRegulador.SelectedValue = DsDatos.Tables(0).Rows(0).Item("ID_ORG_REGULADOR")
            CboEntidad.SelectedValue = DsDatos.Tables(0).Rows(0).Item("ID_ENTIDAD_EMISORA")
            dtpFechaRecepcion.Value = DsDatos.Tables(0).Rows(0).Item("FECHA_RECEP_SOLIC")
            TxtNomEntExt.Text = DsDatos.Tables(0).Rows(0).Item("ENTIDAD_EXTRAN_SOLIC")
            ' The stored country value goes through RegresaDato with CAT_PAIS, ISO and IDPAIS
            ' before it is matched against CmbPais's values.
            Pais = RegresaDato("CAT_PAIS", "ISO", "IDPAIS", DsDatos.Tables(0).Rows(0).Item("ID_PAIS_ENT_EXTRAN"))
            CmbPais.SelectedValue = Pais
            TxtCargoFuncExtra.Text = DsDatos.Tables(0).Rows(0).Item("CARGO_FUNC_ENT_EXT")
            TxtCargoFuncVaDirigido.Text = DsDatos.Tables(0).Rows(0).Item("CARGO_FUNC_RECEP")
            TxtArchivoAnexo.Text = DsDatos.Tables(0).Rows(0).Item("NOMBRE_ARCHIVO")
            Anio = DsDatos.Tables(0).Rows(0).Item("ANIO")
            Consecutivo = DsDatos.Tables(0).Rows(0).Item("CONSECUTIVO")
            TipoPersona = DsDatos.Tables(0).Rows(0).Item("IDTIPOPERSONA")
            Pstatus = DsDatos.Tables(0).Rows(0).Item("STATUS")
            ' A report with status ENVIADO opens read only: the header group, saving and
            ' generating are disabled and LblReporte is shown. Any other status re-enables them,
            ' so the locks from an earlier ENVIADO load don't carry over.
            If Pstatus = "ENVIADO" Then
                GroupBox1.Enabled = False
                CmdGuardar.Enabled = False
                BTGenerar.Enabled = False

                LblReporte.Visible = True
            Else
                GroupBox1.Enabled = True
                GroupBox1.Enabled = True
                CmdGuardar.Enabled = True
                BTGenerar.Enabled = True
                LblReporte.Visible = False
            End If
            GroupBox2.Enabled = True

            ' The stored type 1, 2 or 3 selects PERSONA FISICA, PERSONA MORAL or FIDEICOMISO. Any
            ' other value leaves CboTipoPersona as it was, and the loop below adds rows only for
            ' those three texts.
            If TipoPersona = 1 Then
                CboTipoPersona.Text = "PERSONA FISICA"
            Else

                If TipoPersona = 2 Then
                    Try
                        CboTipoPersona.Text = "PERSONA MORAL"
                    Catch ex As Exception

                    End Try
                Else

                    If TipoPersona = 3 Then
                        Try
                            CboTipoPersona.Text = "FIDEICOMISO"
                        Catch ex As Exception

                        End Try

                    End If
                End If
            End If
            TxtIdCliente.Text = DsDatos.Tables(0).Rows(0).Item("IDCLIENTE")
            IdCliente = DsDatos.Tables(0).Rows(0).Item("IDCLIENTE")

        End If
        ' DGVClientes stays hidden while Llenagrid refills it and the loop walks it, and is shown
        ' again afterwards.
        DGVClientes.Visible = False

        '*****************************************************************
        'Seleccionar el Cliente
        '*************************************************************
        Llenagrid()

        ' Each row is made current in turn until its IDCLIENTE equals the report's client, so that
        ' client ends up selected. With no match the last row stays current, and with no rows
        ' Total is -1 and the loop doesn't run.
        Total = DGVClientes.Rows.Count - 1
        For fila = 0 To Total
            ' Column 1 is used because the client fillers in this file bind IDCLIENTE first and
            ' hide it, and WinForms refuses a hidden column's cell as the current cell.
            DGVClientes.CurrentCell = DGVClientes.Rows(fila).Cells(1)
            DGVClientes.Refresh()
            If DGVClientes.Rows(DGVClientes.CurrentRow.Index).Cells("IDCLIENTE").Value = IdCliente Then
                Exit For
            End If
        Next
        DGVClientes.Visible = True
        ' The per-row Tag lookup below searches the DGVOperaciones rows loaded here for each saved
        ' NUMEROREFERENCIA. Enumerable.First throws when none matches, and nothing in this handler
        ' catches it.
        LlenaOperaciones(IdCliente, "GRIDBUSCA")
        ' The saved operations and their person data are joined on ANIO and CONSECUTIVO. Both come
        ' from the first query as text and are concatenated without quotes, so they must hold
        ' numbers.
        Sqlcadena = "SELECT NOMBRE,APE_PATERNO,APE_MATERNO,CURP,RFC_PF,RAZON_SOC_PM,FECHA_CONSTITUCION FECHAACTA,RFC_PM, RAZON_SOC_FI,NUMEROREFERENCIA as NUM_REFERENCIA_FI,RFC_FI, RO.ANIO, RO.CONSECUTIVO, ID_TIPO_OPERACION, " +
                    "ID_INSTR_MONETARIO, NUM_CTA_CONTRATO,MONTO_OPERACIONES,ID_MONEDA_DIVISA,FECHA_HORA_OPERACIONES,NUMEROREFERENCIA FROM IEF_REPORTE_OPERACIONES RO INNER JOIN IEF_DATOS_PERSONA DP ON RO.ANIO = DP.ANIO AND RO.CONSECUTIVO = DP.CONSECUTIVO " +
                    "WHERE RO.ANIO = " + Anio + " AND RO.CONSECUTIVO = " + Consecutivo + ""


        DsDatos2 = ClDatos.fdtDataSet(Sqlcadena)
        If DsDatos2.Tables(0).Rows.Count > 0 Then
            ' The folio display becomes ANIO-CONSECUTIVO of the first row; e.g. ANIO 5 and
            ' CONSECUTIVO 12 give "5-12".
            TxtFolio.Text = DsDatos2.Tables(0).Rows(0).Item("ANIO") & "-" & DsDatos2.Tables(0).Rows(0).Item("CONSECUTIVO")

            Total = DsDatos2.Tables(0).Rows.Count - 1
            For fila = 0 To Total '1
                ' Each field turns DBNull into a default: empty text for most fields, 0 for the
                ' currency and "1900/01/01" for FechaActa.
                PNombre = IIf(IsDBNull(DsDatos2.Tables(0).Rows(fila).Item("NOMBRE")) = True, "", DsDatos2.Tables(0).Rows(fila).Item("NOMBRE"))
                Appat = IIf(IsDBNull(DsDatos2.Tables(0).Rows(fila).Item("APE_PATERNO")) = True, "", DsDatos2.Tables(0).Rows(fila).Item("APE_PATERNO"))
                Apmat = IIf(IsDBNull(DsDatos2.Tables(0).Rows(fila).Item("APE_MATERNO")) = True, "", DsDatos2.Tables(0).Rows(fila).Item("APE_MATERNO"))
                tcurp = IIf(IsDBNull(DsDatos2.Tables(0).Rows(fila).Item("CURP")) = True, "", DsDatos2.Tables(0).Rows(fila).Item("CURP"))
                ' The RFC and name columns read depend on the person type, through the _PF, _PM or
                ' _FI columns. PERSONA FISICA also fills PRazonSoc, which AgregaRenglonPF doesn't
                ' take.
                If CboTipoPersona.Text = "PERSONA FISICA" Then  '2
                    PRFC = IIf(IsDBNull(DsDatos2.Tables(0).Rows(fila).Item("RFC_PF")) = True, "", DsDatos2.Tables(0).Rows(fila).Item("RFC_PF"))
                    PRazonSoc = IIf(IsDBNull(DsDatos2.Tables(0).Rows(fila).Item("RAZON_SOC_FI")) = True, "", DsDatos2.Tables(0).Rows(fila).Item("RAZON_SOC_FI"))
                End If  '2
                If CboTipoPersona.Text = "PERSONA MORAL" Then   '2
                    PRFC = IIf(IsDBNull(DsDatos2.Tables(0).Rows(fila).Item("RFC_PM")) = True, "", DsDatos2.Tables(0).Rows(fila).Item("RFC_PM"))
                    PRazonSoc = IIf(IsDBNull(DsDatos2.Tables(0).Rows(fila).Item("RAZON_SOC_PM")) = True, "", DsDatos2.Tables(0).Rows(fila).Item("RAZON_SOC_PM"))
                End If  '2
                If CboTipoPersona.Text = "FIDEICOMISO" Then '2
                    PRFC = IIf(IsDBNull(DsDatos2.Tables(0).Rows(fila).Item("RFC_FI")) = True, "", DsDatos2.Tables(0).Rows(fila).Item("RFC_FI"))
                    PRazonSoc = IIf(IsDBNull(DsDatos2.Tables(0).Rows(fila).Item("RAZON_SOC_FI")) = True, "", DsDatos2.Tables(0).Rows(fila).Item("RAZON_SOC_FI"))
                End If  '2
                TipoOperacion = IIf(IsDBNull(DsDatos2.Tables(0).Rows(fila).Item("ID_TIPO_OPERACION")) = True, "", DsDatos2.Tables(0).Rows(fila).Item("ID_TIPO_OPERACION"))
                InstrMetar = IIf(IsDBNull(DsDatos2.Tables(0).Rows(fila).Item("ID_INSTR_MONETARIO")) = True, "", DsDatos2.Tables(0).Rows(fila).Item("ID_INSTR_MONETARIO"))
                NumCta = IIf(IsDBNull(DsDatos2.Tables(0).Rows(fila).Item("NUM_CTA_CONTRATO")) = True, "", DsDatos2.Tables(0).Rows(fila).Item("NUM_CTA_CONTRATO"))
                Monto = IIf(IsDBNull(DsDatos2.Tables(0).Rows(fila).Item("MONTO_OPERACIONES")) = True, "", DsDatos2.Tables(0).Rows(fila).Item("MONTO_OPERACIONES"))
                Moneda = IIf(IsDBNull(DsDatos2.Tables(0).Rows(fila).Item("ID_MONEDA_DIVISA")) = True, 0, DsDatos2.Tables(0).Rows(fila).Item("ID_MONEDA_DIVISA"))
                Fecha = IIf(IsDBNull(DsDatos2.Tables(0).Rows(fila).Item("FECHA_HORA_OPERACIONES")) = True, "", DsDatos2.Tables(0).Rows(fila).Item("FECHA_HORA_OPERACIONES"))
                NumReferencia = IIf(IsDBNull(DsDatos2.Tables(0).Rows(fila).Item("NUMEROREFERENCIA")) = True, "", DsDatos2.Tables(0).Rows(fila).Item("NUMEROREFERENCIA"))
                FechaActa = IIf(IsDBNull(DsDatos2.Tables(0).Rows(fila).Item("FECHAACTA")) = True, "1900/01/01", DsDatos2.Tables(0).Rows(fila).Item("FECHAACTA"))
                ' NumRef copies NumReferencia, so a loaded fideicomiso row shows the same
                ' reference in its second and last cells, as a double-clicked one does.
                NumRef = NumReferencia

                If CboTipoPersona.Text = "PERSONA FISICA" Then  '2
                    AgregaRenglonPF(PNombre, Appat, Apmat, tcurp, PRFC, TipoOperacion, InstrMetar, NumCta, Monto, Moneda, Fecha)
                End If  '2

                If CboTipoPersona.Text = "PERSONA MORAL" Then '2
                    AgregaRenglonPM(PRazonSoc, FechaActa, PRFC, TipoOperacion, InstrMetar, NumCta, Monto, Moneda, Fecha, NumReferencia)

                End If  '2

                If CboTipoPersona.Text = "FIDEICOMISO" Then '2
                    ' Monto is passed as a Double to a String parameter and converted implicitly
                    ' with the current culture.
                    AgregaRenglonFI(PRazonSoc, NumRef, PRFC, TipoOperacion, InstrMetar, NumCta, Monto, Moneda, Fecha, NumReferencia)
                End If  '2
                ' The loaded row points to its own operation, as one added by a double click does.
                DGVDatosReporte.Rows(DGVDatosReporte.Rows.Count - 1).Tag = DGVOperaciones.Rows.Cast(Of DataGridViewRow).First(Function(o) Convert.ToString(o.Cells("NUMEROREFERENCIA").Value) = NumReferencia).DataBoundItem
            Next
        End If


        ' The columns are looked up by name, so FECHA and MONEDA must exist in DGVDatosReporte at
        ' this point.
        DGVDatosReporte.Columns("FECHA").Visible = False
        DGVDatosReporte.Columns("MONEDA").Visible = False
        ' CAMBIO here and ALTA in CmdNuevo_Click tell the two ways of filling the form apart.
        TxtAccion.Text = "CAMBIO"


    End Sub

    ''' <summary>
    ''' Starts a new report and undoes the read-only state that loading an ENVIADO report leaves
    ''' behind.
    ''' </summary>
    Private Sub CmdNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdNuevo.Click

        '*************************************************
        'Limpiar datos Generales
        LimpiarControles()
        TxtAccion.Text = "ALTA"
        GroupBox1.Enabled = True
        CmdGuardar.Enabled = True
        BTGenerar.Enabled = True
        LblReporte.Visible = False
    End Sub
    Private Sub LimpiarControles()

        ' Setting SelectedIndex to 0 on each combo requires it to hold at least one item, or the
        ' assignment throws.
        TxtFolio.Text = ""
        CboOrgRegulador.SelectedIndex = 0
        CboEntidad.SelectedIndex = 0
        dtpFechaRecepcion.Value = Now
        TxtNomEntExt.Text = ""
        CmbPais.SelectedIndex = 0

        TxtCargoFuncExtra.Text = ""
        TxtCargoFuncVaDirigido.Text = ""
        TxtArchivoAnexo.Text = ""

        ' Must run before the grids below are rebound or cleared.
        PrimeraColumna(DGVClientes, DGVOperaciones, DGVDatosReporte)
        ' Clone copies the DataTable's columns without its rows, so the client and operation grids
        ' keep their layout but show nothing. A grid with no source gets Nothing back through ?..
        DGVClientes.DataSource = CType(DGVClientes.DataSource, DataTable)?.Clone()
        DGVOperaciones.DataSource = CType(DGVOperaciones.DataSource, DataTable)?.Clone()
        DGVDatosReporte.Rows.Clear()
        DGVDatosReporte.Columns.Clear()
        ' Unbinding the search grid also drops the columns it generated from its old source.
        DGVBuscaDatos.DataSource = Nothing
        TxtIdCliente.Text = ""
        TxtFolioBusca.Text = ""


    End Sub

    ' Mono keeps the column a grid is scrolled to when its columns are cleared or rebound, and paints
    ' from there on: past the last column that is "Index was out of range" and a red cross for good.
    ' Its HorizontalScrollingOffset and FirstDisplayedScrollingColumnIndex only store the value; making
    ' a cell of the first column current scrolls back to it, as clearing does on Windows. That column
    ' is shown for it, and an emptied unbound grid gets a row for it, since the clearing or rebinding
    ' that follows replaces both.
    Private Sub PrimeraColumna(ByVal ParamArray grids() As DataGridView)
        For Each g In grids
            ' ColumnCount > 0 is required because Rows.Add throws on a grid with no columns. A
            ' bound grid is never given a row, so one bound to an empty table is left as it is.
            If g.Rows.Count = 0 AndAlso g.DataSource Is Nothing AndAlso g.ColumnCount > 0 Then g.Rows.Add()
            If g.Rows.Count > 0 Then
                g.Columns(0).Visible = True
                g.CurrentCell = g(0, 0)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Non-blank text needs a person type first. Clearing the box re-enters this handler with empty
    ''' text, which then does nothing while no type is chosen. Blank text reloads the full list
    ''' through Llenagrid once a type is chosen.
    ''' </summary>
    Private Sub TxtBuscaCliente_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBuscaCliente.TextChanged
        If TxtBuscaCliente.Text.Trim.Length > 0 Then
            If CboTipoPersona.SelectedIndex = -1 Then
                MsgBox("Seleccione un tipo de persona", MsgBoxStyle.Critical)
                TxtBuscaCliente.Text = ""
            Else
                LlenagridBCliente(TxtBuscaCliente.Text)
            End If
        Else
            If CboTipoPersona.SelectedIndex > -1 Then
                Llenagrid()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Lists clients whose NOMBREORAZONS starts with the typed text, filtered by person type, and
    ''' binds them to DGVClientes. Each type branch also rebuilds DGVDatosReporte's layout, which
    ''' empties the chosen operations.
    ''' </summary>
    Private Sub LlenagridBCliente(ByVal Cadena As String)
        Dim ClaseComplejo As New clsComplejo
        Dim Catalogo As New ClassCatalogos
        Dim CadenaSQL As String
        Dim Fila As DataRow
        Dim DsNew As DataSet = New DataSet
        Try

            CadenaSQL = "SELECT IDCLIENTE,NIC, NOMBREORAZONS FROM CLIENTE "
            'PERSONA FISICA
            If CboTipoPersona.Text = "PERSONA FISICA" Then
                ' Doubling quotes keeps the text inside the LIKE literal; e.g. O'Brien becomes
                ' O''Brien. Any % or _ in the text still acts as a wildcard.
                CadenaSQL = CadenaSQL & "WHERE IDTIPOPERSONA = 1 AND NOMBREORAZONS LIKE '" + Replace(Cadena, "'", "''") + " %'"
                AgregaColumnasOperaciones("PERSONA FISICA")
            End If
            'PERSONA MORAL
            If CboTipoPersona.Text = "PERSONA MORAL" Then
                CadenaSQL = CadenaSQL & "WHERE IDTIPOPERSONA = 2  AND NOMBREORAZONS LIKE '" + Replace(Cadena, "'", "''") + "%'"
                AgregaColumnasOperaciones("PERSONA MORAL")
            End If
            'FIDEICISO
            If CboTipoPersona.Text = "FIDEICOMISO" Then
                ' The fideicomiso branch filters by name only, with no IDTIPOPERSONA condition. A
                ' combo text outside the three types leaves the query with no WHERE, so every
                ' client is listed.
                CadenaSQL = CadenaSQL & "WHERE  NOMBREORAZONS LIKE '" + Replace(Cadena, "'", "''") + "%'"
                AgregaColumnasOperaciones("FIDEICOMISO")
            End If

            DsNew = ClaseComplejo.fdtDataSet(CadenaSQL)

            ' The column names used below come from the SELECT list, so renaming a selected field
            ' breaks these lookups.
            DGVClientes.DataSource = DsNew.Tables(0)
            DGVClientes.Columns("IDCLIENTE").Visible = False
            DGVClientes.Columns("NOMBREORAZONS").Width = 500

            DGVClientes.Columns("NIC").Width = 60
        Catch ex As Exception
            MessageBox.Show("Error al cargar llenar Grid" + ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try
    End Sub

    ''' <summary>
    ''' Same as LlenagridBCliente, but it matches NIC prefixes instead of names.
    ''' </summary>
    Private Sub LlenagridBNic(ByVal Cadena As String)
        Dim ClaseComplejo As New clsComplejo
        Dim Catalogo As New ClassCatalogos
        Dim CadenaSQL As String

        Dim Fila As DataRow
        Dim DsNew As DataSet = New DataSet
        Try

            CadenaSQL = "SELECT IDCLIENTE,NIC, NOMBREORAZONS FROM CLIENTE "
            'PERSONA FISICA
            If CboTipoPersona.Text = "PERSONA FISICA" Then
                CadenaSQL = CadenaSQL & "WHERE IDTIPOPERSONA = 1 AND NIC LIKE '" + Replace(Cadena, "'", "''") + "%'"
                AgregaColumnasOperaciones("PERSONA FISICA")
            End If
            'PERSONA MORAL
            If CboTipoPersona.Text = "PERSONA MORAL" Then
                CadenaSQL = CadenaSQL & "WHERE IDTIPOPERSONA = 2 AND NIC LIKE '" + Replace(Cadena, "'", "''") + "%'"
                AgregaColumnasOperaciones("PERSONA MORAL")
            End If
            'FIDEICISO
            If CboTipoPersona.Text = "FIDEICOMISO" Then
                CadenaSQL = CadenaSQL & "WHERE NIC LIKE '" + Replace(Cadena, "'", "''") + "%'"
                AgregaColumnasOperaciones("FIDEICOMISO")
            End If

            DsNew = ClaseComplejo.fdtDataSet(CadenaSQL)

            DGVClientes.DataSource = DsNew.Tables(0)
            DGVClientes.Columns("IDCLIENTE").Visible = False
            DGVClientes.Columns("NOMBREORAZONS").Width = 500

            DGVClientes.Columns("NIC").Width = 60
        Catch ex As Exception
            MessageBox.Show("Error al cargar llenar Grid" + ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try
    End Sub
    ''' <summary>
    ''' Mirrors TxtBuscaCliente_TextChanged for the NIC box, searching through LlenagridBNic.
    ''' </summary>
    Private Sub TxtNic_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNic.TextChanged
        If TxtNic.Text.Trim.Length > 0 Then
            If CboTipoPersona.SelectedIndex = -1 Then
                MsgBox("Seleccione un tipo de persona", MsgBoxStyle.Critical)
                TxtNic.Text = ""
            Else
                LlenagridBNic(TxtNic.Text)
            End If
        Else
            If CboTipoPersona.SelectedIndex > -1 Then
                Llenagrid()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Matches NIC prefixes, keeping clients with a BRANCH_ID for the two person types and clients
    ''' without one for FIDEICOMISO. It binds RAZONSOCIAL instead of NOMBREORAZONS, so the widths
    ''' set below refer to that column.
    ''' </summary>
    Private Sub LlenagridBFechas(ByVal Cadena As String)
        Dim ClaseComplejo As New clsComplejo
        Dim Catalogo As New ClassCatalogos
        Dim CadenaSQL As String

        Dim Fila As DataRow
        Dim DsNew As DataSet = New DataSet
        Try
            ' The pickers' full values are compared, time of day included. A later start shows a
            ' message instead of searching.
            If DTOperFeInicio.Value > DTOperFeFin.Value Then
                MsgBox("La fecha inicio no puede ser mayor a la fecha Final", MsgBoxStyle.Critical)
            Else

                CadenaSQL = "SELECT IDCLIENTE,NIC, RAZONSOCIAL FROM CLIENTE "
                'PERSONA FISICA
                If CboTipoPersona.Text = "PERSONA FISICA" Then
                    CadenaSQL = CadenaSQL & "WHERE IDTIPOPERSONA = 1 AND BRANCH_ID IS NOT NULL AND NIC LIKE '" + Replace(Cadena, "'", "''") + " %'"
                    AgregaColumnasOperaciones("PERSONA FISICA")
                End If
                'PERSONA MORAL
                If CboTipoPersona.Text = "PERSONA MORAL" Then
                    CadenaSQL = CadenaSQL & "WHERE IDTIPOPERSONA = 2 AND BRANCH_ID IS NOT NULL AND NIC LIKE '" + Replace(Cadena, "'", "''") + "%'"
                    AgregaColumnasOperaciones("PERSONA MORAL")
                End If
                'FIDEICISO
                If CboTipoPersona.Text = "FIDEICOMISO" Then
                    CadenaSQL = CadenaSQL & "WHERE BRANCH_ID IS NULL AND NIC LIKE '" + Replace(Cadena, "'", "''") + "%'"
                    AgregaColumnasOperaciones("FIDEICOMISO")
                End If

                DsNew = ClaseComplejo.fdtDataSet(CadenaSQL)

                DGVClientes.DataSource = DsNew.Tables(0)
                DGVClientes.Columns("IDCLIENTE").Visible = False
                DGVClientes.Columns("RAZONSOCIAL").Width = 500

                DGVClientes.Columns("NIC").Width = 60
            End If
        Catch ex As Exception
            MessageBox.Show("Error al cargar llenar Grid" + ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try
    End Sub


    ''' <summary>
    ''' Lists the reports received between the two pickers in DGVBuscaDatos; a double click there
    ''' then loads one of them. TxtFolioBusca is cleared first.
    ''' </summary>
    Private Sub CmdBuscarFechas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdBuscarFechas.Click
        Dim Sqlcadena As String = ""
        Dim DsDatos As New DataSet
        Dim ClDatos As New clsComplejo
        TxtFolioBusca.Text = ""
        ' yyyyMMdd strings have a fixed width with the year first, so comparing them as text
        ' orders them by calendar day and ignores the time of day.
        If DTPFeRecInicio.Value.ToString("yyyyMMdd") > DTPFeRecFin.Value.ToString("yyyyMMdd") Then
            MsgBox("La fecha inicio no puede ser mayor a la fecha Final", MsgBoxStyle.Critical)
            Return
        End If

        ' The dates become text through VB's implicit conversion in the current culture, and
        ' CONVERT style 103 reads that text as day/month/year, so the two must agree. BETWEEN
        ' includes both ends.
        Sqlcadena = "SELECT ANIO,CONSECUTIVO,FOLIO,ENTIDAD_EXTRAN_SOLIC,FECHA_RECEP_SOLIC FROM IEF_REPORTE_ENT_EXT " +
                     "WHERE FECHA_RECEP_SOLIC BETWEEN CONVERT(DATETIME,'" + DTPFeRecInicio.Value.Date + "', 103) AND   CONVERT(DATETIME,'" + DTPFeRecFin.Value.Date + "', 103) "
        DsDatos = ClDatos.fdtDataSet(Sqlcadena)
        DGVBuscaDatos.DataSource = DsDatos.Tables(0)
        ' ANIO and CONSECUTIVO stay in the bound table but are hidden;
        ' DGVBuscaDatos_CellDoubleClick reads only FOLIO from the row.
        DGVBuscaDatos.Columns("ANIO").Visible = False
        DGVBuscaDatos.Columns("CONSECUTIVO").Visible = False
        DGVBuscaDatos.Columns("FOLIO").Width = 80
        DGVBuscaDatos.Columns("ENTIDAD_EXTRAN_SOLIC").Width = 300
        DGVBuscaDatos.Columns("FECHA_RECEP_SOLIC").Width = 100

    End Sub


End Class
