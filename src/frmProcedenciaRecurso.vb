''' <summary>
''' Maintains the CAT_PROCEDENCIARECURSO catalog through a read-only grid and a small edit panel.
''' Loading clears and disables the inputs, then refills the grid from the table. Add clears the
''' panel, enables it and sets opcion to True. Double-clicking a row copies its id, name and active
''' flag into the form and enables Edit, which enables the inputs with opcion False. OK validates
''' the name, then builds an INSERT or an UPDATE keyed on idName according to opcion, passes it to
''' clsComplejo.sbGuardaModifica, and then clears the form and reloads the grid.
''' </summary>
Public Class frmProcedenciaRecurso

    ''' <summary>
    ''' True means the next save inserts a new row. False means it updates the row whose id is held
    ''' in idName.
    ''' </summary>
    Dim opcion As Boolean
    ''' <summary>
    ''' Holds the id from column 0 of the last double-clicked row and is read only by the UPDATE's
    ''' WHERE clause.
    ''' </summary>
    Dim idName As Integer

    Private Sub frmProcedenciaRecurso_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Iniciar()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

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
    ''' Makes the panel read-only again and sets opcion back to False, so OK stays disabled until
    ''' Add or Edit enables it.
    ''' </summary>
    Private Function Limpiar() As Boolean
        Dim resultado As Boolean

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
        Return resultado
    End Function

    Private Function llenarGrid() As Boolean
        Dim resultado As Boolean = False

        Try
            Dim cat As New ClassCatalogos
            ' The grid cannot be edited directly, so all changes go through the text box and check
            ' box.
            GridMaster.AllowUpdate = False
            cat.LlenaGrid("select * from CAT_PROCEDENCIARECURSO", GridMaster)
            ' Sizing columns 0 to 2 assumes the query returns at least three columns, in the order
            ' id, name and active, which llenarDatos also relies on.
            GridMaster.Splits(0).DisplayColumns(0).AutoSize()
            GridMaster.Splits(0).DisplayColumns(1).AutoSize()
            GridMaster.Splits(0).DisplayColumns(2).AutoSize()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        resultado = True
        Return resultado
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub BtnAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAgregar.Click
        Limpiar()
        habilitar()
        ' This must come after Limpiar, which resets opcion to False.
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

    Private Function llenarDatos() As Boolean
        Dim resultado As Boolean = False

        Try
            ' The values come from the grid's current row: column 0 is the id, column 1 the name
            ' and column 2 the active flag.
            idName = GridMaster.Columns(0).Value
            txtNombre.Text = GridMaster.Columns(1).Value
            chkActivo.Checked = GridMaster.Columns(2).Value
            BtnEditar.Enabled = True
            ' A double-click alone leaves the inputs disabled, so Edit must be pressed before
            ' changes can be saved.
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
        Dim clase As New clsComplejo
        Dim QUERY As String

        Try
            If ValidarDatos() Then
                ' Doubling single quotes keeps the name inside the SQL string literal, so O'Brien
                ' becomes O''Brien.
                Dim nombre As String = txtNombre.Text.Trim.Replace("'", "''")
                ' CheckState converts to an integer, so Unchecked stores 0 and Checked stores 1.
                Dim ACTIVO As Integer = chkActivo.CheckState

                If opcion = True Then
                    QUERY = "INSERT INTO CAT_PROCEDENCIARECURSO(PROCEDENCIARECURSO,ACTIVO) "
                    QUERY = QUERY & " VALUES ('" & nombre & "', " & ACTIVO & ")"
                Else
                    QUERY = "UPDATE CAT_PROCEDENCIARECURSO SET PROCEDENCIARECURSO ='" & nombre & "',"
                    QUERY = QUERY & "ACTIVO = " & ACTIVO & " WHERE IDPROCEDENCIARECURSO =" & idName
                End If

                clase.sbGuardaModifica(QUERY)
                MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Clearing first and then reloading shows the saved change and returns the form to
                ' its idle state.
                Limpiar()
                llenarGrid()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        resultado = True
        Return resultado
    End Function

    Private Function ValidarDatos() As Boolean
        Dim resultado As Boolean = False

        Try
            ' A name made only of spaces trims to "" and is rejected like an empty one.
            If txtNombre.Text.Trim = "" Then
                MessageBox.Show("Es Necesario Introducir el Nombre ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return resultado
            End If

            resultado = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Return resultado
    End Function
End Class
