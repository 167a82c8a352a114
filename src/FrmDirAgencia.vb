Imports DevExpress.XtraEditors.Filtering.Templates
Imports System.Data.SqlClient

Public Class FrmDirAgencia

    Dim lsComando As String
    Dim blnuevo As Boolean = True

    Friend WithEvents txtcompra As System.Windows.Forms.TextBox

    Dim blcarga As Boolean = True
    Dim clase As New ValidaTexto
    Dim clsfecha As New clsComplejo

    ''' <summary>
    ''' Clears the edit fields so the next save goes out as a new record (empty id). Setting
    ''' SelectedIndex to -1 leaves the combo with no selection, so BtnAlta_Click rejects a save
    ''' until the user picks an item again; txtcompra is not touched here.
    ''' </summary>
    Private Sub LIMPIAR()
        txtNombre.Text = ""
        txtid.Text = ""
        txtLinea.Text = ""
        cmbAplicativo.SelectedIndex = -1

     
        cmbAplicativo.SelectedIndex = -1


    End Sub
    ''' <summary>
    ''' When lbDemo is True nothing changes; otherwise the three text boxes are enabled or disabled
    ''' together according to Bandera.
    ''' </summary>
    Private Sub Habilita(ByVal Bandera As Boolean)

        If lbDemo = True Then
        Else
            Me.txtcompra.Enabled = Bandera
            Me.txtid.Enabled = Bandera
            Me.txtLinea.Enabled = Bandera
        End If
    End Sub
    ''' <summary>
    ''' Reloads GridMaster with the same query the form uses on load, so the grid shows the result
    ''' of a save or delete. Any error is shown in a message box and not rethrown, so callers carry
    ''' on.
    ''' </summary>
    Private Sub llenagrid()
        Dim lscomando As String
        Dim rs As DataRow
        Dim rsC As New clsComplejo
        Dim cls As New ClassCatalogos

        Try
            lscomando = " spConDirAgencias 0"
            cls.LlenaGrid(lscomando, GridMaster)
        Catch ex As Exception
            MessageBox.Show("Error al cargar llenar Grid" & ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    Private Sub BntSalie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BntSalie.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Delete flow, which needs a record loaded by double-clicking the grid: it checks for an id,
    ''' asks for confirmation, captures the prior values for the audit, runs the 'E' command, logs
    ''' it, clears the fields and reloads the grid.
    ''' </summary>
    Private Sub Btnbaja_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnbaja.Click
        Dim lscomando As String
        Dim clsUtilerias As New ClassMyUtils
        Dim lsEstatus As Long
        Dim cls As New clsComplejo

        If lbDemo = True Then
            Exit Sub
        End If

        clsfecha = New clsComplejo

        Try

            If txtid.Text = "" Then

                MessageBox.Show("Es Necesario seleccionar el tipo de Moneda ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Exit Sub

            ElseIf MsgBox("¿Desea Eliminar el registro?", vbYesNo + vbQuestion, "ZENLERIO Cliente") = vbNo Then
                Exit Sub
            End If

            ' Prior values are read before the 'E' command runs, so the audit text reflects the
            ' record as it stood. Val turns the id text into a number, e.g. "12" gives 12 and
            ' non-numeric text gives 0.
            lsValAnt = clsUtilerias.FnObtenValAnterior("SpConValoresAnteriores 17," & Val(Me.txtid.Text))

            lscomando = "spGrabaDirAgencias " & "'E'," & Val(txtid.Text)

            cls = New clsComplejo
            cls.sbInserta(lscomando)
            Me.blnuevo = False
            ' The audit text is built from the text boxes, so this call must stay before LIMPIAR,
            ' which empties them.
            clsUtilerias.RT_Auditoria(varUsuario, 3, 1, lsValAnt & " | Valores Nuevos: IdDirAgencia = " & txtid.Text & " Nombre = " & Me.txtNombre.Text & ", Aplicativo GNP: " & cmbAplicativo.Text & ", Linea de Negocio: " & Me.txtLinea.Text)
            LIMPIAR()

            llenagrid()

            MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            MessageBox.Show("Error al cargar los Datos" & ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Save flow for both new and existing records. It validates the combo and name, decides the
    ''' id, confirms with the user, reads prior values, runs the 'A' command, then audits, clears
    ''' and reloads the grid.
    ''' </summary>
    Private Sub BtnAlta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAlta.Click
        Dim lscomando As String
        Dim idaplicativognp As Integer
        Dim clsUtilerias As New ClassMyUtils
        Dim lsEstatus As Long
        Dim cls As New clsComplejo
        If lbDemo = True Then
            Exit Sub
        End If

        Try

            If cmbAplicativo.SelectedIndex = -1 Then
                MsgBox("valor no Valido", MsgBoxStyle.Information, "Cliente")
                Exit Sub
            ElseIf Len(txtNombre.Text) = 0 Then
                MsgBox("El Nombre no puede ser un campo sin valor", MsgBoxStyle.Information, "Cliente")
                Exit Sub

            End If
            ' An empty id means no record was loaded, so 9999999 is sent as the id. Otherwise the
            ' text is converted implicitly to Integer, and non-numeric text raises an error that
            ' the Catch below reports.
            If Len(txtid.Text) = 0 Then
                idaplicativognp = 9999999
            Else
                idaplicativognp = txtid.Text
            End If
            If MsgBox("¿Desea guardar los cambios?", vbYesNo + vbQuestion, "ZENLERIO Cliente") = vbNo Then
                Exit Sub
            End If

            lsValAnt = clsUtilerias.FnObtenValAnterior("SpConValoresAnteriores 17," & Val(Me.txtid.Text))

            Dim lsestatusAuditoria As Integer

            ' The audit code is 2 when no prior values came back, which is the new-record case,
            ' and 4 when a previous version exists.
            If Len(Trim(lsValAnt)) = 0 Then
                lsestatusAuditoria = 2
            Else
                lsestatusAuditoria = 4
            End If


            ' Single quotes in the free text are doubled so the value stays inside its literal.
            ' For example, an empty id, name "Norte", line "Autos" and a selected value of 5 give:
            ' spGrabaDirAgencias 'A','9999999' ,'Norte','Autos',5.
            lscomando = "spGrabaDirAgencias " & "'A','" & idaplicativognp & "' ," & _
                "'" & Replace(txtNombre.Text, "'", "''") & "','" & Replace(txtLinea.Text, "'", "''") & "'," & cmbAplicativo.SelectedValue & ""

            cls = New clsComplejo
            cls.sbInserta(lscomando)
            clsUtilerias.RT_Auditoria(varUsuario, lsestatusAuditoria, 1, lsValAnt & " | Valores Nuevos: IdDirAgencia = " & txtid.Text & " Nombre = " & Me.txtNombre.Text & ", Aplicativo GNP: " & cmbAplicativo.Text & ", Linea de Negocio: " & Me.txtLinea.Text)
            LIMPIAR()

            llenagrid()
            MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            MessageBox.Show("Error al grabar Datos" & ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the grid's current row into the edit fields using its "id" column. If the query
    ''' returns no rows, the fields keep their previous contents.
    ''' </summary>
    Private Sub GridMaster_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaster.DoubleClick
        If lbDemo = True Then
            Exit Sub
        End If
        Dim lscomando As String
        Dim rs As DataRow
        Dim rsC As New clsComplejo
        lscomando = ""
        Try
            lscomando = "spConDirAgencias 3," & GridMaster.Columns("id").Value

            rsC = New clsComplejo
            rsC.fdtDataSet(lscomando)

            If rsC.ds.Tables(0).Rows.Count <> 0 Then
                rs = rsC.ds.Tables(0).Rows(0)

                txtLinea.Text = rs.Item("lineadenegocio").ToString
                txtid.Text = rs.Item("iddiragencia").ToString
                txtNombre.Text = rs.Item("nombre").ToString

                ' Selects the combo item whose value matches; this relies on the combo having been
                ' filled in the Load handler.
                cmbAplicativo.SelectedValue = rs.Item("IdAplicativoGNP")

            End If

        Catch ex As Exception
            MessageBox.Show("Error al cargar Registro" & ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub GridMaster_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaster.Click

    End Sub

    Private Sub BtnLimpiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLimpiar.Click
        LIMPIAR()
    End Sub

    ''' <summary>
    ''' Fills the grid, then the combo, inside one Try. A failure while loading the grid therefore
    ''' skips filling the combo, and saving then stays blocked by the combo check.
    ''' </summary>
    Private Sub FrmDirAgencia_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim lscomando As String
        Dim rs As DataRow
        Dim rsC As New clsComplejo
        Dim cls As New ClassCatalogos
        Try
            lscomando = " spConDirAgencias 0"
            cls.LlenaGrid(lscomando, GridMaster)
            lscomando = "spConAplicativo "
            rsC.sbLlenaCombo(lscomando, cmbAplicativo)

        Catch ex As Exception
            MessageBox.Show("Error al cargar llenar Grid" & ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub


End Class
