' Saves the detail form's contents when the save button is clicked. It derives a date three months
' after the date typed in txtFechaHora, then builds one call to the sp_InsertaFDE stored procedure
' from the result of ValidateDate, _idFDE, that date and every text box. It runs that call through
' clsComplejo, then locks the controls, writes an audit entry and tells the user. SqlTexto is the
' single escaping step applied to each text value before it is embedded in the command. The
' command text is kept in the CadSQL field, so it holds the last command built here until
' something else replaces it.
Partial Public Class FrmDetalle
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Doubles every single quote so a value can sit inside a quoted SQL literal without ending it
    ''' early: it's becomes it''s, which the server reads back as it's. Nothing is returned
    ''' unchanged; when concatenated with &amp;, Visual Basic treats it as an empty string, so that
    ''' argument becomes ''.
    ''' </summary>
    Private Function SqlTexto(ByVal valor As String) As String
        If valor Is Nothing Then Return valor
        Return valor.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Runs the whole save in one pass with no early exit: parse the date, build the command,
    ''' execute it, then lock, audit and notify; an exception at any step, such as an unparsable
    ''' date, skips every later step.
    ''' </summary>
    Private Sub btnGuardar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGuardar.Click

        Dim clase As New clsComplejo
        Dim _Resultado As String = String.Empty


        ' Takes the first eight characters as year (1-4), month (5-6) and day (7-8) and joins them
        ' with slashes, so text shaped YYYYMMDD followed by anything becomes YYYY/MM/DD; when the
        ' text is too short, Mid returns shorter or empty pieces rather than failing.
        Dim strFecha As String = Mid(txtFechaHora.Text, 1, 4) & "/" & Mid(txtFechaHora.Text, 5, 2) _
        & "/" & Mid(txtFechaHora.Text, 7, 2)

        ' Convert.ToDateTime parses with the current culture and throws FormatException for a
        ' string it cannot read, for example when the box held fewer than eight digits.
        Dim LaFecha As System.DateTime = System.Convert.ToDateTime(strFecha)


        ' The returned string is sent unchanged, apart from quote escaping, as the first stored
        ' procedure argument.
        _Resultado = ValidateDate()


        ' AddMonths keeps the day of month but clamps it to the last day of the target month, so
        ' day 30 of November moves to the last day of February.
        LaFecha = LaFecha.AddMonths(3)


        ' Every argument is positional and wrapped in quotes as a string literal, so the order
        ' here must match the parameter order of sp_InsertaFDE exactly; adding or removing a field
        ' means changing both sides together. Text box values are trimmed and passed through
        ' SqlTexto, while _idFDE and LaFecha are appended as they are, LaFecha taking Visual
        ' Basic's default Date-to-text conversion, whose format follows the current culture.
        ' Amounts such as txtMontoOperacion also travel as quoted text, leaving any conversion to
        ' the procedure.
        CadSQL = "sp_InsertaFDE '" & SqlTexto(_Resultado) & "','" & SqlTexto(txtClaveOrganoRegulador.Text.Trim()) & "','" & SqlTexto(txtClaveEntidad.Text.Trim()) & "','" & _idFDE.ToString & "','" & LaFecha & "','" _
        & SqlTexto(txtTipoOperacion.Text.Trim()) & "','" & SqlTexto(txtCuentaContrato.Text.Trim()) & "','" & SqlTexto(txtMontoOperacion.Text.Trim()) & "','" & SqlTexto(txtMoneda.Text.Trim()) & "','" _
        & SqlTexto(txtIntrumentoMonetario.Text.Trim()) & "','" & SqlTexto(txtCuentaContratoLiquidacion.Text.Trim()) & "','" & SqlTexto(txtMontoOperacionLiquidacion.Text.Trim()) & "','" _
        & SqlTexto(txtMonedaLiquidacion.Text.Trim()) & "','" & SqlTexto(txtInstrumentoMonetarioLiquidacion.Text.Trim()) & "','" & SqlTexto(txtClaveSucursal.Text.Trim()) & "','" & SqlTexto(txtNombreComisionista.Text.Trim()) & "','" _
        & SqlTexto(txtDomicilioComisionista.Text.Trim()) & "','" & SqlTexto(txtNombreUsuario.Text.Trim()) & "','" & SqlTexto(txtApellidoPaternoUsuario.Text.Trim()) & "','" & SqlTexto(txtApellidoMaternoUsuario.Text.Trim()) & "','" _
        & SqlTexto(txtFechaNaciminetoUsuario.Text.Trim()) & "','" & SqlTexto(txtCurpUsuario.Text.Trim()) & "','" & SqlTexto(txtRFCUsuario.Text.Trim()) & "','" & SqlTexto(txtPaisNacimineto.Text.Trim()) & "','" & SqlTexto(txtPaisNacionalidad.Text.Trim()) & "','" _
        & SqlTexto(txtDomicilioUnificado.Text.Trim()) & "','" & SqlTexto(txtCiudadPoblacion.Text.Trim()) & "','" & SqlTexto(txtColonia.Text.Trim()) & "','" & SqlTexto(txtEnitdadFederativa.Text.Trim()) & "','" & SqlTexto(txtCodigoPostal.Text.Trim()) & "','" & SqlTexto(txtCiudadPoblacionSeparado.Text.Trim()) & "','" _
        & SqlTexto(txtDelegacionMunicipio.Text.Trim()) & "','" & SqlTexto(txtColoniaSeparado.Text.Trim()) & "','" & SqlTexto(txtCalle.Text.Trim()) & "','" & SqlTexto(txtNumeroExterior.Text.Trim()) & "','" & SqlTexto(txtNumeroInterior.Text.Trim()) & "','" & SqlTexto(txtPaisUsuarioExtranjero.Text.Trim()) & "','" _
        & SqlTexto(txtUsuarioDomicilioUnificado.Text.Trim()) & "','" & SqlTexto(txtUsuarioCiudadPoblacion.Text.Trim()) & "','" & SqlTexto(txtUsuarioColonia.Text.Trim()) & "','" & SqlTexto(txtUsuarioSeparadoEstadoProvincia.Text.Trim()) & "','" & SqlTexto(txtUsuarioSeparadoCodigoPostal.Text.Trim()) & "','" & SqlTexto(txtUsuarioSeparadoCiudadPoblacion.Text.Trim()) & "','" _
        & SqlTexto(txtUsuarioSeparadoColonia.Text.Trim()) & "','" & SqlTexto(txtUsuarioSeparadoCalle.Text.Trim()) & "','" & SqlTexto(txtUsuarioSeparadoNumeroExterior.Text.Trim()) & "','" & SqlTexto(txtUsuarioSeparadoNumeroInterior.Text.Trim()) & "','" & SqlTexto(txtTipoIdentificacion.Text.Trim()) & "','" & SqlTexto(txtNumeroIdentificacion.Text.Trim()) & "','" _
         & SqlTexto(txtClavePais.Text.Trim()) & "','" & SqlTexto(txtNumeroTelefono.Text.Trim()) & "','" & SqlTexto(txtExtension.Text.Trim()) & "','" & SqlTexto(txtCorreoElectronico.Text.Trim()) & "','" & SqlTexto(txtFiel.Text.Trim()) & "','" & SqlTexto(txtNombrePersonaFisica.Text.Trim()) & "','" _
        & SqlTexto(txtApellidoPaternoPersonaFisica.Text.Trim()) & "','" & SqlTexto(txtApellidoMaternoPersonaFisica.Text.Trim()) & "','" & SqlTexto(txtFechaNaciminetoPersonaFisica.Text.Trim()) & "','" & SqlTexto(txtCurpPersonaFisica.Text.Trim()) & "','" & SqlTexto(txtRFCPersonaFisica.Text.Trim()) & "','" & SqlTexto(txtPaisNaciminetoPersonaFisica.Text.Trim()) & "','" _
        & SqlTexto(txtPaisNacioalidadPersonaFisica.Text.Trim()) & "','" & SqlTexto(txtActividadEconomicaPersonaFisica.Text.Trim()) & "','" & SqlTexto(txtdomicilio_nacional_unificado_pf_cliente.Text.Trim()) & "','" & SqlTexto(txtciudad_poblacion_nacional_unificado_pf_cliente.Text.Trim()) & "','" & SqlTexto(txtcolonia_nacional_unificado_pf_cliente.Text.Trim()) & "','" _
        & SqlTexto(txtentidad_federativa_nacional_separado_pf_cliente.Text.Trim()) & "','" & SqlTexto(txtcodigo_postal_nacional_separado_pf_cliente.Text.Trim()) & "','" & SqlTexto(txtciudad_poblacion_nacional_separado_pf_cliente.Text.Trim()) & "','" & SqlTexto(txtdelegacion_municipio_nacional_separado_pf_cliente.Text.Trim()) & "','" & SqlTexto(txtcolonia_nacional_separado_pf_cliente.Text.Trim()) & "','" & SqlTexto(txtcalle_nacional_separado_pf_cliente.Text.Trim()) & "','" _
        & SqlTexto(txtnumero_exterior_nacional_separado_pf_cliente.Text.Trim()) & "','" & SqlTexto(txtnumero_interior_nacional_separado_pf_cliente.Text.Trim()) & "','" & SqlTexto(txtpais_extranjero_pf_cliente.Text.Trim()) & "','" & SqlTexto(txtdomicilio_extranjero_unificado_pf_cliente.Text.Trim()) & "','" & SqlTexto(txtciudad_poblacion_extranjero_unificado_pf_cliente.Text.Trim()) & "','" & SqlTexto(txtcolonia_extranjero_unificado_pf_cliente.Text.Trim()) & "','" _
        & SqlTexto(txtestado_provincia_extranjero_separado_pf_cliente.Text.Trim()) & "','" & SqlTexto(txtcodigo_postal_extranjero_separado_pf_cliente.Text.Trim()) & "','" & SqlTexto(txtciudad_poblacion_extranjero_separado_pf_cliente.Text.Trim()) & "','" & SqlTexto(txtcolonia_extranjero_separado_pf_cliente.Text.Trim()) & "','" & SqlTexto(txtcalle_extranjero_separado_pf_cliente.Text.Trim()) & "','" & SqlTexto(txtnumero_exterior_extranjero_separado_pf_cliente.Text.Trim()) & "','" _
        & SqlTexto(txtnumero_interior_extranjero_separado_pf_cliente.Text.Trim()) & "','" & SqlTexto(txtclave_pais_telefono_pf_cliente.Text.Trim()) & "','" & SqlTexto(txtnumero_telefono_pf_cliente.Text.Trim()) & "','" & SqlTexto(txtextension_telefono_pf_cliente.Text.Trim()) & "','" & SqlTexto(txtcorreo_electronico_pf_cliente.Text.Trim()) & "','" & SqlTexto(txtfiel_pf_cliente.Text.Trim()) & "','" & SqlTexto(txtdenominacion_razon_pm_cliente.Text.Trim()) & "','" _
        & SqlTexto(txtfecha_constitucion_pm_cliente.Text.Trim()) & "','" & SqlTexto(txtrfc_pm_cliente.Text.Trim()) & "','" & SqlTexto(txtpais_nacionalidad_pm_cliente.Text.Trim()) & "','" & SqlTexto(txtgiro_mercantil_pm_cliente.Text.Trim()) & "','" & SqlTexto(txtdomicilio_nacional_unificado_pm_cliente.Text.Trim()) & "','" & SqlTexto(txtciudad_poblacion_nacional_unificado_pm_cliente.Text.Trim()) & "','" _
        & SqlTexto(txtcolonia_nacional_unificado_pm_cliente.Text.Trim()) & "','" & SqlTexto(txtentidad_federativa_nacional_separado_pm_cliente.Text.Trim()) & "','" & SqlTexto(txtcodigo_postal_nacional_separado_pm_cliente.Text.Trim()) & "','" & SqlTexto(txtciudad_poblacion_nacional_separado_pm_cliente.Text.Trim()) & "','" & SqlTexto(txtdelegacion_municipio_nacional_separado_pm_cliente.Text.Trim()) & "','" & SqlTexto(txtcolonia_nacional_separado_pm_cliente.Text.Trim()) & "','" _
        & SqlTexto(txtcalle_nacional_separado_pm_cliente.Text.Trim()) & "','" & SqlTexto(txtnumero_exterior_nacional_separado_pm_cliente.Text.Trim()) & "','" & SqlTexto(txtnumero_interior_nacional_separado_pm_cliente.Text.Trim()) & "','" & SqlTexto(txtpais_extranjero_pm_cliente.Text.Trim()) & "','" & SqlTexto(txtdomicilio_extranjero_unificado_pm_cliente.Text.Trim()) & "','" & SqlTexto(txtciudad_poblacion_extranjero_unificado_pm_cliente.Text.Trim()) & "','" _
        & SqlTexto(txtcolonia_extranjero_unificado_pm_cliente.Text.Trim()) & "','" & SqlTexto(txtestado_provincia_extranjero_separado_pm_cliente.Text.Trim()) & "','" & SqlTexto(txtcodigo_postal_extranjero_separado_pm_cliente.Text.Trim()) & "','" & SqlTexto(txtciudad_poblacion_extranjero_separado_pm_cliente.Text.Trim()) & "','" & SqlTexto(txtcolonia_extranjero_separado_pm_cliente.Text.Trim()) & "','" & SqlTexto(txtcalle_extranjero_separado_pm_cliente.Text.Trim()) & "','" _
        & SqlTexto(txtnumero_exterior_extranjero_separado_pm_cliente.Text.Trim()) & "','" & SqlTexto(txtnumero_interior_extranjero_separado_pm_cliente.Text.Trim()) & "','" & SqlTexto(txtclave_pais_telefono_pm_cliente.Text.Trim()) & "','" & SqlTexto(txtnumero_telefono_pm_cliente.Text.Trim()) & "','" & SqlTexto(txtextension_telefono_pm_cliente.Text.Trim()) & "','" & SqlTexto(txtcorreo_electronico_pm_cliente.Text.Trim()) & "','" & SqlTexto(txtfiel_pm_cliente.Text.Trim()) & "','" _
        & SqlTexto(txtapoderado_legal_pm_cliente.Text.Trim()) & "'"


        ' The command text is handed to clsComplejo.fdtDataSetTabla; any value it returns is
        ' discarded, so this call is made only for its effect of running the insert.
        clase.fdtDataSetTabla(CadSQL)

        ' Locking happens only after the insert call returns, so an exception there leaves the
        ' form editable for another attempt.
        BlockControls()
        Dim clase2 As New ClassMyUtils
        ' The audit entry records the current user from clsVaribles.varUsuario and the folio held
        ' in _idFDE; the numeric codes 132 and 30 are passed as they stand.
        clase2.RT_Auditoria(clsVaribles.varUsuario, 132, 30, "Creacion de registro Dolares en Efectivo del folio: " & _idFDE.ToString & "")

        ' Reached last, only after both the insert and the audit call have returned without an
        ' exception.
        MsgBox("Se actualizaron los datos", MsgBoxStyle.Information, "Aviso")

    End Sub

End Class
