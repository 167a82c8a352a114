Partial Class Permiso
    Inherits System.Windows.Forms.Form

    Private liperfil As Integer = 0
    Private components As System.ComponentModel.IContainer
    Private dicDesde As New Dictionary(Of String, Integer)
    Private dicHacia As New Dictionary(Of String, Integer)

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents btnGuardar As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnSalir As System.Windows.Forms.ToolBarButton
    Friend WithEvents Reportes As System.Windows.Forms.TabPage
    Friend WithEvents Actualizadores As System.Windows.Forms.TabPage
    Friend WithEvents seguridad As System.Windows.Forms.TabPage
    Friend WithEvents Catalogos As System.Windows.Forms.TabPage
    Friend WithEvents TabControl3 As System.Windows.Forms.TabControl
    Friend WithEvents tlbPermiso As System.Windows.Forms.ToolBar
    Friend WithEvents txtNombrePerfil As System.Windows.Forms.TextBox
    Friend WithEvents lblIdPerfil As System.Windows.Forms.Label
    Friend WithEvents ListaRestringuida As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents TABServer As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents BntSalie As System.Windows.Forms.Button
    Friend WithEvents BtnAlta As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents KYC As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents chkKYC As System.Windows.Forms.CheckBox
    Friend WithEvents chkCteSinKYC As System.Windows.Forms.CheckBox
    Friend WithEvents chkAlarmaKYC As System.Windows.Forms.CheckBox
    Friend WithEvents Modulos As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkModuloServer As System.Windows.Forms.CheckBox
    Friend WithEvents ChkModuloKYC As System.Windows.Forms.CheckBox
    Friend WithEvents ChkModuloClientes As System.Windows.Forms.CheckBox
    Private WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents LineShape26 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LineShape25 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LineShape24 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LineShape23 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LineShape22 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LineShape21 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LineShape20 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LineShape19 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LineShape17 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LineShape16 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LineShape15 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LineShape14 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LineShape13 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LineShape12 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents gbxAlarmas As System.Windows.Forms.GroupBox
    Friend WithEvents chkReproceso As System.Windows.Forms.CheckBox
    Friend WithEvents ChkInuS As System.Windows.Forms.CheckBox
    Friend WithEvents ChkrelevantesS As System.Windows.Forms.CheckBox
    Friend WithEvents ChkFraccS As System.Windows.Forms.CheckBox
    Friend WithEvents gbxContCargas As System.Windows.Forms.GroupBox
    Friend WithEvents chkListas As System.Windows.Forms.CheckBox
    Friend WithEvents chkTCambio As System.Windows.Forms.CheckBox
    Friend WithEvents chktran As System.Windows.Forms.CheckBox
    Friend WithEvents gbxProcs As System.Windows.Forms.GroupBox
    Friend WithEvents ChkListasS As System.Windows.Forms.CheckBox
    Friend WithEvents chkPerfilTranServer As System.Windows.Forms.CheckBox
    Friend WithEvents chkConfigCarga As System.Windows.Forms.CheckBox
    Friend WithEvents gbxLogs As System.Windows.Forms.GroupBox
    Friend WithEvents chkAuditS As System.Windows.Forms.CheckBox
    Friend WithEvents chkLogs As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
