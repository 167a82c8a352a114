' Loads the report form: five lookup combos are filled from catalog tables through
' clsComplejo.sbLlenaCombo, then the grid is bound to reports with status "A", given an "ENVIADO"
' checkbox column and trimmed to a few visible columns. Two radio buttons switch between the
' unified and separate address group boxes. CargaGridA builds the IEF_INFORMES query, binds it and
' ticks ENVIADO on sent rows when status "C" is requested. The combos must be filled before
' RDBUnificado is checked, because its handler selects the first country.
Imports System.Data.SqlClient


Partial Public Class FrmInformes
    Inherits System.Windows.Forms.Form

    Private Sub FrmInformes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Created before the grid is loaded but inserted only after binding, so it lands after the
        ' query's columns.
        Dim chk As New DataGridViewCheckBoxColumn

        CargaComboOrganismo()
        CargaComboinstitucion()
        CargaComboTipoVigencia()
        CargaComboPaisU()
        CargaComboPaisS()

        ' The query returns 23 columns, indexes 0 to 22, so inserting at 23 appends the checkbox
        ' as the last column.
        CargaGridA("A")

        '*****************************************
        If DgvInformes.Columns.Count >= 23 Then
        DgvInformes.Columns.Insert(23, chk)

        ' CargaGridA finds this column by the name "ENVIADO"; on this first load it is called with
        ' "A", so it does not look for the column.
        chk.HeaderText = "ENVIADO"
        chk.Name = "ENVIADO"
        DgvInformes.Refresh()

        ' With these hides, only columns 1, 2, 3, 7 and 21 stay visible: organism, institution,
        ' signing date, agreement object and foreign financial entity.
        DgvInformes.Columns(0).Visible = False
        DgvInformes.Columns(4).Visible = False
        DgvInformes.Columns(5).Visible = False
        DgvInformes.Columns(6).Visible = False
        DgvInformes.Columns(8).Visible = False
        DgvInformes.Columns(9).Visible = False
        DgvInformes.Columns(10).Visible = False
        DgvInformes.Columns(11).Visible = False
        DgvInformes.Columns(12).Visible = False
        DgvInformes.Columns(13).Visible = False
        DgvInformes.Columns(14).Visible = False
        DgvInformes.Columns(15).Visible = False
        DgvInformes.Columns(16).Visible = False
        DgvInformes.Columns(17).Visible = False
        DgvInformes.Columns(18).Visible = False
        DgvInformes.Columns(19).Visible = False
        DgvInformes.Columns(20).Visible = False

        DgvInformes.Columns(22).Visible = False
        DgvInformes.Columns(23).Visible = False
        End If

        ' Setting Checked raises RDBUnificado_CheckedChanged, which shows the unified address
        ' group and picks a country.
        RDBUnificado.Checked = True

    End Sub

    Private Sub RDBUnificado_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RDBUnificado.CheckedChanged
        If RDBUnificado.Checked = True Then
            GRPDomicilioSeparado.Visible = False
            GRPDomicilioUnificado.Visible = True
            ' An index of -1 means no item is selected, so the first country from CAT_PAIS is
            ' picked.
            If CmbPaisU.SelectedIndex = -1 Then
                CmbPaisU.SelectedIndex = 0
            End If
        End If
    End Sub

    Private Sub RDBSeparado_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RDBSeparado.CheckedChanged
        If RDBSeparado.Checked = True Then
            GRPDomicilioUnificado.Visible = False
            GRPDomicilioSeparado.Visible = True

            ' Same default as the unified mode, applied to the separate-address country combo.
            If CmbPaisS.SelectedIndex = -1 Then
                CmbPaisS.SelectedIndex = 0
            End If
        End If
    End Sub

    Private Sub GRPDomicilioSeparado_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GRPDomicilioSeparado.Enter

    End Sub

    Private Sub TextBox13_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNumIntS.TextChanged
        ' When the check with mode 4 returns True, the text is cleared; clearing raises
        ' TextChanged again, this time with an empty string.
        If CaracteresNoValidos(TxtNumIntS.Text, 4) = True Then
            MsgBox("Existen caracteres invalidos, verifique por favor", MsgBoxStyle.Exclamation)
            TxtNumIntS.Text = ""
        End If
    End Sub

