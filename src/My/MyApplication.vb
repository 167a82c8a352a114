Namespace My
    ''' <summary>
    ''' Start of the program: the splash, the login, then the main form.
    ''' </summary>
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateSplashScreen()
            Me.SplashScreen = New logo
        End Sub

        Protected Overrides Function OnStartup(ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) As Boolean
            ' The splash is shown for its minimum time and taken away before the login.
            System.Threading.Thread.Sleep(Me.MinimumSplashScreenDisplayTime)
            Me.HideSplashScreen()
            Dim acceso As New Login
            e.Cancel = acceso.ShowDialog() <> DialogResult.OK
            System.Windows.Forms.Application.AddMessageFilter(New SalidaDeDataGrid)
            Return MyBase.OnStartup(e)
        End Function

        ''' <summary>
        ''' Mono's DataGrid keeps its old columns when its DataSource is set to Nothing (the screens' Refrescar), so a press
        ''' into it starts an edit of a cell (on taking the focus, or on the cell) or a sort (on a header) with no list
        ''' manager, which throws; on Windows that press does nothing. Here such a press (or the second of a double-click)
        ''' is kept from the grid, which so does not take the focus either: Mono's would start that edit on entering.
        ''' Mono's DataGrid.OnLeave ends the current edit of its list manager without asking whether it has one, and
        ''' redraws the header of its current row without asking whether it has rows; so leaving a grid with no DataSource,
        ''' or one bound to no rows, throws. A click on another control moves the focus inside that control's mouse-down,
        ''' before the control takes the press, so the fault dropped the click. Here the clicked control takes the focus
        ''' before the press reaches it, a fault thrown inside the grid is passed over, and the press does its job.
        ''' </summary>
        Private Class SalidaDeDataGrid
            Implements IMessageFilter

            Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
                Const WM_LBUTTONDOWN As Integer = &H201, WM_LBUTTONDBLCLK As Integer = &H203
                If m.Msg <> WM_LBUTTONDOWN AndAlso m.Msg <> WM_LBUTTONDBLCLK Then Return False
                Dim destino = Control.FromHandle(m.HWnd)
                If TypeOf destino Is DataGrid AndAlso CType(destino, DataGrid).DataSource Is Nothing Then Return True
                Dim forma = If(destino Is Nothing, Nothing, destino.FindForm())
                Dim grid = If(forma Is Nothing, Nothing, TryCast(forma.ActiveControl, DataGrid))
                If grid IsNot Nothing AndAlso (grid.DataSource Is Nothing OrElse grid.BindingContext(grid.DataSource, grid.DataMember).Count = 0) AndAlso grid IsNot destino AndAlso Not grid.Contains(destino) AndAlso destino.CanSelect Then
                    Try
                        destino.Select()
                    Catch ex As Exception When EnDataGrid(ex)
                    End Try
                End If
                Return False
            End Function
        End Class

        ' Windows reports a fault the screens leave uncaught and goes on. Mono's DataGrid throws where Windows' does nothing
        ' when a grid with no list, or an empty one, is reached: on leaving it (a click is saved by SalidaDeDataGrid; the
        ' keyboard still comes here), on entering one left with no DataSource (its column style starts an edit with no list
        ' manager), and on entering or moving by a key in one with no rows (it reads the first of its rows). So a fault
        ' thrown inside Mono's DataGrid or one of its column styles is passed over; one thrown in the program's own code (or
        ' anywhere else) is shown.
        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            e.ExitApplication = False
            If Not EnDataGrid(e.Exception) Then MsgBox(e.Exception.Message, MsgBoxStyle.Critical)
        End Sub

        ' Whether a fault was thrown inside Mono's DataGrid or one of its column styles.
        Private Shared Function EnDataGrid(ByVal ex As Exception) As Boolean
            Dim sitio = If(ex.TargetSite Is Nothing, Nothing, ex.TargetSite.DeclaringType)
            Return sitio Is GetType(DataGrid) OrElse GetType(DataGridColumnStyle).IsAssignableFrom(sitio)
        End Function

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = New FrmPrincipal
        End Sub
    End Class
End Namespace
