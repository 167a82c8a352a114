' Loads, lists and saves notices in IEF_AVISOS and their authorized persons in IEF_PERSONASAUT
' through this form. On load the catalog combos are filled, CargaGridA binds the notice grid, an
' ENVIADO check column is appended, and the unified-address option is chosen, which shows its
' group and picks a default country. BtnGuardar_Click builds an INSERT or an UPDATE from the
' controls depending on VIDAvisos. It then replaces the notice's person rows from two grids and
' reloads the notice grid. VIDAvisos becomes nonzero after the first insert, and ChkHistoria both
' adds sent notices to the grid query and picks the status reloaded after saving.
Imports Microsoft.Office.Interop

Partial Public Class FrmAvisos
    Inherits System.Windows.Forms.Form

#Region "LOAD"

    Private Sub FrmAvisos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim chkc As New DataGridViewCheckBoxColumn

        CargaComboOrganismo()
        CargaComboinstitucion()
        CargaComboTipoVigencia()
        CargaComboPaisU()
        CargaComboPaisS()

        ' Active notices are loaded first. With status A the ENVIADO loop in CargaGridA is
        ' skipped, which matters because that column does not exist until the insert below.
        CargaGridA("A")

        ' The query returns 23 columns (indexes 0 to 22), so index 23 appends the check column at
        ' the end. If loading failed and nothing was bound, the count is lower and this whole
        ' column setup is skipped.
        If DgvAvisos.Columns.Count >= 23 Then
        DgvAvisos.Columns.Insert(23, chkc)

        chkc.HeaderText = "ENVIADO"
        chkc.Name = "ENVIADO"
        DgvAvisos.Refresh()

        ' After these lines only columns 1, 2, 3, 7 and 21 stay visible: organism, institution,
        ' signing date, agreement object and foreign financial entity. Index 23 is the new ENVIADO
        ' column, and it is hidden as well.
        DgvAvisos.Columns(0).Visible = False
        DgvAvisos.Columns(4).Visible = False
        DgvAvisos.Columns(5).Visible = False
        DgvAvisos.Columns(6).Visible = False
        DgvAvisos.Columns(8).Visible = False
        DgvAvisos.Columns(9).Visible = False
        DgvAvisos.Columns(10).Visible = False
        DgvAvisos.Columns(11).Visible = False
        DgvAvisos.Columns(12).Visible = False
        DgvAvisos.Columns(13).Visible = False
        DgvAvisos.Columns(14).Visible = False
        DgvAvisos.Columns(15).Visible = False
        DgvAvisos.Columns(16).Visible = False
        DgvAvisos.Columns(17).Visible = False
        DgvAvisos.Columns(18).Visible = False
        DgvAvisos.Columns(19).Visible = False
        DgvAvisos.Columns(20).Visible = False
        DgvAvisos.Columns(22).Visible = False
        DgvAvisos.Columns(23).Visible = False
        End If


        ' Setting this raises RDBUnificado_CheckedChanged when the value actually changes, which
        ' shows the unified address group and selects a default country.
        RDBUnificado.Checked = True

    End Sub

#End Region

#Region "MIS CONTROLES"

    ''' <summary>
    ''' The two radio handlers mirror each other. Each shows its own address group and hides the
    ''' other. When its country combo has no selection, the handler picks the first item, so a
    ''' country value exists when saving.
    ''' </summary>
    Private Sub RDBUnificado_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RDBUnificado.CheckedChanged
        If RDBUnificado.Checked = True Then
            GRPDomicilioSeparado.Visible = False
            GRPDomicilioUnificado.Visible = True
            If CmbPaisU.SelectedIndex = -1 Then
                CmbPaisU.SelectedIndex = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same behaviour for the separate address layout, using CmbPaisS.
    ''' </summary>
    Private Sub RDBSeparado_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RDBSeparado.CheckedChanged
        If RDBSeparado.Checked = True Then
            GRPDomicilioUnificado.Visible = False
            GRPDomicilioSeparado.Visible = True
            If CmbPaisS.SelectedIndex = -1 Then
                CmbPaisS.SelectedIndex = 0
            End If
        End If
    End Sub

    Private Sub GRPDomicilioSeparado_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GRPDomicilioSeparado.Enter

    End Sub

#End Region