#Region "Llenado de Combos"
    Private Sub CargaComboOrganismo()
        Dim clCaca As New clsComplejo
        ' Each combo query returns a key column and a display column; organism and institution
        ' show the key joined to the name.
        clCaca.sbLlenaCombo("select Clave,CLAVE + ' ' + Nombre AS NOMBRE from IEF_CATORGANISMOS", CmbOrg)
    End Sub
    Private Sub CargaComboinstitucion()
        Dim clCaca As New clsComplejo
        clCaca.sbLlenaCombo("select clave,CLAVE + ' ' + nombre AS NOMBRE from IEF_CATENTFIN", CmbInst)
    End Sub

    Private Sub CargaComboTipoVigencia()
        Dim clCaca As New clsComplejo
        clCaca.sbLlenaCombo("select clave, nombre from IEF_TIPOVIGENCIA", CmbVigencia)
    End Sub
    Private Sub CargaComboPaisU()
        Dim clCaca As New clsComplejo
        ' LEN(ISO) = 2 keeps only countries with two-letter ISO codes.
        clCaca.sbLlenaCombo("select ISO AS CLAVE, PAIS AS NOMBRE from CAT_PAIS WHERE LEN(ISO) = 2", CmbPaisU)
    End Sub

    Private Sub CargaComboPaisS()
        Dim clCaca As New clsComplejo
        clCaca.sbLlenaCombo("select ISO AS CLAVE, PAIS AS NOMBRE from CAT_PAIS WHERE LEN(ISO) = 2", CmbPaisS)
    End Sub
 
#End Region

#Region "LLenarDataset"
    Private Sub CargaGridA(ByVal Estatus As String)
        Dim oData As New clsComplejo
        Dim NuevoCat As New ClassCatalogos
        Dim Query As String
        Dim oFilas As DataRow
        Dim array As New ArrayList
        Dim oDataSet As New DataSet

        Try

            ' Single quotes in Estatus are doubled, so the value cannot end the SQL literal early.
            Query = "SELECT IDINFORME,ID_ORG_REGULADOR AS ORGANISMO,CLAVE_INSTITUCION AS INSTITUCION,FECHA_FIRMA AS ""FECHA FIRMA"",TIPO_VIGENCIA,INICIO_VIGENCIA,FIN_VIGENCIA,OBJETO_CONVENIO AS ""OBJETO DEL CONVENIO"",CLAVE_PAIS,UNIFICADO,DOMICILIO_UNIFICADO,CIUDAD_POBLACIONU,COLONIAU,CODIGO_POSTALU,ESTADO_PROVINCIAS,CODIGO_POSTALS,CIUDAD_POBLACIONS,COLONIAS,CALLES,NUM_EXTS,NUM_INTS,NOM_ENT_FIN_EXT AS ""ENTIDAD FINANCIERA EXTRANJERA"",ESTATUS FROM IEF_INFORMES WHERE ESTATUS = '" & Replace(Estatus, "'", "''") & "'"
            If ChkHistoria.Checked = True Then
                ' With history on, rows with status "E" are added to the result.
                Query = Query & " OR ESTATUS = 'E'"
            End If

            oDataSet = oData.fdtDataSet(Query)

            If oDataSet.Tables(0).Rows.Count >= 0 Then

                DgvInformes.DataSource = oDataSet.Tables(0)
                If oDataSet.Tables(0).Rows.Count > 0 Then
                    ' The first row's ORGANISMO cell becomes current because it is a column left
                    ' visible, and the current cell must be visible.
                    DgvInformes.CurrentCell = DgvInformes.Rows.Item(0).Cells("ORGANISMO")
                    DgvInformes.CurrentRow.Selected = True
                End If
                '**************************************************************
                '*15/10/2012 Modificacion para colocar en true el check cuando ya esta enviado en la consulta
                '**************************************************************
                If Estatus = "C" Then
                    For Each fila As DataGridViewRow In DgvInformes.Rows
                        ' For Estatus "C", every row with status "E" gets its ENVIADO checkbox
                        ' ticked.
                        If fila.Cells("ESTATUS").Value = "E" Then
                            fila.Cells("ENVIADO").Value = 1
                        End If
                    Next
                End If

            End If

        Catch ex As Exception
            ' On failure the grid keeps whatever it held before, and Load inserts column 23 only
            ' when the grid already has the query's columns.
            MessageBox.Show("Error al cargar llenar Grid" & ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End Try

    End Sub
#End Region

End Class
