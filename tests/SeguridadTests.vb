Imports CLIENTE

''' <summary>
''' Security (users, profiles and permissions, audit, password policy), connection settings and the risk
''' updaters (exchange rates, risk groups and their parameters, patterns, group of an account).
''' </summary>
<Collection("UI")>
Public Class SeguridadTests

    Private Shared Function Valor(ByVal sql As String, ByVal ParamArray p() As Object) As Object
        ' Returns the first column of the first row. A query with no rows throws at Rows(0), which
        ' the tests use as a presence check.
        Return Consulta(sql, p).Rows(0)(0)
    End Function

    ' Logs in through Login as usuario; True when it was accepted.
    Private Shared Function Entra(ByVal usuario As String) As Boolean
        ' Only the user name is typed before Aceptar. The result is whether the form ended with
        ' DialogResult.OK, and the form is closed in either case.
        Dim acceso As New Login
        acceso.Show()
        acceso.txtUsuario.Text = usuario
        acceso.btnAceptar.PerformClick()
        ' Assigning to the function name sets its return value while Close still runs afterwards.
        Entra = acceso.DialogResult = DialogResult.OK
        acceso.Close()
    End Function

    Private Shared Sub Selecciona(ByVal g As C1.Win.C1TrueDBGrid.C1TrueDBGrid, ByVal columna As String, ByVal valor As Object)
        ' Makes current the first row whose cell, compared as text, equals valor. First throws if
        ' no row matches.
        g.Row = Enumerable.Range(0, g.RowCount).First(Function(i) CStr(g.Columns(columna).CellValue(i)) = CStr(valor))
    End Sub

    <Fact>
    Public Sub Usuario_nuevo_se_guarda_audita_y_bloqueado_no_entra()
        EnUI(Sub()
                 Limpia()
                 Dim f As New UsuarioM
                 f.Show()
                 ' Saving with all fields empty must stop at the name check with only this
                 ' message.
                 f.BtnAlta.PerformClick()
                 Assert.Equal({"El campo Nombrese encuentra vacio."}, Mensajes.ToArray())
                 ' Clears Mensajes so the next assertion sees only the save's own message.
                 Limpia()
                 f.txtNombre.Text = "Ana" : f.txtAPaterno.Text = "Sec" : f.txtAMaterno.Text = "Uno" : f.txtUsuario.Text = "anasec"
                 f.cmbPerfil.SelectedValue = 1
                 ' chkBloquear checked saves ACTIVO = 1, as the query below expects. Unchecking it
                 ' later saves 0.
                 f.chkBloquear.Checked = True
                 f.BtnAlta.PerformClick()
                 Assert.Equal({"Operacion Satisfactoria "}, Mensajes.ToArray())
                 ' The new user must exist as active with profile 1, or Valor throws.
                 Dim id = CInt(Valor("SELECT idUSUARIO FROM USUARIO WHERE Usuario = 'anasec' AND ACTIVO = 1 AND IdPerfil = 1"))
                 Assert.True(Entra("anasec"), String.Join("|", Mensajes))
                 Assert.True(Entra("admin"), String.Join("|", Mensajes))

                 ' Blocked through the screen: load the row, clear "Usuario activo", save.
                 Dim tabla = CType(f.grdUsuario.DataSource, DataSet).Tables("Tabla")
                 ' Finds the row whose clave equals the new id and makes it current, so the double
                 ' click loads that user.
                 f.grdUsuario.CurrentRowIndex = tabla.Rows.IndexOf(tabla.Select("clave = " & id)(0))
                 Invoca(f.grdUsuario, "OnDoubleClick", EventArgs.Empty)
                 Assert.Equal("anasec", f.txtUsuario.Text)
                 f.chkBloquear.Checked = False
                 f.BtnAlta.PerformClick()
                 Assert.Equal(0, CInt(Valor("SELECT ACTIVO FROM USUARIO WHERE idUSUARIO = @p0", id)))
                 Limpia()
                 ' After deactivation the login is refused with a message naming the user.
                 Assert.False(Entra("anasec"))
                 Assert.Equal({"El usuario anasec está bloqueado"}, Mensajes.ToArray())
                 ' The session returns to admin before the audit screen is used.
                 Assert.True(Entra("admin"), String.Join("|", Mensajes))
                 f.Close()

                 ' The audit screen shows the saves of the administrator for today, then exports them.
                 Limpia()
                 Dim a As New FRAuditoria
                 a.Show()
                 ' User 1 is the administrator whose saves are audited.
                 a.cmbUsuario.SelectedValue = 1
                 a.btnConsulta.PerformClick()
                 Dim textos = Enumerable.Range(0, a.GridCentral.RowCount).Select(Function(i) CStr(a.GridCentral.Columns("Descripcion").CellValue(i))).ToList()
                 ' The first save logs the new values with Activo = 1. The update logs a text
                 ' ending in Activo = 0 and the profile name.
                 Assert.Contains(textos, Function(t) t.StartsWith(" | Valores Nuevos: Usuario = anasec Nombre  = Ana Sec Uno Activo = 1"))
                 Assert.Contains(textos, Function(t) t.Contains("Usuario = anasec") AndAlso t.EndsWith("Activo = 0, Perfil. ADMINISTRADOR"))
                 ' The counter label must agree with the grid's row count.
                 Assert.Equal("Numero de Registros : " & a.GridCentral.RowCount, a.LblNumReg.Text)
                 Respuesta = DialogResult.Yes
                 a.BtnImprimir.PerformClick()
                 Dim hoja = New ClosedXML.Excel.XLWorkbook(Microsoft.Office.Interop.Excel.Application.LastFile).Worksheet(1)
                 ' Some cell of the exported first sheet must mention the new user.
                 Assert.Contains(hoja.CellsUsed(), Function(c) c.GetString().Contains("Usuario = anasec"))
                 a.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub Usuario_repetido_no_se_da_por_guardado()
        ' 'repsec' already exists before the screen tries to save it again.
        Consulta("INSERT INTO USUARIO (Nombre, Usuario, IdPerfil, ACTIVO) VALUES ('Repetido', 'repsec', 1, 1)")
        EnUI(Sub()
                 Limpia()
                 Dim f As New UsuarioM
                 f.Show()
                 f.txtNombre.Text = "Otro" : f.txtAPaterno.Text = "Sec" : f.txtAMaterno.Text = "Dos" : f.txtUsuario.Text = "repsec"
                 f.cmbPerfil.SelectedValue = 1
                 f.chkBloquear.Checked = True
                 f.BtnAlta.PerformClick()
                 ' A duplicate save reports no success, keeps the original name and writes no
                 ' audit row.
                 Assert.DoesNotContain("Operacion Satisfactoria ", Mensajes)
                 Assert.Equal("Repetido", Valor("SELECT Nombre FROM USUARIO WHERE Usuario = 'repsec'"))
                 Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM AUDITORIA WHERE CTxtAud LIKE '%Usuario = repsec%'")))
                 f.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub Perfil_nuevo_guarda_sus_permisos_y_el_menu_los_respeta()
        EnUI(Sub()
                 Limpia()
                 Dim p As New Perfil
                 p.Show()
                 ' Registered before BtnNuevo opens Permiso. The handler first saves with no name,
                 ' then fills the name and boxes and saves again.
                 AlAbrir(Of Permiso)(Sub(f)
                                         f.BtnAlta.PerformClick()
                                         f.txtNombrePerfil.Text = "REVISOR SEC"
                                         f.chkSeguridad.Checked = True
                                         f.chkPerfil.Checked = False
                                         f.chkReviewer.Checked = True
                                         f.BtnAlta.PerformClick()
                                     End Sub)
                 p.BtnNuevo.PerformClick()
                 ' Message 0 comes from the nameless save and message 1 from the successful one.
                 Assert.Equal("El Nombre del Perfil no puede ser un valor nulo, Favor de validar", Mensajes(0))
                 Assert.StartsWith("Permisos Registrados Correctamente", Mensajes(1))
                 Dim perfil = CInt(Valor("SELECT IDPERFIL FROM cat_perfil WHERE PERFIL = 'REVISOR SEC'"))
                 Dim activo = Function(permiso As Integer) CBool(Valor("SELECT Activo FROM PERFILPERMISO WHERE IdPerfil = @p0 AND IdPermiso = @p1", perfil, permiso))
                 ' Stored Activo per IdPermiso: 29, 30 and 161 true, 31, 162 and 25 false.
                 Assert.Equal({True, True, False, True, False, False}, {activo(29), activo(30), activo(31), activo(161), activo(162), activo(25)})

                 ' Editar reopens it with the stored boxes.
                 Dim fila = Enumerable.Range(0, p.grdPerfil.RowCount).First(Function(i) CInt(p.grdPerfil.Columns("idperfil").CellValue(i)) = perfil)
                 ' Gets the row header rectangle (column -1) of that row. A left mouse down 5
                 ' pixels inside it acts as a click on the row.
                 Dim celda = p.grdPerfil.GetCellDisplayRectangle(-1, fila, False)
                 Invoca(p.grdPerfil, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, celda.X + 5, celda.Y + 5, 0))
                 Dim marcas As Boolean() = Nothing
                 ' Editing reopens Permiso, and the handler records four of its boxes before
                 ' BtnAlta triggers the open.
                 AlAbrir(Of Permiso)(Sub(f)
                                         marcas = {f.chkUsuario.Checked, f.chkPerfil.Checked, f.chkReviewer.Checked, f.chkTipoCambio.Checked}
                                     End Sub)
                 p.BtnAlta.PerformClick()
                 ' chkUsuario comes back checked although the test set only chkSeguridad,
                 ' chkPerfil and chkReviewer.
                 Assert.Equal({True, False, True, False}, marcas)
                 p.Close()

                 ' A user of the profile logs in as reviewer and sees only its options.
                 Consulta("INSERT INTO USUARIO (Nombre, Usuario, IdPerfil, ACTIVO) VALUES ('Revisor', 'revisorsec', @p0, 1)", perfil)
                 ' Finally logs admin back in even when an assertion fails, so later tests do not
                 ' run as the reviewer.
                 Try
                     Assert.True(Entra("revisorsec"), String.Join("|", Mensajes))
                     ' The login must leave VariablesGlobales.breview set and bcompli clear.
                     Assert.True(VariablesGlobales.breview)
                     Assert.False(VariablesGlobales.bcompli)
                     Dim principal As New FrmPrincipal
                     principal.Show()
                     ' Flattens the first-level menu drop-downs into text to Enabled. ToDictionary
                     ' throws if two items share a text.
                     Dim opciones = principal.mnuPrincipal.Items.Cast(Of ToolStripMenuItem).SelectMany(Function(m) m.DropDownItems.Cast(Of ToolStripItem)).ToDictionary(Function(o) o.Text, Function(o) o.Enabled)
                     ' The profile enables Usuarios and Operatividad Baja and disables Perfiles
                     ' and Tipo de Cambio.
                     Assert.Equal({True, False, False, True}, {opciones("Usuarios"), opciones("Perfiles"), opciones("Tipo de Cambio"), opciones("Operatividad Baja")})
                     principal.Close()
                 Finally
                     Assert.True(Entra("admin"), String.Join("|", Mensajes))
                 End Try
             End Sub)
    End Sub

    <Fact>
    Public Sub Politica_de_password_se_guarda_y_rechaza_cambio_menor_al_aviso()
        EnUI(Sub()
                 Limpia()
                 Dim f As New FrmPasswConfig
                 f.Show()
                 ' The form opens with 90, 10 and 30.
                 Assert.Equal({"90", "10", "30"}, {f.TextBox2.Text, f.TextBox3.Text, f.TextBox4.Text})
                 f.TextBox2.Text = "5"
                 ' 5 is below the 10 in TextBox3, so the save is rejected and the stored value
                 ' stays 90.
                 f.cboInserta.PerformClick()
                 Assert.Equal(90, CInt(Valor("SELECT DiasCambiaContrasena FROM ConfigPassw")))
                 f.TextBox2.Text = "60" : f.TextBox4.Text = "15"
                 f.cboInserta.PerformClick()
                 ' The ConfigPassw row, read in column order as integers, must be 60, 10, 15.
                 Assert.Equal({60, 10, 15}, Consulta("SELECT * FROM ConfigPassw").Rows(0).ItemArray.Select(Function(v) CInt(v)).ToArray())
                 Assert.StartsWith("el valor de cambio de PassWord no puede ser MENOR", Mensajes(0))
                 Assert.Equal("Registro Actualizado correctamente.", Mensajes(1))
                 f.Close()
                 ' Restores the original values for other tests. It runs only if every assertion
                 ' above passed.
                 Consulta("UPDATE ConfigPassw SET DiasCambiaContrasena = 90, DiasBloqueaUsuario = 30")
             End Sub)
    End Sub

    <Fact>
    Public Sub Configuracion_pide_cada_dato_y_prueba_falla_con_base_inexistente()
        EnUI(Sub()
                 Limpia()
                 Dim f As New frmConfiguracion
                 f.Show()
                 f.txtBaseDatos.Text = ""
                 f.btnGrabar.PerformClick()
                 Assert.Equal({"Es necesario ingresar el Nombre de la base de datos conectar"}, Mensajes.ToArray())
                 ' Made visible because Button.PerformClick raises Click only when the button can
                 ' be selected.
                 f.btnProbar.Visible = True
                 f.txtBaseDatos.Text = "NOEXISTE"
                 f.btnProbar.PerformClick()
                 ' Mensajes was not cleared, so index 0 still holds the earlier save message.
                 Assert.EndsWith("Fallo la conexion....Verifique sus propiedades", Mensajes(1))
                 ' A failed test must leave the stored database setting equal to the current
                 ' BaseDatos.
                 Assert.Equal(BaseDatos, GetSetting("ZenleRioAgro", "Conexion", "BaseDatos"))
                 f.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub Tipo_de_cambio_se_guarda_carga_y_se_da_de_baja()
        EnUI(Sub()
                 Limpia()
                 Dim f As New ActTipoCambio
                 f.Show()
                 ' The later checks filter on this date.
                 f.dtpfecha1.Value = New Date(2031, 3, 14)
                 ' No currency gives "Moneda no válida". Currency 2 with "x" then gives the
                 ' invalid-value message.
                 f.cmbMonedas.SelectedIndex = -1
                 f.BtnAlta.PerformClick()
                 f.cmbMonedas.SelectedValue = 2
                 f.txtBX.Text = "x"
                 f.BtnAlta.PerformClick()
                 Assert.Equal({"Moneda no válida", "El campo valor no es válido"}, Mensajes.ToArray())
                 Respuesta = DialogResult.Yes
                 f.txtBX.Text = "17.25"
                 f.BtnAlta.PerformClick()
                 f.cmbMonedas.SelectedValue = 1
                 f.txtBX.Text = "1"
                 f.BtnAlta.PerformClick()
                 ' The rate is stored as 17.25 for currency 2 on that date.
                 Assert.Equal(17.25D, CDec(Valor("SELECT DivisaBX FROM Cat_TipoDeCambio WHERE IdMoneda = 2 AND FechaCambio = '2031-03-14'")))
                 Assert.Equal(2, f.GridMaster.RowCount)
                 Selecciona(f.GridMaster, "IDMONEDA", 2)
                 Invoca(f.GridMaster, "OnDoubleClick", EventArgs.Empty)
                 ' Loading the row shows the value with six decimals.
                 Assert.Equal({"17.250000", "2"}, {f.txtBX.Text, CStr(f.cmbMonedas.SelectedValue)})
                 f.Btnbaja.PerformClick()
                 ' Baja removes only the currency-2 rate, leaving one for the date. It logs audit
                 ' event 111 once and leaves one grid row.
                 Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM Cat_TipoDeCambio WHERE FechaCambio = '2031-03-14'")))
                 Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM AUDITORIA WHERE IdSuceso = 111")))
                 Assert.Equal(1, f.GridMaster.RowCount)
                 f.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub Grupo_de_riesgo_nuevo_hereda_parametros_y_se_renombra()
        Consulta("INSERT INTO GRUPOSRIESGO (Descripcion) VALUES ('BASE SEC')")
        ' The insert gives no column list, so it relies on GRUPOPARAMETRO's order: group,
        ' parameter, value.
        Consulta("INSERT INTO GRUPOPARAMETRO SELECT MAX(IdGrupoRiesgo), 4, 250 FROM GRUPOSRIESGO")
        EnUI(Sub()
                 Limpia()
                 Dim f As New frmGrupoRiesgo
                 f.Show()
                 f.BtnAgregar.PerformClick()
                 ' OK with no name fails first with the name message.
                 f.BtnOk.PerformClick()
                 f.txtNombre.Text = "ALTO SEC"
                 f.BtnOk.PerformClick()
                 Assert.Equal({"Es Necesario Introducir el Nombre ", "Operacion Satisfactoria "}, Mensajes.ToArray())
                 Dim id = CInt(Valor("SELECT IdGrupoRiesgo FROM GRUPOSRIESGO WHERE Descripcion = 'ALTO SEC'"))
                 ' The new group must carry parameter 4 with value 250, matching the base group.
                 Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM GRUPOPARAMETRO WHERE IDGRUPORIESGO = @p0 AND IDPARAMETRO = 4 AND VALOR = 250", id)))
                 Selecciona(f.GridMaster, "IdGrupoRiesgo", id)
                 Invoca(f.GridMaster, "OnDoubleClick", EventArgs.Empty)
                 ' Editing and renaming must update the same IdGrupoRiesgo.
                 f.BtnEditar.PerformClick()
                 f.txtNombre.Text = "MUY ALTO SEC"
                 f.BtnOk.PerformClick()
                 Assert.Equal("MUY ALTO SEC", Valor("SELECT Descripcion FROM GRUPOSRIESGO WHERE IdGrupoRiesgo = @p0", id))
                 f.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub Grupo_de_riesgo_nuevo_copia_un_solo_valor_por_parametro_y_tras_Agregar_renombra_el_cargado()
        Consulta("INSERT INTO GRUPOSRIESGO (Descripcion) VALUES ('UNO SEC')")
        ' Both groups hold parameter 5, with values 100 and 300.
        Consulta("INSERT INTO GRUPOPARAMETRO SELECT MAX(IdGrupoRiesgo), 5, 100 FROM GRUPOSRIESGO")
        Consulta("INSERT INTO GRUPOSRIESGO (Descripcion) VALUES ('DOS SEC')")
        Consulta("INSERT INTO GRUPOPARAMETRO SELECT MAX(IdGrupoRiesgo), 5, 300 FROM GRUPOSRIESGO")
        EnUI(Sub()
                 Limpia()
                 Dim f As New frmGrupoRiesgo
                 f.Show()
                 f.BtnAgregar.PerformClick()
                 f.txtNombre.Text = "TRES SEC"
                 f.BtnOk.PerformClick()
                 Dim id = CInt(Valor("SELECT IdGrupoRiesgo FROM GRUPOSRIESGO WHERE Descripcion = 'TRES SEC'"))
                 ' Exactly one copied row with value 300, the value held by DOS SEC, shown with
                 ' four decimals.
                 Assert.Equal("300.0000", String.Join("|", Consulta("SELECT VALOR FROM GRUPOPARAMETRO WHERE IDGRUPORIESGO = @p0 AND IDPARAMETRO = 5", id).Rows.Cast(Of DataRow).Select(Function(r) r(0))))
                 ' Pressing Agregar and then loading an existing row must rename that row on save,
                 ' not insert a new one.
                 f.BtnAgregar.PerformClick()
                 Selecciona(f.GridMaster, "IdGrupoRiesgo", id)
                 Invoca(f.GridMaster, "OnDoubleClick", EventArgs.Empty)
                 f.txtNombre.Text = "CUATRO SEC"
                 f.BtnOk.PerformClick()
                 ' Only the one id appears for either name, so the rename did not add a row.
                 Assert.Equal(CStr(id), String.Join("|", Consulta("SELECT IdGrupoRiesgo FROM GRUPOSRIESGO WHERE Descripcion IN ('TRES SEC', 'CUATRO SEC')").Rows.Cast(Of DataRow).Select(Function(r) r(0))))
                 f.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub Parametro_de_grupo_se_guarda_carga_y_borra()
        Consulta("INSERT INTO GRUPOSRIESGO (Descripcion) VALUES ('MEDIO SEC')")
        Dim grupo = CInt(Valor("SELECT MAX(IdGrupoRiesgo) FROM GRUPOSRIESGO"))
        EnUI(Sub()
                 Limpia()
                 Dim f As New frmMyParametroGrupo
                 f.Show()
                 f.CMBGrupo.SelectedValue = grupo
                 ' The grid for the chosen group loads when its list is closed, so that event is
                 ' raised here.
                 Invoca(f.CMBGrupo, "OnDropDownClosed", EventArgs.Empty)
                 f.cboParamRango.SelectedValue = 2
                 ' "1.2.3" is rejected as not numeric. 12.5 for parameter 2 and 7 for parameter 4
                 ' are saved.
                 f.txtValor.Text = "1.2.3"
                 f.BtnAlta.PerformClick()
                 f.txtValor.Text = "12.5"
                 f.BtnAlta.PerformClick()
                 f.cboParamRango.SelectedValue = 4
                 f.txtValor.Text = "7"
                 f.BtnAlta.PerformClick()
                 Assert.Equal({"El Valor para el parametro debe ser numerico ", "Operacion Satisfactoria ", "Operacion Satisfactoria "}, Mensajes.ToArray())
                 f.cboPatron.SelectedValue = 3
                 ' With pattern 3 chosen the grid lists a single row, which loads as parameter 2
                 ' with 12.5.
                 Assert.Equal(1, f.GridMaster.RowCount)
                 Invoca(f.GridMaster, "OnDoubleClick", EventArgs.Empty)
                 Assert.Equal({"12.5000", "2"}, {f.txtValor.Text, CStr(f.cboParamRango.SelectedValue)})
                 ' Borrar deletes the loaded parameter 2, leaving parameter 4 as the group's only
                 ' row, and logs audit event 41 once.
                 Invoca(f.BtnBorrar, "OnClick", EventArgs.Empty)
                 Assert.Equal(4, CInt(Valor("SELECT IDPARAMETRO FROM GRUPOPARAMETRO WHERE IDGRUPORIESGO = @p0", grupo)))
                 Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM AUDITORIA WHERE IdSuceso = 41")))
                 f.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub Patrones_por_producto_se_activan_desde_la_rejilla()
        ' Two product patterns under pattern 2: credit (product 8) and treasury (product 5).
        Consulta("INSERT INTO CAT_PATRONPRODUCTO (NombrePP, Activo, idPatron, idProducto) VALUES ('MONTO CREDITO SEC', 1, 2, 8), ('MONTO TESORERIA SEC', 1, 2, 5)")
        EnUI(Sub()
                 Limpia()
                 Dim f As New frmPatrones
                 f.Show()
                 f.cboPatron.SelectedValue = 2
                 Assert.Equal(2, f.GrdPatrones.RowCount)
                 f.GrdPatrones.Columns("Activo").Value = False
                 ' Ends the pending edit on CAT_PATRONPRODUCTO so the cleared Activo reaches the
                 ' data before saving.
                 f.GrdPatrones.BindingContext(f.GrdPatrones.DataSource, "CAT_PATRONPRODUCTO").EndCurrentEdit()
                 f.cmdGuardar.PerformClick()
                 Assert.Equal({"Registros guardados con éxito"}, Mensajes.ToArray())
                 ' Choosing product 5 must move the current row to the treasury pattern.
                 f.cboProducto.SelectedValue = 5
                 Assert.Equal("MONTO TESORERIA SEC", f.GrdPatrones.Columns("NombrePP").Value)
                 ' Ordered by product descending, credit (8) is now inactive and treasury (5)
                 ' still active, so only the current row changed.
                 Assert.Equal({False, True}, Consulta("SELECT Activo FROM CAT_PATRONPRODUCTO WHERE NombrePP LIKE '% SEC' ORDER BY idProducto DESC").Rows.Cast(Of DataRow).Select(Function(r) CBool(r(0))).ToArray())
             End Sub)
    End Sub

    <Fact>
    Public Sub Status_de_patron_se_lista_y_se_cambia_al_marcar()
        Consulta("INSERT INTO cat_patron (IDPATRON, PATRON, ACTIVO) VALUES (901, 'PATRON PRUEBA SEC', 1)")
        EnUI(Sub()
                 Limpia()
                 Dim f As New FrmStatusPatrones
                 f.Show()
                 f.btnConsulta.PerformClick()
                 Dim g = f.C1TrueDBGrid1
                 Selecciona(g, "IdPatron", 901)
                 Assert.Equal("PATRON PRUEBA SEC", g.Columns("Patron").Value)
                 ' Moves to the grid's third cell of the current row, the one whose value is
                 ' flipped to False before the mouse up.
                 g.CurrentCell = g.Rows(g.Row).Cells(2)
                 ' The status is changed between a right mouse down and up. The test expects the
                 ' store to happen without any message.
                 Invoca(g, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0))
                 g.CurrentCell.Value = False
                 Invoca(g, "OnMouseUp", New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0))
                 Assert.False(CBool(Valor("SELECT ACTIVO FROM cat_patron WHERE IDPATRON = 901")))
                 Assert.Empty(Mensajes)
                 f.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub Grupo_se_asigna_a_la_cuenta_buscada()
        Consulta("INSERT INTO GRUPOSRIESGO (Descripcion) VALUES ('BAJO SEC'), ('ESPECIAL SEC')")
        ' grupo is ESPECIAL SEC's id. The account starts in grupo - 1, taken as BAJO SEC from the
        ' two-row insert.
        Dim grupo = CInt(Valor("SELECT MAX(IdGrupoRiesgo) FROM GRUPOSRIESGO"))
        Consulta("INSERT INTO CLIENTE (NIC, CLIENTENOM, APATERNO, AMATERNO) VALUES ('SEC77', 'ROSA', 'ASIGNA', 'GRUPO')")
        Consulta("INSERT INTO CUENTA (idcliente, no_cuenta, IdGrupoRiesgo) SELECT idcliente, 'SEC-7701', @p0 FROM CLIENTE WHERE NIC = 'SEC77'", grupo - 1)
        EnUI(Sub()
                 Limpia()
                 Dim f As New MyAsignaGrupo
                 f.Show()
                 f.cboBuscar.Text = "NIC Cliente"
                 ' A search with no criterion must show only this message.
                 f.BtnBuscar.PerformClick()
                 Assert.Equal({"Es necesario introducir un criterio de busqueda "}, Mensajes.ToArray())
                 f.txtCriterio.Text = "SEC77"
                 f.BtnBuscar.PerformClick()
                 Assert.Equal(1, f.GridMaster.RowCount)
                 Invoca(f.GridMaster, "OnDoubleClick", EventArgs.Empty)
                 ' The double click loads the client's full name, the account and its current
                 ' group.
                 Assert.Equal({"ROSA ASIGNA GRUPO", "SEC-7701", CStr(grupo - 1)}, {f.cboCliente.Text, f.cboCuenta.Text, CStr(f.cboGruCue.SelectedValue)})
                 f.cboGruCue.SelectedValue = grupo
                 f.BtnAlta.PerformClick()
                 ' Saving must store the new group for the account and refresh the grid's group
                 ' name.
                 Assert.Equal(grupo, CInt(Valor("SELECT IdGrupoRiesgo FROM CUENTA WHERE no_cuenta = 'SEC-7701'")))
                 Assert.Equal("ESPECIAL SEC", f.GridMaster.Columns("GrupoRiesgo").Value)
                 f.Close()
             End Sub)
    End Sub
End Class
