''' <summary>
''' Form that lists the rows of CAT_TIPOCUENTAUSD in a grid and lets the user add or edit one, a
''' name plus an active flag. On load the inputs are cleared and locked, then the grid is filled.
''' Agregar unlocks the inputs for an insert. Double-clicking a row copies it into the inputs and
''' enables Editar, which unlocks them for an update. Ok validates, runs an INSERT or UPDATE through
''' clsComplejo, then clears and reloads. The fields opcion and idName carry the chosen mode and row
''' between these handlers.
''' </summary>
Public Class frmCuentasUSD

    Private Sub frmCuentasUSD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Iniciar()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Clears before loading so the inputs start locked while the grid is filled.
    ''' </summary>
    Private Function Iniciar() As Boolean
        Dim resultado As Boolean = False
        Try
            Limpiar()
            llenarGrid()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        resultado = True
        Return resultado
    End Function

    ''' <summary>
    ''' Returns the form to its read-only state. Editar comes back only through a grid double-click,
    ''' and opcion is reset to update mode.
    ''' </summary>
    Private Function Limpiar() As Boolean
        Try
            txtNombre.Enabled = False
            txtNombre.Text = ""
            chkActivo.Enabled = False
            chkActivo.Checked = False
            BtnOk.Enabled = False
            BtnEditar.Enabled = False
            opcion = False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' AllowUpdate False keeps all changes going through the form's inputs rather than in-grid
    ''' edits. The three AutoSize calls expect the query to return at least three columns.
    ''' </summary>
    Private Function llenarGrid() As Boolean
        Dim Resultado As Boolean = False
        Try
            Dim clsCatalogo As New ClassCatalogos
            GridMaster.AllowUpdate = False
            clsCatalogo.LlenaGrid("select * from CAT_TIPOCUENTAUSD", GridMaster)
            GridMaster.Splits(0).DisplayColumns(0).AutoSize()
            GridMaster.Splits(0).DisplayColumns(1).AutoSize()
            GridMaster.Splits(0).DisplayColumns(2).AutoSize()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Resultado = True
        Return Resultado
    End Function

    ''' <summary>
    ''' True means Ok inserts a new row; False means Ok updates the row whose id is in idName.
    ''' </summary>
    Dim opcion As Boolean
    ''' <summary>
    ''' Id of the row last double-clicked, used only in the UPDATE's WHERE clause.
    ''' </summary>
    Dim idName As Integer

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub BtnAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAgregar.Click
        ' Limpiar runs first because it resets opcion to False, which would undo insert mode if
        ' the order were reversed.
        Limpiar()
        habilitar()
        opcion = True
    End Sub

    Private Function habilitar() As Boolean
        Dim resultado As Boolean = False
        Try
            txtNombre.Enabled = True
            chkActivo.Enabled = True
            BtnOk.Enabled = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        resultado = True
        Return resultado
    End Function

    Private Sub GridMaster_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaster.DoubleClick
        llenarDatos()
    End Sub

    ''' <summary>
    ''' Reads the current grid row by position: column 0 is the id, 1 the name, 2 the active flag,
    ''' so the column order from select * must match.
    ''' </summary>
    Private Function llenarDatos() As Boolean
        Dim resultado As Boolean = False
        Try
            idName = CInt(GridMaster.Columns(0).Value)
            txtNombre.Text = CStr(GridMaster.Columns(1).Value)
            chkActivo.Checked = CBool(GridMaster.Columns(2).Value)
            BtnEditar.Enabled = True
            opcion = False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        resultado = True
        Return resultado
    End Function

    Private Sub BtnEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditar.Click
        opcion = False
        habilitar()
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Guardar()
    End Sub

    Private Function Guardar() As Boolean
        Dim resultado As Boolean = False
        Dim cls As New clsComplejo
        Try
            If ValidarDatos() Then
                Dim Sql As String
                ' Doubles single quotes so the name stays inside the SQL string literal, e.g. it's
                ' becomes it''s.
                Dim nombre As String = CStr(txtNombre.Text.Trim).Replace("'", "''")
                ' CheckState is 0 when unchecked and 1 when checked, so a checked box stores
                ' ACTIVO = 1.
                Dim modo As Integer = CInt(chkActivo.CheckState)
                If opcion Then
                    Sql = "INSERT INTO CAT_TIPOCUENTAUSD(TIPOCUENTAUSD,ACTIVO) "
                    Sql = Sql & " VALUES ('" & nombre & "', " & modo & ")"
                Else
                    Sql = "UPDATE CAT_TIPOCUENTAUSD SET TIPOCUENTAUSD ='" & nombre & "',"
                    Sql = Sql & "ACTIVO = " & modo & " WHERE IDTIPOCUENTAUSD =" & idName
                End If
                cls.sbGuardaModifica(Sql)
                MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Runs only after the statement succeeds. On an exception the message is shown and
                ' the inputs keep their values for another try.
                Limpiar()
                llenarGrid()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        resultado = True
        Return resultado
    End Function

    ''' <summary>
    ''' Returns False, after telling the user, when the name is empty or only spaces. Guardar then
    ''' writes nothing.
    ''' </summary>
    Private Function ValidarDatos() As Boolean
        Dim resultado As Boolean = False
        Try
            If (txtNombre.Text.Trim = "") Then
                MessageBox.Show("Es Necesario Introducir el Nombre ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
            Resultado = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return resultado
    End Function

End Class
