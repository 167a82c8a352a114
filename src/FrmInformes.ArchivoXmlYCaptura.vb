' Builds the XML report for the row selected in DgvInformes, and holds the form's delete,
' status-update, clearing and input-checking handlers. AddData reads the report's header row
' through GetData and its two lists of authorized positions through GetCargos (TIPO 1) and
' GetCargosE (TIPO 2). All three read the IDINFORME of DgvInformes.CurrentRow, so a row must be
' selected before export. The queries, the delete and both status updates embed that id as quoted
' text with single quotes doubled and pass it to clsComplejo. The date pickers keep the start no
' later than the end. Text boxes filter single keys in KeyPress and recheck the whole text in
' TextChanged, clearing the box when the text fails.
Imports CLIENTE.ClassCatalogos
Imports CLIENTE.Complejo
Imports System.Data.OleDb
Imports System.IO.File
Imports System.IO.StreamReader
Imports System.IO.StreamWriter
Imports System.Data.DataSet
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Runtime.InteropServices
Imports System.Xml

Partial Public Class FrmInformes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the report to NombreArchivo as indented UTF-8 XML in a fixed order: regulator,
    ''' institution, signing date, validity, agreement object, credit-institution positions, then
    ''' the foreign entity with its name, positions and head-office address. Every header field
    ''' comes from row 0 of the first table returned by GetData.
    ''' </summary>
    Private Sub AddData(ByVal NombreArchivo As String)

        Dim ArchivoConv As String
        Dim objDataSet As New DataSet()
        Dim objDataSet2 As New DataSet()
        Dim objDataSet3 As New DataSet()

        ArchivoConv = NombreArchivo
        ' The writer is created before Try, so the file is already open when data is read; this is
        ' what lets the Catch close it and delete the partial file.
        Dim writer As New XmlTextWriter(ArchivoConv, System.Text.Encoding.UTF8)
        Try
        writer.Formatting = Formatting.Indented
        writer.WriteStartDocument()
        ' If GetData fails it shows its own message and returns Nothing, so the next Tables access
        ' throws, which lands in the Catch and removes the file.
        objDataSet = GetData()

        writer.WriteStartElement("informe") 'root 
        ' Declares the xsi prefix first so the schemaLocation attribute two lines down can be
        ' written under it.
        writer.WriteAttributeString("xmlns", "xsi", Nothing, "http://www.w3.org/2001/XMLSchema-instance")
        writer.WriteAttributeString("xmlns", "http://www.cnbv.gob.mx/recepcion/icii")
        writer.WriteAttributeString("xsi", "schemaLocation", Nothing, "http://www.cnbv.gob.mx/recepcion/icii icii.xsd")

        writer.WriteStartElement("clave_organismo_regulador")
        writer.WriteString(objDataSet.Tables(0).Rows(0)("ID_ORG_REGULADOR"))
        writer.WriteEndElement()

        writer.WriteStartElement("clave_institucion")
        writer.WriteString(objDataSet.Tables(0).Rows(0)("CLAVE_INSTITUCION"))
        writer.WriteEndElement()

        writer.WriteStartElement("fecha_firma")
        ' Dates are written as eight digits, year then month then day, each part zero-padded.
        writer.WriteString(CDate(objDataSet.Tables(0).Rows(0)("FECHA_FIRMA")).ToString("yyyyMMdd"))
        writer.WriteEndElement()

        writer.WriteStartElement("tipo_vigencia")
        ' Only TIPO_VIGENCIA "2" takes the defined-term branch, writing code "02" plus start and
        ' end dates; any other value writes the indefinite branch with code "01" and no dates.
        If objDataSet.Tables(0).Rows(0)("TIPO_VIGENCIA") = "2" Then
            writer.WriteStartElement("vigencia_definida")
            writer.WriteElementString("clave_vigencia", "02")
            writer.WriteElementString("inicio_vigencia", CDate(objDataSet.Tables(0).Rows(0)("INICIO_VIGENCIA")).ToString("yyyyMMdd"))
            writer.WriteElementString("fin_vigencia", CDate(objDataSet.Tables(0).Rows(0)("FIN_VIGENCIA")).ToString("yyyyMMdd"))
            writer.WriteEndElement()
        Else
            writer.WriteStartElement("vigencia_indefinida")
            writer.WriteElementString("clave_vigencia", "01")
            writer.WriteEndElement()
        End If

        ' Closes tipo_vigencia around whichever branch was written.
        writer.WriteEndElement()

        ' AQUI INICIA LA SECCION CON DATOS DEL CONVENIO

        writer.WriteStartElement("objeto_convenio")
        ' A null agreement object is written as an empty element rather than left out. IIf
        ' evaluates both arms, which causes no harm here because each arm is a plain column read.
        writer.WriteString(IIf(IsDBNull(objDataSet.Tables(0).Rows(0)("OBJETO_CONVENIO")), "", objDataSet.Tables(0).Rows(0)("OBJETO_CONVENIO")))
        writer.WriteEndElement()

        ' AQUI INICIA LA SECCION DE ENTIDADES FINANCIERAS EXTRANJERAS
        objDataSet2 = GetCargos()

        'INSTITUCION DE CREDITO
        writer.WriteStartElement("datos_institucion_credito")

        ' One wrapper element per TIPO 1 row; with no rows, datos_institucion_credito is written
        ' with no children.
        For Each Renglon As DataRow In objDataSet2.Tables(0).Rows
            writer.WriteStartElement("cargo_funcionario_autorizado_institucion_credito")
            writer.WriteElementString("nombre_cargo_funcionario_autorizado_institucion_credito", Renglon.Item("CARGO"))
            writer.WriteEndElement()
        Next

        writer.WriteEndElement()

        ' ENTIDAD FINANCIERA EXTRANJERA
        writer.WriteStartElement("datos_entidad_financiera_extranjera")

        objDataSet3 = GetCargosE()

        ' The entity name is written before the position list, and the list before
        ' domicilio_matriz, keeping the order the elements come out in.
        writer.WriteElementString("nombre_entidad_financiera_extranjera", IIf(IsDBNull(objDataSet.Tables(0).Rows(0)("NOM_ENT_FIN_EXT")), "", objDataSet.Tables(0).Rows(0)("NOM_ENT_FIN_EXT")))
        For Each Renglon As DataRow In objDataSet3.Tables(0).Rows
            writer.WriteStartElement("persona_autorizada_entidad_financiera_extranjera")
            writer.WriteElementString("nombre_cargo_funcionario_autorizado_entidad_financiera_extranjera", Renglon.Item("CARGO"))
            writer.WriteEndElement()
        Next
        writer.WriteStartElement("domicilio_matriz")
        ' The country key is written for both address kinds, outside tipo_domicilio.
        writer.WriteElementString("clave_pais", objDataSet.Tables(0).Rows(0)("CLAVE_PAIS"))

        writer.WriteStartElement("tipo_domicilio")
        ' UNIFICADO = 1 writes the unified form from the columns ending in U (four fields); any
        ' other value writes the separate form from the columns ending in S (seven fields). Each
        ' field that is null becomes an empty element.
        If objDataSet.Tables(0).Rows(0)("UNIFICADO") = 1 Then
            writer.WriteStartElement("unificado")
            writer.WriteElementString("domicilio_unificado", IIf(IsDBNull(objDataSet.Tables(0).Rows(0)("DOMICILIO_UNIFICADO")), "", objDataSet.Tables(0).Rows(0)("DOMICILIO_UNIFICADO")))
            writer.WriteElementString("ciudad_poblacion", IIf(IsDBNull(objDataSet.Tables(0).Rows(0)("CIUDAD_POBLACIONU")), "", objDataSet.Tables(0).Rows(0)("CIUDAD_POBLACIONU")))
            writer.WriteElementString("colonia", IIf(IsDBNull(objDataSet.Tables(0).Rows(0)("COLONIAU")), "", objDataSet.Tables(0).Rows(0)("COLONIAU")))
            writer.WriteElementString("codigo_postal", IIf(IsDBNull(objDataSet.Tables(0).Rows(0)("CODIGO_POSTALU")), "", objDataSet.Tables(0).Rows(0)("CODIGO_POSTALU")))
            writer.WriteEndElement()
        Else

            writer.WriteStartElement("separado")
            writer.WriteElementString("estado_provincia", IIf(IsDBNull(objDataSet.Tables(0).Rows(0)("ESTADO_PROVINCIAS")), "", objDataSet.Tables(0).Rows(0)("ESTADO_PROVINCIAS")))
            writer.WriteElementString("codigo_postal", IIf(IsDBNull(objDataSet.Tables(0).Rows(0)("CODIGO_POSTALS")), "", objDataSet.Tables(0).Rows(0)("CODIGO_POSTALS")))
            writer.WriteElementString("ciudad_poblacion", IIf(IsDBNull(objDataSet.Tables(0).Rows(0)("CIUDAD_POBLACIONS")), "", objDataSet.Tables(0).Rows(0)("CIUDAD_POBLACIONS")))
            writer.WriteElementString("colonia", IIf(IsDBNull(objDataSet.Tables(0).Rows(0)("COLONIAS")), "", objDataSet.Tables(0).Rows(0)("COLONIAS")))
            writer.WriteElementString("calle", IIf(IsDBNull(objDataSet.Tables(0).Rows(0)("CALLES")), "", objDataSet.Tables(0).Rows(0)("CALLES")))
            writer.WriteElementString("numero_exterior", IIf(IsDBNull(objDataSet.Tables(0).Rows(0)("NUM_EXTS")), "", objDataSet.Tables(0).Rows(0)("NUM_EXTS")))
            writer.WriteElementString("numero_interior", IIf(IsDBNull(objDataSet.Tables(0).Rows(0)("NUM_INTS")), "", objDataSet.Tables(0).Rows(0)("NUM_INTS")))
            writer.WriteEndElement()
        End If
        ' The four closes run in reverse order of opening; dropping or reordering one would nest
        ' the rest of the document wrongly.
        writer.WriteEndElement() 'tipo_domicilio
        writer.WriteEndElement() 'domicilio_matriz
        writer.WriteEndElement() ' datos_entidad_financiera_extranjera
        writer.WriteEndElement() ' informe

        ' On success the buffer is flushed before Close; the Catch path closes, deletes the file
        ' and rethrows, so the caller sees the original exception and no partial file is left.
        writer.Flush()
        writer.Close()
        Catch
            writer.Close()
            System.IO.File.Delete(ArchivoConv)
            Throw
        End Try


    End Sub
    'DATOS DE TABLA CONVENIOS
    Private Function GetData() As DataSet

        Dim objCatalogos As New clsComplejo
        Dim objCatalogos0 As New ClassCatalogos

        Dim sSQL As String


        Dim renglon As DataRow

        Dim Renglones As New ArrayList

        Dim objDataSet As New DataSet

        Try

            ' Reads the header row for the selected report. The grid value is turned to text and
            ' each single quote doubled before it is placed inside the quoted literal.
            sSQL = "SELECT IDINFORME,ID_ORG_REGULADOR,CLAVE_INSTITUCION,FECHA_FIRMA,TIPO_VIGENCIA,INICIO_VIGENCIA," & _
                   "FIN_VIGENCIA,OBJETO_CONVENIO,CLAVE_PAIS,UNIFICADO,DOMICILIO_UNIFICADO,CIUDAD_POBLACIONU,COLONIAU," & _
                   "CODIGO_POSTALU,ESTADO_PROVINCIAS,CODIGO_POSTALS,CIUDAD_POBLACIONS,COLONIAS,CALLES,NUM_EXTS,NUM_INTS," & _
                   "NOM_ENT_FIN_EXT,ESTATUS FROM IEF_INFORMES WHERE IDINFORME = '" & Convert.ToString(Me.DgvInformes.CurrentRow.Cells("IDINFORME").Value).Replace("'", "''") & "'"

            objDataSet = objCatalogos.fdtDataSet(sSQL)
            Return objDataSet

        Catch exc As Exception
            ' On any exception a message is shown and execution falls through to Return Nothing,
            ' so callers receive either the DataSet or Nothing.
            MessageBox.Show("Error de conexión" & exc.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        Return Nothing
    End Function
    'DATOS PARA TABLA CARGOASU TIPO 1 (IEF INSTITUCION DE CREDITO)
    Private Function GetCargos() As DataSet
        Dim objCatalogos As New clsComplejo
        Dim objCatalogos0 As New ClassCatalogos

        Dim sSQL As String


        Dim renglon As DataRow

        Dim Renglones As New ArrayList

        Dim objDataSet As New DataSet


        Try

            ' Same id lookup as GetData, limited to TIPO '1'. These rows become the positions
            ' under datos_institucion_credito.
            sSQL = "SELECT IDINFORME,CARGO,TIPO FROM IEF_CARGOSAUT WHERE IDINFORME = '" & Convert.ToString(Me.DgvInformes.CurrentRow.Cells("IDINFORME").Value).Replace("'", "''") & "' AND TIPO = '1'"

            objDataSet = objCatalogos.fdtDataSet(sSQL)
            Return objDataSet

        Catch exc As Exception
            MessageBox.Show("Error de conexión" & exc.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        Return Nothing
    End Function
    'DATOS PARA CARGOSAUT TIPO 2 (IEF ENTIDAD FINANCIERA EXTRANJERA)
    Private Function GetCargosE() As DataSet
        Dim objCatalogos As New clsComplejo
        Dim objCatalogos0 As New ClassCatalogos

        Dim sSQL As String


        Dim renglon As DataRow

        Dim Renglones As New ArrayList

        Dim objDataSet As New DataSet


        Try

            ' Same lookup limited to TIPO '2'. These rows become the positions under
            ' datos_entidad_financiera_extranjera.
            sSQL = "SELECT IDINFORME,CARGO,TIPO FROM IEF_CARGOSAUT WHERE IDINFORME = '" & Convert.ToString(Me.DgvInformes.CurrentRow.Cells("IDINFORME").Value).Replace("'", "''") & "' AND TIPO = '2'"

            objDataSet = objCatalogos.fdtDataSet(sSQL)
            Return objDataSet

        Catch exc As Exception
            MessageBox.Show("Error de conexión" & exc.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        Return Nothing
    End Function
    ''' <summary>
    ''' Deletes the selected report after an OK/Cancel confirmation, then clears the editor and
    ''' reloads the grid. ChkHistoria decides whether CargaGridA receives "C" or "A".
    ''' </summary>
    Private Sub BtnEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEliminar.Click
        Dim objCatalogos As New clsComplejo
        Dim objCatalogos0 As New ClassCatalogos

        Dim sSQL As String


        Dim renglon As DataRow

        Dim Renglones As New ArrayList

        Dim objDataSet As New DataSet

        ' The RowCount guard comes before any use of CurrentRow; with an empty grid only a message
        ' is shown.
        If Me.DgvInformes.RowCount > 0 Then
            If MsgBox("Esta Seguro de Eliminar el Informe Seleccionado", MsgBoxStyle.OkCancel, "Mensaje") = MsgBoxResult.Ok Then

                sSQL = "DELETE FROM IEF_INFORMES WHERE IDINFORME = '" & Convert.ToString(Me.DgvInformes.CurrentRow.Cells("IDINFORME").Value).Replace("'", "''") & "' "

                objDataSet = objCatalogos.fdtDataSet(sSQL)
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
    ''' Sets ESTATUS to 'C' for the selected id through fdtDataSet; the returned DataSet is not
    ''' read.
    ''' </summary>
    Private Sub ActualizaTipo()
        Dim objCatalogos As New clsComplejo
        Dim objCatalogos0 As New ClassCatalogos

        Dim sSQL As String


        Dim renglon As DataRow

        Dim Renglones As New ArrayList

        Dim objDataSet As New DataSet


        sSQL = "UPDATE IEF_INFORMES SET ESTATUS = 'C' WHERE IDINFORME = '" & Convert.ToString(Me.DgvInformes.CurrentRow.Cells("IDINFORME").Value).Replace("'", "''") & "' "

        objDataSet = objCatalogos.fdtDataSet(sSQL)

    End Sub
    ''' <summary>
    ''' Sets ESTATUS to 'E' for the selected id, going through sbModifica2 rather than fdtDataSet.
    ''' </summary>
    Private Sub ActualizaEnviado()

        Dim objCatalogos As New clsComplejo
        Dim objCatalogos0 As New ClassCatalogos

        Dim sSQL As String


        Dim renglon As DataRow

        Dim Renglones As New ArrayList

        Dim objDataSet As New DataSet

        'ACTUALIZAR CUANDO SE CIERRE YA SALGA ENVIAdo

        sSQL = "UPDATE IEF_INFORMES SET ESTATUS = 'E' WHERE IDINFORME = '" & Convert.ToString(Me.DgvInformes.CurrentRow.Cells("IDINFORME").Value).Replace("'", "''") & "' "

        objCatalogos.sbModifica2(sSQL)

    End Sub
    ''' <summary>
    ''' Returns the editor to defaults: id 0, first entry of each combo, today's dates, unified
    ''' address selected, all text boxes empty and both position grids cleared.
    ''' </summary>
    Private Sub Limpiar()
        Me.VIDInf = 0
        Me.CmbOrg.SelectedIndex = 0
        Me.CmbInst.SelectedIndex = 0
        Me.DtpFechaConvenio.Value = Now.Date
        Me.CmbVigencia.SelectedValue = "01"
        ' If the end date still in place is before today, it is moved to today first, so the
        ' start-date check never pushes the start back to an old end date.
        If Me.DtpFechaFin.Value < Now.Date Then
            Me.DtpFechaFin.Value = Now.Date
        End If
        ' Start is set before end. Since the end is by now today or later, setting the start to
        ' today never trips the start check. The end is then set equal to the start, which passes
        ' the end check.
        Me.DtpFechaIni.Value = Now.Date
        Me.DtpFechaFin.Value = Now.Date
        Me.TxtObjeto.Text = ""
        Me.TxtNombreEFE.Text = ""
        Me.RDBUnificado.Checked = True
        Me.RDBSeparado.Checked = False
        Me.TxtDomicilioU.Text = ""
        Me.TxtCPU.Text = ""
        Me.CmbPaisU.SelectedIndex = 0
        Me.TxtCiudadU.Text = ""
        Me.TxtColoniaU.Text = ""
        Me.TxtCalleS.Text = ""
        Me.TxtNumExtS.Text = ""
        Me.TxtNumIntS.Text = ""
        Me.TxtCPS.Text = ""
        Me.CmbPaisS.SelectedIndex = 0
        Me.TxtEstadoS.Text = ""
        Me.TxtCiudadS.Text = ""
        Me.TxtColoniaS.Text = ""
        Me.TxtCargo.Text = ""
        TxtCargoE.Text = ""
        ' Clears the two grids that hold the credit-institution and foreign-entity positions.
        DgvCargos.Rows.Clear()
        dgvCargosE.Rows.Clear()

    End Sub
    ''' <summary>
    ''' Compares against Now, time included, so any later day triggers the message. It only warns:
    ''' the chosen value is kept, unlike the start and end handlers, which revert it.
    ''' </summary>
    Private Sub DtpFechaConvenio_ValueChanged(sender As Object, e As System.EventArgs) Handles DtpFechaConvenio.ValueChanged
        Dim hoy As DateTime = Now
        Dim fechaInc As DateTime = DtpFechaConvenio.Value

        If (fechaInc > hoy) Then
            MsgBox("La fecha de convenio no puede ser mayor a la fecha de hoy", vbCritical)
        Else
        End If
    End Sub
    ''' <summary>
    ''' Resetting the start to the end raises ValueChanged again; the two values are now equal, so
    ''' the second pass does nothing and there is no loop.
    ''' </summary>
    Private Sub DtpFechaIni_ValueChanged(sender As Object, e As System.EventArgs) Handles DtpFechaIni.ValueChanged
        Dim hoy As DateTime = Now
        Dim fechaIni As DateTime = DtpFechaIni.Value

        If (DtpFechaIni.Value > DtpFechaFin.Value) Then
            MsgBox("La fecha de inicio no puede ser mayor a la fecha final", vbCritical)
            DtpFechaIni.Value = DtpFechaFin.Value
        Else
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the start check: an end before the start is pulled up to the start, and the
    ''' re-raised event then finds them equal.
    ''' </summary>
    Private Sub DtpFechaFin_ValueChanged(sender As Object, e As System.EventArgs) Handles DtpFechaFin.ValueChanged

        Dim hoy As DateTime = Now
        Dim fechaIni As DateTime = DtpFechaIni.Value

        If (DtpFechaFin.Value < DtpFechaIni.Value) Then
            MsgBox("La fecha final no puede ser menor a la fecha inicio", vbCritical)
            DtpFechaFin.Value = DtpFechaIni.Value
        Else
        End If

    End Sub
    'Funcion para validar los caracteres ingresados
    Private Function CaracteresNoValidos(ByVal Cadena As String, ByVal TipoCarctPermitidos As Integer) As Boolean
        ' Returns True when Cadena holds any character outside the set picked by
        ' TipoCarctPermitidos. Set 1 is letters, digits, space and ' . # - , : /. Set 2 is digits,
        ' letters and underscore. Set 3 is letters, space, apostrophe and period. Set 4 is
        ' letters, digits, space and , . : /. Each set also holds character 8, the backspace.
        ' Letters are listed only in upper case and Contains compares exactly, so a lower-case
        ' letter counts as invalid. For example, "Calle 5" under set 1 returns True at the 'a'.
        Dim CarctPermitidos As String
        Dim Invalidos As Boolean = False
        Dim Letra As String = ""
        Select Case TipoCarctPermitidos
            Case 1
                CarctPermitidos = "ABCDEFGHIJKLMNÑOPQRSTUVWXYZ '.0123456789#-.,:/" & Convert.ToChar(8) 'letras y numeros y algunos caracteres especiales
            Case 2
                CarctPermitidos = "0123456789ABCDEFGHIJKLMNÑOPQRSTUVWXYZ_" & Convert.ToChar(8)
            Case 3
                CarctPermitidos = "ABCDEFGHIJKLMNÑOPQRSTUVWXYZ '." & Convert.ToChar(8)
            Case 4
                CarctPermitidos = "ABCDEFGHIJKLMNÑOPQRSTUVWXYZ0123456789 ,.:/" & Convert.ToChar(8)
        End Select

        ' Mid is 1-based, so the loop runs from 1 to Length and stops at the first bad character.
        ' An empty string skips the loop and returns False.
        For i As Integer = 1 To Cadena.Length
            Letra = Mid(Cadena, i, 1)

            If (CarctPermitidos.Contains(Letra) = False) Then
                Invalidos = True
                Exit For
            End If

        Next
        Return Invalidos
    End Function

    ''' <summary>
    ''' Upper-cases the key only for the check; e.KeyChar itself is unchanged. A rejected key sets
    ''' Handled so it is never inserted. Backspace is in the set, so deleting still works.
    ''' </summary>
    Private Sub TxtObjeto_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtObjeto.KeyPress
        Dim CarctPermitido As String

        CarctPermitido = "ABCDEFGHIJKLMNÑOPQRSTUVWXYZ '." & Convert.ToChar(8)

        Dim Caracter As Char = UCase(e.KeyChar)

        If CarctPermitido.Contains(Caracter) = False Then
            MessageBox.Show("Carácter Invalido, Solo esta permitido los siguientes caracteres: ABCDEFGHIJKLMNÑOPQRSTUVWXYZ '.", "ERROR de escritura", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Rechecks the whole text with set 3, catching pasted text the KeyPress filter never saw.
    ''' Clearing Text raises TextChanged again with an empty string, which passes.
    ''' </summary>
    Private Sub TxtObjeto_TextChanged(sender As Object, e As System.EventArgs) Handles TxtObjeto.TextChanged
        If CaracteresNoValidos(TxtObjeto.Text, 3) = True Then
            MsgBox("Existen caracteres invalidos, verifique por favor", vbExclamation)
            TxtObjeto.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Same key filter and letter set as TxtObjeto.
    ''' </summary>
    Private Sub TxtCargo_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCargo.KeyPress
        Dim CarctPermitido As String

        CarctPermitido = "ABCDEFGHIJKLMNÑOPQRSTUVWXYZ '." & Convert.ToChar(8)

        Dim Caracter As Char = UCase(e.KeyChar)

        If CarctPermitido.Contains(Caracter) = False Then
            MessageBox.Show("Carácter Invalido, Solo esta permitido los siguientes caracteres: ABCDEFGHIJKLMNÑOPQRSTUVWXYZ '.", "ERROR de escritura", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Same key filter as TxtCargo, for the foreign-entity position box.
    ''' </summary>
    Private Sub TxtCargoE_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCargoE.KeyPress
        Dim CarctPermitido As String

        CarctPermitido = "ABCDEFGHIJKLMNÑOPQRSTUVWXYZ '." & Convert.ToChar(8)

        Dim Caracter As Char = UCase(e.KeyChar)

        If CarctPermitido.Contains(Caracter) = False Then
            MessageBox.Show("Carácter Invalido, Solo esta permitido los siguientes caracteres: ABCDEFGHIJKLMNÑOPQRSTUVWXYZ '.", "ERROR de escritura", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Whole-text recheck with set 3, matching the key filter above.
    ''' </summary>
    Private Sub TxtCargo_TextChanged(sender As Object, e As System.EventArgs) Handles TxtCargo.TextChanged
        If CaracteresNoValidos(TxtCargo.Text, 3) = True Then
            MsgBox("Existen caracteres invalidos, verifique por favor", vbExclamation)
            TxtCargo.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Key set equals set 1, the set used by the TextChanged check below.
    ''' </summary>
    Private Sub TxtDomicilioU_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtDomicilioU.KeyPress

        Dim CarctPermitido As String

        CarctPermitido = "ABCDEFGHIJKLMNÑOPQRSTUVWXYZ '.0123456789#-.,:/" & Convert.ToChar(8) 'letras y numeros y algunos caracteres especiales

        Dim Caracter As Char = UCase(e.KeyChar)

        If CarctPermitido.Contains(Caracter) = False Then
            MessageBox.Show("Carácter Invalido, Solo esta permitido los siguientes caracteres: ABCDEFGHIJKLMNÑOPQRSTUVWXYZ0123456789 '.#-.,:/", "ERROR de escritura", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Handled = True
        End If
    End Sub
    Private Sub TxtDomicilioU_TextChanged(sender As Object, e As System.EventArgs) Handles TxtDomicilioU.TextChanged
        If CaracteresNoValidos(TxtDomicilioU.Text, 1) = True Then
            MsgBox("Existen caracteres invalidos, verifique por favor", vbExclamation)
            TxtDomicilioU.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Key set equals set 4, which the TextChanged check below uses; there is no apostrophe, # or -
    ''' in it.
    ''' </summary>
    Private Sub TxtCPU_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCPU.KeyPress
        Dim CarctPermitido As String

        CarctPermitido = "ABCDEFGHIJKLMNÑOPQRSTUVWXYZ .0123456789,:/" & Convert.ToChar(8) 'letras y numeros y algunos caracteres especiales

        Dim Caracter As Char = UCase(e.KeyChar)

        If CarctPermitido.Contains(Caracter) = False Then
            MessageBox.Show("Carácter Invalido, Solo esta permitido los siguientes caracteres: ABCDEFGHIJKLMNÑOPQRSTUVWXYZ0123456789 '.,:/", "ERROR de escritura", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Handled = True
        End If
    End Sub
    Private Sub TxtCPU_TextChanged(sender As Object, e As System.EventArgs) Handles TxtCPU.TextChanged
        If CaracteresNoValidos(TxtCPU.Text, 4) = True Then
            MsgBox("Existen caracteres invalidos, verifique por favor", vbExclamation)
            TxtCPU.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Key set has # and - but no apostrophe. The TextChanged check uses set 1, which includes the
    ''' apostrophe, so an apostrophe can arrive by pasting but not by typing.
    ''' </summary>
    Private Sub TxtCiudadU_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCiudadU.KeyPress
        Dim CarctPermitido As String

        CarctPermitido = "ABCDEFGHIJKLMNÑOPQRSTUVWXYZ .0123456789#-,:/" & Convert.ToChar(8) 'letras y numeros y algunos caracteres especiales

        Dim Caracter As Char = UCase(e.KeyChar)

        If CarctPermitido.Contains(Caracter) = False Then
            MessageBox.Show("Carácter Invalido, Solo esta permitido los siguientes caracteres: ABCDEFGHIJKLMNÑOPQRSTUVWXYZ0123456789 '.#-,:/", "ERROR de escritura", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Whole-text recheck with set 1; on failure the box is emptied.
    ''' </summary>
    Private Sub TxtCiudadU_TextChanged(sender As Object, e As System.EventArgs) Handles TxtCiudadU.TextChanged
        If CaracteresNoValidos(TxtCiudadU.Text, 1) = True Then
            MsgBox("Existen caracteres invalidos, verifique por favor", vbExclamation)
            TxtCiudadU.Text = ""
        End If
    End Sub

End Class
