' Lets the user pick a year and quarter, loads the matching cashier's-cheque records into a grid,
' and exports them as an XML report. The dsGral field is the shared state. FillGrid fills it.
' btnGenerarReporte_Click checks it to choose between a full export and a zero report. AddData
' reads it row by row to write the XML. A consult must run before generating: until then dsGral is
' Nothing, so generating falls into the zero-report branch. btnModificatorio_Click opens a detail
' form for the current record and reloads the grid when that form closes.
Imports System.Windows.Forms
Imports System.Windows.Forms.SaveFileDialog
Imports System.IO

Public Class frmChequeCaja

    ''' <summary>
    ''' Audit helper, used only during Load: it is created, called once and released there.
    ''' </summary>
    Private notAuditoria As ClassMyUtils

    ''' <summary>
    ''' Result of the last consult. It is Nothing until FillGrid first runs, and it is replaced on
    ''' every consult, including after a modification.
    ''' </summary>
    Dim dsGral As DataSet

    ''' <summary>
    ''' Writes an audit entry, then fills the quarter and year combos and selects the first quarter
    ''' and the current year.
    ''' </summary>
    Private Sub frmTInternacional_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        notAuditoria = New ClassMyUtils
        'SECCION DE AUDITORIA
        notAuditoria.RT_Auditoria(clsVaribles.varUsuario, EntSistemas.EnumSistemas.REPORTES_RELEVANTES_y_UNUSUALES, CATEnOpPerAud.ENT_REPORTES, "Ingreso Reporte Cheques de Caja")
        notAuditoria = Nothing

        ' Maps each quarter label to its number 1 to 4. The display text shows the label, while
        ' SelectedValue gives the number that FillGrid sends to the stored procedure.
        Dim List As New Dictionary(Of String, Integer)()
        List.Add("Enero - Marzo", 1)
        List.Add("Abril - Junio", 2)
        List.Add("Julio - Septiembre", 3)
        List.Add("Octubre - Diciembre", 4)

        cboMes.DisplayMember = "Key"
        cboMes.ValueMember = "Value"
        ' Binding a dictionary through a BindingSource yields KeyValuePair items, which is why the
        ' member names above are "Key" and "Value".
        cboMes.DataSource = New BindingSource(List, Nothing)
        ' The combo is cleared here and then set to index 0 after the year list is built, so the
        ' form opens on the first quarter.
        cboMes.SelectedIndex = -1

        Dim yearActual As Integer = Now.Year
        ' Adds seven years in descending order. For a current year Y, the list runs Y+3, Y+2, Y+1,
        ' Y, Y-1, Y-2, Y-3.
        For i = 0 To 6
            Me.cboYear.Items.Add((yearActual + 3) - i)
        Next
        cboMes.SelectedIndex = 0
        ' Index 0 is the newest entry, so index 3 is the current year.
        cboYear.SelectedIndex = 3
    End Sub

    ''' <summary>
    ''' Exports the data loaded by the last consult, or, after confirmation, a report with no
    ''' operations.
    ''' </summary>
    Private Sub btnGenerarReporte_Click(sender As System.Object, e As System.EventArgs) Handles btnGenerarReporte.Click
        ' Set to True when no consult has run or the last one returned no rows. False sends the
        ' flow to the full export through AddData.
        Dim ExisteRegistros As Boolean = False
        If dsGral Is Nothing Then
            ExisteRegistros = True
        Else
            If dsGral.Tables(0).Rows.Count = 0 Then
                ExisteRegistros = True
            End If
        End If
        If ExisteRegistros = False Then
            Dim dialog As SaveFileDialog = New SaveFileDialog()
            Dim Respuesta As String = Nothing
            dialog.Filter = "Archivos XML | *.XML"
            ' The suggested name uses the combo texts, so the quarter part is the label. For
            ' example, year Y with the second quarter gives "FCC_Y_Abril - Junio.xml".
            dialog.FileName = "FCC_" & Me.cboYear.Text & "_" & Me.cboMes.Text & ".xml"
            dialog.Title = "Guardar Archivo"
            ' ShowDialog returns a DialogResult that is stored in a String. The comparison below
            ' therefore depends on VB's implicit conversion between the enum and that string.
            Respuesta = dialog.ShowDialog()

            If Respuesta = DialogResult.OK Then
                ' The success message appears only if AddData returns without throwing.
                AddData(dialog.FileName)
                MsgBox("El archivo cheques de caja se ha generado correctamente", MsgBoxStyle.OkOnly, "Mensaje")
            End If
        Else
            ' With no data, nothing is written unless the user confirms with OK and then also
            ' accepts the save dialog.
            If MsgBox("No existen registros, ¿Está seguro de generar un reporte en ceros?", MsgBoxStyle.OkCancel, "Mensaje") = MsgBoxResult.Ok Then
                Dim dialog As SaveFileDialog = New SaveFileDialog()
                Dim Respuesta1 As String = Nothing
                dialog.Filter = "Archivos XML | *.XML"
                dialog.FileName = "FCC_" & Me.cboYear.Text & "_" & Me.cboMes.Text & ".xml"
                dialog.Title = "Guardar Archivo"
                Respuesta1 = dialog.ShowDialog()

                If Respuesta1 = DialogResult.OK Then
                    ' FileMode.Create replaces any existing file at the chosen path.
                    Dim fs1 As New FileStream(dialog.FileName, FileMode.Create, FileAccess.Write)
                    Dim writer As New StreamWriter(fs1)
                    Dim str As String = Nothing
                    ' Builds the whole zero report as text, with the same root, namespaces and
                    ' entity block that AddData writes, but with an empty operaciones element. The
                    ' entity codes are literals here, while AddData reads them from the data. The
                    ' quarter is SelectedIndex + 1, which matches the dictionary values 1 to 4.
                    ' For example, "Julio - Septiembre" is index 2, which gives "Y-3".
                    str = "<?xml version=""1.0"" encoding=""UTF-8""?>" & vbCrLf & _
                        "<reporte xmlns=""http://www.uif.shcp.gob.mx/recepcion/fcc"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"" xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"">" & vbCrLf & _
                            "<trimestre_reportado>" & Me.cboYear.Text & "-" & (cboMes.SelectedIndex + 1).ToString & "</trimestre_reportado>" & vbCrLf & _
                            "<entidad>" & vbCrLf & _
                            "<clave_organo_regulador>01-002</clave_organo_regulador>" & vbCrLf & _
                            "<clave_entidad>40-060</clave_entidad>" & vbCrLf & _
                            "</entidad>" & vbCrLf & _
                            "<operaciones/>" & vbCrLf & _
                        "</reporte>"
                    writer.WriteLine(str)
                    ' Closing the StreamWriter also closes the FileStream beneath it and flushes
                    ' the text to disk.
                    writer.Close()
                    MsgBox("El archivo cheques de caja se ha generado correctamente", MsgBoxStyle.OkOnly, "Mensaje")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Closes this form.
    ''' </summary>
    Private Sub btnSalir_Click(sender As System.Object, e As System.EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reloads dsGral and the grid for the selected year and quarter.
    ''' </summary>
    Private Sub btnConsultar_Click_1(sender As System.Object, e As System.EventArgs) Handles btnConsultar.Click
        Call FillGrid()
    End Sub

    ''' <summary>
    ''' Returns True if any open form's Name equals Forma. The comparison is case-sensitive. The
    ''' loop checks every form instead of stopping at the first match, which gives the same result.
    ''' </summary>
    Function estaAbieta(Forma As String) As Boolean
        Dim i As Integer = 0
        Dim bEstaAbierta As Boolean = False
        For i = 0 To System.Windows.Forms.Application.OpenForms.Count - 1
            If Forma.Equals(System.Windows.Forms.Application.OpenForms(i).Name) Then
                bEstaAbierta = True
            End If
        Next
        Return bEstaAbierta
    End Function

#Region "Consulta Principal"

    ''' <summary>
    ''' Runs the consult for the chosen quarter, stores the result in dsGral, binds it to the grid,
    ''' hides the key column and shows the row count.
    ''' </summary>
    Protected Sub FillGrid()
        Dim dsComplejo As New clsComplejo
        Dim ClsCatalogos As New ClassCatalogos
        Dim consulta As String = String.Empty

        ' The parameter is a quoted literal of the form year-quarter. For example, year Y with
        ' "Abril - Junio" selected produces sp_ConsultaFCC 'Y-2'. The combo texts go straight into
        ' the command text.
        consulta = "sp_ConsultaFCC '" & Me.cboYear.Text & "-" & Me.cboMes.SelectedValue & "'"

        dsGral = dsComplejo.fdtDataSet(consulta)

        ' The grid binds to the data member named "Table", so the DataSet returned by fdtDataSet
        ' must contain a table with that name.
        Me.gridFCC.SetDataBinding(dsGral, "Table")
        ' IdFCC stays in the bound data even though it is hidden, because btnModificatorio_Click
        ' reads it to open the detail form.
        Me.gridFCC.Splits(0).DisplayColumns("IdFCC").Visible = False
        Me.lblRegistros.Text = "Total de Registros " & Me.gridFCC.RowCount
    End Sub

#End Region


#Region "Exportar XML Detalle"

    ''' <summary>
    ''' Prefixes FileName with the first value of rutarelevantes from paramrep. No separator is
    ''' added, so the stored value must already end with one. If paramrep has no rows, Rows(0)
    ''' throws.
    ''' </summary>
    Private Function GetPath(ByVal FileName As String) As String
        Dim dsComplejo As New clsComplejo
        Dim dsReturn As New DataSet
        dsReturn = dsComplejo.fdtDataSet("select top 1 rutarelevantes from paramrep")
        Dim RutaArchivo As String = dsReturn.Tables(0).Rows(0)(0).ToString & FileName
        dsReturn.Clear()
        dsReturn.Dispose()
        Return RutaArchivo
    End Function

    ''' <summary>
    ''' Writes the full report for every row of dsGral to NombreArchivo. The caller only invokes it
    ''' when dsGral has at least one row, and the header fields rely on that by reading row 0.
    ''' </summary>
    Private Sub AddData(ByVal NombreArchivo As String)
        Dim ds, ds2, ds3 As New DataSet
        Dim strtrimestrereportado, strfoliotrimestralnumero, strfolioprevionumero, strfechafolio, strclavesucursal, strnumerooperacion, strmonedaoperacion, strmontooperacion As String
        Dim strnumerooperacion2, strmonedaoperacion2, strmontooperacion2, strpaisdepositante As String
        Dim strvariasnacionesnumero, stricitnumero, strvariasentidadesnumero, strnombreinstitucion, strimportetotal, strfechainicio, strfechafin As String
        Dim strimporteporinstrumento, strnumeroprioridadd, strpaisorigen, strpaisdestino, strnumeroseguimiento, strnumerofolionacional, strdescripcion As String
        Dim strnumeroprioridad As String

        'Variables para el Uso de Operantes

        Dim strtipopersonauso, strnombreCompleto, strdenominacionuso, strtipoideusonumerouso, strnumeroUso, strpaisEmusor, strpaisnacimientouso As String
        Dim strpaisnacionalidaduso, strciudaduso, strcodigopostalUso, strbuzonUso, strcoloniauso, strnumeroexteriorUso, strnumerointerioruso, strestadouso As String

        'Variables para el uso de persona fisica
        Dim strpersonafisicanombreuso, strpersonafisicapaternousopf, strpersonafisicamaternousopf, strnacimientouso, strgenerousopf, strpersonafisicacurpusopf, strpersonafisicarfcusopf, strpersonafisicaemailuso As String
        'Variables pata uso de persona Moral
        Dim strrazonsocialuso, strorganizacionuso, strcostituciouso, strrfcempresauso, stremailUso As String

        Dim strnumerolinea As String
        Dim stracumuloimporte As String
        Dim strnumerooperante As String
        Dim stropercambiario As String

        Dim strnumerocuentaopacambiaria As String


        Dim strtipopersona As String
        Dim strnombre, strdenominacion, strtipoideusonumero, strpaisemisor, strnumeroid, strclaveacreedor As String
        Dim strurlite As String
        Dim strnumerotelefono, strfecha, strnombrecliente, strdenocliente, strtipoidclientenumero, strfechanacimiento, strfechaconstitucion, strcliente As String

        Dim strnumerotelefonoenvia As String
        Dim strpaisnacionalidad, strrfc, strcurp, stremailenvia, strnumeroclienteenvia, strpaisconstitucion As String
        Dim strpaisnacimiento, strpaisnacionalidadclienteenvia, strotroideenvianumero, strocupacion, strgirocliente As String
        Dim strpaisnacionalidadcliente As String
        Dim strnumeroidcliente As String
        Dim strnumeroclientecliente As String
        Dim straplicapagograndevolumen As String
        Dim stramortizaciones As String
        Dim strfederatario As String
        Dim strpagogrupo As String


        Dim strpaisnacionalidadreceptor As String
        Dim strreferenciatransferencia As String
        Dim strprelacionpago As String


        Dim strtipopersonareceptor As String
        Dim strreferencia2 As String
        Dim strnombrereceptor As String
        Dim stradeno2reepcor As String


        Dim strcomision As String

        Dim strpersonafisicanombrerepetidor As String
        Dim strpersonafisicapaternorepetidor As String
        Dim strpersonafisicamaternorepetidor As String

        Dim strfechanacimientorepetidor, strpersonafisicacurprepetidor, strpersonafisicarfcrepetidor, strdevolucionpago As String
        Dim strpaisnacionalidadrepetidor, stremailrepetidor, strnumerorepetidor As String
        Dim strcomisiondevolucionpago As String
        Dim strrazonsocialcespen, strorganizacioncespen, strcostitucioncespen, strrfcempresacespen, stremailcens, strpaiscospen2


        Dim strtipopersonacespen, strnumerocliente, strreferenciadetallada As String
        Dim strnumerotelefonocespen, strpaiscospen, strnumeroexteriorcespen, strnumerointeriorcespen, strestadocespen As String
        Dim strciudadcespen, strcodigopostalcespen, strbuzoncespen, strbuzoncens2, strcoloniacespen, strestadocens2 As String
        Dim strnumeroexteriorcens2, strcolonianumerointeriorcens2, strciudadcens2, strcodigopostalcens2, strpaiscospen22, strreferencia3 As String
        Dim strformapago, strnumerotransferencia, stravisourgente, strhora, strobservacionestransferencia As String
        Dim strporcentajecomision As String
        Dim stradeno1cespen As String
        Dim strnumerolineames As String
        Dim strnumerooficio As String
        Dim straplicapagogrupo As String
        Dim strnumerooperacionreferenciada As String
        Dim strfolioafectado As String

        'variables uso de operante

        Dim strcomisionoperante As String
        Dim strclavesujetoobligado As String

        ' ds refers to the same DataSet object as dsGral, not a copy.
        ds = dsGral
        'Se crea el archivo XML
        Dim TextWriter As New System.Xml.XmlTextWriter(NombreArchivo, System.Text.Encoding.UTF8)
        ' The Try/Finally closes the writer, and with it the file handle, even when a row makes
        ' the export throw.
        Try
        '--formatea el texto
        TextWriter.Formatting = System.Xml.Formatting.Indented
        '--Escribe el Header
        TextWriter.WriteStartDocument()
        '---- Inicializa el reporte
        TextWriter.WriteStartElement("reporte")
        ' Declares the xsi and xsd prefixes on the root. The next line sets the default namespace,
        ' so the root carries the same three namespace declarations as the hand-built zero report.
        TextWriter.WriteAttributeString("xmlns", "xsi", Nothing, "http://www.w3.org/2001/XMLSchema-instance")
        TextWriter.WriteAttributeString("xmlns", "xsd", Nothing, "http://www.w3.org/2001/XMLSchema")
        TextWriter.WriteAttributeString("xmlns", "http://www.uif.shcp.gob.mx/recepcion/fcc")

        'Encabezado
        strtrimestrereportado = ds.Tables(0).Rows(0)("trimestre_reportado") 'obligatorio
        ' The quarter and entity codes are taken from the first row only. Any differing values in
        ' later rows are ignored.
        TextWriter.WriteElementString("trimestre_reportado", strtrimestrereportado)
        'Inicia Datos de la Entidad

        TextWriter.WriteStartElement("entidad")
        ' Row values are Objects that are converted to String implicitly when passed here. A
        ' DBNull in any of these columns fails that conversion and stops the export.
        TextWriter.WriteElementString("clave_organo_regulador", ds.Tables(0).Rows(0)("clave_organo_regulador")) 'Obligatorio
        TextWriter.WriteElementString("clave_entidad", ds.Tables(0).Rows(0)("clave_entidad")) 'Obligatorio

        '---------- Finaliza Datos de la Entidad
        TextWriter.WriteEndElement()

        '-----------Inicia Operaciones
        TextWriter.WriteStartElement("operaciones")

        ' Nothing here catches errors. A failure partway through the loop leaves a partly written
        ' file without its closing tags; the Finally below still closes the writer.
        For Each row As DataRow In ds.Tables(0).Rows

            'Variables para la información encabezado
            strfoliotrimestralnumero = row("folio_consecutivo")
            strfolioprevionumero = row("folio_previo")


            '--------------------Inicia Reportes 

            TextWriter.WriteStartElement("operacion")

            'Encabezado
            TextWriter.WriteElementString("folio_consecutivo", strfoliotrimestralnumero)
            ' The modificatorio block is written only when the row has a previous folio, which
            ' marks the operation as a correction of an earlier report.
            If strfolioprevionumero <> "" Then
                TextWriter.WriteStartElement("modificatorio")
                TextWriter.WriteElementString("folio_previo", strfolioprevionumero)
                TextWriter.WriteEndElement()
            End If
            strfechafolio = row("fecha") 'Obligatorio
            TextWriter.WriteElementString("fecha", strfechafolio)
            strclavesucursal = row("clave_sucursal")
            TextWriter.WriteElementString("clave_sucursal", strclavesucursal)
            'Datos de la Operacion
            TextWriter.WriteStartElement("datos_cheque")
            TextWriter.WriteElementString("numero_cheque", row("numero_cheque")) 'Obligatorio
            TextWriter.WriteElementString("moneda_cheque", row("moneda_cheque")) 'Obligatorio
            TextWriter.WriteElementString("monto_cheque", row("monto_cheque")) 'Obligatorio
            TextWriter.WriteEndElement()

            'Datos del Tipo de Operación Nombre del Beneficiario
            TextWriter.WriteStartElement("tipo_operacion")
            ' An empty beneficiary name selects the collection shape, institucion_emisora plus
            ' liquidacion_cobro. A non-empty name selects the issuance shape, datos_beneficiario
            ' plus liquidacion_expedicion, with the _expedicion columns. Exactly one of the two is
            ' written for each row.
            If row("nombre_beneficiario") <> "" Then
                TextWriter.WriteStartElement("datos_beneficiario")
                TextWriter.WriteElementString("nombre", row("nombre_beneficiario")) 'Obligatorio
                TextWriter.WriteEndElement()
                'Liquidacion Expedicion
                TextWriter.WriteStartElement("liquidacion_expedicion")
                TextWriter.WriteStartElement("liquidacion")
                TextWriter.WriteElementString("medio_liquidacion", row("medio_liquidacion_expedicion")) 'Obligatorio
                TextWriter.WriteElementString("numero_cuenta_cargo", row("numero_cuenta_cargo_expedicion")) 'Obligatorio
                TextWriter.WriteElementString("moneda_liquidacion", row("moneda_liquidacion_expedicion")) 'Obligatorio
                TextWriter.WriteElementString("monto_liquidacion", row("monto_liquidacion_expedicion")) 'Obligatorio
                TextWriter.WriteEndElement()

                ' Closes liquidacion_expedicion. The line before it closed the inner liquidacion
                ' element.
                TextWriter.WriteEndElement()
            Else
                TextWriter.WriteElementString("institucion_emisora", row("institucion_emisora")) 'Obligatorio
                'Liquidacion Cobro
                TextWriter.WriteStartElement("liquidacion_cobro")
                TextWriter.WriteStartElement("liquidacion")
                TextWriter.WriteElementString("medio_liquidacion", row("medio_liquidacion_cobro")) 'Obligatorio
                TextWriter.WriteElementString("numero_cuenta_abono", row("numero_cuenta_abono_cobro")) 'Obligatorio
                TextWriter.WriteElementString("moneda_liquidacion", row("moneda_liquidacion_cobro")) 'Obligatorio
                TextWriter.WriteElementString("monto_liquidacion", row("monto_liquidacion_cobro")) 'Obligatorio
                TextWriter.WriteEndElement()
                TextWriter.WriteEndElement()
            End If


            ' Every branch above must leave the writer back at tipo_operacion depth before this
            ' close. An extra or missing end call shifts every later element.
            TextWriter.WriteEndElement() 'Cierra el Tipo de operación 

            'Datos de la persona a reportar
            TextWriter.WriteStartElement("datos_persona_reportar")
            ' The four blocks below (user individual, user company, client individual, client
            ' company) are tested independently on their key column. A row can therefore emit
            ' several of them, or none, inside tipo_persona.
            TextWriter.WriteStartElement("tipo_persona")
            'sección del asociado

            If row("nombre_usuario_pf") <> "" Then
                TextWriter.WriteStartElement("usuario")

                TextWriter.WriteStartElement("persona_fisica")
                TextWriter.WriteElementString("nombre", row("nombre_usuario_pf")) 'Obligatorio
                TextWriter.WriteElementString("apellido_paterno", row("apellido_paterno_usuario_pf")) 'Obligatorio  
                TextWriter.WriteElementString("apellido_materno", row("apellido_materno_usuario_pf")) 'Obligatorio   
                ' Optional fields are written only when non-empty. Their position among the
                ' WriteElementString calls sets their order in the output, so reordering these
                ' calls changes the document.
                If row("fecha_nacimiento_usuario_pf") <> "" Then
                    TextWriter.WriteElementString("fecha_nacimiento", row("fecha_nacimiento_usuario_pf")) 'Obligatorio. Se validará que el año sea mayor a 1900. 
                End If
                If row("curp_usuario_pf") <> "" Then
                    TextWriter.WriteElementString("curp", row("curp_usuario_pf")) 'No obligatorio
                End If

                If row("rfc_usuario_pf") <> "" Then
                    TextWriter.WriteElementString("rfc", row("rfc_usuario_pf")) 'No obligatorio
                End If
                If row("pais_nacionalidad_usuario_pf") <> "" Then
                    TextWriter.WriteElementString("pais_nacionalidad", row("pais_nacionalidad_usuario_pf")) 'No obligatorio
                End If
                If row("correo_electronico_usuario_pf") <> "" Then
                    TextWriter.WriteElementString("correo_electronico", row("correo_electronico_usuario_pf")) 'No obligatorio                        
                End If
                ' Closes persona_fisica, then usuario.
                TextWriter.WriteEndElement()
                TextWriter.WriteEndElement()
            End If


            If row("denominacion_razon_usuario_pm") <> "" Then
                TextWriter.WriteStartElement("usuario")

                TextWriter.WriteStartElement("persona_moral")
                ' The company name is the key column tested above, so it is non-empty whenever
                ' this block runs.
                TextWriter.WriteElementString("denominacion_razon", row("denominacion_razon_usuario_pm")) 'Obligatorio
                If row("fecha_constitucion_usuario_pm") <> "" Then
                    TextWriter.WriteElementString("fecha_constitucion", row("fecha_constitucion_usuario_pm")) 'Obligatorio. Se validará que el año sea mayor a 1900. 
                End If
                If row("rfc_usuario_pm") <> "" Then
                    TextWriter.WriteElementString("rfc", row("rfc_usuario_pm")) 'No obligatorio
                End If
                If row("pais_nacionalidad_usuario_pm") <> "" Then
                    TextWriter.WriteElementString("pais_nacionalidad", row("pais_nacionalidad_usuario_pm")) 'No obligatorio
                End If
                If row("correo_electronico_usuario_pm") <> "" Then
                    TextWriter.WriteElementString("correo_electronico", row("correo_electronico_usuario_pm")) 'No obligatorio  
                End If
                ' Closes persona_moral, then usuario.
                TextWriter.WriteEndElement()
                TextWriter.WriteEndElement()
            End If

            'NODO CLIENTE PF
            If row("nombre_cliente_pf") <> "" Then
                TextWriter.WriteStartElement("cliente")
                TextWriter.WriteStartElement("persona_fisica")

                TextWriter.WriteElementString("nombre", row("nombre_cliente_pf")) 'Obligatorio
                TextWriter.WriteElementString("apellido_paterno", row("apellido_paterno_cliente_pf")) 'Obligatorio  
                TextWriter.WriteElementString("apellido_materno", row("apellido_materno_cliente_pf")) 'Obligatorio   
                If row("fecha_nacimiento_cliente_pf") <> "" Then
                    TextWriter.WriteElementString("fecha_nacimiento", row("fecha_nacimiento_cliente_pf")) 'Obligatorio. Se validará que el año sea mayor a 1900. 
                End If
                If row("curp_cliente_pf") <> "" Then
                    TextWriter.WriteElementString("curp", row("curp_cliente_pf")) 'No obligatorio
                End If
                If row("rfc_cliente_pf") <> "" Then
                    TextWriter.WriteElementString("rfc", row("rfc_cliente_pf")) 'No obligatorio
                End If
                If row("pais_nacimiento_cliente_pf") <> "" Then
                    TextWriter.WriteElementString("pais_nacimiento", row("pais_nacimiento_cliente_pf")) 'No obligatorio
                End If
                If row("pais_nacionalidad_cliente_pf") <> "" Then
                    TextWriter.WriteElementString("pais_nacionalidad", row("pais_nacionalidad_cliente_pf")) 'No obligatorio
                End If
                ' Unlike the optional fields around it, actividad_economica is written even when
                ' empty, which produces an empty element.
                TextWriter.WriteElementString("actividad_economica", row("actividad_economica_cliente_pf")) 'Obligatorio
                If row("correo_electronico_cliente_pf") <> "" Then
                    TextWriter.WriteElementString("correo_electronico", row("correo_electronico_cliente_pf")) 'No obligatorio
                End If
                TextWriter.WriteEndElement()
                TextWriter.WriteEndElement()
            End If

            'NODO CLIENTE PM
            If row("denominacion_razon_cliente_pm") <> "" Then
                TextWriter.WriteStartElement("cliente")
                TextWriter.WriteStartElement("persona_moral")
                TextWriter.WriteElementString("denominacion_razon", row("denominacion_razon_cliente_pm")) 'Obligatorio
                If row("fecha_constitucion_cliente_pm") <> "" Then
                    TextWriter.WriteElementString("fecha_constitucion", row("fecha_constitucion_cliente_pm")) 'Obligatorio. Se validará que el año sea mayor a 1900. 
                End If
                If row("rfc_cliente_pm") <> "" Then
                    TextWriter.WriteElementString("rfc", row("rfc_cliente_pm")) 'No obligatorio
                End If
                If row("pais_nacionalidad_cliente_pm") <> "" Then
                    TextWriter.WriteElementString("pais_nacionalidad", row("pais_nacionalidad_cliente_pm")) 'No obligatorio
                End If
                ' giro_mercantil is written unconditionally, like actividad_economica for
                ' individuals.
                TextWriter.WriteElementString("giro_mercantil", row("giro_mercantil_cliente_pm")) 'Obligatorio
                If row("correo_electronico_cliente_pm") <> "" Then
                    TextWriter.WriteElementString("correo_electronico", row("correo_electronico_cliente_pm")) 'No obligatorio
                End If
                ' apoderado_legal is also written unconditionally, after the optional e-mail
                ' element, so it is always the last child of persona_moral here.
                TextWriter.WriteElementString("apoderado_legal", row("apoderado_legal_cliente_pm"))
                TextWriter.WriteEndElement()
                TextWriter.WriteEndElement()
            End If
            'Cierra tipo_persona
            TextWriter.WriteEndElement()

            'Nodo de Domicilio
            TextWriter.WriteStartElement("domicilio")
            ' The domestic and foreign addresses are each written only when their unified address
            ' column is non-empty. The checks are independent, so domicilio can hold both, one or
            ' neither.
            If row("domicilio_nacional_unificado") <> "" Then

                ' The nacional/tipo_domicilio/unificado nesting needs the three end calls at the
                ' bottom of this block.
                TextWriter.WriteStartElement("nacional")
                TextWriter.WriteStartElement("tipo_domicilio")
                TextWriter.WriteStartElement("unificado")
                TextWriter.WriteElementString("domicilio_unificado", row("domicilio_nacional_unificado")) 'Obligatorio
                TextWriter.WriteElementString("ciudad_poblacion", row("ciudad_poblacion_nacional_unificado"))
                TextWriter.WriteElementString("colonia", row("colonia_nacional_unificado"))
                TextWriter.WriteElementString("codigo_postal", row("codigo_postal_nacional_unificado"))
                TextWriter.WriteEndElement()
                TextWriter.WriteEndElement()
                TextWriter.WriteEndElement()

            End If
            If row("domicilio_extranjero_unificado") <> "" Then
                ' For a foreign address, pais comes before tipo_domicilio and is read from
                ' pais_extranjero.
                TextWriter.WriteStartElement("extranjero")
                TextWriter.WriteElementString("pais", row("pais_extranjero")) 'Obligatorio
                TextWriter.WriteStartElement("tipo_domicilio")
                TextWriter.WriteStartElement("unificado")
                TextWriter.WriteElementString("domicilio_unificado", row("domicilio_extranjero_unificado")) 'Obligatorio
                TextWriter.WriteElementString("ciudad_poblacion", row("ciudad_poblacion_extranjero_unificado"))
                TextWriter.WriteElementString("colonia", row("colonia_extranjero_unificado"))
                TextWriter.WriteElementString("codigo_postal", row("codigo_postal_extranjero_unificado"))
                TextWriter.WriteEndElement()
                TextWriter.WriteEndElement()
                TextWriter.WriteEndElement()
            End If

            ' Closes domicilio.
            TextWriter.WriteEndElement()


            ' The telephone block depends only on numero_telefono. The country code and extension
            ' inside it are emitted only when present.
            If row("numero_telefono") <> "" Then
                TextWriter.WriteStartElement("telefono")
                If row("clave_pais_telefono") <> "" Then
                    TextWriter.WriteElementString("clave_pais", row("clave_pais_telefono"))
                End If
                TextWriter.WriteElementString("numero_telefono", row("numero_telefono")) 'Obligatorio
                If row("extension_telefono") <> "" Then
                    TextWriter.WriteElementString("extension", row("extension_telefono")) 'No obligatorio
                End If
                TextWriter.WriteEndElement()
            End If

            ' Closes datos_persona_reportar.
            TextWriter.WriteEndElement() '/datos_persona a reportar

            ' Closes the operacion element opened for this row.
            TextWriter.WriteEndElement()

        Next
        ' Closes operaciones once all rows are written. The next end call closes the root.
        TextWriter.WriteEndElement()


        '---------- Finaliza Reportes

        ' --- Finaliza el Reporte ----
        TextWriter.WriteEndElement()


        ' --- Termina el Documento ---
        TextWriter.Flush()
        Finally
        ' Closing the writer also ends the file. If the loop failed partway, the file on disk
        ' holds only the elements written before the failure.
        TextWriter.Close()
        End Try

        '---Termina el archivo
    End Sub

#End Region

    ''' <summary>
    ''' Opens the detail form for the grid's current record, keyed by its hidden IdFCC value, and
    ''' reloads the grid after that modal form closes so any edits appear.
    ''' </summary>
    Private Sub btnModificatorio_Click(sender As System.Object, e As System.EventArgs) Handles btnModificatorio.Click
        If Me.gridFCC.SelectedRows.Count > 0 Then
            Dim f As New frmChequeCaja_Detalle
            ' IdFCC is read through the column's Value, which gives the value for the grid's
            ' current row rather than any particular selected row.
            f.valIndex = Me.gridFCC.Columns("IdFCC").Value
            f.ShowDialog()
            Call FillGrid()
        Else
            ' Shown when the grid has no selected rows, in which case no detail form opens.
            MessageBox.Show("Debe seleccionar un elemento de la lista.", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
End Class
