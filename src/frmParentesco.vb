''' <summary>
''' Maintains the CAT_PARENTESCO catalog table: it lists its rows in GridMaster, lets the user add a
''' row or edit one picked by double-click, and saves with an INSERT or UPDATE. The opcion flag
''' chooses between insert (True) and update (False), and idName holds the key of the row loaded
''' from the grid. Limpiar disables and clears the editor and resets opcion to False. Limpiar and a
''' grid reload run on load and again after each successful save.
''' </summary>
Public Class frmParentesco
    ''' <summary>
    ''' True means the next save inserts a new row. False means it updates the row whose key is in
    ''' idName.
    ''' </summary>
    Dim opcion As Boolean
    ''' <summary>
    ''' Key (grid column 0) of the last row loaded by a double-click. It is used only in the
    ''' UPDATE's WHERE clause.
    ''' </summary>
    Dim idName As Integer
    Private Sub frmParentesco_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call Iniciar()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
    End Sub

    Private Function Iniciar() As Boolean
        Dim resultado As Boolean = False
        Try
            Call Limpiar()
            Call llenarGrid()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' Set after the Try block, so the function returns True even when an exception was caught
        ' and shown.
        resultado = True
        Return resultado
    End Function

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
            Dim catalogos As New ClassCatalogos
            ' The grid is read-only. Values are changed through txtNombre and chkActivo.
            GridMaster.AllowUpdate = False
            catalogos.LlenaGrid("select * from CAT_PARENTESCO", GridMaster)
            ' Columns 0, 1 and 2 are the key, description and active flag, matching the indexes
            ' read in llenarDatos.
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
        Call Limpiar()
        Call habilitar()
        ' Must come after Limpiar, which resets opcion to False.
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

    Private Sub GridMaster_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridMaster.DoubleClick
        Call llenarDatos()
    End Sub

    Private Function llenarDatos() As Boolean
        Dim resultado As Boolean = False
        Try
            ' Reads the grid's current row. Setting opcion to False makes the next Ok an UPDATE of
            ' this key.
            idName = CInt(GridMaster.Columns(0).Value)
            opcion = False
            txtNombre.Text = CStr(GridMaster.Columns(1).Value)
            chkActivo.Checked = CBool(GridMaster.Columns(2).Value)
            ' Editar is enabled only here, so an edit always follows loading a row.
            BtnEditar.Enabled = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        resultado = True
        Return resultado
    End Function

    Private Sub BtnEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditar.Click
        opcion = False
        Call habilitar()
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Call Guardar()
    End Sub

    Private Function Guardar() As Boolean
        Dim resultado As Boolean = False
        Dim clase As New clsComplejo
        Dim sql As String
        Dim nombre As String
        Dim activo As Integer
        Try
            If ValidarDatos() Then
                ' Single quotes are doubled, so O'Neil becomes O''Neil inside the SQL string
                ' literal.
                nombre = txtNombre.Text.Trim().Replace("'", "''")
                ' CheckState gives Unchecked as 0 and Checked as 1, which is stored in ACTIVO.
                activo = CInt(chkActivo.CheckState)
                If opcion Then
                    sql = "INSERT INTO CAT_PARENTESCO(DESCRIPCION,ACTIVO) "
                    sql = sql & " VALUES ('" & nombre & "', " & activo & ")"
                Else
                    sql = "UPDATE CAT_PARENTESCO SET DESCRIPCION ='" & nombre & "',"
                    sql = sql & "ACTIVO = " & activo & " WHERE IDPARENTESCO =" & idName
                End If

                clase.sbGuardaModifica(sql)
                MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Limpiar resets the form so that another save needs Agregar or a new
                ' double-click. The reload then shows the inserted or changed row.
                Call Limpiar()
                Call llenarGrid()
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
            ' Trim makes a name of only spaces count as empty, consistent with the Trim applied
            ' before saving.
            If txtNombre.Text.Trim() = "" Then
                MessageBox.Show("Es Necesario Introducir el Nombre ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Exit Function
            End If
            resultado = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return resultado
    End Function
End Class
