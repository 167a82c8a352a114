''' <summary>
''' Maintains the exchange rate of each currency for a chosen day. On load, the form fills the
''' currency combo and a grid with the rates stored for the picked date, and any later date change
''' reloads that grid. Saving checks for a currency and a numeric value, sends an insert command
''' built from currency, date and value, then clears the inputs and reloads the grid. Deleting takes
''' currency and date from the grid's current row, runs the delete command, writes an audit entry
''' and reloads. Double-clicking a row copies its stored value and currency back into the inputs,
''' and each handler that checks lbDemo exits at once when it is set.
''' </summary>
Public Class ActTipoCambio
    Dim clCmp As New clsComplejo
    Dim ltFecha As String
    Private lsComando As String
    Private blnuevo As Boolean = True
    Private blcarga As Boolean = True
    Private clase As New ValidaTexto
    Private clsfecha As New clsComplejo

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Metodos y Funciones Privadas"
    ''' <summary>
    ''' Only the value and currency are cleared; the date stays, so the grid refresh that follows a
    ''' save or delete still shows the same day.
    ''' </summary>
    Private Sub LIMPIAR()
        txtBX.Text = ""
        cmbMonedas.SelectedIndex = -1
        cmbMonedas.SelectedIndex = -1
    End Sub
    Private Sub Habilita(ByVal Bandera As Boolean)
        ' In demo mode the value box keeps whatever enabled state the designer gave it.
        If lbDemo Then Exit Sub
        txtBX.Enabled = Bandera

    End Sub
    Private Sub llenagrid()
        Dim Consultagrid As String
        Dim cl_Consulta As New clsComplejo
        Dim cl_Catalogote As New ClassCatalogos
        Try
            ' The date goes in as a quoted string in the format ObtenFecha returns for the
            ' "YYYYMMDD" pattern, so the grid holds only that one day's rates.
            Consultagrid = " ConsultaTipoDeCambio '" & cl_Consulta.ObtenFecha(dtpfecha1.Value.Date, "YYYYMMDD") & "'"
            cl_Catalogote.LlenaGrid(Consultagrid, GridMaster)
            ' The delete button is shown once rows exist but nothing here hides it again, which is
            ' why Btnbaja_Click checks the row count itself.
            If GridMaster.RowCount > 0 Then
                Btnbaja.Visible = True
            End If
        Catch ex As Exception
            MessageBox.Show("Error al cargar llenar Grid" & ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub
#End Region

    Private Sub ActTipoCambio_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If lbDemo Then Exit Sub
        ' When this assignment actually changes the picker, dtpfecha1_ValueChanged fires and fills
        ' the grid before the explicit llenagrid call below.
        dtpfecha1.Value = Date.Now.Date
        Habilita(True)
        Try

            Dim _clCmb As New clsComplejo
            Dim lscatalogos As New ClassCatalogos
            Dim lsConsulta As String

            If lbDemo Then Exit Sub
            GroupBox1.Visible = False
            GroupBox1.Visible = True

            lsConsulta = "ConsultaMoneda 0"
            ' The combo's SelectedValue is the currency id that BtnAlta_Click puts into the insert
            ' command.
            _clCmb.sbLlenaCombo(lsConsulta, cmbMonedas)

            _clCmb = New clsComplejo
            blcarga = False
            llenagrid()

        Catch ex As Exception
            MessageBox.Show("Error al cargar los Datos" & ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try
    End Sub

    Private Sub sbConfiguraGrid()

        If lbDemo Then Exit Sub
    End Sub


    Private Sub BntSalie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BntSalie.Click
        Me.Close()

    End Sub

    Private Sub txtcompra_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

    End Sub

    Private Sub txtVenta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

    End Sub

    Private Sub txtBX_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBX.KeyPress

        clase.NumeroDec(e, txtBX)

    End Sub

    Private Sub BtnAlta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAlta.Click

        Dim lscomand As String
        Dim ValidaBaja As New ClassMyUtils
        Dim lsValida As Long
        Dim cls_Complejo As New clsComplejo

        If lbDemo Then Exit Sub
        Try
            ' Both rules must pass before the confirmation prompt: a selected currency, and a
            ' non-empty value that IsNumeric accepts.
            If cmbMonedas.SelectedIndex = -1 Then
                MsgBox("Moneda no válida", MsgBoxStyle.Information, "Cliente")
                Exit Sub
            ElseIf Len(txtBX.Text) = 0 Or Not IsNumeric(txtBX.Text) Then
                MsgBox("El campo valor no es válido", MsgBoxStyle.Information, "Cliente")
                txtBX.Focus()
                Exit Sub
            End If


            If MsgBox("¿Desea guardar los cambios?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "ZENLERIO Cliente") = MsgBoxResult.No Then
                Exit Sub
            End If

            Dim lnValor As Decimal = CDec(txtBX.Text)
            ' The value is formatted with the invariant culture, so 17.25 is sent as "17.25" even
            ' where the current culture writes a comma; the date is sent as 'yyyy/MM/dd'.
            lscomand = "sp_CargarTipoDeCambio " & cmbMonedas.SelectedValue & ",'" & dtpfecha1.Value.Date.ToString("yyyy/MM/dd") & "'," & lnValor.ToString(System.Globalization.CultureInfo.InvariantCulture)

            cls_Complejo = New clsComplejo
            cls_Complejo.sbInserta(lscomand)

            LIMPIAR()
            llenagrid()
            MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show("Error al grabar Datos" & ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    Private Sub Btnbaja_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnbaja.Click
        Dim lscomand As String
        Dim ValidaBaja As New ClassMyUtils
        Dim lsValida As Long
        Dim cls_Complejo As New clsComplejo

        If lbDemo Then Exit Sub
        clsfecha = New clsComplejo
        Try
            ' The delete acts on the grid's current row, so an empty grid must stop here before
            ' columns are read.
            If GridMaster.RowCount <= 0 Then
                MsgBox("No hay registros para Eliminar.", vbQuestion, "ZENLERIO Cliente")
                Exit Sub
            End If

            If MsgBox("¿Desea Eliminar el registro?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "ZENLERIO Cliente") = MsgBoxResult.No Then
                Exit Sub
            End If

            ' Currency and date come from the selected row, not from the picker or combo.
            Dim idMoneda As Integer = GridMaster.Columns("IDMONEDA").Value
            Dim fecha As Date = GridMaster.Columns("FECHACAMBIO").Value
            lscomand = "sp_EliminarTipoDeCambio " & idMoneda & " ,'" & fecha.ToString("yyyy/MM/dd") & "'"

            cls_Complejo = New clsComplejo
            cls_Complejo.sbInserta(lscomand)

            blnuevo = False

            ' The audit entry is written only after the delete command returns without an
            ' exception.
            ValidaBaja.RT_Auditoria(varUsuario, 111, 1, "Eliminación de tipo de cambio")

            LIMPIAR()
            llenagrid()

            MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show("Error al cargar los Datos" & ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    Private Sub GridMaster_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaster.Click

    End Sub


    Private Sub GridMaster_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaster.DoubleClick
        If lbDemo Then Exit Sub
        Dim clscmp As New clsComplejo
        Dim lsCadena As String = ""
        Try
            ' The lookup combines the picker's date with the currency id of the clicked row.
            lsCadena = "spConTipoCambio 3,'" & clscmp.ObtenFecha(dtpfecha1.Value.Date, "YYYYMMDD") & "'," & GridMaster.Columns.Item("idmoneda").Value
            clscmp = New clsComplejo
            clscmp.fdtDataSet(lsCadena)

            ' When no row comes back, the inputs are left exactly as they were.
            If clscmp.ds.Tables(0).Rows.Count = 0 Then

            Else
                Dim dr As DataRow = clscmp.ds.Tables(0).Rows(0)
                txtBX.Text = dr("DivisaBX").ToString
                ' Assigning SelectedValue selects the combo item whose value matches the stored
                ' currency id.
                cmbMonedas.SelectedValue = dr("IdMoneda")
            End If
        Catch ex As Exception
            MessageBox.Show("Error al cargar Registro" & ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub dtpfecha1_ValueChanged(sender As Object, e As EventArgs) Handles dtpfecha1.ValueChanged
        ' Every date change reloads the grid, including the ones made in code by the load handler
        ' and by BtnLimpiar_Click.
        llenagrid()
    End Sub

    Private Sub BtnLimpiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLimpiar.Click
        txtBX.Text = ""
        cmbMonedas.SelectedValue = -1
        ' Resetting to today reloads the grid through dtpfecha1_ValueChanged only when the date
        ' was different.
        dtpfecha1.Value = Date.Now.Date
    End Sub
End Class
