''' <summary>
''' Maintains the CAT_TIPODOMICILIO catalogue through a grid and a single text box. On load, the
''' form clears its inputs and fills the grid with every row of the table. Add sets opcion to True
''' so Ok issues an INSERT. Double-clicking a row loads its key into idName and its description into
''' txtNombre, and Edit then re-enables the box so Ok issues an UPDATE for that key. After a
''' successful save, the inputs are reset and the grid is reloaded.
''' </summary>
Public Class frmTipoDomicilio

    ''' <summary>
    ''' True makes the next save insert a new row, and False makes it update the row keyed by
    ''' idName. Only BtnAgregar_Click sets it to True.
    ''' </summary>
    Private opcion As Boolean
    ''' <summary>
    ''' Key taken from column 0 of the last double-clicked row. Limpiar does not reset it, so an
    ''' update targets the last row loaded.
    ''' </summary>
    Private idName As Integer

    Private Sub frmTipoDomicilio_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Iniciar()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Function Iniciar() As Boolean
        Dim result As Boolean = False
        Try
            Limpiar()
            llenarGrid()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        result = True
        Return result
    End Function

    Private Function Limpiar() As Boolean
        Try
            ' Disabling the box and the Ok button forces the user to choose Add or Edit before
            ' saving.
            txtNombre.Enabled = False
            txtNombre.Text = ""
            BtnOk.Enabled = False
            BtnEditar.Enabled = False
            opcion = False

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function

    Private Function llenarGrid() As Boolean
        Dim result As Boolean = False
        Try
            Dim cat As New ClassCatalogos
            ' The grid is display-only, and changes reach the table only through Guardar's SQL.
            GridMaster.AllowUpdate = False
            cat.LlenaGrid("select * from CAT_TIPODOMICILIO", GridMaster)
            GridMaster.Splits(0).DisplayColumns(0).AutoSize()
            GridMaster.Splits(0).DisplayColumns(1).AutoSize()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        result = True
        Return result
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub BtnAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAgregar.Click
        ' Limpiar must run before opcion is set, because Limpiar resets opcion to False.
        Limpiar()
        habilitar()
        opcion = True
    End Sub

    Private Function habilitar() As Boolean
        Dim result As Boolean = False
        Try

            txtNombre.Enabled = True

            BtnOk.Enabled = True

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        result = True
        Return result
    End Function

    Private Sub GridMaster_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaster.DoubleClick
        llenarDatos()
    End Sub
    Private Function llenarDatos() As Boolean
        Dim result As Boolean = False
        Try

            ' Column 0 is read as the numeric key and column 1 as the description.
            idName = CInt(GridMaster.Columns(0).Value)
            txtNombre.Text = CStr(GridMaster.Columns(1).Value)

            Me.BtnEditar.Enabled = True
            opcion = False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        result = True
        Return result
    End Function

    Private Sub BtnEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditar.Click
        opcion = False
        habilitar()
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Guardar()
    End Sub

    Private Function Guardar() As Boolean
        Dim result As Boolean = False
        Dim dataCliente As New clsComplejo
        Try
            If ValidarDatos() Then
                Dim sql As String
                ' Doubling apostrophes keeps the text inside the SQL literal. For example, O'Neil
                ' becomes O''Neil.
                Dim Nombre As String = txtNombre.Text.Trim.Replace("'", "''")
                If opcion = True Then
                    sql = "INSERT INTO CAT_TIPODOMICILIO(DESCRIPCION)"
                    sql = sql + "VALUES ('" + Nombre + "')"
                Else
                    sql = "UPDATE CAT_TIPODOMICILIO SET DESCRIPCION ='" + Nombre + "'"
                    sql = sql + " WHERE IDTIPODOMICILIO =" + CStr(idName)
                End If
                dataCliente.sbGuardaModifica(sql)
                MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Clearing and reloading after the save shows the new or changed row and disables
                ' the inputs again.
                Limpiar()
                llenarGrid()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        result = True
        Return result
    End Function

    Private Function ValidarDatos() As Boolean
        Dim result As Boolean = False
        Try
            ' Whitespace-only input such as "   " trims to empty and is rejected. Exit Try skips
            ' setting result, so False is returned.
            If txtNombre.Text.Trim = "" Then
                MessageBox.Show("Es Necesario Introducir el Nombre ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Try
            End If
            result = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return result
    End Function

End Class
