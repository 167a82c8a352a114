' Declares the controls of a Windows Forms window: a TabControl with four pages, several
' GroupBoxes, text boxes each paired with a Label, two buttons, and two public fields at the end
' that hold state outside any control. Every control is declared Friend WithEvents. Friend lets
' code anywhere in the same assembly read or replace the control. WithEvents keeps any Handles
' clause attached to whatever instance the field holds at the time. None of the fields is assigned
' here, so each one stays Nothing until the form's initialization code creates the controls.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmChequeCaja_Detalle
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The main TabControl. tp_operacion, tp_PersReport, tp_Domicilio and tp_Telefono are its
    ''' declared TabPage fields, although which page holds which control is not set in these
    ''' declarations.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tp_operacion As System.Windows.Forms.TabPage
    Friend WithEvents tp_PersReport As System.Windows.Forms.TabPage
    ''' <summary>
    ''' lblTrimestreR is a caption, and lblTrimReportadoVal below is a second Label rather than a
    ''' TextBox. That value is therefore shown to the user but cannot be typed in.
    ''' </summary>
    Friend WithEvents lblTrimestreR As System.Windows.Forms.Label
    Friend WithEvents lblClvOrgReg As System.Windows.Forms.Label
    Friend WithEvents txtEntidad As System.Windows.Forms.TextBox
    Friend WithEvents lblClvEntidad As System.Windows.Forms.Label
    Friend WithEvents txtClvOrgReg As System.Windows.Forms.TextBox
    Friend WithEvents tp_Domicilio As System.Windows.Forms.TabPage
    Friend WithEvents tp_Telefono As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The telephone fields come in three TextBox and Label pairs: extension, number and country
    ''' key.
    ''' </summary>
    Friend WithEvents txtExtension As System.Windows.Forms.TextBox
    Friend WithEvents lblExtension As System.Windows.Forms.Label
    Friend WithEvents txtNumTelefono As System.Windows.Forms.TextBox
    Friend WithEvents lblNumTelefono As System.Windows.Forms.Label
    Friend WithEvents txtClavePais As System.Windows.Forms.TextBox
    Friend WithEvents lblClavePais As System.Windows.Forms.Label
    Friend WithEvents lblTrimReportadoVal As System.Windows.Forms.Label
    ''' <summary>
    ''' btnGuardar is declared as a field only. What a click does depends on whichever handler is
    ''' bound to this field through WithEvents.
    ''' </summary>
    Friend WithEvents btnGuardar As System.Windows.Forms.Button
    Friend WithEvents txtFolioPrevio As System.Windows.Forms.TextBox
    Friend WithEvents lblFolioPrevio As System.Windows.Forms.Label
    Friend WithEvents txtMonto As System.Windows.Forms.TextBox
    Friend WithEvents lblMonto As System.Windows.Forms.Label
    Friend WithEvents txtMoneda As System.Windows.Forms.TextBox
    Friend WithEvents lblMoneda As System.Windows.Forms.Label
    Friend WithEvents txtNumCheque As System.Windows.Forms.TextBox
    Friend WithEvents lblNumCheque As System.Windows.Forms.Label
    Friend WithEvents txtClvSucursal As System.Windows.Forms.TextBox
    Friend WithEvents lblClvSucursal As System.Windows.Forms.Label
    Friend WithEvents txtFecha_Op As System.Windows.Forms.TextBox
    Friend WithEvents lblFecha_Op As System.Windows.Forms.Label
    Friend WithEvents txtFolCons As System.Windows.Forms.TextBox
    Friend WithEvents lblFolCons As System.Windows.Forms.Label
    ''' <summary>
    ''' gb_Liquidacion and gbLiquidacionCobro at 53 each hold the same four pairs: amount, currency,
    ''' account number and medium. The Cobro set uses its own field names, so the two groups never
    ''' share a control.
    ''' </summary>
    Friend WithEvents gb_Liquidacion As System.Windows.Forms.GroupBox
    Friend WithEvents txtMontoLiq As System.Windows.Forms.TextBox
    Friend WithEvents lblMontoLiq As System.Windows.Forms.Label
    Friend WithEvents txtMonedaLiq As System.Windows.Forms.TextBox
    Friend WithEvents lblMonedaLiq As System.Windows.Forms.Label
    Friend WithEvents txtNumCuenta As System.Windows.Forms.TextBox
    Friend WithEvents lblNumCuenta As System.Windows.Forms.Label
    Friend WithEvents txtMedio As System.Windows.Forms.TextBox
    Friend WithEvents lblMedio As System.Windows.Forms.Label
    ''' <summary>
    ''' gb_Beneficiario has a single TextBox and Label pair.
    ''' </summary>
    Friend WithEvents gb_Beneficiario As System.Windows.Forms.GroupBox
    Friend WithEvents txtNombre_Benefi As System.Windows.Forms.TextBox
    Friend WithEvents lblNombreBenefi As System.Windows.Forms.Label
    Friend WithEvents gbLiquidacionCobro As System.Windows.Forms.GroupBox
    Friend WithEvents txtMontoCobro As System.Windows.Forms.TextBox
    Friend WithEvents lblMontoCobro As System.Windows.Forms.Label
    Friend WithEvents txtMonedaCobro As System.Windows.Forms.TextBox
    Friend WithEvents lblMonedaCobro As System.Windows.Forms.Label
    Friend WithEvents txtNumCuentaCobro As System.Windows.Forms.TextBox
    Friend WithEvents lblNumCuentaCobro As System.Windows.Forms.Label
    Friend WithEvents txtMedioCobro As System.Windows.Forms.TextBox
    Friend WithEvents lblMedioCobro As System.Windows.Forms.Label
    ''' <summary>
    ''' Label2 keeps its designer default name and is the caption for txtEmisoraCobro in this group.
    ''' </summary>
    Friend WithEvents gbInstEmisoraCobro As System.Windows.Forms.GroupBox
    Friend WithEvents txtEmisoraCobro As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' TabControl3 is a second tab control, and TabPage3 is its only declared page.
    ''' </summary>
    Friend WithEvents TabControl3 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' gbPerMoral and gb_PersonaFisica at 78 each collect fields that share a name suffix, MR or
    ''' PF. Code that fills one group has to use the fields with the matching suffix.
    ''' </summary>
    Friend WithEvents gbPerMoral As System.Windows.Forms.GroupBox
    Friend WithEvents txtCorreoElectUsuMR As System.Windows.Forms.TextBox
    Friend WithEvents lblCorreoELecUsuMR As System.Windows.Forms.Label
    Friend WithEvents txtPaisNacUsuMR As System.Windows.Forms.TextBox
    Friend WithEvents lblPaisNacUsuMR As System.Windows.Forms.Label
    Friend WithEvents txtRfcUsuMR As System.Windows.Forms.TextBox
    Friend WithEvents lblRfcUsuMR As System.Windows.Forms.Label
    Friend WithEvents txtFechaConsUsuMR As System.Windows.Forms.TextBox
    Friend WithEvents lblFechConsUsuMR As System.Windows.Forms.Label
    Friend WithEvents txtDenomRazonUsuMR As System.Windows.Forms.TextBox
    Friend WithEvents lblDenomRazonUsuMR As System.Windows.Forms.Label
    Friend WithEvents gb_PersonaFisica As System.Windows.Forms.GroupBox
    Friend WithEvents txtCorreoElecUsuPF As System.Windows.Forms.TextBox
    Friend WithEvents lblCorreoElecUsuPF As System.Windows.Forms.Label
    Friend WithEvents txtPaisNacUsuPF As System.Windows.Forms.TextBox
    Friend WithEvents lblPaisNacUsuPF As System.Windows.Forms.Label
    Friend WithEvents txtRfcUsuPF As System.Windows.Forms.TextBox
    Friend WithEvents lblRfcUsuPF As System.Windows.Forms.Label
    Friend WithEvents txtCurpUsuPF As System.Windows.Forms.TextBox
    ''' <summary>
    ''' txtPaisExt and lblPaisExt stand apart from the two foreign-address groups that follow, so
    ''' the country field is separate from both of them.
    ''' </summary>
    Friend WithEvents txtPaisExt As System.Windows.Forms.TextBox
    Friend WithEvents lblPaisExt As System.Windows.Forms.Label
    ''' <summary>
    ''' gbSeparadoExt spreads an address over seven SP-suffixed boxes: interior and exterior number,
    ''' street, colonia, city, postal code and federal entity. gbUnificadoExt at 103 has only four
    ''' UN boxes, with a single txtDomicExtUN for the whole address line.
    ''' </summary>
    Friend WithEvents gbSeparadoExt As System.Windows.Forms.GroupBox
    Friend WithEvents txtNumIntExtSP As System.Windows.Forms.TextBox
    Friend WithEvents lblNumIntExtSP As System.Windows.Forms.Label
    Friend WithEvents txtNumExtExtSP As System.Windows.Forms.TextBox
    Friend WithEvents lblNumExtExtSP As System.Windows.Forms.Label
    Friend WithEvents txtCalleExtSP As System.Windows.Forms.TextBox
    Friend WithEvents lblCalleExtSP As System.Windows.Forms.Label
    Friend WithEvents txtColoniaExtSP As System.Windows.Forms.TextBox
    Friend WithEvents lblColoniaExtSP As System.Windows.Forms.Label
    Friend WithEvents txtCiudaPoblExtSP As System.Windows.Forms.TextBox
    Friend WithEvents lblCiudaPoblExtSP As System.Windows.Forms.Label
    Friend WithEvents txtCodPostExtSP As System.Windows.Forms.TextBox
    Friend WithEvents lblCodPostExtSP As System.Windows.Forms.Label
    Friend WithEvents txtEntFedExtSP As System.Windows.Forms.TextBox
    Friend WithEvents lblEntFedExtSP As System.Windows.Forms.Label
    Friend WithEvents gbUnificadoExt As System.Windows.Forms.GroupBox
    Friend WithEvents txtCodPostalExtUN As System.Windows.Forms.TextBox
    Friend WithEvents lblCodPostExtUN As System.Windows.Forms.Label
    Friend WithEvents txtColoniaExtUN As System.Windows.Forms.TextBox
    Friend WithEvents lblColoniaExtUN As System.Windows.Forms.Label
    Friend WithEvents txtCiudaPoblExtUN As System.Windows.Forms.TextBox
    Friend WithEvents lblCiudaPoblExtUN As System.Windows.Forms.Label
    Friend WithEvents txtDomicExtUN As System.Windows.Forms.TextBox
    Friend WithEvents lblDomiExtUN As System.Windows.Forms.Label
    ''' <summary>
    ''' cmdSalir is a second Button. Like btnGuardar, it only gets behavior through a handler bound
    ''' by WithEvents.
    ''' </summary>
    Friend WithEvents cmdSalir As System.Windows.Forms.Button
    ''' <summary>
    ''' gbCobro and gbExpedicion are declared without any child controls listed next to them, so
    ''' their contents depend on how the layout code nests the controls.
    ''' </summary>
    Friend WithEvents gbCobro As System.Windows.Forms.GroupBox
    Friend WithEvents gbExpedicion As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' txtIdTransaccion is the only control declared without a matching Label.
    ''' </summary>
    Friend WithEvents txtIdTransaccion As System.Windows.Forms.TextBox

    ''' <summary>
    ''' valIndex is a public String and starts as Nothing. Any caller can set or read it, so code
    ''' that reads it must allow for it never having been assigned.
    ''' </summary>
    Public valIndex As String
    ''' <summary>
    ''' _BlockControls is a public Boolean and defaults to False. It is a plain field with no
    ''' property wrapper, so assigning it does not by itself change any control.
    ''' </summary>
    Public _BlockControls As Boolean
End Class
