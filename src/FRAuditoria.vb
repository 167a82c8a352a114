' Windows form that queries an audit log by date range, optional user and optional event, shows
' the rows in a grid and exports them to Excel. On load the user combo is filled from a stored
' procedure. The event combo is refilled from the chosen user each time it drops down. The search
' builds a stored-procedure call from these filters, binds the returned table to the grid and
' shows the row count. Search, export and clear all exit at once while clsVaribles.lbDemo is true.
Imports Excel = Microsoft.Office.Interop.Excel
Public Class FRAuditoria
    Public SQL As String
    Private SQL2 As String
    Private Sub FRAuditoria_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim miConsulta As New clsComplejo

        miConsulta = New clsComplejo
        SQL = "sp_ConsultarUsuarios  "
        miConsulta.sbLlenaCombo(SQL, Me.cmbUsuario)

        miConsulta = New clsComplejo
        SQL = "sp_CosultarTodoAuditoria "
        miConsulta.fdtDataSetTabla(SQL)
        ' Both combos start with no selection, so a search right after loading sends NULL for the
        ' user and event filters.
        Me.cmbUsuario.SelectedIndex = -1
        Me.cmbSuceso.SelectedIndex = -1

    End Sub
    Public Sub sbBuscar()
        Dim lnRegistros As Long
        Dim miConsulta As New clsComplejo
        Dim SQLBusqueda As String
        Try
            If clsVaribles.lbDemo Then Exit Sub
            ' Dates go as quoted yyyy/MM/dd strings. An empty user combo or unset event sends the
            ' literal NULL, so with neither chosen the call ends in ",NULL,NULL". Otherwise the
            ' selected value is appended unquoted.
            SQLBusqueda = "sp_CosultarAuditoria '" & Me.dtpFechaInicio.Value.ToString("yyyy/MM/dd") & "','" & Me.dtpFechaFin.Value.ToString("yyyy/MM/dd") & "'," & IIf(Me.cmbUsuario.Text <> "", Me.cmbUsuario.SelectedValue, "NULL") & "," & IIf(Me.cmbSuceso.SelectedValue <> Nothing, Me.cmbSuceso.SelectedValue, "NULL")

            miConsulta.fdtDataSetTabla(SQLBusqueda)

            ' Binds to the table named "Tabla" inside the dataset that fdtDataSetTabla filled.
            ' Column index 4 must exist in that result, or the format assignment throws and the
            ' catch reports it.
            Me.GridCentral.SetDataBinding(miConsulta.ds, "Tabla")
            Me.GridCentral.Columns(4).NumberFormat = "g"
            Me.GridCentral.Visible = True

            ' The count is taken from the first table of the same dataset.
            lnRegistros = miConsulta.ds.Tables(0).Rows.Count
            Me.LblNumReg.Text = "Numero de Registros : " & lnRegistros
        Catch ex As Exception
            MessageBox.Show("Error al Buscar " & ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub armaquery()
        Dim lnRegistros As Long
        Dim miConsulta As New clsComplejo
        ' Unlike sbBuscar, dates come from ObtenFecha in YYYYMMDD form. A blank user or event
        ' becomes 0 and a blank movement becomes '', so the string always carries five arguments.
        ' The result is kept in the SQL2 field rather than run here.
        SQL2 = "ConAuditoria '" & miConsulta.ObtenFecha(Me.dtpFechaInicio.Value.Date, "YYYYMMDD") & "','" & miConsulta.ObtenFecha(Me.dtpFechaFin.Value.Date, "YYYYMMDD") & "'"

        If Me.cmbUsuario.Text <> "" Then
            SQL2 = SQL2 & " ," & Me.cmbUsuario.SelectedValue
        Else
            SQL2 = SQL2 & " , 0"
        End If

        If Me.cmbSuceso.Text <> "" Then
            SQL2 = SQL2 & " , " & Me.cmbSuceso.SelectedValue
        Else
            SQL2 = SQL2 & " ,0 "
        End If
        If Me.cboMOv.Text <> "" Then
            SQL2 = SQL2 & " , '" & Me.cboMOv.Text & "'"
        Else
            SQL2 = SQL2 & " , ''"
        End If
    End Sub
    Private Sub Exportar()
        Dim miConsulta As New clsComplejo
        Dim microset As DataSet
        Dim Boton As DialogResult
        Dim loExcel As aExcel


        Try
            If clsVaribles.lbDemo Then Exit Sub
            ' An empty grid means no search has run, so the user is asked to query first.
            If Me.GridCentral.RowCount = 0 Then
                MessageBox.Show("Realiza una consulta ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Else
                Boton = MessageBox.Show("Este proceso puede tardar varios minutos, ¿Deseas continuar? ", "ZENLERIO", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If Boton = DialogResult.Yes Then

                    ' Exports a copy of the bound dataset, so the grid's own data is not handed to
                    ' aExcel.
                    microset = Me.GridCentral.DataSource.Copy()
                    loExcel = New aExcel


                    loExcel.Titulo = Me.Text
                    loExcel.ExportDataset(microset)
                End If

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub
    Private Sub refrescar()
        If clsVaribles.lbDemo Then Exit Sub
        Me.cmbSuceso.SelectedIndex = -1
        Me.cmbUsuario.SelectedIndex = -1
        Me.cboMOv.SelectedIndex = -1

        ' Both the data source and its bindings are cleared so the grid shows nothing until the
        ' next search rebinds it.
        Me.GridCentral.DataSource = Nothing
        Me.GridCentral.DataBindings.Clear()
        Me.LblNumReg.Text = ""
    End Sub

    Private Sub cmbSuceso_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSuceso.DropDown
        Dim miConsulta As New clsComplejo

        ' The event list is emptied on every drop-down. It is refilled only when a user is
        ' selected, so without a user it stays empty and events always match the current user.
        Me.cmbSuceso.DataSource = Nothing

        Dim existedestino As Boolean = Me.cmbUsuario.SelectedValue <> Nothing
        If existedestino = True Then

            SQL = "sp_ConsultarSuceso " & Me.cmbUsuario.SelectedValue
            miConsulta.sbLlenaCombo(SQL, Me.cmbSuceso)
        End If

    End Sub

    Private Sub cmbSuceso_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSuceso.DropDownClosed

    End Sub

    Private Sub cmbSuceso_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSuceso.SelectedIndexChanged

    End Sub

   
    Private Sub BntSalie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BntSalie.Click
        Me.Close()
    End Sub

    Private Sub btnConsulta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConsulta.Click
        sbBuscar()
    End Sub

    Private Sub BtnLimpiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLimpiar.Click
        Call refrescar()
    End Sub

    Private Sub BtnImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImprimir.Click
        Call Exportar()
    End Sub

    Private Sub tlbInusualesDivisas_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs)

    End Sub
   
End Class
