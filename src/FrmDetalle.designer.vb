Partial Class FrmDetalle
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnGuardar = New System.Windows.Forms.Button()
        Me.txtClaveOrganoRegulador = New System.Windows.Forms.TextBox()
        Me.txtClaveEntidad = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblTrimestreReportado = New System.Windows.Forms.Label()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtDomicilioComisionista = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtNombreComisionista = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtClaveSucursal = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtInstrumentoMonetarioLiquidacion = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtMonedaLiquidacion = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtMontoOperacionLiquidacion = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtCuentaContratoLiquidacion = New System.Windows.Forms.TextBox()
        Me.txtFolioConsecutivo = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtFolioPrevio = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtIntrumentoMonetario = New System.Windows.Forms.TextBox()
        Me.txtFechaHora = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtMoneda = New System.Windows.Forms.TextBox()
        Me.txtTipoOperacion = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtMontoOperacion = New System.Windows.Forms.TextBox()
        Me.txtCuentaContrato = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabControl3 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.txtNombreUsuario = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtFiel = New System.Windows.Forms.TextBox()
        Me.txtApellidoPaternoUsuario = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtCorreoElectronico = New System.Windows.Forms.TextBox()
        Me.txtApellidoMaternoUsuario = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtExtension = New System.Windows.Forms.TextBox()
        Me.txtFechaNaciminetoUsuario = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtNumeroTelefono = New System.Windows.Forms.TextBox()
        Me.txtCurpUsuario = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtClavePais = New System.Windows.Forms.TextBox()
        Me.txtRFCUsuario = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtNumeroIdentificacion = New System.Windows.Forms.TextBox()
        Me.txtPaisNacimineto = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtTipoIdentificacion = New System.Windows.Forms.TextBox()
        Me.txtPaisNacionalidad = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtUsuarioSeparadoNumeroInterior = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.txtUsuarioSeparadoNumeroExterior = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtUsuarioSeparadoCalle = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txtUsuarioSeparadoColonia = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txtUsuarioSeparadoCiudadPoblacion = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.txtUsuarioSeparadoCodigoPostal = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.txtUsuarioSeparadoEstadoProvincia = New System.Windows.Forms.TextBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtUsuarioColonia = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtUsuarioCiudadPoblacion = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtUsuarioDomicilioUnificado = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtPaisUsuarioExtranjero = New System.Windows.Forms.TextBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtNumeroInterior = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtNumeroExterior = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtCalle = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtColoniaSeparado = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtDelegacionMunicipio = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtCiudadPoblacionSeparado = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtCodigoPostal = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtEnitdadFederativa = New System.Windows.Forms.TextBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtColonia = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtCiudadPoblacion = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtDomicilioUnificado = New System.Windows.Forms.TextBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabControl5 = New System.Windows.Forms.TabControl()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.txtNombrePersonaFisica = New System.Windows.Forms.TextBox()
        Me.txtfiel_pf_cliente = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.txtApellidoPaternoPersonaFisica = New System.Windows.Forms.TextBox()
        Me.txtcorreo_electronico_pf_cliente = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.txtApellidoMaternoPersonaFisica = New System.Windows.Forms.TextBox()
        Me.txtextension_telefono_pf_cliente = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.txtFechaNaciminetoPersonaFisica = New System.Windows.Forms.TextBox()
        Me.txtnumero_telefono_pf_cliente = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.txtCurpPersonaFisica = New System.Windows.Forms.TextBox()
        Me.txtclave_pais_telefono_pf_cliente = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.txtRFCPersonaFisica = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.txtActividadEconomicaPersonaFisica = New System.Windows.Forms.TextBox()
        Me.txtPaisNaciminetoPersonaFisica = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.txtPaisNacioalidadPersonaFisica = New System.Windows.Forms.TextBox()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.txtnumero_interior_extranjero_separado_pf_cliente = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.txtnumero_exterior_extranjero_separado_pf_cliente = New System.Windows.Forms.TextBox()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.txtcalle_extranjero_separado_pf_cliente = New System.Windows.Forms.TextBox()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.txtcolonia_extranjero_separado_pf_cliente = New System.Windows.Forms.TextBox()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.txtciudad_poblacion_extranjero_separado_pf_cliente = New System.Windows.Forms.TextBox()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.txtcodigo_postal_extranjero_separado_pf_cliente = New System.Windows.Forms.TextBox()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.txtestado_provincia_extranjero_separado_pf_cliente = New System.Windows.Forms.TextBox()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.txtcolonia_extranjero_unificado_pf_cliente = New System.Windows.Forms.TextBox()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.txtciudad_poblacion_extranjero_unificado_pf_cliente = New System.Windows.Forms.TextBox()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.txtdomicilio_extranjero_unificado_pf_cliente = New System.Windows.Forms.TextBox()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.txtpais_extranjero_pf_cliente = New System.Windows.Forms.TextBox()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.txtnumero_interior_nacional_separado_pf_cliente = New System.Windows.Forms.TextBox()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.txtnumero_exterior_nacional_separado_pf_cliente = New System.Windows.Forms.TextBox()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.txtcalle_nacional_separado_pf_cliente = New System.Windows.Forms.TextBox()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.txtcolonia_nacional_separado_pf_cliente = New System.Windows.Forms.TextBox()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.txtdelegacion_municipio_nacional_separado_pf_cliente = New System.Windows.Forms.TextBox()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.txtciudad_poblacion_nacional_separado_pf_cliente = New System.Windows.Forms.TextBox()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.txtcodigo_postal_nacional_separado_pf_cliente = New System.Windows.Forms.TextBox()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.txtentidad_federativa_nacional_separado_pf_cliente = New System.Windows.Forms.TextBox()
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.txtcolonia_nacional_unificado_pf_cliente = New System.Windows.Forms.TextBox()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.txtciudad_poblacion_nacional_unificado_pf_cliente = New System.Windows.Forms.TextBox()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.txtdomicilio_nacional_unificado_pf_cliente = New System.Windows.Forms.TextBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TabControl4 = New System.Windows.Forms.TabControl()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.txtapoderado_legal_pm_cliente = New System.Windows.Forms.TextBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.txtgiro_mercantil_pm_cliente = New System.Windows.Forms.TextBox()
        Me.txtclave_pais_telefono_pm_cliente = New System.Windows.Forms.TextBox()
        Me.txtfiel_pm_cliente = New System.Windows.Forms.TextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.txtpais_nacionalidad_pm_cliente = New System.Windows.Forms.TextBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.txtrfc_pm_cliente = New System.Windows.Forms.TextBox()
        Me.txtnumero_telefono_pm_cliente = New System.Windows.Forms.TextBox()
        Me.txtcorreo_electronico_pm_cliente = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.txtfecha_constitucion_pm_cliente = New System.Windows.Forms.TextBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.txtextension_telefono_pm_cliente = New System.Windows.Forms.TextBox()
        Me.txtdenominacion_razon_pm_cliente = New System.Windows.Forms.TextBox()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.txtnumero_interior_extranjero_separado_pm_cliente = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.txtnumero_exterior_extranjero_separado_pm_cliente = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.txtcalle_extranjero_separado_pm_cliente = New System.Windows.Forms.TextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.txtcolonia_extranjero_separado_pm_cliente = New System.Windows.Forms.TextBox()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.txtciudad_poblacion_extranjero_separado_pm_cliente = New System.Windows.Forms.TextBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.txtcodigo_postal_extranjero_separado_pm_cliente = New System.Windows.Forms.TextBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.txtestado_provincia_extranjero_separado_pm_cliente = New System.Windows.Forms.TextBox()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.txtcolonia_extranjero_unificado_pm_cliente = New System.Windows.Forms.TextBox()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.txtciudad_poblacion_extranjero_unificado_pm_cliente = New System.Windows.Forms.TextBox()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.txtdomicilio_extranjero_unificado_pm_cliente = New System.Windows.Forms.TextBox()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.txtpais_extranjero_pm_cliente = New System.Windows.Forms.TextBox()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.txtnumero_interior_nacional_separado_pm_cliente = New System.Windows.Forms.TextBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.txtnumero_exterior_nacional_separado_pm_cliente = New System.Windows.Forms.TextBox()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.txtcalle_nacional_separado_pm_cliente = New System.Windows.Forms.TextBox()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.txtcolonia_nacional_separado_pm_cliente = New System.Windows.Forms.TextBox()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.txtdelegacion_municipio_nacional_separado_pm_cliente = New System.Windows.Forms.TextBox()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.txtciudad_poblacion_nacional_separado_pm_cliente = New System.Windows.Forms.TextBox()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.txtcodigo_postal_nacional_separado_pm_cliente = New System.Windows.Forms.TextBox()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.txtentidad_federativa_nacional_separado_pm_cliente = New System.Windows.Forms.TextBox()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.txtcolonia_nacional_unificado_pm_cliente = New System.Windows.Forms.TextBox()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.txtciudad_poblacion_nacional_unificado_pm_cliente = New System.Windows.Forms.TextBox()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.txtdomicilio_nacional_unificado_pm_cliente = New System.Windows.Forms.TextBox()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabControl5.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabControl4.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(25, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Clave organo regulador:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(339, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Clave entidad:"
        '
        'btnGuardar
        '
        Me.btnGuardar.Location = New System.Drawing.Point(808, 655)
        Me.btnGuardar.Name = "btnGuardar"
        Me.btnGuardar.Size = New System.Drawing.Size(103, 33)
        Me.btnGuardar.TabIndex = 3
        Me.btnGuardar.Text = "Guardar"
        Me.btnGuardar.UseVisualStyleBackColor = True
        '
        'txtClaveOrganoRegulador
        '
        Me.txtClaveOrganoRegulador.Location = New System.Drawing.Point(151, 6)
        Me.txtClaveOrganoRegulador.Name = "txtClaveOrganoRegulador"
        Me.txtClaveOrganoRegulador.Size = New System.Drawing.Size(149, 20)
        Me.txtClaveOrganoRegulador.TabIndex = 313
        '
        'txtClaveEntidad
        '
        Me.txtClaveEntidad.Location = New System.Drawing.Point(420, 6)
        Me.txtClaveEntidad.Name = "txtClaveEntidad"
        Me.txtClaveEntidad.Size = New System.Drawing.Size(149, 20)
        Me.txtClaveEntidad.TabIndex = 314
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(903, 637)
        Me.TabControl1.TabIndex = 334
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.txtClaveOrganoRegulador)
        Me.TabPage1.Controls.Add(Me.txtClaveEntidad)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(895, 611)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Operación"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblTrimestreReportado)
        Me.GroupBox1.Controls.Add(Me.Label124)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.txtFolioConsecutivo)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtFolioPrevio)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtIntrumentoMonetario)
        Me.GroupBox1.Controls.Add(Me.txtFechaHora)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtMoneda)
        Me.GroupBox1.Controls.Add(Me.txtTipoOperacion)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtMontoOperacion)
        Me.GroupBox1.Controls.Add(Me.txtCuentaContrato)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(6, 32)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(883, 520)
        Me.GroupBox1.TabIndex = 334
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Operación"
        '
        'lblTrimestreReportado
        '
        Me.lblTrimestreReportado.AutoSize = True
        Me.lblTrimestreReportado.Location = New System.Drawing.Point(125, 62)
        Me.lblTrimestreReportado.Name = "lblTrimestreReportado"
        Me.lblTrimestreReportado.Size = New System.Drawing.Size(26, 16)
        Me.lblTrimestreReportado.TabIndex = 342
        Me.lblTrimestreReportado.Text = "- - -"
        '
        'Label124
        '
        Me.Label124.AutoSize = True
        Me.Label124.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label124.Location = New System.Drawing.Point(81, 32)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(127, 16)
        Me.Label124.TabIndex = 341
        Me.Label124.Text = "Trimestre reportado"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.txtDomicilioComisionista)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.txtNombreComisionista)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.txtClaveSucursal)
        Me.GroupBox3.Location = New System.Drawing.Point(348, 283)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(475, 179)
        Me.GroupBox3.TabIndex = 340
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Sucursal o comisionista"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label16.Location = New System.Drawing.Point(75, 108)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(145, 16)
        Me.Label16.TabIndex = 336
        Me.Label16.Text = "Domicilio comisionista:"
        '
        'txtDomicilioComisionista
        '
        Me.txtDomicilioComisionista.Location = New System.Drawing.Point(226, 105)
        Me.txtDomicilioComisionista.Name = "txtDomicilioComisionista"
        Me.txtDomicilioComisionista.Size = New System.Drawing.Size(196, 22)
        Me.txtDomicilioComisionista.TabIndex = 337
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label17.Location = New System.Drawing.Point(85, 73)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(135, 16)
        Me.Label17.TabIndex = 334
        Me.Label17.Text = "Nombre comisionista"
        '
        'txtNombreComisionista
        '
        Me.txtNombreComisionista.Location = New System.Drawing.Point(226, 70)
        Me.txtNombreComisionista.Name = "txtNombreComisionista"
        Me.txtNombreComisionista.Size = New System.Drawing.Size(196, 22)
        Me.txtNombreComisionista.TabIndex = 335
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label18.Location = New System.Drawing.Point(121, 33)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(99, 16)
        Me.Label18.TabIndex = 332
        Me.Label18.Text = "Clave sucursal:"
        '
        'txtClaveSucursal
        '
        Me.txtClaveSucursal.Location = New System.Drawing.Point(226, 30)
        Me.txtClaveSucursal.Name = "txtClaveSucursal"
        Me.txtClaveSucursal.Size = New System.Drawing.Size(196, 22)
        Me.txtClaveSucursal.TabIndex = 333
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.txtInstrumentoMonetarioLiquidacion)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.txtMonedaLiquidacion)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txtMontoOperacionLiquidacion)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.txtCuentaContratoLiquidacion)
        Me.GroupBox2.Location = New System.Drawing.Point(348, 50)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(475, 179)
        Me.GroupBox2.TabIndex = 334
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Liquidación"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label14.Location = New System.Drawing.Point(10, 141)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(210, 16)
        Me.Label14.TabIndex = 338
        Me.Label14.Text = "Instrumento monetario liquidación:"
        '
        'txtInstrumentoMonetarioLiquidacion
        '
        Me.txtInstrumentoMonetarioLiquidacion.Location = New System.Drawing.Point(226, 138)
        Me.txtInstrumentoMonetarioLiquidacion.Name = "txtInstrumentoMonetarioLiquidacion"
        Me.txtInstrumentoMonetarioLiquidacion.Size = New System.Drawing.Size(196, 22)
        Me.txtInstrumentoMonetarioLiquidacion.TabIndex = 339
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label13.Location = New System.Drawing.Point(91, 109)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(129, 16)
        Me.Label13.TabIndex = 336
        Me.Label13.Text = "Moneda liquidación:"
        '
        'txtMonedaLiquidacion
        '
        Me.txtMonedaLiquidacion.Location = New System.Drawing.Point(226, 106)
        Me.txtMonedaLiquidacion.Name = "txtMonedaLiquidacion"
        Me.txtMonedaLiquidacion.Size = New System.Drawing.Size(196, 22)
        Me.txtMonedaLiquidacion.TabIndex = 337
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label3.Location = New System.Drawing.Point(40, 71)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(180, 16)
        Me.Label3.TabIndex = 334
        Me.Label3.Text = "Monto operación liquidación:"
        '
        'txtMontoOperacionLiquidacion
        '
        Me.txtMontoOperacionLiquidacion.Location = New System.Drawing.Point(226, 68)
        Me.txtMontoOperacionLiquidacion.Name = "txtMontoOperacionLiquidacion"
        Me.txtMontoOperacionLiquidacion.Size = New System.Drawing.Size(196, 22)
        Me.txtMontoOperacionLiquidacion.TabIndex = 335
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label12.Location = New System.Drawing.Point(48, 33)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(172, 16)
        Me.Label12.TabIndex = 332
        Me.Label12.Text = "Cuenta contrato liquidación:"
        '
        'txtCuentaContratoLiquidacion
        '
        Me.txtCuentaContratoLiquidacion.Location = New System.Drawing.Point(226, 30)
        Me.txtCuentaContratoLiquidacion.Name = "txtCuentaContratoLiquidacion"
        Me.txtCuentaContratoLiquidacion.Size = New System.Drawing.Size(196, 22)
        Me.txtCuentaContratoLiquidacion.TabIndex = 333
        '
        'txtFolioConsecutivo
        '
        Me.txtFolioConsecutivo.Location = New System.Drawing.Point(169, 112)
        Me.txtFolioConsecutivo.Name = "txtFolioConsecutivo"
        Me.txtFolioConsecutivo.Size = New System.Drawing.Size(149, 22)
        Me.txtFolioConsecutivo.TabIndex = 317
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label4.Location = New System.Drawing.Point(47, 115)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(116, 16)
        Me.Label4.TabIndex = 316
        Me.Label4.Text = "Folio consecutivo:"
        '
        'txtFolioPrevio
        '
        Me.txtFolioPrevio.Location = New System.Drawing.Point(169, 150)
        Me.txtFolioPrevio.Name = "txtFolioPrevio"
        Me.txtFolioPrevio.Size = New System.Drawing.Size(149, 22)
        Me.txtFolioPrevio.TabIndex = 319
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label11.Location = New System.Drawing.Point(21, 381)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(142, 16)
        Me.Label11.TabIndex = 330
        Me.Label11.Text = "Instrumento monetario:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label5.Location = New System.Drawing.Point(81, 153)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(82, 16)
        Me.Label5.TabIndex = 318
        Me.Label5.Text = "Folio previo:"
        '
        'txtIntrumentoMonetario
        '
        Me.txtIntrumentoMonetario.Location = New System.Drawing.Point(169, 378)
        Me.txtIntrumentoMonetario.Name = "txtIntrumentoMonetario"
        Me.txtIntrumentoMonetario.Size = New System.Drawing.Size(149, 22)
        Me.txtIntrumentoMonetario.TabIndex = 331
        '
        'txtFechaHora
        '
        Me.txtFechaHora.Location = New System.Drawing.Point(169, 188)
        Me.txtFechaHora.Name = "txtFechaHora"
        Me.txtFechaHora.Size = New System.Drawing.Size(149, 22)
        Me.txtFechaHora.TabIndex = 321
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label10.Location = New System.Drawing.Point(102, 343)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(61, 16)
        Me.Label10.TabIndex = 328
        Me.Label10.Text = "Moneda:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label6.Location = New System.Drawing.Point(84, 191)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(79, 16)
        Me.Label6.TabIndex = 320
        Me.Label6.Text = "Fecha hora:"
        '
        'txtMoneda
        '
        Me.txtMoneda.Location = New System.Drawing.Point(169, 340)
        Me.txtMoneda.Name = "txtMoneda"
        Me.txtMoneda.Size = New System.Drawing.Size(149, 22)
        Me.txtMoneda.TabIndex = 329
        '
        'txtTipoOperacion
        '
        Me.txtTipoOperacion.Location = New System.Drawing.Point(169, 226)
        Me.txtTipoOperacion.Name = "txtTipoOperacion"
        Me.txtTipoOperacion.Size = New System.Drawing.Size(149, 22)
        Me.txtTipoOperacion.TabIndex = 323
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label9.Location = New System.Drawing.Point(51, 305)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(112, 16)
        Me.Label9.TabIndex = 326
        Me.Label9.Text = "Monto operacion:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label7.Location = New System.Drawing.Point(60, 229)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(103, 16)
        Me.Label7.TabIndex = 322
        Me.Label7.Text = "Tipo operación:"
        '
        'txtMontoOperacion
        '
        Me.txtMontoOperacion.Location = New System.Drawing.Point(169, 302)
        Me.txtMontoOperacion.Name = "txtMontoOperacion"
        Me.txtMontoOperacion.Size = New System.Drawing.Size(149, 22)
        Me.txtMontoOperacion.TabIndex = 327
        '
        'txtCuentaContrato
        '
        Me.txtCuentaContrato.Location = New System.Drawing.Point(169, 264)
        Me.txtCuentaContrato.Name = "txtCuentaContrato"
        Me.txtCuentaContrato.Size = New System.Drawing.Size(149, 22)
        Me.txtCuentaContrato.TabIndex = 325
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label8.Location = New System.Drawing.Point(59, 267)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(104, 16)
        Me.Label8.TabIndex = 324
        Me.Label8.Text = "Cuenta contrato:"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.TabControl2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(895, 611)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Persona reportada"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Controls.Add(Me.TabPage5)
        Me.TabControl2.Controls.Add(Me.TabPage6)
        Me.TabControl2.Location = New System.Drawing.Point(6, 6)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(880, 599)
        Me.TabControl2.TabIndex = 336
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.TabControl3)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(872, 573)
        Me.TabPage4.TabIndex = 0
        Me.TabPage4.Text = "Usuario"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TabControl3
        '
        Me.TabControl3.Controls.Add(Me.TabPage3)
        Me.TabControl3.Controls.Add(Me.TabPage7)
        Me.TabControl3.Location = New System.Drawing.Point(6, 6)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(860, 551)
        Me.TabControl3.TabIndex = 351
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.txtNombreUsuario)
        Me.TabPage3.Controls.Add(Me.Label54)
        Me.TabPage3.Controls.Add(Me.Label21)
        Me.TabPage3.Controls.Add(Me.txtFiel)
        Me.TabPage3.Controls.Add(Me.txtApellidoPaternoUsuario)
        Me.TabPage3.Controls.Add(Me.Label53)
        Me.TabPage3.Controls.Add(Me.Label15)
        Me.TabPage3.Controls.Add(Me.txtCorreoElectronico)
        Me.TabPage3.Controls.Add(Me.txtApellidoMaternoUsuario)
        Me.TabPage3.Controls.Add(Me.Label52)
        Me.TabPage3.Controls.Add(Me.Label19)
        Me.TabPage3.Controls.Add(Me.txtExtension)
        Me.TabPage3.Controls.Add(Me.txtFechaNaciminetoUsuario)
        Me.TabPage3.Controls.Add(Me.Label51)
        Me.TabPage3.Controls.Add(Me.Label20)
        Me.TabPage3.Controls.Add(Me.txtNumeroTelefono)
        Me.TabPage3.Controls.Add(Me.txtCurpUsuario)
        Me.TabPage3.Controls.Add(Me.Label50)
        Me.TabPage3.Controls.Add(Me.Label22)
        Me.TabPage3.Controls.Add(Me.txtClavePais)
        Me.TabPage3.Controls.Add(Me.txtRFCUsuario)
        Me.TabPage3.Controls.Add(Me.Label49)
        Me.TabPage3.Controls.Add(Me.Label23)
        Me.TabPage3.Controls.Add(Me.txtNumeroIdentificacion)
        Me.TabPage3.Controls.Add(Me.txtPaisNacimineto)
        Me.TabPage3.Controls.Add(Me.Label45)
        Me.TabPage3.Controls.Add(Me.Label24)
        Me.TabPage3.Controls.Add(Me.txtTipoIdentificacion)
        Me.TabPage3.Controls.Add(Me.txtPaisNacionalidad)
        Me.TabPage3.Controls.Add(Me.Label25)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(852, 525)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "Información usuario"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'txtNombreUsuario
        '
        Me.txtNombreUsuario.Location = New System.Drawing.Point(181, 35)
        Me.txtNombreUsuario.Name = "txtNombreUsuario"
        Me.txtNombreUsuario.Size = New System.Drawing.Size(196, 20)
        Me.txtNombreUsuario.TabIndex = 333
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label54.Location = New System.Drawing.Point(135, 441)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(26, 13)
        Me.Label54.TabIndex = 361
        Me.Label54.Text = "Fiel:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label21.Location = New System.Drawing.Point(114, 38)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(47, 13)
        Me.Label21.TabIndex = 332
        Me.Label21.Text = "Nombre:"
        '
        'txtFiel
        '
        Me.txtFiel.Location = New System.Drawing.Point(181, 438)
        Me.txtFiel.Name = "txtFiel"
        Me.txtFiel.Size = New System.Drawing.Size(196, 20)
        Me.txtFiel.TabIndex = 362
        '
        'txtApellidoPaternoUsuario
        '
        Me.txtApellidoPaternoUsuario.Location = New System.Drawing.Point(181, 61)
        Me.txtApellidoPaternoUsuario.Name = "txtApellidoPaternoUsuario"
        Me.txtApellidoPaternoUsuario.Size = New System.Drawing.Size(196, 20)
        Me.txtApellidoPaternoUsuario.TabIndex = 335
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label53.Location = New System.Drawing.Point(65, 413)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(96, 13)
        Me.Label53.TabIndex = 359
        Me.Label53.Text = "Correo electrónico:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label15.Location = New System.Drawing.Point(75, 64)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(86, 13)
        Me.Label15.TabIndex = 334
        Me.Label15.Text = "Apellido paterno:"
        '
        'txtCorreoElectronico
        '
        Me.txtCorreoElectronico.Location = New System.Drawing.Point(181, 410)
        Me.txtCorreoElectronico.Name = "txtCorreoElectronico"
        Me.txtCorreoElectronico.Size = New System.Drawing.Size(196, 20)
        Me.txtCorreoElectronico.TabIndex = 360
        '
        'txtApellidoMaternoUsuario
        '
        Me.txtApellidoMaternoUsuario.Location = New System.Drawing.Point(181, 87)
        Me.txtApellidoMaternoUsuario.Name = "txtApellidoMaternoUsuario"
        Me.txtApellidoMaternoUsuario.Size = New System.Drawing.Size(196, 20)
        Me.txtApellidoMaternoUsuario.TabIndex = 337
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label52.Location = New System.Drawing.Point(105, 385)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(56, 13)
        Me.Label52.TabIndex = 357
        Me.Label52.Text = "Extensión:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label19.Location = New System.Drawing.Point(73, 90)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(88, 13)
        Me.Label19.TabIndex = 336
        Me.Label19.Text = "Apellido materno:"
        '
        'txtExtension
        '
        Me.txtExtension.Location = New System.Drawing.Point(181, 382)
        Me.txtExtension.Name = "txtExtension"
        Me.txtExtension.Size = New System.Drawing.Size(196, 20)
        Me.txtExtension.TabIndex = 358
        '
        'txtFechaNaciminetoUsuario
        '
        Me.txtFechaNaciminetoUsuario.Location = New System.Drawing.Point(181, 113)
        Me.txtFechaNaciminetoUsuario.Name = "txtFechaNaciminetoUsuario"
        Me.txtFechaNaciminetoUsuario.Size = New System.Drawing.Size(196, 20)
        Me.txtFechaNaciminetoUsuario.TabIndex = 339
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label51.Location = New System.Drawing.Point(73, 354)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(88, 13)
        Me.Label51.TabIndex = 355
        Me.Label51.Text = "Número teléfono:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label20.Location = New System.Drawing.Point(67, 116)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(94, 13)
        Me.Label20.TabIndex = 338
        Me.Label20.Text = "Fecha nacimiento:"
        '
        'txtNumeroTelefono
        '
        Me.txtNumeroTelefono.Location = New System.Drawing.Point(181, 354)
        Me.txtNumeroTelefono.Name = "txtNumeroTelefono"
        Me.txtNumeroTelefono.Size = New System.Drawing.Size(196, 20)
        Me.txtNumeroTelefono.TabIndex = 356
        '
        'txtCurpUsuario
        '
        Me.txtCurpUsuario.Location = New System.Drawing.Point(181, 139)
        Me.txtCurpUsuario.Name = "txtCurpUsuario"
        Me.txtCurpUsuario.Size = New System.Drawing.Size(196, 20)
        Me.txtCurpUsuario.TabIndex = 341
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label50.Location = New System.Drawing.Point(100, 329)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(61, 13)
        Me.Label50.TabIndex = 353
        Me.Label50.Text = "Clave país:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label22.Location = New System.Drawing.Point(121, 142)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(40, 13)
        Me.Label22.TabIndex = 340
        Me.Label22.Text = "CURP:"
        '
        'txtClavePais
        '
        Me.txtClavePais.Location = New System.Drawing.Point(181, 326)
        Me.txtClavePais.Name = "txtClavePais"
        Me.txtClavePais.Size = New System.Drawing.Size(196, 20)
        Me.txtClavePais.TabIndex = 354
        '
        'txtRFCUsuario
        '
        Me.txtRFCUsuario.Location = New System.Drawing.Point(181, 165)
        Me.txtRFCUsuario.Name = "txtRFCUsuario"
        Me.txtRFCUsuario.Size = New System.Drawing.Size(196, 20)
        Me.txtRFCUsuario.TabIndex = 343
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label49.Location = New System.Drawing.Point(49, 301)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(112, 13)
        Me.Label49.TabIndex = 351
        Me.Label49.Text = "Número identificación:"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label23.Location = New System.Drawing.Point(130, 168)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(31, 13)
        Me.Label23.TabIndex = 342
        Me.Label23.Text = "RFC:"
        '
        'txtNumeroIdentificacion
        '
        Me.txtNumeroIdentificacion.Location = New System.Drawing.Point(181, 298)
        Me.txtNumeroIdentificacion.Name = "txtNumeroIdentificacion"
        Me.txtNumeroIdentificacion.Size = New System.Drawing.Size(196, 20)
        Me.txtNumeroIdentificacion.TabIndex = 352
        '
        'txtPaisNacimineto
        '
        Me.txtPaisNacimineto.Location = New System.Drawing.Point(181, 191)
        Me.txtPaisNacimineto.Name = "txtPaisNacimineto"
        Me.txtPaisNacimineto.Size = New System.Drawing.Size(196, 20)
        Me.txtPaisNacimineto.TabIndex = 345
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label45.Location = New System.Drawing.Point(65, 273)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(96, 13)
        Me.Label45.TabIndex = 349
        Me.Label45.Text = "Tipo identificación:"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label24.Location = New System.Drawing.Point(75, 194)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(86, 13)
        Me.Label24.TabIndex = 344
        Me.Label24.Text = "País nacimiento:"
        '
        'txtTipoIdentificacion
        '
        Me.txtTipoIdentificacion.Location = New System.Drawing.Point(181, 270)
        Me.txtTipoIdentificacion.Name = "txtTipoIdentificacion"
        Me.txtTipoIdentificacion.Size = New System.Drawing.Size(196, 20)
        Me.txtTipoIdentificacion.TabIndex = 350
        '
        'txtPaisNacionalidad
        '
        Me.txtPaisNacionalidad.Location = New System.Drawing.Point(181, 217)
        Me.txtPaisNacionalidad.Name = "txtPaisNacionalidad"
        Me.txtPaisNacionalidad.Size = New System.Drawing.Size(196, 20)
        Me.txtPaisNacionalidad.TabIndex = 347
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label25.Location = New System.Drawing.Point(66, 220)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(95, 13)
        Me.Label25.TabIndex = 346
        Me.Label25.Text = "País nacionalidad:"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.GroupBox10)
        Me.TabPage7.Controls.Add(Me.GroupBox7)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(852, 525)
        Me.TabPage7.TabIndex = 1
        Me.TabPage7.Text = "Domicilio"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.GroupBox12)
        Me.GroupBox10.Controls.Add(Me.GroupBox11)
        Me.GroupBox10.Controls.Add(Me.Label37)
        Me.GroupBox10.Controls.Add(Me.txtPaisUsuarioExtranjero)
        Me.GroupBox10.Location = New System.Drawing.Point(440, 6)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(402, 496)
        Me.GroupBox10.TabIndex = 350
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Extranjero:"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.Label41)
        Me.GroupBox12.Controls.Add(Me.txtUsuarioSeparadoNumeroInterior)
        Me.GroupBox12.Controls.Add(Me.Label42)
        Me.GroupBox12.Controls.Add(Me.txtUsuarioSeparadoNumeroExterior)
        Me.GroupBox12.Controls.Add(Me.Label43)
        Me.GroupBox12.Controls.Add(Me.txtUsuarioSeparadoCalle)
        Me.GroupBox12.Controls.Add(Me.Label44)
        Me.GroupBox12.Controls.Add(Me.txtUsuarioSeparadoColonia)
        Me.GroupBox12.Controls.Add(Me.Label46)
        Me.GroupBox12.Controls.Add(Me.txtUsuarioSeparadoCiudadPoblacion)
        Me.GroupBox12.Controls.Add(Me.Label47)
        Me.GroupBox12.Controls.Add(Me.txtUsuarioSeparadoCodigoPostal)
        Me.GroupBox12.Controls.Add(Me.Label48)
        Me.GroupBox12.Controls.Add(Me.txtUsuarioSeparadoEstadoProvincia)
        Me.GroupBox12.Location = New System.Drawing.Point(10, 179)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(379, 296)
        Me.GroupBox12.TabIndex = 366
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Separado"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label41.Location = New System.Drawing.Point(55, 217)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(81, 13)
        Me.Label41.TabIndex = 364
        Me.Label41.Text = "Número interior:"
        '
        'txtUsuarioSeparadoNumeroInterior
        '
        Me.txtUsuarioSeparadoNumeroInterior.Location = New System.Drawing.Point(167, 214)
        Me.txtUsuarioSeparadoNumeroInterior.Name = "txtUsuarioSeparadoNumeroInterior"
        Me.txtUsuarioSeparadoNumeroInterior.Size = New System.Drawing.Size(196, 20)
        Me.txtUsuarioSeparadoNumeroInterior.TabIndex = 365
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label42.Location = New System.Drawing.Point(52, 189)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(84, 13)
        Me.Label42.TabIndex = 362
        Me.Label42.Text = "Número exterior:"
        '
        'txtUsuarioSeparadoNumeroExterior
        '
        Me.txtUsuarioSeparadoNumeroExterior.Location = New System.Drawing.Point(167, 186)
        Me.txtUsuarioSeparadoNumeroExterior.Name = "txtUsuarioSeparadoNumeroExterior"
        Me.txtUsuarioSeparadoNumeroExterior.Size = New System.Drawing.Size(196, 20)
        Me.txtUsuarioSeparadoNumeroExterior.TabIndex = 363
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label43.Location = New System.Drawing.Point(103, 161)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(33, 13)
        Me.Label43.TabIndex = 360
        Me.Label43.Text = "Calle:"
        '
        'txtUsuarioSeparadoCalle
        '
        Me.txtUsuarioSeparadoCalle.Location = New System.Drawing.Point(167, 158)
        Me.txtUsuarioSeparadoCalle.Name = "txtUsuarioSeparadoCalle"
        Me.txtUsuarioSeparadoCalle.Size = New System.Drawing.Size(196, 20)
        Me.txtUsuarioSeparadoCalle.TabIndex = 361
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label44.Location = New System.Drawing.Point(91, 130)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(45, 13)
        Me.Label44.TabIndex = 358
        Me.Label44.Text = "Colonia:"
        '
        'txtUsuarioSeparadoColonia
        '
        Me.txtUsuarioSeparadoColonia.Location = New System.Drawing.Point(167, 130)
        Me.txtUsuarioSeparadoColonia.Name = "txtUsuarioSeparadoColonia"
        Me.txtUsuarioSeparadoColonia.Size = New System.Drawing.Size(196, 20)
        Me.txtUsuarioSeparadoColonia.TabIndex = 359
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label46.Location = New System.Drawing.Point(44, 108)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(92, 13)
        Me.Label46.TabIndex = 354
        Me.Label46.Text = "Ciudad población:"
        '
        'txtUsuarioSeparadoCiudadPoblacion
        '
        Me.txtUsuarioSeparadoCiudadPoblacion.Location = New System.Drawing.Point(167, 102)
        Me.txtUsuarioSeparadoCiudadPoblacion.Name = "txtUsuarioSeparadoCiudadPoblacion"
        Me.txtUsuarioSeparadoCiudadPoblacion.Size = New System.Drawing.Size(196, 20)
        Me.txtUsuarioSeparadoCiudadPoblacion.TabIndex = 355
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label47.Location = New System.Drawing.Point(62, 77)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(74, 13)
        Me.Label47.TabIndex = 352
        Me.Label47.Text = "Código postal:"
        '
        'txtUsuarioSeparadoCodigoPostal
        '
        Me.txtUsuarioSeparadoCodigoPostal.Location = New System.Drawing.Point(167, 74)
        Me.txtUsuarioSeparadoCodigoPostal.Name = "txtUsuarioSeparadoCodigoPostal"
        Me.txtUsuarioSeparadoCodigoPostal.Size = New System.Drawing.Size(196, 20)
        Me.txtUsuarioSeparadoCodigoPostal.TabIndex = 353
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label48.Location = New System.Drawing.Point(47, 49)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(89, 13)
        Me.Label48.TabIndex = 350
        Me.Label48.Text = "Estado provincia:"
        '
        'txtUsuarioSeparadoEstadoProvincia
        '
        Me.txtUsuarioSeparadoEstadoProvincia.Location = New System.Drawing.Point(167, 46)
        Me.txtUsuarioSeparadoEstadoProvincia.Name = "txtUsuarioSeparadoEstadoProvincia"
        Me.txtUsuarioSeparadoEstadoProvincia.Size = New System.Drawing.Size(196, 20)
        Me.txtUsuarioSeparadoEstadoProvincia.TabIndex = 351
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Label38)
        Me.GroupBox11.Controls.Add(Me.txtUsuarioColonia)
        Me.GroupBox11.Controls.Add(Me.Label39)
        Me.GroupBox11.Controls.Add(Me.txtUsuarioCiudadPoblacion)
        Me.GroupBox11.Controls.Add(Me.Label40)
        Me.GroupBox11.Controls.Add(Me.txtUsuarioDomicilioUnificado)
        Me.GroupBox11.Location = New System.Drawing.Point(10, 51)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(379, 123)
        Me.GroupBox11.TabIndex = 356
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Unificado"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label38.Location = New System.Drawing.Point(104, 90)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(45, 13)
        Me.Label38.TabIndex = 354
        Me.Label38.Text = "Colonia:"
        '
        'txtUsuarioColonia
        '
        Me.txtUsuarioColonia.Location = New System.Drawing.Point(167, 87)
        Me.txtUsuarioColonia.Name = "txtUsuarioColonia"
        Me.txtUsuarioColonia.Size = New System.Drawing.Size(196, 20)
        Me.txtUsuarioColonia.TabIndex = 355
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label39.Location = New System.Drawing.Point(57, 62)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(92, 13)
        Me.Label39.TabIndex = 352
        Me.Label39.Text = "Ciudad población:"
        '
        'txtUsuarioCiudadPoblacion
        '
        Me.txtUsuarioCiudadPoblacion.Location = New System.Drawing.Point(167, 59)
        Me.txtUsuarioCiudadPoblacion.Name = "txtUsuarioCiudadPoblacion"
        Me.txtUsuarioCiudadPoblacion.Size = New System.Drawing.Size(196, 20)
        Me.txtUsuarioCiudadPoblacion.TabIndex = 353
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label40.Location = New System.Drawing.Point(51, 34)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(98, 13)
        Me.Label40.TabIndex = 350
        Me.Label40.Text = "Domicilio unificado:"
        '
        'txtUsuarioDomicilioUnificado
        '
        Me.txtUsuarioDomicilioUnificado.Location = New System.Drawing.Point(167, 31)
        Me.txtUsuarioDomicilioUnificado.Name = "txtUsuarioDomicilioUnificado"
        Me.txtUsuarioDomicilioUnificado.Size = New System.Drawing.Size(196, 20)
        Me.txtUsuarioDomicilioUnificado.TabIndex = 351
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label37.Location = New System.Drawing.Point(133, 26)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(32, 13)
        Me.Label37.TabIndex = 356
        Me.Label37.Text = "País:"
        '
        'txtPaisUsuarioExtranjero
        '
        Me.txtPaisUsuarioExtranjero.Location = New System.Drawing.Point(177, 23)
        Me.txtPaisUsuarioExtranjero.Name = "txtPaisUsuarioExtranjero"
        Me.txtPaisUsuarioExtranjero.Size = New System.Drawing.Size(196, 20)
        Me.txtPaisUsuarioExtranjero.TabIndex = 357
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.GroupBox9)
        Me.GroupBox7.Controls.Add(Me.GroupBox8)
        Me.GroupBox7.Location = New System.Drawing.Point(21, 6)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(403, 496)
        Me.GroupBox7.TabIndex = 349
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Nacional"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Label36)
        Me.GroupBox9.Controls.Add(Me.txtNumeroInterior)
        Me.GroupBox9.Controls.Add(Me.Label35)
        Me.GroupBox9.Controls.Add(Me.txtNumeroExterior)
        Me.GroupBox9.Controls.Add(Me.Label34)
        Me.GroupBox9.Controls.Add(Me.txtCalle)
        Me.GroupBox9.Controls.Add(Me.Label33)
        Me.GroupBox9.Controls.Add(Me.txtColoniaSeparado)
        Me.GroupBox9.Controls.Add(Me.Label32)
        Me.GroupBox9.Controls.Add(Me.txtDelegacionMunicipio)
        Me.GroupBox9.Controls.Add(Me.Label29)
        Me.GroupBox9.Controls.Add(Me.txtCiudadPoblacionSeparado)
        Me.GroupBox9.Controls.Add(Me.Label30)
        Me.GroupBox9.Controls.Add(Me.txtCodigoPostal)
        Me.GroupBox9.Controls.Add(Me.Label31)
        Me.GroupBox9.Controls.Add(Me.txtEnitdadFederativa)
        Me.GroupBox9.Location = New System.Drawing.Point(6, 162)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(379, 313)
        Me.GroupBox9.TabIndex = 356
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Separado"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label36.Location = New System.Drawing.Point(55, 245)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(81, 13)
        Me.Label36.TabIndex = 364
        Me.Label36.Text = "Número interior:"
        '
        'txtNumeroInterior
        '
        Me.txtNumeroInterior.Location = New System.Drawing.Point(167, 242)
        Me.txtNumeroInterior.Name = "txtNumeroInterior"
        Me.txtNumeroInterior.Size = New System.Drawing.Size(196, 20)
        Me.txtNumeroInterior.TabIndex = 365
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label35.Location = New System.Drawing.Point(52, 217)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(84, 13)
        Me.Label35.TabIndex = 362
        Me.Label35.Text = "Número exterior:"
        '
        'txtNumeroExterior
        '
        Me.txtNumeroExterior.Location = New System.Drawing.Point(167, 214)
        Me.txtNumeroExterior.Name = "txtNumeroExterior"
        Me.txtNumeroExterior.Size = New System.Drawing.Size(196, 20)
        Me.txtNumeroExterior.TabIndex = 363
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label34.Location = New System.Drawing.Point(103, 189)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(33, 13)
        Me.Label34.TabIndex = 360
        Me.Label34.Text = "Calle:"
        '
        'txtCalle
        '
        Me.txtCalle.Location = New System.Drawing.Point(167, 186)
        Me.txtCalle.Name = "txtCalle"
        Me.txtCalle.Size = New System.Drawing.Size(196, 20)
        Me.txtCalle.TabIndex = 361
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label33.Location = New System.Drawing.Point(91, 158)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(45, 13)
        Me.Label33.TabIndex = 358
        Me.Label33.Text = "Colonia:"
        '
        'txtColoniaSeparado
        '
        Me.txtColoniaSeparado.Location = New System.Drawing.Point(167, 158)
        Me.txtColoniaSeparado.Name = "txtColoniaSeparado"
        Me.txtColoniaSeparado.Size = New System.Drawing.Size(196, 20)
        Me.txtColoniaSeparado.TabIndex = 359
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label32.Location = New System.Drawing.Point(25, 133)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(111, 13)
        Me.Label32.TabIndex = 356
        Me.Label32.Text = "Delegacion municipio:"
        '
        'txtDelegacionMunicipio
        '
        Me.txtDelegacionMunicipio.Location = New System.Drawing.Point(167, 130)
        Me.txtDelegacionMunicipio.Name = "txtDelegacionMunicipio"
        Me.txtDelegacionMunicipio.Size = New System.Drawing.Size(196, 20)
        Me.txtDelegacionMunicipio.TabIndex = 357
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label29.Location = New System.Drawing.Point(44, 108)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(92, 13)
        Me.Label29.TabIndex = 354
        Me.Label29.Text = "Ciudad población:"
        '
        'txtCiudadPoblacionSeparado
        '
        Me.txtCiudadPoblacionSeparado.Location = New System.Drawing.Point(167, 102)
        Me.txtCiudadPoblacionSeparado.Name = "txtCiudadPoblacionSeparado"
        Me.txtCiudadPoblacionSeparado.Size = New System.Drawing.Size(196, 20)
        Me.txtCiudadPoblacionSeparado.TabIndex = 355
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label30.Location = New System.Drawing.Point(62, 77)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(74, 13)
        Me.Label30.TabIndex = 352
        Me.Label30.Text = "Código postal:"
        '
        'txtCodigoPostal
        '
        Me.txtCodigoPostal.Location = New System.Drawing.Point(167, 74)
        Me.txtCodigoPostal.Name = "txtCodigoPostal"
        Me.txtCodigoPostal.Size = New System.Drawing.Size(196, 20)
        Me.txtCodigoPostal.TabIndex = 353
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label31.Location = New System.Drawing.Point(40, 49)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(96, 13)
        Me.Label31.TabIndex = 350
        Me.Label31.Text = "Entidad federativa:"
        '
        'txtEnitdadFederativa
        '
        Me.txtEnitdadFederativa.Location = New System.Drawing.Point(167, 46)
        Me.txtEnitdadFederativa.Name = "txtEnitdadFederativa"
        Me.txtEnitdadFederativa.Size = New System.Drawing.Size(196, 20)
        Me.txtEnitdadFederativa.TabIndex = 351
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label28)
        Me.GroupBox8.Controls.Add(Me.txtColonia)
        Me.GroupBox8.Controls.Add(Me.Label27)
        Me.GroupBox8.Controls.Add(Me.txtCiudadPoblacion)
        Me.GroupBox8.Controls.Add(Me.Label26)
        Me.GroupBox8.Controls.Add(Me.txtDomicilioUnificado)
        Me.GroupBox8.Location = New System.Drawing.Point(6, 33)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(379, 123)
        Me.GroupBox8.TabIndex = 350
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Unificado"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label28.Location = New System.Drawing.Point(104, 90)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(45, 13)
        Me.Label28.TabIndex = 354
        Me.Label28.Text = "Colonia:"
        '
        'txtColonia
        '
        Me.txtColonia.Location = New System.Drawing.Point(167, 87)
        Me.txtColonia.Name = "txtColonia"
        Me.txtColonia.Size = New System.Drawing.Size(196, 20)
        Me.txtColonia.TabIndex = 355
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label27.Location = New System.Drawing.Point(57, 62)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(92, 13)
        Me.Label27.TabIndex = 352
        Me.Label27.Text = "Ciudad población:"
        '
        'txtCiudadPoblacion
        '
        Me.txtCiudadPoblacion.Location = New System.Drawing.Point(167, 59)
        Me.txtCiudadPoblacion.Name = "txtCiudadPoblacion"
        Me.txtCiudadPoblacion.Size = New System.Drawing.Size(196, 20)
        Me.txtCiudadPoblacion.TabIndex = 353
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label26.Location = New System.Drawing.Point(51, 34)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(98, 13)
        Me.Label26.TabIndex = 350
        Me.Label26.Text = "Domicilio unificado:"
        '
        'txtDomicilioUnificado
        '
        Me.txtDomicilioUnificado.Location = New System.Drawing.Point(167, 31)
        Me.txtDomicilioUnificado.Name = "txtDomicilioUnificado"
        Me.txtDomicilioUnificado.Size = New System.Drawing.Size(196, 20)
        Me.txtDomicilioUnificado.TabIndex = 351
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.TabControl5)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(872, 573)
        Me.TabPage5.TabIndex = 1
        Me.TabPage5.Text = "Cliente persona física"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'TabControl5
        '
        Me.TabControl5.Controls.Add(Me.TabPage10)
        Me.TabControl5.Controls.Add(Me.TabPage11)
        Me.TabControl5.Location = New System.Drawing.Point(6, 6)
        Me.TabControl5.Name = "TabControl5"
        Me.TabControl5.SelectedIndex = 0
        Me.TabControl5.Size = New System.Drawing.Size(856, 551)
        Me.TabControl5.TabIndex = 359
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.Label73)
        Me.TabPage10.Controls.Add(Me.txtNombrePersonaFisica)
        Me.TabPage10.Controls.Add(Me.txtfiel_pf_cliente)
        Me.TabPage10.Controls.Add(Me.Label55)
        Me.TabPage10.Controls.Add(Me.Label72)
        Me.TabPage10.Controls.Add(Me.txtApellidoPaternoPersonaFisica)
        Me.TabPage10.Controls.Add(Me.txtcorreo_electronico_pf_cliente)
        Me.TabPage10.Controls.Add(Me.Label56)
        Me.TabPage10.Controls.Add(Me.Label71)
        Me.TabPage10.Controls.Add(Me.txtApellidoMaternoPersonaFisica)
        Me.TabPage10.Controls.Add(Me.txtextension_telefono_pf_cliente)
        Me.TabPage10.Controls.Add(Me.Label57)
        Me.TabPage10.Controls.Add(Me.Label70)
        Me.TabPage10.Controls.Add(Me.txtFechaNaciminetoPersonaFisica)
        Me.TabPage10.Controls.Add(Me.txtnumero_telefono_pf_cliente)
        Me.TabPage10.Controls.Add(Me.Label58)
        Me.TabPage10.Controls.Add(Me.Label69)
        Me.TabPage10.Controls.Add(Me.txtCurpPersonaFisica)
        Me.TabPage10.Controls.Add(Me.txtclave_pais_telefono_pf_cliente)
        Me.TabPage10.Controls.Add(Me.Label59)
        Me.TabPage10.Controls.Add(Me.txtRFCPersonaFisica)
        Me.TabPage10.Controls.Add(Me.Label63)
        Me.TabPage10.Controls.Add(Me.Label60)
        Me.TabPage10.Controls.Add(Me.txtActividadEconomicaPersonaFisica)
        Me.TabPage10.Controls.Add(Me.txtPaisNaciminetoPersonaFisica)
        Me.TabPage10.Controls.Add(Me.Label62)
        Me.TabPage10.Controls.Add(Me.Label61)
        Me.TabPage10.Controls.Add(Me.txtPaisNacioalidadPersonaFisica)
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage10.Size = New System.Drawing.Size(848, 525)
        Me.TabPage10.TabIndex = 0
        Me.TabPage10.Text = "Información cliente persona física"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label73.Location = New System.Drawing.Point(488, 147)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(32, 13)
        Me.Label73.TabIndex = 368
        Me.Label73.Text = "FIEL:"
        '
        'txtNombrePersonaFisica
        '
        Me.txtNombrePersonaFisica.Location = New System.Drawing.Point(188, 32)
        Me.txtNombrePersonaFisica.Name = "txtNombrePersonaFisica"
        Me.txtNombrePersonaFisica.Size = New System.Drawing.Size(196, 20)
        Me.txtNombrePersonaFisica.TabIndex = 335
        '
        'txtfiel_pf_cliente
        '
        Me.txtfiel_pf_cliente.Location = New System.Drawing.Point(532, 144)
        Me.txtfiel_pf_cliente.Name = "txtfiel_pf_cliente"
        Me.txtfiel_pf_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtfiel_pf_cliente.TabIndex = 369
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label55.Location = New System.Drawing.Point(119, 38)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(47, 13)
        Me.Label55.TabIndex = 334
        Me.Label55.Text = "Nombre:"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label72.Location = New System.Drawing.Point(424, 119)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(96, 13)
        Me.Label72.TabIndex = 366
        Me.Label72.Text = "Correo electrónico:"
        '
        'txtApellidoPaternoPersonaFisica
        '
        Me.txtApellidoPaternoPersonaFisica.Location = New System.Drawing.Point(188, 60)
        Me.txtApellidoPaternoPersonaFisica.Name = "txtApellidoPaternoPersonaFisica"
        Me.txtApellidoPaternoPersonaFisica.Size = New System.Drawing.Size(196, 20)
        Me.txtApellidoPaternoPersonaFisica.TabIndex = 337
        '
        'txtcorreo_electronico_pf_cliente
        '
        Me.txtcorreo_electronico_pf_cliente.Location = New System.Drawing.Point(532, 116)
        Me.txtcorreo_electronico_pf_cliente.Name = "txtcorreo_electronico_pf_cliente"
        Me.txtcorreo_electronico_pf_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtcorreo_electronico_pf_cliente.TabIndex = 367
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label56.Location = New System.Drawing.Point(80, 66)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(86, 13)
        Me.Label56.TabIndex = 336
        Me.Label56.Text = "Apellido paterno:"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label71.Location = New System.Drawing.Point(464, 91)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(56, 13)
        Me.Label71.TabIndex = 364
        Me.Label71.Text = "Extensión:"
        '
        'txtApellidoMaternoPersonaFisica
        '
        Me.txtApellidoMaternoPersonaFisica.Location = New System.Drawing.Point(188, 88)
        Me.txtApellidoMaternoPersonaFisica.Name = "txtApellidoMaternoPersonaFisica"
        Me.txtApellidoMaternoPersonaFisica.Size = New System.Drawing.Size(196, 20)
        Me.txtApellidoMaternoPersonaFisica.TabIndex = 339
        '
        'txtextension_telefono_pf_cliente
        '
        Me.txtextension_telefono_pf_cliente.Location = New System.Drawing.Point(532, 88)
        Me.txtextension_telefono_pf_cliente.Name = "txtextension_telefono_pf_cliente"
        Me.txtextension_telefono_pf_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtextension_telefono_pf_cliente.TabIndex = 365
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label57.Location = New System.Drawing.Point(78, 91)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(88, 13)
        Me.Label57.TabIndex = 338
        Me.Label57.Text = "Apellido materno:"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label70.Location = New System.Drawing.Point(432, 63)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(88, 13)
        Me.Label70.TabIndex = 362
        Me.Label70.Text = "Número teléfono:"
        '
        'txtFechaNaciminetoPersonaFisica
        '
        Me.txtFechaNaciminetoPersonaFisica.Location = New System.Drawing.Point(188, 116)
        Me.txtFechaNaciminetoPersonaFisica.Name = "txtFechaNaciminetoPersonaFisica"
        Me.txtFechaNaciminetoPersonaFisica.Size = New System.Drawing.Size(196, 20)
        Me.txtFechaNaciminetoPersonaFisica.TabIndex = 341
        '
        'txtnumero_telefono_pf_cliente
        '
        Me.txtnumero_telefono_pf_cliente.Location = New System.Drawing.Point(532, 60)
        Me.txtnumero_telefono_pf_cliente.Name = "txtnumero_telefono_pf_cliente"
        Me.txtnumero_telefono_pf_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtnumero_telefono_pf_cliente.TabIndex = 363
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label58.Location = New System.Drawing.Point(72, 119)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(94, 13)
        Me.Label58.TabIndex = 340
        Me.Label58.Text = "Fecha nacimiento:"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label69.Location = New System.Drawing.Point(459, 35)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(61, 13)
        Me.Label69.TabIndex = 360
        Me.Label69.Text = "Clave país:"
        '
        'txtCurpPersonaFisica
        '
        Me.txtCurpPersonaFisica.Location = New System.Drawing.Point(188, 144)
        Me.txtCurpPersonaFisica.Name = "txtCurpPersonaFisica"
        Me.txtCurpPersonaFisica.Size = New System.Drawing.Size(196, 20)
        Me.txtCurpPersonaFisica.TabIndex = 343
        '
        'txtclave_pais_telefono_pf_cliente
        '
        Me.txtclave_pais_telefono_pf_cliente.Location = New System.Drawing.Point(532, 32)
        Me.txtclave_pais_telefono_pf_cliente.Name = "txtclave_pais_telefono_pf_cliente"
        Me.txtclave_pais_telefono_pf_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtclave_pais_telefono_pf_cliente.TabIndex = 361
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label59.Location = New System.Drawing.Point(126, 150)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(40, 13)
        Me.Label59.TabIndex = 342
        Me.Label59.Text = "CURP:"
        '
        'txtRFCPersonaFisica
        '
        Me.txtRFCPersonaFisica.Location = New System.Drawing.Point(188, 172)
        Me.txtRFCPersonaFisica.Name = "txtRFCPersonaFisica"
        Me.txtRFCPersonaFisica.Size = New System.Drawing.Size(196, 20)
        Me.txtRFCPersonaFisica.TabIndex = 345
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label63.Location = New System.Drawing.Point(57, 259)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(109, 13)
        Me.Label63.TabIndex = 350
        Me.Label63.Text = "Actividad económica:"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label60.Location = New System.Drawing.Point(135, 175)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(31, 13)
        Me.Label60.TabIndex = 344
        Me.Label60.Text = "RFC:"
        '
        'txtActividadEconomicaPersonaFisica
        '
        Me.txtActividadEconomicaPersonaFisica.Location = New System.Drawing.Point(188, 256)
        Me.txtActividadEconomicaPersonaFisica.Name = "txtActividadEconomicaPersonaFisica"
        Me.txtActividadEconomicaPersonaFisica.Size = New System.Drawing.Size(196, 20)
        Me.txtActividadEconomicaPersonaFisica.TabIndex = 351
        '
        'txtPaisNaciminetoPersonaFisica
        '
        Me.txtPaisNaciminetoPersonaFisica.Location = New System.Drawing.Point(188, 200)
        Me.txtPaisNaciminetoPersonaFisica.Name = "txtPaisNaciminetoPersonaFisica"
        Me.txtPaisNaciminetoPersonaFisica.Size = New System.Drawing.Size(196, 20)
        Me.txtPaisNaciminetoPersonaFisica.TabIndex = 347
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label62.Location = New System.Drawing.Point(71, 231)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(95, 13)
        Me.Label62.TabIndex = 348
        Me.Label62.Text = "País nacionalidad:"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label61.Location = New System.Drawing.Point(80, 203)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(86, 13)
        Me.Label61.TabIndex = 346
        Me.Label61.Text = "País nacimiento:"
        '
        'txtPaisNacioalidadPersonaFisica
        '
        Me.txtPaisNacioalidadPersonaFisica.Location = New System.Drawing.Point(188, 228)
        Me.txtPaisNacioalidadPersonaFisica.Name = "txtPaisNacioalidadPersonaFisica"
        Me.txtPaisNacioalidadPersonaFisica.Size = New System.Drawing.Size(196, 20)
        Me.txtPaisNacioalidadPersonaFisica.TabIndex = 349
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.GroupBox5)
        Me.TabPage11.Controls.Add(Me.GroupBox21)
        Me.TabPage11.Location = New System.Drawing.Point(4, 22)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage11.Size = New System.Drawing.Size(848, 525)
        Me.TabPage11.TabIndex = 1
        Me.TabPage11.Text = "Domicilio"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.GroupBox15)
        Me.GroupBox5.Controls.Add(Me.GroupBox16)
        Me.GroupBox5.Controls.Add(Me.Label106)
        Me.GroupBox5.Controls.Add(Me.txtpais_extranjero_pf_cliente)
        Me.GroupBox5.Location = New System.Drawing.Point(427, 18)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(402, 496)
        Me.GroupBox5.TabIndex = 352
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Extranjero:"
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.Label67)
        Me.GroupBox15.Controls.Add(Me.txtnumero_interior_extranjero_separado_pf_cliente)
        Me.GroupBox15.Controls.Add(Me.Label68)
        Me.GroupBox15.Controls.Add(Me.txtnumero_exterior_extranjero_separado_pf_cliente)
        Me.GroupBox15.Controls.Add(Me.Label90)
        Me.GroupBox15.Controls.Add(Me.txtcalle_extranjero_separado_pf_cliente)
        Me.GroupBox15.Controls.Add(Me.Label99)
        Me.GroupBox15.Controls.Add(Me.txtcolonia_extranjero_separado_pf_cliente)
        Me.GroupBox15.Controls.Add(Me.Label100)
        Me.GroupBox15.Controls.Add(Me.txtciudad_poblacion_extranjero_separado_pf_cliente)
        Me.GroupBox15.Controls.Add(Me.Label101)
        Me.GroupBox15.Controls.Add(Me.txtcodigo_postal_extranjero_separado_pf_cliente)
        Me.GroupBox15.Controls.Add(Me.Label102)
        Me.GroupBox15.Controls.Add(Me.txtestado_provincia_extranjero_separado_pf_cliente)
        Me.GroupBox15.Location = New System.Drawing.Point(10, 179)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(379, 296)
        Me.GroupBox15.TabIndex = 366
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Separado"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label67.Location = New System.Drawing.Point(68, 214)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(81, 13)
        Me.Label67.TabIndex = 364
        Me.Label67.Text = "Número interior:"
        '
        'txtnumero_interior_extranjero_separado_pf_cliente
        '
        Me.txtnumero_interior_extranjero_separado_pf_cliente.Location = New System.Drawing.Point(167, 214)
        Me.txtnumero_interior_extranjero_separado_pf_cliente.Name = "txtnumero_interior_extranjero_separado_pf_cliente"
        Me.txtnumero_interior_extranjero_separado_pf_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtnumero_interior_extranjero_separado_pf_cliente.TabIndex = 365
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label68.Location = New System.Drawing.Point(65, 186)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(84, 13)
        Me.Label68.TabIndex = 362
        Me.Label68.Text = "Número exterior:"
        '
        'txtnumero_exterior_extranjero_separado_pf_cliente
        '
        Me.txtnumero_exterior_extranjero_separado_pf_cliente.Location = New System.Drawing.Point(167, 186)
        Me.txtnumero_exterior_extranjero_separado_pf_cliente.Name = "txtnumero_exterior_extranjero_separado_pf_cliente"
        Me.txtnumero_exterior_extranjero_separado_pf_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtnumero_exterior_extranjero_separado_pf_cliente.TabIndex = 363
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label90.Location = New System.Drawing.Point(116, 158)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(33, 13)
        Me.Label90.TabIndex = 360
        Me.Label90.Text = "Calle:"
        '
        'txtcalle_extranjero_separado_pf_cliente
        '
        Me.txtcalle_extranjero_separado_pf_cliente.Location = New System.Drawing.Point(167, 158)
        Me.txtcalle_extranjero_separado_pf_cliente.Name = "txtcalle_extranjero_separado_pf_cliente"
        Me.txtcalle_extranjero_separado_pf_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtcalle_extranjero_separado_pf_cliente.TabIndex = 361
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label99.Location = New System.Drawing.Point(104, 127)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(45, 13)
        Me.Label99.TabIndex = 358
        Me.Label99.Text = "Colonia:"
        '
        'txtcolonia_extranjero_separado_pf_cliente
        '
        Me.txtcolonia_extranjero_separado_pf_cliente.Location = New System.Drawing.Point(167, 130)
        Me.txtcolonia_extranjero_separado_pf_cliente.Name = "txtcolonia_extranjero_separado_pf_cliente"
        Me.txtcolonia_extranjero_separado_pf_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtcolonia_extranjero_separado_pf_cliente.TabIndex = 359
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label100.Location = New System.Drawing.Point(57, 105)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(92, 13)
        Me.Label100.TabIndex = 354
        Me.Label100.Text = "Ciudad población:"
        '
        'txtciudad_poblacion_extranjero_separado_pf_cliente
        '
        Me.txtciudad_poblacion_extranjero_separado_pf_cliente.Location = New System.Drawing.Point(167, 102)
        Me.txtciudad_poblacion_extranjero_separado_pf_cliente.Name = "txtciudad_poblacion_extranjero_separado_pf_cliente"
        Me.txtciudad_poblacion_extranjero_separado_pf_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtciudad_poblacion_extranjero_separado_pf_cliente.TabIndex = 355
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label101.Location = New System.Drawing.Point(75, 74)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(74, 13)
        Me.Label101.TabIndex = 352
        Me.Label101.Text = "Código postal:"
        '
        'txtcodigo_postal_extranjero_separado_pf_cliente
        '
        Me.txtcodigo_postal_extranjero_separado_pf_cliente.Location = New System.Drawing.Point(167, 74)
        Me.txtcodigo_postal_extranjero_separado_pf_cliente.Name = "txtcodigo_postal_extranjero_separado_pf_cliente"
        Me.txtcodigo_postal_extranjero_separado_pf_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtcodigo_postal_extranjero_separado_pf_cliente.TabIndex = 353
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label102.Location = New System.Drawing.Point(60, 46)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(89, 13)
        Me.Label102.TabIndex = 350
        Me.Label102.Text = "Estado provincia:"
        '
        'txtestado_provincia_extranjero_separado_pf_cliente
        '
        Me.txtestado_provincia_extranjero_separado_pf_cliente.Location = New System.Drawing.Point(167, 46)
        Me.txtestado_provincia_extranjero_separado_pf_cliente.Name = "txtestado_provincia_extranjero_separado_pf_cliente"
        Me.txtestado_provincia_extranjero_separado_pf_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtestado_provincia_extranjero_separado_pf_cliente.TabIndex = 351
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.Label103)
        Me.GroupBox16.Controls.Add(Me.txtcolonia_extranjero_unificado_pf_cliente)
        Me.GroupBox16.Controls.Add(Me.Label104)
        Me.GroupBox16.Controls.Add(Me.txtciudad_poblacion_extranjero_unificado_pf_cliente)
        Me.GroupBox16.Controls.Add(Me.Label105)
        Me.GroupBox16.Controls.Add(Me.txtdomicilio_extranjero_unificado_pf_cliente)
        Me.GroupBox16.Location = New System.Drawing.Point(10, 51)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(379, 123)
        Me.GroupBox16.TabIndex = 356
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Unificado"
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label103.Location = New System.Drawing.Point(104, 90)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(45, 13)
        Me.Label103.TabIndex = 354
        Me.Label103.Text = "Colonia:"
        '
        'txtcolonia_extranjero_unificado_pf_cliente
        '
        Me.txtcolonia_extranjero_unificado_pf_cliente.Location = New System.Drawing.Point(167, 87)
        Me.txtcolonia_extranjero_unificado_pf_cliente.Name = "txtcolonia_extranjero_unificado_pf_cliente"
        Me.txtcolonia_extranjero_unificado_pf_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtcolonia_extranjero_unificado_pf_cliente.TabIndex = 355
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label104.Location = New System.Drawing.Point(57, 62)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(92, 13)
        Me.Label104.TabIndex = 352
        Me.Label104.Text = "Ciudad población:"
        '
        'txtciudad_poblacion_extranjero_unificado_pf_cliente
        '
        Me.txtciudad_poblacion_extranjero_unificado_pf_cliente.Location = New System.Drawing.Point(167, 59)
        Me.txtciudad_poblacion_extranjero_unificado_pf_cliente.Name = "txtciudad_poblacion_extranjero_unificado_pf_cliente"
        Me.txtciudad_poblacion_extranjero_unificado_pf_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtciudad_poblacion_extranjero_unificado_pf_cliente.TabIndex = 353
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label105.Location = New System.Drawing.Point(51, 34)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(98, 13)
        Me.Label105.TabIndex = 350
        Me.Label105.Text = "Domicilio unificado:"
        '
        'txtdomicilio_extranjero_unificado_pf_cliente
        '
        Me.txtdomicilio_extranjero_unificado_pf_cliente.Location = New System.Drawing.Point(167, 31)
        Me.txtdomicilio_extranjero_unificado_pf_cliente.Name = "txtdomicilio_extranjero_unificado_pf_cliente"
        Me.txtdomicilio_extranjero_unificado_pf_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtdomicilio_extranjero_unificado_pf_cliente.TabIndex = 351
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label106.Location = New System.Drawing.Point(133, 26)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(32, 13)
        Me.Label106.TabIndex = 356
        Me.Label106.Text = "País:"
        '
        'txtpais_extranjero_pf_cliente
        '
        Me.txtpais_extranjero_pf_cliente.Location = New System.Drawing.Point(177, 23)
        Me.txtpais_extranjero_pf_cliente.Name = "txtpais_extranjero_pf_cliente"
        Me.txtpais_extranjero_pf_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtpais_extranjero_pf_cliente.TabIndex = 357
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.GroupBox22)
        Me.GroupBox21.Controls.Add(Me.GroupBox23)
        Me.GroupBox21.Location = New System.Drawing.Point(6, 18)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(403, 496)
        Me.GroupBox21.TabIndex = 351
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "Nacional"
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.Label107)
        Me.GroupBox22.Controls.Add(Me.txtnumero_interior_nacional_separado_pf_cliente)
        Me.GroupBox22.Controls.Add(Me.Label108)
        Me.GroupBox22.Controls.Add(Me.txtnumero_exterior_nacional_separado_pf_cliente)
        Me.GroupBox22.Controls.Add(Me.Label109)
        Me.GroupBox22.Controls.Add(Me.txtcalle_nacional_separado_pf_cliente)
        Me.GroupBox22.Controls.Add(Me.Label110)
        Me.GroupBox22.Controls.Add(Me.txtcolonia_nacional_separado_pf_cliente)
        Me.GroupBox22.Controls.Add(Me.Label111)
        Me.GroupBox22.Controls.Add(Me.txtdelegacion_municipio_nacional_separado_pf_cliente)
        Me.GroupBox22.Controls.Add(Me.Label112)
        Me.GroupBox22.Controls.Add(Me.txtciudad_poblacion_nacional_separado_pf_cliente)
        Me.GroupBox22.Controls.Add(Me.Label113)
        Me.GroupBox22.Controls.Add(Me.txtcodigo_postal_nacional_separado_pf_cliente)
        Me.GroupBox22.Controls.Add(Me.Label114)
        Me.GroupBox22.Controls.Add(Me.txtentidad_federativa_nacional_separado_pf_cliente)
        Me.GroupBox22.Location = New System.Drawing.Point(6, 162)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(379, 313)
        Me.GroupBox22.TabIndex = 356
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "Separado"
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label107.Location = New System.Drawing.Point(68, 245)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(81, 13)
        Me.Label107.TabIndex = 364
        Me.Label107.Text = "Número interior:"
        '
        'txtnumero_interior_nacional_separado_pf_cliente
        '
        Me.txtnumero_interior_nacional_separado_pf_cliente.Location = New System.Drawing.Point(167, 242)
        Me.txtnumero_interior_nacional_separado_pf_cliente.Name = "txtnumero_interior_nacional_separado_pf_cliente"
        Me.txtnumero_interior_nacional_separado_pf_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtnumero_interior_nacional_separado_pf_cliente.TabIndex = 365
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label108.Location = New System.Drawing.Point(65, 217)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(84, 13)
        Me.Label108.TabIndex = 362
        Me.Label108.Text = "Número exterior:"
        '
        'txtnumero_exterior_nacional_separado_pf_cliente
        '
        Me.txtnumero_exterior_nacional_separado_pf_cliente.Location = New System.Drawing.Point(167, 214)
        Me.txtnumero_exterior_nacional_separado_pf_cliente.Name = "txtnumero_exterior_nacional_separado_pf_cliente"
        Me.txtnumero_exterior_nacional_separado_pf_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtnumero_exterior_nacional_separado_pf_cliente.TabIndex = 363
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label109.Location = New System.Drawing.Point(116, 189)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(33, 13)
        Me.Label109.TabIndex = 360
        Me.Label109.Text = "Calle:"
        '
        'txtcalle_nacional_separado_pf_cliente
        '
        Me.txtcalle_nacional_separado_pf_cliente.Location = New System.Drawing.Point(167, 186)
        Me.txtcalle_nacional_separado_pf_cliente.Name = "txtcalle_nacional_separado_pf_cliente"
        Me.txtcalle_nacional_separado_pf_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtcalle_nacional_separado_pf_cliente.TabIndex = 361
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label110.Location = New System.Drawing.Point(104, 158)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(45, 13)
        Me.Label110.TabIndex = 358
        Me.Label110.Text = "Colonia:"
        '
        'txtcolonia_nacional_separado_pf_cliente
        '
        Me.txtcolonia_nacional_separado_pf_cliente.Location = New System.Drawing.Point(167, 158)
        Me.txtcolonia_nacional_separado_pf_cliente.Name = "txtcolonia_nacional_separado_pf_cliente"
        Me.txtcolonia_nacional_separado_pf_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtcolonia_nacional_separado_pf_cliente.TabIndex = 359
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label111.Location = New System.Drawing.Point(38, 133)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(111, 13)
        Me.Label111.TabIndex = 356
        Me.Label111.Text = "Delegacion municipio:"
        '
        'txtdelegacion_municipio_nacional_separado_pf_cliente
        '
        Me.txtdelegacion_municipio_nacional_separado_pf_cliente.Location = New System.Drawing.Point(167, 130)
        Me.txtdelegacion_municipio_nacional_separado_pf_cliente.Name = "txtdelegacion_municipio_nacional_separado_pf_cliente"
        Me.txtdelegacion_municipio_nacional_separado_pf_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtdelegacion_municipio_nacional_separado_pf_cliente.TabIndex = 357
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label112.Location = New System.Drawing.Point(57, 108)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(92, 13)
        Me.Label112.TabIndex = 354
        Me.Label112.Text = "Ciudad población:"
        '
        'txtciudad_poblacion_nacional_separado_pf_cliente
        '
        Me.txtciudad_poblacion_nacional_separado_pf_cliente.Location = New System.Drawing.Point(167, 102)
        Me.txtciudad_poblacion_nacional_separado_pf_cliente.Name = "txtciudad_poblacion_nacional_separado_pf_cliente"
        Me.txtciudad_poblacion_nacional_separado_pf_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtciudad_poblacion_nacional_separado_pf_cliente.TabIndex = 355
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label113.Location = New System.Drawing.Point(75, 77)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(74, 13)
        Me.Label113.TabIndex = 352
        Me.Label113.Text = "Código postal:"
        '
        'txtcodigo_postal_nacional_separado_pf_cliente
        '
        Me.txtcodigo_postal_nacional_separado_pf_cliente.Location = New System.Drawing.Point(167, 74)
        Me.txtcodigo_postal_nacional_separado_pf_cliente.Name = "txtcodigo_postal_nacional_separado_pf_cliente"
        Me.txtcodigo_postal_nacional_separado_pf_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtcodigo_postal_nacional_separado_pf_cliente.TabIndex = 353
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label114.Location = New System.Drawing.Point(53, 49)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(96, 13)
        Me.Label114.TabIndex = 350
        Me.Label114.Text = "Entidad federativa:"
        '
        'txtentidad_federativa_nacional_separado_pf_cliente
        '
        Me.txtentidad_federativa_nacional_separado_pf_cliente.Location = New System.Drawing.Point(167, 46)
        Me.txtentidad_federativa_nacional_separado_pf_cliente.Name = "txtentidad_federativa_nacional_separado_pf_cliente"
        Me.txtentidad_federativa_nacional_separado_pf_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtentidad_federativa_nacional_separado_pf_cliente.TabIndex = 351
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.Label115)
        Me.GroupBox23.Controls.Add(Me.txtcolonia_nacional_unificado_pf_cliente)
        Me.GroupBox23.Controls.Add(Me.Label116)
        Me.GroupBox23.Controls.Add(Me.txtciudad_poblacion_nacional_unificado_pf_cliente)
        Me.GroupBox23.Controls.Add(Me.Label117)
        Me.GroupBox23.Controls.Add(Me.txtdomicilio_nacional_unificado_pf_cliente)
        Me.GroupBox23.Location = New System.Drawing.Point(6, 33)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(379, 123)
        Me.GroupBox23.TabIndex = 350
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Text = "Unificado"
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label115.Location = New System.Drawing.Point(104, 90)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(45, 13)
        Me.Label115.TabIndex = 354
        Me.Label115.Text = "Colonia:"
        '
        'txtcolonia_nacional_unificado_pf_cliente
        '
        Me.txtcolonia_nacional_unificado_pf_cliente.Location = New System.Drawing.Point(167, 87)
        Me.txtcolonia_nacional_unificado_pf_cliente.Name = "txtcolonia_nacional_unificado_pf_cliente"
        Me.txtcolonia_nacional_unificado_pf_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtcolonia_nacional_unificado_pf_cliente.TabIndex = 355
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label116.Location = New System.Drawing.Point(57, 62)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(92, 13)
        Me.Label116.TabIndex = 352
        Me.Label116.Text = "Ciudad población:"
        '
        'txtciudad_poblacion_nacional_unificado_pf_cliente
        '
        Me.txtciudad_poblacion_nacional_unificado_pf_cliente.Location = New System.Drawing.Point(167, 59)
        Me.txtciudad_poblacion_nacional_unificado_pf_cliente.Name = "txtciudad_poblacion_nacional_unificado_pf_cliente"
        Me.txtciudad_poblacion_nacional_unificado_pf_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtciudad_poblacion_nacional_unificado_pf_cliente.TabIndex = 353
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label117.Location = New System.Drawing.Point(51, 34)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(98, 13)
        Me.Label117.TabIndex = 350
        Me.Label117.Text = "Domicilio unificado:"
        '
        'txtdomicilio_nacional_unificado_pf_cliente
        '
        Me.txtdomicilio_nacional_unificado_pf_cliente.Location = New System.Drawing.Point(167, 31)
        Me.txtdomicilio_nacional_unificado_pf_cliente.Name = "txtdomicilio_nacional_unificado_pf_cliente"
        Me.txtdomicilio_nacional_unificado_pf_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtdomicilio_nacional_unificado_pf_cliente.TabIndex = 351
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.TabControl4)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(872, 573)
        Me.TabPage6.TabIndex = 2
        Me.TabPage6.Text = "Cliente persona moral"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'TabControl4
        '
        Me.TabControl4.Controls.Add(Me.TabPage8)
        Me.TabControl4.Controls.Add(Me.TabPage9)
        Me.TabControl4.Location = New System.Drawing.Point(6, 6)
        Me.TabControl4.Name = "TabControl4"
        Me.TabControl4.SelectedIndex = 0
        Me.TabControl4.Size = New System.Drawing.Size(860, 555)
        Me.TabControl4.TabIndex = 360
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.txtapoderado_legal_pm_cliente)
        Me.TabPage8.Controls.Add(Me.Label89)
        Me.TabPage8.Controls.Add(Me.Label74)
        Me.TabPage8.Controls.Add(Me.Label79)
        Me.TabPage8.Controls.Add(Me.Label75)
        Me.TabPage8.Controls.Add(Me.txtgiro_mercantil_pm_cliente)
        Me.TabPage8.Controls.Add(Me.txtclave_pais_telefono_pm_cliente)
        Me.TabPage8.Controls.Add(Me.txtfiel_pm_cliente)
        Me.TabPage8.Controls.Add(Me.Label76)
        Me.TabPage8.Controls.Add(Me.txtpais_nacionalidad_pm_cliente)
        Me.TabPage8.Controls.Add(Me.Label88)
        Me.TabPage8.Controls.Add(Me.Label85)
        Me.TabPage8.Controls.Add(Me.Label77)
        Me.TabPage8.Controls.Add(Me.txtrfc_pm_cliente)
        Me.TabPage8.Controls.Add(Me.txtnumero_telefono_pm_cliente)
        Me.TabPage8.Controls.Add(Me.txtcorreo_electronico_pm_cliente)
        Me.TabPage8.Controls.Add(Me.Label78)
        Me.TabPage8.Controls.Add(Me.txtfecha_constitucion_pm_cliente)
        Me.TabPage8.Controls.Add(Me.Label87)
        Me.TabPage8.Controls.Add(Me.Label86)
        Me.TabPage8.Controls.Add(Me.txtextension_telefono_pm_cliente)
        Me.TabPage8.Controls.Add(Me.txtdenominacion_razon_pm_cliente)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(852, 529)
        Me.TabPage8.TabIndex = 0
        Me.TabPage8.Text = "Información cliente persona moral"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'txtapoderado_legal_pm_cliente
        '
        Me.txtapoderado_legal_pm_cliente.Location = New System.Drawing.Point(507, 173)
        Me.txtapoderado_legal_pm_cliente.Name = "txtapoderado_legal_pm_cliente"
        Me.txtapoderado_legal_pm_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtapoderado_legal_pm_cliente.TabIndex = 403
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label89.Location = New System.Drawing.Point(398, 176)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(87, 13)
        Me.Label89.TabIndex = 402
        Me.Label89.Text = "Apoderado legal:"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label74.Location = New System.Drawing.Point(53, 36)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(107, 13)
        Me.Label74.TabIndex = 383
        Me.Label74.Text = "Denominacion razón:"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label79.Location = New System.Drawing.Point(453, 148)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(32, 13)
        Me.Label79.TabIndex = 399
        Me.Label79.Text = "FIEL:"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label75.Location = New System.Drawing.Point(60, 64)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(100, 13)
        Me.Label75.TabIndex = 385
        Me.Label75.Text = "Fecha constitución:"
        '
        'txtgiro_mercantil_pm_cliente
        '
        Me.txtgiro_mercantil_pm_cliente.Location = New System.Drawing.Point(181, 148)
        Me.txtgiro_mercantil_pm_cliente.Name = "txtgiro_mercantil_pm_cliente"
        Me.txtgiro_mercantil_pm_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtgiro_mercantil_pm_cliente.TabIndex = 400
        '
        'txtclave_pais_telefono_pm_cliente
        '
        Me.txtclave_pais_telefono_pm_cliente.Location = New System.Drawing.Point(507, 33)
        Me.txtclave_pais_telefono_pm_cliente.Name = "txtclave_pais_telefono_pm_cliente"
        Me.txtclave_pais_telefono_pm_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtclave_pais_telefono_pm_cliente.TabIndex = 386
        '
        'txtfiel_pm_cliente
        '
        Me.txtfiel_pm_cliente.Location = New System.Drawing.Point(507, 145)
        Me.txtfiel_pm_cliente.Name = "txtfiel_pm_cliente"
        Me.txtfiel_pm_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtfiel_pm_cliente.TabIndex = 401
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label76.Location = New System.Drawing.Point(129, 92)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(31, 13)
        Me.Label76.TabIndex = 388
        Me.Label76.Text = "RFC:"
        '
        'txtpais_nacionalidad_pm_cliente
        '
        Me.txtpais_nacionalidad_pm_cliente.Location = New System.Drawing.Point(181, 120)
        Me.txtpais_nacionalidad_pm_cliente.Name = "txtpais_nacionalidad_pm_cliente"
        Me.txtpais_nacionalidad_pm_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtpais_nacionalidad_pm_cliente.TabIndex = 397
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label88.Location = New System.Drawing.Point(424, 36)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(61, 13)
        Me.Label88.TabIndex = 382
        Me.Label88.Text = "Clave país:"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label85.Location = New System.Drawing.Point(389, 120)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(96, 13)
        Me.Label85.TabIndex = 395
        Me.Label85.Text = "Correo electrónico:"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label77.Location = New System.Drawing.Point(65, 123)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(95, 13)
        Me.Label77.TabIndex = 389
        Me.Label77.Text = "País nacionalidad:"
        '
        'txtrfc_pm_cliente
        '
        Me.txtrfc_pm_cliente.Location = New System.Drawing.Point(181, 89)
        Me.txtrfc_pm_cliente.Name = "txtrfc_pm_cliente"
        Me.txtrfc_pm_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtrfc_pm_cliente.TabIndex = 396
        '
        'txtnumero_telefono_pm_cliente
        '
        Me.txtnumero_telefono_pm_cliente.Location = New System.Drawing.Point(507, 61)
        Me.txtnumero_telefono_pm_cliente.Name = "txtnumero_telefono_pm_cliente"
        Me.txtnumero_telefono_pm_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtnumero_telefono_pm_cliente.TabIndex = 390
        '
        'txtcorreo_electronico_pm_cliente
        '
        Me.txtcorreo_electronico_pm_cliente.Location = New System.Drawing.Point(507, 117)
        Me.txtcorreo_electronico_pm_cliente.Name = "txtcorreo_electronico_pm_cliente"
        Me.txtcorreo_electronico_pm_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtcorreo_electronico_pm_cliente.TabIndex = 398
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label78.Location = New System.Drawing.Point(86, 151)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(74, 13)
        Me.Label78.TabIndex = 392
        Me.Label78.Text = "Giro mercantil:"
        '
        'txtfecha_constitucion_pm_cliente
        '
        Me.txtfecha_constitucion_pm_cliente.Location = New System.Drawing.Point(181, 61)
        Me.txtfecha_constitucion_pm_cliente.Name = "txtfecha_constitucion_pm_cliente"
        Me.txtfecha_constitucion_pm_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtfecha_constitucion_pm_cliente.TabIndex = 394
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label87.Location = New System.Drawing.Point(397, 64)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(88, 13)
        Me.Label87.TabIndex = 387
        Me.Label87.Text = "Número teléfono:"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label86.Location = New System.Drawing.Point(429, 92)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(56, 13)
        Me.Label86.TabIndex = 391
        Me.Label86.Text = "Extensión:"
        '
        'txtextension_telefono_pm_cliente
        '
        Me.txtextension_telefono_pm_cliente.Location = New System.Drawing.Point(507, 89)
        Me.txtextension_telefono_pm_cliente.Name = "txtextension_telefono_pm_cliente"
        Me.txtextension_telefono_pm_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtextension_telefono_pm_cliente.TabIndex = 393
        '
        'txtdenominacion_razon_pm_cliente
        '
        Me.txtdenominacion_razon_pm_cliente.Location = New System.Drawing.Point(181, 33)
        Me.txtdenominacion_razon_pm_cliente.Name = "txtdenominacion_razon_pm_cliente"
        Me.txtdenominacion_razon_pm_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtdenominacion_razon_pm_cliente.TabIndex = 384
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.GroupBox4)
        Me.TabPage9.Controls.Add(Me.GroupBox14)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.Size = New System.Drawing.Size(852, 529)
        Me.TabPage9.TabIndex = 1
        Me.TabPage9.Text = "Domicilio"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.GroupBox6)
        Me.GroupBox4.Controls.Add(Me.GroupBox13)
        Me.GroupBox4.Controls.Add(Me.Label93)
        Me.GroupBox4.Controls.Add(Me.txtpais_extranjero_pm_cliente)
        Me.GroupBox4.Location = New System.Drawing.Point(436, 16)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(402, 496)
        Me.GroupBox4.TabIndex = 354
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Extranjero:"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label64)
        Me.GroupBox6.Controls.Add(Me.txtnumero_interior_extranjero_separado_pm_cliente)
        Me.GroupBox6.Controls.Add(Me.Label65)
        Me.GroupBox6.Controls.Add(Me.txtnumero_exterior_extranjero_separado_pm_cliente)
        Me.GroupBox6.Controls.Add(Me.Label66)
        Me.GroupBox6.Controls.Add(Me.txtcalle_extranjero_separado_pm_cliente)
        Me.GroupBox6.Controls.Add(Me.Label80)
        Me.GroupBox6.Controls.Add(Me.txtcolonia_extranjero_separado_pm_cliente)
        Me.GroupBox6.Controls.Add(Me.Label81)
        Me.GroupBox6.Controls.Add(Me.txtciudad_poblacion_extranjero_separado_pm_cliente)
        Me.GroupBox6.Controls.Add(Me.Label82)
        Me.GroupBox6.Controls.Add(Me.txtcodigo_postal_extranjero_separado_pm_cliente)
        Me.GroupBox6.Controls.Add(Me.Label83)
        Me.GroupBox6.Controls.Add(Me.txtestado_provincia_extranjero_separado_pm_cliente)
        Me.GroupBox6.Location = New System.Drawing.Point(10, 179)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(379, 296)
        Me.GroupBox6.TabIndex = 366
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Separado"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label64.Location = New System.Drawing.Point(55, 217)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(81, 13)
        Me.Label64.TabIndex = 364
        Me.Label64.Text = "Número interior:"
        '
        'txtnumero_interior_extranjero_separado_pm_cliente
        '
        Me.txtnumero_interior_extranjero_separado_pm_cliente.Location = New System.Drawing.Point(167, 214)
        Me.txtnumero_interior_extranjero_separado_pm_cliente.Name = "txtnumero_interior_extranjero_separado_pm_cliente"
        Me.txtnumero_interior_extranjero_separado_pm_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtnumero_interior_extranjero_separado_pm_cliente.TabIndex = 365
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label65.Location = New System.Drawing.Point(52, 189)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(84, 13)
        Me.Label65.TabIndex = 362
        Me.Label65.Text = "Número exterior:"
        '
        'txtnumero_exterior_extranjero_separado_pm_cliente
        '
        Me.txtnumero_exterior_extranjero_separado_pm_cliente.Location = New System.Drawing.Point(167, 186)
        Me.txtnumero_exterior_extranjero_separado_pm_cliente.Name = "txtnumero_exterior_extranjero_separado_pm_cliente"
        Me.txtnumero_exterior_extranjero_separado_pm_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtnumero_exterior_extranjero_separado_pm_cliente.TabIndex = 363
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label66.Location = New System.Drawing.Point(103, 161)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(33, 13)
        Me.Label66.TabIndex = 360
        Me.Label66.Text = "Calle:"
        '
        'txtcalle_extranjero_separado_pm_cliente
        '
        Me.txtcalle_extranjero_separado_pm_cliente.Location = New System.Drawing.Point(167, 158)
        Me.txtcalle_extranjero_separado_pm_cliente.Name = "txtcalle_extranjero_separado_pm_cliente"
        Me.txtcalle_extranjero_separado_pm_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtcalle_extranjero_separado_pm_cliente.TabIndex = 361
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label80.Location = New System.Drawing.Point(91, 130)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(45, 13)
        Me.Label80.TabIndex = 358
        Me.Label80.Text = "Colonia:"
        '
        'txtcolonia_extranjero_separado_pm_cliente
        '
        Me.txtcolonia_extranjero_separado_pm_cliente.Location = New System.Drawing.Point(167, 130)
        Me.txtcolonia_extranjero_separado_pm_cliente.Name = "txtcolonia_extranjero_separado_pm_cliente"
        Me.txtcolonia_extranjero_separado_pm_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtcolonia_extranjero_separado_pm_cliente.TabIndex = 359
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label81.Location = New System.Drawing.Point(44, 108)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(92, 13)
        Me.Label81.TabIndex = 354
        Me.Label81.Text = "Ciudad población:"
        '
        'txtciudad_poblacion_extranjero_separado_pm_cliente
        '
        Me.txtciudad_poblacion_extranjero_separado_pm_cliente.Location = New System.Drawing.Point(167, 102)
        Me.txtciudad_poblacion_extranjero_separado_pm_cliente.Name = "txtciudad_poblacion_extranjero_separado_pm_cliente"
        Me.txtciudad_poblacion_extranjero_separado_pm_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtciudad_poblacion_extranjero_separado_pm_cliente.TabIndex = 355
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label82.Location = New System.Drawing.Point(62, 77)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(74, 13)
        Me.Label82.TabIndex = 352
        Me.Label82.Text = "Código postal:"
        '
        'txtcodigo_postal_extranjero_separado_pm_cliente
        '
        Me.txtcodigo_postal_extranjero_separado_pm_cliente.Location = New System.Drawing.Point(167, 74)
        Me.txtcodigo_postal_extranjero_separado_pm_cliente.Name = "txtcodigo_postal_extranjero_separado_pm_cliente"
        Me.txtcodigo_postal_extranjero_separado_pm_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtcodigo_postal_extranjero_separado_pm_cliente.TabIndex = 353
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label83.Location = New System.Drawing.Point(47, 49)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(89, 13)
        Me.Label83.TabIndex = 350
        Me.Label83.Text = "Estado provincia:"
        '
        'txtestado_provincia_extranjero_separado_pm_cliente
        '
        Me.txtestado_provincia_extranjero_separado_pm_cliente.Location = New System.Drawing.Point(167, 46)
        Me.txtestado_provincia_extranjero_separado_pm_cliente.Name = "txtestado_provincia_extranjero_separado_pm_cliente"
        Me.txtestado_provincia_extranjero_separado_pm_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtestado_provincia_extranjero_separado_pm_cliente.TabIndex = 351
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.Label84)
        Me.GroupBox13.Controls.Add(Me.txtcolonia_extranjero_unificado_pm_cliente)
        Me.GroupBox13.Controls.Add(Me.Label91)
        Me.GroupBox13.Controls.Add(Me.txtciudad_poblacion_extranjero_unificado_pm_cliente)
        Me.GroupBox13.Controls.Add(Me.Label92)
        Me.GroupBox13.Controls.Add(Me.txtdomicilio_extranjero_unificado_pm_cliente)
        Me.GroupBox13.Location = New System.Drawing.Point(10, 51)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(379, 123)
        Me.GroupBox13.TabIndex = 356
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Unificado"
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label84.Location = New System.Drawing.Point(104, 90)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(45, 13)
        Me.Label84.TabIndex = 354
        Me.Label84.Text = "Colonia:"
        '
        'txtcolonia_extranjero_unificado_pm_cliente
        '
        Me.txtcolonia_extranjero_unificado_pm_cliente.Location = New System.Drawing.Point(167, 87)
        Me.txtcolonia_extranjero_unificado_pm_cliente.Name = "txtcolonia_extranjero_unificado_pm_cliente"
        Me.txtcolonia_extranjero_unificado_pm_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtcolonia_extranjero_unificado_pm_cliente.TabIndex = 355
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label91.Location = New System.Drawing.Point(57, 62)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(92, 13)
        Me.Label91.TabIndex = 352
        Me.Label91.Text = "Ciudad población:"
        '
        'txtciudad_poblacion_extranjero_unificado_pm_cliente
        '
        Me.txtciudad_poblacion_extranjero_unificado_pm_cliente.Location = New System.Drawing.Point(167, 59)
        Me.txtciudad_poblacion_extranjero_unificado_pm_cliente.Name = "txtciudad_poblacion_extranjero_unificado_pm_cliente"
        Me.txtciudad_poblacion_extranjero_unificado_pm_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtciudad_poblacion_extranjero_unificado_pm_cliente.TabIndex = 353
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label92.Location = New System.Drawing.Point(51, 34)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(98, 13)
        Me.Label92.TabIndex = 350
        Me.Label92.Text = "Domicilio unificado:"
        '
        'txtdomicilio_extranjero_unificado_pm_cliente
        '
        Me.txtdomicilio_extranjero_unificado_pm_cliente.Location = New System.Drawing.Point(167, 31)
        Me.txtdomicilio_extranjero_unificado_pm_cliente.Name = "txtdomicilio_extranjero_unificado_pm_cliente"
        Me.txtdomicilio_extranjero_unificado_pm_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtdomicilio_extranjero_unificado_pm_cliente.TabIndex = 351
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label93.Location = New System.Drawing.Point(133, 26)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(32, 13)
        Me.Label93.TabIndex = 356
        Me.Label93.Text = "País:"
        '
        'txtpais_extranjero_pm_cliente
        '
        Me.txtpais_extranjero_pm_cliente.Location = New System.Drawing.Point(177, 23)
        Me.txtpais_extranjero_pm_cliente.Name = "txtpais_extranjero_pm_cliente"
        Me.txtpais_extranjero_pm_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtpais_extranjero_pm_cliente.TabIndex = 357
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.GroupBox17)
        Me.GroupBox14.Controls.Add(Me.GroupBox18)
        Me.GroupBox14.Location = New System.Drawing.Point(15, 16)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(403, 496)
        Me.GroupBox14.TabIndex = 353
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Nacional"
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.Label94)
        Me.GroupBox17.Controls.Add(Me.txtnumero_interior_nacional_separado_pm_cliente)
        Me.GroupBox17.Controls.Add(Me.Label95)
        Me.GroupBox17.Controls.Add(Me.txtnumero_exterior_nacional_separado_pm_cliente)
        Me.GroupBox17.Controls.Add(Me.Label96)
        Me.GroupBox17.Controls.Add(Me.txtcalle_nacional_separado_pm_cliente)
        Me.GroupBox17.Controls.Add(Me.Label97)
        Me.GroupBox17.Controls.Add(Me.txtcolonia_nacional_separado_pm_cliente)
        Me.GroupBox17.Controls.Add(Me.Label98)
        Me.GroupBox17.Controls.Add(Me.txtdelegacion_municipio_nacional_separado_pm_cliente)
        Me.GroupBox17.Controls.Add(Me.Label118)
        Me.GroupBox17.Controls.Add(Me.txtciudad_poblacion_nacional_separado_pm_cliente)
        Me.GroupBox17.Controls.Add(Me.Label119)
        Me.GroupBox17.Controls.Add(Me.txtcodigo_postal_nacional_separado_pm_cliente)
        Me.GroupBox17.Controls.Add(Me.Label120)
        Me.GroupBox17.Controls.Add(Me.txtentidad_federativa_nacional_separado_pm_cliente)
        Me.GroupBox17.Location = New System.Drawing.Point(6, 162)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(379, 313)
        Me.GroupBox17.TabIndex = 356
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Separado"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label94.Location = New System.Drawing.Point(55, 245)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(81, 13)
        Me.Label94.TabIndex = 364
        Me.Label94.Text = "Número interior:"
        '
        'txtnumero_interior_nacional_separado_pm_cliente
        '
        Me.txtnumero_interior_nacional_separado_pm_cliente.Location = New System.Drawing.Point(167, 242)
        Me.txtnumero_interior_nacional_separado_pm_cliente.Name = "txtnumero_interior_nacional_separado_pm_cliente"
        Me.txtnumero_interior_nacional_separado_pm_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtnumero_interior_nacional_separado_pm_cliente.TabIndex = 365
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label95.Location = New System.Drawing.Point(52, 217)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(84, 13)
        Me.Label95.TabIndex = 362
        Me.Label95.Text = "Número exterior:"
        '
        'txtnumero_exterior_nacional_separado_pm_cliente
        '
        Me.txtnumero_exterior_nacional_separado_pm_cliente.Location = New System.Drawing.Point(167, 214)
        Me.txtnumero_exterior_nacional_separado_pm_cliente.Name = "txtnumero_exterior_nacional_separado_pm_cliente"
        Me.txtnumero_exterior_nacional_separado_pm_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtnumero_exterior_nacional_separado_pm_cliente.TabIndex = 363
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label96.Location = New System.Drawing.Point(103, 189)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(33, 13)
        Me.Label96.TabIndex = 360
        Me.Label96.Text = "Calle:"
        '
        'txtcalle_nacional_separado_pm_cliente
        '
        Me.txtcalle_nacional_separado_pm_cliente.Location = New System.Drawing.Point(167, 186)
        Me.txtcalle_nacional_separado_pm_cliente.Name = "txtcalle_nacional_separado_pm_cliente"
        Me.txtcalle_nacional_separado_pm_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtcalle_nacional_separado_pm_cliente.TabIndex = 361
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label97.Location = New System.Drawing.Point(91, 158)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(45, 13)
        Me.Label97.TabIndex = 358
        Me.Label97.Text = "Colonia:"
        '
        'txtcolonia_nacional_separado_pm_cliente
        '
        Me.txtcolonia_nacional_separado_pm_cliente.Location = New System.Drawing.Point(167, 158)
        Me.txtcolonia_nacional_separado_pm_cliente.Name = "txtcolonia_nacional_separado_pm_cliente"
        Me.txtcolonia_nacional_separado_pm_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtcolonia_nacional_separado_pm_cliente.TabIndex = 359
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label98.Location = New System.Drawing.Point(25, 133)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(111, 13)
        Me.Label98.TabIndex = 356
        Me.Label98.Text = "Delegacion municipio:"
        '
        'txtdelegacion_municipio_nacional_separado_pm_cliente
        '
        Me.txtdelegacion_municipio_nacional_separado_pm_cliente.Location = New System.Drawing.Point(167, 130)
        Me.txtdelegacion_municipio_nacional_separado_pm_cliente.Name = "txtdelegacion_municipio_nacional_separado_pm_cliente"
        Me.txtdelegacion_municipio_nacional_separado_pm_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtdelegacion_municipio_nacional_separado_pm_cliente.TabIndex = 357
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label118.Location = New System.Drawing.Point(44, 108)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(92, 13)
        Me.Label118.TabIndex = 354
        Me.Label118.Text = "Ciudad población:"
        '
        'txtciudad_poblacion_nacional_separado_pm_cliente
        '
        Me.txtciudad_poblacion_nacional_separado_pm_cliente.Location = New System.Drawing.Point(167, 102)
        Me.txtciudad_poblacion_nacional_separado_pm_cliente.Name = "txtciudad_poblacion_nacional_separado_pm_cliente"
        Me.txtciudad_poblacion_nacional_separado_pm_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtciudad_poblacion_nacional_separado_pm_cliente.TabIndex = 355
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label119.Location = New System.Drawing.Point(62, 77)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(74, 13)
        Me.Label119.TabIndex = 352
        Me.Label119.Text = "Código postal:"
        '
        'txtcodigo_postal_nacional_separado_pm_cliente
        '
        Me.txtcodigo_postal_nacional_separado_pm_cliente.Location = New System.Drawing.Point(167, 74)
        Me.txtcodigo_postal_nacional_separado_pm_cliente.Name = "txtcodigo_postal_nacional_separado_pm_cliente"
        Me.txtcodigo_postal_nacional_separado_pm_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtcodigo_postal_nacional_separado_pm_cliente.TabIndex = 353
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label120.Location = New System.Drawing.Point(40, 49)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(96, 13)
        Me.Label120.TabIndex = 350
        Me.Label120.Text = "Entidad federativa:"
        '
        'txtentidad_federativa_nacional_separado_pm_cliente
        '
        Me.txtentidad_federativa_nacional_separado_pm_cliente.Location = New System.Drawing.Point(167, 46)
        Me.txtentidad_federativa_nacional_separado_pm_cliente.Name = "txtentidad_federativa_nacional_separado_pm_cliente"
        Me.txtentidad_federativa_nacional_separado_pm_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtentidad_federativa_nacional_separado_pm_cliente.TabIndex = 351
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.Label121)
        Me.GroupBox18.Controls.Add(Me.txtcolonia_nacional_unificado_pm_cliente)
        Me.GroupBox18.Controls.Add(Me.Label122)
        Me.GroupBox18.Controls.Add(Me.txtciudad_poblacion_nacional_unificado_pm_cliente)
        Me.GroupBox18.Controls.Add(Me.Label123)
        Me.GroupBox18.Controls.Add(Me.txtdomicilio_nacional_unificado_pm_cliente)
        Me.GroupBox18.Location = New System.Drawing.Point(6, 33)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(379, 123)
        Me.GroupBox18.TabIndex = 350
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Unificado"
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label121.Location = New System.Drawing.Point(104, 90)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(45, 13)
        Me.Label121.TabIndex = 354
        Me.Label121.Text = "Colonia:"
        '
        'txtcolonia_nacional_unificado_pm_cliente
        '
        Me.txtcolonia_nacional_unificado_pm_cliente.Location = New System.Drawing.Point(167, 87)
        Me.txtcolonia_nacional_unificado_pm_cliente.Name = "txtcolonia_nacional_unificado_pm_cliente"
        Me.txtcolonia_nacional_unificado_pm_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtcolonia_nacional_unificado_pm_cliente.TabIndex = 355
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label122.Location = New System.Drawing.Point(57, 62)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(92, 13)
        Me.Label122.TabIndex = 352
        Me.Label122.Text = "Ciudad población:"
        '
        'txtciudad_poblacion_nacional_unificado_pm_cliente
        '
        Me.txtciudad_poblacion_nacional_unificado_pm_cliente.Location = New System.Drawing.Point(167, 59)
        Me.txtciudad_poblacion_nacional_unificado_pm_cliente.Name = "txtciudad_poblacion_nacional_unificado_pm_cliente"
        Me.txtciudad_poblacion_nacional_unificado_pm_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtciudad_poblacion_nacional_unificado_pm_cliente.TabIndex = 353
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label123.Location = New System.Drawing.Point(51, 34)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(98, 13)
        Me.Label123.TabIndex = 350
        Me.Label123.Text = "Domicilio unificado:"
        '
        'txtdomicilio_nacional_unificado_pm_cliente
        '
        Me.txtdomicilio_nacional_unificado_pm_cliente.Location = New System.Drawing.Point(167, 31)
        Me.txtdomicilio_nacional_unificado_pm_cliente.Name = "txtdomicilio_nacional_unificado_pm_cliente"
        Me.txtdomicilio_nacional_unificado_pm_cliente.Size = New System.Drawing.Size(196, 20)
        Me.txtdomicilio_nacional_unificado_pm_cliente.TabIndex = 351
        '
        'FrmDetalle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(925, 695)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnGuardar)
        Me.Name = "FrmDetalle"
        Me.Text = "Detalle"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabControl3.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabControl5.ResumeLayout(False)
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        Me.TabPage11.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox23.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabControl4.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
