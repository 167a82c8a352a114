' Declares the state of a Windows Forms form: references to its buttons, text boxes, date pickers,
' combo boxes, grids, group boxes and file and folder dialogs, plus a set of private fields
' holding the pieces of a report. A second set of string fields, prefixed ET_, sits beside the
' report fields. Dispose first releases the designer's components container and then the base
' form. The constructor only calls InitializeComponent. Every field here is shared state for the
' rest of the form, and none of them is read or written in this file.
Imports CLIENTE.FrmPrincipal
Imports C1.Win.C1TrueDBGrid
Imports System.Data.SqlClient
Imports System.Resources
Imports DevExpress.XtraEditors

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmRepInterExt
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base Form is disposed even if disposing the components
        ' container throws.
        Try
            ' When disposing is False the call comes from finalization, so the managed container
            ' is left alone. When no container was ever created, components is Nothing and the
            ' step is skipped.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form call releases the window handle and the child controls, so it must run
            ' on both the disposing and the finalizing path.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind event procedures to these fields. Assigning a different
    ''' control to a field moves the handlers to that control.
    ''' </summary>
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents BTGenerar As System.Windows.Forms.Button
    Friend WithEvents TxtRutaRaiz As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Unlike the fields around it, OFDRutas and FolderBrowserDialog1 are components rather than
    ''' controls. They show nothing until their dialogs are opened.
    ''' </summary>
    Friend WithEvents OFDRutas As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtFolio As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtpFechaRecepcion As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtNomEntExt As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CmbPais As System.Windows.Forms.ComboBox
    Friend WithEvents TxtCargoFuncExtra As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    ''' <summary>
    ''' The form holds four DataGridView fields: DGVDatosReporte, DGVOperaciones, DGVClientes and
    ''' DGVBuscaDatos.
    ''' </summary>
    Friend WithEvents DGVDatosReporte As System.Windows.Forms.DataGridView
    Friend WithEvents DGVOperaciones As System.Windows.Forms.DataGridView
    Friend WithEvents CboOrgRegulador As System.Windows.Forms.ComboBox
    Friend WithEvents TxtArchivoAnexo As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CmdAgregar As System.Windows.Forms.Button
    Friend WithEvents CboEntidad As System.Windows.Forms.ComboBox
    Friend WithEvents CmdQuitar As System.Windows.Forms.Button
    Friend WithEvents DGVClientes As System.Windows.Forms.DataGridView
    Friend WithEvents TxtCargoFuncVaDirigido As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents DTOperFeFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents TxtBuscaCliente As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents DTOperFeInicio As System.Windows.Forms.DateTimePicker
    Friend WithEvents CboTipoPersona As System.Windows.Forms.ComboBox
    Friend WithEvents TxtNic As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents CmdGuardar As System.Windows.Forms.Button
    Friend WithEvents LblFeConst As System.Windows.Forms.Label
    Friend WithEvents dtpFechaConstit As System.Windows.Forms.DateTimePicker
    Friend WithEvents TxtIdCliente As System.Windows.Forms.TextBox
    Friend WithEvents CmdNuevo As System.Windows.Forms.Button
    Friend WithEvents TxtAccion As System.Windows.Forms.TextBox
    Friend WithEvents CmdEnviados As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdBuscarFechas As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents DTPFeRecFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents DTPFeRecInicio As System.Windows.Forms.DateTimePicker
    Friend WithEvents CmdBuscar As System.Windows.Forms.Button
    Friend WithEvents TxtFolioBusca As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents DGVBuscaDatos As System.Windows.Forms.DataGridView
    Friend WithEvents LblReporte As System.Windows.Forms.Label

    ''' <summary>
    ''' EtReporte starts as an empty string rather than Nothing, so it can be concatenated or
    ''' compared before its first assignment.
    ''' </summary>
    Dim EtReporte As String = ""

    'Inicio: Informacion del reporte
    Dim EntEmisora As String 'IDENT
    Dim CveOrgRegul As String
    Dim CveEntidad As String
    Dim FolioConsecutivo As String
    Dim DatosSolicitudInfo As String
    Dim FechaRecepSolInfo As String
    Dim EntidadExtrSolic As String
    Dim CvePaisEntExt As String
    Dim CveIDPais As String
    Dim CargoFuncionEntExt As String
    Dim CargoFuncionReceptor As String
    Dim DatosClienteUsuario As String
    Dim DatosTipoPersona As String
    ''' <summary>
    ''' IdTipoPersona is an Integer, so it reads as 0 until it is assigned. The fields declared as
    ''' String next to it read as Nothing until assigned.
    ''' </summary>
    Dim IdTipoPersona As Integer

    'Datos Persona Fisica
    Dim DatosClienteUsuarioPF As String
    Dim NombrePF As String
    Dim ApePaternoPF As String
    Dim ApeMaternoPF As String
    Dim FechaNacPF As String
    Dim CurpPF As String
    Dim RFCPF As String

    'Datos Persona Moral
    Dim DatosClienteUsuarioPM As String
    Dim RazonSocialPM As String
    Dim FechaConstitucPF As String
    Dim RFCPM As String

    'Datos Institucion Financiera
    Dim DatosClienteUsuarioFI As String
    Dim RazonSocialFI As String
    Dim NumRefFideFI As String
    Dim RFCFI As String

    Dim DatosOperaciones As String
    Dim DatosOperOrigSolic As String
    Dim CveTipOperxEntidad As String
    Dim CveInstruMoneOper As String
    Dim CtaContrOper As String
    Dim MontoOper As String
    ''' <summary>
    ''' MontoOperFormat and FechaHoraOper are the only Double fields in this block, and both default
    ''' to 0. MontoOper, declared just above, is a String.
    ''' </summary>
    Dim MontoOperFormat As Double
    Dim CveMonDivisa As String
    Dim CveMoneda As Integer 'Sirve para obtener el Tipo de Cambio al costeo
    ''' <summary>
    ''' FechaHoraOper is a Double here, but its counterpart ET_FechaHoraOper further down is
    ''' declared as String.
    ''' </summary>
    Dim FechaHoraOper As Double
    Dim CopiaInfoInterc As String
    Dim NomArchivoAnexoB As String
    Dim NumeroReferencia As String
    'Fin: Informacion del reporte

    'Entidades Transformadas
    Dim ET_EntEmisora As String
    Dim ET_CveOrgRegul As String
    Dim ET_CveEntidad As String
    Dim ET_FolioConsecutivo As String
    Dim ET_DatosSolicitudInfo As String
    Dim ET_FechaRecepSolInfo As String
    Dim ET_EntidadExtrSolic As String
    Dim ET_CvePaisEntExt As String
    Dim ET_CargoFuncionEntExt As String
    Dim ET_CargoFuncionReceptor As String
    Dim ET_DatosClienteUsuario As String
    Dim ET_DatosTipoPersona As String

    'Datos Persona Fisica
    Dim ET_DatosClienteUsuarioPF As String
    Dim ET_NombrePF As String
    Dim ET_ApePaternoPF As String
    Dim ET_ApeMaternoPF As String
    Dim ET_FechaNacPF As String
    Dim ET_CurpPF As String
    Dim ET_RFCPF As String

    'Datos Persona Moral
    Dim ET_DatosClienteUsuarioPM As String
    Dim ET_RazonSocialPM As String
    Dim ET_FechaConstitucPF As String
    Dim ET_RFCPM As String

    'Datos Institucion Financiera
    Dim ET_DatosClienteUsuarioFI As String
    Dim ET_RazonSocialFI As String
    Dim ET_NumRefFideFI As String
    Dim ET_RFCFI As String

    Dim ET_DatosOperaciones As String
    Dim ET_DatosOperOrigSolic As String
    Dim ET_CveTipOperxEntidad As String
    Dim ET_CveInstruMoneOper As String
    Dim ET_CtaContrOper As String
    Dim ET_MontoOper As String
    Dim ET_CveMonDivisa As String
    Dim ET_FechaHoraOper As String
    Dim ET_CopiaInfoInterc As String
    Dim ET_NomArchivoAnexoA As String
    ''' <summary>
    ''' NomArchivoAnexoA has no ET_ prefix even though it is declared among the ET_ fields. It pairs
    ''' with ET_NomArchivoAnexoA, while the report block above declares NomArchivoAnexoB instead.
    ''' </summary>
    Dim NomArchivoAnexoA As String

    ''' <summary>
    ''' IdCte is a Long, so it reads as 0 until it is set.
    ''' </summary>
    Dim IdCte As Long

    ''' <summary>
    ''' Every control field declared above stays Nothing until InitializeComponent runs here.
    ''' Touching a control before this call, for example from a field initializer, would fail with a
    ''' null reference.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
