' Loads a security profile's saved permissions into the checkboxes of a Windows form and fills two
' status combo boxes from a catalog table. The constructor stores the profile number and name, and
' the Load handler shows them and then calls Enlazar, with the inicio flag raised. Enlazar runs
' one query per permission group through clsComplejo and copies each row's active value onto the
' checkbox it names or labels. A profile number of 0 marks the form as creating a new profile.
Imports System.Data.SqlClient
Partial Public Class Permiso
    Inherits System.Windows.Forms.Form

    Private dap As New SqlDataAdapter
    Private lsnombre As String
    ''' <summary>
    ''' True only while Load runs Enlazar and limpiarPermisos, then reset to False.
    ''' </summary>
    Private inicio As Boolean

    ''' <summary>
    ''' Keeps the profile number in liperfil and the display name in lsnombre for the Load handler
    ''' to use.
    ''' </summary>
    Public Sub New(ByVal perfil As Integer, ByVal nombre As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        liperfil = perfil
        lsnombre = nombre

    End Sub

    Private Sub Permiso_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim lscombo As New clsComplejo
        Dim lscombo2 As New clsComplejo

        ' In demo mode nothing is loaded, including the combo boxes.
        If lbDemo = True Then Exit Sub

        lblIdPerfil.Text = liperfil
        txtNombrePerfil.Text = lsnombre
        ' Reset first, then set True below only when the profile number is 0. Enlazar still runs
        ' its queries with 0 in that case.
        Perfil.NuevoPerfil = False
        inicio = True
        Enlazar()
        limpiarPermisos()
        inicio = False
        If liperfil = 0 Then Perfil.NuevoPerfil = True

        ' Both combos are filled from the same active-status query through separate clsComplejo
        ' instances. Setting SelectedIndex to -1 leaves each combo with no selection.
        lscombo.sbLlenaCombo("select   IDKYCESTATUS clave, KYCESTATUS nombre from dbo.CAT_KYCESTATUS where ACTIVO = 1", cmbKYCESTATUS1)
        cmbKYCESTATUS1.SelectedIndex = -1

        lscombo2.sbLlenaCombo("select   IDKYCESTATUS clave, KYCESTATUS nombre from dbo.CAT_KYCESTATUS where ACTIVO = 1", cmbKYCESTATUS2)
        cmbKYCESTATUS2.SelectedIndex = -1
        ' Detaching KYC from its parent removes that control from the form's display.
        KYC.Parent = Nothing

    End Sub
    'carga los permisos almacenados del perfil
    Private Sub Enlazar()
        Dim lswhere As String
        Dim ladr As DataRow
        Dim lscontrol As String
        Dim lsvalor As Object
        Dim lscons As New clsComplejo
        Try
            ' Repeats the demo check, so Enlazar is also harmless when called from elsewhere.
            If lbDemo = True Then Exit Sub
            'carga los MODULOS
            lswhere = "spConPerfil 3," & liperfil
            lscons = New clsComplejo
            lscons.fdtDataSet(lswhere)

            ' An empty result skips this group, and its checkboxes keep whatever state they
            ' already had.
            If lscons.ds.Tables(0).Rows.Count <> 0 Then
                ladr = lscons.ds.Tables(0).Rows(0)

                ' Module checkboxes are searched only on the tab page named TABSERVER, two
                ' GroupBox levels deep. They are matched by Name, case-insensitively, against the
                ' row's control column.
                For Each ladr In lscons.ds.Tables(0).Rows
                    For Each lctr1 As Control In TabControl3.Controls
                        If TypeOf lctr1 Is TabPage AndAlso lctr1.Name.ToUpper = "TABSERVER" Then
                            For Each lctr As Control In lctr1.Controls
                                If TypeOf lctr Is GroupBox Then
                                    For Each lctr0 As Control In lctr.Controls
                                        If TypeOf lctr0 Is GroupBox Then
                                            For Each lctr2 As Control In lctr0.Controls
                                                If TypeOf lctr2 Is CheckBox Then
                                                    lscontrol = UCase(lctr2.Name)
                                                    lsvalor = UCase(ladr("control"))
                                                    ' CBool throws on a DBNull activo value, which ends
                                                    ' the whole load in the Catch block.
                                                    If lscontrol = lsvalor Then DirectCast(lctr2, CheckBox).Checked = CBool(ladr("activo"))
                                                End If
                                            Next
                                        End If
                                    Next
                                End If
                            Next

                        End If

                    Next
                Next
            End If
            'carga los CONTROLES
            lswhere = "spConPerfil 4," & liperfil
            lscons = New clsComplejo
            lscons.fdtDataSet(lswhere)

            If lscons.ds.Tables(0).Rows.Count <> 0 Then
                ladr = lscons.ds.Tables(0).Rows(0)

                ' Control permissions are searched on every tab page, but only one GroupBox level
                ' deep, again matched by Name.
                For Each ladr In lscons.ds.Tables(0).Rows
                    For Each lctr1 As Control In TabControl3.Controls
                        If TypeOf lctr1 Is TabPage Then
                            For Each lctr As Control In lctr1.Controls
                                If TypeOf lctr Is GroupBox Then
                                    For Each lctr0 As Control In lctr.Controls
                                        If TypeOf lctr0 Is CheckBox Then
                                            lscontrol = UCase(lctr0.Name)
                                            lsvalor = UCase(ladr("control"))
                                            If lscontrol = lsvalor Then
                                                If lctr1.Name = "ChkMant" Then
                                                    MessageBox.Show("")
                                                End If
                                                DirectCast(lctr0, CheckBox).Checked = CBool(ladr("activo"))
                                            End If
                                        End If
                                    Next
                                End If
                            Next

                        End If

                    Next
                Next
            End If
            'Carga los Grids

            lswhere = "spConPerfil 7," & liperfil
            lscons = New clsComplejo
            lscons.fdtDataSet(lswhere)

            If lscons.ds.Tables(0).Rows.Count <> 0 Then
                ladr = lscons.ds.Tables(0).Rows(0)

                For Each ladr In lscons.ds.Tables(0).Rows
                    For Each lctr1 As Control In TabControl3.Controls
                        If TypeOf lctr1 Is TabPage Then
                            For Each lctr As Control In lctr1.Controls
                                If TypeOf lctr Is GroupBox Then
                                    For Each lctr0 As Control In lctr.Controls
                                        If TypeOf lctr0 Is CheckBox Then
                                            ' Grid permissions are matched by the checkbox's
                                            ' visible Text against the etiqueta column, not by
                                            ' Name. Renaming a caption therefore breaks the link.
                                            lscontrol = UCase(lctr0.Text)
                                            lsvalor = UCase(ladr("etiqueta"))
                                            If lscontrol = lsvalor Then DirectCast(lctr0, CheckBox).Checked = CBool(ladr("activo"))
                                        End If
                                    Next
                                End If
                            Next

                        End If

                    Next
                Next
            End If

            ' KYC permissions use fixed control names in the Select Case. A row whose Control
            ' value differs from these strings, including by case, sets nothing.
            lswhere = "spConPerfil 8," & liperfil
            lscons = New clsComplejo
            lscons.fdtDataSet(lswhere)
            If lscons.ds.Tables(0).Rows.Count <> 0 Then
                For Each ladr In lscons.ds.Tables(0).Rows
                    Select Case ladr("Control")
                        Case "chkKYCEstatus"
                            chkKYCEstatus.Checked = ladr("activo")
                        Case "chkKYCNuevoCliente"
                            chkKYCNuevoCliente.Checked = ladr("activo")
                        Case "chkCalificacionOC"
                            chkCalificacionOC.Checked = ladr("activo")
                        Case "chkCalifRiesgoABC"
                            chkCalifRiesgoABC.Checked = ladr("activo")
                    End Select
                Next

            End If
            'Caja de herramientas Registro de oficios
            lswhere = "spPerfilPermisoOficio 1," & liperfil
            lscons = New clsComplejo
            lscons.fdtDataSet(lswhere)
            If lscons.ds.Tables(0).Rows.Count <> 0 Then
                For Each ladr In lscons.ds.Tables(0).Rows
                    Select Case ladr("Control")
                        Case "btnImportarXML"
                            chkImportarXML.Checked = ladr("Expr1")
                        Case "btnLog"
                            chkLogCarga.Checked = ladr("Expr1")
                        Case "btnCapturaManual"
                            chkCapturaManual.Checked = ladr("Expr1")
                        Case "btnBuscarCoincidencias"
                            chkbusquedaconclt.Checked = ladr("Expr1")
                        Case "btnLogOperacionRespuesta"
                            chkLogOperResp.Checked = ladr("Expr1")
                        Case "btnRespuesta"
                            chkGenResp.Checked = ladr("Expr1")
                    End Select
                Next
            End If

            ' Only the first row's PuedeEditar value is used. For profile 5, the query ends with
            ' "IdPerfil = 5".
            lswhere = "select PuedeEditar from dbo.PERFIL_KYC_EDITAR_REGISTRO where IdPerfil = " & liperfil
            lscons = New clsComplejo
            lscons.fdtDataSet(lswhere)
            If lscons.ds.Tables(0).Rows.Count <> 0 Then
                chkKYCEditReg.Checked = lscons.ds.Tables(0).Rows(0).Item(0)
            Else
                ' When the profile has no row, editing is treated as not allowed.
                chkKYCEditReg.Checked = False
            End If

        Catch ex As Exception
            ' Groups processed before the failure stay applied, and later groups are not loaded.
            MsgBox("Error en la funcion 'Enlazar' en el formulario 'permiso': " & ex.Message)
        End Try

    End Sub


End Class
