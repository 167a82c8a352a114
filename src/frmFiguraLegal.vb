Public Class frmFiguraLegal

    'variable de tipo boolean que me servira para agregar o modificar
    'true agrega
    'false modifica
    Dim opcion As Boolean

    'variable que contendra el id de figura legal para modificar
    Dim idName As Integer

    Private Sub frmFiguraLegal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Iniciar()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    'funcion que se encarga de llamar los metodos para iniciar el formulario
    'a su estado inicial
    Private Function Iniciar() As Boolean
        Dim accion As Boolean = False
        Try
            Limpiar()
            llenarGrid()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' The result is True even when a step failed, because errors are shown and then swallowed.
        accion = True
        Return accion
    End Function

    Private Function Limpiar() As Boolean
        Try
            txtNombre.Enabled = False
            txtNombre.Text = ""
            txtTraducion.Enabled = False
            txtTraducion.Text = ""
            BtnOk.Enabled = False
            BtnEditar.Enabled = False
            opcion = False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function

    Private Function llenarGrid() As Boolean
        Dim accion As Boolean = False
        Try
            Dim clsCatalogo As New ClassCatalogos
            ' Rows are not edited in the grid; changes go only through the text boxes and BtnOk.
            GridMaster.AllowUpdate = False
            ' Select * means the column order comes from the table. llenarDatos reads id, name and
            ' translation from positions 0, 1 and 2.
            clsCatalogo.LlenaGrid("select * from CAT_TIPOFIGURALEGAL", GridMaster)
            GridMaster.Splits(0).DisplayColumns(0).AutoSize()
            GridMaster.Splits(0).DisplayColumns(1).AutoSize()
            GridMaster.Splits(0).DisplayColumns(2).AutoSize()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        accion = True
        Return accion
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub BtnAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAgregar.Click
        ' Limpiar sets opcion back to False, so the add flag has to be set after this call.
        Limpiar()
        habilitar()
        'coloco la variable en true para indicar que estoy agregando
        opcion = True
    End Sub

    'funcion que habilita los controles de la aplicacion para la captura de informacion
    Private Function habilitar() As Boolean
        Dim accion As Boolean = False
        Try
            txtNombre.Enabled = True
            txtTraducion.Enabled = True
            BtnOk.Enabled = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        accion = True
        Return accion
    End Function

    Private Sub GridMaster_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaster.DoubleClick
        llenarDatos()
    End Sub

    'funcion que muestra en el formulario la informacion del registro seleccionado del grid
    Private Function llenarDatos() As Boolean
        Dim accion As Boolean = False
        Try
            'capturo el id de figuralegal que se selecciono del grid para posteriormente utilizarlo
            'para modificar la informacion
            idName = GridMaster.Columns(0).Value
            'coloco el nombre de la figura legal en el textbox correspondiente
            txtNombre.Text = GridMaster.Columns(1).Value
            txtTraducion.Text = GridMaster.Columns(2).Value
            BtnEditar.Enabled = True
            opcion = False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        accion = True
        Return accion
    End Function

    Private Sub BtnEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditar.Click
        'coloco false la bandera que me indica que voy a modificar
        opcion = False
        habilitar()
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Guardar()
    End Sub

    'funcion para guardar los cambios hechos a un registro
    Private Function Guardar() As Boolean
        Dim accion As Boolean = False
        Dim instruccion As String
        Dim complejo As New clsComplejo

        Try
            If ValidarDatos() = True Then
                ' Trim first, then double each single quote so a quote in the text does not end
                ' the SQL string literal; for example "O'Brien" becomes "O''Brien".
                Dim nombreFigura As String = txtNombre.Text.Trim.Replace("'", "''")
                Dim translatino As String = txtTraducion.Text.Trim.Replace("'", "''")
                'si agrego 
                If opcion = True Then
                    instruccion = "INSERT INTO CAT_TIPOFIGURALEGAL(TIPOFIGURALEGAL,TRANSLATION) "
                    instruccion &= " VALUES ('" & nombreFigura & "', '" & translatino & "')"
                    'si modifico
                Else
                    ' idName comes from the last double-clicked row. Editar is only enabled after
                    ' llenarDatos and is disabled again by Limpiar, so the id belongs to a row
                    ' loaded since the last reset.
                    instruccion = "UPDATE CAT_TIPOFIGURALEGAL SET TIPOFIGURALEGAL ='" & nombreFigura & "',"
                    instruccion = instruccion & "TRANSLATION = '" & translatino & "' WHERE IDTIPOFIGURALEGAL =" & idName
                End If
                complejo.sbGuardaModifica(instruccion)
                MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Limpiar runs before the reload so the inputs are disabled and opcion is back to
                ' False before the saved row shows in the grid.
                Limpiar()
                llenarGrid()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        accion = True
        Return accion
    End Function

    Private Function ValidarDatos() As Boolean
        Dim accion As Boolean = False
        Try
            ' A name of only spaces is rejected because of the Trim. The translation may be empty.
            If txtNombre.Text.Trim = "" Then
                MessageBox.Show("Es Necesario Introducir el Nombre ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return accion
            End If
            accion = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return accion
    End Function
End Class