#Region "COMBOS"

    ''' <summary>
    ''' Each combo loader passes a query that yields the key column first and a display column
    ''' second. For organisms and institutions the display text is the key, a space, then the name.
    ''' </summary>
    Private Sub CargaComboOrganismo()

        Dim ClaseFunc As New clsComplejo

        ClaseFunc.sbLlenaCombo("select Clave,CLAVE + ' ' + Nombre AS NOMBRE from IEF_CATORGANISMOS", CmbOrg)

    End Sub

    Private Sub CargaComboinstitucion()

        Dim ClaseFunc As New clsComplejo

        ClaseFunc.sbLlenaCombo("select clave,CLAVE + ' ' + nombre AS NOMBRE from IEF_CATENTFIN", CmbInst)

    End Sub

    Private Sub CargaComboTipoVigencia()

        Dim ClaseFunc As New clsComplejo

        ClaseFunc.sbLlenaCombo("select clave, nombre from IEF_TIPOVIGENCIA", CmbVigencia)

    End Sub

    Private Sub CargaComboPaisU()

        Dim ClaseFunc As New clsComplejo

        ' Only countries with two-character ISO codes are listed. Both country combos use the same
        ' query, so either address layout offers the same choices.
        ClaseFunc.sbLlenaCombo("select ISO AS CLAVE, PAIS AS NOMBRE from CAT_PAIS WHERE LEN(ISO) = 2", CmbPaisU)


    End Sub

    Private Sub CargaComboPaisS()

        Dim ClaseFunc As New clsComplejo

        ClaseFunc.sbLlenaCombo("select ISO AS CLAVE, PAIS AS NOMBRE from CAT_PAIS WHERE LEN(ISO) = 2", CmbPaisS)


    End Sub


#End Region

