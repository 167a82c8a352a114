''' <summary>
''' Lists entries from spConProducto in cmbPatron on load, and on Consulta fills C1TrueDBGrid1 from
''' the ReporteInusualHistoricoTODOS query through clCmp's ds table "Tabla". Ticking a cell in the
''' grid writes that status straight back through clCmp2. Load, search and clear all stop early
''' while clsVaribles.lbDemo is set.
''' </summary>
Public Class FrmStatusPatrones

    Dim Patron As New clsComplejo

    Private Sub FrmStatusPatrones_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        If clsVaribles.lbDemo Then Exit Sub
        Patron.sbLlenaCombo("spConProducto", cmbPatron)
        ' Index -1 leaves the combo with no entry selected after filling.
        cmbPatron.SelectedIndex = -1
    End Sub
    Private Sub btnConsulta_Click(sender As System.Object, e As System.EventArgs) Handles btnConsulta.Click
        sbBuscar()
    End Sub
    Private clCmp As New clsComplejo
    Private clCmp2 As New clsComplejo

    Sub sbBuscar()
        Try
            Dim tcTabla As String
            Dim lsCadena As String
            If clsVaribles.lbDemo Then Exit Sub
            Dim clFunciones As New clsComplejo
            Dim clFunciones2 As New clsComplejo
            Dim clUtil As New ClassMyUtils
            Dim lsNom As String

            tcTabla = "ReporteInusualHistoricoTODOS "
            ' A new instance for each search, so the grid binds to fresh results.
            clCmp = New clsComplejo
            clCmp.fdtDataSetTabla(tcTabla)
            C1TrueDBGrid1.SetDataBinding(clCmp.ds, "Tabla")

        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    Private Sub BtnLimpiar_Click(sender As System.Object, e As System.EventArgs) Handles BtnLimpiar.Click
        refrescar()
    End Sub
    Private Sub refrescar()
        If clsVaribles.lbDemo Then Exit Sub
        C1TrueDBGrid1.Visible = True
        ' Both the data source and the bindings are cleared, so the grid is emptied.
        C1TrueDBGrid1.DataSource = Nothing
        C1TrueDBGrid1.DataBindings.Clear()
        cmbPatron.SelectedIndex = -1
        lblNumReg.Text = ""
        clsVaribles.lsClienteNombre = ""
        clsVaribles.lsClienteNombreT = ""
    End Sub

    Private Sub BntSalie_Click(sender As System.Object, e As System.EventArgs) Handles BntSalie.Click
        Me.Close()
    End Sub

    Private Sub C1TrueDBGrid1_ColEdit(sender As Object, e As C1.Win.C1TrueDBGrid.ColEventArgs) Handles C1TrueDBGrid1.ColEdit
        ' For example, a ticked cell gives True and then vStatus 1, while an unticked cell gives
        ' 0.
        Dim iStatus As Boolean = CBool(e.Column.DataColumn.Value)
        Dim vStatus As Integer
        Dim id As Integer
        If iStatus = False Then
            vStatus = 0
        Else
            vStatus = 1
        End If
        id = CInt(C1TrueDBGrid1.Columns(0).Value)
        ' Builds the command text by concatenation, so status 1 and id 42 give
        ' "SP_Actualiza_Status_Patron 1, 42".
        clCmp2.sbModifica2("SP_Actualiza_Status_Patron " & vStatus & ", " & CStr(id))
        btnConsulta.Focus()
    End Sub
End Class
