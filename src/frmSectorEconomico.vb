''' <summary>
''' Maintains a table of economic sectors through one form: a grid lists the rows, and two text
''' boxes and a check box edit one row. Loading clears the editors and refills the grid. Add opens
''' the editors for a new record, double-clicking a grid row copies that row into them, and Edit
''' opens the copied row for change. The shared flag opcion decides whether OK builds an INSERT or
''' an UPDATE, and idName carries the key that goes into either statement. After a successful save
''' the form clears itself and reloads the grid.
''' </summary>
Public Class frmSectorEconomico

    ''' <summary>
    ''' True while adding, so Guardar builds an INSERT; False while editing or idle, so it builds an
    ''' UPDATE. Limpiar and llenarDatos reset it to False.
    ''' </summary>
    Dim opcion As Boolean
    ''' <summary>
    ''' Key of the current record, taken from grid column 0 on double-click or from txtId when
    ''' inserting, and joined into the SQL text.
    ''' </summary>
    Dim idName As Integer

#Region "Funciones y metodos"

    Private Sub frmSectorEconomico_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            Iniciar()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Function Iniciar() As Boolean
        Dim res As Boolean = False
        Try
            Limpiar()
            llenarGrid()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        res = True
        Return res
    End Function

    ''' <summary>
    ''' Returns the form to its idle state: the editors are emptied and disabled, OK and Edit are
    ''' unavailable, and the mode goes back to update, so nothing can be saved until Add or Edit
    ''' enables the editors again.
    ''' </summary>
    Private Function Limpiar() As Boolean
        Try
            txtNombre.Enabled = False
            txtNombre.Text = ""
            txtId.Text = ""
            txtId.Enabled = False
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
        Dim res As Boolean = False
        Try
            Dim c As New ClassCatalogos
            GridMaster.AllowUpdate = False
            ' llenarDatos later reads columns 0, 1 and 2 of this result as id, name and active
            ' flag, so the table's column order matters.
            c.LlenaGrid("select * from CAT_SECTORECONOMICO", GridMaster)
            GridMaster.Splits(0).DisplayColumns(0).AutoSize()
            GridMaster.Splits(0).DisplayColumns(1).AutoSize()
            GridMaster.Splits(0).DisplayColumns(2).AutoSize()

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
        res = True
        Return res
    End Function
#End Region

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub BtnAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAgregar.Click
        Limpiar()
        habilitar()
        opcion = True
    End Sub

    Private Function habilitar() As Boolean
        Dim res As Boolean = False
        Try
            txtNombre.Enabled = True
            chkActivo.Enabled = True
            BtnOk.Enabled = True
            txtId.Enabled = True

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        res = True
        Return res
    End Function

    Private Sub GridMaster_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaster.DoubleClick
        llenarDatos()
    End Sub

    Private Function llenarDatos() As Boolean
        Dim res As Boolean = False
        Try
            ' Reads the grid's current row, which is the row just double-clicked. Column 2 must
            ' convert to Boolean for the check box.
            idName = GridMaster.Columns(0).Value
            txtId.Text = idName
            txtNombre.Text = GridMaster.Columns(1).Value
            chkActivo.Checked = GridMaster.Columns(2).Value
            BtnEditar.Enabled = True
            opcion = False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        res = True
        Return res
    End Function

    Private Sub BtnEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditar.Click
        ' The id box stays disabled while editing, so the key loaded from the grid stays the WHERE
        ' target.
        opcion = False
        habilitar()
        txtId.Enabled = False
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Guardar()
    End Sub

    Private Function Guardar() As Boolean

        Dim res As Boolean = False
        Dim parent As New clsComplejo
        Try
            If ValidarDatos Then
                Dim cadena As String
                ' Doubling single quotes lets the name sit inside a quoted SQL literal, so O'Neil
                ' becomes 'O''Neil'.
                Dim nom As String = txtNombre.Text.Trim.Replace("'", "''")
                ' CheckState converts to 0 when unchecked and 1 when checked, so ACTIVO receives 0
                ' or 1.
                Dim act As Integer = chkActivo.CheckState
                If opcion Then
                    idName = txtId.Text
                    cadena = "INSERT INTO CAT_SECTORECONOMICO(IDSECTORECONOMICO,SECTORECONOMICO,ACTIVO) "
                    ' For id 5, the name Agro and a checked box, this gives VALUES (5,'Agro', 1).
                    ' A blank or non-numeric id fails when it is converted to Integer just above,
                    ' and the Catch shows the error.
                    cadena = cadena & " VALUES (" & idName & ",'" & nom & "', " & act & ")"
                Else
                    cadena = "UPDATE CAT_SECTORECONOMICO SET SECTORECONOMICO ='" & nom & "',"
                    cadena = cadena & "ACTIVO = " & act & " WHERE IDSECTORECONOMICO =" & idName
                End If

                parent.sbGuardaModifica(cadena)
                MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Limpiar()
                llenarGrid()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        res = True
        Return res
    End Function

    Private Function ValidarDatos() As Boolean
        Dim res As Boolean = False
        Try
            ' The name is trimmed before the test, so a name of only spaces counts as empty.
            If txtNombre.Text.Trim = "" Then
                MessageBox.Show("Es Necesario Introducir el Nombre ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Else
                res = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return res
    End Function

    Private Sub txtId_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtId.KeyPress
        ' Backspace (code 8) and the digits 0 to 9 (codes 48 to 57) pass through. Setting Handled
        ' swallows every other key, so only digits can be typed into the id box.
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub
End Class