#Region "GRID"

    ''' <summary>
    ''' Binds DgvAvisos to the notices with the given status. When ChkHistoria is checked, rows with
    ''' status E are added through an OR, so CargaGridA("C") with history lists both C and E rows.
    ''' </summary>
    Private Sub CargaGridA(ByVal Estatus As String)
        Dim ClaseFunc As New clsComplejo
        Dim cat As New ClassCatalogos

        Dim Sql As String
        Dim Fila As DataRow

        Dim ListaParametros As New ArrayList
        Dim ResultadoDs As New DataSet

        Dim Chk As New DataGridViewCheckBoxColumn

        Try

            Sql = "SELECT IDAVISO,ID_ORG_REGULADOR AS ORGANISMO,CLAVE_INSTITUCION AS INSTITUCION,FECHA_FIRMA AS ""FECHA FIRMA"",TIPO_VIGENCIA,INICIO_VIGENCIA,FIN_VIGENCIA,OBJETO_CONVENIO AS ""OBJETO DEL CONVENIO"",CLAVE_PAIS,UNIFICADO,DOMICILIO_UNIFICADO,CIUDAD_POBLACIONU,COLONIAU,CODIGO_POSTALU,ESTADO_PROVINCIAS,CODIGO_POSTALS,CIUDAD_POBLACIONS,COLONIAS,CALLES,NUM_EXTS,NUM_INTS,NOM_ENT_FIN_EXT AS ""ENTIDAD FINANCIERA EXTRANJERA"",ESTATUS FROM IEF_AVISOS WHERE ESTATUS = '" & Estatus & "'"
            If ChkHistoria.Checked = True Then
                Sql = Sql & " OR ESTATUS = 'E'"
            End If
            ResultadoDs = ClaseFunc.fdtDataSet(Sql)

            If ResultadoDs.Tables(0).Rows.Count >= 0 Then

                DgvAvisos.DataSource = ResultadoDs.Tables(0)

                If ResultadoDs.Tables(0).Rows.Count > 0 Then
                    ' The current cell is put on ORGANISMO, a visible column; column 0 is hidden
                    ' and cannot be made current.
                    DgvAvisos.CurrentCell = DgvAvisos.Rows(0).Cells("ORGANISMO")
                    DgvAvisos.Rows(0).Selected = True
                End If

                ' For status C, each row whose ESTATUS is E gets ENVIADO ticked. For example, rows
                ' with C, E, C show unchecked, checked, unchecked. This step relies on the ENVIADO
                ' column that FrmAvisos_Load adds.
                If Estatus = "C" Then

                    For Each row As DataGridViewRow In DgvAvisos.Rows
                        If row.Cells("ESTATUS").Value = "E" Then
                            row.Cells("ENVIADO").Value = True
                        End If
                    Next
                End If

            End If


        Catch ex As Exception
            ' Any failure while querying or binding is reported in a message box, and the
            ' exception is not rethrown to the caller.
            MessageBox.Show("Error al cargar llenar Grid" & ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try


    End Sub


#End Region

#Region "BOTONES"

    ''' <summary>
    ''' Saves the notice shown in the editing controls together with its persons. A VIDAvisos of 0
    ''' means a new notice: the next id is read, an INSERT with status A is built and, once it
    ''' succeeds, VIDAvisos takes that id. A second click on the same form therefore updates instead
    ''' of inserting again. A nonzero VIDAvisos builds an UPDATE that leaves ESTATUS unchanged.
    ''' </summary>
    Private Sub BtnGuardar_Click(sender As System.Object, e As System.EventArgs) Handles BtnGuardar.Click

        Dim MyClaseUtil As New ClassMyUtils
        Dim id As Long
        Dim ClaseFunc As New clsComplejo
        Dim lparam As New ArrayList
        Dim guardado As Boolean = False
        Dim Sql As String = ""
        Dim sqla As String = ""

        Dim Sqlacum As String = ""
        Dim pais As String
        Dim Unificado As String

        Dim ClaseBd As New clsComplejo
        Dim ResultadoDs As New DataSet


        Try

            ' UNIFICADO is stored as '1' or '0', and the country comes from the combo of the
            ' chosen layout. Both sets of address fields are saved whichever layout is chosen.
            If RDBUnificado.Checked = True Then
                Unificado = "1"
                pais = CmbPaisU.SelectedValue
            End If
            If RDBSeparado.Checked = True Then
                Unificado = "0"
                pais = CmbPaisS.SelectedValue
            End If

            If Me.VIDAvisos = 0 Then
                ResultadoDs = ClaseBd.fdtDataSet("SELECT ISNULL(MAX(IDAVISO),0) + 1 FROM IEF_AVISOS")
                id = ResultadoDs.Tables(0).Rows(0)(0)
                Sql = "INSERT INTO IEF_AVISOS (IDAVISO,ID_ORG_REGULADOR,CLAVE_INSTITUCION,FECHA_FIRMA,TIPO_VIGENCIA,INICIO_VIGENCIA,FIN_VIGENCIA,OBJETO_CONVENIO,CLAVE_PAIS,UNIFICADO,DOMICILIO_UNIFICADO,CIUDAD_POBLACIONU,COLONIAU,CODIGO_POSTALU,ESTADO_PROVINCIAS,CODIGO_POSTALS,CIUDAD_POBLACIONS,COLONIAS,CALLES,NUM_EXTS,NUM_INTS,NOM_ENT_FIN_EXT,ESTATUS) "
                ' An aggregate without GROUP BY returns exactly one row even when IEF_AVISOS is
                ' empty. ISNULL makes the first id 1, and a maximum of 41 gives 42. Dates are
                ' written as dd-MM-yyyy and read back with style 103 (day first), so the format
                ' string and the style must change together.
                Sql = Sql & "SELECT " & id & ",'" & CmbOrg.SelectedValue & "','" & CmbInst.SelectedValue & "',CONVERT(DATETIME,'" & DtpFechaConvenio.Value.ToString("dd-MM-yyyy") & "', 103) ,'" & CmbVigencia.SelectedValue & "',CONVERT(DATETIME,'" & DtpFechaIni.Value.ToString("dd-MM-yyyy") & "', 103),CONVERT(DATETIME,'" & DtpFechaFin.Value.ToString("dd-MM-yyyy") & "', 103),"
                ' Quotes in free text are doubled so each value stays a single SQL string literal;
                ' a text such as l'eau is sent as l''eau.
                Sql = Sql & "'" & TxtObjeto.Text.Replace("'", "''") & "','" & pais & "','" & Unificado & "','" & TxtDomicilioU.Text.Replace("'", "''") & "','" & TxtCiudadU.Text.Replace("'", "''") & "','" & TxtColoniaU.Text.Replace("'", "''") & "','" & TxtCPU.Text.Replace("'", "''") & "','" & TxtEstadoS.Text.Replace("'", "''") & "','" & TxtCPS.Text.Replace("'", "''") & "','" & TxtCiudadS.Text.Replace("'", "''") & "','" & TxtColoniaS.Text.Replace("'", "''") & "','" & TxtCalleS.Text.Replace("'", "''") & "','" & TxtNumExtS.Text.Replace("'", "''") & "','" & TxtNumIntS.Text.Replace("'", "''") & "','" & TxtNombreEFE.Text.Replace("'", "''") & "','A'"
            Else
                Sql = "UPDATE IEF_AVISOS SET ID_ORG_REGULADOR='" & CmbOrg.SelectedValue & "',CLAVE_INSTITUCION='" & CmbInst.SelectedValue & "',FECHA_FIRMA=CONVERT(DATETIME,'" & DtpFechaConvenio.Value.ToString("dd-MM-yyyy") & "', 103),TIPO_VIGENCIA= '" & CmbVigencia.SelectedValue & "',INICIO_VIGENCIA=CONVERT(DATETIME,'" & DtpFechaIni.Value.ToString("dd-MM-yyyy") & "', 103),FIN_VIGENCIA=CONVERT(DATETIME,'" & DtpFechaFin.Value.ToString("dd-MM-yyyy") & "', 103),OBJETO_CONVENIO= '" & TxtObjeto.Text.Replace("'", "''") & "',CLAVE_PAIS= '" & pais & "',UNIFICADO= '" & Unificado & "',DOMICILIO_UNIFICADO= '" & TxtDomicilioU.Text.Replace("'", "''") & "',CIUDAD_POBLACIONU= '" & TxtCiudadU.Text.Replace("'", "''") & "',COLONIAU='" & TxtColoniaU.Text.Replace("'", "''") & "',CODIGO_POSTALU= '" & TxtCPU.Text.Replace("'", "''") & "',ESTADO_PROVINCIAS= '" & TxtEstadoS.Text.Replace("'", "''") & "',CODIGO_POSTALS='" & TxtCPS.Text.Replace("'", "''") & "',CIUDAD_POBLACIONS= '" & TxtCiudadS.Text.Replace("'", "''") & "',COLONIAS= '" & TxtColoniaS.Text.Replace("'", "''") & "',CALLES='" & TxtCalleS.Text.Replace("'", "''") & "',NUM_EXTS='" & TxtNumExtS.Text.Replace("'", "''") & "',NUM_INTS='" & TxtNumIntS.Text.Replace("'", "''") & "',NOM_ENT_FIN_EXT='" & TxtNombreEFE.Text.Replace("'", "''") & "' WHERE IDAVISO= " & Me.VIDAvisos
            End If

            If Me.VIDAvisos = 0 Then
                ' The new id is kept only once its own insert has run, so a failed insert never
                ' links the persons to another user's notice.
                sqla = ClaseFunc.fnInserta(Sql)
                If sqla <> "" Then Throw New Exception(sqla)
                Me.VIDAvisos = id
            Else
                ClaseFunc.sbModifica2(Sql)
            End If

            ' Persons are replaced, not merged: every existing row for the notice is deleted and
            ' both grids are written back. This must run after the insert or update so that
            ' VIDAvisos already holds the notice id.
            Sql = "DELETE FROM IEF_PERSONASAUT WHERE IDAVISO= " & Me.VIDAvisos
            ClaseFunc.sbModifica2(Sql)

            ' Rows from DgvPersonas are stored as TIPO 1, with RFC and CURP filled and CARGO
            ' empty.
            For Each row As DataGridViewRow In DgvPersonas.Rows
                Sql = "INSERT INTO IEF_PERSONASAUT (IDAVISO,NOMBRE,AP_PAT,AP_MAT,RFC,CURP,CARGO,TIPO) " & _
                " VALUES (" & Me.VIDAvisos & ",'" & row.Cells("NOMBRE").Value.ToString().Replace("'", "''") & _
                "','" & row.Cells("APPAT").Value.ToString().Replace("'", "''") & _
                "','" & row.Cells("APMAT").Value.ToString().Replace("'", "''") & _
                "','" & row.Cells("RFC").Value.ToString().Replace("'", "''") & _
                "','" & row.Cells("CURP").Value.ToString().Replace("'", "''") & _
                "','','" & "1" & "')"

                ClaseFunc.sbModifica2(Sql)
            Next

            ' Rows from dgvPersonasE are stored as TIPO 2, with CARGO filled and RFC and CURP
            ' empty.
            For Each row As DataGridViewRow In dgvPersonasE.Rows
                Sql = "INSERT INTO IEF_PERSONASAUT (IDAVISO,NOMBRE,AP_PAT,AP_MAT,RFC,CURP,CARGO,TIPO) " & _
                " VALUES (" & Me.VIDAvisos & ",'" & row.Cells("NOMBREE").Value.ToString().Replace("'", "''") & _
                "','" & row.Cells("APPATE").Value.ToString().Replace("'", "''") & _
                "','" & row.Cells("APMATE").Value.ToString().Replace("'", "''") & _
                "','','','" & row.Cells("CARGOE").Value.ToString.Replace("'", "''") & "','" & "2" & "')"

                ClaseFunc.sbModifica2(Sql)
            Next


            ' The grid is reloaded with status C when history is checked, otherwise with status A.
            If ChkHistoria.Checked = True Then
                CargaGridA("C")
            Else
                CargaGridA("A")
            End If

            MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)


        Catch ex As Exception
            ' A failure at any step ends up here, including a nonempty result from fnInserta,
            ' which was turned into an exception above.
            MessageBox.Show("Error al grabar Datos" & ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

#End Region

End Class
