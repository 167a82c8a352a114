''' <summary>
''' Shows Report 6. The user chooses a month and year, and Consultar fills the grid from a stored
''' procedure. Double-clicking a row opens frmModificarRep6 preloaded with that row's values.
''' Loading the form writes an audit entry and fills the month and year lists. Each query writes an
''' audit entry that records either the chosen period or that no data was found.
''' </summary>
Public Class frmRep6
    Dim notAuditoria As ClassMyUtils

    Private Sub c1GridDatos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cgDatosTransInter.Click

    End Sub

    Private Sub c1GridDatos_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles cgDatosTransInter.DoubleClick
        If cgDatosTransInter.RowCount > 0 Then
            ' Reads the current grid row; FECHA is converted to a nullable date, so a row without
            ' a date still builds the object.
            Dim objTransferenciaInterModificar As New transferenciaInternacional(CInt(cgDatosTransInter.Columns("IDTRANSFERENCIA").Value), CType(cgDatosTransInter.Columns("FECHA").Value, Nullable(Of DateTime)), CStr(cgDatosTransInter.Columns("CAMPO1").Value), CStr(cgDatosTransInter.Columns("CAMPO2").Value), CStr(cgDatosTransInter.Columns("CAMPO3").Value))

            Dim frmMod As New frmModificarRep6
            frmMod.Text = "Modificar Datos de Reporte 6"
            frmMod.objTransferenciaInt = objTransferenciaInterModificar
            frmMod.txtC1.Text = objTransferenciaInterModificar.campo1
            frmMod.txtC2.Text = objTransferenciaInterModificar.campo2
            frmMod.txtC3.Text = objTransferenciaInterModificar.campo3
            ' Modal, so Dispose runs only after the edit form closes; the grid is not reloaded
            ' here, so edits appear only after another query.
            frmMod.ShowDialog()
            frmMod.Dispose()
        End If
    End Sub

    Private Sub frmTInternacional_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        notAuditoria = New ClassMyUtils
        notAuditoria.RT_Auditoria(varUsuario, EntSistemas.EnumSistemas.REPORTES_RELEVANTES_y_UNUSUALES, CATEnOpPerAud.ENT_REPORTES, "Ingreso a Reporte 6")
        notAuditoria = Nothing

        Me.cboMes.Items.Add("Enero")
        Me.cboMes.Items.Add("Febrero")
        Me.cboMes.Items.Add("Marzo")
        Me.cboMes.Items.Add("Abril")
        Me.cboMes.Items.Add("Mayo")
        Me.cboMes.Items.Add("Junio")
        Me.cboMes.Items.Add("Julio")
        Me.cboMes.Items.Add("Agosto")
        Me.cboMes.Items.Add("Septiembre")
        Me.cboMes.Items.Add("Octubre")
        Me.cboMes.Items.Add("Noviembre")
        Me.cboMes.Items.Add("Diciembre")
        Dim varCont As Integer
        Dim varYear As Integer
        varYear = Year(Now)
        ' Seven entries, from three years ahead down to three years back: if the current year is
        ' Y, the list runs Y+3, Y+2, and so on down to Y-3.
        For varCont = 0 To 6
            Me.cboYear.Items.Add(varYear + 3 - varCont)
        Next
    End Sub

    Private Sub btnConsultar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConsultar.Click
        Dim objComp As New clsComplejo
        Dim vMes As String
        Dim vAño As String
        ' Month number is the list index plus one, so Enero at index 0 sends 1; with nothing
        ' selected, the literal NULL goes to the procedure.
        vMes = CStr(IIf(cboMes.SelectedIndex <> -1, cboMes.SelectedIndex + 1, "NULL"))
        ' The year is sent as the selected item itself, or as NULL when none is chosen.
        vAño = CStr(IIf(cboYear.SelectedIndex <> -1, cboYear.SelectedItem, "NULL"))

        objComp.fdtDataSetTabla("sp_TransferenciaInternacional " & vMes & "," & vAño)
        ' Binds to the table named Tabla that fdtDataSetTabla fills in objComp.ds.
        Me.cgDatosTransInter.SetDataBinding(objComp.ds, "Tabla")
        ' The bound row count decides which audit entry is written and whether the no-data message
        ' appears.
        If cgDatosTransInter.RowCount > 0 Then
            notAuditoria = New ClassMyUtils
            notAuditoria.RT_Auditoria(varUsuario, 122, 28, "Consulta: MES=" & cboMes.Text & " AÑO=" & cboYear.Text)
            notAuditoria = Nothing
        Else
            notAuditoria = New ClassMyUtils
            notAuditoria.RT_Auditoria(varUsuario, 122, 28, "Conuslta: NO genero datos.")
            notAuditoria = Nothing
            MsgBox("No se encuentran datos para mostrar.")
        End If
    End Sub

End Class
