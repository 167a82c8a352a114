' Saves the report edited on this form to the database and refreshes the list afterwards. The
' form-level VIDInf chooses the path: 0 builds an INSERT into IEF_INFORMES with a new id, and any
' other value builds an UPDATE of that row. The statement is then run through clsComplejo. After
' that, the IEF_CARGOSAUT rows for the report are rebuilt from two grids, and CargaGridA reloads
' the view. Every SQL statement is built as text from control values, with single quotes doubled
' before they are embedded.
Imports Microsoft.Office.Interop
Imports excel = Microsoft.Office.Interop.Excel
Partial Public Class FrmInformes
  Inherits System.Windows.Forms.Form

  Private Sub BtnGuardar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnGuardar.Click
    Dim CMUTILS As New ClassMyUtils
    Dim Id As Long
    Dim Desc As String
    Dim sql As String
    Dim cmbsql As New clsComplejo
    Dim codart, cantidad, preninc, prectot, descrip As String
    Dim array As New ArrayList
    Dim resultado As Boolean = False
    Dim folio, clave, fecha As String
    Dim cadena As String = ""
    Dim solicitantes As String = ""
    Dim ServiciosPagos As String = ""
    Dim Pais As String
    Dim Unificado As String
    Try
      ' The two radio buttons set the UNIFICADO flag ("1" or "0"). They also decide which combo
      ' supplies the country key, CmbPaisU or CmbPaisS.
      If RDBUnificado.Checked = True Then
        Unificado = "1"
        Pais = CmbPaisU.SelectedValue
      End If
      If RDBSeparado.Checked = True Then
        Unificado = "0"
        Pais = CmbPaisS.SelectedValue
      End If
      ' The new id is computed before the INSERT as the highest existing IDINFORME plus one. On an
      ' empty table, ISNULL makes the first id 1.
      If VIDInf = 0 Then
        Id = cmbsql.fdtDataSet("SELECT ISNULL(MAX(IDINFORME),0) + 1 FROM IEF_INFORMES").Tables(0).Rows(0).Item(0)
        ' The INSERT uses SELECT with literal values instead of VALUES and sets ESTATUS to 'A'.
        ' Each date is written as dd-MM-yyyy and converted with style 103, which is day-first.
        ' Because the style fixes the order, SQL Server does not read day and month according to
        ' its language setting. Both address groups are always written, whichever radio button is
        ' checked.
        sql = "INSERT INTO IEF_INFORMES " & _
              "(IDINFORME," & _
              "ID_ORG_REGULADOR," & _
              "CLAVE_INSTITUCION," & _
              "FECHA_FIRMA," & _
              "TIPO_VIGENCIA," & _
              "INICIO_VIGENCIA," & _
              "FIN_VIGENCIA," & _
              "OBJETO_CONVENIO," & _
              "CLAVE_PAIS," & _
              "UNIFICADO," & _
              "DOMICILIO_UNIFICADO," & _
              "CIUDAD_POBLACIONU," & _
              "COLONIAU," & _
              "CODIGO_POSTALU," & _
              "ESTADO_PROVINCIAS," & _
              "CODIGO_POSTALS," & _
              "CIUDAD_POBLACIONS," & _
              "COLONIAS," & _
              "CALLES," & _
              "NUM_EXTS," & _
              "NUM_INTS," & _
              "NOM_ENT_FIN_EXT," & _
              "ESTATUS" & _
              ") " & _
              "SELECT " & Id & ",'" & Convert.ToString(Me.CmbOrg.SelectedValue).Replace("'", "''") & "','" & Convert.ToString(Me.CmbInst.SelectedValue).Replace("'", "''") & "', CONVERT(DATETIME,'" & Me.DtpFechaConvenio.Value.ToString("dd-MM-yyyy") & "', 103),'" & Convert.ToString(Me.CmbVigencia.SelectedValue).Replace("'", "''") & "', CONVERT(DATETIME,'" & Me.DtpFechaIni.Value.ToString("dd-MM-yyyy") & "', 103),  CONVERT(DATETIME,'" & Me.DtpFechaFin.Value.ToString("dd-MM-yyyy") & "', 103)," & _
              "'" & Me.TxtObjeto.Text.Replace("'", "''") & "'," & _
              "'" & Convert.ToString(Pais).Replace("'", "''") & "'," & _
              "'" & Unificado & "'," & _
              "'" & TxtDomicilioU.Text.Replace("'", "''") & "'," & _
              "'" & Me.TxtCiudadU.Text.Replace("'", "''") & "'," & _
              "'" & Me.TxtColoniaU.Text.Replace("'", "''") & "'," & _
              "'" & Me.TxtCPU.Text.Replace("'", "''") & "'," & _
              "'" & Me.TxtEstadoS.Text.Replace("'", "''") & "'," & _
              "'" & Me.TxtCPS.Text.Replace("'", "''") & "'," & _
              "'" & Me.TxtCiudadS.Text.Replace("'", "''") & "'," & _
              "'" & Me.TxtColoniaS.Text.Replace("'", "''") & "'," & _
              "'" & Me.TxtCalleS.Text.Replace("'", "''") & "'," & _
              "'" & Me.TxtNumExtS.Text.Replace("'", "''") & "'," & _
              "'" & Me.TxtNumIntS.Text.Replace("'", "''") & "'," & _
              "'" & Me.TxtNombreEFE.Text.Replace("'", "''") & "'" & _
              ",'A'"
      Else
        ' The UPDATE sets the same columns as the INSERT except IDINFORME and ESTATUS, so the
        ' status of an existing report keeps its stored value. The row is found by the current
        ' VIDInf.
        sql = "UPDATE IEF_INFORMES SET " & _
              "ID_ORG_REGULADOR='" & Convert.ToString(Me.CmbOrg.SelectedValue).Replace("'", "''") & "'," & _
              "CLAVE_INSTITUCION='" & Convert.ToString(Me.CmbInst.SelectedValue).Replace("'", "''") & "'," & _
              "FECHA_FIRMA= CONVERT(DATETIME,'" & Me.DtpFechaConvenio.Value.ToString("dd-MM-yyyy") & "', 103)," & _
              "TIPO_VIGENCIA= '" & Convert.ToString(Me.CmbVigencia.SelectedValue).Replace("'", "''") & "'," & _
              "INICIO_VIGENCIA= CONVERT(DATETIME,'" & Me.DtpFechaIni.Value.ToString("dd-MM-yyyy") & "', 103)," & _
              "FIN_VIGENCIA=  CONVERT(DATETIME,'" & Me.DtpFechaFin.Value.ToString("dd-MM-yyyy") & "', 103)," & _
              "OBJETO_CONVENIO= '" & Me.TxtObjeto.Text.Replace("'", "''") & "'," & _
              "CLAVE_PAIS= '" & Convert.ToString(Pais).Replace("'", "''") & "'," & _
              "UNIFICADO= '" & Unificado & "'," & _
              "DOMICILIO_UNIFICADO= '" & TxtDomicilioU.Text.Replace("'", "''") & "'," & _
              "CIUDAD_POBLACIONU= '" & Me.TxtCiudadU.Text.Replace("'", "''") & "'," & _
              "COLONIAU='" & Me.TxtColoniaU.Text.Replace("'", "''") & "'," & _
              "CODIGO_POSTALU= '" & Me.TxtCPU.Text.Replace("'", "''") & "'," & _
              "ESTADO_PROVINCIAS= '" & Me.TxtEstadoS.Text.Replace("'", "''") & "'," & _
              "CODIGO_POSTALS='" & Me.TxtCPS.Text.Replace("'", "''") & "'," & _
              "CIUDAD_POBLACIONS= '" & Me.TxtCiudadS.Text.Replace("'", "''") & "'," & _
              "COLONIAS= '" & Me.TxtColoniaS.Text.Replace("'", "''") & "'," & _
              "CALLES='" & Me.TxtCalleS.Text.Replace("'", "''") & "'," & _
              "NUM_EXTS='" & Me.TxtNumExtS.Text.Replace("'", "''") & "'," & _
              "NUM_INTS='" & Me.TxtNumIntS.Text.Replace("'", "''") & "'," & _
              "NOM_ENT_FIN_EXT='" & Me.TxtNombreEFE.Text.Replace("'", "''") & "'" & _
              " WHERE IDINFORME= " & VIDInf
      End If
      ' The INSERT or UPDATE must run before the position rows. Those rows rely on the report row
      ' already existing.
      If VIDInf = 0 Then
        ' Keeps the id in VIDInf only once its own INSERT has run, so a failed INSERT never links
        ' the positions to another client's report. Later saves on this form then update this row.
        Desc = cmbsql.fnInserta(sql)
        ' fnInserta reports failure as a non-empty text. Throwing it sends control to the Catch,
        ' so VIDInf stays 0 and no position rows are written.
        If Desc <> "" Then Throw New Exception(Desc)
        VIDInf = Id
      Else
        ' sbModifica2 returns no result that is checked here. The code goes straight on to the
        ' position rows.
        cmbsql.sbModifica2(sql)
      End If
      'CARGOS AUTORIZADOS
      sql = "DELETE FROM IEF_CARGOSAUT WHERE IDINFORME= " & VIDInf
      ' Positions are replaced rather than merged. All rows for the report are deleted and the
      ' current grid contents are inserted again, so a row removed from a grid disappears on save
      ' and a row kept twice in a grid is stored twice.
      cmbsql.sbModifica2(sql)
      ' Rows from DgvCargos are stored with TIPO '1', and the value comes from the CARGO column.
      For Each dr As DataGridViewRow In DgvCargos.Rows
        sql = "INSERT INTO IEF_CARGOSAUT " & _
             "(IDINFORME,CARGO,TIPO) " & _
             " VALUES (" & VIDInf & ",'" & dr.Cells("CARGO").Value.ToString.Replace("'", "''") & "','1')"
        cmbsql.sbModifica2(sql)
      Next
      ' Rows from dgvCargosE are stored with TIPO '2', and the value comes from the CARGOE column.
      ' Both kinds of position share one table and are told apart only by TIPO.
      For Each dr As DataGridViewRow In Me.dgvCargosE.Rows
        sql = "INSERT INTO IEF_CARGOSAUT " & _
             "(IDINFORME,CARGO,TIPO) " & _
             " VALUES (" & VIDInf & ",'" & dr.Cells("CARGOE").Value.ToString.Replace("'", "''") & "','2')"
        cmbsql.sbModifica2(sql)
      Next
      ' The refresh runs only after every statement above has succeeded, because any exception
      ' jumps past it. The argument is "C" when ChkHistoria is checked and "A" otherwise.
      If Me.ChkHistoria.Checked = True Then
        CargaGridA("C")
      Else
        CargaGridA("A")
      End If
      MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
    Catch ex As Exception
      ' Each statement is run on its own, so statements that completed before the failure stay
      ' applied. The error text is appended directly after the fixed message.
      MessageBox.Show("Error al grabar Datos" & ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End Try
  End Sub

#Region "DgvInformes"
  ''' <summary>
  ''' These three handlers are attached to DgvInformes events but have empty bodies. Clicking,
  ''' leaving or editing a cell in that grid runs no code here.
  ''' </summary>
  Private Sub DgvInformes_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvInformes.CellContentClick
  End Sub
  Private Sub DgvInformes_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvInformes.CellLeave
  End Sub
  Private Sub DgvInformes_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvInformes.CellValueChanged
  End Sub
#End Region


End Class
