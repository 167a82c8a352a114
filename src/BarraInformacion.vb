''' <summary>
''' Fills a six-panel status bar from the stored procedure spcbDatosUsuario, run for My.User.Name
''' with single quotes doubled. It writes the passed user, the Nombre and NombrePerfil fields,
''' today's date, and dmModulo's server and database. A failed query shows its message and leaves
''' the bar untouched.
''' </summary>
Module BarraInformacion

    Public Sub DatosBarra(ByVal Barra As System.Windows.Forms.StatusBar, ByVal usuario As String)
        Dim Funciones As New Command
        Try
            Funciones.spsql = "spcbDatosUsuario '" & Replace(My.User.Name, "'", "''") & "'"
            Funciones.Lee(Funciones.spsql)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub

        End Try
        Try
            Barra.Panels(0).Text = usuario
            Barra.Panels(2).Text = Funciones.dtReader.Item("Nombre")
            Barra.Panels(1).Text = Funciones.dtReader.Item("NombrePerfil")
            Barra.Panels(3).Text = Today
            Barra.Panels(4).Text = dmModulo._Servidor
            Barra.Panels(5).Text = dmModulo._DB
        Finally
            Funciones.dtReader.Close()
        End Try

    End Sub

End Module
