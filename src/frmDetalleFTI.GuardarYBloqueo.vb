' Saves the form's FTI record as one new row in the FTI table and then locks the form against
' further edits. A click on cmdGen runs Guardar. Guardar takes the reported month from TextBox1
' through ValidateDate and a date one month after TextBox6. It then builds an INSERT from
' TextBox2, TextBox3, TextBox4 and TextBox7 through TextBox78 plus the current year and month, and
' sends it through clsComplejo.fnInserta. After a successful insert, BlockControls disables the
' button and the TextBoxes held by the tab pages and the twelve group boxes, and an audit entry is
' written through ClassMyUtils.RT_Auditoria. The folio number is computed inside the INSERT itself
' from MAX(FOLIOGENERAL), so no value is read back into the form.
Partial Public Class frmDetalleFTI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Used here only as text in the audit message after the insert; it is not one of the inserted
    ''' values, so setting it does not change which row is created.
    ''' </summary>
    Public idFTI As String
    Private fecha As Date
    Public ValidaMes As Boolean

    ''' <summary>
    ''' Its Click runs the save, and BlockControls disables it after a successful insert, which is
    ''' what stops the same form from inserting a second row.
    ''' </summary>
    Friend WithEvents cmdGen As System.Windows.Forms.Button
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox78 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox77 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox76 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox75 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox74 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox54 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox53 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox52 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox62 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox61 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox60 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox59 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox58 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox57 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox56 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox55 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox73 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox72 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox71 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox70 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox69 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox68 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox67 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox66 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox65 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox64 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox63 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox45 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox44 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox43 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox51 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox50 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox48 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox47 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox46 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' BlockControls walks each of its TabPages to disable the TextBoxes placed directly on a page.
    ''' </summary>
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Holds the month being reported as a four-digit year, a separator, then a one- or two-digit
    ''' month; ValidateDate reads it by fixed offsets and the following month is what gets stored.
    ''' </summary>
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Read as eight digits of year, month and day; Guardar adds one month to it for the fecha
    ''' column, so it is never inserted as typed.
    ''' </summary>
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Inserted in full as folio_previo, and its first 11 characters also prefix the new
    ''' folio_consecutivo.
    ''' </summary>
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Guardar catches its own errors inside its Try, so this Catch only sees failures from its
    ''' first steps, ValidateDate and the parse of TextBox6, which run before that Try; such a
    ''' failure is shown with this auditoria wording and no row is written. The Boolean that Guardar
    ''' returns is not used here.
    ''' </summary>
    Private Sub cmdGen_Click(sender As Object, e As EventArgs) Handles cmdGen.Click
        Try
            Dim utilerias As New ClassMyUtils
            Guardar()
        Catch ex As Exception
            MsgBox("Error al guardar en auditoria:" & ex.Message, MsgBoxStyle.Information, "Aviso")
        End Try

    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value stays inside the quoted SQL literal it is pasted
    ''' into: d'Or becomes d''Or and the database stores d'Or. Every typed value in Guardar passes
    ''' through here, and valor must not be Nothing because Replace is called on it.
    ''' </summary>
    Private Function EscaparSql(valor As String) As String
        Return valor.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Returns True once the INSERT succeeded, even if the audit call after it then throws; returns
    ''' False when fnInserta reports an error or building the statement throws. Errors inside its
    ''' Try are shown in a MessageBox and not rethrown to the caller.
    ''' </summary>
    Private Function Guardar() As Boolean
        Dim Resultado As Boolean = False
        Dim sql, SqlAlta As String
        Dim Complejo As clsComplejo
        Dim FechaConvertida, sFecha As String
        Dim FechaSat As Date
        ' sFecha is the month after TextBox1, as year-dash-month, and becomes the mes_reportado
        ' value.
        sFecha = ValidateDate()
        ' Rebuilds TextBox6's eight digits as year/month/day so Convert.ToDateTime can parse it.
        ' Mid does not throw on short text, but text that is not a valid date makes the conversion
        ' throw, and because this runs before the Try the exception reaches cmdGen_Click.
        FechaConvertida = Mid(TextBox6.Text, 1, 4) & "/" & Mid(TextBox6.Text, 5, 2) & "/" & Mid(TextBox6.Text, 7, 2)
        FechaSat = Convert.ToDateTime(FechaConvertida)
        sFecha = ValidateDate()
        ' AddMonths keeps the day when the next month has it and otherwise moves to that month's
        ' last day, so day 31 followed by a 30-day month gives day 30; December rolls into January
        ' of the next year.
        FechaSat = FechaSat.AddMonths(1)


        ' Only the statement build, the insert, BlockControls and the audit are covered by this
        ' Try.
        Try

            Complejo = New clsComplejo
            ' The column list below and the value list after Values( must match one for one and in
            ' the same order, since nothing ties a value to its column but its position.
            sql = "INSERT INTO FTI"
            sql = sql + "(mes_reportado,"
            sql = sql + "clave_organo_regulador,"
            sql = sql + "clave_entidad,"
            sql = sql + "folio_consecutivo,"
            sql = sql + "folio_previo,"
            sql = sql + "fecha,"
            sql = sql + "referencia,"
            sql = sql + "nombre_corresponsal_envio,"
            sql = sql + "nombre_entidad_destino_envio,"
            sql = sql + "bic_aba_envio,"
            sql = sql + "datos_destinatario_envio,"
            sql = sql + "operacion_origen_envio,"
            sql = sql + "operacion_destino_envio,"
            sql = sql + "instrumento_monetario_origen_envio,"
            sql = sql + "moneda_origen_envio,"
            sql = sql + "monto_instrumento_origen_envio,"
            sql = sql + "mensaje_envio,"
            sql = sql + "nombre_corresponsal_recepcion,"
            sql = sql + "nombre_entidad_origen_recepcion,"
            sql = sql + "bic_aba_recepcion,"
            sql = sql + "datos_ordenante_recepcion,"
            sql = sql + "operacion_origen_recepcion,"
            sql = sql + "operacion_destino_recepcion,"
            sql = sql + "instrumento_monetario_destino_recepcion,"
            sql = sql + "moneda_destino_recepcion,"
            sql = sql + "monto_instrumento_destino_recepcion,"
            sql = sql + "mensaje_recepcion,"
            sql = sql + "nombre_corresponsal_vostro,"
            sql = sql + "nombre_entidad_origen_vostro,"
            sql = sql + "bic_aba_vostro,"
            sql = sql + "datos_ordenante_vostro,"
            sql = sql + "operacion_origen_vostro,"
            sql = sql + "nombre_entidad_destino_vostro,"
            sql = sql + "datos_destinatario_vostro,"
            sql = sql + "operacion_destino_vostro,"
            sql = sql + "mensaje_vostro,"
            sql = sql + "nombre_pf,"
            sql = sql + "apellido_paterno_pf,"
            sql = sql + "apellido_materno_pf,"
            sql = sql + "fecha_nacimiento_pf,"
            sql = sql + "curp_pf,"
            sql = sql + "rfc_pf,"
            sql = sql + "pais_nacimiento_pf,"
            sql = sql + "pais_nacionalidad_pf,"
            sql = sql + "actividad_economica_pf,"
            sql = sql + "razon_social_pm,"
            sql = sql + "fecha_constitucion_pm,"
            sql = sql + "rfc_pm,"
            sql = sql + "pais_nacionalidad_pm,"
            sql = sql + "giro_mercantil_pm,"
            sql = sql + "apoderado_legal_pm,"
            sql = sql + "domicilio_nacional_unificado,"
            sql = sql + "ciudad_poblacion_nacional_unificado,"
            sql = sql + "codigo_postal_nacional_unificado,"
            sql = sql + "entidad_federativa_nacional_separado,"
            sql = sql + "codigo_postal_nacional_separado,"
            sql = sql + "ciudad_poblacion_nacional_separado,"
            sql = sql + "delegacion_municipio_nacional_separado,"
            sql = sql + "colonia_nacional_separado,"
            sql = sql + "calle_nacional_separado,"
            sql = sql + "numero_exterior_nacional_separado,"
            sql = sql + "numero_interior_nacional_separado,"
            sql = sql + "pais_extranjero,"
            sql = sql + "domicilio_extranjero_unificado,"
            sql = sql + "ciudad_poblacion_extranjero_unificado,"
            sql = sql + "codigo_postal_extranjero_unificado,"
            sql = sql + "estado_provincia_extranjero_separado,"
            sql = sql + "codigo_postal_extranjero_separado,"
            sql = sql + "ciudad_poblacion_extranjero_separado,"
            sql = sql + "colonia_extranjero_separado,"
            sql = sql + "calle_extranjero_separado,"
            sql = sql + "numero_exterior_extranjero_separado,"
            sql = sql + "numero_interior_extranjero_separado,"
            sql = sql + "numero_telefono,"
            sql = sql + "clave_pais_telefono,"
            sql = sql + "extension_telefono,"
            sql = sql + "correo_electronico,"
            sql = sql + "fiel,"
            sql = sql + "ANIO,"
            sql = sql + "MES,"
            sql = sql + "FOLIOGENERAL)"
            sql = sql + "Values("
            ' Each typed value is trimmed, escaped and wrapped in single quotes, so every column
            ' receives a string literal.
            sql = sql & "'" & EscaparSql(sFecha) & "',"
            sql = sql & "'" & EscaparSql(TextBox2.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox3.Text.Trim) & "',"
            ' The folio is up to the first 11 characters of TextBox4 followed by
            ' MAX(FOLIOGENERAL)+1, the same expression as the last value, so the two must stay in
            ' step. With MAX at 41, FOLIOGENERAL becomes 42 and this folio ends in "42". On an
            ' empty FTI table MAX is NULL, which is taken as 0, so both values start at 1.
            sql = sql & "'" & EscaparSql(Mid(TextBox4.Text.Trim, 1, 11)) & "' + CONVERT(VARCHAR(10),(SELECT ISNULL(MAX(FOLIOGENERAL), 0) FROM FTI WITH (UPDLOCK, HOLDLOCK)) + 1),"
            sql = sql & "'" & EscaparSql(TextBox4.Text.Trim) & "',"
            ' FechaSat is turned into text as yyyyMMdd, which SQL Server reads the same under any
            ' date setting. Style 112 then stores it as yyyymmdd.
            sql = sql & " CONVERT(VARCHAR(500),CONVERT(datetime, '" & FechaSat.ToString("yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture) & "'), 112),"
            ' From here the values follow the textbox number: referencia through fiel are 72
            ' columns filled in order by TextBox7 through TextBox78, so a new column needs its
            ' value inserted at the same position.
            sql = sql & "'" & EscaparSql(TextBox7.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox8.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox9.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox10.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox11.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox12.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox13.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox14.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox15.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox16.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox17.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox18.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox19.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox20.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox21.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox22.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox23.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox24.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox25.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox26.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox27.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox28.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox29.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox30.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox31.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox32.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox33.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox34.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox35.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox36.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox37.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox38.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox39.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox40.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox41.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox42.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox43.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox44.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox45.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox46.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox47.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox48.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox49.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox50.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox51.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox52.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox53.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox54.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox55.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox56.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox57.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox58.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox59.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox60.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox61.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox62.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox63.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox64.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox65.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox66.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox67.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox68.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox69.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox70.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox71.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox72.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox73.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox74.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox75.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox76.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox77.Text.Trim) & "',"
            sql = sql & "'" & EscaparSql(TextBox78.Text.Trim) & "',"
            ' ANIO and MES record when the row was saved, from the local clock, not the reported
            ' month; Month gives no leading zero, so month three is stored as '3'.
            sql = sql & "'" & Year(Now) & "',"
            sql = sql & "'" & Month(Now) & "',"
            ' Both MAX subqueries sit in this one INSERT statement, and UPDLOCK with HOLDLOCK keep
            ' the read range locked until the statement's transaction ends, so a concurrent save
            ' running the same statement waits instead of reading the same MAX.
            sql = sql + "(SELECT ISNULL(MAX(FOLIOGENERAL), 0) FROM FTI WITH (UPDLOCK, HOLDLOCK)) + 1)"
            ' fnInserta reports failure as a non-empty message rather than an exception; it is
            ' turned into one here so the Catch shows it and Resultado stays False.
            Dim errorInserta As String = Complejo.fnInserta(sql)
            If errorInserta <> "" Then Throw New Exception(errorInserta)
            Resultado = True
            ' Locking happens only after the row exists, so a failed insert leaves every field
            ' editable for correction and another try.
            BlockControls()
            Dim queries As New ClassMyUtils
            ' Runs after the insert, so if it throws, the row is already saved and the form
            ' already locked, yet the Catch shows the error and the success message is skipped.
            ' idFTI must be set before a save, since ToString on Nothing throws here.
            queries.RT_Auditoria(clsVaribles.varUsuario, 131, 28, "Creacion de registro Transacciones Internacionales del folio: " & idFTI.ToString)
            MsgBox("Se actualizaron los datos", MsgBoxStyle.Information, "Aviso")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return Resultado
    End Function

    ''' <summary>
    ''' Disables the button and each TextBox that is a direct child of a tab page or of GroupBox1 to
    ''' GroupBox12. Controls lists only direct children, so a TextBox inside any other container
    ''' stays enabled. Text is kept as typed, and labels and other control types are left enabled.
    ''' </summary>
    Protected Sub BlockControls()
        Dim ctl As New Control
        'Deshabilitar botones
        cmdGen.Enabled = False
        ' A group box sitting on a page is not a TextBox, so this loop skips it; its contents are
        ' disabled by the group box loops that follow.
        For Each tab As TabPage In TabControl.TabPages
            For Each ctl In tab.Controls
                If TypeOf ctl Is TextBox Then
                    ctl.Enabled = False
                End If

            Next

        Next

        For Each ctl In GroupBox1.Controls
            If TypeOf ctl Is TextBox Then
                ctl.Enabled = False
            End If
        Next
        'deshabilita el groupbox 10
        For Each ctl In GroupBox10.Controls
            If TypeOf ctl Is TextBox Then
                ctl.Enabled = False
            End If
        Next

        'deshabilita el groupbox 11
        For Each ctl In GroupBox11.Controls
            If TypeOf ctl Is TextBox Then
                ctl.Enabled = False
            End If
        Next

        'deshabilita el groupbox 12
        For Each ctl In GroupBox12.Controls
            If TypeOf ctl Is TextBox Then
                ctl.Enabled = False
            End If
        Next

        For Each ctl In GroupBox2.Controls
            If TypeOf ctl Is TextBox Then
                ctl.Enabled = False
            End If
        Next
        For Each ctl In GroupBox3.Controls
            If TypeOf ctl Is TextBox Then
                ctl.Enabled = False
            End If
        Next
        For Each ctl In GroupBox4.Controls
            If TypeOf ctl Is TextBox Then
                ctl.Enabled = False
            End If
        Next
        For Each ctl In GroupBox5.Controls
            If TypeOf ctl Is TextBox Then
                ctl.Enabled = False
            End If
        Next
        For Each ctl In GroupBox6.Controls
            If TypeOf ctl Is TextBox Then
                ctl.Enabled = False
            End If
        Next
        For Each ctl In GroupBox7.Controls
            If TypeOf ctl Is TextBox Then
                ctl.Enabled = False
            End If
        Next
        For Each ctl In GroupBox8.Controls
            If TypeOf ctl Is TextBox Then
                ctl.Enabled = False
            End If
        Next
        For Each ctl In GroupBox9.Controls
            If TypeOf ctl Is TextBox Then
                ctl.Enabled = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns the month after the one in TextBox1 as a four-digit year, a dash and a two-digit
    ''' month. The text must start with the year and carry the month from index 5. A 6-character
    ''' value has a one-digit month at index 5, and a longer one a two-digit month at indexes 5 and
    ''' 6, with anything after that ignored. Text shorter than 6 characters makes Substring throw,
    ''' and non-digits make the conversions throw; either error reaches cmdGen_Click.
    ''' </summary>
    Private Function ValidateDate() As String
        Dim resultado As String = String.Empty
        Dim auxM As String = String.Empty
        resultado = TextBox1.Text.Trim
        Dim mesN As Integer
        If resultado.Length = 6 Then
            mesN = CInt(resultado.Substring(5, 1))
        Else
            mesN = CInt(resultado.Substring(5, 2))
        End If

        ' The year comes from the same trimmed copy as the month offsets above.
        Dim anioN As Integer = Convert.ToInt32(resultado.Substring(0, 4))

        ' Only month 12 wraps, becoming 1 with the year raised by one; any other month just gains
        ' one, so month 9 becomes 10.
        If mesN = 12 Then
            anioN = anioN + 1
            mesN = 1
        Else
            mesN = mesN + 1
        End If
        ' Format pads the month to two digits, so month 1 is written as 01 and the result is
        ' always seven characters for a four-digit year.
        resultado = anioN & "-" & Format(mesN, "00")
        Return resultado
    End Function

    ''' <summary>
    ''' Empty handler; its Handles clause ties it to the Label44 field, so that label must keep this
    ''' name for the class to compile.
    ''' </summary>
    Private Sub Label44_Click(sender As System.Object, e As System.EventArgs) Handles Label44.Click

    End Sub

    Private Sub Label42_Click(sender As System.Object, e As System.EventArgs) Handles Label42.Click

    End Sub

    ''' <summary>
    ''' Empty, so entering GroupBox7 has no effect; BlockControls still disables its TextBoxes like
    ''' those of the other group boxes.
    ''' </summary>
    Private Sub GroupBox7_Enter(sender As System.Object, e As System.EventArgs) Handles GroupBox7.Enter

    End Sub
End Class
