' A quarterly report screen that logs an audit entry when it opens, lists the cash operations
' returned by sp_ConsultaFDE for a chosen year and quarter, and writes them to an XML file. Load
' fills the quarter and year combos. Consultar runs FillGrid, which stores its result in dsGral
' and binds it to GridMaster. Generar reporte reads dsGral: with rows it calls AddData to build
' the full document, and with no data it writes a fixed XML text whose operaciones element is
' empty. Modificatorio opens a detail form for the selected row and reloads the grid when that
' form closes.
Imports System.IO

Public Class frmDolaresEfectivo
    ''' <summary>
    ''' Created and released inside Load only, just long enough to record the entry audit.
    ''' </summary>
    Private notAuditoria As ClassMyUtils
    ''' <summary>
    ''' Last result of FillGrid, shared with btnGenerarReporte_Click, which checks it for rows, and
    ''' AddData, which serializes it; it stays Nothing until Consultar has been pressed once.
    ''' </summary>
    Private dsGral As DataSet

    Private Sub frmTInternacional_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        notAuditoria = New ClassMyUtils
        ' Records that the user entered this report before any control is filled, so the audit
        ' entry is written even if the user closes the form at once.
        notAuditoria.RT_Auditoria(varUsuario, EntSistemas.EnumSistemas.REPORTES_RELEVANTES_y_UNUSUALES, _
                                  CATEnOpPerAud.ENT_REPORTES, "Entrada Reporte Dolares en Efectivo")
        notAuditoria = Nothing

        ' Maps each quarter's display text to its number 1 to 4; FillGrid sends that number
        ' through SelectedValue, so the values must stay 1 to 4 in calendar order.
        Dim dicComboMes As New Dictionary(Of String, Integer)
        dicComboMes.Add(key:="Enero - Marzo", value:=1)    'Trimestre Primero
        dicComboMes.Add(key:="Abril - Junio", value:=2)   'Trimestre Segundo
        dicComboMes.Add(key:="Julio - Septiembre", value:=3)  'Trimestre Tercero
        dicComboMes.Add(key:="Octubre - Diciembre", value:=4)   'Trimestre Cuarto

        cboMes.DisplayMember = "Key"
        cboMes.ValueMember = "Value"
        ' A BindingSource over a Dictionary exposes KeyValuePair items, which is why DisplayMember
        ' and ValueMember are set to "Key" and "Value" before binding.
        cboMes.DataSource = New BindingSource(dicComboMes, Nothing)
        ' Clears whatever item binding selected, so the explicit default set at the end of Load is
        ' the only selection applied.
        cboMes.SelectedIndex = -1

        Dim iCurrentYear = Year(Now())
        ' Seven years, listed from newest to oldest: with current year Y the items are Y+3, Y+2,
        ' Y+1, Y, Y-1, Y-2, Y-3, so index 3 is Y.
        For index = 0 To 6
            cboYear.Items.Add(iCurrentYear + 3 - index)
        Next

        ' Defaults are the first quarter and the fourth year item, which is the current year.
        cboMes.SelectedIndex = 0
        cboYear.SelectedIndex = 3
    End Sub

    Private Sub btnConsultar_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConsultar.Click
        FillGrid()
    End Sub

    Private Sub btnGenerarReporte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerarReporte.Click

        Dim oDialogo As SaveFileDialog
        Dim vDialogo As String
        Dim blnDataset As Boolean = False
        ' No data counts both when Consultar has never run (dsGral is Nothing) and when the query
        ' returned zero rows; either case takes the zero-report branch below.
        If dsGral Is Nothing Then
            blnDataset = True
        Else
            If dsGral.Tables(0).Rows.Count = 0 Then
                blnDataset = True
            End If
        End If

        If blnDataset = False Then
            oDialogo = New SaveFileDialog
            vDialogo = Nothing
            oDialogo.Filter = "Archivos XML | *.XML"
            ' Suggested name joins the year text and the quarter's display text, for example FDE_
            ' plus the year, then "_Enero - Marzo.xml".
            oDialogo.FileName = "FDE_" + cboYear.Text + "_" + cboMes.Text + ".xml"
            oDialogo.Title = "Guardar Archivo"
            ' The DialogResult is stored as its numeric text, so the comparison with 1 below
            ' matches DialogResult.OK and a cancelled dialog writes nothing.
            vDialogo = oDialogo.ShowDialog()
            If vDialogo = 1 Then
                ' AddData takes the header values from the first row of dsGral, which this branch
                ' guarantees exists.
                AddData(oDialogo.FileName)
                MsgBox("El archivo dólares en efectivo se ha generado correctamente", MsgBoxStyle.OkOnly, "Mensaje")
            End If
        Else
            Dim res As MsgBoxResult
            ' A zero report is only written after the user confirms with OK; Cancel leaves without
            ' opening a dialog.
            res = MsgBox("No existen registros, ¿Está seguro de generar un reporte en ceros?", MsgBoxStyle.OkCancel, "Mensaje")
            If res = MsgBoxResult.Ok Then
                oDialogo = New SaveFileDialog
                vDialogo = Nothing
                oDialogo.Filter = "Archivos XML | *.XML"
                oDialogo.FileName = "FDE_" + cboYear.Text + "_" + cboMes.Text + ".xml"
                oDialogo.Title = "Guardar Archivo"
                vDialogo = oDialogo.ShowDialog()
                If vDialogo = 1 Then

                    ' FileMode.Create replaces any existing file at the chosen path.
                    Dim file As New System.IO.FileStream(oDialogo.FileName, IO.FileMode.Create, IO.FileAccess.Write)
                    Dim sw As StreamWriter = New StreamWriter(file)

                    ' The quarter here comes from the combos, SelectedIndex + 1 after the year,
                    ' for example the year followed by "-2" for "Abril - Junio"; the entity keys
                    ' are fixed text and operaciones is written as an empty element.
                    Dim reporte As String = "<?xml version=""1.0"" encoding=""UTF-8""?>" + vbCrLf + _
"<reporte xmlns=""http://www.uif.shcp.gob.mx/recepcion/fde"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"" xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"">" + vbCrLf + _
"<trimestre_reportado>" + cboYear.Text + "-" + (cboMes.SelectedIndex + 1).ToString + "</trimestre_reportado>" + vbCrLf + _
"<entidad>" + vbCrLf + _
"<clave_organo_regulador>01-002</clave_organo_regulador>" + vbCrLf + _
"<clave_entidad>40-060</clave_entidad>" + vbCrLf + _
"</entidad>" + vbCrLf + _
"<operaciones/>" + vbCrLf + _
"</reporte>"
                    sw.WriteLine(reporte)
                    ' Closing the StreamWriter also closes the underlying FileStream and flushes
                    ' the text to disk.
                    sw.Close()

                    MsgBox("El archivo dólares en efectivo se ha generado correctamente", MsgBoxStyle.OkOnly, "Mensaje")
                End If
            End If
        End If
    End Sub

    Private Sub btnSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

    Private Sub GridMaster_DoubleClick(sender As Object, e As System.EventArgs) Handles GridMaster.DoubleClick
    End Sub

    ''' <summary>
    ''' Returns False only when the grid's current row belongs to the quarter in progress, True for
    ''' any other quarter.
    ''' </summary>
    Protected Function ValidarTrimestre(ByVal index As Integer) As Boolean

        Dim sTrimestre As String = String.Empty
        Dim sYear As String = String.Empty
        Dim sMes As String = String.Empty
        Dim sMonth As String = String.Empty

        Dim sTrimestreALlenar As String = String.Empty

        ' Column 1 of the current grid row holds the quarter as year, dash, quarter digit, so
        ' characters 0 to 3 are the year and character 5 is the digit.
        sTrimestre = GridMaster.Columns(1).CellValue(GridMaster.Row)

        sYear = sTrimestre.Substring(0, 4)
        sMes = sTrimestre.Substring(5, 1)

        sMonth = Date.Now.Month

        ' Maps the current month to its quarter; for month 5 the quarter is 2.
        Select Case sMonth
            Case 1, 2, 3
                sTrimestreALlenar = 1
            Case 4, 5, 6
                sTrimestreALlenar = 2
            Case 7, 8, 9
                sTrimestreALlenar = 3
            Case 10, 11, 12
                sTrimestreALlenar = 4
        End Select

        ' Both comparisons convert between text and numbers implicitly; with month 5, a row
        ' quarter of 2 in the current year returns False.
        If sYear = Date.Now.Year And sMes = sTrimestreALlenar Then
            Return (False)
        Else
            Return (True)
        End If
    End Function

    Protected Sub FillGrid()

        Dim oData As New clsComplejo
        Dim oApp As New ClassCatalogos

        Dim lQuery As String = String.Empty

        ' Sends the year text and the quarter number taken from SelectedValue, for example
        ' sp_ConsultaFDE 'YYYY-3' for "Julio - Septiembre".
        lQuery = "sp_ConsultaFDE '" + cboYear.Text + "-" & cboMes.SelectedValue & "'"

        ' The result is kept in dsGral so that report generation later uses exactly the rows the
        ' grid shows.
        dsGral = oData.fdtDataSet(lQuery)

        ' The grid binds to the member named "Table", so the returned DataSet must contain a table
        ' with that name.
        GridMaster.SetDataBinding(dsGral, "Table")

        ' Con el objetivo de ocultar la columna de Id, que no se está solicitando este dato en pantalla
        ' pero se enlaza con la tabla correspondiente para obtener la información relacionada de los Detalles
        ' sin embargo, para evitar la exposición del campo, se decide desactivar la visibilidad del dato

        GridMaster.Splits(0).DisplayColumns("IdFDE").Visible = False

        ' Counts the rows now bound to the grid, so the label follows each new query.
        lblRegistros.Text = "Total de Registros " & GridMaster.RowCount

    End Sub

    ''' <summary>
    ''' Returns True when the row's quarter digit equals the quarter before the current one, of
    ''' that quarter's year.
    ''' </summary>
    Protected Function ValidaTrimestre(ByVal index As Integer) As Boolean
        Dim sTrimestre As String = String.Empty
        Dim sYear As String = String.Empty
        Dim sMes As String = String.Empty
        Dim sMonth As String = String.Empty

        Dim sTrimestreALlenar As Integer

        sTrimestre = GridMaster.Columns(1).CellValue(GridMaster.Row)

        sMes = sTrimestre.Substring(5, 1)

        sMonth = Date.Now.Month

        ' Maps the current month to the quarter before it, wrapping from the first quarter back to
        ' the fourth.
        Select Case sMonth
            Case 1, 2, 3
                sTrimestreALlenar = 4
            Case 4, 5, 6
                sTrimestreALlenar = 1
            Case 7, 8, 9
                sTrimestreALlenar = 2
            Case 10, 11, 12
                sTrimestreALlenar = 3
        End Select

        ' The year comes from three months ago, so the wrap also moves the year: in February the
        ' target is quarter 4 of the previous year, and a row for that quarter returns True.
        If sMes = sTrimestreALlenar And sTrimestre.Substring(0, 4) = CStr(Date.Now.AddMonths(-3).Year) Then
            Return (True)
        Else
            Return (False)
        End If
    End Function

    ''' <summary>
    ''' Builds a full path from the folder stored in the first row of paramrep followed by FileName.
    ''' </summary>
    Private Function GetPath(ByVal FileName As String) As String

        Dim oCnn As clsComplejo
        Dim sPath As String
        Dim dsDatos As New DataSet

        oCnn = New clsComplejo
        dsDatos = oCnn.fdtDataSet("select top 1 rutarelevantes from paramrep")


        ' The stored value and FileName are joined with no separator added, so the stored folder
        ' must already end in one; with no row in paramrep this line throws.
        sPath = dsDatos.Tables(0).Rows(0).Item(0).ToString + FileName

        ' The DataSet is emptied and disposed once the path string has been built, because only
        ' the string is returned.
        dsDatos.Clear()
        dsDatos.Dispose()

        Return (sPath)
    End Function

    Private Function GetData() As DataSet

        Dim oCnn As clsComplejo
        Dim sQuery As String
        Dim dr As DataRow
        Dim ar As New ArrayList
        Dim dt As New DataSet
        Dim oApp As New ClassCatalogos
        Dim sTrimestre As String

        ' & binds more loosely than +, so SelectedIndex + 1 is computed first; the first quarter
        ' gives the selected year followed by "-1".
        sTrimestre = cboYear.SelectedItem & "-" & cboMes.SelectedIndex + 1

        oCnn = New clsComplejo

        Try

            ' Unlike FillGrid, this call passes NULL as a second argument to the procedure.
            sQuery = "sp_ConsultaFDE '" + sTrimestre + "', NULL"

            dt = oCnn.fdtDataSet(sQuery)

            Return (dt)

        Catch ex As Exception
            ' After showing the message, the function ends without a Return, so the caller gets
            ' Nothing.
            MessageBox.Show("Error de conexión" + ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Function


    ''' <summary>
    ''' Serializes dsGral into the nested XML report; every element opened in a block is closed in
    ''' reverse order further down, so adding or removing a start element needs a matching
    ''' WriteEndElement.
    ''' </summary>
    Private Sub AddData(ByVal NombreArchivo As String)
        Dim vardocumentodataset As New DataSet
        Dim vardt As New DataSet
        Dim vardatos As New DataSet
        Dim sNombreArchivo As String = NombreArchivo

        ' The writer creates or overwrites the file as soon as it is built, before any data is
        ' read.
        Dim xmlWriter As New Xml.XmlTextWriter(sNombreArchivo, System.Text.Encoding.UTF8)
        ' The Finally block closes the writer, and with it the file, even when a missing column or
        ' a conversion error stops the writing halfway.
        Try

        ' Escribiendo información en el ScrittoRE

        xmlWriter.Formatting = System.Xml.Formatting.Indented
        xmlWriter.WriteStartDocument()
        ' The root element gets the xsi, xsd and default namespace declarations as attributes,
        ' matching those of the zero-report text.
        xmlWriter.WriteStartElement("reporte")
        xmlWriter.WriteAttributeString("xmlns", "xsi", Nothing, "http://www.w3.org/2001/XMLSchema-instance")
        xmlWriter.WriteAttributeString("xmlns", "xsd", Nothing, "http://www.w3.org/2001/XMLSchema")
        xmlWriter.WriteAttributeString("xmlns", "http://www.uif.shcp.gob.mx/recepcion/fde")

        ' Only the reference is assigned, so the rows read below are the ones FillGrid last
        ' loaded.
        vardocumentodataset = dsGral
        ' Nodo trimestre_reportado
        Dim lTrimRep As String
        ' Header values come from row 0 only, so every row is expected to carry the same quarter
        ' and entity keys.
        lTrimRep = vardocumentodataset.Tables(0).Rows(0).Item("trimestre_reportado")
        xmlWriter.WriteElementString("trimestre_reportado", lTrimRep)

        ' Nodo Entidad, en donde se identifica la clave de organo regulador y clave de entidad
        xmlWriter.WriteStartElement("entidad")
        xmlWriter.WriteElementString("clave_organo_regulador", vardocumentodataset.Tables(0).Rows(0).Item("clave_organo_regulador"))
        xmlWriter.WriteElementString("clave_entidad", vardocumentodataset.Tables(0).Rows(0).Item("clave_entidad"))
        xmlWriter.WriteEndElement()

        ' Nodo Operaciones, en donde se identifican cada uno de los elementos
        ' qeu cargan las diferentes tablas en el esquema

        xmlWriter.WriteStartElement("operaciones")
        ' Each DataRow produces one operacion element holding the operation data, the settlement,
        ' the branch or agent, and the reported person.
        For Each fila As DataRow In vardocumentodataset.Tables(0).Rows
            Dim sFolio As String
            Dim sFolioPrevio As String
            Dim sNC As String
            Dim sNUsuario As String
            Dim sDUsuarioN As String
            Dim sParte1 As String
            Dim sPUsuarioE As String
            Dim sDUsuarioE As String
            Dim sNPFCliente As String
            Dim sDNUFCliente As String
            Dim sParte2 As String
            Dim sPENFCliente As String
            Dim sDEUFCliente As String
            Dim sDRPMCliente As String
            Dim sDNUPMCliente As String
            Dim sParte3 As String
            Dim sPENPMCliente As String
            Dim sDEUPMCliente As String
            Dim sClaveSuc As String

            ' Values are read into strings first so the tests below can decide which optional
            ' blocks to write.
            sFolio = fila("folio_consecutivo")
            sFolioPrevio = fila("folio_previo")
            xmlWriter.WriteStartElement("operacion")
            sNC = fila("nombre_comisionista")
            sNUsuario = fila("nombre_usuario")
            sDUsuarioN = fila("domicilio_usuario_nacional_unificado")
            sPUsuarioE = fila("pais_usuario_extranjero")
            sDUsuarioE = fila("domicilio_usuario_extranjero_unificado")
            sNPFCliente = fila("nombre_pf_cliente")
            sDNUFCliente = fila("domicilio_nacional_unificado_pf_cliente")
            sPENFCliente = fila("pais_extranjero_pf_cliente")
            sDEUFCliente = fila("domicilio_extranjero_unificado_pf_cliente")
            sDRPMCliente = fila("denominacion_razon_pm_cliente")
            sDNUPMCliente = fila("domicilio_nacional_unificado_pm_cliente")
            sPENPMCliente = fila("pais_extranjero_pm_cliente")
            sDEUPMCliente = fila("domicilio_extranjero_unificado_pm_cliente")
            sClaveSuc = fila("clave_sucursal")

            xmlWriter.WriteElementString("folio_consecutivo", sFolio)
            ' The modificatorio wrapper with folio_previo is written only when the row references
            ' an earlier folio; otherwise the operation is written as new.
            If sFolioPrevio <> "" Then
                xmlWriter.WriteStartElement("modificatorio")
                xmlWriter.WriteElementString("folio_previo", sFolioPrevio)
                xmlWriter.WriteEndElement()
            End If

            xmlWriter.WriteElementString("fecha_hora", fila("fecha_hora"))

            xmlWriter.WriteElementString("tipo_operacion", fila("tipo_operacion"))

            xmlWriter.WriteElementString("cuenta_contrato", fila("cuenta_contrato"))

            xmlWriter.WriteElementString("monto_operacion", fila("monto_operacion"))

            xmlWriter.WriteElementString("moneda", fila("moneda"))

            xmlWriter.WriteElementString("instrumento_monetario", fila("instrumento_monetario"))

            ' Inside liquidacion, cuenta_contrato_liquidacion is optional and is skipped when
            ' empty, while the amount, currency and instrument are always written.
            xmlWriter.WriteStartElement("liquidacion")
            If fila("cuenta_contrato_liquidacion") <> "" Then
                xmlWriter.WriteElementString("cuenta_contrato_liquidacion", fila("cuenta_contrato_liquidacion"))
            End If
            xmlWriter.WriteElementString("monto_operacion_liquidacion", fila("monto_operacion_liquidacion"))

            xmlWriter.WriteElementString("moneda_liquidacion", fila("moneda_liquidacion"))

            xmlWriter.WriteElementString("instrumento_monetario_liquidacion", fila("instrumento_monetario_liquidacion"))

            xmlWriter.WriteEndElement()

            ' Exactly one of two children is written: clave_sucursal when the row has a branch
            ' key, otherwise comisionista.
            xmlWriter.WriteStartElement("sucursal_o_comisionista")
            If sClaveSuc <> "" Then
                xmlWriter.WriteElementString("clave_sucursal", fila("clave_sucursal"))
            Else
                xmlWriter.WriteStartElement("comisionista")
                ' With no agent name, comisionista is still opened and closed, so the result is an
                ' empty element.
                If sNC <> "" Then
                    xmlWriter.WriteElementString("nombre_comisionista", fila("nombre_comisionista"))
                    xmlWriter.WriteElementString("domicilio_comisionista", fila("domicilio_comisionista"))
                End If
                xmlWriter.WriteEndElement()
            End If
            xmlWriter.WriteEndElement()

            ' Inicia la persona relevante
            xmlWriter.WriteStartElement("persona_reportada")
            ' The usuario block is written only when nombre_usuario has a value; otherwise
            ' persona_reportada holds only the client data below.
            If sNUsuario <> "" Then
                xmlWriter.WriteStartElement("usuario")
                xmlWriter.WriteElementString("nombre", fila("nombre_usuario"))
                xmlWriter.WriteElementString("apellido_paterno", fila("apellido_paterno_usuario"))
                xmlWriter.WriteElementString("apellido_materno", fila("apellido_materno_usuario"))
                ' ToString turns DBNull into an empty string, so a null or empty birth date, CURP,
                ' RFC or birth country is left out instead of being written empty.
                If fila("fecha_nacimiento_usuario").ToString <> "" Then
                    xmlWriter.WriteElementString("fecha_nacimiento", fila("fecha_nacimiento_usuario"))
                End If
                If fila("curp_usuario").ToString <> "" Then
                    xmlWriter.WriteElementString("curp", fila("curp_usuario"))
                End If
                If fila("rfc_usuario").ToString <> "" Then
                    xmlWriter.WriteElementString("rfc", fila("rfc_usuario"))
                End If
                If fila("pais_nacimiento_usuario").ToString <> "" Then
                    xmlWriter.WriteElementString("pais_nacimiento", fila("pais_nacimiento_usuario"))
                End If
                xmlWriter.WriteElementString("pais_nacionalidad", fila("pais_nacionalidad_usuario"))

                ' Tipo de dirección del usuario en el Nodo de persona reportada
                ' Dirección nacional y extranjera
                ' Donde la unificada y separada son Opcionales y no pueden llevar ambas a nivel Nodo
                xmlWriter.WriteStartElement("domicilio")
                ' nacional and its tipo_domicilio are opened together here and closed together
                ' after the unified block.
                If sDUsuarioN <> "" Or sParte1 <> "" Then
                    xmlWriter.WriteStartElement("nacional")
                    xmlWriter.WriteStartElement("tipo_domicilio")
                    If sDUsuarioN <> "" Then
                        xmlWriter.WriteStartElement("unificado")
                        xmlWriter.WriteElementString("domicilio_unificado", fila("domicilio_usuario_nacional_unificado"))
                        xmlWriter.WriteElementString("ciudad_poblacion", fila("ciudad_poblacion_usuario_nacional_unificado"))
                        xmlWriter.WriteElementString("colonia", fila("colonia_usuario_nacional_unificado"))
                        xmlWriter.WriteEndElement()
                    End If
                    xmlWriter.WriteEndElement()
                    xmlWriter.WriteEndElement()
                End If
                ' A foreign address is written when the foreign country is present; its unified
                ' detail is added only if the foreign unified address is also filled.
                If sPUsuarioE <> "" Then
                    xmlWriter.WriteStartElement("extranjero")
                    xmlWriter.WriteElementString("pais", fila("pais_usuario_extranjero"))

                    xmlWriter.WriteStartElement("tipo_domicilio")
                    If sDUsuarioE <> "" Then
                        xmlWriter.WriteStartElement("unificado")
                        xmlWriter.WriteElementString("domicilio_unificado", fila("domicilio_usuario_extranjero_unificado"))
                        xmlWriter.WriteElementString("ciudad_poblacion", fila("ciudad_poblacion_usuario_extranjero_unificado"))
                        xmlWriter.WriteElementString("colonia", fila("colonia_usuario_extranjero_unificado"))
                        xmlWriter.WriteEndElement()
                    End If
                    xmlWriter.WriteEndElement()
                    xmlWriter.WriteEndElement()
                End If

                ' Closes domicilio; the next call closes usuario.
                xmlWriter.WriteEndElement()

                xmlWriter.WriteEndElement()
            End If

            ' cliente is written when the row names either a natural person or a legal entity; a
            ' row with both gets persona_fisica followed by persona_moral under the same
            ' tipo_persona.
            If sNPFCliente <> "" Or sDRPMCliente <> "" Then
                xmlWriter.WriteStartElement("cliente")

                xmlWriter.WriteStartElement("tipo_persona")
                ' Instrucciones en caso de ser Persona Fisica
                If sNPFCliente <> "" Then
                    xmlWriter.WriteStartElement("persona_fisica")
                    xmlWriter.WriteElementString("nombre", fila("nombre_pf_cliente"))
                    xmlWriter.WriteElementString("apellido_paterno", fila("apellido_paterno_pf_cliente"))
                    xmlWriter.WriteElementString("apellido_materno", fila("apellido_materno_pf_cliente"))
                    ' The same ToString test as in the usuario block makes these four fields
                    ' optional.
                    If fila("fecha_nacimiento_pf_cliente").ToString <> "" Then
                        xmlWriter.WriteElementString("fecha_nacimiento", fila("fecha_nacimiento_pf_cliente"))
                    End If
                    If fila("curp_pf_cliente").ToString <> "" Then
                        xmlWriter.WriteElementString("curp", fila("curp_pf_cliente"))
                    End If
                    If fila("rfc_pf_cliente").ToString <> "" Then
                        xmlWriter.WriteElementString("rfc", fila("rfc_pf_cliente"))
                    End If
                    If fila("pais_nacimiento_pf_cliente").ToString <> "" Then
                        xmlWriter.WriteElementString("pais_nacimiento", fila("pais_nacimiento_pf_cliente"))
                    End If
                    xmlWriter.WriteElementString("pais_nacionalidad", fila("pais_nacionalidad_pf_cliente"))
                    xmlWriter.WriteElementString("actividad_economica", fila("actividad_economica_pf_cliente"))

                    xmlWriter.WriteStartElement("domicilio")
                    ' Same nacional and tipo_domicilio nesting as the usuario address, both closed
                    ' after the address variants.
                    If sDNUFCliente <> "" Or sParte2 <> "" Then
                        xmlWriter.WriteStartElement("nacional")
                        xmlWriter.WriteStartElement("tipo_domicilio")
                        If sDNUFCliente <> "" Then
                            xmlWriter.WriteStartElement("unificado")
                            xmlWriter.WriteElementString("domicilio_unificado", fila("domicilio_nacional_unificado_pf_cliente"))
                            xmlWriter.WriteElementString("ciudad_poblacion", fila("ciudad_poblacion_nacional_unificado_pf_cliente"))
                            xmlWriter.WriteElementString("colonia", fila("colonia_nacional_unificado_pf_cliente"))
                            xmlWriter.WriteEndElement()
                        End If
                        If sParte2 <> "" Then
                            xmlWriter.WriteStartElement("separado")
                            xmlWriter.WriteElementString("entidad_federativa", fila("entidad_federativa_nacional_separado_pf_cliente"))
                            xmlWriter.WriteElementString("codigo_postal", fila("codigo_postal_nacional_separado_pf_cliente"))
                            xmlWriter.WriteElementString("ciudad_poblacion", fila("ciudad_poblacion_nacional_separado_pf_cliente"))
                            xmlWriter.WriteElementString("delegacion_municipio", fila("delegacion_municipio_nacional_separado_pf_cliente"))
                            xmlWriter.WriteElementString("colonia", fila("colonia_nacional_separado_pf_cliente"))
                            xmlWriter.WriteElementString("calle", fila("calle_nacional_separado_pf_cliente"))
                            xmlWriter.WriteElementString("numero_exterior", fila("numero_exterior_nacional_separado_pf_cliente"))
                            xmlWriter.WriteElementString("numero_interior", fila("numero_interior_nacional_separado_pf_cliente"))
                            xmlWriter.WriteEndElement()
                        End If
                        xmlWriter.WriteEndElement()
                        xmlWriter.WriteEndElement()
                    End If
                    ' The foreign address of the natural person follows the same rule as the
                    ' user's: country required, unified detail optional.
                    If sPENFCliente <> "" Then
                        xmlWriter.WriteStartElement("extranjero")
                        xmlWriter.WriteElementString("pais", fila("pais_extranjero_pf_cliente"))

                        xmlWriter.WriteStartElement("tipo_domicilio")
                        If sDEUFCliente <> "" Then
                            xmlWriter.WriteStartElement("unificado")
                            xmlWriter.WriteElementString("domicilio_unificado", fila("domicilio_extranjero_unificado_pf_cliente"))
                            xmlWriter.WriteElementString("ciudad_poblacion", fila("ciudad_poblacion_extranjero_unificado_pf_cliente"))
                            xmlWriter.WriteElementString("colonia", fila("colonia_extranjero_unificado_pf_cliente"))
                            xmlWriter.WriteEndElement()
                        End If
                        xmlWriter.WriteEndElement()
                        xmlWriter.WriteEndElement()
                    End If
                    ' Closes domicilio, then persona_fisica.
                    xmlWriter.WriteEndElement()
                    xmlWriter.WriteEndElement()
                End If

                ' persona_moral is written when the company name is present.
                If sDRPMCliente <> "" Then
                    xmlWriter.WriteStartElement("persona_moral")
                    xmlWriter.WriteElementString("denominacion_razon", fila("denominacion_razon_pm_cliente"))
                    ' These two tests compare the raw field with "" and do not call ToString as
                    ' the other optional fields do.
                    If fila("fecha_constitucion_pm_cliente") <> "" Then
                        xmlWriter.WriteElementString("fecha_constitucion", fila("fecha_constitucion_pm_cliente"))
                    End If
                    If fila("rfc_pm_cliente") <> "" Then
                        xmlWriter.WriteElementString("rfc", fila("rfc_pm_cliente"))
                    End If
                    xmlWriter.WriteElementString("pais_nacionalidad", fila("pais_nacionalidad_pm_cliente"))
                    xmlWriter.WriteElementString("giro_mercantil", fila("giro_mercantil_pm_cliente"))

                    ' Same address layout as the natural person: domestic unified or separated
                    ' detail, then an optional foreign block.
                    xmlWriter.WriteStartElement("domicilio")
                    If sDNUPMCliente <> "" Or sParte3 <> "" Then
                        xmlWriter.WriteStartElement("nacional")
                        xmlWriter.WriteStartElement("tipo_domicilio")
                        If sDNUPMCliente <> "" Then
                            xmlWriter.WriteStartElement("unificado")
                            xmlWriter.WriteElementString("domicilio_unificado", fila("domicilio_nacional_unificado_pm_cliente"))
                            xmlWriter.WriteElementString("ciudad_poblacion", fila("ciudad_poblacion_nacional_unificado_pm_cliente"))
                            xmlWriter.WriteElementString("colonia", fila("colonia_nacional_unificado_pm_cliente"))
                            xmlWriter.WriteEndElement()
                        End If
                        If sParte3 <> "" Then
                            xmlWriter.WriteStartElement("separado")
                            xmlWriter.WriteElementString("estado_provincia", fila("entidad_federativa_nacional_separado_pm_cliente"))
                            xmlWriter.WriteElementString("codigo_postal", fila("codigo_postal_nacional_separado_pm_cliente"))
                            xmlWriter.WriteElementString("ciudad_poblacion", fila("ciudad_poblacion_nacional_separado_pm_cliente"))
                            xmlWriter.WriteElementString("colonia", fila("colonia_nacional_separado_pm_cliente"))
                            xmlWriter.WriteElementString("calle", fila("calle_nacional_separado_pm_cliente"))
                            xmlWriter.WriteElementString("numero_exterior", fila("numero_exterior_nacional_separado_pm_cliente"))
                            xmlWriter.WriteElementString("numero_interior", fila("numero_interior_nacional_separado_pm_cliente"))
                            xmlWriter.WriteEndElement()
                        End If
                        xmlWriter.WriteEndElement()
                        xmlWriter.WriteEndElement()
                    End If

                    If sPENPMCliente <> "" Then
                        xmlWriter.WriteStartElement("extranjero")
                        xmlWriter.WriteElementString("pais", fila("pais_extranjero_pm_cliente"))

                        xmlWriter.WriteStartElement("tipo_domicilio")
                        If sDEUPMCliente <> "" Then
                            xmlWriter.WriteStartElement("unificado")
                            xmlWriter.WriteElementString("domicilio_unificado", fila("domicilio_extranjero_unificado_pm_cliente"))
                            xmlWriter.WriteElementString("ciudad_poblacion", fila("ciudad_poblacion_extranjero_unificado_pm_cliente"))
                            xmlWriter.WriteElementString("colonia", fila("colonia_extranjero_unificado_pm_cliente"))
                            xmlWriter.WriteEndElement()
                        End If
                        xmlWriter.WriteEndElement()
                        xmlWriter.WriteEndElement()
                    End If
                    ' Closes domicilio before apoderado_legal, so that element comes last inside
                    ' persona_moral.
                    xmlWriter.WriteEndElement()
                    xmlWriter.WriteElementString("apoderado_legal", fila("apoderado_legal_pm_cliente"))
                    xmlWriter.WriteEndElement()
                End If
                ' Closes tipo_persona, then cliente.
                xmlWriter.WriteEndElement()
                xmlWriter.WriteEndElement()
            End If

            ' Closes persona_reportada, then operacion, so each row's elements stay inside their
            ' own operacion.
            xmlWriter.WriteEndElement()
            xmlWriter.WriteEndElement()

        Next

        ' Closes operaciones; the call after the comment below closes the reporte root.
        xmlWriter.WriteEndElement()


        ' Termina la estructura XMRE

        xmlWriter.WriteEndElement()
        ' Pushes any buffered output to the file before Finally closes the writer.
        xmlWriter.Flush()
        Finally
        xmlWriter.Close()
        End Try

    End Sub

    Private Sub btnModificatorio_Click(sender As System.Object, e As System.EventArgs) Handles btnModificatorio.Click
        ' A detail form is opened only when a grid row is selected; otherwise the user is told to
        ' pick one.
        If GridMaster.SelectedRows.Count > 0 Then
            ' Reads IdFDE from the current row; the column is hidden in FillGrid but stays bound,
            ' so its value can still be read.
            Dim rep As New FrmDetalle(GridMaster.Columns("IdFDE").Value)
            ' Tells the detail form whether the row belongs to the quarter before the current one,
            ' as computed by ValidaTrimestre.
            rep.ValPeriodo = ValidaTrimestre(GridMaster.Row)
            rep.Trimestre = GridMaster.Columns(1).CellValue(GridMaster.Row)
            ' Shown modally, so the reload below runs only after the detail form closes.
            rep.ShowDialog()
            ' Re-runs the query for the combos' current year and quarter, refreshing both the grid
            ' and dsGral so a later report includes any changes.
            FillGrid()
        Else
            MessageBox.Show("Debe seleccionar un elemento de la lista.", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
End Class
