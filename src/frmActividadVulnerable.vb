''' <summary>
''' Maintains an activity catalog table: it lists the rows in a grid and lets the user add a row or
''' edit one chosen by double-click, saving with a SQL statement built from the form fields. The
''' opcion flag picks INSERT (set by Agregar) or UPDATE (cleared by a double-click or by Editar),
''' and idName holds the id of the row last loaded. A save validates the name, runs the statement,
''' then clears the form and reloads the grid.
''' </summary>
Public Class frmActividadVulnerable
    ''' <summary>
    ''' True means the next save inserts; False means it updates the row idName. Limpiar,
    ''' llenarDatos and BtnEditar all set it back to False.
    ''' </summary>
    Dim opcion As Boolean
    ''' <summary>
    ''' Keeps its value after Limpiar, so an update always targets the last double-clicked row.
    ''' </summary>
    Dim idName As Integer
    Private Sub frmActividadVulnerable_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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
            Me.llenarGrid()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Iniciar = True
    End Function
    ''' <summary>
    ''' Disables input and both action buttons, so after loading or saving Ok stays unusable until
    ''' Agregar or Editar is pressed.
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
    Private Function llenarGrid() As Boolean
        llenarGrid = False
        Try
            Dim catalogo As New ClassCatalogos
            Me.GridMaster.AllowUpdate = False
            ' llenarDatos reads the id, name and status from columns 0, 1 and 2, so it relies on
            ' the column order of this query.
            catalogo.LlenaGrid("select * from CAT_ACTIVIDADVULNERABLE", Me.GridMaster)
            Me.GridMaster.Splits(0).DisplayColumns(0).AutoSize()
            Me.GridMaster.Splits(0).DisplayColumns(1).AutoSize()
            Me.GridMaster.Splits(0).DisplayColumns(2).AutoSize()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        llenarGrid = True
    End Function
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Limpiar resets opcion to False, so it must run before opcion is set to True.
    ''' </summary>
    Private Sub BtnAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAgregar.Click
        Limpiar()
        habilitar()
        opcion = True
    End Sub
    Private Function habilitar() As Boolean
        habilitar = False
        Try
            txtNombre.Enabled = True
            chkActivo.Enabled = True
            BtnOk.Enabled = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        habilitar = True
    End Function

    Private Sub GridMaster_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaster.DoubleClick
        Me.llenarDatos()
    End Sub
    Private Function llenarDatos() As Boolean
        llenarDatos = False
        Try
            ' Only fills the fields and enables Editar; the inputs stay disabled until Editar is
            ' pressed.
            idName = Me.GridMaster.Columns(0).Value
            txtNombre.Text = Me.GridMaster.Columns(1).Value
            chkActivo.Checked = Me.GridMaster.Columns(2).Value
            BtnEditar.Enabled = True
            opcion = False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        llenarDatos = True
    End Function
    Private Sub BtnEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditar.Click
        opcion = False
        habilitar()
    End Sub
    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Guardar()
    End Sub
    Private Function Guardar() As Boolean
        Guardar = False
        Dim clase As New clsComplejo
        Try
            If ValidarDatos() Then
                Dim cadena As String

                ' Doubling apostrophes keeps the name inside the SQL string literal, so a'b is
                ' sent as 'a''b'.
                Dim nombre As String = txtNombre.Text.Trim().Replace("'", "''")
                ' Unchecked gives 0 and Checked gives 1, stored directly as ESTATUS.
                Dim estatus As Integer = chkActivo.CheckState

                ' For example, a new checked "Venta" gives VALUES ('Venta', 1), while editing id 7
                ' ends with WHERE IDACTIVIDAD =7.
                If opcion = True Then
                    cadena = "INSERT INTO CAT_ACTIVIDADVULNERABLE(ACTIVIDAD,ESTATUS) "
                    cadena = cadena & " VALUES ('" & nombre & "', " & estatus & ")"
                Else
                    cadena = "UPDATE CAT_ACTIVIDADVULNERABLE SET ACTIVIDAD ='" & nombre & "',"
                    cadena = cadena & "ESTATUS = " & estatus & " WHERE IDACTIVIDAD =" & idName
                End If

                clase.sbGuardaModifica(cadena)
                MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                ' Clearing and reloading returns the form to its start state and shows the saved
                ' row in the grid.
                Limpiar()
                llenarGrid()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Guardar = True
    End Function
    Private Function ValidarDatos() As Boolean
        ValidarDatos = False

        Try
            ' Trimming rejects a name of only spaces, and returning False makes Guardar skip the
            ' save.
            If txtNombre.Text.Trim() = "" Then
                MessageBox.Show("Es Necesario Introducir el Nombre ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            ValidarDatos = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function
End Class
