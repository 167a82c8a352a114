Imports System.Data.SqlClient
Public Class UsuarioM
    Private Guardar As Boolean
    Private Nuevo As Boolean
    Dim clCmp As New clsComplejo
    Dim desh As New clsDeshabilita
    Dim dap As New SqlDataAdapter
    Dim cmd As SqlCommand
    Dim das As DataSet
    Dim cnn As SqlConnection
    Private _Accion As String
    Dim clcmj1 As New clsComplejo
    Dim clsvariables As New clsVaribles
    Dim blnuevo As Boolean = True
    Dim blcarga As Boolean = True
    Dim sql As String

    ''' <summary>
    ''' Double-clicking the password box makes it editable again and sets Nuevo, since the box can
    ''' be left read-only by other code on the form.
    ''' </summary>
    Private Sub txtPassword_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPassword.DoubleClick
        txtPassword.ReadOnly = False
        Nuevo = True
    End Sub

    ''' <summary>
    ''' Loads the clicked user into the edit fields. The id goes into txtcomodin, and BtnAlta_Click
    ''' later reads it as the folio sent to the save procedure, so a save after selecting a row
    ''' targets that user.
    ''' </summary>
    Private Sub grdUsuario_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdUsuario.DoubleClick
        Dim ssql As String
        Dim dr As DataRow
        Dim dts As New clsComplejo
        Try
            ' Column 0 of the current grid row is taken as the user id; with an empty grid the row
            ' index is invalid and one of the out-of-range catches below shows the "no
            ' information" message.
            txtcomodin.Text = grdUsuario.Item(grdUsuario.CurrentRowIndex, 0).ToString
            ssql = "SELECT * FROM USUARIO WHERE idUSUARIO = " & txtcomodin.Text
            dts.fdtDataSet(ssql)
            ' With no matching row the fields keep whatever they held before, so stale data from a
            ' previous selection stays visible.
            If dts.ds.Tables(0).Rows.Count <> 0 Then
                dr = dts.ds.Tables(0).Rows.Item(0)
                ' Null name columns are skipped rather than converted, so the text box keeps its
                ' previous content in that case.
                If Not IsDBNull(dr("Nombre")) Then txtNombre.Text = dr("Nombre")
                If Not IsDBNull(dr("Usuario")) Then txtUsuario.Text = dr("Usuario")
                If Not IsDBNull(dr("ApellidoPaterno")) Then txtAPaterno.Text = dr("ApellidoPaterno")
                If Not IsDBNull(dr("ApellidoMaterno")) Then txtAMaterno.Text = dr("ApellidoMaterno")
                ' The profile id is stored both as the combo selection and in Tag, keeping the
                ' loaded value even if the user changes the selection.
                cmbPerfil.SelectedValue = dr("IdPerfil")
                cmbPerfil.Tag = dr("IdPerfil")
                ' ACTIVO is converted to Boolean for the check box: zero gives unchecked, any
                ' other number checked.
                chkBloquear.Checked = dr("ACTIVO")
                chkBloquear.Tag = dr("ACTIVO")
            End If
        Catch ex As ArgumentOutOfRangeException
            MessageBox.Show("No existe Informacion", "ZENLERIO Cliente", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Catch ex As IndexOutOfRangeException
            MessageBox.Show("No existe Informacion", "ZENLERIO Cliente", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Catch ex As Exception
            MessageBox.Show("Error Busqueda; grdUsuario_DoubleClick: " & ex.Message, "ZENLERIO Cliente", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the user-list procedure again into a fresh data set and exports that data set, not the
    ''' grid's bound copy, so the file reflects the database at export time.
    ''' </summary>
    Private Sub Exportar()
        clcmj1 = New clsComplejo
        Dim ssql As String
        Dim auditoria As New ClassMyUtils
        ssql = "sp_ConsultarUsuarios"
        clcmj1.fdtDataSetTabla(ssql)


        Try
            ' The query has already run by this point; this check only stops the export when the
            ' grid shows no rows.
            If Me.grdUsuario.VisibleRowCount = 0 Then
                MessageBox.Show("Realiza una consulta ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim objExporta As aExcel
            objExporta = New aExcel
            objExporta.Titulo = Me.Text
            objExporta.ExportDataset(clcmj1.ds)
            ' Each successful export writes one audit record for the current user.
            auditoria.RT_Auditoria(clsVaribles.varUsuario, 44, 1, "EXPORTACION DE LISTADO DE USUARIOS")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' The grid is filled first; a new clsComplejo is then created so the profile combo query does
    ''' not reuse the grid's data set.
    ''' </summary>
    Private Sub UsuarioM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objocultacolumna As New clOcultarColumna
        Dim ssql As String
        Try
            clcmj1 = New clsComplejo
            llenagrid1()
            clcmj1 = New clsComplejo
            ssql = "select IDPERFIL AS clave,PERFIL as nombre  from cat_perfil"
            clcmj1.cm.CommandText = ssql
            clcmj1.ad.SelectCommand = clcmj1.cm
            clcmj1.sbLlenaCombo(ssql, cmbPerfil)

            ' Clears the selection so no profile appears chosen until the user picks one or a grid
            ' row is loaded.
            cmbPerfil.SelectedIndex = -1
            Dim daTablasBD As DataSet

        Catch ex As Exception
            MessageBox.Show("Error Busqueda; sbBuscas: " & ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Validar()

    End Sub
    ''' <summary>
    ''' Clears the form's controls through clsComplejo, then restores the password box to editable
    ''' and removes the profile selection, which the generic clear may leave set.
    ''' </summary>
    Private Sub Limpiar()
        clCmp.sbLimpiaControles(Me)
        txtPassword.ReadOnly = False
        cmbPerfil.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Reloads the grid and fills the profile combo from a stored procedure through a fresh
    ''' clsComplejo.
    ''' </summary>
    Private Sub IniciaCargaForm()
        llenagrid1()
        clCmp = New clsComplejo
        sql = "spConTipoCon"
        clCmp.sbLlenaCombo(sql, cmbPerfil)
    End Sub

    Private Sub Llenocombo()
        ' The data source and bindings are detached first so sbLlenaCombo can rebind the combo
        ' without conflicting with an earlier binding.
        cmbPerfil.DataSource = Nothing
        cmbPerfil.DataBindings.Clear()


        Try


            clCmp.sbLlenaCombo("spLlenaCombo", cmbPerfil)


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    Private Sub limpia()

        txtNombre.Text = ""
        txtUsuario.Text = ""
        txtAPaterno.Text = ""
        txtPassword.Text = ""
        txtPasswordConf.Text = ""
        txtAMaterno.Text = ""
        cmbPerfil.SelectedIndex = -1
        ' Assigning Nothing to a Boolean property gives False, so the box ends up unchecked.
        chkBloquear.Checked = Nothing
    End Sub

    Private Sub txtPasswordConf_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPasswordConf.Validated

    End Sub

    ''' <summary>
    ''' Saves the user in the edit fields through spGrabaUsuario and writes audit records; the folio
    ''' comes from the last grid double-click.
    ''' </summary>
    Private Sub BtnAlta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAlta.Click
        Dim clcmp As New clsComplejo
        Dim ssql As String
        Dim auditoria As New ClassMyUtils
        Dim scomplemento As New clsComplejo
        'Valida si version es Demo
        If clsVaribles.lbDemo Then Exit Sub
        Dim NumMinimo As Integer
        Dim folio As Integer
        Dim nombre As String
        Dim apaterno As String
        Dim amaterno As String
        Dim Usuario As String
        Dim Password As String
        Dim PERFIL As Integer
        Dim ACTIVO As Integer
        Dim FecUltModPassword As String
        Dim FecCaduPassword As String
        Dim FecUltConexion As String
        Dim ValorNuevo As String
        Dim x As DataRow
        Dim ssqlUsuario As String

        Try
            Dim N As Integer
            Try
                Dim Val As New ValidaTexto
                ' Each failed text check exits before anything is sent to the database.
                If Not Val.ValidaCadenas(txtNombre) Then Exit Sub
                If Not Val.ValidaCadenas(txtAPaterno) Then Exit Sub
                If Not Val.ValidaCadenas(txtAMaterno) Then Exit Sub
                If Not Val.ValidaCadenas(txtNombre) Then Exit Sub
                If Not Val.ValidaCadenas(txtUsuario) Then Exit Sub
                nombre = txtNombre.Text
                apaterno = txtAPaterno.Text
                amaterno = txtAMaterno.Text
                Usuario = txtUsuario.Text
                ' The password parameter is always sent as an empty string from this form.
                Password = ""
                Dim ComFecha As New clsComplejo
                ' With no profile selected, SelectedValue is Nothing, which converts to 0.
                PERFIL = cmbPerfil.SelectedValue
                ' CheckState maps to 0 for unchecked, 1 for checked and 2 for indeterminate, and
                ' that number is saved as ACTIVO.
                ACTIVO = chkBloquear.CheckState
                FecUltModPassword = ComFecha.ObtenFecha(Now.ToShortDateString, "yyyymmdd")
                FecCaduPassword = ComFecha.ObtenFecha(Now.ToShortDateString, "yyyymmdd")
                FecUltConexion = ComFecha.ObtenFecha(Now.ToShortDateString, "yyyymmdd")
                ' If txtcomodin is empty or not numeric, CInt throws, the empty catch below
                ' absorbs it, and folio stays 0 while the save continues.
                folio = CInt(txtcomodin.Text)

            Catch ex As Exception

            End Try

            Dim cadBus As String = ""

            scomplemento = New clsComplejo
            Dim sql_verificicacion As String = "SELECT idusuario FROM usuario WHERE idusuario = " & folio

            _Accion = "A"
            cadBus = ""
            'RT_Auditoria

            clsVaribles.lsValAnt = auditoria.FnObtenValAnterior("SpConValoresAnteriores 6," & folio)

            If Len(Trim(clsVaribles.lsValAnt)) = 0 Then
                N = 42
            Else
                N = 44
            End If

            ' Builds the full procedure call as text, doubling single quotes in the names. For
            ' example, the name O'Neil becomes 'O''Neil', giving a call such as spGrabaUsuario
            ' 'O''Neil', 'Ruiz', 'Paz', 'oneil', '', 3, 1, 7, followed by the three dates and 'A'.
            ValorNuevo = ""
            ValorNuevo = ValorNuevo & "spGrabaUsuario "
            ValorNuevo = ValorNuevo & "'" & Replace(nombre, "'", "''") & "', "
            ValorNuevo = ValorNuevo & "'" & Replace(apaterno, "'", "''") & "', "
            ValorNuevo = ValorNuevo & "'" & Replace(amaterno, "'", "''") & "', "
            ValorNuevo = ValorNuevo & "'" & Replace(Usuario, "'", "''") & "', "
            ValorNuevo = ValorNuevo & "'" & Password & "', "
            ValorNuevo = ValorNuevo & PERFIL & ", "
            ValorNuevo = ValorNuevo & ACTIVO & ", "
            ValorNuevo = ValorNuevo & folio & ", "
            ValorNuevo = ValorNuevo & "'" & FecUltModPassword & "', "
            ValorNuevo = ValorNuevo & "'" & FecCaduPassword & "', "
            ValorNuevo = ValorNuevo & "'" & FecUltConexion & "', "
            ValorNuevo = ValorNuevo & "'" & _Accion & "'"
            Try
                Dim Funciones As New Command
                Funciones.Ejecuta(ValorNuevo)
                auditoria.RT_Auditoria(clsVaribles.varUsuario, N, 13, clsVaribles.lsValAnt & " | Valores Nuevos: Usuario = " & Usuario & " Nombre  = " & nombre & " " & apaterno & " " & amaterno & " Activo = " & ACTIVO & ", Perfil. " & cmbPerfil.Text)
                ' A user saved as inactive gets a second audit record with code 43 in addition to
                ' the one above.
                If ACTIVO = 0 Then
                    auditoria.RT_Auditoria(clsVaribles.varUsuario, 43, 13, clsVaribles.lsValAnt & " | Valores Nuevos: Usuario = " & Usuario & " Nombre  = " & nombre & " " & apaterno & " " & amaterno & " Activo = " & ACTIVO & ", Perfil. " & cmbPerfil.Text)
                End If

            Catch ex As SqlException
                MessageBox.Show("usuario; ModificaAgrega: " & ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try

            ' On success the form is cleared and the grid reloaded, so the new or changed user
            ' shows in the list.
            Limpiar()
            llenagrid1()
            MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            MessageBox.Show("Error al grabar Datos" & ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub llenagrid1()
        Dim ssql As String = ""
        Try
            clcmj1 = New clsComplejo


            ssql = "sp_ConsultarUsuarios  "

            clcmj1.fdtDataSetTabla(ssql)
            ' The grid binds to the member named Tabla, so the data set filled by fdtDataSetTabla
            ' must contain a table with that name.
            Me.grdUsuario.SetDataBinding(clcmj1.ds, "Tabla")
        Catch ex As Exception
            MessageBox.Show("Error al cargar usuarios " & ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Refreshes the grid by re-running the user-list query.
    ''' </summary>
    Private Sub BtnBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        llenagrid1()
    End Sub

    Private Sub BtnLimpiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLimpiar.Click
        Limpiar()
    End Sub

    Private Sub BntSalie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BntSalie.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The export button runs Exportar.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Exportar()
    End Sub
End Class
