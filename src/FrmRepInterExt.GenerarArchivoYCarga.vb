' Builds an XML report file from what the form shows. BTGenerar_Click picks a suggested file name
' from the reception date and the selected client's NIC, asks the next folio for that year, and
' lets the user choose a folder. It then copies control and grid values, plus the XML element
' names, into form-level fields. AddData reads those fields to write the document, so it relies on
' BTGenerar_Click having filled them first. The Load handler fills three combos, and changing the
' person type shows or hides the constitution date and resets both operation grids.
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.Xml
Imports CLIENTE.ArchivosRTF
Imports System.Globalization.CultureInfo
Imports System.Text
Imports Microsoft.Office.Interop

Partial Public Class FrmRepInterExt
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Gathers every value the report needs into shared fields, then calls AddData; every early
    ''' exit leaves the file unwritten.
    ''' </summary>
    Private Sub BTGenerar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTGenerar.Click

        Dim RutaArchivo As String = ""
        Dim NumCaracPath As Integer
        Dim DsRuta As New DataSet
        Dim SaveFD As New SaveFileDialog()
        Dim ResultDialog As String = Nothing
        Dim Cadena As String
        Dim FolioCons As Integer
        Dim Folio As String
        Dim fechaact As Date

        ' With no folio yet, runs CmdGuardar_Click with Nothing for sender and args, so that
        ' handler must cope with both being Nothing.
        If TxtFolio.Text.Trim = "" Then
            CmdGuardar_Click(Nothing, Nothing)
        End If
        '*********************************************************************
        '***********************CALCULO DEL CONSECUTIVO***********************
        '********************************************************************
        Dim A As String = dtpFechaRecepcion.Value.Day
        ' Day and month are padded to two digits, the year is not; 5 March 2024 with NIC "ABC"
        ' gives the name 05032024-ABC.fii.
        Dim M As String = dtpFechaRecepcion.Value.Month
        Dim AAAA As String = dtpFechaRecepcion.Value.Year

        A = A.PadLeft(2, "0")
        M = M.PadLeft(2, "0")

        Dim Ident As String = ""

        If Not IsNothing(DGVClientes.CurrentRow) Then
            ' Without a current client row, or with a null NIC, Ident stays empty and the name
            ' becomes like 05032024-.fii.
            Ident = CStr(IIf(IsDBNull(DGVClientes.Rows(DGVClientes.CurrentRow.Index).Cells("NIC").Value), "", DGVClientes.Rows(DGVClientes.CurrentRow.Index).Cells("NIC").Value))
        End If

        Cadena = A & M & AAAA & "-" & Ident.Trim & ".fii"
        AAAA = dtpFechaRecepcion.Value.Year
        ' The year feeds SiguienteFolio, whose result is the next consecutive for that year, such
        ' as 42.
        FolioCons = SiguienteFolio(CInt(AAAA))
        Folio = AAAA & "-" & FolioCons.ToString

        '*********************************************************************

        If VALIDACIONES() = False Then Exit Sub

        ' Only a suggestion; the user may type another name in the dialog.
        SaveFD.FileName = Cadena
        SaveFD.Filter = "Archivos fii | *.fii"

        ResultDialog = CStr(SaveFD.ShowDialog)

        ' Cancelling the dialog shows a warning and leaves without touching any file.
        If ResultDialog <> DialogResult.OK Then
            MsgBox("Proceso cancelado por el usuario", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' ********* Se obtine la ruta raiz de la ruta del archivo ***********

        NumCaracPath = SaveFD.FileName.Trim.Length - InStr(StrReverse(SaveFD.FileName.Trim), IO.Path.DirectorySeparatorChar, CompareMethod.Text)
        ' Keeps the folder with its trailing separator: for C:\dir\f.fii the reversed string finds
        ' "\" at position 6, 12 - 6 = 6, and Mid takes 7 characters, giving C:\dir\.
        RutaArchivo = Mid(SaveFD.FileName.Trim, 1, NumCaracPath + 1)
        TxtRutaRaiz.Text = RutaArchivo

        EtReporte = "xmlns:xsi=http://www.w3.org/2001/XMLSchema-instance xmlns=http://www.uif.shcp.gob.mx/recepcion/fii"
        EntEmisora = CboEntidad.SelectedValue
        CveOrgRegul = CboOrgRegulador.SelectedValue 'CveOrgRegul
        CveEntidad = CboEntidad.SelectedValue ' CveEntidad
        FolioConsecutivo = TxtFolio.Text 'FolioConsecutivo

        fechaact = dtpFechaRecepcion.Value ' Día, mes y año de recepción

        ' Written as yyyyMMdd, so 5 March 2024 becomes 20240305.
        FechaRecepSolInfo = fechaact.ToString("yyyyMMdd")

        EntidadExtrSolic = TxtNomEntExt.Text 'EntidadExtrSolic
        CvePaisEntExt = CmbPais.SelectedValue ' CvePaisEntExt
        ' The value written under pais_entidad_solicitante is this looked-up CveIDPais, not the
        ' combo's SelectedValue.
        CveIDPais = RegresaDato("CAT_PAIS", "IDPAIS", "ISO", CvePaisEntExt)
        CargoFuncionEntExt = TxtCargoFuncExtra.Text ' CargoFuncionEntExt
        CargoFuncionReceptor = TxtCargoFuncVaDirigido.Text ' CargoFuncionReceptor

        ' The natural person's data comes from the current row of DGVOperaciones, while the moral
        ' person and trust branches read row 0.
        If CboTipoPersona.Text = "PERSONA FISICA" Then
            NombrePF = IIf(IsDBNull(DGVOperaciones.Rows(DGVOperaciones.CurrentRow.Index).Cells("NOMBREORAZONS").Value), "", DGVOperaciones.Rows(DGVOperaciones.CurrentRow.Index).Cells("NOMBREORAZONS").Value) ' NombrePF
            ApePaternoPF = IIf(IsDBNull(DGVOperaciones.Rows(DGVOperaciones.CurrentRow.Index).Cells("APATERNO").Value), "", DGVOperaciones.Rows(DGVOperaciones.CurrentRow.Index).Cells("APATERNO").Value) ' ApePaternoPF
            ApeMaternoPF = IIf(IsDBNull(DGVOperaciones.Rows(DGVOperaciones.CurrentRow.Index).Cells("AMATERNO").Value), "", DGVOperaciones.Rows(DGVOperaciones.CurrentRow.Index).Cells("AMATERNO").Value) ' ApeMaternoPF
            CurpPF = IIf(IsDBNull(DGVOperaciones.Rows(DGVOperaciones.CurrentRow.Index).Cells("CURP").Value), "", DGVOperaciones.Rows(DGVOperaciones.CurrentRow.Index).Cells("CURP").Value) ' CurpPF
            RFCPF = IIf(IsDBNull(DGVOperaciones.Rows(DGVOperaciones.CurrentRow.Index).Cells("RFC").Value), "", DGVOperaciones.Rows(DGVOperaciones.CurrentRow.Index).Cells("RFC").Value) ' RFCPF
        End If
        If CboTipoPersona.Text = "PERSONA MORAL" Then
            ' When the grid has no rows, the moral person fields keep whatever they held before.
            If DGVOperaciones.Rows.Count > 0 Then
                RazonSocialPM = IIf(IsDBNull(DGVOperaciones.Rows(0).Cells("NOMBREORAZONS1").Value), "", DGVOperaciones.Rows(0).Cells("NOMBREORAZONS1").Value) ' RazonSocialPM
                RazonSocialPM = ReemplazaCaracNoValidos(RazonSocialPM, 1)

                ' The constitution date is taken from the picker shown only for this person type
                ' and formatted as yyyyMMdd.
                FechaConstitucPF = dtpFechaConstit.Value.ToString("yyyyMMdd")

                RFCPM = IIf(IsDBNull(DGVOperaciones.Rows(0).Cells("RFC").Value), "", DGVOperaciones.Rows(0).Cells("RFC").Value) ' RFCPM

            End If
        End If
        If CboTipoPersona.Text = "FIDEICOMISO" Then
            ' The trust branch reads row 0 directly, so it needs at least one row in
            ' DGVOperaciones.
            RazonSocialFI = IIf(IsDBNull(DGVOperaciones.Rows(0).Cells("NOMBREORAZONS1").Value), "", DGVOperaciones.Rows(0).Cells("NOMBREORAZONS1").Value) ' RazonSocialFI
            RazonSocialFI = ReemplazaCaracNoValidos(RazonSocialFI, 1)

            NumRefFideFI = IIf(IsDBNull(DGVOperaciones.Rows(0).Cells("NUMEROREFERENCIA").Value), "", DGVOperaciones.Rows(0).Cells("NUMEROREFERENCIA").Value) ' NumRefFideFI
            RFCFI = IIf(IsDBNull(DGVOperaciones.Rows(0).Cells("RFC").Value), "", DGVOperaciones.Rows(0).Cells("RFC").Value) ' RFCFI
        End If

        NomArchivoAnexoB = TxtFolio.Text.Trim + ".fii"

        ' These field values become the element names that AddData writes, so changing one changes
        ' the XML tag.
        ET_EntEmisora = "entidad_emisora"
        ET_CveOrgRegul = "clave_organismo_regulador"
        ET_CveEntidad = "clave_entidad"
        ET_FolioConsecutivo = "folio_consecutivo"
        ET_DatosSolicitudInfo = "datos_solicitud"
        ET_FechaRecepSolInfo = "fecha_recepcion_solicitud"
        ET_EntidadExtrSolic = "nombre_entidad_solicitante"
        ET_CvePaisEntExt = "pais_entidad_solicitante"
        ET_CargoFuncionEntExt = "cargo_funcionario_solicitante"
        ET_CargoFuncionReceptor = "cargo_funcionario_receptor"
        ET_DatosClienteUsuario = "persona_entidad"
        ET_DatosTipoPersona = "tipo_persona"
        ' Element names for each person type are set only for the selected type, matching the
        ' branch AddData takes for the same combo text.
        If CboTipoPersona.Text = "PERSONA FISICA" Then
            ET_DatosClienteUsuarioPF = "persona_fisica"
            ET_NombrePF = "nombre"
            ET_ApePaternoPF = "apellido_paterno"
            ET_ApeMaternoPF = "apellido_materno"
            ET_FechaNacPF = "fecha_nacimiento"
            ET_CurpPF = "curp"
            ET_RFCPF = "rfc"
        End If
        If CboTipoPersona.Text = "PERSONA MORAL" Then
            ET_DatosClienteUsuarioPM = "persona_moral"
            ET_RazonSocialPM = "denominacion_razon"
            ET_FechaConstitucPF = "fecha_constitucion"
            ET_RFCPM = "rfc"
        End If
        If CboTipoPersona.Text = "FIDEICOMISO" Then
            ET_DatosClienteUsuarioFI = "fideicomiso"
            ET_RazonSocialFI = "denominacion_razon_fiduciario"
            ET_NumRefFideFI = "numero_referencia"
            ET_RFCFI = "rfc_fideicomiso"
        End If

        ET_DatosOperaciones = "operaciones"
        ET_DatosOperOrigSolic = "operacion"
        ET_CveTipOperxEntidad = "tipo_operacion"
        ET_CveInstruMoneOper = "instrumento_monetario"
        ET_CtaContrOper = "cuenta_contrato"
        ET_MontoOper = "monto_operacion"
        ET_CveMonDivisa = "moneda"
        ET_FechaHoraOper = "fecha_hora"
        ET_CopiaInfoInterc = "copia_informacion"
        ET_NomArchivoAnexoA = "nombre_archivo"
        ' Written under copia_informacion as nombre_archivo.
        NomArchivoAnexoA = TxtArchivoAnexo.Text.Trim

        ' Joins the chosen folder with Cadena, the suggested name, so a name typed in the dialog
        ' is not the one used.
        AddData(RutaArchivo, Cadena)

    End Sub


    ''' <summary>
    ''' Writes the tree reporte, entidad_emisora, datos_solicitud, persona_entidad, operaciones,
    ''' copia_informacion in that order, from the fields set by BTGenerar_Click.
    ''' </summary>
    Private Sub AddData(ByVal RutaArchivo As String, ByVal NombreArchivo As String)

        Dim X As Integer = 0
        Dim PathFile As String

        PathFile = RutaArchivo & NombreArchivo

        ' Creates the file, or replaces an existing one, and writes it as UTF-8.
        Dim wr As New XmlTextWriter(PathFile, System.Text.Encoding.UTF8)
        wr.Formatting = Formatting.Indented 'Da formato al texto (Sangría)
        wr.WriteStartDocument() 'Escribe el inicio del documento

        wr.WriteStartElement("reporte")
        ' Declares the xsi prefix, which the schemaLocation attribute below needs.
        wr.WriteAttributeString("xmlns", "xsi", Nothing, "http://www.w3.org/2001/XMLSchema-instance")
        ' Default namespace: every element written after this belongs to it.
        wr.WriteAttributeString("xmlns", "http://www.uif.shcp.gob.mx/recepcion/fii")
        ' Pairs the namespace with fii.xsd as the schema location.
        wr.WriteAttributeString("xsi", "schemaLocation", Nothing, "http://www.uif.shcp.gob.mx/recepcion/fii fii.xsd")

        wr.WriteStartElement(ET_EntEmisora)
        wr.WriteStartElement(ET_CveOrgRegul)
        wr.WriteString(CveOrgRegul)
        wr.WriteEndElement()
        wr.WriteStartElement(ET_CveEntidad)
        wr.WriteString(CveEntidad)
        wr.WriteEndElement()
        wr.WriteStartElement(ET_FolioConsecutivo)
        wr.WriteString(FolioConsecutivo)
        wr.WriteEndElement()
        wr.WriteEndElement() 'ET_EntEmisora

        wr.WriteStartElement(ET_DatosSolicitudInfo)
        ' Any text in DatosSolicitudInfo lands directly inside datos_solicitud, ahead of its child
        ' elements.
        wr.WriteString(DatosSolicitudInfo)
        wr.WriteStartElement(ET_FechaRecepSolInfo)
        wr.WriteString(FechaRecepSolInfo)
        wr.WriteEndElement()
        wr.WriteStartElement(ET_EntidadExtrSolic)
        wr.WriteString(EntidadExtrSolic)
        wr.WriteEndElement()
        wr.WriteStartElement(ET_CvePaisEntExt)
        wr.WriteString(CveIDPais)
        wr.WriteEndElement()
        wr.WriteStartElement(ET_CargoFuncionEntExt)
        wr.WriteString(CargoFuncionEntExt)
        wr.WriteEndElement()
        wr.WriteStartElement(ET_CargoFuncionReceptor)
        wr.WriteString(CargoFuncionReceptor)
        wr.WriteEndElement()
        wr.WriteEndElement()

        wr.WriteStartElement(ET_DatosClienteUsuario)
        wr.WriteString(DatosClienteUsuario)

        ' tipo_persona holds one of the three branches below, or stays empty when the combo text
        ' matches none of them.
        wr.WriteStartElement(ET_DatosTipoPersona)
        If CboTipoPersona.Text = "PERSONA FISICA" Then
            wr.WriteStartElement(ET_DatosClienteUsuarioPF)
            wr.WriteString(DatosClienteUsuarioPF)

            wr.WriteStartElement(ET_NombrePF)
            wr.WriteString(NombrePF)
            wr.WriteEndElement()

            wr.WriteStartElement(ET_ApePaternoPF)
            wr.WriteString(ApePaternoPF)
            wr.WriteEndElement()

            wr.WriteStartElement(ET_ApeMaternoPF)
            wr.WriteString(ApeMaternoPF)
            wr.WriteEndElement()

            wr.WriteStartElement(ET_FechaNacPF)
            wr.WriteString(FechaNacPF)
            wr.WriteEndElement()

            wr.WriteStartElement(ET_CurpPF)
            wr.WriteString(CurpPF)
            wr.WriteEndElement()

            wr.WriteStartElement(ET_RFCPF)
            wr.WriteString(RFCPF)
            wr.WriteEndElement()
            wr.WriteEndElement() ' ET_DatosClienteUsuarioPF
        End If
        If CboTipoPersona.Text = "PERSONA MORAL" Then
            wr.WriteStartElement(ET_DatosClienteUsuarioPM)
            wr.WriteStartElement(ET_RazonSocialPM)
            ' The moral person and trust names are trimmed here; the natural person values are
            ' written as read.
            wr.WriteString(RazonSocialPM.Trim)
            wr.WriteEndElement()
            wr.WriteStartElement(ET_FechaConstitucPF)
            wr.WriteString(FechaConstitucPF)
            wr.WriteEndElement()
            wr.WriteStartElement(ET_RFCPM)
            wr.WriteString(RFCPM.Trim)
            wr.WriteEndElement()
            wr.WriteEndElement() 'PERSONA MORAL
        End If
        If CboTipoPersona.Text = "FIDEICOMISO" Then
            wr.WriteStartElement(ET_DatosClienteUsuarioFI)
            wr.WriteString(DatosClienteUsuarioFI)
            wr.WriteStartElement(ET_RazonSocialFI)
            wr.WriteString(RazonSocialFI.Trim)
            wr.WriteEndElement()
            wr.WriteStartElement(ET_NumRefFideFI)
            wr.WriteString(NumRefFideFI)
            wr.WriteEndElement()
            wr.WriteStartElement(ET_RFCFI)
            wr.WriteString(RFCFI)
            wr.WriteEndElement()
            wr.WriteEndElement()
        End If
        wr.WriteEndElement() ' ET_DatosTipoPersona
        wr.WriteEndElement() ' ET_DatosClienteUsuario

        wr.WriteStartElement(ET_DatosOperaciones)
        wr.WriteString(DatosOperaciones)
        ' One operacion element per row of DGVDatosReporte, each read through OperacionElegida
        ' with the same index; with no rows, operaciones stays empty.
        For X = 0 To DGVDatosReporte.RowCount - 1
            Dim Op = OperacionElegida(X)

            ' Null columns fall back to 0, so a missing operation type is written as 0 and not
            ' left empty.
            CveTipOperxEntidad = IIf(IsDBNull(Op("IDTIPOOPERACION")), 0, Op("IDTIPOOPERACION"))
            CveInstruMoneOper = IIf(IsDBNull(Op("IDINSTRUMENTOMONETARIO")), 0, Op("IDINSTRUMENTOMONETARIO"))
            CtaContrOper = IIf(IsDBNull(Op("CUENTA")), 0, Op("CUENTA"))
            MontoOperFormat = IIf(IsDBNull(Op("MONTO")), 0, Op("MONTO"))
            ' Formats with two decimals, so 1234.5 becomes 1234.50.
            MontoOper = MontoOperFormat.ToString("0.00")
            CveMoneda = IIf(IsDBNull(Op("IDMONEDA")), 0, Op("IDMONEDA"))
            ' The currency written is the value looked up for IDMONEDA, not the raw ID.
            CveMonDivisa = RegresaDato("CAT_MONEDA", "IDMONEDA", "NOMBRE", CveMoneda)

            ' A null date falls back to 1 January 1900, which yields 19000101000000 below.
            Dim FecHora As Date = IIf(IsDBNull(Op("FECHA")), "01/01/1900", Op("FECHA"))
            ' HH is the 24-hour clock, so 5 March 2024 at 15:30:45 gives 20240305153045. The
            ' 14-digit number fits in a Double and is written back out with all its digits.
            FechaHoraOper = CDbl(FecHora.ToString("yyyyMMddHHmmss"))

            ' Opens operacion; its six child elements follow in a fixed order.
            wr.WriteStartElement(ET_DatosOperOrigSolic)
            wr.WriteString(DatosOperOrigSolic)
            wr.WriteStartElement(ET_CveTipOperxEntidad)
            wr.WriteString(CveTipOperxEntidad)
            wr.WriteEndElement()
            wr.WriteStartElement(ET_CveInstruMoneOper)
            wr.WriteString(CveInstruMoneOper)
            wr.WriteEndElement()
            wr.WriteStartElement(ET_CtaContrOper)
            wr.WriteString(CtaContrOper)
            wr.WriteEndElement()
            wr.WriteStartElement(ET_MontoOper)
            wr.WriteString(MontoOper)
            wr.WriteEndElement()
            wr.WriteStartElement(ET_CveMonDivisa)
            wr.WriteString(CveMonDivisa)
            wr.WriteEndElement()
            wr.WriteStartElement(ET_FechaHoraOper)
            wr.WriteString(FechaHoraOper)
            wr.WriteEndElement()
            ' Closes operacion before the next row starts its own.
            wr.WriteEndElement()
        Next
        wr.WriteEndElement() ' ET_DatosOperaciones

        ' copia_informacion wraps a single nombre_archivo element.
        wr.WriteStartElement(ET_CopiaInfoInterc)
        wr.WriteString(CopiaInfoInterc)

        wr.WriteStartElement(ET_NomArchivoAnexoA)
        wr.WriteString(NomArchivoAnexoA)
        wr.WriteEndElement()

        wr.WriteEndElement() ' ET_CopiaInfoInterc
        wr.WriteEndElement() ' reporte

        ' Flushing and closing release the file before the success message is shown.
        wr.Flush()
        wr.Close()
        MsgBox("El Archivo: " & NombreArchivo & " se ha creado correctamente ", MsgBoxStyle.Information)

    End Sub

    ''' <summary>
    ''' Saves xmlDoc to the path in strIdentifier with XmlDocument.Save; having no Return, it yields
    ''' Nothing.
    ''' </summary>
    Private Function SaveXML(ByVal xmlDoc As XmlDocument, ByVal strIdentifier As String)

        xmlDoc.Save(strIdentifier)

    End Function

    ''' <summary>
    ''' Fills the regulator, entity and country combos from their catalog tables and starts the form
    ''' in ALTA mode.
    ''' </summary>
    Private Sub FrmRepInterExt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim cls As New clsComplejo
        Dim clsEdo As New clsComplejo
        Dim clsPais As New clsComplejo

        cls.sbLlenaCombo("SELECT CLAVE, CLAVE + ' ' + NOMBRE NOMBRE FROM IEF_CATORGANISMOS", CboOrgRegulador)
        clsEdo.sbLlenaCombo("SELECT CLAVE, CLAVE + ' ' + NOMBRE NOMBRE FROM IEF_CATENTFIN", CboEntidad)
        ' Lists only active countries whose ISO code is two characters long, with IDPAIS aliased
        ' as CLAVE and the name as NOMBRE.
        clsPais.sbLlenaCombo("SELECT PAIS as NOMBRE,IDPAIS CLAVE FROM CAT_PAIS WHERE ACTIVO = 1 AND LEN(ISO) = 2", CmbPais)

        LblReporte.Visible = False
        TxtAccion.Text = "ALTA"
    End Sub


    ''' <summary>
    ''' Any error while switching type is shown as a critical message, and the handler then returns.
    ''' </summary>
    Private Sub CboTipoPersona_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboTipoPersona.SelectedIndexChanged
        Try

            ' The constitution date applies only to a moral person, so the label and picker appear
            ' for that type alone.
            If CboTipoPersona.Text = "PERSONA MORAL" Then
                LblFeConst.Visible = True
                dtpFechaConstit.Visible = True
            Else
                LblFeConst.Visible = False
                dtpFechaConstit.Visible = False
            End If

            Llenagrid()
            PrimeraColumna(DGVOperaciones)
            ' Cloning copies the table's columns without its rows, so the grid keeps its layout
            ' but empties; if DataSource is Nothing, the null-conditional leaves it Nothing.
            DGVOperaciones.DataSource = CType(DGVOperaciones.DataSource, DataTable)?.Clone()
            ' Clears the chosen operations, so none chosen under the previous type go into the
            ' report.
            DGVDatosReporte.Rows.Clear()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the next consecutive for the given year.
    ''' </summary>
    Private Function SiguienteFolio(ByVal Anio As Integer) As String

        Dim Sql As String = ""
        Dim DSRECO As New DataSet
        Dim Reco As Integer
        Dim clsL As New clsComplejo

        ' ISNULL turns an empty year into 0, so the first report of a year gets 1; with a highest
        ' value of 41 for 2024 it returns 42.
        Sql = "SELECT ISNULL(MAX(CONSECUTIVO),0) + 1 FROM IEF_REPORTE_ENT_EXT WHERE ANIO = " & Anio & ""

        DSRECO = clsL.fdtDataSetTabla(Sql)
        ' Reads the single value from the first row and column of the result.
        Reco = DSRECO.Tables(0).Rows(0).Item(0)

        Return Reco
    End Function

End Class
