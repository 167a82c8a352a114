' Checks, exports to XML, deletes and changes the status of the notice selected in DgvAvisos,
' always keyed by the IDAVISO cell of the grid's current row. GetData, GetPersonas and
' GetPersonasE each run one query for that notice and return a DataSet. VALIDACIONES and AddData
' both read the header from the first row of the first table and the persons from the two person
' lists. VALIDACIONES gathers every missing value into one message. AddData writes the XML
' document from the same data without checking it again, so both depend on the grid row not
' changing between calls.
Imports System.Xml

Partial Public Class FrmAvisos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one message with a line per missing value, each ending in vbCr, and shows it once.
    ''' Returns True only when nothing was missing. Returns False with no message of its own when
    ''' the header query failed.
    ''' </summary>
    Private Function VALIDACIONES() As Boolean
        Dim Resultado As Boolean
        Dim Datos As New DataSet
        Dim Personas As New DataSet
        Dim PersonasE As New DataSet
        Dim sMensaje As String = Nothing

        Resultado = False
        Datos = GetData()
        ' GetData returns Nothing only after its catch has shown the connection error, so the
        ' method stops here without a second message.
        If Datos Is Nothing Then Return False
        Personas = GetPersonas()
        PersonasE = GetPersonasE()

        'VALIDA TABLA DE ENCABEZADO
        If Datos.Tables(0).Rows(0).Item("OBJETO_CONVENIO").ToString.Length = 0 Then sMensaje &= "FALTA CAPTURAR OBJETO DEL CONVENIO CELEBRADO" & vbCr
        If Datos.Tables(0).Rows(0).Item("NOM_ENT_FIN_EXT").ToString.Length = 0 Then sMensaje &= "FALTA CAPTURAR NOMBRE DE LA ENTIDAD FINANCIERA EXTRANJERA" & vbCr
        ' An empty UNIFICADO means no address type was chosen, so neither address branch is
        ' checked.
        If Datos.Tables(0).Rows(0).Item("UNIFICADO").ToString.Length = 0 Then
            sMensaje &= "FALTA CAPTURAR TIPO DE DOMICILIO" & vbCr
        Else
            ' A value of 1 checks only the unified-address fields. Any other value checks only the
            ' separate-address fields, the same split AddData makes when it writes the address.
            ' For example, UNIFICADO = 0 with CALLES empty adds the line about the missing street
            ' of the separate address.
            If Datos.Tables(0).Rows(0).Item("UNIFICADO") = 1 Then
                If Datos.Tables(0).Rows(0).Item("DOMICILIO_UNIFICADO").ToString.Length = 0 Then sMensaje &= "FALTA CAPTURAR DOMICILIO UNIFICADO" & vbCr
                If Datos.Tables(0).Rows(0).Item("CIUDAD_POBLACIONU").ToString.Length = 0 Then sMensaje &= "FALTA CAPTURAR CIUDAD O POBLACION DOM. UNIFICADO" & vbCr
                If Datos.Tables(0).Rows(0).Item("CODIGO_POSTALU").ToString.Length = 0 Then sMensaje &= "FALTA CAPTURAR CODIGO POSTAL DOM. UNIFICADO" & vbCr
                If Datos.Tables(0).Rows(0).Item("COLONIAU").ToString.Length = 0 Then sMensaje &= "FALTA CAPTURAR COLONIA DOM. UNIFICADO" & vbCr
            Else
                If Datos.Tables(0).Rows(0).Item("ESTADO_PROVINCIAS").ToString.Length = 0 Then sMensaje &= "FALTA CAPTURAR ESTADO DOM. UNIFICADO" & vbCr
                If Datos.Tables(0).Rows(0).Item("CODIGO_POSTALS").ToString.Length = 0 Then sMensaje &= "FALTA CAPTURAR CODIGO POSTAL DOM. SEPARADO" & vbCr
                If Datos.Tables(0).Rows(0).Item("CIUDAD_POBLACIONS").ToString.Length = 0 Then sMensaje &= "FALTA CAPTURAR CIUDAD O POBLACION DOM. SEPARADO" & vbCr
                If Datos.Tables(0).Rows(0).Item("CALLES").ToString.Length = 0 Then sMensaje &= "FALTA CAPTURAR CALLE DOM. SEPARADO" & vbCr
                If Datos.Tables(0).Rows(0).Item("NUM_EXTS").ToString.Length = 0 Then sMensaje &= "FALTA CAPTURAR NUMERO EXTERIOR DOM. SEPARADO" & vbCr
                If Datos.Tables(0).Rows(0).Item("NUM_INTS").ToString.Length = 0 Then sMensaje &= "FALTA CAPTURAR NUMERO INTERIOR DOM. SEPARADO" & vbCr
                If Datos.Tables(0).Rows(0).Item("COLONIAS").ToString.Length = 0 Then sMensaje &= "FALTA CAPTURAR COLONIA DOM. SEPARADO" & vbCr
            End If
        End If

        'VALIDA TABLA DE PERSONAS AUTORIZADAS INSTITUCION
        For Each Renglon As DataRow In Personas.Tables(0).Rows
            ' Each incomplete row adds its own lines, so two persons without a name give the same
            ' line twice. RFC and CURP are not checked per row.
            If Renglon("NOMBRE").ToString.Length = 0 Then sMensaje &= "FALTA CAPTURAR NOMBRE PERSONA AUTORIZADA" & vbCr
            If Renglon("AP_PAT").ToString.Length = 0 Then sMensaje &= "FALTA CAPTURAR APELLIDO PATERNO PERSONA AUTORIZADA" & vbCr
            If Renglon("AP_MAT").ToString.Length = 0 Then sMensaje &= "FALTA CAPTURAR APELLIDO MATERNO PERSONA AUTORIZADA" & vbCr
        Next
        ' An empty list adds the three name lines plus the RFC/CURP line, so at least one
        ' authorized person is required.
        If Personas.Tables(0).Rows.Count = 0 Then
            sMensaje &= "FALTA CAPTURAR NOMBRE PERSONA AUTORIZADA" & vbCr
            sMensaje &= "FALTA CAPTURAR APELLIDO PATERNO PERSONA AUTORIZADA" & vbCr
            sMensaje &= "FALTA CAPTURAR APELLIDO MATERNO PERSONA AUTORIZADA" & vbCr
            sMensaje &= "FALTA CAPTURAR RFC Y/O CURP" & vbCr
        End If

        'VALIDA TABLA DE PERSONAS EXTRANJERAS
        For Each Renglon As DataRow In PersonasE.Tables(0).Rows
            If Renglon("NOMBRE").ToString.Length = 0 Then sMensaje &= "FALTA CAPTURAR NOMBRE PERSONA AUTORIZADA EXTRANJERA" & vbCr
            If Renglon("AP_PAT").ToString.Length = 0 Then sMensaje &= "FALTA CAPTURAR APELLIDO PATERNO PERSONA AUTORIZADA EXTRANJERA" & vbCr
            If Renglon("AP_MAT").ToString.Length = 0 Then sMensaje &= "FALTA CAPTURAR APELLIDO MATERNO PERSONA AUTORIZADA EXTRANJERA" & vbCr
            If Renglon("CARGO").ToString.Length = 0 Then sMensaje &= "FALTA CAPTURAR CARGO PERSONA AUTORIZADA EXTRANJERA" & vbCr
        Next
        ' At least one foreign authorized person is required in the same way, with the position
        ' (CARGO) in place of RFC/CURP.
        If PersonasE.Tables(0).Rows.Count = 0 Then
            sMensaje &= "FALTA CAPTURAR NOMBRE PERSONA AUTORIZADA EXTRANJERA" & vbCr
            sMensaje &= "FALTA CAPTURAR APELLIDO PATERNO PERSONA AUTORIZADA EXTRANJERA" & vbCr
            sMensaje &= "FALTA CAPTURAR APELLIDO MATERNO PERSONA AUTORIZADA EXTRANJERA" & vbCr
            sMensaje &= "FALTA CAPTURAR CARGO PERSONA AUTORIZADA EXTRANJERA" & vbCr
        End If

        ' sMensaje starts as Nothing and is changed only by &=, so it is still Nothing exactly
        ' when every check passed.
        If Not sMensaje Is Nothing Then
            MsgBox(sMensaje, MsgBoxStyle.Exclamation, "Mensaje")
        Else
            Resultado = True
        End If

        Return Resultado
    End Function

    ''' <summary>
    ''' Returns True, meaning invalid, as soon as one character of Cadena is outside the allowed set
    ''' for TipoCarctPermitidos (1 to 5). An empty Cadena returns False. The sets hold only
    ''' uppercase letters, so any lowercase letter counts as invalid. For example, type 2 with
    ''' "AB_1" gives False, and "AB-1" gives True at the '-'.
    ''' </summary>
    Private Function CaracteresNoValidos(ByVal Cadena As String, ByVal TipoCarctPermitidos As Integer) As Boolean
        'TIPO_CARCT_PERMITIDOS:
        ' 1. es para TEXTO y PUNTO -> NOMBRE_REPRESENTE_LEGAL_INST, APELLIDO_PAT_REPRESENTE_LEGAL_INST, APELLIDO_MAT_REPRESENTE_LEGAL_INST, NOMBRE_REPRESENTE_LEGAL_INST, DOMICILIO_UNIFICADO, CALLE, NUMERO_EXTERIOR_SINDOMI_ORIGEN
        ' 2. es para CODIGOS    
        ' 3. es para NUM_EXT, NUM_INT, CURP, RFC

        Dim CarctNoValidos As Boolean '#TRUE=CARACTER NO PERMITIDO  #FALSE=OK
        Dim CarctPermitidos As String
        Dim CarctEvaluado As String = ""

        Select Case TipoCarctPermitidos
            Case 1
                'Se valida para nombres de personas
                'se anadio -> " " para el campo NOMBRE_PERSONA_AUTORIZADA_INS_CRED_AVISO
                CarctPermitidos = ("ABCDEFGHIJKLMNÑOPQRSTUVWXYZ '.0123456789#-.,:/" & Convert.ToChar(&H8))  'Se incluye el caracter para borrar
            Case 2
                CarctPermitidos = ("0123456789ABCDEFGHIJKLMNÑOPQRSTUVWXYZ_" & Convert.ToChar(&H8))  'Se incluye el caracter para borrar
            Case 3
                'Se elimino "#" de los caracteres permitidos
                CarctPermitidos = ("ABCDEFGHIJKLMNÑOPQRSTUVWXYZ '." & Convert.ToChar(&H8))  'Se incluye el caracter para borrar
            Case 4
                'Se anadio -> 0123456789 para el campo DOMICILIO_UNIFICADO_INS_CRED_AVISO
                'Se todos los numeros para el campo DOMICILIO_SEPARADO_INS_CRED_AVISO
                CarctPermitidos = ("ABCDEFGHIJKLMNÑOPQRSTUVWXYZ0123456789 ,.:/" & Convert.ToChar(&H8))  'Se incluye el caracter para borrar
            Case 5
                'Se anadio -> Se anadieron numeros para el campo NOMBRE_ENTIDAD_FINANCIERA_EXT
                CarctPermitidos = ("ABCDEFGHIJKLMNÑOPQRSTUVWXYZ0123456789&" & Convert.ToChar(&H8))  'Se incluye el caracter para borrar
        End Select

        ' Mid is 1-based, so the loop runs from 1 to Length and takes one character at a time. A
        ' match is tested with String.Contains against the allowed set.
        For i As Integer = 1 To Cadena.Length
            CarctEvaluado = Mid(Cadena, i, 1)
            If Not CarctPermitidos.Contains(CarctEvaluado) Then
                CarctNoValidos = True
                Exit For
            End If
        Next

        Return CarctNoValidos
    End Function

    ''' <summary>
    ''' Writes the whole notice to the file NombreArchivo as indented UTF-8 XML. The root is aviso,
    ''' with the header first. Then come the credit-institution persons, then the foreign-entity
    ''' block, which also holds the head-office address. A failure part way leaves whatever was
    ''' written so far, and Finally still closes the file.
    ''' </summary>
    Private Sub AddData(ByVal NombreArchivo As String)
        Dim Datos As New DataSet
        Dim dataS As New DataSet
        Dim dataE As New DataSet

        Dim path As String = NombreArchivo
        ' The writer is created before Try so that Finally can always close it. This constructor
        ' creates the file at path or overwrites an existing one.
        Dim writer As New XmlTextWriter(path, System.Text.Encoding.UTF8)
        Try
        writer.Formatting = Formatting.Indented
        writer.WriteStartDocument()

        Datos = GetData()

        writer.WriteStartElement("aviso")

        ' These three attributes declare the xsi prefix and the default namespace, then pair that
        ' namespace with acid.xsd as the schema location.
        writer.WriteAttributeString("xmlns", "xsi", Nothing, "http://www.w3.org/2001/XMLSchema-instance")
        writer.WriteAttributeString("xmlns", "http://www.cnbv.gob.mx/recepcion/acid")
        writer.WriteAttributeString("xsi", "schemaLocation", Nothing, "http://www.cnbv.gob.mx/recepcion/acid acid.xsd")

        'SECCION (1) (ENCABEZADO)
        writer.WriteStartElement("clave_organismo_regulador")
        writer.WriteString(Datos.Tables(0).Rows(0).Item("ID_ORG_REGULADOR"))
        writer.WriteEndElement()

        writer.WriteStartElement("clave_institucion")
        writer.WriteString(Datos.Tables(0).Rows(0).Item("CLAVE_INSTITUCION"))
        writer.WriteEndElement()

        writer.WriteStartElement("fecha_firma")
        ' Every date in the file uses the format yyyyMMdd: eight digits with no separators, year
        ' first.
        writer.WriteString(CDate(Datos.Tables(0).Rows(0).Item("FECHA_FIRMA")).ToString("yyyyMMdd"))
        writer.WriteEndElement()

        writer.WriteStartElement("tipo_vigencia")
        ' Only a TIPO_VIGENCIA of "2" gives the defined form, with code 02 and its start and end
        ' dates. Any other value, empty included, gives the indefinite form with code 01.
        If Datos.Tables(0).Rows(0).Item("TIPO_VIGENCIA") = "2" Then
            writer.WriteStartElement("vigencia_definida")

            writer.WriteElementString("clave_vigencia", "02")
            writer.WriteElementString("inicio_vigencia", CDate(Datos.Tables(0).Rows(0).Item("INICIO_VIGENCIA")).ToString("yyyyMMdd"))
            writer.WriteElementString("fin_vigencia", CDate(Datos.Tables(0).Rows(0).Item("FIN_VIGENCIA")).ToString("yyyyMMdd"))

            writer.WriteEndElement()
        Else
            writer.WriteStartElement("vigencia_indefinida")
            writer.WriteElementString("clave_vigencia", "01")
            writer.WriteEndElement()
        End If
        ' Closes tipo_vigencia, which wraps whichever of the two validity forms was written.
        writer.WriteEndElement()

        writer.WriteStartElement("objeto_convenio")
        ' A DBNull becomes an empty string, so the element is still written, just empty.
        writer.WriteString(IIf(IsDBNull(Datos.Tables(0).Rows(0).Item("OBJETO_CONVENIO")), "", Datos.Tables(0).Rows(0).Item("OBJETO_CONVENIO")))
        writer.WriteEndElement()


        'SECCION (2) (DATOS DE LA INSTITUCION O DE CREDITO)
        dataS = GetPersonas()
        writer.WriteStartElement("datos_institucion_credito")
        'SECCION (2.A)
        For Each Renglon As DataRow In dataS.Tables(0).Rows
            writer.WriteStartElement("persona_autorizada_institucion_credito")
            writer.WriteElementString("nombre_persona_autorizada", Renglon.Item("NOMBRE"))
            writer.WriteElementString("apellido_paterno_persona_autorizada", Renglon.Item("AP_PAT"))
            writer.WriteElementString("apellido_materno_persona_autorizada", Renglon.Item("AP_MAT"))
            ' The length test uses the trimmed text, but the value written is untrimmed. An RFC
            ' whose trimmed length is anything but 13 is left out entirely.
            If Renglon.Item("RFC").ToString.Trim.Length = 13 Then writer.WriteElementString("rfc", Renglon.Item("RFC"))
            ' A DBNull CURP gives "" from ToString, so a null CURP leaves out the curp element.
            If Renglon.Item("CURP").ToString.Trim.Length > 0 Then writer.WriteElementString("curp", IIf(IsDBNull(Renglon.Item("CURP")), "", Renglon.Item("CURP")))
            writer.WriteEndElement()
        Next
        ' Closes datos_institucion_credito, which makes the foreign-entity block that follows a
        ' sibling of it.
        writer.WriteEndElement()

        'SECCION (2.B)
        writer.WriteStartElement("datos_entidad_financiera_extranjera")
        dataE = GetPersonasE()

        ' The entity name comes from the header row and is written before the entity's persons.
        writer.WriteElementString("nombre_entidad_financiera_extranjera", IIf(IsDBNull(Datos.Tables(0).Rows(0).Item("NOM_ENT_FIN_EXT")), "", Datos.Tables(0).Rows(0).Item("NOM_ENT_FIN_EXT")))
        For Each Renglon As DataRow In dataE.Tables(0).Rows
            writer.WriteStartElement("persona_autorizada_entidad_financiera_extranjera")
            writer.WriteElementString("nombre_persona_autorizada", Renglon.Item("NOMBRE"))
            writer.WriteElementString("apellido_paterno_persona_autorizada", Renglon.Item("AP_PAT"))
            writer.WriteElementString("apellido_materno_persona_autorizada", Renglon.Item("AP_MAT"))
            writer.WriteElementString("cargo_entidad_financiera_extranjera", IIf(IsDBNull(Renglon.Item("CARGO")), "", Renglon.Item("CARGO")))
            writer.WriteEndElement()
        Next

        'SECCION (2.C)
        writer.WriteStartElement("domicilio_matriz")
        writer.WriteElementString("clave_pais", IIf(IsDBNull(Datos.Tables(0).Rows(0).Item("CLAVE_PAIS")), "", Datos.Tables(0).Rows(0).Item("CLAVE_PAIS")))

        writer.WriteStartElement("tipo_domicilio")
        ' This is the same UNIFICADO = 1 test VALIDACIONES uses, so only the address branch that
        ' was validated gets written.
        If Datos.Tables(0).Rows(0).Item("UNIFICADO") = 1 Then
            writer.WriteStartElement("unificado")
            writer.WriteElementString("domicilio_unificado", Datos.Tables(0).Rows(0).Item("DOMICILIO_UNIFICADO"))
            writer.WriteElementString("ciudad_poblacion", IIf(IsDBNull(Datos.Tables(0).Rows(0).Item("CIUDAD_POBLACIONU")), "", Datos.Tables(0).Rows(0).Item("CIUDAD_POBLACIONU")))
            writer.WriteElementString("colonia", IIf(IsDBNull(Datos.Tables(0).Rows(0).Item("COLONIAU")), "", Datos.Tables(0).Rows(0).Item("COLONIAU")))
            writer.WriteElementString("codigo_postal", IIf(IsDBNull(Datos.Tables(0).Rows(0).Item("CODIGO_POSTALU")), "", Datos.Tables(0).Rows(0).Item("CODIGO_POSTALU")))
            writer.WriteEndElement()
        Else
            writer.WriteStartElement("separado")
            writer.WriteElementString("estado_provincia", IIf(IsDBNull(Datos.Tables(0).Rows(0).Item("ESTADO_PROVINCIAS")), "", Datos.Tables(0).Rows(0).Item("ESTADO_PROVINCIAS")))
            writer.WriteElementString("codigo_postal", IIf(IsDBNull(Datos.Tables(0).Rows(0).Item("CODIGO_POSTALS")), "", Datos.Tables(0).Rows(0).Item("CODIGO_POSTALS")))
            writer.WriteElementString("ciudad_poblacion", IIf(IsDBNull(Datos.Tables(0).Rows(0).Item("CIUDAD_POBLACIONS")), "", Datos.Tables(0).Rows(0).Item("CIUDAD_POBLACIONS")))
            writer.WriteElementString("colonia", IIf(IsDBNull(Datos.Tables(0).Rows(0).Item("COLONIAS")), "", Datos.Tables(0).Rows(0).Item("COLONIAS")))
            writer.WriteElementString("calle", IIf(IsDBNull(Datos.Tables(0).Rows(0).Item("CALLES")), "", Datos.Tables(0).Rows(0).Item("CALLES")))
            writer.WriteElementString("numero_exterior", IIf(IsDBNull(Datos.Tables(0).Rows(0).Item("NUM_EXTS")), "", Datos.Tables(0).Rows(0).Item("NUM_EXTS")))
            writer.WriteElementString("numero_interior", IIf(IsDBNull(Datos.Tables(0).Rows(0).Item("NUM_INTS")), "", Datos.Tables(0).Rows(0).Item("NUM_INTS")))
            writer.WriteEndElement()
        End If

        ' The four closes end tipo_domicilio, domicilio_matriz,
        ' datos_entidad_financiera_extranjera and aviso, in that order. This places the address
        ' inside the foreign-entity block.
        writer.WriteEndElement()
        writer.WriteEndElement()

        writer.WriteEndElement()
        writer.WriteEndElement()

        writer.Flush()
        Finally
            writer.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Reads the header of the selected notice. Single quotes in IDAVISO are doubled so that the
    ''' value stays inside the SQL literal. On an exception it shows the message and ends without a
    ''' Return, so the caller gets Nothing.
    ''' </summary>
    Private Function GetData() As DataSet
        Dim cn As New clsComplejo
        Dim cmd As New ClassCatalogos
        Dim Qry As String
        Dim Renglon As DataRow
        Dim Claves As New ArrayList
        Dim Ds As New DataSet


        Try

            Qry = "SELECT IDAVISO,ID_ORG_REGULADOR,CLAVE_INSTITUCION,FECHA_FIRMA,TIPO_VIGENCIA,INICIO_VIGENCIA,FIN_VIGENCIA,OBJETO_CONVENIO,CLAVE_PAIS,UNIFICADO,DOMICILIO_UNIFICADO,CIUDAD_POBLACIONU,COLONIAU,CODIGO_POSTALU,ESTADO_PROVINCIAS,CODIGO_POSTALS,CIUDAD_POBLACIONS,COLONIAS,CALLES,NUM_EXTS,NUM_INTS,NOM_ENT_FIN_EXT,ESTATUS FROM IEF_AVISOS WHERE IDAVISO = '" & Replace(Convert.ToString(DgvAvisos.CurrentRow.Cells("IDAVISO").Value), "'", "''") & "'"
            Ds = cn.fdtDataSet(Qry)

            Return Ds

        Catch ex As Exception
            MessageBox.Show("Error de conexión" & ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Function

    ''' <summary>
    ''' Same pattern as GetData, over the authorized-person table. TIPO '1' selects the
    ''' institution's persons, and GetPersonasE takes TIPO '2', so each person row falls into
    ''' exactly one of the two lists.
    ''' </summary>
    Private Function GetPersonas() As DataSet
        Dim cn As New clsComplejo
        Dim cmd As New ClassCatalogos
        Dim Qry As String
        Dim Renglon As DataRow
        Dim Claves As New ArrayList
        Dim Ds As New DataSet


        Try

            Qry = "SELECT IDAVISO,NOMBRE,AP_PAT,AP_MAT,RFC,CURP,CARGO,TIPO FROM IEF_PERSONASAUT WHERE IDAVISO = '" & Replace(Convert.ToString(DgvAvisos.CurrentRow.Cells("IDAVISO").Value), "'", "''") & "' AND TIPO = '1'" 'solo son para  personas autorizadas
            Ds = cn.fdtDataSet(Qry)

            Return Ds

        Catch ex As Exception
            MessageBox.Show("Error de conexión" & ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Function

    Private Function GetPersonasE() As DataSet
        Dim cn As New clsComplejo
        Dim cmd As New ClassCatalogos
        Dim Qry As String
        Dim Renglon As DataRow
        Dim Claves As New ArrayList
        Dim Ds As New DataSet


        Try

            Qry = "SELECT IDAVISO,NOMBRE,AP_PAT,AP_MAT,RFC,CURP,CARGO,TIPO FROM IEF_PERSONASAUT WHERE IDAVISO = '" & Replace(Convert.ToString(DgvAvisos.CurrentRow.Cells("IDAVISO").Value), "'", "''") & "' AND TIPO = '2'" 'solo son para entidades financieras extranjeras
            Ds = cn.fdtDataSet(Qry)

            Return Ds

        Catch ex As Exception
            MessageBox.Show("Error de conexión" & ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Function

    ''' <summary>
    ''' Deletes the selected notice only when the grid has rows and the user answers OK. It then
    ''' clears the form and reloads the grid, passing "C" when ChkHistoria is checked and "A"
    ''' otherwise.
    ''' </summary>
    Private Sub BtnEliminar_Click(sender As System.Object, e As System.EventArgs) Handles BtnEliminar.Click
        Dim cn As New clsComplejo
        Dim cmd As New ClassCatalogos
        Dim Qry As String
        Dim Renglon As DataRow
        Dim Claves As New ArrayList
        Dim Ds As New DataSet

        If DgvAvisos.RowCount > 0 Then
            If MsgBox("Esta Seguro de Eliminar el Aviso Seleccionado", MsgBoxStyle.OkCancel, "Mensaje") = MsgBoxResult.Ok Then


                Qry = "DELETE FROM IEF_AVISOS WHERE IDAVISO = '" & Replace(Convert.ToString(DgvAvisos.CurrentRow.Cells("IDAVISO").Value), "'", "''") & "' "
                ' The DELETE runs through fdtDataSet, and the returned DataSet is not used.
                Ds = cn.fdtDataSet(Qry)
                Limpiar()
                If ChkHistoria.Checked = True Then
                    CargaGridA("C")
                Else
                    CargaGridA("A")
                End If

            End If
        Else
            MessageBox.Show("No hay información para eliminar")
        End If
    End Sub

    ''' <summary>
    ''' Sets ESTATUS to 'C' for the current grid row's notice. ActualizaEnviado below does the same
    ''' with 'E'.
    ''' </summary>
    Private Sub ActualizaTipo()
        Dim cn As New clsComplejo
        Dim cmd As New ClassCatalogos
        Dim Qry As String
        Dim Renglon As DataRow
        Dim Claves As New ArrayList
        Dim Ds As New DataSet

        Qry = "UPDATE IEF_AVISOS SET ESTATUS = 'C' WHERE IDAVISO = '" & Replace(Convert.ToString(DgvAvisos.CurrentRow.Cells("IDAVISO").Value), "'", "''") & "' "
        cn.sbModifica2(Qry)

    End Sub

    Private Sub ActualizaEnviado()
        Dim cn As New clsComplejo
        Dim cmd As New ClassCatalogos
        Dim Qry As String
        Dim Renglon As DataRow
        Dim Claves As New ArrayList
        Dim Ds As New DataSet

        Qry = "UPDATE IEF_AVISOS SET ESTATUS = 'E' WHERE IDAVISO = '" & Replace(Convert.ToString(DgvAvisos.CurrentRow.Cells("IDAVISO").Value), "'", "''") & "' "
        cn.sbModifica2(Qry)

    End Sub

    ''' <summary>
    ''' Puts every tab back to its empty state and sets VIDAvisos back to 0.
    ''' </summary>
    Private Sub Limpiar()

        VIDAvisos = 0
        'Pestaña 1
        CmbOrg.SelectedIndex = 0
        CmbInst.SelectedIndex = 0
        ' The signing date goes back to today's date with no time part.
        DtpFechaConvenio.Value = Now.Date
        CmbVigencia.SelectedValue = "01"
        ' An end date still in place before today is moved to today first, so the start-date check
        ' never pushes the start back to an old end date.
        If DtpFechaFin.Value < Now.Date Then
            DtpFechaFin.Value = Now.Date
        End If
        DtpFechaIni.Value = Now.Date
        DtpFechaFin.Value = Now.Date
        TxtObjeto.Text = ""
        TxtNombreEFE.Text = ""
        'Pestaña 2
        RDBUnificado.Checked = True
        RDBSeparado.Checked = False
        TxtDomicilioU.Text = ""
        TxtCPU.Text = ""
        CmbPaisU.SelectedIndex = 0
        TxtCiudadU.Text = ""
        TxtColoniaU.Text = ""
        TxtCalleS.Text = ""
        TxtNumExtS.Text = ""
        TxtNumIntS.Text = ""
        TxtCPS.Text = ""
        CmbPaisS.SelectedIndex = 0
        TxtEstadoS.Text = ""
        TxtCiudadS.Text = ""
        TxtColoniaS.Text = ""
        'Pestaña 3
        TxtNombre.Text = ""
        TxtApPat.Text = ""
        TxtApMat.Text = ""
        TxtRFC.Text = ""
        TxtCurp.Text = ""
        TxtNombreE.Text = ""
        TxtApPatE.Text = ""
        TxtApMatE.Text = ""
        TxtCargo.Text = ""
        ' Both person grids are emptied row by row with Rows.Clear.
        DgvPersonas.Rows.Clear()
        dgvPersonasE.Rows.Clear()

    End Sub

    ''' <summary>
    ''' Only warns. The later date stays in the picker, and the comparison is against the current
    ''' date and time, not just today's date.
    ''' </summary>
    Private Sub DtpFechaConvenio_ValueChanged(sender As System.Object, e As System.EventArgs) Handles DtpFechaConvenio.ValueChanged
        Dim FechaAct As DateTime
        Dim FechaConvenio As DateTime

        FechaAct = Now
        FechaConvenio = DtpFechaConvenio.Value
        If FechaConvenio > FechaAct Then
            MsgBox("La fecha de convenio no puede ser mayor a la fecha de hoy", MsgBoxStyle.Critical)
        End If
    End Sub
End Class
