' Declares the designer-held fields of the detail form and a few plain fields of form state. The
' group boxes, labels and text boxes are named for a domicile recorded in four blocks: foreign
' split into parts, foreign as one line, national split into parts and national as one line. Every
' control field is WithEvents, so methods of this partial class can bind to its events through
' Handles clauses. Each field stays Nothing until something assigns it.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.ComponentModel
Imports ChartFX.Data

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmDetalle
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents txtextension_telefono_pm_cliente As System.Windows.Forms.TextBox
    Friend WithEvents txtdenominacion_razon_pm_cliente As System.Windows.Forms.TextBox
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    ''' <summary>
    ''' The foreign split block keeps seven parts in distinct boxes: interior number, exterior
    ''' number, street, colonia, city, postal code and state or province. The one-line foreign block
    ''' merges the street part into a single domicilio box.
    ''' </summary>
    Friend WithEvents txtnumero_interior_extranjero_separado_pm_cliente As System.Windows.Forms.TextBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents txtnumero_exterior_extranjero_separado_pm_cliente As System.Windows.Forms.TextBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents txtcalle_extranjero_separado_pm_cliente As System.Windows.Forms.TextBox
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents txtcolonia_extranjero_separado_pm_cliente As System.Windows.Forms.TextBox
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents txtciudad_poblacion_extranjero_separado_pm_cliente As System.Windows.Forms.TextBox
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents txtcodigo_postal_extranjero_separado_pm_cliente As System.Windows.Forms.TextBox
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents txtestado_provincia_extranjero_separado_pm_cliente As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents txtcolonia_extranjero_unificado_pm_cliente As System.Windows.Forms.TextBox
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents txtciudad_poblacion_extranjero_unificado_pm_cliente As System.Windows.Forms.TextBox
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents txtdomicilio_extranjero_unificado_pm_cliente As System.Windows.Forms.TextBox
    Friend WithEvents Label93 As System.Windows.Forms.Label
    ''' <summary>
    ''' Only one country box is declared, and it sits on the foreign side; neither national block
    ''' has one.
    ''' </summary>
    Friend WithEvents txtpais_extranjero_pm_cliente As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents Label94 As System.Windows.Forms.Label
    ''' <summary>
    ''' The national split block has eight boxes, one more than the foreign one. It adds
    ''' delegacion_municipio and uses entidad_federativa in place of estado_provincia.
    ''' </summary>
    Friend WithEvents txtnumero_interior_nacional_separado_pm_cliente As System.Windows.Forms.TextBox
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents txtnumero_exterior_nacional_separado_pm_cliente As System.Windows.Forms.TextBox
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents txtcalle_nacional_separado_pm_cliente As System.Windows.Forms.TextBox
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents txtcolonia_nacional_separado_pm_cliente As System.Windows.Forms.TextBox
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents txtdelegacion_municipio_nacional_separado_pm_cliente As System.Windows.Forms.TextBox
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents txtciudad_poblacion_nacional_separado_pm_cliente As System.Windows.Forms.TextBox
    Friend WithEvents Label119 As System.Windows.Forms.Label
    Friend WithEvents txtcodigo_postal_nacional_separado_pm_cliente As System.Windows.Forms.TextBox
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents txtentidad_federativa_nacional_separado_pm_cliente As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents Label121 As System.Windows.Forms.Label
    ''' <summary>
    ''' Like the foreign one-line block, this keeps colonia and city in their own boxes beside the
    ''' single domicilio box, so only the street-level parts are merged.
    ''' </summary>
    Friend WithEvents txtcolonia_nacional_unificado_pm_cliente As System.Windows.Forms.TextBox
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents txtciudad_poblacion_nacional_unificado_pm_cliente As System.Windows.Forms.TextBox
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents txtdomicilio_nacional_unificado_pm_cliente As System.Windows.Forms.TextBox
    Friend WithEvents lblTrimestreReportado As System.Windows.Forms.Label
    Friend WithEvents Label124 As System.Windows.Forms.Label

    ''' <summary>
    ''' As a private Integer this reads 0 until set, which cannot be told apart from an assigned
    ''' zero.
    ''' </summary>
    Private _idFDE As Integer
    ''' <summary>
    ''' Dim at class level declares a Private field, so statusT and CadSQL are as private as _idFDE;
    ''' both strings start as Nothing, not as empty strings.
    ''' </summary>
    Dim statusT As String
    Dim CadSQL As String
    ''' <summary>
    ''' Any code holding the form instance can set these public fields, for example before showing
    ''' it; ValPeriodo starts False and Trimestre starts as Nothing.
    ''' </summary>
    Public ValPeriodo As Boolean
    Public Trimestre As String

End Class
