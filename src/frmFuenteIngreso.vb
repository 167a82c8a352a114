''' <summary>
''' Maintains the CAT_FUENTEINGRESO catalog through a read-only grid and an edit panel. On load the
''' panel is cleared and the grid is filled from the table. Agregar opens a blank panel for a new
''' row. Double-clicking a row copies its id, name and active flag into the panel so Editar can
''' reopen it for changes. The shared flag opcion makes Ok build an INSERT when True or an UPDATE
''' when False, and idName carries the row id the UPDATE targets; after a save the panel is cleared
''' and the grid reloaded.
''' </summary>
Public Class frmFuenteIngreso
    ''' <summary>
    ''' True only while adding a new row; Limpiar, llenarDatos and BtnEditar_Click all set it back
    ''' to False.
    ''' </summary>
    Dim opcion As Boolean
    ''' <summary>
    ''' Id from column 0 of the row last double-clicked; only the UPDATE branch of Guardar uses it.
    ''' </summary>
    Dim idName As Integer
    Private Sub frmDestinoRecurso_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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

    Private Function Limpiar() As Boolean
        Try
            txtNombre.Enabled = False
            txtNombre.Text = ""
            chkActivo.Enabled = False
            chkActivo.Checked = False
            BtnOk.Enabled = False
            BtnEditar.Enabled = False
            ' Back to update mode, which is why BtnAgregar_Click must set opcion after calling
            ' this.
            opcion = False

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function


    Private Function llenarGrid() As Boolean
        Dim res As Boolean = False
        Try
            Dim CatalogosB As New ClassCatalogos

            ' The grid is display-only; every change goes through the panel and Guardar.
            GridMaster.AllowUpdate = False

            CatalogosB.LlenaGrid("select * from CAT_FUENTEINGRESO", GridMaster)

            ' llenarDatos reads these same three columns as id, name and active flag, so the
            ' query's column order matters.
            GridMaster.Splits(0).DisplayColumns(0).AutoSize()
            GridMaster.Splits(0).DisplayColumns(1).AutoSize()
            GridMaster.Splits(0).DisplayColumns(2).AutoSize()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        res = True
        Return res
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub BtnAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAgregar.Click
        Limpiar()
        habilitar()
        ' Must follow Limpiar, which would otherwise reset the flag to False.
        opcion = True
    End Sub
    Private Function habilitar() As Boolean
        Dim res As Boolean = False
        Try
            txtNombre.Enabled = True
            chkActivo.Enabled = True
            BtnOk.Enabled = True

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
            idName = GridMaster.Columns(0).Value
            txtNombre.Text = GridMaster.Columns(1).Value
            chkActivo.Checked = GridMaster.Columns(2).Value
            BtnEditar.Enabled = True
            ' Selecting a row switches to update mode even after Agregar, so a later Ok updates
            ' the selected row.
            opcion = False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        res = True
        Return res
    End Function

    Private Sub BtnEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditar.Click
        opcion = False
        habilitar()
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Guardar()
    End Sub

    Private Function Guardar() As Boolean
        Dim res As Boolean = False
        Dim oComplejo As New clsComplejo
        Try
            If ValidarDatos() = True Then
                Dim sSQL As String
                ' Doubling single quotes keeps the name inside the quoted SQL literal, e.g.
                ' O'Brien becomes O''Brien.
                Dim FuenteIngreso As String = txtNombre.Text.Trim.Replace("'", "''")
                ' The CheckState value is written as an integer: Unchecked gives 0 and Checked
                ' gives 1.
                Dim Activo As Integer = chkActivo.CheckState

                If opcion = True Then
                    sSQL = "INSERT INTO CAT_FUENTEINGRESO(FuenteIngreso,Activo) "
                    sSQL = sSQL + " VALUES ('" & FuenteIngreso & "', " & Activo & ")"
                Else
                    sSQL = "UPDATE CAT_FUENTEINGRESO SET FuenteIngreso ='" & FuenteIngreso & "',"
                    ' e.g. name "Renta", checked, idName 7 gives UPDATE CAT_FUENTEINGRESO SET
                    ' FuenteIngreso ='Renta',Activo = 1 WHERE IdFuentesIngreso =7.
                    sSQL = sSQL + "Activo = " & Activo & " WHERE IdFuentesIngreso =" & idName
                End If
                oComplejo.sbGuardaModifica(sSQL)

                MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Clearing disables the panel again, and the reload shows the saved row.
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
            ' A name of only spaces counts as empty; res stays False, so Guardar builds no SQL.
            If txtNombre.Text.Trim = "" Then
                MessageBox.Show("Es Necesario Introducir el Nombre ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If

            res = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Return res
    End Function

End Class
