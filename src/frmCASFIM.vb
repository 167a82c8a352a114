''' <summary>
''' Maintains the Activo flag of rows in cat_CASFIM_ext through a grid and a small edit panel.
''' Loading the form clears and locks the controls, then fills GridMaster with the table's rows.
''' Double-clicking a row copies its Clave into idName and its name and flag into the controls, and
''' Editar then unlocks the checkbox and OK. OK checks that a name is loaded, runs an UPDATE keyed
''' on idName that changes only Activo, then clears the controls and reloads the grid. idName is the
''' only link between the chosen row and the update, so a double click must come before saving.
''' </summary>
Public Class frmCASFIM
    'Declaración de Variables
    Dim opcion As Boolean
    ''' <summary>
    ''' Holds the Clave of the row last double-clicked; Guardar uses it as the WHERE key, and
    ''' Limpiar does not reset it.
    ''' </summary>
    Dim idName As String

    '**********************************************
    '*Load Form
    '**********************************************
    Private Sub frmCASFIM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Iniciar already shows its own exceptions, so this handler only sees failures outside
            ' its Try block.
            Iniciar()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True whenever it finishes, because Resultado is set after the Try block whether or
    ''' not a step failed.
    ''' </summary>
    Private Function Iniciar() As Boolean
        Dim Resultado As Boolean = False
        Try
            Limpiar()
            llenarGrid()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Resultado = True
        Return Resultado
    End Function

    ''' <summary>
    ''' Puts the panel back in its locked, empty state; since txtNombre is emptied here,
    ''' ValidarDatos rejects a save until another row is double-clicked.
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

    'Llena el Grid Maestro
    Private Function llenarGrid() As Boolean
        Dim Resultado As Boolean = False
        Try
            Dim catalogos As New ClassCatalogos
            ' The grid is read-only, so a row can be changed only through the panel and Guardar.
            GridMaster.AllowUpdate = False
            catalogos.LlenaGrid("select Clave,RazonSocial,Siglas,Activo from cat_CASFIM_ext", GridMaster)
            ' Columns 0 to 3 follow the select order: Clave, RazonSocial, Siglas, Activo.
            GridMaster.Splits(0).DisplayColumns(0).AutoSize()
            GridMaster.Splits(0).DisplayColumns(1).AutoSize()
            GridMaster.Splits(0).DisplayColumns(2).AutoSize()
            GridMaster.Splits(0).DisplayColumns(3).AutoSize()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Resultado = True
        Return Resultado
    End Function

    '***********************************************
    ';Botones del Formulario
    '***********************************************
    'Cerrar
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    'Nueva casfim
    Private Sub BtnAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Limpiar()
        habilitar()
        ' Set after Limpiar because Limpiar resets opcion to False.
        opcion = True
    End Sub

    'Habilita los controles 
    Private Function habilitar() As Boolean
        Dim Resultado As Boolean = False
        Try
            chkActivo.Enabled = True
            BtnOk.Enabled = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Resultado = True
        Return Resultado
    End Function

    '***********************************************
    ';EVENTOS DE GRIDMASTER
    '***********************************************
    '-----------------------------------------------------------------------------------------------------
    'DoubleClick sobre el grid para que extraiga los valores de la fila actual a los controles.
    '-----------------------------------------------------------------------------------------------------
    Private Sub GridMaster_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridMaster.DoubleClick
        llenarDatos()
    End Sub
    Private Function llenarDatos() As Boolean
        Dim Resultado As Boolean = False
        Try
            ' Reads the current row by column position, so these indexes depend on the select
            ' order in llenarGrid: 0 is Clave, 1 is RazonSocial, 3 is Activo.
            idName = GridMaster.Columns(0).Value
            txtNombre.Text = GridMaster.Columns(1).Value
            chkActivo.Checked = GridMaster.Columns(3).Value
            BtnEditar.Enabled = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Resultado = True
        Return Resultado
    End Function
    '***********************************************
    ';Eventos de los botones
    '***********************************************

    'Habilita la edición de contenidos en los controles
    Private Sub BtnEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditar.Click
        ' Marks the edit as a change to the loaded row rather than a new entry; habilitar unlocks
        ' only the checkbox and OK.
        opcion = False
        habilitar()
    End Sub

    '-----------------------------------------------------------------------------------------------------
    'Llama a la acción de guardar los datos...
    '-----------------------------------------------------------------------------------------------------
    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Guardar()
    End Sub

    '-----------------------------------------------------------------------------------------------------
    'Función para el control de la acción de Actualizar
    '-----------------------------------------------------------------------------------------------------
    Private Function Guardar() As Boolean
        Dim ok As Boolean = False
        Dim complejo As New clsComplejo
        Try
            'Validamos Datos
            If (ValidarDatos()) Then
                Dim msg As String
                'variables temporales
                Dim Nombre As String = txtNombre.Text.Trim
                ' CheckState converts to Unchecked 0, Checked 1 or Indeterminate 2, so the stored
                ' flag is 0 or 1 unless the box is three-state.
                Dim Activo As Integer = chkActivo.CheckState

                'Actualizar
                msg = "UPDATE cat_CASFIM_ext SET "
                ' Only Activo is written; the name in txtNombre is never saved. Single quotes in
                ' the key are doubled, so a Clave of A'B becomes 'A''B' in the statement.
                msg = msg & "Activo = " & Activo & " WHERE Clave ='" & Replace(idName, "'", "''") & "'"
                'Ejecutamos el query
                complejo.sbGuardaModifica(msg)
                ' Reached only if sbGuardaModifica returns without throwing; otherwise the catch
                ' shows the error and the panel and grid are left as they were.
                MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                'Limpiamos
                Limpiar()
                'Llenamos el Grid
                llenarGrid()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' ok is True even when validation fails or the update throws, so the return value does not
        ' tell whether anything was saved.
        ok = True
        Return ok
    End Function

    '-----------------------------------------------------------------------------------------------------
    'Función para validar la Captura del Nombre
    '-----------------------------------------------------------------------------------------------------
    Private Function ValidarDatos() As Boolean
        Dim Resultado As Boolean = False
        Try
            ' Trim makes a name of only spaces count as empty.
            If txtNombre.Text.Trim = "" Then
                MessageBox.Show("Es Necesario Introducir el Nombre ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Leaves with Resultado still False, so Guardar skips the update.
                Exit Function
            End If
            Resultado = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return Resultado
    End Function

End Class
