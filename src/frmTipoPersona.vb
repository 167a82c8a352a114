''' <summary>
''' Maintains the CAT_TIPOPERSONA catalog through a grid and an edit panel. On load, the panel is
''' cleared and locked, and the grid is filled with every row of the table. Add, or a grid
''' double-click followed by Edit, unlocks the fields. OK then validates them and runs an INSERT or
''' an UPDATE, chosen by the shared flag opcion, with idName holding the key of the last
''' double-clicked row. After a successful save the panel is reset and the grid reloaded.
''' </summary>
Public Class frmTipoPersona
    ''' <summary>
    ''' True means OK inserts a new row and False means it updates the row in idName. Limpiar,
    ''' llenarDatos and BtnEditar all set it False, so only BtnAgregar turns insert mode on.
    ''' </summary>
    Private opcion As Boolean
    ''' <summary>
    ''' Key read from column 0 of the last double-clicked grid row, used in the UPDATE's WHERE
    ''' clause.
    ''' </summary>
    Private idName As Integer
    Private Sub frmTipoPersona_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Iniciar()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Function Iniciar() As Boolean
        Iniciar = False
        Try
            Limpiar()
            llenarGrid()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Iniciar = True
    End Function
    ''' <summary>
    ''' Clears and locks every input and both the OK and Edit buttons, and returns to update mode.
    ''' Nothing can be saved until Add, or a double-click plus Edit, unlocks the fields again.
    ''' </summary>
    Private Function Limpiar() As Boolean
        Try
            txtNombre.Enabled = False
            txtNombre.Text = ""

            chkActivo.Enabled = False
            chkActivo.Checked = False

            txtAlias.Enabled = False
            txtAlias.Text = ""

            txtCalif.Enabled = False
            txtCalif.Text = ""

            BtnOk.Enabled = False
            BtnEditar.Enabled = False
            opcion = False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function
    Private Function llenarGrid() As Boolean
        llenarGrid = False
        Try
            Dim obj As New ClassCatalogos
            GridMaster.AllowUpdate = False
            obj.LlenaGrid("select * from CAT_TIPOPERSONA", Me.GridMaster)
            ' Sizes the first five columns, the ones llenarDatos reads as key, name, alias, rating
            ' and moral flag.
            GridMaster.Splits(0).DisplayColumns(0).AutoSize()
            GridMaster.Splits(0).DisplayColumns(1).AutoSize()
            GridMaster.Splits(0).DisplayColumns(2).AutoSize()
            GridMaster.Splits(0).DisplayColumns(3).AutoSize()
            GridMaster.Splits(0).DisplayColumns(4).AutoSize()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        llenarGrid = True
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub BtnAgregar_Click(sender As Object, e As EventArgs) Handles BtnAgregar.Click
        Limpiar()
        habilitar()
        ' Set after Limpiar, which would otherwise reset it to False.
        opcion = True
    End Sub
    Private Function habilitar() As Boolean
        habilitar = False
        Try
            txtNombre.Enabled = True
            chkActivo.Enabled = True
            txtCalif.Enabled = True
            txtAlias.Enabled = True
            BtnOk.Enabled = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        habilitar = True
    End Function

    Private Sub GridMaster_DoubleClick(sender As Object, e As EventArgs) Handles GridMaster.DoubleClick
        llenarDatos()
    End Sub
    Private Function llenarDatos() As Boolean
        llenarDatos = False
        Try
            idName = CInt(Me.GridMaster.Columns(0).Value)
            txtNombre.Text = CStr(GridMaster.Columns(1).Value)
            txtAlias.Text = CStr(GridMaster.Columns(2).Value)
            txtCalif.Text = CStr(GridMaster.Columns(3).Value)
            ' A DBNull flag becomes 0, so CBool yields False instead of failing on the null.
            chkActivo.Checked = CBool(IIf(IsDBNull(GridMaster.Columns(4).Value), 0, GridMaster.Columns(4).Value))
            BtnEditar.Enabled = True
            opcion = False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        llenarDatos = True
    End Function

    ''' <summary>
    ''' Keeps update mode and unlocks the fields loaded by llenarDatos, so OK updates the row whose
    ''' key it stored.
    ''' </summary>
    Private Sub BtnEditar_Click(sender As Object, e As EventArgs) Handles BtnEditar.Click
        opcion = False
        habilitar()

    End Sub

    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        Guardar()
    End Sub
    Private Function Guardar() As Boolean
        Guardar = False
        Dim obj As New clsComplejo
        Dim sql As String
        Try
            If Me.ValidarDatos() = True Then
                ' Single quotes are doubled so the text stays inside the SQL string literals built
                ' below. The numbers are concatenated without quotes.
                Dim strNombre As String = txtNombre.Text.Trim.Replace("'", "''")
                ' CheckState converts to 0 for unchecked and 1 for checked, and that value is
                ' stored in MORAL.
                Dim chActivo As Integer = CInt(chkActivo.CheckState)
                Dim strAlias As String = txtAlias.Text.Trim.Replace("'", "''")
                ' Empty text has already been rejected and the KeyPress filter admits only digits,
                ' so this normally parses. A digit string past Integer range, such as 9999999999,
                ' raises an overflow that the Catch shows.
                Dim iCalif As Integer = CInt(txtCalif.Text.Trim)

                If opcion = True Then
                    'INSERT
                    sql = "INSERT INTO CAT_TIPOPERSONA(TIPOPERSONA,ALIAS,CALRIESGO,MORAL) "
                    sql += " VALUES ('" & strNombre & "','" & strAlias & "'," & iCalif & "," & chActivo & ")"
                Else
                    'UPDATE
                    sql = "UPDATE CAT_TIPOPERSONA SET TIPOPERSONA ='" & strNombre & "',ALIAS ='" & strAlias & "',"
                    sql += "CALRIESGO =" & iCalif & ",MORAL = " & chActivo & " WHERE IDTIPOPERSONA =" & idName
                End If
                obj.sbGuardaModifica(sql)
                MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Reset runs only after sbGuardaModifica returns; if it throws, the Catch leaves
                ' the typed values in place for correction.
                Limpiar()
                llenarGrid()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try
        Guardar = True

    End Function
    ''' <summary>
    ''' Checks name, alias and rating in that order, shows a message for the first empty one and
    ''' returns False. It returns True only when all three have text.
    ''' </summary>
    Private Function ValidarDatos() As Boolean
        ValidarDatos = False
        Try

            If txtNombre.Text.Trim = "" Then
                MessageBox.Show("Es Necesario Introducir el Nombre ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
            If txtAlias.Text.Trim = "" Then
                MessageBox.Show("Es Necesario Introducir el Alias ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
            If txtCalif.Text.Trim = "" Then
                MessageBox.Show("Es Necesario Introducir la Calificación ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
            ValidarDatos = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function
    Private Sub txtCalif_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCalif.KeyPress
        ' Lets backspace (code 8) through and blocks every other key outside codes 48 to 57, the
        ' ASCII digits 0 to 9.
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub
End Class
