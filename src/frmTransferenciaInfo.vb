''' <summary>
''' Month-by-year report of information transfers. Load writes an audit entry and fills the month
''' and year lists. Consultar runs sp_TransferenciaInternacional with the chosen month and year,
''' binds the grid to the dataset's "Tabla" table and writes an audit entry that depends on whether
''' rows came back. Double-clicking a row builds a transferenciaInternacional from that row and
''' opens frmModificarTransfeInfo modally with its three fields filled in. notAuditoria is created
''' for each audit call and cleared right after it.
''' </summary>
Public Class frmTransferenciaInfo
    Dim notAuditoria As ClassMyUtils

    Private Sub c1GridDatos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cgDatosTransInter.Click

    End Sub
    Private Sub c1GridDatos_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles cgDatosTransInter.DoubleClick
        ' With no rows there is nothing to edit, so the double-click is ignored.
        If cgDatosTransInter.RowCount > 0 Then
            ' Column names must match what sp_TransferenciaInternacional returns, or the values
            ' cannot be read.
            Dim objTInt As New transferenciaInternacional(cgDatosTransInter.Columns("IDTRANSFERENCIA").Value, _
                                                          cgDatosTransInter.Columns("FECHA").Value, _
                                                          cgDatosTransInter.Columns("CAMPO1").Value, _
                                                          cgDatosTransInter.Columns("CAMPO2").Value, _
                                                          cgDatosTransInter.Columns("CAMPO3").Value)
            Dim Nw As New frmModificarTransfeInfo
            Nw.Text = "Modificar Datos de Transferencia de Información"
            Nw.objTransferenciaInt = objTInt
            Nw.txtC1.Text = objTInt.campo1
            Nw.txtC2.Text = objTInt.campo2
            Nw.txtC3.Text = objTInt.campo3
            ' A form shown with ShowDialog is not disposed on close, hence the explicit Dispose.
            Nw.ShowDialog()
            Nw.Dispose()
        End If

    End Sub

    Private Sub frmTInternacional_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        notAuditoria = New ClassMyUtils
        notAuditoria.RT_Auditoria(varUsuario, EntSistemas.EnumSistemas.REPORTES_RELEVANTES_y_UNUSUALES, CATEnOpPerAud.ENT_REPORTES, "Ingreso a Reporte de Transferencia de Información")
        notAuditoria = Nothing

        ' The order matters: btnConsultar sends SelectedIndex + 1, so Enero gives 1 and Diciembre
        ' gives 12.
        cboMes.Items.Add("Enero")
        cboMes.Items.Add("Febrero")
        cboMes.Items.Add("Marzo")
        cboMes.Items.Add("Abril")
        cboMes.Items.Add("Mayo")
        cboMes.Items.Add("Junio")
        cboMes.Items.Add("Julio")
        cboMes.Items.Add("Agosto")
        cboMes.Items.Add("Septiembre")
        cboMes.Items.Add("Octubre")
        cboMes.Items.Add("Noviembre")
        cboMes.Items.Add("Diciembre")
        Dim x As Integer = Year(Now)
        ' There are seven years, newest first: i = 0 adds x + 3 and i = 6 adds x - 3.
        For i As Integer = 0 To 6
            cboYear.Items.Add((x + 3) - i)
        Next

    End Sub

    Private Sub btnConsultar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConsultar.Click
        Dim clCom As New clsComplejo
        ' Choosing Marzo (index 2) yields "3". With nothing chosen, the literal NULL is sent
        ' unquoted, so the procedure receives a null.
        Dim vMes As String = IIf(cboMes.SelectedIndex <> -1, cboMes.SelectedIndex + 1, "NULL")
        Dim vYear As String = IIf(cboYear.SelectedIndex <> -1, CStr(Val(cboYear.Text)), "NULL")
        ' For example, this sends "sp_TransferenciaInternacional 3,NULL" when only March is
        ' picked.
        clCom.fdtDataSetTabla("sp_TransferenciaInternacional " & vMes & "," & vYear)
        cgDatosTransInter.SetDataBinding(clCom.ds, "Tabla")
        ' The audit text records the filters on success, or notes that no data was produced.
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
