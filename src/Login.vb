Imports System.Data.SqlClient

''' <summary>
''' Identifies the user by the login name that USUARIO keeps (the Windows user by default) and
''' sets the session: connection, user, profile, machine.
''' </summary>
Public Class Login
    ''' <summary>
    ''' Set only on a successful login, to the trimmed name typed in the box.
    ''' </summary>
    Public Shared NombreUsuario As String

    Private Sub Login_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtUsuario.Text = My.User.Name
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        Dim registro As New LeeEditorRegistro
        ' The connection string is rebuilt from the saved settings on each press, so changes made
        ' in the configuration dialog apply on the next Aceptar.
        strConnection = registro.cad("Conexion")
        clsVaribles.Conexion.ConnectionString = strConnection
        dmModulo._Servidor = GetSetting(LeeEditorRegistro.Aplicacion, "Conexion", "Servidor")
        dmModulo._DB = GetSetting(LeeEditorRegistro.Aplicacion, "Conexion", "BaseDatos")

        Dim objBD As New clsComplejo
        objBD.sbConectaBD()
        If objBD.cn.State <> ConnectionState.Open Then
            ' The connection settings are corrected on the configuration screen, then Aceptar again.
            Dim configuracion As New frmConfiguracion
            configuracion.ShowDialog()
            configuracion.Dispose()
            Exit Sub
        End If
        ' Reviewer and Compliance count the profile's active PERFILPERMISO rows for permissions
        ' 161 and 162. CBool below turns any count above zero into True.
        Dim cmd As New SqlCommand("SELECT idUSUARIO, IdPerfil, ACTIVO, (SELECT COUNT(*) FROM PERFILPERMISO p WHERE p.IdPerfil = u.IdPerfil AND p.IdPermiso = 161 AND p.Activo = 1) AS Reviewer, (SELECT COUNT(*) FROM PERFILPERMISO p WHERE p.IdPerfil = u.IdPerfil AND p.IdPermiso = 162 AND p.Activo = 1) AS Compliance FROM USUARIO u WHERE Usuario = @usuario", objBD.cn)
        ' The name goes in as a parameter, trimmed the same way as NombreUsuario.
        cmd.Parameters.AddWithValue("@usuario", txtUsuario.Text.Trim)
        Dim dt As New DataTable
        Try
            ' Finally closes the connection even when the reader throws. The exception still
            ' leaves this handler.
            dt.Load(cmd.ExecuteReader)
        Finally
            objBD.sbCierraCn()
        End Try

        ' The user must exist first, then be ACTIVO. If several rows match, only the first is
        ' used.
        If dt.Rows.Count = 0 Then
            MessageBox.Show("El usuario " & txtUsuario.Text & " no está registrado", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        ElseIf Not CBool(dt.Rows(0)("ACTIVO")) Then
            MessageBox.Show("El usuario " & txtUsuario.Text & " está bloqueado", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            NombreUsuario = txtUsuario.Text.Trim
            clsVaribles.varUsuario = dt.Rows(0)("idUSUARIO")
            clsVaribles.liPerfilB = dt.Rows(0)("IdPerfil")
            breview = CBool(dt.Rows(0)("Reviewer"))
            bcompli = CBool(dt.Rows(0)("Compliance"))
            gblIdUsuario = clsVaribles.varUsuario
            gblUsuario = NombreUsuario
            gblMaquina = My.Computer.Name
            ' The status bar and the audit read the user through My.User.
            My.User.CurrentPrincipal = New System.Security.Principal.GenericPrincipal(New System.Security.Principal.GenericIdentity(NombreUsuario), Nothing)
            ' Setting DialogResult closes the modal login, and startup goes on. On the failure
            ' paths the dialog stays open for another try.
            Me.DialogResult = DialogResult.OK
        End If
    End Sub
End Class
