Imports System.Collections.Concurrent
Imports System.Data.SqlClient
Imports System.Threading

''' <summary>
''' What the tests share: the program's connection settings pointed at the SQL Server replacement,
''' one UI thread for every screen, message boxes answered and recorded, direct SQL for checks.
''' </summary>
Public Module Ambiente
    Public ReadOnly Servidor As String = "127.0.0.1," & If(Environment.GetEnvironmentVariable("SQLSERVER_PORT"), "1433")
    Public Const BaseDatos As String = "CLIENTE"
    Public Const Usuario As String = "sa"
    Public Const Password As String = "clave"

    ''' <summary>Texts of the message boxes shown since the last Limpia, in order.</summary>
    Public ReadOnly Mensajes As New List(Of String)
    ''' <summary>The answer given to the next message boxes.</summary>
    Public Respuesta As DialogResult = DialogResult.OK

    Private ReadOnly cola As New BlockingCollection(Of Action)
    Private hilo As Thread

    ''' <summary>Runs the action on the UI thread, with the session of the seeded administrator.</summary>
    Public Sub EnUI(ByVal accion As Action)
        Dim fallo As Exception = Nothing
        Dim hecho As New ManualResetEventSlim
        Inicia()
        cola.Add(Sub()
                     falloDialogo = Nothing
                     Try
                         accion()
                     Catch ex As Exception
                         fallo = ex
                     Finally
                         ' A dialog's failure came first; timers still waiting for a dialog end with the action.
                         fallo = If(falloDialogo, fallo)
                         relojes.ForEach(Sub(r) r.Dispose())
                         relojes.Clear()
                         ' Forms left open, and dialogs the program never disposes, are disposed here, on their
                         ' thread, not by the finalizer.
                         For Each f In Application.OpenForms.Cast(Of Form).ToList()
                             f.Close()
                         Next
                         For Each f In Vistas()
                             f.Dispose()
                         Next
                         hecho.Set()
                     End Try
                 End Sub)
        hecho.Wait()
        If fallo IsNot Nothing Then Throw New Exception(fallo.Message, fallo)
    End Sub

    Private falloDialogo As Exception
    Private ReadOnly relojes As New List(Of System.Windows.Forms.Timer)

    ''' <summary>Runs accion once on the first visible form of type T that cumple accepts (a dialog the code under test
    ''' opens modally), then closes it, again on the next ticks if it was still loading. EnUI rethrows what accion throws.</summary>
    Public Sub AlAbrir(Of T As Form)(ByVal accion As Action(Of T), Optional ByVal cumple As Func(Of T, Boolean) = Nothing)
        Dim reloj As New System.Windows.Forms.Timer With {.Interval = 50}
        Dim hecho As T = Nothing
        AddHandler reloj.Tick, Sub()
                                   Dim f = If(hecho, Application.OpenForms.OfType(Of T).FirstOrDefault(Function(x) x.Visible AndAlso (cumple Is Nothing OrElse cumple(x))))
                                   If f Is Nothing Then Return
                                   reloj.Stop()
                                   If hecho Is Nothing Then
                                       hecho = f
                                       Try
                                           accion(f)
                                       Catch ex As Exception
                                           falloDialogo = If(falloDialogo, ex)
                                       End Try
                                   End If
                                   If Not f.IsDisposed AndAlso f.Visible Then
                                       f.Close()
                                       reloj.Start()
                                   End If
                               End Sub
        relojes.Add(reloj)
        reloj.Start()
    End Sub

    Public Sub Limpia()
        SyncLock Mensajes
            Mensajes.Clear()
        End SyncLock
        Respuesta = DialogResult.OK
    End Sub

    Private Sub Inicia()
        SyncLock cola
            If hilo IsNot Nothing Then Return
            SaveSetting("ZenleRioAgro", "Conexion", "TipoServidorMD", "SQL Server")
            SaveSetting("ZenleRioAgro", "Conexion", "Servidor", Servidor)
            SaveSetting("ZenleRioAgro", "Conexion", "BaseDatos", BaseDatos)
            SaveSetting("ZenleRioAgro", "Conexion", "Usuario", Usuario)
            SaveSetting("ZenleRioAgro", "Conexion", "Password", CLIENTE.Encripta(Password))
            cola.Add(AddressOf Entra)
            hilo = New Thread(AddressOf Bucle)
            hilo.SetApartmentState(ApartmentState.STA)
            hilo.IsBackground = True
            hilo.Start()
        End SyncLock
    End Sub

    Private Sub Bucle()
        Dim reloj As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler reloj.Tick, AddressOf CierraMensajes
        reloj.Start()
        For Each accion In cola.GetConsumingEnumerable()
            accion()
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>Logs in as the seeded administrator through the program's own Login.</summary>
    Private Sub Entra()
        Dim acceso As New CLIENTE.Login
        acceso.Show()
        acceso.txtUsuario.Text = "admin"
        acceso.btnAceptar.PerformClick()
        acceso.Close()
    End Sub

    Private ReadOnly abiertas As New HashSet(Of Form)

    ' The forms seen open since the last call.
    Private Function Vistas() As List(Of Form)
        abiertas.UnionWith(Application.OpenForms.Cast(Of Form))
        Dim lista = abiertas.ToList()
        abiertas.Clear()
        Return lista
    End Function

    Private Sub CierraMensajes(ByVal sender As Object, ByVal e As EventArgs)
        abiertas.UnionWith(Application.OpenForms.Cast(Of Form))
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType.Name = "MessageBoxForm" Then
                Dim texto = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)
                SyncLock Mensajes
                    Mensajes.Add(CStr(texto))
                End SyncLock
                f.DialogResult = Respuesta
            End If
        Next
    End Sub

    ''' <summary>Rows of a query run directly against the test database.</summary>
    Public Function Consulta(ByVal sql As String, ByVal ParamArray valores() As Object) As DataTable
        Using cn As New SqlConnection("data source=" & Servidor & ";initial catalog=" & BaseDatos & ";user id=" & Usuario & ";password=" & Password)
            Dim cmd As New SqlCommand(sql, cn)
            For i As Integer = 0 To valores.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, valores(i))
            Next
            Dim dt As New DataTable
            cn.Open()
            dt.Load(cmd.ExecuteReader())
            Return dt
        End Using
    End Function

    ''' <summary>Calls a control's protected event raiser (OnClick, OnDoubleClick...) as the user's action does.</summary>
    Public Sub Invoca(ByVal control As Object, ByVal metodo As String, ByVal e As EventArgs)
        control.GetType().GetMethod(metodo, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(control, {e})
    End Sub

    Public Sub DobleClic(ByVal c As Control)
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>Raises a ToolBar's ButtonClick for one of its buttons, as a click does.</summary>
    Public Sub Pulsa(ByVal barra As ToolBar, ByVal boton As ToolBarButton)
        GetType(ToolBar).GetMethod("OnButtonClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(barra, {New ToolBarButtonClickEventArgs(boton)})
    End Sub
End Module
