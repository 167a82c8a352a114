' Edits the database connection settings kept in the application's registry section through the VB
' GetSetting and SaveSetting functions. On load, the saved values go into the shared objConexion
' object and from there into the controls. After that, each text box's change handler and the
' combo's selection handler copy the value back, so the object holds what the form shows. Saving
' runs Valida_C first and writes nothing unless every field is filled. A successful save reveals
' the test button, which builds a connection from the same object and runs a count query.
Imports System.Data.SqlClient
Partial Public Class frmConfiguracion
    ''' <summary>
    ''' Shared state for the form: filled from the registry on load, updated by the change handlers,
    ''' checked and saved by btnGrabar, and read by btnProbar.
    ''' </summary>
    Dim objConexion As New ConexionNET

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Fills the server-type list, then reads the saved settings into objConexion before copying
    ''' them to the controls; the stored password is passed through DesEncripta, the counterpart of
    ''' the Encripta used when saving.
    ''' </summary>
    Private Sub frmConfiguracion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Carga el combo sys con profile
        Me.cboServidorDB.Items.Add("SQL Server")
        Me.cboServidorDB.Items.Add("Oracle")
        Me.cboServidorDB.Items.Add("MS Access")



        'Despliega Configuracion
        Try
            ' Each value is read by its key, since the order in which GetAllSettings returns the
            ' keys depends on the platform. With no saved configuration the values read back empty.
            objConexion.MDServidor = GetSetting("ZenleRioAgro", "Conexion", "TipoServidorMD")
            objConexion.Servidor = GetSetting("ZenleRioAgro", "Conexion", "Servidor")
            objConexion.BaseDatos = GetSetting("ZenleRioAgro", "Conexion", "BaseDatos")
            objConexion.Usuario = GetSetting("ZenleRioAgro", "Conexion", "Usuario")
            objConexion.Password = DesEncripta(GetSetting("ZenleRioAgro", "Conexion", "Password"))
        Catch
            ' Err is set by this Catch even without an exception variable; any error other than 91
            ' shows its number and description, then ends the whole application with End.
            Select Case Err.Number()
                ' Error 91 leaves the form with empty fields; with no saved configuration the values
                ' simply read back empty.
                Case 91

                Case Else
                    MsgBox(CStr(Err.Number) + ": " + Err.Description, MsgBoxStyle.Critical, Nothing)
                    End
            End Select
        End Try

        ' Assigning these texts fires the change handlers below, which write the same values back
        ' into objConexion.
        Me.cboServidorDB.Text = objConexion.MDServidor
        Me.txtBaseDatos.Text = objConexion.BaseDatos
        Me.txtServidorDB.Text = objConexion.Servidor
        Me.txtUsuario.Text = objConexion.Usuario
        Me.txtPassword.Text = objConexion.Password

    End Sub

    Private Sub btnGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGrabar.Click

        ' Valida_C shows its own message and moves the focus, so a failed check needs no handling
        ' here.
        If Valida_C() Then
            'Graba en el Registro de Windows
            SaveSetting("ZenleRioAgro", "Conexion", "TipoServidorMD", objConexion.MDServidor)
            SaveSetting("ZenleRioAgro", "Conexion", "Servidor", objConexion.Servidor)
            SaveSetting("ZenleRioAgro", "Conexion", "BaseDatos", objConexion.BaseDatos)
            SaveSetting("ZenleRioAgro", "Conexion", "Usuario", objConexion.Usuario)
            SaveSetting("ZenleRioAgro", "Conexion", "Password", Encripta(objConexion.Password))

            MsgBox("Configuración Guardada", MsgBoxStyle.Information)
            ' The test button is made visible here after a save and hides itself when clicked, so
            ' each connection test follows a successful save.
            Me.btnProbar.Visible = True

        End If

    End Sub

    Private Sub txtServidorDB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtServidorDB.TextChanged
        objConexion.Servidor = Me.txtServidorDB.Text.ToString
    End Sub

    Private Sub txtBaseDatos_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBaseDatos.TextChanged
        objConexion.BaseDatos = Me.txtBaseDatos.Text.ToString
    End Sub

    Private Sub txtUsuario_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUsuario.TextChanged
        objConexion.Usuario = Me.txtUsuario.Text.ToString
    End Sub

    Private Sub txtPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPassword.TextChanged
        If Me.txtPassword.Text.Length = 0 Then
            Me.txtPassword.Text = ""
        End If
        objConexion.Password = Me.txtPassword.Text.ToString
    End Sub

    Private Sub cboServidorDB_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboServidorDB.SelectedIndexChanged
        objConexion.MDServidor = Me.cboServidorDB.Text.ToString
    End Sub


    ''' <summary>
    ''' Checks the fields in form order and stops at the first empty one, showing its message and
    ''' focusing its control. For example, with a server name set but no database, the database
    ''' message appears, txtBaseDatos gets the focus and False is returned. The result is True only
    ''' when all five values are non-empty.
    ''' </summary>
    Function Valida_C() As Boolean
        Dim bExiste As Boolean

        bExiste = False

        If objConexion.MDServidor = "" Then
            MsgBox("Es necesario ingresar el tipo de Servidor de BD a conectar", MsgBoxStyle.Information)
            Me.cboServidorDB.Focus()
        ElseIf objConexion.Servidor = "" Then
            MsgBox("Es necesario ingresar el Nombre del Servidor de BD a conectar", MsgBoxStyle.Information)
            Me.txtServidorDB.Focus()
        ElseIf objConexion.BaseDatos = "" Then
            MsgBox("Es necesario ingresar el Nombre de la base de datos conectar", MsgBoxStyle.Information)
            Me.txtBaseDatos.Focus()
        ElseIf objConexion.Usuario = "" Then
            MsgBox("Es necesario ingresar el Nombre del USUARIO de BD a ser conectado", MsgBoxStyle.Information)
            Me.txtUsuario.Focus()
        ElseIf objConexion.Password = "" Then
            MsgBox("Es necesario ingresar el PASSWORD correspondiente al USUARIO de BD a ser conectado", MsgBoxStyle.Information)
            Me.txtPassword.Focus()
        Else
            bExiste = True
        End If


        Return bExiste

    End Function

    Private Sub btnProbar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProbar.Click
        Dim objHConexion As New SqlConnection
        Dim objHDataAdapter As New SqlDataAdapter
        Dim objHDataSet As New DataSet

        Dim connString As String
        Dim contador As Integer

        Me.btnProbar.Visible = False

        Try
            ' For the SQL Server choice, the connection string is assembled from the server,
            ' database, user and password held in objConexion.
            If objConexion.MDServidor = "SQL Server" Then
                connString = "data source=" & objConexion.Servidor & ";initial catalog=" & _
                objConexion.BaseDatos & ";password=" & objConexion.Password & _
                ";persist security info=True;user id=" & objConexion.Usuario & ";workstation id=;packet size=4096"
            End If
            objHConexion.ConnectionString = connString

            objHConexion.Open()
            ' Counting the rows of USUARIO acts as a probe: the query succeeds only if the login
            ' can open the database and read that table.
            objHDataAdapter.SelectCommand = New SqlCommand("SELECT COUNT(*)  FROM USUARIO")
            objHDataAdapter.SelectCommand.Connection = objHConexion
            objHDataAdapter.Fill(objHDataSet, "Ejemplo")
            contador = objHDataSet.Tables(0).Rows(0).Item(0)
            MsgBox("Conexión a la Base de datos exitosa")

            objHDataSet = Nothing
            objHDataAdapter = Nothing
            ' Closes the connection opened above once the count has been read.
            objHConexion.Close()
            objHConexion = Nothing

        Catch
            ' Any failure in opening, querying or reading the first cell lands here with its error
            ' number and description.
            MsgBox(CStr(Err.Number) + ": " + Err.Description + vbCr + "Fallo la conexion....Verifique sus propiedades", MsgBoxStyle.Critical, Nothing)

        End Try

    End Sub
End Class
