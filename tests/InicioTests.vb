Imports CLIENTE

''' <summary>
''' The start chain (login, main form) and the connection settings of frmConfiguracion.
''' </summary>
<Collection("UI")>
Public Class InicioTests

    ''' <summary>
    ''' Makes two attempts, each on a fresh Login after Limpia: an unknown name, and a user stored
    ''' with ACTIVO 0. Neither attempt closes with OK, and each leaves one message naming the
    ''' reason.
    ''' </summary>
    <Fact>
    Public Sub Login_rechaza_usuario_desconocido_o_bloqueado()
        Consulta("INSERT INTO USUARIO (Nombre, Usuario, IdPerfil, ACTIVO) VALUES ('Bloqueado', 'bloqueado', 1, 0)")
        EnUI(Sub()
                 For Each nombre In {"nadie", "bloqueado"}
                     Limpia()
                     Dim acceso As New Login
                     acceso.Show()
                     acceso.txtUsuario.Text = nombre
                     acceso.btnAceptar.PerformClick()
                     Assert.NotEqual(DialogResult.OK, acceso.DialogResult)
                     acceso.Close()
                     Assert.Contains(If(nombre = "nadie", "no está registrado", "está bloqueado"), Mensajes.Single())
                 Next
             End Sub)
    End Sub

    ''' <summary>
    ''' Only the user name is typed before accepting. After login, the shared varUsuario must hold
    ''' the user's id. The status bar must show the user name in panel 0 and the full name in panel
    ''' 2.
    ''' </summary>
    <Fact>
    Public Sub Usuario_registrado_llega_a_FrmPrincipal_con_su_barra()
        EnUI(Sub()
                 Limpia()
                 Dim acceso As New Login
                 acceso.Show()
                 acceso.txtUsuario.Text = "admin"
                 acceso.btnAceptar.PerformClick()
                 Assert.Equal(DialogResult.OK, acceso.DialogResult)
                 Dim principal As New FrmPrincipal
                 principal.Show()
                 Application.DoEvents()
                 Dim admin = Consulta("SELECT idUSUARIO, Nombre FROM USUARIO WHERE Usuario = 'admin'").Rows(0)
                 Assert.Equal(CInt(admin("idUSUARIO")), clsVaribles.varUsuario)
                 Assert.Equal("admin", principal.sbInformacion.Panels(0).Text)
                 Assert.Equal(CStr(admin("Nombre")), principal.sbInformacion.Panels(2).Text)
                 Assert.Contains(principal.mnuPrincipal.Items.Cast(Of ToolStripMenuItem), Function(m) m.Text = "Seguridad")
                 Assert.Empty(Mensajes)
                 principal.Close()
             End Sub)
    End Sub

    ''' <summary>
    ''' Saves the connection settings and tests them, then opens a new form to read them back.
    ''' </summary>
    <Fact>
    Public Sub Configuracion_guardada_se_lee_de_vuelta_y_conecta()
        EnUI(Sub()
                 Limpia()
                 Dim config As New frmConfiguracion
                 config.Show()
                 config.cboServidorDB.Text = "SQL Server"
                 config.txtServidorDB.Text = Servidor
                 config.txtBaseDatos.Text = BaseDatos
                 config.txtUsuario.Text = Usuario
                 config.txtPassword.Text = Password
                 config.btnGrabar.PerformClick()
                 config.btnProbar.PerformClick()
                 config.Close()
                 Assert.Equal({"Configuración Guardada", "Conexión a la Base de datos exitosa"}, Mensajes.ToArray())
                 ' The stored password differs from the typed one, yet the new form shows the
                 ' typed one. So it is transformed on save and restored on load.
                 Assert.NotEqual(Password, GetSetting("ZenleRioAgro", "Conexion", "Password"))

                 Dim leida As New frmConfiguracion
                 leida.Show()
                 Assert.Equal({"SQL Server", Servidor, BaseDatos, Usuario, Password}, {leida.cboServidorDB.Text, leida.txtServidorDB.Text, leida.txtBaseDatos.Text, leida.txtUsuario.Text, leida.txtPassword.Text})
                 leida.Close()
                 ' The connection string must carry the same server, database, password and user
                 ' id.
                 Dim cadena = New LeeEditorRegistro().cad("Conexion")
                 Assert.Contains("data source=" & Servidor & ";initial catalog=" & BaseDatos & ";password=" & Password & ";", cadena)
                 Assert.Contains("user id=" & Usuario & ";", cadena)
             End Sub)
    End Sub

    ' Every screen queries through clsComplejo, often on a new instance per query.
    <Fact>
    Public Sub Consultas_cierran_su_conexion_y_cuentan_solo_sus_filas()
        ' Calls each query method on one instance, and the connection must be closed after each
        ' call. Two counts in a row must both be 1, so one count does not add to the next.
        EnUI(Sub()
                 Limpia()
                 Dim c As New clsComplejo
                 c.fdtDataSet("SELECT 1")
                 Assert.Equal(ConnectionState.Closed, c.cn.State)
                 c.fdtDataTable("SELECT 1")
                 Assert.Equal(ConnectionState.Closed, c.cn.State)
                 Assert.Equal({1, 1}, {c.fiCuantosRegistros("SELECT 1"), c.fiCuantosRegistros("SELECT 1")})
                 Assert.Equal(ConnectionState.Closed, c.cn.State)
                 Assert.Empty(Mensajes)
             End Sub)
    End Sub
End Class
