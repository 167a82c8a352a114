Partial Class Permiso
    Inherits System.Windows.Forms.Form

    Friend WithEvents chkPreoCnT As System.Windows.Forms.CheckBox
    Friend WithEvents chkPreoSnT As System.Windows.Forms.CheckBox
    Private WithEvents LineShape44 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LineShape43 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LineShape42 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents BtnImprimir As System.Windows.Forms.Button
    Friend WithEvents chkCalifRiesgoABC As System.Windows.Forms.CheckBox
    Friend WithEvents chkControlAcceso As System.Windows.Forms.CheckBox
    Friend WithEvents chkCuentasUSD As System.Windows.Forms.CheckBox
    Friend WithEvents chkPropositoCuenta As System.Windows.Forms.CheckBox
    Friend WithEvents chkRelacion As System.Windows.Forms.CheckBox
    Friend WithEvents chkRazonUSD As System.Windows.Forms.CheckBox
    Friend WithEvents chkRazonMX As System.Windows.Forms.CheckBox
    Friend WithEvents chkListaSPID As System.Windows.Forms.CheckBox
    Private WithEvents LineShape27 As Microsoft.VisualBasic.PowerPacks.LineShape
End Class
