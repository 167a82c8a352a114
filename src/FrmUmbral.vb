''' <summary>
''' Runs a threshold report for an optional client over a start and end month, shows it in the grid,
''' writes an audit record and can export the result. Load fills the client list with no selection,
''' so a report runs for all clients until one is picked. Execute builds the stored procedure call
''' as text, binds the result, and saves that text in strSQL. Export runs strSQL again and hands a
''' copy of the data to aExcel. FetchCellStyle paints cells red when column 8 is greater than column
''' 9.
''' </summary>
Public Class FrmUmbral

    Private Sub FrmUmbral_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim x As New clsComplejo
        x.sbLlenaCombo("spLlenaComboCliente " & liPerfilB, cmbCliente)
        ' With no item selected, Execute sends NULL as the client, meaning all clients.
        cmbCliente.SelectedIndex = -1
    End Sub

    Private Sub BTEjecutar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTEjecutar.Click
        Dim x As New clsComplejo
        Try
            Dim vlStrSql As String
            ' Arguments are joined as plain text: the client value or the literal NULL, then the
            ' four-digit year and two-digit month of each picker. For example, client 5 gives
            ' "sp_ReporteUmbrales 5," followed by four comma-separated numbers.
            vlStrSql = "sp_ReporteUmbrales " & IIf(cmbCliente.SelectedValue <> Nothing, cmbCliente.SelectedValue, "NULL")
            vlStrSql = vlStrSql & "," & DTPInicial.Value.ToString("yyyy")
            vlStrSql = vlStrSql & "," & DTPInicial.Value.ToString("MM")
            vlStrSql = vlStrSql & "," & DTPFinal.Value.ToString("yyyy")
            vlStrSql = vlStrSql & "," & DTPFinal.Value.ToString("MM")

            x.fdtDataSetTabla(vlStrSql)
            GRDMasterRep.SetDataBinding(x.ds, "Tabla")
            ' Widths and hidden columns assume the result has at least twelve columns in this
            ' order. Fewer columns throw here and the catch reports it.
            GRDMasterRep.Splits(0).DisplayColumns(0).Width = 80
            GRDMasterRep.Splits(0).DisplayColumns(1).Width = 50
            GRDMasterRep.Splits(0).DisplayColumns(2).Width = 50
            GRDMasterRep.Splits(0).DisplayColumns(3).Width = 150

            GRDMasterRep.Splits(0).DisplayColumns(9).Visible = False
            GRDMasterRep.Splits(0).DisplayColumns(10).Visible = False
            GRDMasterRep.Splits(0).DisplayColumns(11).Visible = False

            ' Export runs this exact text again rather than reading the grid.
            strSQL = vlStrSql
            LblNumReg.Text = "Elementos: " & GRDMasterRep.RowCount
            GRDMasterRep.Visible = True

            'Auditoria
            Dim moandas As New ClassMyUtils
            Dim strDetalle As String = "Reporte de Umbrales, mes y año inicial: " & DTPInicial.Value.ToString("MMMM/yyyy") & ",  mes y año final: " & DTPFinal.Value.ToString("MMMM/yyyy")
            ' Uses the index to choose the wording, which matches the NULL case above.
            If cmbCliente.SelectedIndex = -1 Then
                strDetalle = strDetalle & ". Todos los clientes."
            Else
                strDetalle = strDetalle & ", Cliente: " & cmbCliente.SelectedValue
            End If

            ' Reached only if the query and the binding succeeded. Any earlier exception skips the
            ' audit.
            moandas.RT_Auditoria(varUsuario, 118, 1, strDetalle)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BTExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTExportar.Click
        Dim x As New clsComplejo
        Try
            x.fdtDataSetTabla(strSQL)
            ' No tables means no query ran, so the user is asked to run one first.
            If x.ds.Tables.Count = 0 Then
                MessageBox.Show("Realiza una consulta ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                If x.ds.Tables(0).Rows.Count = 0 Then
                    MessageBox.Show("No hay datos para exportar ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    Dim dResult As Windows.Forms.DialogResult = MessageBox.Show("Este proceso puede tardar varios minutos, ¿Deseas continuar? ", "ZENLERIO", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If dResult = Windows.Forms.DialogResult.Yes Then
                        Dim dsAux As DataSet = x.ds.Copy
                        Dim exp As New aExcel
                        exp.Titulo = Text
                        exp.ExportDataset(dsAux)
                    End If
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BTSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTSalir.Click
        Close()
    End Sub


    Private Sub GRDMasterRep_FetchCellStyle(ByVal sender As System.Object, ByVal e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs) Handles GRDMasterRep.FetchCellStyle
        Try

            Dim IMe As Integer
            ' A DBNull counts as 0. Column 9 is read even though it is hidden, because hiding
            ' changes only the display.
            If GRDMasterRep.Item(e.Row, 8) Is DBNull.Value Then
                IMe = 0
            Else
                IMe = GRDMasterRep.Item(e.Row, 8)
            End If

            Dim ISi As Integer
            If GRDMasterRep.Item(e.Row, 9) Is DBNull.Value Then
                ISi = 0
            Else
                ISi = GRDMasterRep.Item(e.Row, 9)
            End If

            ' For 12 against 10 the cell turns red. For 10 against 10 it keeps its default
            ' colours.
            If IMe > ISi Then
                e.CellStyle.BackColor = Color.Red
                e.CellStyle.ForeColor = Color.Black
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
