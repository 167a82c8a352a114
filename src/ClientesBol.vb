''' <summary>
''' A search form for restricted-list client matches. A toolbar click runs a search, an export, a
''' reset or a close. The search builds a call to sp_ConsultarLRClt from the filter controls, loads
''' the result into clGrid's table and dataset, binds the grid and writes an audit record. The
''' organism, country and status combos load their lists from the database the first time each drops
''' down. Boolean flags remember which lists are loaded, and Refrescar clears them. Double-clicking
''' a row sends its cells to a modal status dialog, and the search runs again once the dialog
''' closes.
''' </summary>
Public Class ClientesBol
    ''' <summary>
    ''' clCmp1, clCmp2 and clCmp4 each fill one combo. clGrid holds the last search result: its dt
    ''' feeds the grid, row count and export check, and its ds is what Exportar writes.
    ''' </summary>
    Private clCmp1 As New clsComplejo
    Private clCmp2 As New clsComplejo
    Private clCmp3 As New clsComplejo
    Private clCmp4 As New clsComplejo
    Private clGrid As New clsComplejo
    ''' <summary>
    ''' Each flag is True once its combo's list has been loaded, so later drop-downs do not add the
    ''' same items again.
    ''' </summary>
    Dim BanOrg, BanPais, BanPorc, BanStatus As Boolean
    ''' <summary>
    ''' Puts the lazy-load flags into the not-loaded state, so the first drop-down of each combo
    ''' fills its list.
    ''' </summary>
    Private Sub ClientesBol_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BanOrg = False
        BanPais = False
        BanOrg = False
        BanStatus = False
    End Sub

    ''' <summary>
    ''' Sends the dataset from the last search to aExcel. It relies on sbBuscar having filled both
    ''' clGrid.dt and clGrid.ds from the same call.
    ''' </summary>
    Private Sub Exportar()

        Try
            ' An empty table, whether no search has matched yet or Refrescar has cleared it, ends
            ' the export with a prompt to run a query.
            If clGrid.dt.Rows.Count() = 0 Then
                MessageBox.Show("Realiza una consulta ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If clGrid.dt.Rows.Count() = 0 Then
                MessageBox.Show("No hay datos para exportar ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim myCon As DialogResult
            ' Answering No leaves everything as it is. Only Yes starts the export.
            myCon = MessageBox.Show("Este proceso puede tardar varios minutos, ¿Deseas continuar? ", "ZENLERIO", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If myCon = DialogResult.Yes Then
                Dim excel As New aExcel
                ' Exports ds rather than the grid's dt, so hidden grid columns are still part of
                ' the data sent.
                excel.ExportDataset(clGrid.ds)
            End If

        Catch ex As Exception
            ' Any failure, including one thrown inside the export, is shown as a message and the
            ' form stays open.
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the search, binds the grid, shows the row count and registration date, then logs the
    ''' filters used. Any exception goes to the message box at the end, so later steps are skipped.
    ''' </summary>
    Private Sub sbBuscar()

        Try
            Dim idQueryV As Object = 0
            Dim clCmp As New clsComplejo
            Dim objUtilerias As New ClassMyUtils
            Dim clOcultar As New clOcultarColumna
            Dim strSQL As String = ""
            Dim strSQL2 As String = ""
            Dim contlinea As Integer = 0

            ' Each argument becomes the literal NULL when its control is empty, so the procedure
            ' always gets four positional arguments: organism, percentage, status and client. For
            ' example, organism value 3, percentage "80%" and client AB'C give sp_ConsultarLRClt
            ' 3,'80',NULL,'AB''C'.
            strSQL = "sp_ConsultarLRClt " & IIf(cmbOrganismo.SelectedValue <> Nothing, cmbOrganismo.SelectedValue, "NULL")
            ' The percent sign is stripped, so "80%" is sent as '80'. Single quotes are doubled so
            ' the text stays one SQL string literal.
            strSQL = strSQL & "," & IIf(cmbPorcentaje.Text <> "", "'" & cmbPorcentaje.Text.Replace("%", "").Replace("'", "''") & "'", "NULL")
            strSQL = strSQL & "," & IIf(cmbStatus.SelectedValue <> Nothing, cmbStatus.SelectedValue, "NULL")
            ' The client text is trimmed before quoting, so surrounding spaces do not reach the
            ' procedure.
            strSQL = strSQL & "," & IIf(txtCliente.Text <> "", "'" & txtCliente.Text.Trim.Replace("'", "''") & "'", "NULL")

            ' The same call string fills both the table bound to the grid and the dataset Exportar
            ' writes, so the screen and the export match the same filters.
            clGrid.dt = New DataTable
            clGrid.fdtDataTable(strSQL)
            clGrid.fdtDataSet(strSQL)
            ' Clearing the data source before binding the new table makes the grid rebuild its
            ' columns from the new result.
            dataGrid1.DataSource = Nothing
            dataGrid1.DataSource = clGrid.dt

            Dim col As C1.Win.C1TrueDBGrid.C1DisplayColumn
            ' Each visible column is sized to its content after binding, because the widths depend
            ' on the returned data.
            For Each col In dataGrid1.Splits(0).DisplayColumns
                col.AutoSize()
            Next

            ' Display columns 17 to 21 are hidden by position. The procedure's result must keep at
            ' least 22 columns in this order, or this line throws and the rest of the search is
            ' skipped.
            dataGrid1.Splits(0).DisplayColumns(17).Visible = False
            dataGrid1.Splits(0).DisplayColumns(18).Visible = False
            dataGrid1.Splits(0).DisplayColumns(19).Visible = False
            dataGrid1.Splits(0).DisplayColumns(20).Visible = False
            dataGrid1.Splits(0).DisplayColumns(21).Visible = False

            Dim totalRows As Integer = 0
            totalRows = clGrid.dt.Rows.Count()
            lblResultados.Text = "Elementos: " & totalRows

            ' Reads dFechaRegistro from listacliente. A DBNull result hides the date label instead
            ' of showing an empty date.
            idQueryV = clCmp.BuscaValores("dFechaRegistro", "listacliente", "")
            If Not IsDBNull(idQueryV) Then

                lblfecha.Text = "Coincidencias al " & clCmp.ObtenFecha(idQueryV, "dd/mm/yyyy")
                lblfecha.AutoSize = True
                lblfecha.Visible = True

            Else

                lblfecha.Visible = False

            End If

            ' Builds a readable summary of the filters for the audit log. It uses each control's
            ' display text, not the selected values sent to the procedure, and it includes the
            ' country even though the call does not send it.
            Dim criterio As String = ""

            If cmbOrganismo.Text.Trim <> "" Then
                criterio = criterio & " Organismo=" & cmbOrganismo.Text.Trim
            End If

            If cmbPais.Text.Trim <> "" Then
                criterio = criterio & " Pais=" & cmbPais.Text.Trim
            End If

            If cmbPorcentaje.Text.Trim <> "" Then
                criterio = criterio & " Porcentaje=" & cmbPorcentaje.Text.Trim
            End If

            If cmbStatus.Text.Trim <> "" Then

                criterio = criterio & " Status=" & cmbStatus.Text.Trim
            End If

            If txtCliente.Text.Trim <> "" Then

                criterio = criterio & " Cliente=" & txtCliente.Text.Trim

            End If

            ' The client text is recorded a second time under the IdFigura label, so a filled
            ' client box adds two entries to the summary.
            If txtCliente.Text.Trim <> "" Then

                criterio = criterio & " IdFigura=" & txtCliente.Text.Trim

            End If

            ' With every filter empty, the audit still gets a fixed description instead of blank
            ' text.
            If criterio.Trim = "" Then
                criterio = "Consulta lista restringida Clientes"
            End If

            ' Trims the text and keeps at most 8000 characters, so a 9000-character summary is
            ' stored as its first 8000.
            criterio = Mid(criterio.Trim, 1, 8000)

            ' Logs the current user, the code 113, the machine name and the summary. It runs only
            ' after the grid has loaded without error.
            objUtilerias.RT_Auditoria(clsVaribles.varUsuario, 113, My.Computer.Name, "Zenlerio Cliente", criterio)


        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Builds "SP opc, organism, country, percentage, status, name", with NULL for each empty
    ''' filter. For options 1 to 31, opc minus one is a five-bit number whose bits are organism,
    ''' country, percentage, status and client, in that order. For example, with only the country
    ''' filled, value 7, the result is "SP 9, NULL, 7,  NULL,  NULL,  NULL ".
    ''' </summary>
    Private Function fsDefineSQL(ByVal SP As String) As String
        Dim strSQL As String
        Dim opc As Integer
        ' organismo begins with the comma that separates opc from the rest, so every branch that
        ' sets it must keep that leading ", ".
        Dim organismo As String = ", NULL, "
        Dim pais As String = " NULL, "
        Dim porcentaje As String = " NULL, "
        Dim status As String = " NULL, "
        Dim Nombre As String = " NULL "
        ' The client text is wrapped in % wildcards for a contains-style match, and its single
        ' quotes are doubled.
        Dim nombreBusqueda As String = "'%" & txtCliente.Text.Replace("'", "''") & "%'"


        ' The chain tests each filled-or-empty combination of the five filters in turn. Only the
        ' branch that matches sets opc and replaces the NULL defaults of the filters it uses.
        If cmbOrganismo.Text = "" And cmbPais.Text = "" And cmbPorcentaje.Text = "" And cmbStatus.Text = "" And txtCliente.Text = "" Then
            opc = 1

        ElseIf cmbOrganismo.Text = "" And cmbPais.Text = "" And cmbPorcentaje.Text = "" And cmbStatus.Text = "" And txtCliente.Text <> "" Then
            opc = 2
            Nombre = nombreBusqueda


        ElseIf cmbOrganismo.Text = "" And cmbPais.Text = "" And cmbPorcentaje.Text = "" And cmbStatus.Text <> "" And txtCliente.Text = "" Then
            opc = 3
            status = cmbStatus.SelectedValue & ", "

        ElseIf cmbOrganismo.Text = "" And cmbPais.Text = "" And cmbPorcentaje.Text = "" And cmbStatus.Text <> "" And txtCliente.Text <> "" Then
            opc = 4
            status = cmbStatus.SelectedValue & ", "
            Nombre = nombreBusqueda

        ElseIf cmbOrganismo.Text = "" And cmbPais.Text = "" And cmbPorcentaje.Text <> "" And cmbStatus.Text = "" And txtCliente.Text = "" Then
            opc = 5
            ' The percentage is sent as a quoted string with its % removed, matching the form used
            ' in sbBuscar.
            porcentaje = "'" & Replace(cmbPorcentaje.Text, "%", "") & "', "

        ElseIf cmbOrganismo.Text = "" And cmbPais.Text = "" And cmbPorcentaje.Text <> "" And cmbStatus.Text = "" And txtCliente.Text <> "" Then
            opc = 6
            porcentaje = "'" & Replace(cmbPorcentaje.Text, "%", "") & "', "
            Nombre = nombreBusqueda

        ElseIf cmbOrganismo.Text = "" And cmbPais.Text = "" And cmbPorcentaje.Text <> "" And cmbStatus.Text <> "" And txtCliente.Text = "" Then
            opc = 7
            porcentaje = "'" & Replace(cmbPorcentaje.Text, "%", "") & "', "
            status = cmbStatus.SelectedValue & ", "

        ElseIf cmbOrganismo.Text = "" And cmbPais.Text = "" And cmbPorcentaje.Text <> "" And cmbStatus.Text <> "" And txtCliente.Text <> "" Then
            opc = 8
            porcentaje = "'" & Replace(cmbPorcentaje.Text, "%", "") & "', "
            status = cmbStatus.SelectedValue & ", "
            Nombre = nombreBusqueda

        ElseIf cmbOrganismo.Text = "" And cmbPais.Text <> "" And cmbPorcentaje.Text = "" And cmbStatus.Text = "" And txtCliente.Text = "" Then
            opc = 9
            pais = cmbPais.SelectedValue & ", "

        ElseIf cmbOrganismo.Text = "" And cmbPais.Text <> "" And cmbPorcentaje.Text = "" And cmbStatus.Text = "" And txtCliente.Text <> "" Then
            opc = 10
            pais = cmbPais.SelectedValue & ", "
            Nombre = nombreBusqueda

        ElseIf cmbOrganismo.Text = "" And cmbPais.Text <> "" And cmbPorcentaje.Text = "" And cmbStatus.Text <> "" And txtCliente.Text = "" Then
            opc = 11
            pais = cmbPais.SelectedValue & ", "
            status = cmbStatus.SelectedValue & ", "

        ElseIf cmbOrganismo.Text = "" And cmbPais.Text <> "" And cmbPorcentaje.Text = "" And cmbStatus.Text <> "" And txtCliente.Text <> "" Then
            opc = 12
            pais = cmbPais.SelectedValue & ", "
            status = cmbStatus.SelectedValue & ", "
            Nombre = nombreBusqueda


        ElseIf cmbOrganismo.Text = "" And cmbPais.Text <> "" And cmbPorcentaje.Text <> "" And cmbStatus.Text = "" And txtCliente.Text = "" Then
            opc = 13
            pais = cmbPais.SelectedValue & ", "
            porcentaje = "'" & Replace(cmbPorcentaje.Text, "%", "") & "', "

        ElseIf cmbOrganismo.Text = "" And cmbPais.Text <> "" And cmbPorcentaje.Text <> "" And cmbStatus.Text = "" And txtCliente.Text <> "" Then
            opc = 14
            pais = cmbPais.SelectedValue & ", "
            porcentaje = "'" & Replace(cmbPorcentaje.Text, "%", "") & "', "
            Nombre = nombreBusqueda

        ElseIf cmbOrganismo.Text = "" And cmbPais.Text <> "" And cmbPorcentaje.Text <> "" And cmbStatus.Text <> "" And txtCliente.Text = "" Then
            opc = 15
            pais = cmbPais.SelectedValue & ", "
            porcentaje = "'" & Replace(cmbPorcentaje.Text, "%", "") & "', "
            status = cmbStatus.SelectedValue & ", "

        ElseIf cmbOrganismo.Text = "" And cmbPais.Text <> "" And cmbPorcentaje.Text <> "" And cmbStatus.Text <> "" And txtCliente.Text <> "" Then
            opc = 16
            pais = cmbPais.SelectedValue & ", "
            porcentaje = "'" & Replace(cmbPorcentaje.Text, "%", "") & "', "
            status = cmbStatus.SelectedValue & ", "
            Nombre = nombreBusqueda


        ElseIf cmbOrganismo.Text <> "" And cmbPais.Text = "" And cmbPorcentaje.Text = "" And cmbStatus.Text = "" And txtCliente.Text = "" Then
            opc = 17
            ' Organism and country are written unquoted from SelectedValue, so those values must
            ' be numeric or otherwise valid as bare SQL tokens.
            organismo = ", " & cmbOrganismo.SelectedValue & ", "

        ElseIf cmbOrganismo.Text <> "" And cmbPais.Text = "" And cmbPorcentaje.Text = "" And cmbStatus.Text = "" And txtCliente.Text <> "" Then
            opc = 18
            organismo = ", " & cmbOrganismo.SelectedValue & ", "
            Nombre = nombreBusqueda

        ElseIf cmbOrganismo.Text <> "" And cmbPais.Text = "" And cmbPorcentaje.Text = "" And cmbStatus.Text <> "" And txtCliente.Text = "" Then
            opc = 19
            organismo = ", " & cmbOrganismo.SelectedValue & ", "
            status = cmbStatus.SelectedValue & ", "

        ElseIf cmbOrganismo.Text <> "" And cmbPais.Text = "" And cmbPorcentaje.Text = "" And cmbStatus.Text <> "" And txtCliente.Text <> "" Then
            opc = 20
            organismo = ", " & cmbOrganismo.SelectedValue & ", "
            status = cmbStatus.SelectedValue & ", "
            Nombre = nombreBusqueda


        ElseIf cmbOrganismo.Text <> "" And cmbPais.Text = "" And cmbPorcentaje.Text <> "" And cmbStatus.Text = "" And txtCliente.Text = "" Then
            opc = 21
            organismo = ", " & cmbOrganismo.SelectedValue & ", "
            porcentaje = "'" & Replace(cmbPorcentaje.Text, "%", "") & "', "

        ElseIf cmbOrganismo.Text <> "" And cmbPais.Text = "" And cmbPorcentaje.Text <> "" And cmbStatus.Text = "" And txtCliente.Text <> "" Then
            opc = 22
            organismo = ", " & cmbOrganismo.SelectedValue & ", "
            porcentaje = "'" & Replace(cmbPorcentaje.Text, "%", "") & "', "
            Nombre = nombreBusqueda


        ElseIf cmbOrganismo.Text <> "" And cmbPais.Text = "" And cmbPorcentaje.Text <> "" And cmbStatus.Text <> "" And txtCliente.Text = "" Then
            opc = 23
            organismo = ", " & cmbOrganismo.SelectedValue & ", "
            porcentaje = "'" & Replace(cmbPorcentaje.Text, "%", "") & "', "
            status = cmbStatus.SelectedValue & ", "

        ElseIf cmbOrganismo.Text <> "" And cmbPais.Text = "" And cmbPorcentaje.Text <> "" And cmbStatus.Text <> "" And txtCliente.Text <> "" Then
            opc = 24
            organismo = ", " & cmbOrganismo.SelectedValue & ", "
            porcentaje = "'" & Replace(cmbPorcentaje.Text, "%", "") & "', "
            status = cmbStatus.SelectedValue & ", "
            Nombre = nombreBusqueda

        ElseIf cmbOrganismo.Text <> "" And cmbPais.Text <> "" And cmbPorcentaje.Text = "" And cmbStatus.Text = "" And txtCliente.Text = "" Then
            opc = 25
            organismo = ", " & cmbOrganismo.SelectedValue & ", "
            pais = cmbPais.SelectedValue & ", "

        ElseIf cmbOrganismo.Text <> "" And cmbPais.Text <> "" And cmbPorcentaje.Text = "" And cmbStatus.Text = "" And txtCliente.Text <> "" Then
            opc = 26
            organismo = ", " & cmbOrganismo.SelectedValue & ", "
            pais = cmbPais.SelectedValue & ", "
            Nombre = nombreBusqueda


        ElseIf cmbOrganismo.Text <> "" And cmbPais.Text <> "" And cmbPorcentaje.Text = "" And cmbStatus.Text <> "" And txtCliente.Text = "" Then
            opc = 27
            organismo = ", " & cmbOrganismo.SelectedValue & ", "
            pais = cmbPais.SelectedValue & ", "
            status = cmbStatus.SelectedValue & ", "

        ElseIf cmbOrganismo.Text <> "" And cmbPais.Text <> "" And cmbPorcentaje.Text = "" And cmbStatus.Text <> "" And txtCliente.Text <> "" Then
            opc = 28
            organismo = ", " & cmbOrganismo.SelectedValue & ", "
            pais = cmbPais.SelectedValue & ", "
            status = cmbStatus.SelectedValue & ", "
            Nombre = nombreBusqueda

        ElseIf cmbOrganismo.Text <> "" And cmbPais.Text <> "" And cmbPorcentaje.Text <> "" And cmbStatus.Text = "" And txtCliente.Text = "" Then
            opc = 29
            organismo = ", " & cmbOrganismo.SelectedValue & ", "
            pais = cmbPais.SelectedValue & ", "
            porcentaje = "'" & Replace(cmbPorcentaje.Text, "%", "") & "', "

        ElseIf cmbOrganismo.Text <> "" And cmbPais.Text <> "" And cmbPorcentaje.Text <> "" And cmbStatus.Text = "" And txtCliente.Text <> "" Then
            opc = 30
            organismo = ", " & cmbOrganismo.SelectedValue & ", "
            pais = cmbPais.SelectedValue & ", "
            porcentaje = "'" & Replace(cmbPorcentaje.Text, "%", "") & "', "
            Nombre = nombreBusqueda

        ElseIf cmbOrganismo.Text <> "" And cmbPais.Text <> "" And cmbPorcentaje.Text <> "" And cmbStatus.Text <> "" And txtCliente.Text = "" Then
            opc = 31
            organismo = ", " & cmbOrganismo.SelectedValue & ", "
            pais = cmbPais.SelectedValue & ", "
            porcentaje = "'" & Replace(cmbPorcentaje.Text, "%", "") & "', "
            status = cmbStatus.SelectedValue & ", "

        ElseIf cmbOrganismo.Text <> "" And cmbPais.Text = "" And cmbPorcentaje.Text = "" And cmbStatus.Text <> "" And txtCliente.Text <> "" Then
            opc = 32
            organismo = ", " & cmbOrganismo.SelectedValue & ", "
            pais = cmbPais.SelectedValue & ", "
            porcentaje = "'" & Replace(cmbPorcentaje.Text, "%", "") & "', "
            status = cmbStatus.SelectedValue & ", "
            Nombre = nombreBusqueda
        End If

        strSQL = SP & " "
        strSQL = strSQL & opc & organismo & pais & porcentaje & status & Nombre
        Return (strSQL)

    End Function

    ''' <summary>
    ''' Empties every filter and the grid, then resets the flags so the next drop-down of each combo
    ''' loads its list again. Clearing clGrid.dt's rows makes a later Exportar ask for a new search.
    ''' </summary>
    Private Sub Refrescar()
        cmbPais.DataSource = Nothing
        cmbPais.Items.Clear()
        cmbOrganismo.DataSource = Nothing
        cmbOrganismo.Items.Clear()
        ' The percentage list is cleared together with its flag, so its fixed items are added
        ' again later without duplicates.
        cmbPorcentaje.Items.Clear()
        cmbPorcentaje.Text = ""
        cmbStatus.DataSource = Nothing
        cmbStatus.Items.Clear()
        txtCliente.Text = ""
        lblResultados.Text = ""
        dataGrid1.DataSource = Nothing
        dataGrid1.DataBindings.Clear()
        ' Clears only the rows of clGrid.dt. The next sbBuscar replaces the whole table anyway.
        clGrid.dt.Clear()
        BanPais = False
        BanOrg = False
        BanPorc = False
        BanStatus = False
    End Sub

    ''' <summary>
    ''' Loads the organism list the first time the combo opens. Setting the flag afterwards stops
    ''' later drop-downs from querying again until Refrescar resets it.
    ''' </summary>
    Private Sub cmbOrganismo_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOrganismo.DropDown
        If Not BanOrg Then
            clCmp1.sbLlenaCombo("sp_ConsultarOrganismosInter ", cmbOrganismo)
        End If
        BanOrg = True
    End Sub

    ''' <summary>
    ''' Loads the country list on first drop-down. Its selected value is used only by fsDefineSQL
    ''' and the audit summary, not by the search call.
    ''' </summary>
    Private Sub cmbPais_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPais.DropDown
        If Not BanPais Then
            clCmp2.sbLlenaCombo("spListaPais", cmbPais)
        End If
        BanPais = True
    End Sub

    ''' <summary>
    ''' Fills the fixed thresholds from 60% to 95% only once, since the flag blocks repeated
    ''' additions. sbBuscar strips the % before sending a choice.
    ''' </summary>
    Private Sub cmbPorcentaje_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPorcentaje.DropDown
        If Not BanPorc Then
            cmbPorcentaje.Items.Add("60%")
            cmbPorcentaje.Items.Add("70%")
            cmbPorcentaje.Items.Add("80%")
            cmbPorcentaje.Items.Add("90%")
            cmbPorcentaje.Items.Add("95%")
        End If
        BanPorc = True
    End Sub

    ''' <summary>
    ''' Loads the status list on first drop-down, passing 0 as the procedure's argument.
    ''' </summary>
    Private Sub cmbStatus_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbStatus.DropDown
        If Not BanStatus Then
            clCmp4.sbLlenaCombo("sp_ConsultarListaStatusClt 0 ", cmbStatus)
        End If

        BanStatus = True
    End Sub

    ''' <summary>
    ''' Copies the current row's cells into the status dialog by column caption. A DBNull becomes an
    ''' empty string, except id_status, which becomes "0". Every caption must exist in the result,
    ''' or the lookup throws and the dialog does not open.
    ''' </summary>
    Private Sub DataGrid1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dataGrid1.DoubleClick

        Try
            Dim Frm As New FrmCalStatus

            Frm.pb9 = IIf(IsDBNull(dataGrid1.Columns("ID_ListaRestringida").CellValue(dataGrid1.Row)), "", dataGrid1.Columns("ID_ListaRestringida").CellValue(dataGrid1.Row))
            Frm.pb = IIf(IsDBNull(dataGrid1.Columns("CLIENTE").CellValue(dataGrid1.Row)), "", dataGrid1.Columns("CLIENTE").CellValue(dataGrid1.Row))
            Frm.pb1 = IIf(IsDBNull(dataGrid1.Columns("% Nombre").CellValue(dataGrid1.Row)), "", dataGrid1.Columns("% Nombre").CellValue(dataGrid1.Row))
            Frm.pb2 = IIf(IsDBNull(dataGrid1.Columns("Organismo").CellValue(dataGrid1.Row)), "", dataGrid1.Columns("Organismo").CellValue(dataGrid1.Row))
            Frm.pb4 = IIf(IsDBNull(dataGrid1.Columns("NIC").CellValue(dataGrid1.Row)), "", dataGrid1.Columns("NIC").CellValue(dataGrid1.Row))
            Frm.pb8 = IIf(IsDBNull(dataGrid1.Columns("Estatus").CellValue(dataGrid1.Row)), "", dataGrid1.Columns("Estatus").CellValue(dataGrid1.Row))
            Frm.fecha = IIf(IsDBNull(dataGrid1.Columns("Fec. Coincidencia").CellValue(dataGrid1.Row)), "", dataGrid1.Columns("Fec. Coincidencia").CellValue(dataGrid1.Row))
            Frm.Comentario = IIf(IsDBNull(dataGrid1.Columns("Comentario").CellValue(dataGrid1.Row)), "", dataGrid1.Columns("Comentario").CellValue(dataGrid1.Row))

            Frm.pbIdFigura = IIf(IsDBNull(dataGrid1.Columns("Id_Figura").CellValue(dataGrid1.Row)), "", dataGrid1.Columns("Id_Figura").CellValue(dataGrid1.Row))
            Frm.pbNomFigura = IIf(IsDBNull(dataGrid1.Columns("Tipo Figura").CellValue(dataGrid1.Row)), "", dataGrid1.Columns("Tipo Figura").CellValue(dataGrid1.Row))
            Frm.pb5 = IIf(IsDBNull(dataGrid1.Columns("id_status").CellValue(dataGrid1.Row)), "0", dataGrid1.Columns("id_status").CellValue(dataGrid1.Row))
            Frm.pb7 = IIf(IsDBNull(dataGrid1.Columns("Nombre Figura").CellValue(dataGrid1.Row)), "", dataGrid1.Columns("Nombre Figura").CellValue(dataGrid1.Row))
            ' The dialog is modal, so disposal and the new search wait until the user closes it.
            Frm.ShowDialog()
            Frm.Dispose()

            ' Runs the search again with the current filters so the grid reflects changes made in
            ' the dialog. This also writes another audit record.
            sbBuscar()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub cmbOrganismo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOrganismo.SelectedIndexChanged
    End Sub

    Private Sub cmbStatus_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbStatus.SelectedIndexChanged
    End Sub
    ''' <summary>
    ''' Chooses the action from the button's caption in upper case, so captions must keep these
    ''' words whatever their case.
    ''' </summary>
    Private Sub tlbInusualesDivisas_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbInusualesDivisas.ButtonClick

        Select Case UCase(e.Button.Text)

            Case "BUSCAR"
                ' The wait cursor is restored because sbBuscar catches its own exceptions and
                ' always returns normally.
                Cursor = Cursors.WaitCursor
                sbBuscar()
                Cursor = Cursors.Default

            Case "EXPORTAR"
                Exportar()

            Case "REFRESCAR"
                Refrescar()

            Case "CERRAR"
                Me.Close()
        End Select

    End Sub

End Class
