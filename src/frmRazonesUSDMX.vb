''' <summary>
''' Form that lists the rows of table CAT_RAZONCUENTAMXN in a read-only grid and lets the user add a
''' new row or edit an existing one through a name text box and an active check box. The field
''' opcion picks how Guardar saves: BtnAgregar sets it True to build an INSERT, while a grid
''' double-click or BtnEditar leaves it False to build an UPDATE keyed by idName. Limpiar disables
''' the inputs and habilitar enables them. After a successful save the form clears its inputs and
''' reloads the grid. Each step catches its own exceptions and shows them in a message box.
''' </summary>
Public Class frmRazonesUSDMX
    ''' <summary>
    ''' True makes the next save an INSERT; False makes it an UPDATE of the row whose key is in
    ''' idName.
    ''' </summary>
    Dim opcion As Boolean
    ''' <summary>
    ''' Key taken from grid column 0 of the row last double-clicked.
    ''' </summary>
    Dim idName As Integer

    Private Sub frmRazonesUSDMX_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            Iniciar()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    Private Function Iniciar() As Boolean
        Dim bRes As Boolean = False
        Try
            Limpiar()
            llenarGrid()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' bRes is set after the Try block, so the result is True whether or not an exception was
        ' caught.
        bRes = True
        Return bRes
    End Function


    Private Function Limpiar() As Boolean

        Try
            txtNombre.Enabled = False
            txtNombre.Text = ""
            chkActivo.Enabled = False
            ' The 0 converts to False, so the box is unchecked.
            chkActivo.Checked = 0
            BtnOk.Enabled = False
            ' Edit stays disabled until llenarDatos loads a row from the grid.
            BtnEditar.Enabled = 0
            opcion = False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function



    Private Function llenarGrid() As Boolean
        Dim bRes As Boolean = False

        Try
            Dim ObjCatalogo As New ClassCatalogos
            GridMaster.AllowUpdate = False
            ObjCatalogo.LlenaGrid("select * from CAT_RAZONCUENTAMXN", GridMaster)
            ' Column 0 holds the key, column 1 the name and column 2 the active flag, matching
            ' what llenarDatos reads.
            GridMaster.Splits(0).DisplayColumns(0).AutoSize()
            GridMaster.Splits(0).DisplayColumns(1).AutoSize()
            GridMaster.Splits(0).DisplayColumns(2).AutoSize()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        bRes = True
        Return bRes
    End Function


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Close()
    End Sub

    Private Sub BtnAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAgregar.Click
        ' Limpiar resets opcion to False, so opcion must be set to True after that call.
        Limpiar()
        habilitar()
        opcion = True
    End Sub


    Private Function habilitar() As Boolean
        Dim bRes As Boolean = False
        Try
            txtNombre.Enabled = True
            chkActivo.Enabled = True
            BtnOk.Enabled = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        bRes = True
        Return bRes
    End Function

    Private Sub GridMaster_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaster.DoubleClick
        llenarDatos()
    End Sub


    Private Function llenarDatos() As Boolean
        Dim bRes As Boolean = False
        Try
            idName = GridMaster.Columns(0).Value
            txtNombre.Text = GridMaster.Columns(1).Value
            ' The column 2 value is converted to Boolean.
            chkActivo.Checked = GridMaster.Columns(2).Value
            BtnEditar.Enabled = True
            ' Loading a row switches back to update mode, even if an add was under way.
            opcion = False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        bRes = True
        Return bRes
    End Function

    Private Sub BtnEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditar.Click
        opcion = False
        habilitar()
    End Sub
    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Guardar()
    End Sub

    Private Function Guardar() As Boolean
        Dim bRes As Boolean = False
        Dim Complejo As New clsComplejo

        Try
            If ValidarDatos() = True Then
                Dim strQuery As String
                ' Doubling single quotes keeps the name inside the SQL literal, so it's becomes
                ' it''s.
                Dim Nombre As String = txtNombre.Text.Trim().Replace("'", "''")
                ' CheckState becomes 0 when unchecked, 1 when checked and 2 when indeterminate.
                Dim Activo As Integer = chkActivo.CheckState
                If opcion = True Then
                    strQuery = "INSERT INTO CAT_RAZONCUENTAMXN(RAZONCUENTAMXN,ACTIVO) "
                    strQuery = strQuery + " VALUES ('" & Nombre & "', " & Activo & ")"
                Else
                    strQuery = "UPDATE CAT_RAZONCUENTAMXN SET RAZONCUENTAMXN ='" & Nombre & "',"
                    strQuery = strQuery + "ACTIVO = " & Activo & " WHERE IDRAZONCUENTAMXN =" & idName
                End If
                Complejo.sbGuardaModifica(strQuery)
                MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The grid is reloaded so the saved row appears.
                Limpiar()
                llenarGrid()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        bRes = True
        Return bRes
    End Function

    Private Function ValidarDatos() As Boolean
        Dim bRes As Boolean = False

        Try
            ' A name of only spaces is rejected, and Exit Function then returns False.
            If txtNombre.Text.Trim() = "" Then
                MessageBox.Show("Es Necesario Introducir el Nombre ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
            bRes = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return bRes
    End Function
End Class
