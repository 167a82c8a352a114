''' <summary>
''' Lets a user look up flagged transactions for one product and date range and record a status,
''' reason and note against a chosen transaction under alarm type 3. Load fills the combos,
''' Consultar runs the product's report procedure into the grid, a double-click copies the chosen
''' row into the labels and into shared variables, and BtnAlta saves that row to TRANSACCIONREPORTE.
''' The steps must run in that order: BtnAlta reads idproducto from Consultar and Label24, Label18
''' and Id_SubProducto from the double-click. In demo mode (lbDemo) the query, row selection and
''' save all do nothing.
''' </summary>
Public Class OperPreoAdmin
    Dim strProducto As String

    Private Sub OperPreoAdmin_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed

        ' lnidTranPreo is not declared in this class, so clearing it here resets a value shared
        ' with other code once the form is disposed.
        lnidTranPreo = Nothing
    End Sub

    Private Sub OperPreoAdmin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim oClase As New clsComplejo
        oClase.sbLlenaCombo("spLlenaComboEstatusTransacciones", ComboBox1)

        'Selecciona el estatus por default
        If ComboBox1.Items.Count > 0 Then ComboBox1.SelectedIndex = 2
        ' Each combo gets a fresh clsComplejo. The product and official combos start with nothing
        ' selected, so the user must pick a product before Consultar will query.
        oClase = Nothing
        oClase = New clsComplejo
        oClase.sbLlenaCombo("spConProducto", cboProducto)
        cboProducto.SelectedIndex = -1
        oClase = Nothing
        oClase = New clsComplejo
        oClase.sbLlenaCombo("sp_ConsultaXFuncionario ", cboFuncionario)
        cboFuncionario.SelectedIndex = -1

    End Sub

    Private Sub Consultar()

        Dim lscSQL As String

        ' Demo mode skips the query entirely, leaving the grid as it was.
        If lbDemo = True Then Exit Sub

        If cboProducto.SelectedIndex < 0 Then
            MsgBox("Seleccione un Producto.", MsgBoxStyle.Information)

            cboProducto.Focus()

            Exit Sub

        End If

        Dim oClase As New clsComplejo
        ' Clears the shared transaction and account ids so values from an earlier row do not carry
        ' over into a new result set.
        idtransaccion = 0
        idCuenta = 0

        ' A blank official makes SelectedValue Nothing, which the SQL below turns into a literal
        ' NULL for the official argument.
        If cboFuncionario.Text = "" Then cboFuncionario.SelectedIndex = -1

        Try

            strProducto = cboProducto.Text
            ' idproducto is shared state that the double-click lookup and BtnAlta's insert both
            ' read later.
            idproducto = cboProducto.SelectedValue

            ' Product id 5, and any product name not listed below, leaves the grid untouched
            ' without a message.
            If strProducto <> "" And idproducto <> 5 Then
                Select Case cboProducto.Text
                    Case "CREDITO"
                        ' Builds an EXEC-style text of official, product, start date, end date and
                        ' a trailing NULL. For example, official 12 and product 1 give
                        ' "sp_ReportPreocupanteCredito 12,1,'yyyy/MM/dd','yyyy/MM/dd',NULL" with
                        ' the pickers' dates filled in.
                        lscSQL = " sp_ReportPreocupanteCredito " & IIf(Not cboFuncionario.SelectedValue = Nothing, cboFuncionario.SelectedValue, "NULL") & "," & IIf(Not cboProducto.SelectedValue = Nothing, cboProducto.SelectedValue, "NULL") & ",'" & dtpFechaInicial.Value.ToString("yyyy/MM/dd") & "','" & dtpFechaFinal.Value.ToString("yyyy/MM/dd") & "',NULL"
                    Case "BANCA INTERNACIONAL"
                        lscSQL = "sp_ReportPreocupanteBI " & IIf(Not cboFuncionario.SelectedValue = Nothing, cboFuncionario.SelectedValue, "NULL") & "," & IIf(Not cboProducto.SelectedValue = Nothing, cboProducto.SelectedValue, "NULL") & ",'" & dtpFechaInicial.Value.ToString("yyyy/MM/dd") & "','" & dtpFechaFinal.Value.ToString("yyyy/MM/dd") & "',NULL"
                    Case "MERCADO DE DINERO"
                        ' "MERCADO DE DINERO" is served by the MCapitales procedure, matching
                        ' BtnAlta, which renames it to MERCADO DE CAPITALES for its join table.
                        lscSQL = "sp_ReportPreocupanteMCapitales " & IIf(Not cboFuncionario.SelectedValue = Nothing, cboFuncionario.SelectedValue, "NULL") & "," & IIf(Not cboProducto.SelectedValue = Nothing, cboProducto.SelectedValue, "NULL") & ",'" & dtpFechaInicial.Value.ToString("yyyy/MM/dd") & "','" & dtpFechaFinal.Value.ToString("yyyy/MM/dd") & "',NULL"
                    Case "BANCA TRADICIONAL"
                        lscSQL = "sp_ReportPreocupanteBT " & IIf(Not cboFuncionario.SelectedValue = Nothing, cboFuncionario.SelectedValue, "NULL") & "," & IIf(Not cboProducto.SelectedValue = Nothing, cboProducto.SelectedValue, "NULL") & ",'" & dtpFechaInicial.Value.ToString("yyyy/MM/dd") & "','" & dtpFechaFinal.Value.ToString("yyyy/MM/dd") & "',NULL"
                    Case "DIVISAS"
                        lscSQL = "sp_ReportPreocupanteDivisas " & IIf(Not cboFuncionario.SelectedValue = Nothing, cboFuncionario.SelectedValue, "NULL") & "," & IIf(Not cboProducto.SelectedValue = Nothing, cboProducto.SelectedValue, "NULL") & ",'" & dtpFechaInicial.Value.ToString("yyyy/MM/dd") & "','" & dtpFechaFinal.Value.ToString("yyyy/MM/dd") & "',NULL"
                    Case Else
                        Exit Sub
                End Select


                ' Fills oClase.ds. The grid binds to its "tabla" member, so the procedure's result
                ' must arrive under that table name.
                oClase.fdtDataSetTabla(lscSQL)

                If oClase.ds.Tables(0).Rows.Count Then

                    DataGrid1.SetDataBinding(oClase.ds, "tabla")

                Else

                    DataGrid1.SetDataBinding(oClase.ds, "tabla")

                End If

                ' Sizes each displayed column to its content and hides any column whose name
                ' contains "ID". The comparison is case-sensitive under the default binary
                ' compare. Hidden columns stay readable through DataGrid1.Columns, which the
                ' double-click relies on.
                For Each columna As C1.Win.C1TrueDBGrid.C1DisplayColumn In DataGrid1.Splits(0).DisplayColumns
                    columna.AutoSize()
                    If InStr(columna.Name, "ID") > 0 Then
                        columna.Visible = False
                    End If
                Next

            End If
        Catch ex As Exception
            ' Any failure while building, running or binding the query shows one generic message
            ' and leaves the grid as it was.
            MessageBox.Show("Error al cargar los datos", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub DataGrid1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGrid1.DoubleClick
        Dim intf As Integer
        Dim strSQl As String
        Dim oClase As New clsComplejo
        Dim lndatos, lndatos1 As DataRow
        Dim lnEstatusAlarma As Integer = 0

        Try

            If lbDemo = True Then Exit Sub

            If DataGrid1.RowCount < 0 Then Exit Sub

            ' Reads the current grid row by column name, so the report procedures must return
            ' these column names. Id_Patron is always 1 and goes into the insert.
            idtransaccion = DataGrid1.Columns("IDTRANSACCION").Value
            idCuenta = DataGrid1.Columns("IDCUENTA").Value
            numCuenta = DataGrid1.Columns("NOCUENTA").Value
            Id_Patron = CStr(1)

            lblNumCuenta.Text = numCuenta

            Label18.Text = DataGrid1.Columns("FECHA").Value
            Label20.Text = DataGrid1.Columns("IDTIPOPERSONA").Value
            Label20.Tag = DataGrid1.Columns("IDTIPOPERSONA").Value
            ' Nationality id "1" shows as Mexicana and every other value as Extranjera. The Tag
            ' keeps the raw id.
            Label21.Text = IIf(DataGrid1.Columns("IDNACIONALIDAD").Value.ToString = "1", "Mexicana", "Extranjera")
            Label21.Tag = DataGrid1.Columns("IDNACIONALIDAD").Value
            Label19.Text = DataGrid1.Columns("NOMBREORAZONS").Value
            Label25.Text = DataGrid1.Columns("MONTOMB").Value
            Label23.Text = DataGrid1.Columns("IDCUENTA").Value
            idCuenta = DataGrid1.Columns("IDCUENTA").Value
            ' Label24 holds the transaction id that validar checks and that BtnAlta uses in both
            ' its update and its insert.
            Label24.Text = DataGrid1.Columns("IDTRANSACCION").Value
            idtransaccion = DataGrid1.Columns("IDTRANSACCION").Value

            txtRazon.Text = DataGrid1.Columns("RAZON").Value
            txtDescripcion.Text = DataGrid1.Columns("NOTA").Value

            lnEstatusAlarma = oClase.BuscaValores("idEstatusAlarma", "transaccionreporte", "IDTIPOALARMA = 3 and idtransaccion = " & DataGrid1.Columns("IDTRANSACCION").Value & "  and idproducto = " & idproducto)

            ' Id_SubProducto is only set here and is written by BtnAlta's insert.
            Id_SubProducto = DataGrid1.Columns("IDSUBPRODUCTO").Value
        Catch ex As Exception
            MessageBox.Show("Error al consultar los datos:" & ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub BtnAlta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAlta.Click
        Dim strSQl As String
        Dim oClase As New clsComplejo
        Dim lndatos As DataRow
        Dim lsP As New ClassMyUtils
        If lbDemo = True Then Exit Sub


        Dim idAlarma As Integer
        Dim nombreTabla As String
        Dim varglobal As New VariablesGlobales

        ' Alarm type 3 is the same type the double-click looks up, so saves and lookups target the
        ' same records.
        idAlarma = 3

        If validar() Then


            ' Turns the product name into a join table name by removing spaces. For example,
            ' "BANCA INTERNACIONAL" joins BANCAINTERNACIONAL, and "MERCADO DE DINERO" becomes
            ' MERCADODECAPITALES.
            nombreTabla = oClase.BuscaValores("producto", "cat_producto", "idproducto = " & idproducto)
            If nombreTabla = "MERCADO DE DINERO" Then nombreTabla = "MERCADO DE CAPITALES"

            strSQl = "SELECT T.idtransaccion FROM TRANSACCIONREPORTE T INNER JOIN " & nombreTabla.Replace(" ", "") & " P ON P.idtransaccion = t.idtransaccion "
            strSQl &= " inner join cat_producto pr on pr.idproducto = t.idproducto and  p.idtransaccion = " & Label24.Text

            strSQl = strSQl & "  where t.idTIPOalarma = " & idAlarma & " and t.IDPRODUCTO = " & cboProducto.SelectedValue

            oClase = New clsComplejo
            oClase.fdtDataSet(strSQl)

            ' If an alarm type 3 record already exists for this transaction and product it is
            ' updated, otherwise a new one is inserted.
            If oClase.ds.Tables(0).Rows.Count Then
                'Actualizamos  la tabla de Transacciones reportes
                strSQl = "update transaccionreporte set IdEstatusAlarma = " & ComboBox1.SelectedValue & ",razon = '" & txtRazon.Text.Replace("'", "''") & "', "
                ' Doubling single quotes keeps the reason and note text inside their SQL string
                ' literals.
                strSQl &= "nota = '" & txtDescripcion.Text.Replace("'", "''") & "' where idTipoAlarma = " & idAlarma & " and idtransaccion = " & Label24.Text & "and IDPRODUCTO = " & cboProducto.SelectedValue

                oClase.sbModifica2(strSQl)

            Else
                strSQl = "INSERT INTO TRANSACCIONREPORTE ("
                strSQl = strSQl & "idtransaccion,idproducto,idsubproducto,idTipoAlarma,idpatron, "
                strSQl = strSQl & " IdEstatusAlarma,Fecha,razon,nota,Fechadeteccion) "
                strSQl = strSQl & " VALUES (" & Label24.Text & "," & idproducto & ","
                ' Fecha is the selected row's date and Fechadeteccion is today, both passed as
                ' yyyymmdd text and read by CONVERT style 112.
                strSQl = strSQl & Id_SubProducto & "," & idAlarma & "," & Id_Patron & "," & ComboBox1.SelectedValue & ",CONVERT(DATETIME,'" & oClase.ObtenFecha(CDate(Label18.Text), "yyyymmdd") & "',112)"

                strSQl = strSQl & ",'" & txtRazon.Text.Trim.Replace("'", "''") & "','" & txtDescripcion.Text.Replace("'", "''") & "',"

                strSQl = strSQl & " CONVERT(DATETIME,'" & oClase.ObtenFecha(Now, "yyyymmdd") & "',112))"
                oClase.sbInserta(strSQl)

                ' The audit entry, with action code 114, is written only on the insert path.
                lsP.RT_Auditoria(varUsuario, 114, 1, "Actualización: Transaccion = " & Label24.Text & " Producto = " & nombreTabla & " Estatus = " & ComboBox1.Text & " razon = " & txtRazon.Text.Trim & "  Nota = " & txtDescripcion.Text)

            End If

            oClase = New clsComplejo

            ' The confirmation appears after either path, and the form then closes, so each save
            ' needs the form opened again.
            MsgBox("Operacion Satisfactoria")

            Me.Close()
        End If


    End Sub

    Private Sub BntSalie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BntSalie.Click
        Me.Close()
    End Sub

    Private Sub BtnCambios_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCambios.Click
        Dim Datos As New FrmCuentasRelacionadas
        ' Label23 is filled only by a double-click, so the related-accounts dialog opens only
        ' after a row has been chosen and gets that row's account number.
        If Label23.Text = "" Or Label23.Text.Length = 0 Then
            MessageBox.Show("Primero debes seleccionar una transacción", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Datos.txtNumCuenta.Text = numCuenta
            Datos.ShowDialog()
        End If

    End Sub
    Private Sub BtnLimpiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLimpiar.Click

        Label18.Text = "" 'Fecha
        Label20.Text = "" 'Tipo de persona
        Label21.Text = "" 'Nacionalidad
        Label19.Text = "" 'Nombre completo
        Label25.Text = "" 'Monto
        Label23.Text = ""
        Label24.Text = ""
        lblNumCuenta.Text = ""
        txtRazon.Text = ""
        txtDescripcion.Text = ""
        ' With the product cleared, btnConsulta will not query again until a product is chosen.
        ' Shared ids such as idproducto keep their last values.
        cboProducto.SelectedIndex = -1
        cboFuncionario.SelectedIndex = -1


        DataGrid1.ClearFields()

        dtpFechaInicial.Value = Now
        dtpFechaFinal.Value = Now


    End Sub

    Private Sub Label22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label22.Click

    End Sub

    Private Sub DataGrid1_Navigate(ByVal sender As Object, ByVal ne As System.Windows.Forms.NavigateEventArgs)

    End Sub

    Private Sub btnConsulta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConsulta.Click

        ' Consultar repeats the product check through SelectedIndex, which also catches typed text
        ' that matches no item.
        If cboProducto.Text <> "" Then
            Consultar()
        End If

    End Sub

    Private Sub GroupBox3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox3.Enter

    End Sub

    Private Sub cboProducto_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboProducto.SelectedValueChanged

    End Sub
    Private Sub cboFuncionario_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFuncionario.SelectedValueChanged

    End Sub
    Private Sub dtpFechaInicial_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFechaInicial.ValueChanged

    End Sub

    Private Sub dtpFechaFinal_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFechaFinal.ValueChanged

    End Sub

    ''' <summary>
    ''' Checks run in order and stop at the first failure, showing one message. Label24 is empty
    ''' until a grid row has been double-clicked.
    ''' </summary>
    Private Function validar() As Boolean

        If txtDescripcion.Text = "" Then
            MsgBox("Ingrese una descripción.")
            txtDescripcion.Focus()
            Return False
        End If

        If txtRazon.Text = "" Then
            MsgBox("Ingrese una Razon.")
            txtRazon.Focus()
            Return False
        End If

        If Label24.Text = "" Then
            MsgBox("Primero debes seleccionar una transacción")
            Return False
        End If

        If cboProducto.Text = "" Then
            MsgBox("Seleccione un producto")

            Return False
        End If

        Return True

    End Function

    Private Sub cboProducto_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboProducto.SelectedIndexChanged

    End Sub

    Private Sub cboFuncionario_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFuncionario.SelectedIndexChanged

    End Sub
End Class
