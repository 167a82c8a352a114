''' <summary>
''' Keeps the related-account rows (CuentasRel) of the account whose id is held in idCuenta. It
''' lists them in the GRDContactos grid and lets the user load, add, change and remove them. Load
''' builds the list and stores the table name in Tabla, which the delete handlers later splice into
''' their DELETE statements, so Load must run first. Double-clicking a row fills the boxes of
''' GRPBDatosPer and enables Btnbaja, and BtnAlta inserts or updates depending on whether
''' txtidcliente is empty. Every write goes through clsComplejo.sbInserta, after which the grid is
''' requeried and rebound to the "Tabla" member of the helper's ds; adds, changes and Btnbaja
''' deletes also log an audit entry through ClassMyUtils.RT_Auditoria.
''' </summary>
Public Class FrmCuentasRelacionadas

    Private Sub FrmCuentasRelacionadas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim clComplejo As clsComplejo = New clsComplejo()
        Dim strSQL As String
        Dim rowCuentasRel As DataRow

        Try
            ' When lbDemo is True the form opens without clearing its fields or loading rows, and
            ' CampoID and Tabla are not assigned here.
            If lbDemo = True Then
                Exit Sub
            End If
            clComplejo = New clsComplejo()
            clComplejo.sbLimpiaControlesEsp(Me.GRPBDatosPer)
            ' The aliases fix the grid's column order: column 0 is ID and column 1 is Cuenta,
            ' which the double-click and delete handlers read by position.
            strSQL = "Select" & vbTab & "CtaR.id ID, Cta.numCuenta Cuenta, CtaR.Clave, CtaR.Nombre, CtaR.APaterno 'Apellido Paterno', CtaR.AMaterno 'Apellido Materno', " & " CtaR.IDTransaccion Transaccion From CuentasRel CtaR Inner Join Cuenta Cta on Cta.idCuenta = CtaR.idCuenta Where cta.IdCuenta =" & idCuenta
            clComplejo.fdtDataSetTabla(strSQL)
            Me.GRDContactos.SetDataBinding(clComplejo.ds, "Tabla")
            clComplejo = New clsComplejo()
            ' The spaces around the name keep the DELETE statement well formed when Tabla is
            ' concatenated between other SQL words.
            CampoID = "id "
            Tabla = " CuentasRel "
        Catch exc As Exception
            MessageBox.Show("Error Busqueda; sbBuscas: " + exc.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BTLimpiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If lbDemo = True Then
            Exit Sub
        End If
        Dim clComplejo As clsComplejo = New clsComplejo()
        clComplejo.sbLimpiaControlesEsp(Me.GRPBDatosPer)
    End Sub

    Private Sub BTEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim strSQL As String
        Dim rowDelete As DataRow
        Dim IntInt As Integer
        Dim clComplejo As clsComplejo
        Try
            If lbDemo = True Then
                Exit Sub
            End If
            ' CurrentRowIndex is -1 when the grid has no current row, in which case nothing is
            ' deleted.
            If Me.GRDContactos.CurrentRowIndex <> -1 Then
                IntInt = Me.GRDContactos.CurrentRowIndex()
                ' Column 0 of the current row holds the CuentasRel id, given the column order set
                ' by Load.
                strSQL = "DELETE FROM " & Tabla & " WHERE id = " & Me.GRDContactos.Item(IntInt, 0)
                clComplejo = New clsComplejo()
                clComplejo.sbInserta(strSQL)
                MsgBox("Operacion Satisfactoria")
                clComplejo = New clsComplejo
                ' Clearing through BtnLimpiar's Click reuses its sbLimpiaControlesEsp call on
                ' GRPBDatosPer.
                BtnLimpiar.PerformClick()
                strSQL = "SELECT * FROM cuentasrel WHERE " & _
                        "idtransaccion = " & idtransaccion & " and idproducto = " & idproducto
                clComplejo.fdtDataSetTabla(strSQL)
                Me.GRDContactos.SetDataBinding(clComplejo.ds, "Tabla")
                ' Btnbaja stays off until another row is double-clicked.
                Btnbaja.Enabled = False
            End If
        Catch exc As Exception
            MessageBox.Show("Error Busqueda; sbBuscas: " + exc.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BTAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim clComplejo As clsComplejo
        Dim clInserta As clsComplejo
        Dim rowRFC As DataRow
        Dim strSQL As String
        Dim strID As String
        Dim strWHERE As String
        Dim strRaux As String
        Dim strWHEREId As String
        Dim clCHK As CheckBox
        Dim clCMB As ComboBox
        Dim clSQL As clsComplejo
        Dim clSQLID As clsComplejo
        Try
            If lbDemo = True Then
                Exit Sub
            End If
            clComplejo = New clsComplejo()
            clInserta = New clsComplejo()
            clSQL = New clsComplejo()
            clSQLID = New clsComplejo()
            strID = ""
            strWHERE = ""
            clInserta = New clsComplejo
            clInserta.sbInserta(strSQL)
            clInserta.sbInserta(strSQL)

            MsgBox("Operacion Satisfactoria")
            clComplejo = New clsComplejo()
            clComplejo.sbLimpiaControlesEsp(Me.GRPBDatosPer)
            strSQL = "SELECT * FROM cuentasrel WHERE " & _
                    "idtransaccion = " & idtransaccion & " and idproducto = " & idproducto

            clComplejo.fdtDataSetTabla(strSQL)
            Me.GRDContactos.SetDataBinding(clComplejo.ds, "Tabla")


        Catch exc As Exception
            MessageBox.Show("Error Busqueda; sbBuscas: " + exc.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    Private Sub GRDContactos_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GRDContactos.DoubleClick

        Dim rowCuentasRel As DataRow
        Dim clComplejo As New clsComplejo()
        Dim strSQL As String
        Dim strWHERE As String
        Dim strID As String
        Dim strRaux As String
        Try
            Dim intRen As Integer
            intRen = GRDContactos.CurrentRowIndex()
            ' The row is fetched again by both its account number (grid column 1) and its id (grid
            ' column 0), so the boxes show stored values; quotes in the account number are
            ' doubled, so A'1 is sent as 'A''1'.
            strSQL = "Select" & vbTab & "CtaR.id, CtaR.idCuenta,CtaR.Clave, CtaR.Nombre, CtaR.APaterno, CtaR.AMaterno, " & _
                    "CtaR.IDTransaccion, CtaR.IDProducto " & _
                    "From CuentasRel CtaR Inner Join Cuenta Cta on Cta.idCuenta = CtaR.idCuenta " & _
                    " Where cta.numCuenta = '" & Convert.ToString(Me.GRDContactos.Item(intRen, 1)).Replace("'", "''") & "' and ctar.id = " & Me.GRDContactos.Item(intRen, 0) & " "
            ' The result is read from the first table of ds, not from the "Tabla" member the grid
            ' is bound to.
            clComplejo.fdtDataSet(strSQL)

            If clComplejo.ds.Tables(0).Rows.Count <> 0 Then
                ' Clave goes into txtNumCuenta and the row id into txtidcliente; a non-empty
                ' txtidcliente is what later makes BtnAlta update instead of insert. Appending an
                ' empty string turns a null column into an empty box.
                txtNumCuenta.Text = clComplejo.ds.Tables(0).Rows(0)("Clave") & ""
                txtNumCtaRel.Text = numCuenta & ""
                txtidcliente.Text = clComplejo.ds.Tables(0).Rows(0)("id") & ""
                txtNombre.Text = clComplejo.ds.Tables(0).Rows(0)("Nombre") & ""
                txtPaterno.Text = clComplejo.ds.Tables(0).Rows(0)("APaterno") & ""
                txtMaterno.Text = clComplejo.ds.Tables(0).Rows(0)("AMaterno") & ""

            Else
                ' With no matching row only the related-account number is shown, and the other
                ' boxes keep whatever they held before.
                txtNumCtaRel.Text = numCuenta & ""
            End If

            ' Btnbaja is enabled even when no row was found, since the delete acts on the grid's
            ' current row, not on the boxes.
            Btnbaja.Enabled = True
        Catch ex As Exception
            MessageBox.Show("Error Busqueda; sbBuscas: " + ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub GRDContactos_Navigate(ByVal sender As Object, ByVal ne As System.Windows.Forms.NavigateEventArgs) Handles GRDContactos.Navigate
    End Sub

    Private Sub BTRegresar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub BntSalie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BntSalie.Click
        Me.Close()
    End Sub

    Private Sub BtnLimpiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLimpiar.Click
        Dim clComplejo As New clsComplejo()
        clComplejo.sbLimpiaControlesEsp(Me.GRPBDatosPer)
    End Sub
    Private Sub Btnbaja_Click(sender As System.Object, e As System.EventArgs) Handles Btnbaja.Click
        Dim strSQL As String
        Dim rowDelete As DataRow
        Dim IntInt As Integer
        Dim clComplejo As clsComplejo
        Try
            If lbDemo = True Then
                Exit Sub
            End If
            If Me.GRDContactos.CurrentRowIndex <> -1 Then
                IntInt = Me.GRDContactos.CurrentRowIndex()
                ' The id is captured before the grid is rebound below, because after rebinding the
                ' current row may point at another record and the audit text must name the deleted
                ' one.
                Dim objIdBaja As Object = Me.GRDContactos.Item(IntInt, 0)
                strSQL = "DELETE FROM " & Tabla & " WHERE id = " & Me.GRDContactos.Item(IntInt, 0)
                clComplejo = New clsComplejo()
                clComplejo.sbInserta(strSQL)
                MsgBox("Operacion Satisfactoria")
                clComplejo = New clsComplejo
                BtnLimpiar.PerformClick()
                ' Using Load's query keeps ID and Cuenta in columns 0 and 1 for later
                ' double-clicks and deletes.
                strSQL = "Select" & vbTab & "CtaR.id ID, Cta.numCuenta Cuenta, CtaR.Clave, CtaR.Nombre, CtaR.APaterno 'Apellido Paterno', CtaR.AMaterno 'Apellido Materno', " & " CtaR.IDTransaccion Transaccion From CuentasRel CtaR Inner Join Cuenta Cta on Cta.idCuenta = CtaR.idCuenta Where cta.IdCuenta =" & idCuenta
                clComplejo.fdtDataSetTabla(strSQL)
                Me.GRDContactos.SetDataBinding(clComplejo.ds, "Tabla")

                Dim clMyUtils As New ClassMyUtils()
                Dim strTextoAuditoria As String
                strTextoAuditoria = "Baja de Cuentas Relacionadas, "
                strTextoAuditoria = strTextoAuditoria & "id: " & objIdBaja
                ' The audit entry is written only after the delete and refresh succeed; an
                ' exception in either skips it.
                clMyUtils.RT_Auditoria(clsVaribles.varUsuario, 114, 1, strTextoAuditoria)

                Btnbaja.Enabled = False
            End If
        Catch exc As Exception
            MessageBox.Show("Error Busqueda; sbBuscas: " + exc.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    Private Sub BtnAlta_Click(sender As System.Object, e As System.EventArgs) Handles BtnAlta.Click
        Dim cl_complejo As New clsComplejo()
        Dim cl_complejo2 As New clsComplejo()
        Dim cad_sql As String

        Try
            ' An empty txtidcliente means a new row, and then all four text boxes must be filled;
            ' for example id "", Clave "A1", Nombre "Ana", Paterno "X", Materno "" matches neither
            ' branch and only shows the prompt.
            If txtidcliente.Text = "" And txtNumCuenta.Text <> "" And txtNombre.Text <> "" And txtPaterno.Text <> "" And txtMaterno.Text <> "" Then
                cad_sql = "INSERT INTO CuentasRel "
                ' With no column list, the seven values are matched by position to the table's
                ' columns: idCuenta, Clave, Nombre, APaterno, AMaterno, IDTransaccion, IDProducto.
                ' Each text value has its single quotes doubled so it stays inside its SQL
                ' literal.
                cad_sql = cad_sql & " Values (" & idCuenta & ",'" & txtNumCuenta.Text.Replace("'", "''") & "','" & txtNombre.Text.Replace("'", "''") & "', '" & txtPaterno.Text.Replace("'", "''") & "', '" & txtMaterno.Text.Replace("'", "''") & "', " & idtransaccion & ", " & idproducto & ")"
                cl_complejo.sbInserta(cad_sql)

                Dim clMyUtils As New ClassMyUtils()
                Dim strTextoAuditoria As String
                strTextoAuditoria = "Alta de Cuentas Relacionadas, "
                strTextoAuditoria = strTextoAuditoria & " IdCuenta:" & idCuenta & ","
                strTextoAuditoria = strTextoAuditoria & "NumCuenta:" & txtNumCuenta.Text & ","
                strTextoAuditoria = strTextoAuditoria & "Nombre:" & txtNombre.Text & " " & txtPaterno.Text & " " & txtMaterno.Text & ","
                strTextoAuditoria = strTextoAuditoria & "IdTransaccion:" & idtransaccion & ","
                strTextoAuditoria = strTextoAuditoria & "IdProducto:" & idproducto
                clMyUtils.RT_Auditoria(clsVaribles.varUsuario, 114, 1, strTextoAuditoria)

            ElseIf txtidcliente.Text <> "" And txtNumCuenta.Text <> "" Then
                cad_sql = "Update CuentasRel  Set Clave = '" & txtNumCuenta.Text.Replace("'", "''") & "', Nombre ='" & txtNombre.Text.Replace("'", "''") & "', Apaterno ='" & txtPaterno.Text.Replace("'", "''") & "', Amaterno ='" & txtMaterno.Text.Replace("'", "''") & "' "
                ' The row is chosen by the id that the double-click handler placed in
                ' txtidcliente.
                cad_sql = cad_sql & " Where id = " & txtidcliente.Text
                cl_complejo.sbInserta(cad_sql)

                Dim clMyUtils As New ClassMyUtils()
                Dim strTextoAuditoria As String
                strTextoAuditoria = "Actualización de Cuentas Relacionadas, "
                strTextoAuditoria = strTextoAuditoria & " Clave:" & txtNumCuenta.Text & ","
                strTextoAuditoria = strTextoAuditoria & "Nombre:" & txtNombre.Text & " " & txtPaterno.Text & " " & txtMaterno.Text
                clMyUtils.RT_Auditoria(clsVaribles.varUsuario, 114, 1, strTextoAuditoria)

            Else
                MsgBox("Complete la información para registrar")
                ' Leaving here skips the success message, the clearing of the boxes and the grid
                ' refresh.
                Exit Sub
            End If

            MsgBox("Operacion Satisfactoria")
            cl_complejo2.sbLimpiaControlesEsp(Me.GRPBDatosPer)
            ' Rebinding with Load's query keeps columns 0 and 1 as ID and Cuenta for later
            ' double-clicks and deletes.
            cad_sql = "Select" & vbTab & "CtaR.id ID, Cta.numCuenta Cuenta, CtaR.Clave, CtaR.Nombre, CtaR.APaterno 'Apellido Paterno', CtaR.AMaterno 'Apellido Materno', " & " CtaR.IDTransaccion Transaccion From CuentasRel CtaR Inner Join Cuenta Cta on Cta.idCuenta = CtaR.idCuenta Where cta.IdCuenta =" & idCuenta
            cl_complejo2.fdtDataSetTabla(cad_sql)
            Me.GRDContactos.SetDataBinding(cl_complejo2.ds, "Tabla")

        Catch exc As Exception
            MessageBox.Show("Error Guardar; sbCtsRel: " + exc.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BtnCambios_Click(sender As System.Object, e As System.EventArgs) Handles BtnCambios.Click
        ' Saving changes reuses BtnAlta's logic, so the update path is taken only when
        ' txtidcliente holds an id.
        BtnAlta.PerformClick()
    End Sub

    Private Sub btnConsulta_Click(sender As System.Object, e As System.EventArgs) Handles btnConsulta.Click
    End Sub

    Private Sub BtnImprimir_Click(sender As System.Object, e As System.EventArgs) Handles BtnImprimir.Click
    End Sub

    Private Sub Label2_Click(sender As System.Object, e As System.EventArgs) Handles Label2.Click

    End Sub
End Class
