''' <summary>
''' Maintains a catalog of reasons, each with an active flag, through a grid and an edit panel. The
''' grid is filled by spConRazon. Double-clicking a row loads that record into the text boxes and
''' stores its key in liClave. Saving or deleting builds an spGrabaRazon command, reloads the grid,
''' writes an audit entry containing the record's previous values, and clears the panel. liClave is
''' shared state: Limpiar resets it to 0, and deletion refuses to run while it is 0.
''' </summary>
Public Class RazonAct
    Dim clCmp As New clsComplejo
    Dim Bandera As Boolean
    Dim Accion As Integer = 0

    Dim Guardar As Boolean
    Dim Nuevo As Boolean
    Dim desh As New clsDeshabilita
    Dim dap As New SqlClient.SqlDataAdapter
    Dim cmd As SqlClient.SqlCommand
    Dim das As DataSet
    Dim cnn As SqlClient.SqlConnection
    Dim _Accion As String
    Private clcmj1 As New clsComplejo
    Private clsvariables As New clsVaribles
    Dim blnuevo As Boolean = True
    Dim blcarga As Boolean = True
    Dim sql As String

    Dim liClave As Integer

    ''' <summary>
    ''' Creates a new clsComplejo on each call so the grid binds to a fresh DataSet; the result must
    ''' contain a table named "Tabla" with Razon and Activo columns, or ConfiguraGrid fails.
    ''' </summary>
    Private Sub llenagrid1()

        Dim sql As String = ""
        Try
            clcmj1 = New clsComplejo

            sql = "spConRazon "
            clcmj1.fdtDataSetTabla(sql)

            GridMaster.SetDataBinding(clcmj1.ds, "Tabla")

            ConfiguraGrid()

        Catch ex As Exception
            MessageBox.Show("Error al cargar usuarios " & ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try

    End Sub
    ''' <summary>
    ''' Loading only fills the grid; errors from the query are already shown inside llenagrid1.
    ''' </summary>
    Private Sub RazonAct_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim strUsuario As String
        Dim ds3 As DataSet
        Dim mh As New clOcultarColumna
        Try
            Call llenagrid1()

        Catch ex As Exception

            MessageBox.Show("Error Busqueda; sbBuscas: " & ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub
    ''' <summary>
    ''' If a refreshed result lacks one of these columns, the lookup throws and only a message is
    ''' shown.
    ''' </summary>
    Private Sub ConfiguraGrid()
        Try

            GridMaster.Splits(0).DisplayColumns("Razon").Width = 530
            GridMaster.Splits(0).DisplayColumns("Activo").Width = 70

        Catch ex As Exception
            MessageBox.Show("Error RazonAct; ConfiguraGrid: " & ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Resetting liClave to 0 is what makes BtnBorrar demand a new selection.
    ''' </summary>
    Private Sub Limpiar()
        Try
            txtNombre.Text = ""
            txtClave.Text = ""
            chkActivo.Checked = False
            liClave = 0

        Catch ex As Exception
            MessageBox.Show("Error RazonAct; Limpiar: ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub GridMaster_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaster.DoubleClick
        Dim lsSql As String
        Dim lsdato As DataRow
        Dim clscons As New clsComplejo
        Try

            ' Val yields 0 for an empty or non-numeric cell; for id 12 the query becomes
            ' "spConRazon 3,12".
            liClave = Val(GridMaster.Columns("id").Value)
            lsSql = "spConRazon 3," & liClave
            clscons.fdtDataSet(lsSql)
            ' With no row returned, the fields keep their old text although liClave already holds
            ' the new key.
            If clscons.ds.Tables(0).Rows.Count <> 0 Then
                lsdato = clscons.ds.Tables(0).Rows(0)
                txtNombre.Text = lsdato("Razon")
                txtClave.Text = lsdato("id")
                chkActivo.Checked = lsdato("ACTIVO")
                ' Tag keeps the active value as loaded, separate from later changes to the
                ' checkbox.
                chkActivo.Tag = lsdato("ACTIVO")
            End If
        Catch ex1 As System.ArgumentOutOfRangeException
            MessageBox.Show("No existe Informacion", "ZENLERIO Cliente", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Catch ex2 As System.IndexOutOfRangeException
            MessageBox.Show("No existe Informacion", "ZENLERIO Cliente", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Catch ex As Exception
            MessageBox.Show("Error Busqueda; grdUsuario_DoubleClick: " & ex.Message, "ZENLERIO Cliente", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BtnAlta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAlta.Click
        Dim lsSql As String
        Dim liActivo As Integer
        Dim res As Integer
        Dim _ClsUtils As New ClassMyUtils

        Try

            If Len(txtNombre.Text.Trim) = 0 Then
                MsgBox("Nombre no válido", MsgBoxStyle.Information, "Cliente")
                txtNombre.Focus()
                Exit Sub
            End If
            If MsgBox("¿Desea guardar la Razon?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "ZENLERIO Cliente") = MsgBoxResult.No Then
                Exit Sub
            End If


            ' CheckState gives 0 when unchecked, 1 when checked and 2 when indeterminate, and that
            ' number is sent as the active flag.
            liActivo = chkActivo.CheckState
            ' Previous values for the current key are read before saving so the audit entry can
            ' show old and new side by side; res becomes 2 when none are found and 4 otherwise.
            clsVaribles.lsValAnt = _ClsUtils.FnObtenValAnterior("SpConValoresAnteriores 5," & Val(txtClave.Text))
            If Len(Trim(clsVaribles.lsValAnt)) = 0 Then
                res = 2
            Else
                res = 4
            End If

            ' For key 5, name O'Neil and checked, this builds "spGrabaRazon A, 5, 'O''Neil',1";
            ' doubling quotes keeps the name one literal.
            lsSql = ""
            lsSql = lsSql & "spGrabaRazon "
            lsSql = lsSql & "A, "
            lsSql = lsSql & Val(txtClave.Text) & ", "
            lsSql = lsSql & "'" & txtNombre.Text.Replace("'", "''") & "'," & liActivo

            clCmp.sbGuardaModifica(lsSql)
            Call llenagrid1()

            ' The audit is written only after the save and the reload succeed, because any
            ' exception before it jumps to the catch.
            _ClsUtils.RT_Auditoria(clsVaribles.varUsuario, 117, 41, clsVaribles.lsValAnt & " | Valores Nuevos: " & "idRazon = " & Val(txtClave.Text) & " Razon = " & txtNombre.Text & ", Activo = " & liActivo)
            ' Clearing sets the key to 0, so the next save starts from an empty key.
            Limpiar()

            liClave = 0
        Catch ex As Exception
            MessageBox.Show("No se pudo dar de alta la Razon", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            liClave = 0
        End Try
    End Sub

    Private Sub BtnBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBorrar.Click

        Dim lsSql, _Accion, mensaje As String
        Dim res As Integer
        Dim _ClsUtils As New ClassMyUtils

        Try
            _Accion = "E"
            mensaje = txtNombre.Text

            ' Only a record selected through the grid sets liClave, so a name typed by hand cannot
            ' be deleted.
            If liClave = 0 Then
                MessageBox.Show("Debes seleccionar un Registro primero ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If MessageBox.Show("Desea eliminar la Razon: " & mensaje, "ZENLERIO", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' Old values are captured before the delete so the audit entry still describes the
                ' removed record.
                clsVaribles.lsValAnt = _ClsUtils.FnObtenValAnterior("SpConValoresAnteriores 5," & Val(txtClave.Text))
                res = 3
                lsSql = ""
                lsSql = lsSql & "spGrabaRazon "
                lsSql = lsSql & _Accion & ", "
                ' For liClave 7 the command is "spGrabaRazon E, 7,'',0 "; the name and flag are
                ' placeholders.
                lsSql = lsSql & liClave & ",'',0 "

                clCmp.sbGuardaModifica(lsSql)
                _ClsUtils.RT_Auditoria(clsVaribles.varUsuario, 117, 1, "Baja de Razon " & clsVaribles.lsValAnt)
                ' Clicking the clear button runs Limpiar, emptying the panel before the grid
                ' reloads.
                BtnLimpiar.PerformClick()
                llenagrid1()
                ConfiguraGrid()
                liClave = 0
            End If
        Catch ex As Exception
            MessageBox.Show("No se pudo dar de baja la Razon ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            liClave = 0
        End Try
    End Sub

    Private Sub BntSalie_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BntSalie.Click
        Close()
    End Sub

    ''' <summary>
    ''' Export queries the database again instead of reading the grid, then hands a copy of the
    ''' DataSet to the exporter.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        clcmj1 = New clsComplejo
        Dim sql As String
        Dim ds As New DataSet
        sql = "spConRazon"
        clcmj1.fdtDataSetTabla(sql)
        Try
            If clcmj1.ds.Tables.Count = 0 Then
                MessageBox.Show("Realiza una consulta ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                If clcmj1.ds.Tables(0).Rows.Count = 0 Then
                    MessageBox.Show("No hay datos para exportar ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    Dim dsExcel As DataSet = clcmj1.ds.Copy
                    Dim xlApp As New aExcel
                    xlApp.Titulo = Me.Text
                    ' The second assignment replaces the form caption, so the export title is
                    ' always the fixed catalog name.
                    xlApp.Titulo = "Catalogo Razones"
                    xlApp.ExportDataset(dsExcel)
                    ' The shared title variable is cleared on both success and failure.
                    clsVaribles.LsTituloExcel = ""
                End If
            End If
        Catch ex As Exception
            clsVaribles.LsTituloExcel = ""
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub GridMaster_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaster.Click
    End Sub

    Private Sub BtnLimpiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLimpiar.Click
        Limpiar()
    End Sub

End Class
