Partial Public Class FrmRepInterExt
    Inherits System.Windows.Forms.Form

#Region "RUTINAS"

    ''' <summary>
    ''' Saves the report identified by the folio in four steps: it updates the header row, updates
    ''' the person-data row for the selected person type, then deletes and reinserts the operation
    ''' rows for the same ANIO and CONSECUTIVO. Any exception shows its message and skips the
    ''' remaining steps. Statements already passed to sbModifica2 are not undone here.
    ''' </summary>
    Private Sub Actualiza()
        Dim Sql As String = ""
        Dim Consecutivo As Integer
        Dim Anio As String = ""
        Dim ClaveRep As String
        Dim Cliente As New clsComplejo
        Dim Status As String
        Dim Id As Integer = 0
        Try

            ' An empty client box gives 0. Any other text must parse as an integer, or CInt throws
            ' and the catch shows the message.
            IdCte = CLng(If(TxtIdCliente.Text.Trim = "", 0, CInt(TxtIdCliente.Text)))
            ' The folio is read as four year characters, a separator at position 5, then the
            ' consecutive from position 6. For example, "1234-56" gives Anio "1234" and
            ' Consecutivo 56. CStr(CInt(...)) reduces Anio to plain digits so it can go unquoted
            ' into every WHERE clause.
            Anio = CStr(CInt(Mid(TxtFolio.Text, 1, 4)))
            ' Mid takes up to 10 characters from position 6, so a shorter folio yields whatever
            ' remains.
            Consecutivo = CInt(Mid(TxtFolio.Text, 6, 10))
            Status = "GUARDADO"
            CvePaisEntExt = CmbPais.SelectedValue
            ' Translates the selected ISO value into the IDPAIS key stored on the header. An ISO
            ' value with no match yields "".
            CveIDPais = RegresaDato("CAT_PAIS", "IDPAIS", "ISO", CvePaisEntExt)
            ' If none of the three texts matches, IdTipoPersona keeps whatever value it held
            ' before this call.
            If CboTipoPersona.Text = "PERSONA FISICA" Then
                IdTipoPersona = 1
            ElseIf CboTipoPersona.Text = "PERSONA MORAL" Then
                IdTipoPersona = 2
            ElseIf CboTipoPersona.Text = "FIDEICOMISO" Then
                IdTipoPersona = 3
            End If
            ' Each free-text field has its single quotes doubled so it fits inside the SQL
            ' literal. The reception date is written as dd/MM/yyyy text, and the WHERE clause
            ' targets the folio's ANIO and CONSECUTIVO.
            Sql = "UPDATE IEF_REPORTE_ENT_EXT SET ID_ORG_REGULADOR = '" & CboOrgRegulador.SelectedValue &
                   "',ID_ENTIDAD_EMISORA='" & CboEntidad.SelectedValue & "'," &
                   "FECHA_RECEP_SOLIC='" & dtpFechaRecepcion.Value.ToString("dd/MM/yyyy") & "'," &
                   "ENTIDAD_EXTRAN_SOLIC='" & Replace(TxtNomEntExt.Text, "'", "''") & "',ID_PAIS_ENT_EXTRAN='" & CveIDPais & "'," &
                   "CARGO_FUNC_ENT_EXT='" & Replace(TxtCargoFuncExtra.Text, "'", "''") & "',CARGO_FUNC_RECEP='" & Replace(TxtCargoFuncVaDirigido.Text, "'", "''") & "'," &
                   "NOMBRE_ARCHIVO='" & Replace(TxtArchivoAnexo.Text, "'", "''") & "',STATUS='" & Status & "'," &
                   "IDTIPOPERSONA=" & IdTipoPersona & ",IDCLIENTE=" & IdCte & " " &
                    "WHERE ANIO=" & Anio & " AND CONSECUTIVO=" & Consecutivo & ""

            Cliente.sbModifica2(Sql)
            ' Natural-person data comes from the grid's current row, while the moral-person and
            ' trust branches below read row 0. If no row is current, CurrentRow is Nothing and the
            ' catch reports the error.
            If CboTipoPersona.Text = "PERSONA FISICA" Then
                ' IIf evaluates both branches, so each cell value is read even when it is DBNull.
                ' The DBNull test only chooses "" over that value.
                NombrePF = IIf(IsDBNull(DGVOperaciones.Rows(DGVOperaciones.CurrentRow.Index).Cells.Item("NOMBREORAZONS").Value), "", DGVOperaciones.Rows(DGVOperaciones.CurrentRow.Index).Cells.Item("NOMBREORAZONS").Value)
                ApePaternoPF = IIf(IsDBNull(DGVOperaciones.Rows(DGVOperaciones.CurrentRow.Index).Cells.Item("APATERNO").Value), "", DGVOperaciones.Rows(DGVOperaciones.CurrentRow.Index).Cells.Item("APATERNO").Value)
                ApeMaternoPF = IIf(IsDBNull(DGVOperaciones.Rows(DGVOperaciones.CurrentRow.Index).Cells.Item("AMATERNO").Value), "", DGVOperaciones.Rows(DGVOperaciones.CurrentRow.Index).Cells.Item("AMATERNO").Value)
                CurpPF = IIf(IsDBNull(DGVOperaciones.Rows(DGVOperaciones.CurrentRow.Index).Cells.Item("CURP").Value), "", DGVOperaciones.Rows(DGVOperaciones.CurrentRow.Index).Cells.Item("CURP").Value)
                RFCPF = IIf(IsDBNull(DGVOperaciones.Rows(DGVOperaciones.CurrentRow.Index).Cells.Item("RFC").Value), "", DGVOperaciones.Rows(DGVOperaciones.CurrentRow.Index).Cells.Item("RFC").Value)
                Sql = "UPDATE IEF_DATOS_PERSONA SET NOMBRE='" & Replace(NombrePF, "'", "''") &
                        "',APE_PATERNO='" & Replace(ApePaternoPF, "'", "''") &
                        "',APE_MATERNO='" & Replace(ApeMaternoPF, "'", "''") &
                        "',CURP='" & Replace(CurpPF, "'", "''") &
                        "',RFC_PF='" & Replace(RFCPF, "'", "''") & "' " &
                        "WHERE ANIO=" & Anio & " AND CONSECUTIVO=" & Consecutivo & ""
                Cliente.sbModifica2(Sql)
            End If
            If CboTipoPersona.Text = "PERSONA MORAL" Then
                RazonSocialPM = IIf(IsDBNull(DGVOperaciones.Rows(0).Cells.Item("NOMBREORAZONS1").Value), "", DGVOperaciones.Rows(0).Cells.Item("NOMBREORAZONS1").Value)
                ' The constitution date comes from the date picker rather than the grid, formatted
                ' the same way as the reception date.
                FechaConstitucPF = dtpFechaConstit.Value.ToString("dd/MM/yyyy")
                RFCPM = IIf(IsDBNull(DGVOperaciones.Rows(0).Cells.Item("RFC").Value), "", DGVOperaciones.Rows(0).Cells.Item("RFC").Value)
                Sql = "UPDATE IEF_DATOS_PERSONA SET RAZON_SOC_PM='" & Replace(RazonSocialPM.Trim, "'", "''") & "',FECHA_CONSTITUCION='" & FechaConstitucPF & "',RFC_PM='" & Replace(RFCPM.Trim, "'", "''") & "' " &
                       "WHERE ANIO=" & Anio & " AND CONSECUTIVO=" & Consecutivo & ""
                Cliente.sbModifica2(Sql)
            End If
            If CboTipoPersona.Text = "FIDEICOMISO" Then
                RazonSocialFI = IIf(IsDBNull(DGVOperaciones.Rows(0).Cells.Item("NOMBREORAZONS1").Value), "", DGVOperaciones.Rows(0).Cells.Item("NOMBREORAZONS1").Value)
                NumRefFideFI = IIf(IsDBNull(DGVOperaciones.Rows(0).Cells.Item("NUMEROREFERENCIA").Value), "", DGVOperaciones.Rows(0).Cells.Item("NUMEROREFERENCIA").Value)
                RFCFI = IIf(IsDBNull(DGVOperaciones.Rows(0).Cells.Item("RFC").Value), "", DGVOperaciones.Rows(0).Cells.Item("RFC").Value)
                Sql = "UPDATE IEF_DATOS_PERSONA SET RAZON_SOC_FI='" & Replace(RazonSocialFI, "'", "''") & "', NUM_REFERENCIA_FI='" & Replace(NumRefFideFI, "'", "''") & "',RFC_FI='" & Replace(RFCFI, "'", "''") & "' " &
                       "WHERE ANIO=" & Anio & " AND CONSECUTIVO=" & Consecutivo & ""
                Cliente.sbModifica2(Sql)
            End If
            ' Deleting first and then inserting one row per grid row makes the stored operations
            ' match the grid, including rows removed from it.
            Sql = "DELETE FROM IEF_REPORTE_OPERACIONES WHERE ANIO=" & Anio & " AND CONSECUTIVO=" & Consecutivo & ""
            Cliente.sbModifica2(Sql)
            ' With a RowCount of 0 the loop is skipped, so the report ends up with no operation
            ' rows.
            For Id = 0 To DGVDatosReporte.RowCount - 1
                ' OperacionElegida(Id) supplies the fields for row Id. Each missing field falls
                ' back to 0, or to "" for the reference.
                Dim Op = OperacionElegida(Id)
                CveTipOperxEntidad = IIf(IsDBNull(Op("IDTIPOOPERACION")), 0, Op("IDTIPOOPERACION"))
                CveInstruMoneOper = IIf(IsDBNull(Op("IDINSTRUMENTOMONETARIO")), 0, Op("IDINSTRUMENTOMONETARIO"))
                CtaContrOper = IIf(IsDBNull(Op("CUENTA")), 0, Op("CUENTA"))
                MontoOper = IIf(IsDBNull(Op("MONTO")), 0, Op("MONTO"))
                CveMoneda = IIf(IsDBNull(Op("IDMONEDA")), 0, Op("IDMONEDA"))
                ' The stored currency is the ALIASID looked up from the row's IDMONEDA. With no
                ' match the lookup gives "".
                CveMonDivisa = RegresaDato("CAT_MONEDA", "IDMONEDA", "ALIASID", CveMoneda)
                ' A missing date falls back to the string "01/01/1900", which is converted to Date
                ' on assignment.
                Dim FechaOper As Date = IIf(IsDBNull(Op("FECHA")), "01/01/1900", Op("FECHA"))
                NumeroReferencia = IIf(IsDBNull(Op("NUMEROREFERENCIA")), "", Op("NUMEROREFERENCIA"))
                ' The date becomes a number made of its year, month, day, hour, minute and second
                ' digits. The fallback date gives 19000101000000.
                FechaHoraOper = CDbl(FechaOper.ToString("yyyyMMddHHmmss"))
                ' The account, amount, currency, timestamp and reference are written as quoted
                ' text. The type and instrument keys are written unquoted.
                Sql = "INSERT INTO IEF_REPORTE_OPERACIONES (ANIO,CONSECUTIVO,ID_TIPO_OPERACION,ID_INSTR_MONETARIO,NUM_CTA_CONTRATO,MONTO_OPERACIONES,ID_MONEDA_DIVISA,FECHA_HORA_OPERACIONES,NUMEROREFERENCIA) VALUES (" & Anio & "," & Consecutivo & "," & CveTipOperxEntidad & "," & CveInstruMoneOper & ",'" & Replace(CtaContrOper, "'", "''") & "','" & Replace(MontoOper, "'", "''") & "','" & CveMonDivisa & "','" & FechaHoraOper & "','" & Replace(NumeroReferencia, "'", "''") & "')"
                Cliente.sbModifica2(Sql)
            Next

            MsgBox("La información ha sido guardada exitosamente", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the first column of the first row in Tabla where DatoABuscar equals ValorDatoBuscar,
    ''' or "" when no row matches. Numeric values are compared unquoted; other values are compared
    ''' as quoted text with single quotes doubled. Table and column names are inserted into the SQL
    ''' as given.
    ''' </summary>
    Private Function RegresaDato(Tabla As String, DatoABuscar As String, DatoTraer As String, ValorDatoBuscar As String) As String
        Dim Sql As String = ""
        Dim Ds As New DataSet
        Dim Cliente As New clsComplejo
        Dim sFoundRows As String = ""

        If IsNumeric(ValorDatoBuscar) Then
            Sql = "SELECT " & DatoTraer & " FROM " & Tabla & " WHERE " & DatoABuscar & " = " & ValorDatoBuscar & " "
        Else
            Sql = "SELECT " & DatoTraer & " FROM " & Tabla & " WHERE " & DatoABuscar & " = '" & Replace(ValorDatoBuscar, "'", "''") & "' "
        End If
        Ds = Cliente.fdtDataSet(Sql)
        ' When several rows match, only the first one is used.
        If Ds.Tables(0).Rows.Count > 0 Then
            sFoundRows = Ds.Tables(0).Rows(0)(0)
        Else
            sFoundRows = ""
        End If
        Return sFoundRows
    End Function
    ''' <summary>
    ''' Loads the clients of the selected person type into DGVClientes. It first calls
    ''' AgregaColumnasOperaciones so the operations grid gets the columns for that type.
    ''' </summary>
    Private Sub Llenagrid()
        Dim ClsTipOpXEnt As New clsComplejo
        Dim Catalogo As New ClassCatalogos
        Dim strComando As String
        Dim dr As DataRow
        Dim ds As New DataSet

        Try
            strComando = "SELECT IDCLIENTE,NIC, NOMBREORAZONS FROM CLIENTE "
            ' If the type text matches none of the three options, no WHERE clause is added and
            ' every client is listed.
            If CboTipoPersona.Text = "PERSONA FISICA" Then
                strComando = strComando & "WHERE IDTIPOPERSONA = 1"
                AgregaColumnasOperaciones("PERSONA FISICA")
            End If
            If CboTipoPersona.Text = "PERSONA MORAL" Then
                strComando = strComando & "WHERE IDTIPOPERSONA = 2"
                AgregaColumnasOperaciones("PERSONA MORAL")
            End If
            If CboTipoPersona.Text = "FIDEICOMISO" Then
                strComando = strComando & "WHERE IDTIPOPERSONA = 7"
                AgregaColumnasOperaciones("FIDEICOMISO")
            End If

            ' The type filters are mutually exclusive, so at most one WHERE clause is ever
            ' appended.
            ds = ClsTipOpXEnt.fdtDataSet(strComando)
            DGVClientes.DataSource = ds.Tables(0)
            ' The ID column stays in the bound table but is hidden from view. Looking up a column
            ' that the query did not return throws, and the catch shows the warning.
            DGVClientes.Columns.Item("IDCLIENTE").Visible = False
            DGVClientes.Columns.Item("NOMBREORAZONS").Width = 500
            DGVClientes.Columns.Item("NIC").Width = 60

        Catch ex As Exception
            MessageBox.Show("Error al cargar llenar Grid" & ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub
#End Region

End Class
