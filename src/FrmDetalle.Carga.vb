' Loads a single FDE record into this detail form when it opens and shows each of its columns in
' its own text box. The Load handler first runs the period check, which may call BlockControls. It
' then shows the quarter, runs the stored procedure keyed by _idFDE through clCmp, and reads the
' first row of the first result table. Every column goes through the same guard, which turns
' DBNull into an empty string, and afterwards a fixed set of header boxes is disabled. All of this
' runs inside a single Try block, so any failure stops the load at that point and shows the
' exception message instead of closing the form.
Imports System.Data.OleDb
Imports System.Windows.Forms.Control

Partial Public Class FrmDetalle
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the form first loads, before it is shown. It reads ValPeriodo, Trimestre and
    ''' _idFDE as they stand at that moment and does not check them, so whoever opens the form must
    ''' set them first.
    ''' </summary>
    Private Sub FrmDetalle_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' One Try covers the whole load. An exception at any step skips every later step,
        ' including the Enabled assignments at the end. Boxes filled before the failure keep their
        ' new text, boxes after it keep their designer text, and the form still opens.
        Try

            ' The period check runs before the data is read but does not stop the load: the record
            ' is fetched and shown whether or not BlockControls ran.
            If Not ValPeriodo Then
                BlockControls()
            End If

            ' The quarter is shown through ToString, so the label holds whatever default text form
            ' Trimestre produces, with no extra formatting.
            lblTrimestreReportado.Text = Trimestre.ToString

            ' The command text is the procedure name, a space, and the id, so an _idFDE of 15
            ' gives "sp_ConsultaFDEIdFDE 15". The id is joined in as text, so its string form must
            ' read correctly as the procedure's argument.
            CadSQL = "sp_ConsultaFDEIdFDE " & _idFDE
            ' No return value is used. The record is read back from clCmp.ds on the next line, so
            ' this code depends on the call having placed the record in the first table of ds.
            clCmp.fdtDataSetTabla(CadSQL)
            ' Only the first row of the first table is read, and any further rows are ignored. If
            ' that table has no rows, Rows(0) throws, the Catch shows the message, and every box
            ' below keeps its designer text.
            With clCmp.ds.Tables(0).Rows(0)
                ' Every assignment in this block follows the same pattern. IIf evaluates both of
                ' its branches, so each column is read twice. A DBNull value becomes "", and any
                ' other value is converted implicitly to String using the current culture. For
                ' example, a numeric 1500.5 shows as 1500,5 under a culture that uses a decimal
                ' comma. A column name that is missing from the result throws and ends the copy at
                ' that line.
                txtClaveOrganoRegulador.Text = IIf(IsDBNull(.Item("clave_organo_regulador")) = True, "", .Item("clave_organo_regulador"))
                txtClaveEntidad.Text = IIf(IsDBNull(.Item("clave_entidad")) = True, "", .Item("clave_entidad"))
                txtFolioConsecutivo.Text = IIf(IsDBNull(.Item("folio_consecutivo")) = True, "", .Item("folio_consecutivo"))
                txtFolioPrevio.Text = IIf(IsDBNull(.Item("folio_previo")) = True, "", .Item("folio_previo"))
                ' fecha_hora is shown as the converted text of whatever type the column holds, so
                ' a date value appears in the current culture's date format rather than a fixed
                ' layout.
                txtFechaHora.Text = IIf(IsDBNull(.Item("fecha_hora")) = True, "", .Item("fecha_hora"))
                txtTipoOperacion.Text = IIf(IsDBNull(.Item("tipo_operacion")) = True, "", .Item("tipo_operacion"))
                txtCuentaContrato.Text = IIf(IsDBNull(.Item("cuenta_contrato")) = True, "", .Item("cuenta_contrato"))
                ' The amount is shown as plain converted text. No currency or fixed decimal
                ' formatting is applied, so the number of decimals depends on the stored value and
                ' its type.
                txtMontoOperacion.Text = IIf(IsDBNull(.Item("monto_operacion")) = True, "", .Item("monto_operacion"))
                txtMoneda.Text = IIf(IsDBNull(.Item("moneda")) = True, "", .Item("moneda"))
                txtIntrumentoMonetario.Text = IIf(IsDBNull(.Item("instrumento_monetario")) = True, "", .Item("instrumento_monetario"))
                txtCuentaContratoLiquidacion.Text = IIf(IsDBNull(.Item("cuenta_contrato_liquidacion")) = True, "", .Item("cuenta_contrato_liquidacion"))
                txtMontoOperacionLiquidacion.Text = IIf(IsDBNull(.Item("monto_operacion_liquidacion")) = True, "", .Item("monto_operacion_liquidacion"))
                txtMonedaLiquidacion.Text = IIf(IsDBNull(.Item("moneda_liquidacion")) = True, "", .Item("moneda_liquidacion"))
                txtInstrumentoMonetarioLiquidacion.Text = IIf(IsDBNull(.Item("instrumento_monetario_liquidacion")) = True, "", .Item("instrumento_monetario_liquidacion"))
                txtClaveSucursal.Text = IIf(IsDBNull(.Item("clave_sucursal")) = True, "", .Item("clave_sucursal"))
                txtNombreComisionista.Text = IIf(IsDBNull(.Item("nombre_comisionista")) = True, "", .Item("nombre_comisionista"))
                txtDomicilioComisionista.Text = IIf(IsDBNull(.Item("domicilio_comisionista")) = True, "", .Item("domicilio_comisionista"))
                ' The usuario identity, contact and address columns come next. Each line reads its
                ' own column, so a partly filled record shows blanks only where its own columns
                ' are DBNull.
                txtNombreUsuario.Text = IIf(IsDBNull(.Item("nombre_usuario")) = True, "", .Item("nombre_usuario"))
                txtApellidoPaternoUsuario.Text = IIf(IsDBNull(.Item("apellido_paterno_usuario")) = True, "", .Item("apellido_paterno_usuario"))
                txtApellidoMaternoUsuario.Text = IIf(IsDBNull(.Item("apellido_materno_usuario")) = True, "", .Item("apellido_materno_usuario"))
                txtFechaNaciminetoUsuario.Text = IIf(IsDBNull(.Item("fecha_nacimiento_usuario")) = True, "", .Item("fecha_nacimiento_usuario"))
                txtCurpUsuario.Text = IIf(IsDBNull(.Item("curp_usuario")) = True, "", .Item("curp_usuario"))
                txtRFCUsuario.Text = IIf(IsDBNull(.Item("rfc_usuario")) = True, "", .Item("rfc_usuario"))
                txtPaisNacimineto.Text = IIf(IsDBNull(.Item("pais_nacimiento_usuario")) = True, "", .Item("pais_nacimiento_usuario"))
                txtPaisNacionalidad.Text = IIf(IsDBNull(.Item("pais_nacionalidad_usuario")) = True, "", .Item("pais_nacionalidad_usuario"))
                txtTipoIdentificacion.Text = IIf(IsDBNull(.Item("tipo_identificacion_usuario")) = True, "", .Item("tipo_identificacion_usuario"))
                txtNumeroIdentificacion.Text = IIf(IsDBNull(.Item("numero_identificacion_usuario")) = True, "", .Item("numero_identificacion_usuario"))
                txtClavePais.Text = IIf(IsDBNull(.Item("clave_pais_telefono_usuario")) = True, "", .Item("clave_pais_telefono_usuario"))
                txtNumeroTelefono.Text = IIf(IsDBNull(.Item("numero_telefono_usuario")) = True, "", .Item("numero_telefono_usuario"))
                txtExtension.Text = IIf(IsDBNull(.Item("extension_telefono_usuario")) = True, "", .Item("extension_telefono_usuario"))
                txtCorreoElectronico.Text = IIf(IsDBNull(.Item("correo_electronico_usuario")) = True, "", .Item("correo_electronico_usuario"))
                txtFiel.Text = IIf(IsDBNull(.Item("fiel_usuario")) = True, "", .Item("fiel_usuario"))
                ' Addresses come as an unificado set and a separado set, each with its own
                ' columns, and the code fills both sets every time. Whichever set a record does
                ' not use shows empty boxes, provided its columns are DBNull.
                txtDomicilioUnificado.Text = IIf(IsDBNull(.Item("domicilio_usuario_nacional_unificado")) = True, "", .Item("domicilio_usuario_nacional_unificado"))
                txtCiudadPoblacion.Text = IIf(IsDBNull(.Item("ciudad_poblacion_usuario_nacional_unificado")) = True, "", .Item("ciudad_poblacion_usuario_nacional_unificado"))
                txtColonia.Text = IIf(IsDBNull(.Item("colonia_usuario_nacional_unificado")) = True, "", .Item("colonia_usuario_nacional_unificado"))
                txtEnitdadFederativa.Text = IIf(IsDBNull(.Item("entidad_federativa_usuario_nacional_separado")) = True, "", .Item("entidad_federativa_usuario_nacional_separado"))
                txtCodigoPostal.Text = IIf(IsDBNull(.Item("codigo_postal_usuario_nacional_separado")) = True, "", .Item("codigo_postal_usuario_nacional_separado"))
                txtCiudadPoblacionSeparado.Text = IIf(IsDBNull(.Item("ciudad_poblacion_usuario_nacional_separado")) = True, "", .Item("ciudad_poblacion_usuario_nacional_separado"))
                txtDelegacionMunicipio.Text = IIf(IsDBNull(.Item("delegacion_municipio_usuario_nacional_separado")) = True, "", .Item("delegacion_municipio_usuario_nacional_separado"))
                txtColoniaSeparado.Text = IIf(IsDBNull(.Item("colonia_usuario_nacional_separado")) = True, "", .Item("colonia_usuario_nacional_separado"))
                txtCalle.Text = IIf(IsDBNull(.Item("calle_usuario_nacional_separado")) = True, "", .Item("calle_usuario_nacional_separado"))
                txtNumeroExterior.Text = IIf(IsDBNull(.Item("numero_exterior_usuario_extranjero_separado")) = True, "", .Item("numero_exterior_usuario_extranjero_separado"))
                txtNumeroInterior.Text = IIf(IsDBNull(.Item("numero_interior_usuario_extranjero_separado")) = True, "", .Item("numero_interior_usuario_extranjero_separado"))
                ' The pf_cliente columns begin here. They are filled no matter which kind of
                ' client the record holds, so a record that uses the pm_cliente columns shows
                ' these boxes empty when its pf_cliente columns are DBNull.
                txtNombrePersonaFisica.Text = IIf(IsDBNull(.Item("nombre_pf_cliente")) = True, "", .Item("nombre_pf_cliente"))
                txtApellidoPaternoPersonaFisica.Text = IIf(IsDBNull(.Item("apellido_paterno_pf_cliente")) = True, "", .Item("apellido_paterno_pf_cliente"))
                txtApellidoMaternoPersonaFisica.Text = IIf(IsDBNull(.Item("apellido_materno_pf_cliente")) = True, "", .Item("apellido_materno_pf_cliente"))
                txtFechaNaciminetoPersonaFisica.Text = IIf(IsDBNull(.Item("fecha_nacimiento_pf_cliente")) = True, "", .Item("fecha_nacimiento_pf_cliente"))
                txtCurpPersonaFisica.Text = IIf(IsDBNull(.Item("curp_pf_cliente")) = True, "", .Item("curp_pf_cliente"))
                txtRFCPersonaFisica.Text = IIf(IsDBNull(.Item("rfc_pf_cliente")) = True, "", .Item("rfc_pf_cliente"))
                txtPaisNaciminetoPersonaFisica.Text = IIf(IsDBNull(.Item("pais_nacimiento_pf_cliente")) = True, "", .Item("pais_nacimiento_pf_cliente"))
                txtPaisNacioalidadPersonaFisica.Text = IIf(IsDBNull(.Item("pais_nacionalidad_pf_cliente")) = True, "", .Item("pais_nacionalidad_pf_cliente"))
                txtActividadEconomicaPersonaFisica.Text = IIf(IsDBNull(.Item("actividad_economica_pf_cliente")) = True, "", .Item("actividad_economica_pf_cliente"))
                ' The usuario extranjero columns are copied the same way as the national ones.
                ' Both national and foreign boxes are always written, and only the null guard
                ' decides which of them show text.
                txtPaisUsuarioExtranjero.Text = IIf(IsDBNull(.Item("pais_usuario_extranjero")) = True, "", .Item("pais_usuario_extranjero"))
                txtUsuarioDomicilioUnificado.Text = IIf(IsDBNull(.Item("domicilio_usuario_extranjero_unificado")) = True, "", .Item("domicilio_usuario_extranjero_unificado"))
                txtUsuarioCiudadPoblacion.Text = IIf(IsDBNull(.Item("ciudad_poblacion_usuario_extranjero_unificado")) = True, "", .Item("ciudad_poblacion_usuario_extranjero_unificado"))
                txtUsuarioColonia.Text = IIf(IsDBNull(.Item("colonia_usuario_extranjero_unificado")) = True, "", .Item("colonia_usuario_extranjero_unificado"))
                txtUsuarioSeparadoEstadoProvincia.Text = IIf(IsDBNull(.Item("estado_provincia_usuario_extranjero_separado")) = True, "", .Item("estado_provincia_usuario_extranjero_separado"))
                txtUsuarioSeparadoCodigoPostal.Text = IIf(IsDBNull(.Item("codigo_postal_usuario_extranjero_separado")) = True, "", .Item("codigo_postal_usuario_extranjero_separado"))
                txtUsuarioSeparadoCiudadPoblacion.Text = IIf(IsDBNull(.Item("ciudad_poblacion_usuario_extranjero_separado")) = True, "", .Item("ciudad_poblacion_usuario_extranjero_separado"))
                txtUsuarioSeparadoColonia.Text = IIf(IsDBNull(.Item("colonia_usuario_extranjero_separado")) = True, "", .Item("colonia_usuario_extranjero_separado"))
                txtUsuarioSeparadoCalle.Text = IIf(IsDBNull(.Item("calle_usuario_extranjero_separado")) = True, "", .Item("calle_usuario_extranjero_separado"))
                txtUsuarioSeparadoNumeroExterior.Text = IIf(IsDBNull(.Item("numero_exterior_usuario_extranjero_separado")) = True, "", .Item("numero_exterior_usuario_extranjero_separado"))
                txtUsuarioSeparadoNumeroInterior.Text = IIf(IsDBNull(.Item("numero_interior_usuario_extranjero_separado")) = True, "", .Item("numero_interior_usuario_extranjero_separado"))

                ' The pf_cliente phone, email and fiel columns are assigned here, apart from the
                ' other pf_cliente fields. Each line is independent, so this order only matters
                ' when a column is missing: the lines above it will already have been filled.
                txtclave_pais_telefono_pf_cliente.Text = IIf(IsDBNull(.Item("clave_pais_telefono_pf_cliente")) = True, "", .Item("clave_pais_telefono_pf_cliente"))
                txtnumero_telefono_pf_cliente.Text = IIf(IsDBNull(.Item("numero_telefono_pf_cliente")) = True, "", .Item("numero_telefono_pf_cliente"))
                txtextension_telefono_pf_cliente.Text = IIf(IsDBNull(.Item("extension_telefono_pf_cliente")) = True, "", .Item("extension_telefono_pf_cliente"))
                txtcorreo_electronico_pf_cliente.Text = IIf(IsDBNull(.Item("correo_electronico_pf_cliente")) = True, "", .Item("correo_electronico_pf_cliente"))
                txtfiel_pf_cliente.Text = IIf(IsDBNull(.Item("fiel_pf_cliente")) = True, "", .Item("fiel_pf_cliente"))

                ' The pm_cliente columns start here and are written unconditionally, just like the
                ' pf_cliente ones. The form therefore never decides which client type applies; it
                ' only mirrors what the row contains.
                txtdenominacion_razon_pm_cliente.Text = IIf(IsDBNull(.Item("denominacion_razon_pm_cliente")) = True, "", .Item("denominacion_razon_pm_cliente"))
                txtfecha_constitucion_pm_cliente.Text = IIf(IsDBNull(.Item("fecha_constitucion_pm_cliente")) = True, "", .Item("fecha_constitucion_pm_cliente"))
                txtrfc_pm_cliente.Text = IIf(IsDBNull(.Item("rfc_pm_cliente")) = True, "", .Item("rfc_pm_cliente"))
                txtpais_nacionalidad_pm_cliente.Text = IIf(IsDBNull(.Item("pais_nacionalidad_pm_cliente")) = True, "", .Item("pais_nacionalidad_pm_cliente"))
                txtgiro_mercantil_pm_cliente.Text = IIf(IsDBNull(.Item("giro_mercantil_pm_cliente")) = True, "", .Item("giro_mercantil_pm_cliente"))

                ' The pm_cliente national address also has a unificado group and a separado group.
                ' Both are loaded, and the null guard leaves the unused group blank.
                txtdomicilio_nacional_unificado_pm_cliente.Text = IIf(IsDBNull(.Item("domicilio_nacional_unificado_pm_cliente")) = True, "", .Item("domicilio_nacional_unificado_pm_cliente"))
                txtciudad_poblacion_nacional_unificado_pm_cliente.Text = IIf(IsDBNull(.Item("ciudad_poblacion_nacional_unificado_pm_cliente")) = True, "", .Item("ciudad_poblacion_nacional_unificado_pm_cliente"))
                txtcolonia_nacional_unificado_pm_cliente.Text = IIf(IsDBNull(.Item("colonia_nacional_unificado_pm_cliente")) = True, "", .Item("colonia_nacional_unificado_pm_cliente"))
                txtentidad_federativa_nacional_separado_pm_cliente.Text = IIf(IsDBNull(.Item("entidad_federativa_nacional_separado_pm_cliente")) = True, "", .Item("entidad_federativa_nacional_separado_pm_cliente"))
                txtcodigo_postal_nacional_separado_pm_cliente.Text = IIf(IsDBNull(.Item("codigo_postal_nacional_separado_pm_cliente")) = True, "", .Item("codigo_postal_nacional_separado_pm_cliente"))

                ' This continues the pm_cliente national separado group. Each street-level part
                ' has its own column, so a record may fill some of these boxes and leave others
                ' blank.
                txtciudad_poblacion_nacional_separado_pm_cliente.Text = IIf(IsDBNull(.Item("ciudad_poblacion_nacional_separado_pm_cliente")) = True, "", .Item("ciudad_poblacion_nacional_separado_pm_cliente"))
                txtdelegacion_municipio_nacional_separado_pm_cliente.Text = IIf(IsDBNull(.Item("delegacion_municipio_nacional_separado_pm_cliente")) = True, "", .Item("delegacion_municipio_nacional_separado_pm_cliente"))
                txtcolonia_nacional_separado_pm_cliente.Text = IIf(IsDBNull(.Item("colonia_nacional_separado_pm_cliente")) = True, "", .Item("colonia_nacional_separado_pm_cliente"))
                txtcalle_nacional_separado_pm_cliente.Text = IIf(IsDBNull(.Item("calle_nacional_separado_pm_cliente")) = True, "", .Item("calle_nacional_separado_pm_cliente"))
                txtnumero_exterior_nacional_separado_pm_cliente.Text = IIf(IsDBNull(.Item("numero_exterior_nacional_separado_pm_cliente")) = True, "", .Item("numero_exterior_nacional_separado_pm_cliente"))
                txtnumero_interior_nacional_separado_pm_cliente.Text = IIf(IsDBNull(.Item("numero_interior_nacional_separado_pm_cliente")) = True, "", .Item("numero_interior_nacional_separado_pm_cliente"))

                ' The pm_cliente foreign address follows the same two-group layout, starting with
                ' the country column and then the unificado fields.
                txtpais_extranjero_pm_cliente.Text = IIf(IsDBNull(.Item("pais_extranjero_pm_cliente")) = True, "", .Item("pais_extranjero_pm_cliente"))
                txtdomicilio_extranjero_unificado_pm_cliente.Text = IIf(IsDBNull(.Item("domicilio_extranjero_unificado_pm_cliente")) = True, "", .Item("domicilio_extranjero_unificado_pm_cliente"))
                txtciudad_poblacion_extranjero_unificado_pm_cliente.Text = IIf(IsDBNull(.Item("ciudad_poblacion_extranjero_unificado_pm_cliente")) = True, "", .Item("ciudad_poblacion_extranjero_unificado_pm_cliente"))
                txtcolonia_extranjero_unificado_pm_cliente.Text = IIf(IsDBNull(.Item("colonia_extranjero_unificado_pm_cliente")) = True, "", .Item("colonia_extranjero_unificado_pm_cliente"))

                ' This is the pm_cliente foreign separado group. Its boxes are filled
                ' independently of the unificado ones just above, so both groups can show text if
                ' the row holds both.
                txtestado_provincia_extranjero_separado_pm_cliente.Text = IIf(IsDBNull(.Item("estado_provincia_extranjero_separado_pm_cliente")) = True, "", .Item("estado_provincia_extranjero_separado_pm_cliente"))
                txtcodigo_postal_extranjero_separado_pm_cliente.Text = IIf(IsDBNull(.Item("codigo_postal_extranjero_separado_pm_cliente")) = True, "", .Item("codigo_postal_extranjero_separado_pm_cliente"))
                txtciudad_poblacion_extranjero_separado_pm_cliente.Text = IIf(IsDBNull(.Item("ciudad_poblacion_extranjero_separado_pm_cliente")) = True, "", .Item("ciudad_poblacion_extranjero_separado_pm_cliente"))
                txtcolonia_extranjero_separado_pm_cliente.Text = IIf(IsDBNull(.Item("colonia_extranjero_separado_pm_cliente")) = True, "", .Item("colonia_extranjero_separado_pm_cliente"))
                txtcalle_extranjero_separado_pm_cliente.Text = IIf(IsDBNull(.Item("calle_extranjero_separado_pm_cliente")) = True, "", .Item("calle_extranjero_separado_pm_cliente"))

                txtnumero_exterior_extranjero_separado_pm_cliente.Text = IIf(IsDBNull(.Item("numero_exterior_extranjero_separado_pm_cliente")) = True, "", .Item("numero_exterior_extranjero_separado_pm_cliente"))
                txtnumero_interior_extranjero_separado_pm_cliente.Text = IIf(IsDBNull(.Item("numero_interior_extranjero_separado_pm_cliente")) = True, "", .Item("numero_interior_extranjero_separado_pm_cliente"))
                ' The pm_cliente phone is split into country code, number and extension, and each
                ' part comes from its own column. A record with a number but no extension shows an
                ' empty extension box.
                txtclave_pais_telefono_pm_cliente.Text = IIf(IsDBNull(.Item("clave_pais_telefono_pm_cliente")) = True, "", .Item("clave_pais_telefono_pm_cliente"))
                txtnumero_telefono_pm_cliente.Text = IIf(IsDBNull(.Item("numero_telefono_pm_cliente")) = True, "", .Item("numero_telefono_pm_cliente"))
                txtextension_telefono_pm_cliente.Text = IIf(IsDBNull(.Item("extension_telefono_pm_cliente")) = True, "", .Item("extension_telefono_pm_cliente"))
                txtcorreo_electronico_pm_cliente.Text = IIf(IsDBNull(.Item("correo_electronico_pm_cliente")) = True, "", .Item("correo_electronico_pm_cliente"))

                txtfiel_pm_cliente.Text = IIf(IsDBNull(.Item("fiel_pm_cliente")) = True, "", .Item("fiel_pm_cliente"))
                ' apoderado_legal_pm_cliente is copied as a single text value and then shown the
                ' same way as the other fields.
                txtapoderado_legal_pm_cliente.Text = IIf(IsDBNull(.Item("apoderado_legal_pm_cliente")) = True, "", .Item("apoderado_legal_pm_cliente"))


                ' The pf_cliente addresses are loaded last, in the same national or foreign,
                ' unificado or separado pattern used for pm_cliente. Each box reads the pf_cliente
                ' column that matches its own name.
                txtdomicilio_nacional_unificado_pf_cliente.Text = IIf(IsDBNull(.Item("domicilio_nacional_unificado_pf_cliente")) = True, "", .Item("domicilio_nacional_unificado_pf_cliente"))

                txtciudad_poblacion_nacional_unificado_pf_cliente.Text = IIf(IsDBNull(.Item("ciudad_poblacion_nacional_unificado_pf_cliente")) = True, "", .Item("ciudad_poblacion_nacional_unificado_pf_cliente"))

                txtcolonia_nacional_unificado_pf_cliente.Text = IIf(IsDBNull(.Item("colonia_nacional_unificado_pf_cliente")) = True, "", .Item("colonia_nacional_unificado_pf_cliente"))
                txtentidad_federativa_nacional_separado_pf_cliente.Text = IIf(IsDBNull(.Item("entidad_federativa_nacional_separado_pf_cliente")) = True, "", .Item("entidad_federativa_nacional_separado_pf_cliente"))

                txtcodigo_postal_nacional_separado_pf_cliente.Text = IIf(IsDBNull(.Item("codigo_postal_nacional_separado_pf_cliente")) = True, "", .Item("codigo_postal_nacional_separado_pf_cliente"))
                txtciudad_poblacion_nacional_separado_pf_cliente.Text = IIf(IsDBNull(.Item("ciudad_poblacion_nacional_separado_pf_cliente")) = True, "", .Item("ciudad_poblacion_nacional_separado_pf_cliente"))
                txtdelegacion_municipio_nacional_separado_pf_cliente.Text = IIf(IsDBNull(.Item("delegacion_municipio_nacional_separado_pf_cliente")) = True, "", .Item("delegacion_municipio_nacional_separado_pf_cliente"))
                txtcolonia_nacional_separado_pf_cliente.Text = IIf(IsDBNull(.Item("colonia_nacional_separado_pf_cliente")) = True, "", .Item("colonia_nacional_separado_pf_cliente"))
                txtcalle_nacional_separado_pf_cliente.Text = IIf(IsDBNull(.Item("calle_nacional_separado_pf_cliente")) = True, "", .Item("calle_nacional_separado_pf_cliente"))

                txtnumero_exterior_nacional_separado_pf_cliente.Text = IIf(IsDBNull(.Item("numero_exterior_nacional_separado_pf_cliente")) = True, "", .Item("numero_exterior_nacional_separado_pf_cliente"))
                txtnumero_interior_nacional_separado_pf_cliente.Text = IIf(IsDBNull(.Item("numero_interior_nacional_separado_pf_cliente")) = True, "", .Item("numero_interior_nacional_separado_pf_cliente"))
                ' The pf_cliente foreign address begins with its country column. As with
                ' pm_cliente, the foreign boxes are filled even for records that use the national
                ' ones.
                txtpais_extranjero_pf_cliente.Text = IIf(IsDBNull(.Item("pais_extranjero_pf_cliente")) = True, "", .Item("pais_extranjero_pf_cliente"))

                txtdomicilio_extranjero_unificado_pf_cliente.Text = IIf(IsDBNull(.Item("domicilio_extranjero_unificado_pf_cliente")) = True, "", .Item("domicilio_extranjero_unificado_pf_cliente"))

                txtciudad_poblacion_extranjero_unificado_pf_cliente.Text = IIf(IsDBNull(.Item("ciudad_poblacion_extranjero_unificado_pf_cliente")) = True, "", .Item("ciudad_poblacion_extranjero_unificado_pf_cliente"))

                txtcolonia_extranjero_unificado_pf_cliente.Text = IIf(IsDBNull(.Item("colonia_extranjero_unificado_pf_cliente")) = True, "", .Item("colonia_extranjero_unificado_pf_cliente"))
                txtestado_provincia_extranjero_separado_pf_cliente.Text = IIf(IsDBNull(.Item("estado_provincia_extranjero_separado_pf_cliente")) = True, "", .Item("estado_provincia_extranjero_separado_pf_cliente"))

                txtcodigo_postal_extranjero_separado_pf_cliente.Text = IIf(IsDBNull(.Item("codigo_postal_extranjero_separado_pf_cliente")) = True, "", .Item("codigo_postal_extranjero_separado_pf_cliente"))
                txtciudad_poblacion_extranjero_separado_pf_cliente.Text = IIf(IsDBNull(.Item("ciudad_poblacion_extranjero_separado_pf_cliente")) = True, "", .Item("ciudad_poblacion_extranjero_separado_pf_cliente"))
                txtcolonia_extranjero_separado_pf_cliente.Text = IIf(IsDBNull(.Item("colonia_extranjero_separado_pf_cliente")) = True, "", .Item("colonia_extranjero_separado_pf_cliente"))
                txtcalle_extranjero_separado_pf_cliente.Text = IIf(IsDBNull(.Item("calle_extranjero_separado_pf_cliente")) = True, "", .Item("calle_extranjero_separado_pf_cliente"))

                txtnumero_exterior_extranjero_separado_pf_cliente.Text = IIf(IsDBNull(.Item("numero_exterior_extranjero_separado_pf_cliente")) = True, "", .Item("numero_exterior_extranjero_separado_pf_cliente"))
                ' This is the final column copied. Only if every assignment above succeeded does
                ' execution reach the Enabled settings below.
                txtnumero_interior_extranjero_separado_pf_cliente.Text = IIf(IsDBNull(.Item("numero_interior_extranjero_separado_pf_cliente")) = True, "", .Item("numero_interior_extranjero_separado_pf_cliente"))


            End With

            ' These Enabled settings run whether or not BlockControls ran, so the listed boxes end
            ' up disabled in both cases. Boxes not listed keep whatever state the designer or
            ' BlockControls gave them, and if the copy failed above, these lines are never
            ' reached.
            txtPaisUsuarioExtranjero.Enabled = False

            txtClaveOrganoRegulador.Enabled = False

            txtClaveEntidad.Enabled = False

            ' This value only holds until the assignment to the same box a few lines below runs.
            txtFolioConsecutivo.Enabled = True
            txtFolioPrevio.Enabled = False
            txtFechaHora.Enabled = False
            txtTipoOperacion.Enabled = False
            txtCuentaContrato.Enabled = False


            ' This last assignment decides the final state of txtFolioConsecutivo: it is disabled
            ' when the form is shown.
            txtFolioConsecutivo.Enabled = False

        Catch ex As Exception
            ' Only the exception's Message is shown, without its type or stack. The handler then
            ' returns normally, so the form opens with whatever data was loaded before the
            ' failure.
            MessageBox.Show(ex.Message)
        End Try
    End Sub



End Class
