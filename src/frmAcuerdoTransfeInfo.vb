''' <summary>
''' Lets the user pick an optional month and year, runs a stored-procedure query with them, and
''' shows the result in the grid. Double-clicking a row opens an edit dialog prefilled from that
''' row. Opening the form and each query write audit entries.
''' </summary>
Public Class frmAcuerdoTransfeInfo

    ''' <summary>
    ''' Set only while an audit entry is written. Each handler creates a fresh instance, logs, and
    ''' clears it again.
    ''' </summary>
    Private notAuditoria As ClassMyUtils

    Private Sub c1GridDatos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cgDatosTransInter.Click

    End Sub

    Private Sub c1GridDatos_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cgDatosTransInter.DoubleClick

        ' Guards against reading column values when the grid has no rows.
        If cgDatosTransInter.RowCount > 0 Then
            Dim objtInter As New transferenciaInternacional(cgDatosTransInter.Columns("IDTRANSFERENCIA").Value, _
                                                          cgDatosTransInter.Columns("FECHA").Value, _
                                                          cgDatosTransInter.Columns("CAMPO1").Value, _
                                                          cgDatosTransInter.Columns("CAMPO2").Value, _
                                                          cgDatosTransInter.Columns("CAMPO3").Value)

            Dim frmtransInter As New frmModificarAcuerdoTransInfo

            frmtransInter.Text = "Modificar Datos de Acuerdo de Transferencia de Información"
            frmtransInter.objTransferenciaInt = objtInter
            frmtransInter.txtC1.Text = objtInter.campo1
            frmtransInter.txtC2.Text = objtInter.campo2
            frmtransInter.txtC3.Text = objtInter.campo3

            frmtransInter.ShowDialog()
            ' Runs after ShowDialog returns. A form shown modally is not disposed when it closes,
            ' so it is released here.
            frmtransInter.Dispose()
        End If

    End Sub

    Private Sub frmTInternacional_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        notAuditoria = New ClassMyUtils
        notAuditoria.RT_Auditoria(varUsuario, EntSistemas.EnumSistemas.REPORTES_RELEVANTES_y_UNUSUALES, CATEnOpPerAud.ENT_REPORTES, "Entro Reporte Acuerdo de Transferencia de Información")
        notAuditoria = Nothing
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

        Dim year As Integer = Now.Year
        ' Fills seven years, newest first: index 0 adds the current year plus 3 and index 6 adds
        ' the current year minus 3.
        For index = 0 To 6
            cboYear.Items.Add(year + 3 - index)
        Next

    End Sub

    Private Sub btnConsultar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConsultar.Click

        Dim consultar As New clsComplejo
        Dim mesr As String
        Dim yearr As String

        ' SelectedIndex is zero-based, so "Marzo" (index 2) becomes 3. With no selection the
        ' literal text NULL is sent to the procedure.
        mesr = IIf(cboMes.SelectedIndex <> -1, cboMes.SelectedIndex + 1, "NULL")
        yearr = IIf(cboYear.SelectedIndex <> -1, CStr(CInt(cboYear.SelectedItem)), "NULL")

        ' Builds a command such as "sp_TransferenciaInternacional 3,NULL". The result lands in the
        ' "Tabla" table of the helper's dataset, which the grid then binds to.
        consultar.fdtDataSetTabla("sp_TransferenciaInternacional " & mesr & "," & yearr)
        cgDatosTransInter.SetDataBinding(consultar.ds, "Tabla")

        ' Both branches write an audit entry. Only the empty case also shows a message.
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
