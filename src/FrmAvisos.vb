Imports System.Data.SqlClient

Imports ADODB
Imports System.Security.Cryptography


Imports Microsoft.Office.Interop


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmAvisos
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The DesignerGenerated attribute marks this file as owned by the Windows Forms Designer,
    ''' which can overwrite manual edits to these declarations. Each control is declared WithEvents
    ''' so that Handles clauses can bind event procedures to it. Renaming or removing a field means
    ''' updating every Handles clause that names it.
    ''' </summary>
    Friend WithEvents CmbOrg As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Declares the controls of one Windows Forms window as Friend fields, reachable from any code
    ''' in the same assembly. The window gathers a single record through combo boxes, date pickers
    ''' and text boxes. It has two parallel sets of three name boxes, each set with its own add
    ''' button and grid, plus a pair of radio buttons and group boxes for address fields.
    ''' </summary>
    Friend WithEvents BtnEliminar As System.Windows.Forms.Button
    Friend WithEvents BtnGuardar As System.Windows.Forms.Button
    Friend WithEvents BtnGenerar As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' A ComboBox reports SelectedIndex -1 while nothing is chosen, so code reading this box,
    ''' CmbOrg or CmbVigencia has to handle that case before it uses the selection.
    ''' </summary>
    Friend WithEvents CmbInst As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' A DateTimePicker's Value is a DateTime structure, so it always holds a date and is never
    ''' Nothing, even when the user has not touched the picker.
    ''' </summary>
    Friend WithEvents DtpFechaConvenio As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CmbVigencia As System.Windows.Forms.ComboBox
    Friend WithEvents TxtObjeto As System.Windows.Forms.TextBox
    Friend WithEvents GbFechas As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents DtpFechaFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents DtpFechaIni As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GbP As System.Windows.Forms.GroupBox
    Friend WithEvents TxtApPat As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtApMat As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents CmdAgregar As System.Windows.Forms.Button
    ''' <summary>
    ''' While AllowUserToAddRows keeps its default of True, the grid shows a blank entry row at the
    ''' end. With three people entered, Rows.Count is 4, so loops over the rows must skip the row
    ''' whose IsNewRow is True.
    ''' </summary>
    Friend WithEvents DgvPersonas As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' GbPE and the fields ending in E below it repeat the GbP set one for one. They are separate
    ''' control instances and share no state, so a change to one set does not reach the other.
    ''' </summary>
    Friend WithEvents GbPE As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Visual Basic identifiers are case-insensitive, so a Handles clause or reference written as
    ''' DgvPersonasE resolves to this same field.
    ''' </summary>
    Friend WithEvents dgvPersonasE As System.Windows.Forms.DataGridView
    Friend WithEvents TxtApMatE As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreE As System.Windows.Forms.TextBox
    Friend WithEvents CmdAgregarE As System.Windows.Forms.Button
    Friend WithEvents TxtApPatE As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GbTD As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Windows Forms unchecks the other radio button automatically only when both share one parent
    ''' container and AutoCheck stays True. Otherwise both can be checked at once.
    ''' </summary>
    Friend WithEvents RDBSeparado As System.Windows.Forms.RadioButton
    Friend WithEvents RDBUnificado As System.Windows.Forms.RadioButton
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TxtCiudadU As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TxtColoniaU As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents GRPDomicilioUnificado As System.Windows.Forms.GroupBox
    Friend WithEvents GRPDomicilioSeparado As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label

    ''' <summary>
    ''' Being Private, this field is read and written only inside FrmAvisos. As an Integer field it
    ''' holds 0 until something assigns it.
    ''' </summary>
    Private VIDAvisos As Integer

End Class
