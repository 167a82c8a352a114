Option Strict Off
Option Explicit On
''' <summary>
''' Maintains the CAT_DESTINORECURSO catalog from a grid and two input controls. Loading and each
''' successful save reset the inputs and refill the grid with the whole table. Agregar prepares a
''' new row. Double-clicking a grid row loads it into the inputs and enables Editar. Ok validates
''' the name, then builds an INSERT or UPDATE depending on the shared opcion flag, using idName as
''' the key for updates.
''' </summary>
Public Class frmDestinoRecurso

    ''' <summary>
    ''' True means Ok inserts and False means it updates; only BtnAgregar sets it to True.
    ''' </summary>
    Dim opcion As Boolean
    ''' <summary>
    ''' Key taken from column 0 of the row last double-clicked; Limpiar does not clear it, so an
    ''' update targets that row.
    ''' </summary>
    Dim idName As Integer
    Private Sub frmDestinoRecurso_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Iniciar()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True even when a step failed, because Resultado is set after the Catch.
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
    Private Function Limpiar() As Boolean
        Dim Resultado As Boolean = Nothing
        Try
            txtNombre.Enabled = False
            txtNombre.Text = ""
            chkActivo.Enabled = False
            chkActivo.Checked = False
            BtnOk.Enabled = False
            BtnEditar.Enabled = False
            ' Resetting to update mode means a new row can only be saved after BtnAgregar sets the
            ' flag again.
            opcion = False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return Resultado
    End Function
    Private Function llenarGrid() As Boolean
        Dim Resultado As Boolean = False
        Try

            Dim cls As New ClassCatalogos
            GridMaster.AllowUpdate = False
            ' The grid receives every column of the table; llenarDatos reads columns 0, 1 and 2 as
            ' key, name and active flag.
            cls.LlenaGrid("select * from CAT_DESTINORECURSO", GridMaster)
            GridMaster.Splits(0).DisplayColumns(0).AutoSize()
            GridMaster.Splits(0).DisplayColumns(1).AutoSize()
            GridMaster.Splits(0).DisplayColumns(2).AutoSize()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Resultado = True
        Return Resultado
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub BtnAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAgregar.Click
        Limpiar()
        habilitar()
        ' Set after Limpiar, because Limpiar puts the flag back to False.
        opcion = True
    End Sub

    Private Function habilitar() As Boolean
        Dim Resultado As Boolean = False
        Try
            txtNombre.Enabled = True
            chkActivo.Enabled = True
            BtnOk.Enabled = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Resultado = True
        Return Resultado
    End Function

    Private Sub GridMaster_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaster.DoubleClick
        llenarDatos()
    End Sub

    Private Function llenarDatos() As Boolean
        Dim Resultado As Boolean = Nothing
        Try
            ' Reads the grid's current row; all three values are converted implicitly under Option
            ' Strict Off.
            idName = GridMaster.Columns(0).Value
            txtNombre.Text = GridMaster.Columns(1).Value
            chkActivo.Checked = GridMaster.Columns(2).Value
            BtnEditar.Enabled = True
            opcion = False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Resultado = True
        Return Resultado
    End Function

    Private Sub BtnEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditar.Click
        ' BtnEditar is enabled only by llenarDatos, so editing needs a prior double-click that set
        ' idName.
        opcion = False
        habilitar()
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Guardar()
    End Sub

    Private Function Guardar() As Boolean
        Dim Resultado As Boolean = Nothing
        Dim cls As New clsComplejo
        Dim sql As String
        Try
            If ValidarDatos() = True Then


                ' Quotes are doubled so the name stays one SQL literal; " O'Neil " becomes
                ' O''Neil.
                Dim txt As String = txtNombre.Text.Trim.Replace("'", "''")
                ' The CheckState enum value is stored: 0 unchecked, 1 checked, 2 indeterminate.
                Dim activo As Integer = chkActivo.CheckState

                If opcion = True Then
                    sql = "INSERT INTO CAT_DESTINORECURSO(DESTINORECURSO,ACTIVO) "
                    ' Example: name Obra, checked, gives VALUES ('Obra', 1).
                    sql = sql & " VALUES ('" & txt & "', " & activo & ")"
                Else
                    sql = "UPDATE CAT_DESTINORECURSO SET DESTINORECURSO ='" & txt & "',"
                    sql = sql & "ACTIVO = " & activo & " WHERE IDDESTINORECURSO =" & idName
                End If
                cls.sbGuardaModifica(sql)
                MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                ' Skipped if the save throws, so the typed values stay on screen for another try.
                Limpiar()
                llenarGrid()
            End If
        Catch ex As Exception

            MessageBox.Show(ex.Message)
        End Try

        Resultado = True
        Return Resultado
    End Function

    Private Function ValidarDatos() As Boolean
        Dim Resultado As Boolean = False
        Try

            ' A name made only of spaces counts as empty and blocks the save.
            If (txtNombre.Text.Trim = "") Then
                MessageBox.Show("Es Necesario Introducir el Nombre ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            Resultado = True
            Return Resultado
        Catch ex As Exception

            MessageBox.Show(ex.Message)
        End Try
        Return Resultado

    End Function

End Class
