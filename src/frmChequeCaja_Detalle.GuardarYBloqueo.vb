' Saves the cheque details shown on this form through a stored procedure, writes an audit entry
' and then locks the form against further edits. A save click runs SaveRow, which builds one
' positional call to sp_InsertaFCC from the text boxes and sends it through clsComplejo. If that
' succeeds, the click handler records the audit entry and calls BlockControls. SaveRow rethrows
' any error, so the audit entry and the lock happen only after a save that did not fail.
Partial Public Class frmChequeCaja_Detalle
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted literal, for example O'Neil
    ''' becomes O''Neil. Nothing becomes an empty string.
    ''' </summary>
    Private Shared Function SqlText(value As String) As String
        If value Is Nothing Then Return String.Empty
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Trims the value and parses it as a Long, so " 42 " gives 42. Empty, non-numeric or
    ''' out-of-range input gives the bare word NULL, which is concatenated without quotes.
    ''' </summary>
    Private Shared Function SqlNumber(value As String) As String
        Dim number As Long
        If value IsNot Nothing AndAlso Long.TryParse(value.Trim(), number) Then Return number.ToString()
        Return "NULL"
    End Function

    Private Sub SaveRow()
        Try

            Dim varComplejo As New clsComplejo
            Dim periodo As String = String.Empty
            Dim q As Short
            ' Maps the month to its calendar quarter. Month 8 falls in 7, 8, 9, giving q = 3 and
            ' periodo as the current year followed by -3.
            Select Case Now.Month
                Case 1, 2, 3
                    periodo = Now.Year.ToString & "-1"
                    q = 1
                Case 4, 5, 6
                    periodo = Now.Year.ToString & "-2"
                    q = 2
                Case 7, 8, 9
                    periodo = Now.Year.ToString & "-3"
                    q = 3
                Case 10, 11, 12
                    periodo = Now.Year.ToString & "-4"
                    q = 4
            End Select
            ' The arguments are positional, so their order must match the procedure's parameter
            ' list. Adding, removing or swapping one shifts every later value into the wrong
            ' parameter. The quarter and the year go in as bare numbers; periodo is quoted.
            Dim query As String = "sp_InsertaFCC " & q & ", " & Now.Year & ",'" & periodo & "','" & SqlText(txtClvOrgReg.Text) & "'," &
                " '" & SqlText(txtEntidad.Text) & "', '" & SqlText(txtFolCons.Text) & "', '" & SqlText(txtFecha_Op.Text) & "'," &
                " '" & SqlText(txtClvSucursal.Text) & "', '" & SqlText(txtNumCheque.Text) & "', '" & SqlText(txtMoneda.Text) & "'," &
                " '" & SqlText(txtMonto.Text) & "', '" & SqlText(txtNombre_Benefi.Text) & "', '" & SqlText(txtMedio.Text) & "'," &
                " '" & SqlText(txtNumCuenta.Text) & "', '" & SqlText(txtMonedaLiq.Text) & "', '" & SqlText(txtMontoLiq.Text) & "'," &
                " '" & SqlText(txtEmisoraCobro.Text) & "', '" & SqlText(txtMedioCobro.Text) & "', '" & SqlText(txtNumCuentaCobro.Text) & "'," &
                " '" & SqlText(txtMonedaCobro.Text) & "', '" & SqlText(txtMontoCobro.Text) & "', '" & SqlText(txtNomUsuPF.Text) & "'," &
                " '" & SqlText(txtApPatUsuPF.Text) & "', '" & SqlText(txtApMatUsuPF.Text) & "', '" & SqlText(txtFechaUsuPF.Text) & "'," &
                " '" & SqlText(txtCurpUsuPF.Text) & "', '" & SqlText(txtRfcUsuPF.Text) & "', '" & SqlText(txtPaisNacUsuPF.Text) & "'," &
                " '" & SqlText(txtCorreoElecUsuPF.Text) & "', '" & SqlText(txtDenomRazonUsuMR.Text) & "', '" & SqlText(txtFechaConsUsuMR.Text) & "'," &
                " '" & SqlText(txtRfcUsuMR.Text) & "', '" & SqlText(txtPaisNacUsuMR.Text) & "', '" & SqlText(txtCorreoElectUsuMR.Text) & "'," &
                " '" & SqlText(txtNomClientePF.Text) & "', '" & SqlText(txtApPatClientePF.Text) & "', '" & SqlText(txtApMatClientePF.Text) & "'," &
                " '" & SqlText(txtFechaNacClientePF.Text) & "', '" & SqlText(txtCurpClientePF.Text) & "', '" & SqlText(txtRfcClientePF.Text) & "'," &
                " '" & SqlText(txtPaisNacimientoClientePF.Text) & "', '" & SqlText(txtPaisNacionalidadClientePF.Text) & "', '" & SqlText(txtActEconomicaClientePF.Text) & "'," &
                " '" & SqlText(txtCorreoElecClientePF.Text) & "', '" & SqlText(txtDenomRazonClientPM.Text) & "', '" & SqlText(txtFechaConstClientPM.Text) & "', '" & SqlText(txtRfcClientPM.Text) & "'," &
                " '" & SqlText(txtPaisNacionalidadClientPM.Text) & "', '" & SqlText(txtGiroMercClientPM.Text) & "', '" & SqlText(txtCorreoElecClientPM.Text) & "'," &
                " '" & SqlText(txtApodLegalClientPM.Text) & "', '" & SqlText(txtDomicilioNacUN.Text) & "', '" & SqlText(txtCiudaPoblNacUN.Text) & "'," &
                " '" & SqlText(txtColoniaNacUN.Text) & "', '" & SqlText(txtCodPosNacUN.Text) & "', '" & SqlText(txtPaisExt.Text) & "', '" & SqlText(txtDomicExtUN.Text) & "', '" & SqlText(txtCiudaPoblExtUN.Text) & "', '" & SqlText(txtColoniaExtUN.Text) & "', '" & SqlText(txtCodPostalExtUN.Text) & "', '" & SqlText(txtClavePais.Text) & "', '" & SqlText(txtNumTelefono.Text) & "', '" & SqlText(txtExtension.Text) & "', " & SqlNumber(txtIdTransaccion.Text)


            ' Every text field, including the amounts and dates, is sent as a quoted string
            ' exactly as typed. Only the transaction id goes through SqlNumber.
            ' fdtDataSetTabla shows a failure itself and then returns Nothing.
            If varComplejo.fdtDataSetTabla(query) Is Nothing Then Throw New Exception("No se guardaron los datos.")
        Catch ex As Exception
            ' The rethrow after the message sends the error on to btnGuardar_Click. The user then
            ' sees this message and the caller's message too.
            MsgBox("Error al cargar los datos:" & ex.Message, MsgBoxStyle.Information, "Aviso")
            ' Rethrowing instead of swallowing the error is what stops the caller from auditing
            ' and locking after a failed save.
            Throw
        End Try
    End Sub

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        Try

            Dim RegAuditoria As New ClassMyUtils
            ' SaveRow runs first so that a failed save throws before any audit entry is written.
            SaveRow()
            ' Records the current user and the folio in valIndex. The numeric arguments are passed
            ' unchanged to RT_Auditoria.
            RegAuditoria.RT_Auditoria(clsVaribles.varUsuario, 130, 29, "Creacion de registro modificatorio del folio: " & valIndex.ToString() & "")
            ' The lock comes after the audit call. If auditing throws, the controls and the save
            ' button stay enabled.
            BlockControls()
            MsgBox("Se actualizaron los datos", MsgBoxStyle.Information, "Aviso")
        Catch ex As Exception
            ' Errors from SaveRow also land here, so this message appears for save failures as
            ' well as audit failures.
            MsgBox("Error al guardar en auditoria:" & ex.Message, MsgBoxStyle.Information, "Aviso")
        End Try
    End Sub


    ''' <summary>
    ''' Disables the save button and each TextBox that is a direct child of a tab page or of one of
    ''' the listed group boxes. Other control types stay enabled.
    ''' </summary>
    Protected Sub BlockControls()
        ' c only serves as the loop variable for every loop below. Each For Each overwrites this
        ' initial instance.
        Dim c As New Control
        btnGuardar.Enabled = False

        ' Only direct children of each tab page are checked, so text boxes inside group boxes are
        ' not reached here. The group box loops that follow cover those.
        For Each tp As TabPage In TabControl1.TabPages
            For Each c In tp.Controls

                If TypeOf c Is TextBox Then
                    c.Enabled = False

                End If
            Next
        Next

        For Each c In gb_Beneficiario.Controls
            If TypeOf c Is TextBox Then
                c.Enabled = False

            End If
        Next
        For Each c In gb_Liquidacion.Controls
            If TypeOf c Is TextBox Then
                c.Enabled = False

            End If
        Next
        For Each c In gb_PerFisCL.Controls
            If TypeOf c Is TextBox Then
                c.Enabled = False

            End If
        Next
        For Each c In gb_PerMoral.Controls
            If TypeOf c Is TextBox Then
                c.Enabled = False

            End If
        Next
        For Each c In gb_PersonaFisica.Controls
            If TypeOf c Is TextBox Then
                c.Enabled = False

            End If
        Next
        For Each c In gbInstEmisoraCobro.Controls
            If TypeOf c Is TextBox Then
                c.Enabled = False

            End If
        Next
        For Each c In gbLiquidacionCobro.Controls
            If TypeOf c Is TextBox Then
                c.Enabled = False

            End If
        Next
        ' gbPerMoral and gb_PerMoral are separate containers, and each needs its own loop.
        For Each c In gbPerMoral.Controls
            If TypeOf c Is TextBox Then
                c.Enabled = False

            End If
        Next
        For Each c In gbSeparado.Controls
            If TypeOf c Is TextBox Then
                c.Enabled = False

            End If
        Next
        For Each c In gbSeparadoExt.Controls
            If TypeOf c Is TextBox Then
                c.Enabled = False

            End If
        Next
        For Each c In gbUnificado.Controls
            If TypeOf c Is TextBox Then
                c.Enabled = False

            End If
        Next
        For Each c In gbUnificadoExt.Controls
            If TypeOf c Is TextBox Then
                c.Enabled = False

            End If
        Next

    End Sub

    ''' <summary>
    ''' Closing discards any unsaved edits, because nothing here prompts before closing.
    ''' </summary>
    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

End Class
