''' <summary>
''' Maintains a catalog of agents: a grid is filled from the stored procedure spConAgente when the
''' form opens and again after every save or delete, and double-clicking a row loads that record's
''' line, id and description into the text boxes. The save button validates the name, reads the
''' record's previous values, sends an 'A' call to spGrabaAgentes and logs an audit entry with the
''' old and new values. The delete button follows the same order with an 'E' call. Each action, and
''' Habilita, does nothing while the shared lbDemo flag is set, and both write actions pass their
''' old values through the shared lsValAnt.
''' </summary>
Public Class FrmAgentes
    Dim lsComando As String
    Dim blnuevo As Boolean = True
    Friend WithEvents txtcompra As System.Windows.Forms.TextBox
    Dim blcarga As Boolean = True
    Dim clase As New ValidaTexto
    Dim clsfecha As New clsComplejo
    ''' <summary>
    ''' Sets every combo to index -1 (no selection), the state BtnAlta_Click turns into empty values
    ''' when it builds the save call.
    ''' </summary>
    Private Sub LIMPIAR()
        txtNombre.Text = ""
        txtid.Text = ""
        txtLinea.Text = ""
        cmbAplicativo.SelectedIndex = -1
        cmbAplicativo.SelectedIndex = -1
        cmbAgencia.SelectedIndex = -1
        cmbAgencia.SelectedIndex = -1
        cmbOficina.SelectedIndex = -1
        cmbOficina.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Turns any value into text, with Nothing becoming an empty string, and doubles each single
    ''' quote so it fits inside a quoted SQL literal; for example O'Neil becomes O''Neil.
    ''' </summary>
    Private Function TextoSql(ByVal valor As Object) As String
        Return Replace(Convert.ToString(valor), "'", "''")
    End Function

    ''' <summary>
    ''' In demo mode this returns before any control changes, so their enabled state stays as it
    ''' was.
    ''' </summary>
    Private Sub Habilita(ByVal Bandera As Boolean)
        '**********HABILITA CONTROLES
        If lbDemo = True Then Exit Sub
        txtcompra.Enabled = Bandera
        txtid.Enabled = Bandera
        txtLinea.Enabled = Bandera
    End Sub

    Private Sub llenagrid()
        Dim CLM As New clsComplejo
        Dim CLM2 As New ClassCatalogos
        Dim consulta As String
        Dim Rw As DataRow
        Try
            'OBTIENE LOS AGENTES DEL SERVIDOR
            consulta = " spConAgente 0"
            ' Errors are shown in a message box and not raised again, so callers such as the save
            ' and delete handlers carry on after a failed refresh.
            CLM2.LlenaGrid(consulta, Me.GridMaster)
        Catch EX As Exception
            MessageBox.Show("Error al cargar llenar Grid" & EX.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub BntSalie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BntSalie.Click
        '********CIERRA FORMULARIO
        Me.Close()
    End Sub

    Private Sub Btnbaja_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnbaja.Click
        '**********BAJA

        Dim lsConsulta As String
        Dim clase As New ClassMyUtils
        Dim resp As Long
        Dim CLM As New clsComplejo
        If lbDemo = True Then Exit Sub
        clsfecha = New clsComplejo
        Try
            ' The id is normally filled by double-clicking a grid row, so a delete needs a
            ' selected record first.
            If txtid.Text = "" Then
                MessageBox.Show("Es Necesario seleccionar el tipo de Moneda ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            If MsgBox("¿Desea Eliminar el registro?", MsgBoxStyle.Question Or vbYesNo, "ZENLERIO Cliente") = vbNo Then Exit Sub
            '**********OBTENER VALORES ANTERIORES PARA AUDITORIA
            lsValAnt = clase.FnObtenValAnterior("SpConValoresAnteriores 16," & CInt(txtid.Text))


            lsConsulta = "spGrabaAgentes 'E'," & CInt(txtid.Text)
            CLM = New clsComplejo
            CLM.sbInserta(lsConsulta)
            blnuevo = False
            LIMPIAR()
            '****************REGISTRA LA AUDITORIA
            clase.RT_Auditoria(varUsuario, 3, 1, lsValAnt)
            llenagrid()
            MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch EX As Exception
            MessageBox.Show("Error al cargar los Datos" & EX.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try
    End Sub

    Private Sub BtnAlta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAlta.Click
        '********ALTAS DE LOS AGENTES
        Dim lsConsulta As String
        Dim lix As Integer
        Dim clase As New ClassMyUtils
        Dim resp As Long
        Dim CLM As New clsComplejo
        If lbDemo = True Then Exit Sub
        Try
            '*********VALIDACION DE DATOS

            If Len(txtNombre.Text) = 0 Then
                MsgBox("El Nombre no puede ser un campo sin valor", MsgBoxStyle.Information, "Cliente")
                Exit Sub
            End If

            ' A blank id sends 9999999 in place of a key, both to the previous-values lookup and
            ' to the save call; non-numeric id text fails on the assignment and is reported by the
            ' Catch.
            If Len(txtid.Text) = 0 Then
                lix = 9999999
            Else
                lix = txtid.Text
            End If
            '**********SE PREGUNTA SI DESEA GUARDAR EL REGISTRO
            If MsgBox("¿Desea guardar los cambios?", MsgBoxStyle.Question Or vbYesNo, "ZENLERIO Cliente") = vbNo Then Exit Sub


            '**********OBTENER VALORES ANTERIORES PARA AUDITORIA
            lsValAnt = clase.FnObtenValAnterior("SpConValoresAnteriores 16," & lix)


            '************ SE ASIGNA LA ACCION PARA EN CASO DE ALTA O CAMBIO AUDITORIA******************

            Dim iAcccion As Integer
            ' When the lookup returns only blanks, action code 2 is logged, otherwise 4.
            If Len(Trim(lsValAnt)) = 0 Then
                iAcccion = 2
            Else
                iAcccion = 4
            End If


            ' For example, id 12, agency N, no office, line X, aplicativo value 3 and name Ana
            ' give: spGrabaAgentes 'A',12 ,'N','','X',3,'Ana'. An unselected combo sends '' in its
            ' place.
            lsConsulta = "spGrabaAgentes 'A'," & lix & " ,'" & TextoSql(IIf(cmbAgencia.SelectedIndex = -1, "", cmbAgencia.SelectedValue)) & "'"
            lsConsulta = lsConsulta & ",'" & TextoSql(IIf(cmbOficina.SelectedIndex = -1, "", cmbOficina.SelectedValue)) & "'"
            lsConsulta = lsConsulta & ",'" & Replace(txtLinea.Text, "'", "''") & "'," & IIf(cmbAplicativo.SelectedIndex = -1, "''", cmbAplicativo.SelectedValue) & ",'" & Replace(txtNombre.Text, "'", "''") & "'"
            CLM = New clsComplejo
            CLM.sbInserta(lsConsulta)


            '****************REGISTRA LA AUDITORIA
            clase.RT_Auditoria(varUsuario, iAcccion, 1, lsValAnt & " | Valores Nuevos: " & "IdAgente = " & txtid.Text & " Descripcion = " & txtNombre.Text & ", Direccion Agencia: " & cmbAgencia.Text & ", Oficina: " & cmbOficina.Text & ", Aplicativo VELDAZO: " & cmbAplicativo.Text & ", Linea de Negocio: " & txtLinea.Text)

            ' The form is cleared before the grid reloads, so the next save starts from a blank id
            ' unless a row is double-clicked again.
            LIMPIAR()
            llenagrid()
            MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch EX As Exception
            MessageBox.Show("Error al grabar Datos" & EX.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    Private Sub GridMaster_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaster.DoubleClick
        If lbDemo = True Then Exit Sub
        Dim CLM As New clsComplejo
        Dim Consulta As String = ""

        Try
            ' The id column of the grid's current row is sent quoted, with 3 as the first
            ' argument.
            Consulta = "spConAgente 3,'" & TextoSql(GridMaster.Columns("id").Value) & "'"
            CLM = New clsComplejo


            CLM.fdtDataSet(Consulta)
            ' Only the first returned row is used, and only the text boxes are filled; the combos
            ' keep whatever selection they had.
            If CLM.ds.Tables(0).Rows.Count <> 0 Then
                With CLM.ds.Tables(0).Rows(0)
                    txtLinea.Text = .Item("lineadenegocio").ToString
                    txtid.Text = .Item("IdFuncionario").ToString
                    txtNombre.Text = .Item("descripcion").ToString
                End With
            End If

        Catch EX As Exception
            MessageBox.Show("Error al cargar Registro" & EX.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub GridMaster_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaster.Click
    End Sub

    Private Sub BtnLimpiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLimpiar.Click
        '********LIMPIAR
        LIMPIAR()
    End Sub

    Private Sub FrmAgentes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim CLM As New clsComplejo
        Dim CLM2 As New ClassCatalogos
        Dim consulta As String
        Dim Rw As DataRow
        Try

            ' llenagrid catches its own errors, so its message box normally shows before this
            ' outer handler is reached.
            llenagrid()
        Catch EX As Exception
            MessageBox.Show("Error al cargar llenar Grid" & EX.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

End Class
