' Lets the user pick a month and year, load that month's international transfer records from the
' sp_ConsultaFTI stored procedure into a grid, and export them as an XML report. llenarGrid stores
' each query result in the shared dsGral DataSet. The export button checks dsGral: when it has
' rows, AddData writes one operacion element per row; when it is Nothing or empty, the user can
' confirm writing a fixed document with no operations instead. Double-clicking a row or pressing
' the modify button opens frmDetalleFTI for the current row, with a ValidaMes flag, and reloads
' the grid once that dialog closes.
Option Explicit On
Imports C1.Win.C1TrueDBGrid
Imports DevExpress.XtraEditors
Imports C1.Win.C1TrueDBGrid.C1TrueDBGrid

Public Class frmTInternacional

    ''' <summary>
    ''' Lives only inside the Load handler: it is created, used for one audit call and set back to
    ''' Nothing.
    ''' </summary>
    Dim notAuditoria As ClassMyUtils
    ''' <summary>
    ''' Last result loaded by llenarGrid; stays Nothing until the first query returns. The export
    ''' button reads it, and AddData takes the report header from its first row.
    ''' </summary>
    Dim dsGral As DataSet
    Private Sub c1GridDatos_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub frmTInternacional_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        notAuditoria = New ClassMyUtils
        ' The audit entry for the current user is written before the combos are filled, so it is
        ' recorded even if nothing is ever queried.
        notAuditoria.RT_Auditoria(clsVaribles.varUsuario, EntSistemas.EnumSistemas.REPORTES_RELEVANTES_y_UNUSUALES, CATEnOpPerAud.ENT_REPORTES, "Entrada Reporte Transferencia Internacional")
        notAuditoria = Nothing

        ' Months are added in calendar order, so SelectedIndex + 1 is the month number used by
        ' llenarGrid, GetData and the zero report (Marzo is index 2, so month 3).
        cboMes.Items.Add("Enero")
        cboMes.Items.Add("Febrero")
        cboMes.Items.Add("Marzo")
        cboMes.Items.Add("Abril")
        cboMes.Items.Add("Mayo")
        cboMes.Items.Add("Junio")
        cboMes.Items.Add("Julio")
        cboMes.Items.Add("Agosto")
        cboMes.Items.Add("Septiembre")
        cboMes.Items.Add("Octubre")
        cboMes.Items.Add("Noviembre")
        cboMes.Items.Add("Diciembre")
        Dim curYear As Integer = Year(Now())
        ' Seven years, from three ahead of the current year down to three back. Index 3 selects
        ' the current year.
        For i As Integer = 0 To 6
            cboYear.Items.Add(curYear + 3 - i)
        Next
        ' The form opens on January of the current year, but nothing is queried until the user
        ' presses Consultar.
        cboMes.SelectedIndex = 0
        cboYear.SelectedIndex = 3
    End Sub

    ''' <summary>
    ''' Builds the period key YYYY-MM from the combos, runs the stored procedure, binds the result
    ''' and updates the row count. It returns True whether or not the query succeeded, because the
    ''' Catch only shows the message.
    ''' </summary>
    Private Function llenarGrid() As Boolean
        Dim llena As Boolean = False
        Try
            Dim catalogo As New ClassCatalogos
            ' Month number as text, from "1" to "12".
            Dim mes As String = CStr(cboMes.SelectedIndex + 1)
            Dim Year As String = CStr(IIf(cboYear.SelectedIndex <> -1, cboYear.Text, "NULL"))
            Dim complejo As New clsComplejo
            Dim SQL As String = String.Empty
            ' With implicit conversion the string mes is compared as a number, so months below 10
            ' get a leading zero: Marzo gives sp_ConsultaFTI '<year>-03' and Noviembre gives
            ' '<year>-11'.
            SQL = "sp_ConsultaFTI '" & cboYear.Text & "-" & IIf(mes < 10, "0" & mes.ToString(), mes.ToString()) & "'"

            ' This replaces the data used by the export. If fdtDataSet throws, dsGral keeps the
            ' previously loaded month.
            dsGral = complejo.fdtDataSet(SQL)
            ' The binding uses the default name "Table", which a DataSet gives its first result
            ' table.
            gridFTI.SetDataBinding(dsGral, "Table")
            ' IdFTI is only hidden from view and stays in the bound data. The detail dialogs read
            ' the record id from grid column 0.
            gridFTI.Splits(0).DisplayColumns("IdFTI").Visible = False
            lblRegistros.Text = "Total de Registros " & gridFTI.RowCount
        Catch ex As Exception
            ' The error is only displayed. The grid and dsGral may still hold the previous
            ' results.
            MessageBox.Show(ex.Message)
        End Try

        llena = True
        Return llena
    End Function

    Private Sub btnConsultar_Click(sender As Object, e As System.EventArgs) Handles btnConsultar.Click
        llenarGrid()
    End Sub

    ''' <summary>
    ''' Picks between a full export from dsGral and a zero-operations report, based on whether any
    ''' rows are loaded.
    ''' </summary>
    Private Sub btnGenerarReporte_Click(sender As Object, e As System.EventArgs) Handles btnGenerarReporte.Click
        Dim vacio = False

        ' The report counts as empty when no query has run yet or when the first table returned no
        ' rows.
        If dsGral Is Nothing Then
            vacio = True
        Else
            If dsGral.Tables(0).Rows.Count = 0 Then
                vacio = True
            End If
        End If

        If vacio = False Then
            Dim sdialog As System.Windows.Forms.SaveFileDialog
            sdialog = New SaveFileDialog
            Dim resultado As String = Nothing

            With sdialog
                .Filter = "Archivos XML | *.XML"
                ' The suggested file name uses the month's text, not its number, for example
                ' FTI_<year>_Marzo.xml.
                .FileName = "FTI_" & cboYear.Text & "_" & cboMes.Text & ".xml"
                .Title = "Guardar Archivo"
                ' ShowDialog returns a DialogResult. OK converts to 1 and Cancel to 2, so the
                ' check below passes only when the user confirmed a file.
                resultado = CInt(sdialog.ShowDialog())
            End With

            If resultado = 1 Then
                ' AddData creates or overwrites the chosen file with the rows in dsGral.
                AddData(sdialog.FileName)
                MsgBox("El archivo de transferencias internacionales se ha generado correctamente", MsgBoxStyle.OkOnly, "Mensaje")
            End If
        ElseIf vacio = True Then
            ' The zero report is written only when the user answers OK to this confirmation.
            If MsgBox("No existen registros, ¿Está seguro de generar un reporte en ceros?", MsgBoxStyle.OkCancel, "Mensaje") = MsgBoxResult.Ok Then
                Dim sdialog As System.Windows.Forms.SaveFileDialog
                sdialog = New SaveFileDialog
                Dim resultado As String = Nothing

                With sdialog
                    .Filter = "Archivos XML | *.XML"
                    .FileName = "FTI_" & cboYear.Text & "_" & cboMes.Text & ".xml"
                    .Title = "Guardar Archivo"
                    resultado = CInt(sdialog.ShowDialog())
                End With

                If resultado = 1 Then
                    ' FileMode.Create truncates an existing file of the same name before writing.
                    Dim FStream As New IO.FileStream(sdialog.FileName, IO.FileMode.Create, IO.FileAccess.Write)
                    Dim writer As New IO.StreamWriter(FStream)
                    ' The zero report takes the month from the combos and writes it padded, e.g.
                    ' March as YYYY-03. The entity keys are fixed here, while AddData reads them
                    ' from the data.
                    Dim strXML As String = "<?xml version=""1.0"" encoding=""UTF-8""?>" & vbNewLine & _
                                           "<reporte xmlns=""http://www.uif.shcp.gob.mx/recepcion/fti"" xsi:schemaLocation=""http://www.uif.shcp.gob.mx/recepcion/fti fti.xsd"" xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"">" & vbNewLine & _
                                           "<mes_reportado>" & cboYear.Text & "-" & (cboMes.SelectedIndex + 1).ToString("00") & "</mes_reportado>" & vbNewLine & _
                                           "<entidad>" & vbNewLine & _
                                           "<clave_organo_regulador>01-002</clave_organo_regulador>" & vbNewLine & _
                                           "<clave_entidad>40-060</clave_entidad>" & vbNewLine & _
                                           "</entidad>" & vbNewLine & _
                                           "<operaciones/>" & vbNewLine & _
                                           "</reporte>"

                    ' The StreamWriter writes UTF-8 by default, which matches the encoding in the
                    ' declaration. Closing the writer also closes FStream.
                    writer.WriteLine(strXML)
                    writer.Close()
                    MsgBox("El archivo transferencias internacionales se ha generado correctamente", MsgBoxStyle.OkOnly, "Mensaje")
                End If
            End If
        End If
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As System.EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' A double-click opens the detail for the current row. Unlike the modify button, it does not
    ''' check for a selected row first.
    ''' </summary>
    Private Sub gridFTI_DoubleClick(sender As Object, e As System.EventArgs) Handles gridFTI.DoubleClick
        abrirDetalle()
    End Sub

    ''' <summary>
    ''' Shows the detail dialog modally for the current grid row and then reloads the grid so any
    ''' edits appear. It always returns False.
    ''' </summary>
    Private Function abrirDetalle() As Boolean
        Dim frmDetFTI As New frmDetalleFTI
        ' The id is read from column 0 at the current row, not from the selection.
        frmDetFTI.idFTI = gridFTI.Columns(0).CellValue(gridFTI.Row)
        ' ValidaMes is evaluated before the dialog opens and is handed over as a plain value.
        frmDetFTI.ValidaMes = ValidaMes()
        frmDetFTI.ShowDialog()
        llenarGrid()
        Return False
    End Function

    Protected Function ValidaMes() As Boolean
        Dim mesReportado As String = String.Empty
        Dim mes As String = String.Empty
        Dim año As String = String.Empty
        Dim mesActual As String = String.Empty
        ' Column 1 must hold the reported month as AAAA-M or AAAA-MM. Both the month part and
        ' the year are compared.
        mesReportado = gridFTI.Columns(1).CellValue(gridFTI.Row)
        ' The first four characters are taken as the year. A value shorter than six characters
        ' makes Substring throw.
        año = mesReportado.Substring(0, 4)
        ' mesActual is a String holding the current month number. The arithmetic and comparison
        ' below rely on implicit conversion.
        mesActual = Month(DateTime.Now)
        If mesReportado.Length = 6 Then    'AAAA-M
            mes = mesReportado.Substring(5, 1)
        Else                               'AAAA-MM
            mes = mesReportado.Substring(5, 2)
        End If
        ' This is the previous calendar month, with January wrapping to 12. Run in March, only
        ' rows for month 2 of the same year return True.
        If mesActual = 1 Then
            mesActual = 12
        Else
            mesActual = mesActual - 1
        End If

        ' The year is compared with the year one month ago, so the January wrap works: run in
        ' January, only a row for month 12 of the previous year returns True.
        If Int(mes) = mesActual And CInt(año) = DateTime.Now.AddMonths(-1).Year Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Reads the first rutarelevantes value from paramrep and appends FileName straight onto it.
    ''' The stored path must therefore end in a separator to point inside that folder.
    ''' </summary>
    Private Function GetPath(ByVal FileName As String) As String
        Dim complejo As New clsComplejo
        Dim ruta As String
        Dim ds As New DataSet
        ds = complejo.fdtDataSet("select top 1 rutarelevantes from paramrep")
        ' Throws if paramrep has no rows, because Rows(0) does not exist.
        ruta = ds.Tables(0).Rows(0).Item(0).ToString & FileName
        ds.Clear()
        ds.Dispose()
        Return ruta
    End Function

    ''' <summary>
    ''' Writes the full report for every row in dsGral to NombreArchivo. The header comes from the
    ''' first row and the operations from all rows. The order of the Write calls is the element
    ''' order in the file, and every WriteStartElement must be matched by a WriteEndElement at the
    ''' same nesting level.
    ''' </summary>
    Private Sub AddData(ByVal NombreArchivo As String)
        Dim dsData As New DataSet
        Dim dsData1 As New DataSet
        Dim dsData2 As New DataSet
        Dim myFileName As String
        myFileName = NombreArchivo
        Dim mes_reportado As String, clae_organo_regulador As String, clave_entidada As String
        Dim domicilio_nacional_unificado As String, domicilio_extranjero_unificado As String, nombre_pf As String, nombre_pm As String, razon As String, telefono As String
        Dim i As Integer

        ' create my XML document
        Dim objXmlTextWriter As New Xml.XmlTextWriter(myFileName, System.Text.Encoding.UTF8)
        With objXmlTextWriter
            ' Close runs in Finally, so the file is released even if a row fails. The exception
            ' still reaches the caller, and the file keeps whatever was written before the
            ' failure.
            Try
            .Formatting = Xml.Formatting.Indented
            .WriteStartDocument()  ' write XML Declaration
            .WriteStartElement("reporte")  ' open root element
            ' The xsi prefix is declared first because the schemaLocation attribute on the next
            ' line uses it. Together these write the same three root attributes as the zero
            ' report.
            .WriteAttributeString("xmlns", "xsi", Nothing, "http://www.w3.org/2001/XMLSchema-instance")
            .WriteAttributeString("xsi", "schemaLocation", Nothing, "http://www.uif.shcp.gob.mx/recepcion/fti fti.xsd")
            .WriteAttributeString("xmlns", "http://www.uif.shcp.gob.mx/recepcion/fti")
            ' dsData refers to the same DataSet object as dsGral, not a copy.
            dsData = dsGral
            Dim ajuste_mes As String
            ' mes_reportado, clave_organo_regulador and clave_entidad are read from the first row
            ' only, so every row is assumed to share the same month and entity.
            ajuste_mes = dsData.Tables(0).Rows(0).Item("mes_reportado")
            ' Only a six-character value such as AAAA-M is rebuilt. Values already in AAAA-MM form
            ' pass through unchanged.
            If Len(ajuste_mes) = 6 Then
                'arma de nuevo la fecha 2012-3 colocandole un 0 en mes
                Dim mm As String
                Dim aaaa As String
                aaaa = Mid(ajuste_mes, 1, 4)
                mm = "0" & Mid(ajuste_mes, 6, 6)
                ajuste_mes = aaaa & "-" & mm
            End If

            .WriteElementString("mes_reportado", ajuste_mes)
            .WriteStartElement("entidad")
            .WriteElementString("clave_organo_regulador", dsData.Tables(0).Rows(0).Item("clave_organo_regulador"))
            .WriteElementString("clave_entidad", dsData.Tables(0).Rows(0).Item("clave_entidad"))
            .WriteEndElement()
            .WriteStartElement("operaciones")
            ' Each DataRow becomes one operacion element inside operaciones.
            For Each dr As DataRow In dsData.Tables(0).Rows
                Dim operaciones_reportadas As String
                Dim modificatorio As String
                Dim folio_previo As String
                Dim folio_consecutivo As String
                Dim registro_cero As String

                ' Assigning a DBNull column to a String throws in Visual Basic. The procedure must
                ' therefore return empty strings, not nulls, for every column read in this loop.
                folio_previo = dr.Item("folio_Previo")
                folio_consecutivo = dr.Item("folio_consecutivo")

                ' Transferencias
                .WriteStartElement("operacion")
                .WriteElementString("folio_consecutivo", folio_consecutivo)
                ' The modificatorio block, holding the previous folio, is written only when
                ' folio_Previo is not empty.
                If folio_previo <> "" Then
                    .WriteStartElement("modificatorio")
                    .WriteElementString("folio_previo", folio_previo)
                    .WriteEndElement()
                End If
                .WriteElementString("fecha", dr.Item("fecha"))
                .WriteElementString("referencia", dr.Item("referencia")) 'referencia operacion
                ' Inside transferencia, the envio, recepcion and vostro blocks each depend only on
                ' their own bic_aba column. A row may produce several of these blocks or none.
                .WriteStartElement("transferencia")
                'transferencia_en_pais_envio
                If dr.Item("bic_aba_envio") <> "" Then
                    .WriteStartElement("transferencia_envio")
                    .WriteElementString("bic_aba", dr.Item("bic_aba_envio"))
                    .WriteElementString("datos_destinatario", dr.Item("datos_destinatario_envio"))

                    ''arma operacion origen y destino envio

                    operaciones_reportadas = dr.Item("operacion_origen_envio")
                    If operaciones_reportadas = "" Then
                        'ok no se anexa nada
                    Else
                        .WriteElementString("operacion_origen", operaciones_reportadas)
                        operaciones_reportadas = ""
                    End If
                    operaciones_reportadas = dr.Item("operacion_destino_envio")
                    If operaciones_reportadas = "" Then
                        'ok no se anexa nada
                    Else
                        .WriteElementString("operacion_destino", operaciones_reportadas)
                        operaciones_reportadas = ""
                    End If
                    'fin de operacion origen y destino

                    .WriteStartElement("instrumentos_origen")
                    .WriteStartElement("instrumento_origen")
                    .WriteElementString("instrumento_monetario_origen", dr.Item("instrumento_monetario_origen_envio"))
                    .WriteElementString("moneda_origen", dr.Item("moneda_origen_envio"))
                    .WriteElementString("monto_instrumento_origen", dr.Item("monto_instrumento_origen_envio"))

                    .WriteEndElement()
                    .WriteEndElement()

                    ' inicio de mensaje transferencia_apgo_envio 
                    Dim registro_mensaje_envio As String
                    registro_mensaje_envio = dr.Item("mensaje_envio")

                    'fin mensaje de transferencia_apgo_envio
                    .WriteEndElement()
                End If

                ' The recepcion block mirrors the envio block, but uses datos_ordenante and
                ' destination instruments.
                If dr.Item("bic_aba_recepcion") <> "" Then
                    .WriteStartElement("transferencia_recepcion")
                    .WriteElementString("bic_aba", dr.Item("bic_aba_recepcion"))
                    .WriteElementString("datos_ordenante", dr.Item("datos_ordenante_recepcion"))
                    'inicio de operaciones origen y destino	recepcion
                    operaciones_reportadas = dr.Item("operacion_origen_recepcion")
                    If operaciones_reportadas.Trim() = "" Then
                        'ok no se anexa nada
                    Else
                        .WriteElementString("operacion_origen", operaciones_reportadas)
                        operaciones_reportadas = ""
                    End If
                    operaciones_reportadas = dr.Item("operacion_destino_recepcion")
                    If operaciones_reportadas.Trim() = "" Then
                        'ok no se anexa nada
                    Else
                        .WriteElementString("operacion_destino", operaciones_reportadas)
                        operaciones_reportadas = ""
                    End If
                    ' fin de operaciones origen y destino	recepcion
                    .WriteStartElement("instrumentos_destino")
                    .WriteStartElement("instrumento_destino")

                    .WriteElementString("instrumento_monetario_destino", dr.Item("instrumento_monetario_destino_recepcion"))
                    .WriteElementString("moneda_destino", dr.Item("moneda_destino_recepcion"))
                    .WriteElementString("monto_instrumento_destino", dr.Item("monto_instrumento_destino_recepcion"))
                    .WriteEndElement()
                    .WriteEndElement()
                    ' Three closes: instrumento_destino, instrumentos_destino and
                    ' transferencia_recepcion.
                    .WriteEndElement()
                End If

                ' vostro
                If dr.Item("bic_aba_vostro") <> "" Then
                    ' In vostro, the participant list with its single participant is closed before
                    ' bic_aba and the remaining fields are written.
                    .WriteStartElement("vostro")
                    .WriteStartElement("nombres_participantes_vostro")
                    .WriteStartElement("nombre_participante_vostro")

                    .WriteElementString("nombre_corresponsal", dr.Item("nombre_corresponsal_vostro"))
                    .WriteElementString("nombre_entidad_origen", dr.Item("nombre_entidad_origen_vostro"))
                    registro_cero = ""

                    .WriteEndElement()
                    .WriteEndElement()


                    .WriteElementString("bic_aba", dr.Item("bic_aba_vostro"))
                    .WriteElementString("datos_ordenante", dr.Item("datos_ordenante_vostro"))
                    ' operacion origen y destino
                    operaciones_reportadas = dr.Item("operacion_origen_vostro")

                    If operaciones_reportadas = "" Then
                        'ok no anexa nada
                    Else
                        .WriteElementString("operacion_origen", operaciones_reportadas)
                        operaciones_reportadas = ""
                    End If

                    ' registro_cero and registro_cerob are only scratch holders for optional
                    ' values, and an empty value skips the element.
                    registro_cero = dr.Item("nombre_entidad_destino_vostro")
                    If registro_cero = "" Then
                        'ok no se anexa nada
                    Else
                        .WriteElementString("nombre_entidad_destino", registro_cero)
                        registro_cero = ""
                    End If

                    Dim registro_cerob As String
                    registro_cerob = dr.Item("datos_destinatario_vostro")
                    If registro_cerob = "" Then
                        'ok no se anexa nada
                    Else
                        .WriteElementString("datos_destinatario", registro_cerob)
                        registro_cerob = ""
                    End If

                    ' operacion origen y destino
                    operaciones_reportadas = dr.Item("operacion_destino_vostro")

                    If operaciones_reportadas = "" Then
                        'ok no anexa nada
                    Else
                        .WriteElementString("operacion_destino", operaciones_reportadas)
                        operaciones_reportadas = ""
                    End If
                    ' fin de operacion origen y destino
                    .WriteEndElement()
                End If
                ' Closes the transferencia element opened before the three blocks.
                .WriteEndElement() 'end tranferencia

                'cliente
                .WriteStartElement("persona")
                .WriteStartElement("tipo_persona")
                nombre_pf = dr.Item("nombre_pf")
                If nombre_pf <> "" Then
                    .WriteStartElement("persona_fisica")
                    .WriteElementString("nombre", dr.Item("nombre_pf"))

                    .WriteElementString("apellido_paterno", dr.Item("apellido_paterno_pf"))
                    .WriteElementString("apellido_materno", dr.Item("apellido_materno_pf"))
                    .WriteElementString("fecha_nacimiento", dr.Item("fecha_nacimiento_pf"))

                    ' curp and pais_nacimiento are optional. The other persona_fisica fields are
                    ' always written, even when empty.
                    If dr.Item("curp_pf") <> "" Then
                        .WriteElementString("curp", dr.Item("curp_pf"))
                    End If
                    .WriteElementString("rfc", dr.Item("rfc_pf"))
                    If dr.Item("pais_nacimiento_pf") <> "" Then
                        .WriteElementString("pais_nacimiento", dr.Item("pais_nacimiento_pf"))
                    End If
                    .WriteElementString("pais_nacionalidad", dr.Item("pais_nacionalidad_pf"))
                    .WriteElementString("actividad_economica", dr.Item("actividad_economica_pf"))
                    .WriteEndElement()
                End If
                razon = dr.Item("razon_social_pm")
                If razon <> "" Then
                    .WriteStartElement("persona_moral")
                    .WriteElementString("razon_social", razon)
                    .WriteElementString("fecha_constitucion", dr.Item("fecha_constitucion_pm"))
                    .WriteElementString("rfc", dr.Item("rfc_pm"))
                    .WriteElementString("pais_nacionalidad", dr.Item("pais_nacionalidad_pm"))
                    .WriteElementString("giro_mercantil", dr.Item("giro_mercantil_pm"))
                    .WriteElementString("apoderado_legal", dr.Item("apoderado_legal_pm"))
                    .WriteEndElement()
                End If
                .WriteEndElement() 'end tipo_persona
                'anexa domicilio
                .WriteStartElement("domicilio")
                'pais nacional
                domicilio_nacional_unificado = dr.Item("domicilio_nacional_unificado")

                ' The inner test repeats this one, so whenever nacional is written it always
                ' contains a unificado address.
                If Trim(domicilio_nacional_unificado) <> "" Then
                    .WriteStartElement("nacional")
                    'nacional
                    .WriteStartElement("tipo_domicilio")
                    'nacional
                    If Trim(domicilio_nacional_unificado) <> "" Then
                        'nacional unificado 1
                        .WriteStartElement("unificado")
                        .WriteElementString("domicilio_unificado", dr.Item("domicilio_nacional_unificado"))
                        .WriteElementString("ciudad_poblacion", dr.Item("ciudad_poblacion_nacional_unificado"))
                        .WriteElementString("codigo_postal", dr.Item("codigo_postal_nacional_unificado"))
                        .WriteEndElement()
                        'nacional unificado 1
                    End If
                    '1 tipo_domicilio
                    .WriteEndElement()
                    '1 nacional
                    .WriteEndElement()
                End If

                domicilio_extranjero_unificado = dr.Item("domicilio_extranjero_unificado")
                Dim tmppais As String
                tmppais = dr.Item("pais_extranjero")

                ' The extranjero block depends on pais_extranjero, not on the address. When the
                ' address is blank, tipo_domicilio is written empty.
                If tmppais <> "" Then

                    .WriteStartElement("extranjero")
                    .WriteElementString("pais", dr.Item("pais_extranjero"))

                    'domicilio_extranjero
                    .WriteStartElement("tipo_domicilio")
                    'extranjero
                    '2 domicilio_extranjero_unificado
                    If Trim(domicilio_extranjero_unificado) <> "" Then
                        '2 unificado 2
                        .WriteStartElement("unificado")
                        .WriteElementString("domicilio_unificado", dr.Item("domicilio_extranjero_unificado"))
                        .WriteElementString("ciudad_poblacion", dr.Item("ciudad_poblacion_extranjero_unificado"))
                        .WriteElementString("codigo_postal", dr.Item("codigo_postal_extranjero_unificado"))

                        .WriteEndElement()
                        '2 unificado 2
                    End If
                    '2 tipo_domicilio
                    .WriteEndElement()
                    '2 extranjero
                    .WriteEndElement()
                End If

                .WriteEndElement() 'end domicilio
                'telefono
                .WriteStartElement("telefono")
                ' Each row carries exactly one telephone number.
                .WriteElementString("numero_telefono", dr.Item("numero_telefono"))

                .WriteEndElement()
                .WriteEndElement() 'end persona
                .WriteEndElement() 'end operacion
            Next
            ' These two closes balance operaciones and the root reporte. Flush then pushes the
            ' buffered output to the file before Close.
            .WriteEndElement() 'end operaciones
            .WriteEndElement() 'end reporte
            .Flush()
            Finally
            .Close()
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Removes every character that is not a word character, dot, @ or hyphen; for example "a
    ''' b#c.d" becomes "abc.d". In .NET, \w also keeps Unicode letters such as ñ.
    ''' </summary>
    Public Function CleanInput(ByVal strIn As String) As String
        ' Replace invalid characters with empty strings.
        Try
            Return System.Text.RegularExpressions.Regex.Replace(strIn, "[^\w\.@-]", "")
            ' If replacing invalid characters fails,
            ' we should return Empty.
        Catch e As Exception
            Return [String].Empty
        End Try
    End Function

    ''' <summary>
    ''' Runs the same stored procedure as llenarGrid, but builds the key from SelectedItem and then
    ''' pads it. On an error it shows a message and returns Nothing.
    ''' </summary>
    Private Function GetData() As DataSet
        Dim _Complejo As New clsComplejo
        Dim cat As New ClassCatalogos
        Dim strSQL As String

        Dim dr As DataRow

        Dim _Lista As New ArrayList
        Dim dsConsulta As New DataSet

        Dim buscamesyear As String
        ' + binds tighter than &, so the month number is added before the concatenation: Marzo
        ' gives "<year>-3", which the block below pads to "<year>-03".
        buscamesyear = cboYear.SelectedItem & "-" & cboMes.SelectedIndex + 1
        Try
            If Len(buscamesyear) = 6 Then
                'arma de nuevo la fecha 2012-3 colocandole un 0 en mes
                Dim mm As String
                Dim aaaa As String
                aaaa = Mid(buscamesyear, 1, 4)
                mm = "0" & Mid(buscamesyear, 6, 6)
                buscamesyear = aaaa & "-" & mm
            End If

            strSQL = "sp_ConsultaFTI '" + buscamesyear + "'"

            dsConsulta = _Complejo.fdtDataSet(strSQL)

            Return dsConsulta
        Catch ex As Exception
            MessageBox.Show("Error de conexión" & ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Try
        End Try
    End Function

    ''' <summary>
    ''' Opens the same detail dialog as a double-click, but only when the grid reports at least one
    ''' selected row. The id still comes from the current Row.
    ''' </summary>
    Private Sub btnModificatorio_Click(sender As System.Object, e As System.EventArgs) Handles btnModificatorio.Click
        If gridFTI.SelectedRows.Count > 0 Then
            Dim frmDetFTI As New frmDetalleFTI
            frmDetFTI.idFTI = gridFTI.Columns(0).CellValue(gridFTI.Row)
            frmDetFTI.ValidaMes = ValidaMes()
            frmDetFTI.ShowDialog()
            llenarGrid()
        Else
            MessageBox.Show("Debe seleccionar un elemento de la lista.", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
End Class
