''' <summary>
''' Maintains the risk-group table GRUPOSRIESGO: it loads the rows into GridMaster, lets the user
''' add a group or rename the row they double-click, and writes each change through
''' clsComplejo.sbGuardaModifica. The field opcion picks insert or update, and idName holds the id
''' of the double-clicked row, so an update needs a double-click first. After a valid save the form
''' clears its controls and reloads the grid. Adding a group also copies parameter rows into
''' GRUPOPARAMETRO for it.
''' </summary>
Public Class frmGrupoRiesgo
    ''' <summary>
    ''' True makes Guardar insert a new group. False makes it update the row whose id is in idName.
    ''' </summary>
    Private opcion As Boolean
    ''' <summary>
    ''' Id from column 0 of the last double-clicked row. It stays zero until a row has been
    ''' double-clicked.
    ''' </summary>
    Private idName As Integer

    Private Sub frmGrupoRiesgo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Iniciar()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Function Iniciar() As Boolean
        Dim bRes As Boolean = False
        Try
            ' Limpiar runs first, so the edit controls start disabled before the grid fills.
            Limpiar()
            llenarGrid()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' Set to True even when the Try block caught an exception, so callers cannot tell whether
        ' loading succeeded.
        bRes = True
        Return bRes
    End Function
    Private Function Limpiar() As Boolean
        Try
            txtNombre.Enabled = False
            txtNombre.Text = ""
            BtnOk.Enabled = False
            BtnEditar.Enabled = False
            ' Leaves the form in update mode, so BtnAgregar must set opcion after calling this.
            opcion = False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function
    Private Function llenarGrid() As Boolean
        Dim bRes As Boolean = False
        Try
            Dim clasecatalogo As New ClassCatalogos
            ' Keeps the grid read-only. Names are edited only through txtNombre.
            GridMaster.AllowUpdate = False
            clasecatalogo.LlenaGrid("select IdGrupoRiesgo,Descripcion from GRUPOSRIESGO", Me.GridMaster)
            ' Sizes the id and Descripcion columns selected in the query above.
            GridMaster.Splits(0).DisplayColumns(0).AutoSize()
            GridMaster.Splits(0).DisplayColumns(1).AutoSize()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        bRes = True
        Return bRes
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub BtnAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAgregar.Click
        Limpiar()
        Call habilitar()
        ' Comes after Limpiar because Limpiar resets opcion to False.
        opcion = True
    End Sub
    Private Function habilitar() As Boolean
        Dim bRes As Boolean = False
        Try
            txtNombre.Enabled = True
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
            ' Reads the grid's current row. If the grid has no usable row, the conversion throws
            ' and the catch shows the message.
            idName = CInt(Me.GridMaster.Columns(0).Value)
            txtNombre.Text = CStr(Me.GridMaster.Columns(1).Value)
            Me.BtnEditar.Enabled = True
            ' A double-click switches back to update mode, even after BtnAgregar was pressed.
            opcion = False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        bRes = True
        Return bRes
    End Function

    Private Sub BtnEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditar.Click
        ' Editing reuses the id stored by the last double-click.
        opcion = False
        Call habilitar()
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Guardar()
    End Sub


    Private Function Guardar() As Boolean
        Dim bRes As Boolean = False
        Dim clase As New clsComplejo
        Try
            If ValidarDatos() Then
                Dim cadena As String
                Dim nombre As String = txtNombre.Text.Trim
                If opcion = True Then
                    cadena = "INSERT INTO GRUPOSRIESGO(Descripcion,EsDefault)"
                    ' Single quotes are doubled so the name stays one SQL literal: a'b becomes
                    ' 'a''b'. New groups get EsDefault 0.
                    cadena = cadena + "VALUES ('" & nombre.Replace("'", "''") & "'" & ",0" & ")"
                Else
                    cadena = "UPDATE GRUPOSRIESGO SET DESCRIPCION ='" & nombre.Replace("'", "''") & "'"
                    ' idName is appended as a number, so the WHERE clause targets exactly one id.
                    cadena = cadena + " WHERE IdGrupoRiesgo =" & idName
                End If
                clase.sbGuardaModifica(cadena)
                ' Runs only after an insert. It treats the highest IdGrupoRiesgo as the group just
                ' added.
                If opcion = True Then
                    cadena = "INSERT INTO GRUPOPARAMETRO (IDGRUPORIESGO,IDPARAMETRO,VALOR) "
                    ' Copies the parameter rows of a single existing group, the highest id that
                    ' holds parameters, so the new group gets one row per parameter.
                    cadena = cadena + "SELECT (SELECT MAX(G.IDGRUPORIESGO) FROM GRUPOSRIESGO G),A.IDPARAMETRO,A.VALOR FROM GRUPOPARAMETRO A "
                    cadena = cadena + "WHERE A.IDGRUPORIESGO = (SELECT MAX(B.IDGRUPORIESGO) FROM GRUPOPARAMETRO B)"
                    clase.sbGuardaModifica(cadena)
                End If
                MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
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
            ' Only whitespace counts as empty, because of Trim.
            If txtNombre.Text.Trim = "" Then
                MessageBox.Show("Es Necesario Introducir el Nombre ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Returns False here, so Guardar skips both SQL statements and leaves the form as
                ' it is.
                Return bRes
            End If
            bRes = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return bRes
    End Function

End Class
