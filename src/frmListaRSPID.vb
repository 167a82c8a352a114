''' <summary>
''' Shows a restricted list loaded from a stored procedure and lets the user change one entry's
''' blocked flag and reason. On load the inputs are cleared and disabled and the grid is filled.
''' Double-clicking a row copies its values into the inputs, enables them and keeps the row's ID in
''' idName. Saving checks the reason, sends the ID, flag and reason back through the same procedure
''' with argument 3, then clears the inputs and reloads the grid.
''' </summary>
Public Class frmListaRSPID

#Region "CODIGO"

    ''' <summary>
    ''' ID of the row last loaded by llenarDatos, which Guardar sends as the key; it only matters
    ''' after a double-click, which is also what enables BtnOk.
    ''' </summary>
    Private idName As Integer

#End Region

#Region "EVENTOS"

    Private Sub frmListaRSPID_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.Iniciar()
        Catch err As Exception
            MessageBox.Show(err.Message)
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub GridMaster_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaster.DoubleClick
        Me.llenarDatos()
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Me.Guardar()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLimpiar.Click
        Me.Limpiar()
    End Sub

    Private Sub chkActivo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkActivo.CheckedChanged
        Me.Activo()
    End Sub

#End Region

#Region "METODOS"

    Private Function Iniciar() As Boolean
        Dim blnCorrecto As Boolean = False
        Try
            ' Clearing first leaves the inputs disabled, so nothing can be saved until a row is
            ' picked from the refilled grid.
            Me.Limpiar()
            Me.llenarGrid()
        Catch err As Exception
            MessageBox.Show(err.Message)
        End Try
        blnCorrecto = True
        Return blnCorrecto
    End Function

    Private Function Limpiar() As Boolean
        Try
            Me.txtNombre.Enabled = False
            Me.txtNombre.Text = ""
            Me.txtMotivo.Enabled = False
            Me.txtMotivo.Text = ""
            Me.chkActivo.Enabled = False
            Me.chkActivo.Checked = False
            Me.BtnOk.Enabled = False
        Catch err As Exception
            MessageBox.Show(err.Message)
        End Try
    End Function

    Private Function llenarGrid() As Boolean
        Dim blnCorrecto As Boolean = False
        Try
            Dim objCatalogo As New ClassCatalogos
            Me.GridMaster.AllowUpdate = False
            ' The column indexes below assume the procedure returns at least five columns; the
            ' second is hidden.
            objCatalogo.LlenaGrid("spCRU_ListaRestringidaSPID 2", Me.GridMaster)
            Me.GridMaster.Splits(0).DisplayColumns(0).AutoSize()
            Me.GridMaster.Splits(0).DisplayColumns(1).Visible = False
            Me.GridMaster.Splits(0).DisplayColumns(2).AutoSize()
            Me.GridMaster.Splits(0).DisplayColumns(3).AutoSize()
            Me.GridMaster.Splits(0).DisplayColumns(4).AutoSize()
        Catch err As Exception
            MessageBox.Show(err.Message)
        End Try
        blnCorrecto = True
        Return blnCorrecto
    End Function

    Private Function habilitar() As Boolean
        Dim blnCorrecto As Boolean = False
        Try
            ' txtMotivo is not enabled here because Activo sets it from the checkbox once the row
            ' is loaded.
            Me.txtNombre.Enabled = True
            Me.chkActivo.Enabled = True
            Me.BtnOk.Enabled = True
        Catch err As Exception
            MessageBox.Show(err.Message)
        End Try
        blnCorrecto = True
        Return blnCorrecto
    End Function

    Private Function llenarDatos() As Boolean
        Dim blnCorrecto As Boolean = False
        Try
            Me.habilitar()
            Me.idName = Me.GridMaster.Columns("ID").Value
            Me.txtNombre.Text = Me.GridMaster.Columns("NOMBRE").Value
            ' A null reason becomes an empty string so the text box can hold it.
            Me.txtMotivo.Text = IIf(IsDBNull(Me.GridMaster.Columns("RAZON").Value), "", Me.GridMaster.Columns("RAZON").Value)
            Me.chkActivo.Checked = Me.GridMaster.Columns("BLOQUEADO").Value
            ' Setting Checked raises CheckedChanged only when the value changes, so Activo is
            ' called again for a row whose flag matches the previous one.
            Me.Activo()
        Catch err As Exception
            MessageBox.Show(err.Message)
        End Try
        blnCorrecto = True
        Return blnCorrecto
    End Function

    Private Function Guardar() As Boolean
        Dim blnCorrecto As Boolean = False
        Dim cp As New clsComplejo

        Try
            If Me.ValidarDatos() Then
                Dim Sql As String
                Dim razon As String = Me.txtMotivo.Text.Trim()
                ' CheckState converts to 0 when unchecked and 1 when checked.
                Dim bloqueado As Integer = Me.chkActivo.CheckState

                ' Single quotes are doubled for the SQL literal, e.g. ID 15, checked, reason
                ' O'Neil gives spCRU_ListaRestringidaSPID 3,15,1,'O''Neil'.
                Sql = "spCRU_ListaRestringidaSPID 3," & Me.idName & "," & bloqueado & ",'" & razon.Replace("'", "''") & "'"
                cp.sbGuardaModifica(Sql)
                MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Clearing before reloading disables BtnOk again, so the old idName cannot be
                ' resent without picking a row.
                Me.Limpiar()
                Me.llenarGrid()
            End If
        Catch err As Exception
            MessageBox.Show(err.Message)
        End Try
        blnCorrecto = True
        Return blnCorrecto
    End Function

    Private Function ValidarDatos() As Boolean
        Dim blnCorrecto As Boolean = False
        Try
            ' Only an empty or all-space reason is rejected; a False result stops Guardar from
            ' saving.
            If Me.txtMotivo.Text.Trim() = "" Then
                MessageBox.Show("El Motivo Debe Contener Mínimo 200 Caracteres", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                blnCorrecto = True
            End If
        Catch err As Exception
            MessageBox.Show(err.Message)
        End Try
        Return blnCorrecto
    End Function

    Private Sub Activo()
        ' The reason box is editable only while the checkbox is unchecked.
        If Me.chkActivo.Checked = False Then
            Me.txtMotivo.Enabled = True
        Else
            Me.txtMotivo.Enabled = False
        End If
    End Sub
#End Region

End Class
