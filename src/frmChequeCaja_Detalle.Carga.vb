Partial Public Class frmChequeCaja_Detalle
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the screen and then locks the certificate identification fields, so they always end up
    ''' disabled whatever state CargarForma leaves them in.
    ''' </summary>
    Private Sub frmChequeCaja_Detalle_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' CargarForma catches its own errors and returns normally when no row is found, so the
        ' disabling lines below run even when loading fails.
        CargarForma()

        '#####  Seccion de Identificación del certificado

        txtClvOrgReg.Enabled = False
        ' Enabled = False rather than ReadOnly: the boxes grey out and cannot take focus, so the
        ' user can neither edit nor select their text. Code can still set their Text.
        txtFolCons.Enabled = False
        ' txtFolioPrevio is filled by CargarForma but is not among the values SaveRow sends.
        txtFolioPrevio.Enabled = False
        ' A disabled box still keeps its Text, so SaveRow still sends txtEntidad as the second
        ' text argument to sp_InsertaFCC.
        txtEntidad.Enabled = False

    End Sub

    ''' <summary>
    ''' Loads the FCC record valIndex (sp_ConsultaFCC with the id) into the text boxes that SaveRow sends back.
    ''' </summary>
    Private Sub CargarForma()
        Dim clCmp As New clsComplejo
        Try
            clCmp.ConectaBD()
            ' The procedure's first argument is the literal NULL. Only the record id is bound as a
            ' parameter.
            Dim cmd As New System.Data.SqlClient.SqlCommand("EXEC sp_ConsultaFCC NULL, @IdFCC", clCmp.cn)
            ' A valIndex that cannot convert to Integer throws here and ends in the Catch message,
            ' with no box changed.
            cmd.Parameters.AddWithValue("@IdFCC", CInt(valIndex))
            Dim dt As New DataTable
            dt.Load(cmd.ExecuteReader())
            ' The rows already sit in dt, so the connection can close before the boxes are filled.
            clCmp.sbCierraCn()
            ' When no row matches, the boxes keep their current text and no message is shown.
            If dt.Rows.Count = 0 Then Exit Sub
            ' The array alternates each TextBox with its column name. Adding a field means adding
            ' both entries next to each other, or every later pair shifts out of step.
            Dim campos() As Object = {txtClvOrgReg, "clave_organo_regulador", txtEntidad, "clave_entidad", txtFolCons, "folio_consecutivo",
                txtFolioPrevio, "folio_previo", txtFecha_Op, "fecha", txtClvSucursal, "clave_sucursal", txtNumCheque, "numero_cheque",
                txtMoneda, "moneda_cheque", txtMonto, "monto_cheque", txtNombre_Benefi, "nombre_beneficiario", txtMedio, "medio_liquidacion_expedicion",
                txtNumCuenta, "numero_cuenta_cargo_expedicion", txtMonedaLiq, "moneda_liquidacion_expedicion", txtMontoLiq, "monto_liquidacion_expedicion",
                txtEmisoraCobro, "institucion_emisora", txtMedioCobro, "medio_liquidacion_cobro", txtNumCuentaCobro, "numero_cuenta_abono_cobro",
                txtMonedaCobro, "moneda_liquidacion_cobro", txtMontoCobro, "monto_liquidacion_cobro", txtNomUsuPF, "nombre_usuario_pf",
                txtApPatUsuPF, "apellido_paterno_usuario_pf", txtApMatUsuPF, "apellido_materno_usuario_pf", txtFechaUsuPF, "fecha_nacimiento_usuario_pf",
                txtCurpUsuPF, "curp_usuario_pf", txtRfcUsuPF, "rfc_usuario_pf", txtPaisNacUsuPF, "pais_nacionalidad_usuario_pf",
                txtCorreoElecUsuPF, "correo_electronico_usuario_pf", txtDenomRazonUsuMR, "denominacion_razon_usuario_pm", txtFechaConsUsuMR, "fecha_constitucion_usuario_pm",
                txtRfcUsuMR, "rfc_usuario_pm", txtPaisNacUsuMR, "pais_nacionalidad_usuario_pm", txtCorreoElectUsuMR, "correo_electronico_usuario_pm",
                txtNomClientePF, "nombre_cliente_pf", txtApPatClientePF, "apellido_paterno_cliente_pf", txtApMatClientePF, "apellido_materno_cliente_pf",
                txtFechaNacClientePF, "fecha_nacimiento_cliente_pf", txtCurpClientePF, "curp_cliente_pf", txtRfcClientePF, "rfc_cliente_pf",
                txtPaisNacimientoClientePF, "pais_nacimiento_cliente_pf", txtPaisNacionalidadClientePF, "pais_nacionalidad_cliente_pf", txtActEconomicaClientePF, "actividad_economica_cliente_pf",
                txtCorreoElecClientePF, "correo_electronico_cliente_pf", txtDenomRazonClientPM, "denominacion_razon_cliente_pm", txtFechaConstClientPM, "fecha_constitucion_cliente_pm",
                txtRfcClientPM, "rfc_cliente_pm", txtPaisNacionalidadClientPM, "pais_nacionalidad_cliente_pm", txtGiroMercClientPM, "giro_mercantil_cliente_pm",
                txtCorreoElecClientPM, "correo_electronico_cliente_pm", txtApodLegalClientPM, "apoderado_legal_cliente_pm", txtDomicilioNacUN, "domicilio_nacional_unificado",
                txtCiudaPoblNacUN, "ciudad_poblacion_nacional_unificado", txtColoniaNacUN, "colonia_nacional_unificado", txtCodPosNacUN, "codigo_postal_nacional_unificado",
                txtPaisExt, "pais_extranjero", txtDomicExtUN, "domicilio_extranjero_unificado", txtCiudaPoblExtUN, "ciudad_poblacion_extranjero_unificado",
                txtColoniaExtUN, "colonia_extranjero_unificado", txtCodPostalExtUN, "codigo_postal_extranjero_unificado", txtClavePais, "clave_pais_telefono",
                txtNumTelefono, "numero_telefono", txtExtension, "extension_telefono", txtIdTransaccion, "IdTransaccion"}
            ' Step 2 visits each pair once. For example, i = 0 reads txtClvOrgReg with
            ' "clave_organo_regulador", and i = 2 reads txtEntidad with "clave_entidad".
            For i As Integer = 0 To campos.Length - 1 Step 2
                ' Only the first row is used. A DBNull column becomes an empty string. A column
                ' name missing from the result throws, leaving the boxes filled up to that point.
                CType(campos(i), TextBox).Text = dt.Rows(0)(CStr(campos(i + 1))).ToString()
            Next
        Catch ex As Exception
            ' After the message the method returns normally rather than rethrowing, so the form
            ' still opens with whatever was loaded.
            MsgBox("Error al cargar los datos:" & ex.Message, MsgBoxStyle.Information, "Aviso")
        End Try
    End Sub

End Class
