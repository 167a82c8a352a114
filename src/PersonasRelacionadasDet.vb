''' <summary>
''' Dialog for adding or editing one related-person record (account number, institution key, first
''' name and two surnames) tied to a transaction. The caller sets the public fields before showing
''' the form. ModoNuevo chooses between insert and update, and the Id fields supply the keys that
''' are written or matched. On load the institution list is filled, then the fields are cleared or
''' the institution is preselected. Editing is locked for certain transaction statuses. Saving
''' validates the input, runs one SQL statement and closes the form only if it succeeds.
''' </summary>
Public Class PersonasRelacionadasDet


    ''' <summary>
    ''' Institution key preselected in the combo when editing; ignored in new mode.
    ''' </summary>
    Public ClaveInstitucion As String
    Public ModoNuevo As Boolean
    ''' <summary>
    ''' Row key matched by the update's WHERE clause; used only when ModoNuevo is False.
    ''' </summary>
    Public IdElemento As String
    ''' <summary>
    ''' These four ids go unquoted into the insert, in the order transaction, product, pattern,
    ''' alarm type, so each must be numeric text.
    ''' </summary>
    Public IdTransaccion As String
    Public IdPatron As String
    Public IdTipoAlarma As String
    Public IdProducto As String

    Private Sub PersonasRelacionadasDet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim ocComplejo As New clsComplejo

        Try
            ' The combo is filled before the mode branch so SelectedValue can match
            ' ClaveInstitucion; a failure is shown but loading continues.
            ocComplejo.sbLlenaCombo("SELECT CLAVE, RAZONSOCIAL Nombre FROM cat_CASFIM_ext ORDER BY RAZONSOCIAL", cboClaveInst)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

        If ModoNuevo Then

            cboClaveInst.SelectedIndex = -1
            txtNoCuenta.Text = ""
            txtNombre.Text = ""
            txtApaterno.Text = ""
            txtAmaterno.Text = ""

        Else

            ' Matches the CLAVE column; the text boxes are not filled here.
            cboClaveInst.SelectedValue = ClaveInstitucion

        End If

        ' Statuses 3, 4 and 5 make the form read-only, leaving only Cancel usable.
        If clsVaribles.Id_EstatusTransaccion = 3 Or clsVaribles.Id_EstatusTransaccion = 4 Or clsVaribles.Id_EstatusTransaccion = 5 Then
            BloquearControles()
        End If

    End Sub

    Public Sub BloquearControles()

        txtNoCuenta.Enabled = False
        cboClaveInst.Enabled = False
        txtNombre.Enabled = False
        txtApaterno.Enabled = False
        txtAmaterno.Enabled = False
        btnGuardar.Enabled = False

    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click

        Me.Close()

    End Sub

    Private Sub btnGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGuardar.Click

        Dim ocComplejo As New clsComplejo
        Dim csSql As String

        Try

            If DatosValidos() = False Then

                MessageBox.Show("Revise por favor los datos de cuenta, institución y nombre.", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Else

                If ModoNuevo Then

                    ' Relies on the table's column order, with no column list; single quotes in
                    ' the text are doubled.
                    csSql = "insert into PersonasRelacionadas values(" & IdTransaccion & "," & IdProducto & "," & IdPatron & "," & IdTipoAlarma & ",'" & txtNoCuenta.Text.Trim.Replace("'", "''") & "','" & CStr(cboClaveInst.SelectedValue).Replace("'", "''") & "','" & txtNombre.Text.Trim.Replace("'", "''") & "','" & txtApaterno.Text.Trim.Replace("'", "''") & "','" & txtAmaterno.Text.Trim.Replace("'", "''") & "')"
                    ocComplejo.sbGuardaModifica(csSql)

                Else

                    ' The Id columns are left unchanged.
                    csSql = "update PersonasRelacionadas set NoCuenta = '" & txtNoCuenta.Text.Trim.Replace("'", "''") & "', ClaveCNBVInstitucion = '" & CStr(cboClaveInst.SelectedValue).Replace("'", "''") & "'," & " Nombre='" & txtNombre.Text.Trim.Replace("'", "''") & "'," & " APaterno='" & txtApaterno.Text.Trim.Replace("'", "''") & "'," & " AMaterno='" & txtAmaterno.Text.Trim.Replace("'", "''") & "'" & " WHERE IdElemento = " & IdElemento
                    ocComplejo.sbGuardaModifica(csSql)

                End If

                ' Reached only if the statement ran without throwing; an exception keeps the form
                ' open with the message.
                Me.Close()

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    Public Function DatosValidos() As Boolean

        ' Surnames are optional, and whitespace-only values count as empty.
        If txtNoCuenta.Text.Trim = "" Or txtNombre.Text.Trim = "" Or cboClaveInst.SelectedIndex = -1 Then
            Return False
        Else
            Return True
        End If

    End Function


End Class
