' Saves the foreign-entity request report shown on this form, either creating a new record
' ("ALTA") or delegating an edit ("CAMBIO") to Actualiza. A new record gets its key from the year
' of the reception date plus the next consecutive from SiguienteFolio. Its rows are written in a
' fixed order: the header in IEF_REPORTE_ENT_EXT, then one IEF_DATOS_PERSONA row for the chosen
' person type, then one IEF_REPORTE_OPERACIONES row per report grid row. Values pass through
' form-level variables, and each INSERT is built as text and sent separately through
' clsComplejo.sbModifica2.
Partial Public Class FrmRepInterExt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Doubles every single quote so the value can sit inside a quoted SQL literal, e.g. O'Brien
    ''' becomes O''Brien; Nothing and DBNull come out as an empty string through Convert.ToString.
    ''' </summary>
    Private Shared Function TextoSql(ByVal valor As Object) As String
        Return Convert.ToString(valor).Replace("'", "''")
    End Function
    Private Sub CmdGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGuardar.Click
        Dim Sql As String = ""
        Dim IdConsec As Integer
        Dim AnioFolio As String = ""
        Dim Folio As String
        Dim cls As New clsComplejo
        Dim Status As String
        Dim I As Integer = 0
        Try
            ' Stops before anything is written when VALIDACIONES returns False.
            If Not VALIDACIONES() Then Exit Sub
            If TxtAccion.Text = "ALTA" Then
                ' A blank client id is stored as 0; non-numeric text makes CInt throw, which the
                ' outer handler reports.
                IdCte = If(TxtIdCliente.Text.Trim = "", 0, CInt(TxtIdCliente.Text))
                AnioFolio = CStr(dtpFechaRecepcion.Value.Year)
                ' ANIO and CONSECUTIVO together key the header and every child row below, so both
                ' must be fixed before any INSERT; a consecutive of 7 gives a folio of the four
                ' year digits, a hyphen and 7.
                IdConsec = CInt(SiguienteFolio(AnioFolio))
                Folio = AnioFolio & "-" & IdConsec.ToString
                TxtFolio.Text = Folio
                Status = "GUARDADO"

                ' The selected country value is translated through CAT_PAIS before it is stored as
                ' ID_PAIS_ENT_EXTRAN.
                CvePaisEntExt = CmbPais.SelectedValue
                CveIDPais = RegresaDato("CAT_PAIS", "IDPAIS", "ISO", CvePaisEntExt)
                ' Any other text leaves IdTipoPersona with whatever value it already held, and no
                ' person row is written further down.
                If CboTipoPersona.Text = "PERSONA FISICA" Then
                    IdTipoPersona = 1
                ElseIf CboTipoPersona.Text = "PERSONA MORAL" Then
                    IdTipoPersona = 2
                ElseIf CboTipoPersona.Text = "FIDEICOMISO" Then
                    IdTipoPersona = 3
                End If
                ' Year, consecutive, person type and client id are inserted as bare numbers. The
                ' reception date is sent as dd/MM/yyyy and read back by SQL Server's CONVERT style
                ' 103, which expects that same day-first layout.
                Sql = "INSERT INTO IEF_REPORTE_ENT_EXT (ANIO,CONSECUTIVO, " & _
                                        "ID_ORG_REGULADOR,ID_ENTIDAD_EMISORA," & _
                                        "FOLIO,FECHA_RECEP_SOLIC,ENTIDAD_EXTRAN_SOLIC," & _
                                        "ID_PAIS_ENT_EXTRAN,CARGO_FUNC_ENT_EXT," & _
                                        "CARGO_FUNC_RECEP,NOMBRE_ARCHIVO,STATUS,IDTIPOPERSONA,IDCLIENTE) " & _
                                        "VALUES(" & AnioFolio & "," & IdConsec & ",'" & _
                                                    TextoSql(CboOrgRegulador.SelectedValue) & "'," & _
                                                    "'" & TextoSql(CboEntidad.SelectedValue) & "','" & TextoSql(TxtFolio.Text) & "'," & _
                                                    "CONVERT(DATETIME,'" & dtpFechaRecepcion.Value.ToString("dd/MM/yyyy") & "', 103)" & " , " & _
                                                     "'" & TxtNomEntExt.Text.Replace("'", "''") & "'," & _
                                                    "'" & TextoSql(CveIDPais) & "','" & TxtCargoFuncExtra.Text.Replace("'", "''") & "'," & _
                                                    "'" & TxtCargoFuncVaDirigido.Text.Replace("'", "''") & "','" & _
                                                    TxtArchivoAnexo.Text.Replace("'", "''") & "','" & _
                                                    Status & "'," & _
                                                    IdTipoPersona & "," & _
                                                    IdCte & ")"
                ' If the header insert fails, the save ends here after showing the error, and no
                ' client or operation rows are written.
                Try
                    cls.sbModifica2(Sql)
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
                ' The person data comes from the current row of DGVOperaciones, not from every
                ' row. If no row is current, CurrentRow is Nothing, and the outer handler reports
                ' the resulting exception after the header is already written.
                If CboTipoPersona.Text = "PERSONA FISICA" Then
                    ' IIf turns DBNull cells into empty strings so that Replace can be called on
                    ' the result.
                    NombrePF = IIf(IsDBNull(DGVOperaciones.Rows(DGVOperaciones.CurrentRow.Index).Cells("NOMBREORAZONS").Value), "", DGVOperaciones.Rows(DGVOperaciones.CurrentRow.Index).Cells("NOMBREORAZONS").Value)
                    ApePaternoPF = IIf(IsDBNull(DGVOperaciones.Rows(DGVOperaciones.CurrentRow.Index).Cells("APATERNO").Value), "", DGVOperaciones.Rows(DGVOperaciones.CurrentRow.Index).Cells("APATERNO").Value)
                    ApeMaternoPF = IIf(IsDBNull(DGVOperaciones.Rows(DGVOperaciones.CurrentRow.Index).Cells("AMATERNO").Value), "", DGVOperaciones.Rows(DGVOperaciones.CurrentRow.Index).Cells("AMATERNO").Value)
                    CurpPF = IIf(IsDBNull(DGVOperaciones.Rows(DGVOperaciones.CurrentRow.Index).Cells("CURP").Value), "", DGVOperaciones.Rows(DGVOperaciones.CurrentRow.Index).Cells("CURP").Value)
                    RFCPF = IIf(IsDBNull(DGVOperaciones.Rows(DGVOperaciones.CurrentRow.Index).Cells("RFC").Value), "", DGVOperaciones.Rows(DGVOperaciones.CurrentRow.Index).Cells("RFC").Value)

                    Sql = "INSERT INTO IEF_DATOS_PERSONA (ANIO,CONSECUTIVO,NOMBRE,APE_PATERNO,APE_MATERNO,FECHA_NAC,CURP,RFC_PF) " & _
                                                  "VALUES (" & _
                                                            AnioFolio & "," & IdConsec & ",'" & _
                                                            NombrePF.Replace("'", "''") & "','" & _
                                                            ApePaternoPF.Replace("'", "''") & "','" & _
                                                            ApeMaternoPF.Replace("'", "''") & "', '" & _
                                                            TextoSql(FechaNacPF) & "','" & _
                                                            CurpPF.Replace("'", "''") & "','" & _
                                                            RFCPF.Replace("'", "''") & "')"
                    ' Runs outside the inner Try, so a failure here is caught by the outer
                    ' handler. Rows already sent are not removed by this method.
                    cls.sbModifica2(Sql)
                End If
                ' A legal entity stores only its trimmed business name, its constitution date
                ' taken from dtpFechaConstit, and its RFC.
                If CboTipoPersona.Text = "PERSONA MORAL" Then
                    RazonSocialPM = IIf(IsDBNull(DGVOperaciones.Rows(DGVOperaciones.CurrentRow.Index).Cells("NOMBREORAZONS1").Value), "", DGVOperaciones.Rows(DGVOperaciones.CurrentRow.Index).Cells("NOMBREORAZONS1").Value)
                    FechaConstitucPF = dtpFechaConstit.Value.ToString("yyyyMMdd")
                    RFCPM = IIf(IsDBNull(DGVOperaciones.Rows(DGVOperaciones.CurrentRow.Index).Cells("RFC").Value), "", DGVOperaciones.Rows(DGVOperaciones.CurrentRow.Index).Cells("RFC").Value)

                    Sql = "INSERT INTO IEF_DATOS_PERSONA " & _
                                                "(ANIO,CONSECUTIVO,RAZON_SOC_PM,FECHA_CONSTITUCION,RFC_PM) " & _
                                                  "VALUES (" & _
                                                        AnioFolio & "," & IdConsec & ",'" & _
                                                        RazonSocialPM.Trim.Replace("'", "''") & "', " & _
                                                        " CONVERT(DATETIME,'" & FechaConstitucPF & "', 103),'" & _
                                                        RFCPM.Replace("'", "''") & "')"
                    cls.sbModifica2(Sql)
                End If
                ' A trust stores its name, its reference number from the NUMEROREFERENCIA cell,
                ' and its RFC.
                If CboTipoPersona.Text = "FIDEICOMISO" Then
                    RazonSocialFI = IIf(IsDBNull(DGVOperaciones.Rows(DGVOperaciones.CurrentRow.Index).Cells("NOMBREORAZONS1").Value), "", DGVOperaciones.Rows(DGVOperaciones.CurrentRow.Index).Cells("NOMBREORAZONS1").Value)
                    NumRefFideFI = IIf(IsDBNull(DGVOperaciones.Rows(DGVOperaciones.CurrentRow.Index).Cells("NUMEROREFERENCIA").Value), "", DGVOperaciones.Rows(DGVOperaciones.CurrentRow.Index).Cells("NUMEROREFERENCIA").Value)
                    RFCFI = IIf(IsDBNull(DGVOperaciones.Rows(DGVOperaciones.CurrentRow.Index).Cells("RFC").Value), "", DGVOperaciones.Rows(DGVOperaciones.CurrentRow.Index).Cells("RFC").Value)
                    Sql = "INSERT INTO IEF_DATOS_PERSONA (ANIO,CONSECUTIVO,RAZON_SOC_FI, " & _
                                                "NUM_REFERENCIA_FI,RFC_FI) " & _
                                                  "VALUES (" & _
                                                        AnioFolio & "," & IdConsec & ",'" & _
                                                        RazonSocialFI.Replace("'", "''") & "','" & _
                                                        NumRefFideFI.Replace("'", "''") & "','" & _
                                                        RFCFI.Replace("'", "''") & "')"
                    cls.sbModifica2(Sql)
                End If

                For I = 0 To DGVDatosReporte.RowCount - 1
                    Dim Op = OperacionElegida(I)
                    ' Missing type, instrument, account, amount and currency fields default to 0,
                    ' so each field the INSERT needs always has a value.
                    CveTipOperxEntidad = IIf(IsDBNull(Op("IDTIPOOPERACION")), 0, Op("IDTIPOOPERACION"))
                    CveInstruMoneOper = IIf(IsDBNull(Op("IDINSTRUMENTOMONETARIO")), 0, Op("IDINSTRUMENTOMONETARIO"))
                    CtaContrOper = IIf(IsDBNull(Op("CUENTA")), 0, Op("CUENTA"))
                    MontoOper = IIf(IsDBNull(Op("MONTO")), 0, Op("MONTO"))
                    CveMoneda = IIf(IsDBNull(Op("IDMONEDA")), 0, Op("IDMONEDA"))
                    ' The stored currency code is looked up in CAT_MONEDA through RegresaDato from
                    ' the row's IDMONEDA.
                    CveMonDivisa = RegresaDato("CAT_MONEDA", "IDMONEDA", "TIF", CveMoneda)

                    Dim FHOpe As Date
                    ' A missing operation date falls back to a fixed placeholder date, which is
                    ' parsed from text into the Date variable.
                    FHOpe = IIf(IsDBNull(Op("FECHA")), "01/01/1900", Op("FECHA"))
                    NumeroReferencia = IIf(IsDBNull(Op("NUMEROREFERENCIA")), "", Op("NUMEROREFERENCIA"))
                    ' Gives a 14-digit timestamp with a 24-hour clock, e.g. year, month, day, then
                    ' 143005 for 2:30:05 PM, which is then stored as a quoted string.
                    FechaHoraOper = FHOpe.ToString("yyyyMMddHHmmss")

                    Sql = ""
                    Sql = "INSERT INTO IEF_REPORTE_OPERACIONES " & _
                          "(ANIO,CONSECUTIVO,ID_TIPO_OPERACION,ID_INSTR_MONETARIO,NUM_CTA_CONTRATO," & _
                          "MONTO_OPERACIONES,ID_MONEDA_DIVISA,FECHA_HORA_OPERACIONES,NUMEROREFERENCIA) " & _
                          "VALUES " & _
                          "(" & AnioFolio & "," & _
                                  IdConsec & "," & _
                                  CveTipOperxEntidad & "," & _
                                  CveInstruMoneOper & ",'" & _
                                  CtaContrOper.Replace("'", "''") & "','" & _
                                  TextoSql(MontoOper) & "','" & _
                                  TextoSql(CveMonDivisa) & "','" & _
                                  FechaHoraOper & "','" & _
                                  NumeroReferencia.Replace("'", "''") & "')"

                    cls.sbModifica2(Sql)

                Next I
            ElseIf TxtAccion.Text = "CAMBIO" Then
                ' Editing an existing report is handled entirely by Actualiza; none of the inserts
                ' above run in this branch.
                Actualiza()
            End If
            ' The confirmation appears only after every insert for a new record has returned
            ' without an exception; edits show no message here.
            If TxtAccion.Text = "ALTA" Then
                MsgBox("La información ha sido guardada exitosamente", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            ' Any exception from validation, folio generation, lookups or the person and operation
            ' inserts ends the save with only its message shown.
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
