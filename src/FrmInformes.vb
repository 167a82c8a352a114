' A Windows Forms window whose shown code is the designer-style half of a partial class: a
' constructor, a Dispose override, one WithEvents field per control and one private integer. The
' constructor only calls InitializeComponent, so that call and any other part of the class decide
' how these fields get their controls. Dispose releases the components container before handing
' off to the base Form. The fields cover radio buttons, group boxes, grids with text boxes and
' Add/Remove buttons beside them, date pickers, combo boxes and action buttons. No code here reads
' or writes VIDInf beyond its starting value.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmInformes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Field initializers such as VIDInf's run before InitializeComponent in this constructor. Any
    ''' setup that depends on what InitializeComponent builds therefore belongs after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure MyBase.Dispose still runs if components.Dispose throws.
        Try
            ' disposing is True when Dispose() is called directly and False when the runtime
            ' finalizes the object. Managed objects such as the container are released only in the
            ' True case. The Nothing check covers a form whose container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form releases the window handle and the child controls here. It gets the
            ' same disposing flag, so a finalizer call still frees native resources without
            ' touching managed ones.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods declared with Handles on these fields receive the control's events.
    ''' If one of these fields is assigned a new control, VB detaches those handlers from the old
    ''' control and attaches them to the new one.
    ''' </summary>
    Friend WithEvents RDBSeparado As System.Windows.Forms.RadioButton
    Friend WithEvents GbTD As System.Windows.Forms.GroupBox
    Friend WithEvents RDBUnificado As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' DgvCargos and dgvCargosE are grids, and each has a text box and Add/Remove buttons declared
    ''' near it. CARGO and CARGOE further down are DataGridViewTextBoxColumn fields, so their cells
    ''' hold text.
    ''' </summary>
    Friend WithEvents DgvCargos As System.Windows.Forms.DataGridView
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents DtpFechaFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents DtpFechaIni As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GbP As System.Windows.Forms.GroupBox
    Friend WithEvents TxtCargo As System.Windows.Forms.TextBox
    Friend WithEvents CmdAgregar As System.Windows.Forms.Button
    Friend WithEvents GbFechas As System.Windows.Forms.GroupBox
    Friend WithEvents TxtObjeto As System.Windows.Forms.TextBox
    Friend WithEvents CmbVigencia As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DtpFechaConvenio As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CmbInst As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnGenerar As System.Windows.Forms.Button
    Friend WithEvents CmbOrg As System.Windows.Forms.ComboBox
    Friend WithEvents GbPE As System.Windows.Forms.GroupBox
    Friend WithEvents dgvCargosE As System.Windows.Forms.DataGridView
    Friend WithEvents TxtCargoE As System.Windows.Forms.TextBox
    Friend WithEvents CmdAgregarE As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreEFE As System.Windows.Forms.TextBox
    Friend WithEvents DgvInformes As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' GRPDomicilioUnificado and GRPDomicilioSeparado are two separate group boxes. The separate
    ''' one has distinct street, exterior number and interior number fields, while the unified one
    ''' has a single TxtDomicilioU box.
    ''' </summary>
    Friend WithEvents GRPDomicilioUnificado As System.Windows.Forms.GroupBox
    Friend WithEvents TxtCPU As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TxtDomicilioU As System.Windows.Forms.TextBox
    Friend WithEvents CmbPaisU As System.Windows.Forms.ComboBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TxtColoniaU As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TxtCiudadU As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents GRPDomicilioSeparado As System.Windows.Forms.GroupBox
    Friend WithEvents TxtNumIntS As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents TxtNumExtS As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents TxtCalleS As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents TxtCPS As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents CmbPaisS As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCiudadS As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents TxtColoniaS As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents TxtEstadoS As System.Windows.Forms.TextBox
    Friend WithEvents BtnGuardar As System.Windows.Forms.Button
    Friend WithEvents BtnEliminar As System.Windows.Forms.Button
    Friend WithEvents ChkHistoria As System.Windows.Forms.CheckBox
    Friend WithEvents BtnNuevo As System.Windows.Forms.Button
    Friend WithEvents CmdQuitar As System.Windows.Forms.Button
    Friend WithEvents CmdQuitarE As System.Windows.Forms.Button
    ''' <summary>
    ''' Grid columns are components rather than controls, yet they are declared WithEvents like the
    ''' controls, so Handles clauses can target them as well.
    ''' </summary>
    Friend WithEvents CARGO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CARGOE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents BtnEnviado As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label

    ''' <summary>
    ''' VIDInf is the only field here with an initializer and the only one that is Private. It
    ''' starts at 0, and only code inside this class can change it.
    ''' </summary>
    Private VIDInf As Integer = 0

End Class
