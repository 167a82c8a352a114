Partial Public Class FrmInformes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Layout of the controls the code uses, arranged as in FrmAvisos (its twin screen).
    ''' </summary>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        CmbOrg = New ComboBox : CmbInst = New ComboBox : CmbVigencia = New ComboBox : CmbPaisU = New ComboBox : CmbPaisS = New ComboBox
        DtpFechaConvenio = New DateTimePicker : DtpFechaIni = New DateTimePicker : DtpFechaFin = New DateTimePicker
        TxtObjeto = New TextBox : TxtNombreEFE = New TextBox : TxtCargo = New TextBox : TxtCargoE = New TextBox
        TxtDomicilioU = New TextBox : TxtCPU = New TextBox : TxtCiudadU = New TextBox : TxtColoniaU = New TextBox
        TxtCalleS = New TextBox : TxtNumExtS = New TextBox : TxtNumIntS = New TextBox : TxtCPS = New TextBox
        TxtEstadoS = New TextBox : TxtCiudadS = New TextBox : TxtColoniaS = New TextBox
        GbFechas = New GroupBox : GbP = New GroupBox : GbPE = New GroupBox : GbTD = New GroupBox
        GRPDomicilioUnificado = New GroupBox : GRPDomicilioSeparado = New GroupBox
        RDBUnificado = New RadioButton : RDBSeparado = New RadioButton : ChkHistoria = New CheckBox
        CmdAgregar = New Button : CmdQuitar = New Button : CmdAgregarE = New Button : CmdQuitarE = New Button
        BtnGuardar = New Button : BtnEliminar = New Button : BtnNuevo = New Button : BtnEnviado = New Button
        BtnGenerar = New Button : Button2 = New Button
        DgvCargos = New DataGridView : dgvCargosE = New DataGridView : DgvInformes = New DataGridView
        CARGO = New DataGridViewTextBoxColumn With {.Name = "CARGO", .HeaderText = "Cargo", .Width = 160}
        CARGOE = New DataGridViewTextBoxColumn With {.Name = "CARGOE", .HeaderText = "Cargo", .Width = 160}
        Label1 = New Label : Label2 = New Label : Label3 = New Label : Label4 = New Label : Label5 = New Label
        Label8 = New Label : Label11 = New Label : Label12 = New Label : Label13 = New Label : Label16 = New Label
        Label18 = New Label : Label19 = New Label : Label20 = New Label : Label21 = New Label : Label22 = New Label
        Label31 = New Label : Label32 = New Label : Label33 = New Label : Label34 = New Label : Label35 = New Label
        Label36 = New Label : Label37 = New Label : Label38 = New Label
        Me.SuspendLayout()

        Pon(Me, Label1, 10, 9, 200, 13, "Clave Organismo Regulador") : Pon(Me, CmbOrg, 12, 25, 208, 21)
        Pon(Me, Label2, 223, 9, 200, 13, "Clave Institución de Crédito") : Pon(Me, CmbInst, 226, 25, 206, 21)
        Pon(Me, Label3, 435, 9, 130, 13, "Fecha Firma del Convenio") : Pon(Me, DtpFechaConvenio, 438, 25, 116, 20)
        Pon(Me, Label4, 590, 9, 100, 13, "Vigencia") : Pon(Me, CmbVigencia, 574, 25, 113, 21)
        Pon(Me, GbFechas, 693, 9, 229, 55, "Fechas Vigencia del Convenio")
        Pon(GbFechas, Label12, 5, 14, 40, 13, "Inicio") : Pon(GbFechas, DtpFechaIni, 8, 30, 90, 20)
        Pon(GbFechas, Label13, 110, 14, 40, 13, "Fin") : Pon(GbFechas, DtpFechaFin, 113, 30, 90, 20)
        Pon(Me, Label5, 12, 59, 200, 13, "Objeto del Convenio") : Pon(Me, TxtObjeto, 12, 75, 470, 30)
        Pon(Me, Label11, 483, 59, 250, 13, "Nombre Entidad Financiera Extranjera") : Pon(Me, TxtNombreEFE, 486, 75, 430, 30)

        Pon(Me, GbP, 13, 111, 470, 144, "Cargos Autorizados para Realizar Intercambio de Información (Institución)")
        Pon(GbP, Label8, 9, 17, 60, 13, "Cargo") : Pon(GbP, TxtCargo, 73, 14, 152, 20)
        Pon(GbP, CmdAgregar, 243, 52, 24, 27, ">") : Pon(GbP, CmdQuitar, 243, 85, 24, 27, "x") : Pon(GbP, DgvCargos, 273, 14, 183, 118)
        Pon(Me, GbPE, 486, 112, 433, 143, "Cargos Autorizados para Realizar Intercambio de Información (Entidad Extranjera)")
        Pon(GbPE, Label16, 9, 17, 60, 13, "Cargo") : Pon(GbPE, TxtCargoE, 73, 14, 111, 20)
        Pon(GbPE, CmdAgregarE, 196, 59, 24, 27, ">") : Pon(GbPE, CmdQuitarE, 196, 100, 24, 27, "x") : Pon(GbPE, dgvCargosE, 226, 14, 201, 122)
        DgvCargos.Columns.Add(CARGO) : dgvCargosE.Columns.Add(CARGOE)
        For Each g In {DgvCargos, dgvCargosE}
            g.AllowUserToAddRows = False : g.AllowUserToDeleteRows = False : g.ReadOnly = True : g.RowHeadersVisible = False
        Next

        Pon(Me, GbTD, 12, 261, 310, 39, "Tipo de Domicilio Entidad Extranjera")
        Pon(GbTD, RDBUnificado, 12, 15, 120, 17, "Domicilio Unificado") : Pon(GbTD, RDBSeparado, 160, 15, 125, 17, "Domicilio Separado")

        Pon(Me, GRPDomicilioUnificado, 13, 306, 906, 102, "Domicilio Entidad Financiera Extranjera Unificado")
        Pon(GRPDomicilioUnificado, Label19, 8, 13, 200, 13, "Domicilio (Calle y Número)") : Pon(GRPDomicilioUnificado, TxtDomicilioU, 11, 29, 553, 26)
        Pon(GRPDomicilioUnificado, Label22, 570, 13, 40, 13, "C.P.") : Pon(GRPDomicilioUnificado, TxtCPU, 570, 32, 162, 20)
        Pon(GRPDomicilioUnificado, Label32, 9, 58, 40, 13, "País") : Pon(GRPDomicilioUnificado, CmbPaisU, 10, 72, 166, 21)
        Pon(GRPDomicilioUnificado, Label20, 184, 58, 120, 13, "Ciudad o Poblacion") : Pon(GRPDomicilioUnificado, TxtCiudadU, 187, 72, 378, 20)
        Pon(GRPDomicilioUnificado, Label21, 568, 57, 60, 13, "Colonia") : Pon(GRPDomicilioUnificado, TxtColoniaU, 571, 72, 177, 20)

        Pon(Me, GRPDomicilioSeparado, 12, 306, 909, 102, "Domicilio Entidad Financiera Extranjera Separado")
        Pon(GRPDomicilioSeparado, Label35, 6, 16, 60, 13, "Calle") : Pon(GRPDomicilioSeparado, TxtCalleS, 6, 32, 305, 20)
        Pon(GRPDomicilioSeparado, Label37, 316, 16, 85, 13, "Número Exterior") : Pon(GRPDomicilioSeparado, TxtNumExtS, 317, 32, 81, 20)
        Pon(GRPDomicilioSeparado, Label36, 420, 16, 85, 13, "Número Interior") : Pon(GRPDomicilioSeparado, TxtNumIntS, 405, 32, 78, 20)
        Pon(GRPDomicilioSeparado, Label31, 525, 16, 40, 13, "C.P.") : Pon(GRPDomicilioSeparado, TxtCPS, 489, 32, 95, 20)
        Pon(GRPDomicilioSeparado, Label18, 3, 55, 40, 13, "País") : Pon(GRPDomicilioSeparado, CmbPaisS, 6, 71, 166, 21)
        Pon(GRPDomicilioSeparado, Label34, 177, 55, 120, 13, "Estado o Provincia") : Pon(GRPDomicilioSeparado, TxtEstadoS, 178, 71, 167, 21)
        Pon(GRPDomicilioSeparado, Label33, 348, 55, 60, 13, "Ciudad") : Pon(GRPDomicilioSeparado, TxtCiudadS, 351, 72, 217, 20)
        Pon(GRPDomicilioSeparado, Label38, 571, 55, 60, 13, "Colonia") : Pon(GRPDomicilioSeparado, TxtColoniaS, 574, 71, 267, 20)

        Pon(Me, BtnGuardar, 13, 414, 94, 24, "Guardar") : Pon(Me, BtnEliminar, 113, 414, 94, 24, "Eliminar")
        Pon(Me, BtnNuevo, 213, 414, 94, 24, "Nuevo") : Pon(Me, BtnEnviado, 313, 414, 94, 24, "Enviado")
        Pon(Me, ChkHistoria, 829, 419, 92, 17, "Ver Historial")
        Pon(Me, DgvInformes, 13, 444, 909, 118)
        DgvInformes.AllowUserToAddRows = False : DgvInformes.AllowUserToDeleteRows = False : DgvInformes.ReadOnly = True
        DgvInformes.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Pon(Me, BtnGenerar, 738, 569, 104, 24, "Generar Archivo") : Pon(Me, Button2, 858, 569, 64, 24, "Cerrar")

        For Each c In {CmbOrg, CmbInst, CmbVigencia, CmbPaisU, CmbPaisS}
            c.DropDownStyle = ComboBoxStyle.DropDownList
        Next
        For Each d In {DtpFechaConvenio, DtpFechaIni, DtpFechaFin}
            d.Format = DateTimePickerFormat.Short
        Next
        For Each t In {TxtObjeto, TxtNombreEFE, TxtDomicilioU}
            t.Multiline = True
        Next
        Me.ClientSize = New System.Drawing.Size(934, 605)
        Me.Name = "FrmInformes"
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Text = "Informes"
        Me.ResumeLayout(False)
    End Sub

    Private Sub Pon(ByVal padre As Control, ByVal c As Control, ByVal x As Integer, ByVal y As Integer, ByVal ancho As Integer, ByVal alto As Integer, Optional ByVal texto As String = Nothing)
        c.SetBounds(x, y, ancho, alto)
        If texto IsNot Nothing Then c.Text = texto
        If TypeOf c Is Label OrElse TypeOf c Is RadioButton OrElse TypeOf c Is CheckBox Then c.AutoSize = True
        If TypeOf c Is TextBox Then CType(c, TextBox).CharacterCasing = CharacterCasing.Upper
        padre.Controls.Add(c)
    End Sub
End Class
