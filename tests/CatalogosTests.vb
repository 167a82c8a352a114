Imports CLIENTE
Imports C1.Win.C1TrueDBGrid

''' <summary>
''' The catalogue screens: the simple catalogue pattern once per form, then the screens with their own procedures.
''' </summary>
<Collection("UI")>
Public Class CatalogosTests

    ''' <summary>
    ''' Finds a control by name at any nesting depth of the form. Indexing the first match throws
    ''' when nothing is found, so a renamed or missing control fails the test at the lookup rather
    ''' than later.
    ''' </summary>
    Private Shared Function C(ByVal f As Form, ByVal nombre As String) As Control
        Return f.Controls.Find(nombre, True)(0)
    End Function

    Private Shared Sub Clic(ByVal f As Form, ByVal boton As String)
        ' The cast throws if the named control is not a Button, so toolbar buttons and other
        ' clickables are driven through Pulsa or through the form's members instead.
        CType(C(f, boton), Button).PerformClick()
    End Sub

    ''' <summary>Makes the grid row whose column holds the value current and double-clicks it.</summary>
    Private Shared Sub DobleClic(ByVal grid As C1TrueDBGrid, ByVal columna As Object, ByVal valor As Object)
        ' Scans every row of the grid and stops at the first match, so duplicate values in the
        ' column resolve to the lowest row index.
        For i As Integer = 0 To grid.RowCount - 1
            ' Both sides are compared as strings, so an id read from a DataTable as a number
            ' matches the grid cell whatever numeric type each holds: 9301 and "9301" both become
            ' "9301". columna may be an index such as 0 or a column name such as "id".
            If CStr(grid.Columns(columna).CellValue(i)) = CStr(valor) Then
                ' The row is made current first, so the double-click that follows acts on the
                ' matching row.
                grid.Row = i
                ' OnDoubleClick is protected on Control, so it is fetched by reflection with the
                ' NonPublic and Instance flags and invoked on the grid. The call dispatches
                ' virtually to the grid's own override, which raises DoubleClick as a user's
                ' double-click would.
                GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {EventArgs.Empty})
                Return
            End If
        Next
        ' Reaching the end without a match fails the test and names the value that was searched
        ' for.
        Throw New Exception("No row " & CStr(valor))
    End Sub

    Private Shared Function Abre(ByVal f As Form) As Form
        ' Runs before the form is shown, so the exact Mensajes checks made after each loop pass
        ' below see only what the current form produced.
        Limpia()
        f.Show()
        ' Pumps pending window messages, so work queued while the form was being shown runs before
        ' the test drives its controls.
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>Sesión iniciada antes de la primera acción (Ambiente entra por la cola del hilo de la UI).</summary>
    Private Shared Sub EnSesion(ByVal accion As Action)
        ' The empty pass is a separate EnUI call, so whatever is already waiting on the UI thread
        ' gets its turn before accion starts.
        EnUI(Sub()
             End Sub)
        EnUI(accion)
    End Sub

    ' Form, table, id column, name column, active column ("" when the table has none).
    Private Shared ReadOnly Simples As Object()() = {
        New Object() {GetType(frmActividadVulnerable), "CAT_ACTIVIDADVULNERABLE", "IDACTIVIDAD", "ACTIVIDAD", "ESTATUS"},
        New Object() {GetType(frmConcepto), "CAT_CONCEPTO", "IDCONCEPTO", "DESCRIPCION", ""},
        New Object() {GetType(frmCuentasUSD), "CAT_TIPOCUENTAUSD", "IDTIPOCUENTAUSD", "TIPOCUENTAUSD", "ACTIVO"},
        New Object() {GetType(frmDestinoRecurso), "CAT_DESTINORECURSO", "IDDESTINORECURSO", "DESTINORECURSO", "ACTIVO"},
        New Object() {GetType(frmEstructuraCorp), "CAT_TIPOESTRUCTURACORP", "IDTIPOESTCORP", "DESCRIPCION", ""},
        New Object() {GetType(frmFiguraLegal), "CAT_TIPOFIGURALEGAL", "IDTIPOFIGURALEGAL", "TIPOFIGURALEGAL", ""},
        New Object() {GetType(frmFuenteIngreso), "CAT_FUENTEINGRESO", "IdFuentesIngreso", "FuenteIngreso", "Activo"},
        New Object() {GetType(frmIdentificacion), "CAT_IDENTIFICACION", "IdIdentificacion", "Identificacion", "Activo"},
        New Object() {GetType(frmInstrumento), "CAT_INSTRUMENTO", "IDINSTRUMENTO", "INSTRUMENTO", "Activo"},
        New Object() {GetType(frmParentesco), "CAT_PARENTESCO", "IDPARENTESCO", "DESCRIPCION", "ACTIVO"},
        New Object() {GetType(frmProcedenciaRecurso), "CAT_PROCEDENCIARECURSO", "IDPROCEDENCIARECURSO", "PROCEDENCIARECURSO", "ACTIVO"},
        New Object() {GetType(frmPropositoCuenta), "CAT_PROPOSITOCUENTA", "IDPROPOSITOCUENTA", "PROPOSITOCUENTA", "ACTIVO"},
        New Object() {GetType(frmRazonesCuentaUSD), "CAT_RAZONCUENTAUSD", "IDRAZONCUENTAUSD", "RAZONCUENTAUSD", "ACTIVO"},
        New Object() {GetType(frmRazonesUSDMX), "CAT_RAZONCUENTAMXN", "IDRAZONCUENTAMXN", "RAZONCUENTAMXN", "ACTIVO"},
        New Object() {GetType(frmRelacionCuenta), "CAT_RELACION", "IDRELACION", "RELACION", "ACTIVO"},
        New Object() {GetType(frmSectorEconomico), "CAT_SECTORECONOMICO", "IDSECTORECONOMICO", "SECTORECONOMICO", "ACTIVO"},
        New Object() {GetType(frmTipoCuenta), "CAT_TIPOCUENTA", "IDTIPOCUENTA", "TIPOCUENTA", "ACTIVO"},
        New Object() {GetType(frmTipoDomicilio), "CAT_TIPODOMICILIO", "IDTIPODOMICILIO", "DESCRIPCION", ""},
        New Object() {GetType(frmTipoPersona), "CAT_TIPOPERSONA", "IDTIPOPERSONA", "TIPOPERSONA", "MORAL"},
        New Object() {GetType(frmTipoTransferencia), "CAT_TIPOTRANSFERENCIA", "IDTIPOTRANSFERENCIA", "DESCRIPCION", ""}}

    ''' <summary>
    ''' Runs every row of Simples in one session. Each record is added through BtnAgregar and BtnOk
    ''' and found by its name. It is then reloaded by double-clicking its id in GridMaster and
    ''' edited through BtnEditar. The name and the active flag are checked in the table after each
    ''' save.
    ''' </summary>
    <Fact>
    Public Sub Catalogos_simples_agregan_editan_y_activan_cada_uno_con_su_codigo()
        EnSesion(Sub()
                     For Each s In Simples
                         ' Positions follow the layout of Simples: 1 is the table, 2 the id
                         ' column, 3 the name column and 4 the active column.
                         Dim tabla As String = s(1), id As String = s(2), campo As String = s(3), activo As String = s(4)
                         ' Each form is built from its Type, so every form listed needs a public
                         ' parameterless constructor.
                         Dim f = Abre(Activator.CreateInstance(CType(s(0), Type)))
                         Clic(f, "BtnAgregar")
                         C(f, "txtNombre").Text = "Alta " & tabla
                         ' chkActivo is touched only for tables with an active column. For
                         ' frmTipoPersona that column is MORAL, so the checkbox is checked against
                         ' MORAL.
                         If activo <> "" Then CType(C(f, "chkActivo"), CheckBox).Checked = True
                         ' Optional controls are looked up with Find first, since C would throw on
                         ' forms that lack them.
                         If f.Controls.Find("txtTraducion", True).Any Then C(f, "txtTraducion").Text = "Legal figure"
                         ' The fixed 9101 differs from the 9102 used by the next test, so the two
                         ' tests never enter the same key.
                         If f.Controls.Find("txtId", True).Any Then C(f, "txtId").Text = "9101"
                         ' In a single-line If, the statements after the colon are also
                         ' conditional. So txtCalif is filled only when txtAlias exists, and a
                         ' form with txtAlias must also have txtCalif.
                         If f.Controls.Find("txtAlias", True).Any Then C(f, "txtAlias").Text = "AL" : C(f, "txtCalif").Text = "7"
                         Clic(f, "BtnOk")
                         ' The id is unknown until the insert, so the new row is found by the
                         ' unique name "Alta " plus the table name, passed as @p0.
                         Dim fila = Consulta("SELECT * FROM " & tabla & " WHERE " & campo & " = @p0", "Alta " & tabla)
                         ' Exactly one row must exist. The failure text carries every collected
                         ' message, so a refused save shows what the form reported.
                         Assert.True(1 = fila.Rows.Count, tabla & " " & String.Join("|", Mensajes))
                         ' CBool accepts the flag whether the column comes back as a Boolean or as
                         ' a number; 1 gives True.
                         If activo <> "" Then Assert.True(CBool(fila.Rows(0)(activo)), tabla)

                         ' Column 0 of GridMaster holds the id, so the new record is located by
                         ' the key just read.
                         DobleClic(CType(C(f, "GridMaster"), C1TrueDBGrid), 0, fila.Rows(0)(id))
                         ' Confirms that the double-click loaded the record into the editor before
                         ' it is edited.
                         Assert.Equal("Alta " & tabla, C(f, "txtNombre").Text)
                         Clic(f, "BtnEditar")
                         C(f, "txtNombre").Text = "Cambio " & tabla
                         If activo <> "" Then CType(C(f, "chkActivo"), CheckBox).Checked = False
                         Clic(f, "BtnOk")
                         ' The row is re-read by id, since the name it was found by has just
                         ' changed.
                         fila = Consulta("SELECT * FROM " & tabla & " WHERE " & id & " = @p0", fila.Rows(0)(id))
                         Assert.Equal("Cambio " & tabla, fila.Rows(0)(campo))
                         If activo <> "" Then Assert.False(CBool(fila.Rows(0)(activo)), tabla)
                         ' Exactly two messages are expected, one per BtnOk, each with a trailing
                         ' space. Any extra warning or error from either save fails here.
                         Assert.Equal({"Operacion Satisfactoria ", "Operacion Satisfactoria "}, Mensajes.ToArray())
                         f.Close()
                     Next
                 End Sub)
    End Sub

    ''' <summary>
    ''' Checks that pressing BtnAgregar, then double-clicking an existing row and saving, changes
    ''' that row instead of inserting a new one.
    ''' </summary>
    <Fact>
    Public Sub Catalogos_simples_tras_Agregar_actualizan_la_fila_cargada_sin_duplicarla()
        EnSesion(Sub()
                     For Each s In Simples
                         Dim tabla As String = s(1), id As String = s(2), campo As String = s(3)
                         Dim f = Abre(Activator.CreateInstance(CType(s(0), Type)))
                         Clic(f, "BtnAgregar")
                         C(f, "txtNombre").Text = "Fila " & tabla
                         If f.Controls.Find("txtTraducion", True).Any Then C(f, "txtTraducion").Text = "Legal figure"
                         If f.Controls.Find("txtId", True).Any Then C(f, "txtId").Text = "9102"
                         If f.Controls.Find("txtAlias", True).Any Then C(f, "txtAlias").Text = "AL" : C(f, "txtCalif").Text = "7"
                         Clic(f, "BtnOk")
                         ' Key of the record just added, read back by its name.
                         Dim clave = Consulta("SELECT " & id & " FROM " & tabla & " WHERE " & campo & " = @p0", "Fila " & tabla).Rows(0)(0)

                         ' Agregar is pressed before the row is loaded, so the save below follows
                         ' an Agregar rather than an Editar.
                         Clic(f, "BtnAgregar")
                         DobleClic(CType(C(f, "GridMaster"), C1TrueDBGrid), 0, clave)
                         C(f, "txtNombre").Text = "Otra " & tabla
                         Clic(f, "BtnOk")
                         ' Both names are searched. If the save had inserted, two rows would come
                         ' back; if it had changed another record, the key would differ.
                         Dim filas = Consulta("SELECT " & id & " FROM " & tabla & " WHERE " & campo & " IN (@p0, @p1)", "Fila " & tabla, "Otra " & tabla)
                         ' If "Fila X" got key 57, one row holding 57 means that same record now
                         ' carries "Otra X".
                         Assert.True(1 = filas.Rows.Count AndAlso CStr(clave) = CStr(filas.Rows(0)(0)), tabla & " " & String.Join("|", Mensajes))
                         f.Close()
                     Next
                 End Sub)
    End Sub

    ''' <summary>
    ''' Runs the same add-then-reload flow on frmSucursal, with a postal code whose leading zero
    ''' must survive.
    ''' </summary>
    <Fact>
    Public Sub Sucursal_guarda_el_CP_con_su_cero_y_tras_Agregar_actualiza_la_cargada()
        ' Seeds a state and a plaza under key 9501, so the form's combos have values to select.
        Consulta("INSERT INTO Cat_Estado (IdEstado, Estado) VALUES (9501, 'ESTADO SUCURSAL')")
        Consulta("INSERT INTO CAT_PLAZA (IDPLAZA, PLAZA, ALIASID, IdEstado) VALUES (9501, 'PLAZA SUCURSAL', '9501', 9501)")
        EnSesion(Sub()
                     Dim f As New frmSucursal
                     Abre(f)
                     f.BtnAgregar.PerformClick()
                     f.cboEstado.SelectedValue = 9501
                     ' The plaza is selected with the string "9501", while the state takes the
                     ' number 9501.
                     f.cboPlaza.SelectedValue = "9501"
                     f.txtNombre.Text = "SUCURSAL CENTRO"
                     f.txtAlias.Text = "CEN"
                     f.txtCP.Text = "01000"
                     f.BtnOk.PerformClick()
                     ' The lookup requires CODIGOPOSTAL = '01000'. A code stored without its zero,
                     ' such as 1000, returns no row, and Rows(0) then throws.
                     Dim id = Consulta("SELECT IDSUCURSAL FROM CAT_SUCURSAL WHERE NOMBRESUCURSAL = 'SUCURSAL CENTRO' AND CODIGOPOSTAL = '01000'").Rows(0)(0)
                     f.BtnAgregar.PerformClick()
                     DobleClic(f.GridMaster, 0, id)
                     f.txtNombre.Text = "SUCURSAL NORTE"
                     f.BtnOk.PerformClick()
                     ' Every branch named "SUCURSAL ..." is joined into one string, which must be
                     ' exactly the one id. That proves a single row, renamed to NORTE, and no
                     ' second branch.
                     Assert.Equal(CStr(id), String.Join("|", Consulta("SELECT IDSUCURSAL FROM CAT_SUCURSAL WHERE NOMBRESUCURSAL LIKE 'SUCURSAL %'").Rows.Cast(Of DataRow).Select(Function(r) r(0))))
                     Assert.Equal({"Operacion Satisfactoria ", "Operacion Satisfactoria "}, Mensajes.ToArray())
                     f.Close()
                 End Sub)
    End Sub

    ''' <summary>
    ''' Seeds a channel with alias CA1 directly, then edits it twice. The first edit changes only
    ''' the name, and the alias must stay CA1; the second edit changes only the alias.
    ''' </summary>
    <Fact>
    Public Sub Canal_editado_guarda_su_alias_y_lo_conserva_si_no_cambia()
        Consulta("INSERT INTO Cat_Canal (Canal, AliasId, Activo) VALUES ('CANAL CON ALIAS', 'CA1', 1)")
        Dim id = Consulta("SELECT IdCanal FROM Cat_Canal WHERE Canal = 'CANAL CON ALIAS'").Rows(0)(0)
        EnSesion(Sub()
                     Dim f As New FrmCanales
                     Abre(f)
                     ' The channel grid is searched by its "CLAVE" column rather than by index.
                     DobleClic(f.GridMaster, "CLAVE", id)
                     f.BtnEditar.PerformClick()
                     f.txtNombre.Text = "CANAL RENOMBRADO"
                     f.BtnOk.PerformClick()
                     ' ItemArray joins the name and the alias, for example "CANAL RENOMBRADO|CA1".
                     Assert.Equal("CANAL RENOMBRADO|CA1", String.Join("|", Consulta("SELECT Canal, AliasId FROM Cat_Canal WHERE IdCanal = @p0", id).Rows(0).ItemArray))
                     ' The row is reloaded before the second edit, so the form starts from the
                     ' stored values.
                     DobleClic(f.GridMaster, "CLAVE", id)
                     f.BtnEditar.PerformClick()
                     f.TXTAlias.Text = "CA2"
                     f.BtnOk.PerformClick()
                     Assert.Equal("CANAL RENOMBRADO|CA2", String.Join("|", Consulta("SELECT Canal, AliasId FROM Cat_Canal WHERE IdCanal = @p0", id).Rows(0).ItemArray))
                     f.Close()
                 End Sub)
    End Sub

    ''' <summary>
    ''' With only spaces in the name, the first OK must report the missing name. Once a name is set,
    ''' the second OK must report the missing alias, and neither save writes a row.
    ''' </summary>
    <Fact>
    Public Sub Catalogo_simple_rechaza_nombre_vacio_y_no_graba()
        EnSesion(Sub()
                     Dim f = Abre(New frmTipoPersona)
                     Clic(f, "BtnAgregar")
                     C(f, "txtNombre").Text = "   "
                     Clic(f, "BtnOk")
                     C(f, "txtNombre").Text = "Sin alias"
                     Clic(f, "BtnOk")
                     Assert.Equal({"Es Necesario Introducir el Nombre ", "Es Necesario Introducir el Alias "}, Mensajes.ToArray())
                     Assert.Equal(0, Consulta("SELECT * FROM CAT_TIPOPERSONA WHERE TIPOPERSONA = 'Sin alias'").Rows.Count)
                     f.Close()
                 End Sub)
    End Sub

    ''' <summary>
    ''' Edits a plaza and a CASFIM bank, changing both the name and the active flag. Afterwards only
    ''' the flag differs in the table.
    ''' </summary>
    <Fact>
    Public Sub Localidad_y_CASFIM_solo_cambian_el_activo()
        Consulta("INSERT INTO CAT_PLAZA (IDPLAZA, PLAZA, ACTIVO) VALUES (9301, 'PLAZA PRUEBA', 1)")
        Consulta("INSERT INTO cat_CASFIM_ext (Clave, RazonSocial, Siglas, Activo) VALUES ('9202', 'BANCO PRUEBA', 'BP', 1)")
        EnSesion(Sub()
                     ' Each case pairs a form with the key seeded above, given as a string to suit
                     ' DobleClic's string comparison.
                     For Each caso In {New Object() {New frmLocalidad, "9301"}, New Object() {New frmCASFIM, "9202"}}
                         Dim f = Abre(caso(0))
                         DobleClic(CType(C(f, "GridMaster"), C1TrueDBGrid), 0, caso(1))
                         Clic(f, "BtnEditar")
                         C(f, "txtNombre").Text = "OTRO NOMBRE"
                         CType(C(f, "chkActivo"), CheckBox).Checked = False
                         Clic(f, "BtnOk")
                         f.Close()
                     Next
                     ' The name stays "PLAZA PRUEBA" although OTRO NOMBRE was typed, while ACTIVO
                     ' becomes False.
                     Assert.Equal("PLAZA PRUEBA|False", String.Join("|", Consulta("SELECT PLAZA, ACTIVO FROM CAT_PLAZA WHERE IDPLAZA = 9301").Rows(0).ItemArray))
                     Assert.Equal("BANCO PRUEBA|False", String.Join("|", Consulta("SELECT RazonSocial, Activo FROM cat_CASFIM_ext WHERE Clave = '9202'").Rows(0).ItemArray))
                 End Sub)
    End Sub

    ''' <summary>
    ''' The form gets its caption before it opens. With this caption, the records land in
    ''' CAT_INSTRUMENTOMONETARIO, as the queries below show.
    ''' </summary>
    <Fact>
    Public Sub Unitarios_abiertos_por_su_nombre_agregan_y_activan_en_su_tabla()
        EnSesion(Sub()
                     Dim f As New frmCatalogosBinarios With {.Text = "Instrumento Monetario"}
                     Abre(f)
                     Respuesta = DialogResult.Yes
                     Pulsa(f.tlbCatUnuarios, f.btnAgrergar)
                     ' An empty name must be refused with "Ingrese datos necesarios" before a
                     ' valid name is entered.
                     f.txtNombre.Text = ""
                     f.btnAceptar.PerformClick()
                     Assert.Equal("Ingrese datos necesarios", Mensajes.Last())
                     f.txtNombre.Text = "Cheque Viajero"
                     f.RbtnActivo.Checked = True
                     f.btnAceptar.PerformClick()
                     ' The name typed as "Cheque Viajero" is looked up as 'cheque viajero', both
                     ' here and in AUDITORIA.
                     Dim fila = Consulta("SELECT IdInstrumentoMonetario, Activo FROM CAT_INSTRUMENTOMONETARIO WHERE Nombre = 'cheque viajero'").Rows(0)
                     Dim id = fila(0)
                     Assert.True(CBool(fila(1)))
                     ' The new record is taken to be the last row of the bound list; with 5 rows,
                     ' the current index becomes 4.
                     f.dtgCat.CurrentRowIndex = f.dtgCat.BindingContext(f.dtgCat.DataSource).Count - 1
                     ' The third toolbar button is pressed on that row, and accepting then turns
                     ' Activo off.
                     Pulsa(f.tlbCatUnuarios, f.tlbCatUnuarios.Buttons(2))
                     f.btnAceptar.PerformClick()
                     Assert.False(CBool(Consulta("SELECT Activo FROM CAT_INSTRUMENTOMONETARIO WHERE IdInstrumentoMonetario = @p0", id).Rows(0)(0)))
                     ' Exactly two audit rows exist for this name, with codes 28 then 29 in
                     ' insertion order, one per accepted save.
                     Assert.Equal({28, 29}, Consulta("SELECT IdSuceso FROM AUDITORIA WHERE CTxtAud = 'cheque viajero' ORDER BY IdAuditoria").Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))).ToArray())
                     f.Close()
                 End Sub)
    End Sub

    ''' <summary>
    ''' Opened as "Productos", the form shows 12 in txtExtra at once. After an add is cancelled, its
    ''' list must still be bound, and a click on a cell must load that row.
    ''' </summary>
    <Fact>
    Public Sub Unitario_abre_Productos_y_tras_Cancelar_su_lista_sigue_y_un_clic_carga_la_fila()
        EnSesion(Sub()
                     Dim f As New frmCatalogosBinarios With {.Text = "Productos"}
                     Abre(f)
                     Assert.Equal("12", f.txtExtra.Text)
                     Pulsa(f.tlbCatUnuarios, f.btnAgrergar)
                     f.txtNombre.Text = "Factoraje"
                     f.btnAceptar.PerformClick()
                     ' Cancel follows an accept. The fields then show the record with 1 and BANCA
                     ' TRADICIONAL, not an empty editor.
                     f.btnCancelar.PerformClick()
                     Assert.Equal({"1", "BANCA TRADICIONAL"}, {f.txtComodin.Text, f.cboRegCat.Text})
                     ' Bounds of row 1, column 2 of dtgCat; the click lands 5 pixels inside the
                     ' cell's top-left corner.
                     Dim celda = f.dtgCat.GetCellBounds(1, 2)
                     ' OnMouseDown is raised through Invoca as a single left-button click at those
                     ' coordinates.
                     Invoca(f.dtgCat, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, celda.X + 5, celda.Y + 5, 0))
                     ' Row 1 is the second record, so the fields switch to 2 and MERCADO DE
                     ' DINERO, while txtExtra keeps 12.
                     Assert.Equal({"2", "MERCADO DE DINERO", "12"}, {f.txtComodin.Text, f.cboRegCat.Text, f.txtExtra.Text})
                     ' The whole sequence collects only one message, "Tipo de Datos Incorrecto".
                     Assert.Equal({"Tipo de Datos Incorrecto"}, Mensajes.ToArray())
                     f.Close()
                 End Sub)
    End Sub

    ''' <summary>
    ''' Seeds two rows in each related catalog and a FUNCIONARIO whose keys alternate between them.
    ''' It then checks that the form shows the right entry in each combo and that saving an edit
    ''' keeps every key.
    ''' </summary>
    <Fact>
    Public Sub Funcionario_editado_muestra_sus_claves_y_las_conserva_al_grabar()
        ' Each fragment is a table with its first two columns and an open parenthesis, which the
        ' INSERT below closes.
        For Each t In {"CAT_GENERO (IdSexo, Sexo", "CAT_PAIS (IDPAIS, PAIS", "Cat_Estado (IdEstado, Estado", "CAT_MUNICIPIO (IdMunicipio, Municipio",
                       "CAT_PLAZA (IDPLAZA, PLAZA", "CAT_NACIONALIDAD (IdNacionalidad, Nacionalidad", "CAT_SUCURSAL (IDSUCURSAL, NOMBRESUCURSAL"}
            ' Every catalog gets 9401 as UNO PRUEBA and 9402 as DOS PRUEBA.
            Consulta("INSERT INTO " & t & ") VALUES (9401, 'UNO PRUEBA'), (9402, 'DOS PRUEBA')")
        Next
        ' The keys mix 9401 and 9402 from column to column, so a combo bound to the wrong field
        ' shows the wrong word.
        Consulta("INSERT INTO FUNCIONARIO (NoEmpleado, Nombre, ApellidoPaterno, ApellidoMaterno, FechaNacimiento, IdSexo, IdPaisNacimiento, IdEstadoNacimiento, IdPais, IdEstado, IdMunicipio, IdPlaza, IdNacionalidad, IdSucursal, Estatus) " &
                 "VALUES ('9401', 'OFICIAL', 'DE', 'PRUEBA', '1980-03-04', 9402, 9401, 9402, 9402, 9401, 9402, 9401, 9402, 9401, 1)")
        Dim id = Consulta("SELECT IdFuncionario FROM FUNCIONARIO WHERE NoEmpleado = '9401'").Rows(0)(0)
        EnSesion(Sub()
                     Dim f = CType(Abre(New FrmFuncionario), FrmFuncionario)
                     DobleClic(f.GridMaster, "IdFuncionario", id)
                     ' Takes the first word of each combo's text, in the order of the inserted
                     ' keys: IdSexo 9402 gives DOS, IdPaisNacimiento 9401 gives UNO, and so on.
                     Assert.Equal("DOS UNO DOS DOS UNO DOS UNO DOS UNO", String.Join(" ", {f.cboGenero, f.cboPaisNac, f.cboEstadoNac, f.cboPais, f.cboEstado, f.cboDelegacion, f.cbobPlaza, f.cboNacionalidad, f.cboSucursal}.Select(Function(c) c.Text.Split(" "c)(0))))
                     f.BtnEditar.PerformClick()
                     f.txtPuesto.Text = "OFICIAL PLD"
                     f.BtnOk.PerformClick()
                     Assert.Equal({"Operacion Satisfactoria "}, Mensajes.ToArray())
                 End Sub)
        ' Read after the session ends: the birth date and all nine keys must be as inserted, and
        ' only Puesto carries the edit.
        Assert.Equal("1980-03-04 9402 9401 9402 9402 9401 9402 9401 9402 9401 OFICIAL PLD", String.Join(" ", Consulta("SELECT DATE_FORMAT(FechaNacimiento, '%Y-%m-%d'), IdSexo, IdPaisNacimiento, IdEstadoNacimiento, IdPais, IdEstado, IdMunicipio, IdPlaza, IdNacionalidad, IdSucursal, Puesto FROM FUNCIONARIO WHERE IdFuncionario = @p0", id).Rows(0).ItemArray))
        ' Cleanup removes the FUNCIONARIO first, then the catalog rows it points to.
        Consulta("DELETE FROM FUNCIONARIO WHERE IdFuncionario = @p0", id)
        For Each t In {"CAT_GENERO WHERE IdSexo", "CAT_PAIS WHERE IDPAIS", "Cat_Estado WHERE IdEstado", "CAT_MUNICIPIO WHERE IdMunicipio",
                       "CAT_PLAZA WHERE IDPLAZA", "CAT_NACIONALIDAD WHERE IdNacionalidad", "CAT_SUCURSAL WHERE IDSUCURSAL"}
            Consulta("DELETE FROM " & t & " IN (9401, 9402)")
        Next
    End Sub

    ''' <summary>
    ''' frmCatalogos writes to the table of the selected group; group 2 lands in CAT_MONEDA.
    ''' </summary>
    <Fact>
    Public Sub Catalogos_por_grupo_graban_y_borran_en_la_tabla_del_grupo()
        EnSesion(Sub()
                     Dim f As New frmCatalogos
                     Abre(f)
                     f.CMBGrupo.SelectedValue = 2
                     f.txtValor.Text = "YEN JAPONES"
                     f.chkActivo.Checked = True
                     f.BtnAlta.PerformClick()
                     Dim id = Consulta("SELECT IDMONEDA FROM CAT_MONEDA WHERE Moneda = 'YEN JAPONES' AND ACTIVO = 1").Rows(0)(0)
                     ' The add must leave one audit row with code 2 whose text ends in the value.
                     Assert.Equal(1, Consulta("SELECT * FROM AUDITORIA WHERE IdSuceso = 2 AND CTxtAud LIKE '%YEN JAPONES'").Rows.Count)
                     DobleClic(f.GridMaster, "id", id)
                     Assert.Equal("YEN JAPONES", f.txtValor.Text)
                     ' Deleting the reloaded row must remove it from CAT_MONEDA.
                     f.BtnBorrar.PerformClick()
                     Assert.Equal(0, Consulta("SELECT * FROM CAT_MONEDA WHERE IDMONEDA = @p0", id).Rows.Count)
                     ' Two success messages are expected, one for the add and one for the delete.
                     Assert.Equal({"Operacion Satisfactoria ", "Operacion Satisfactoria "}, Mensajes.ToArray())
                     f.Close()
                 End Sub)
    End Sub

    ''' <summary>
    ''' Saves a country with an organism and a classification, first without an English name and
    ''' then with one.
    ''' </summary>
    <Fact>
    Public Sub CatPais_graba_pais_con_su_clasificacion_y_lo_muestra_en_sus_rejillas()
        ' Seeds organism 9301 and classification 9302 for the combos.
        Consulta("INSERT INTO CAT_ORGANISMOINTERNACIONAL (IdOrganismo, Organismo) VALUES (9301, 'GAFI PRUEBA')")
        Consulta("INSERT INTO CAT_CLASIFICACIONPAIS (IdClasificacion, Clasificacion) VALUES (9302, 'NO COOPERANTE PRUEBA')")
        EnSesion(Sub()
                     Dim f As New CatPais
                     Abre(f)
                     Pulsa(f.tlbCorteCaja, f.btnAgrergar)
                     f.cmbOrganismo.SelectedValue = 9301
                     f.cmbClasificacion.SelectedValue = 9302
                     f.txtNombre.Text = "PAIS CLASIFICADO"
                     ' The first accept has no English name yet, so it must be refused.
                     f.btnAceptar.PerformClick()
                     f.txtNombreIngles.Text = "CLASSIFIED COUNTRY"
                     f.chkActivo.Checked = True
                     f.btnAceptar.PerformClick()
                     ' Messages starting with "Desea" are dropped. What remains must be the two
                     ' refusals followed by the success.
                     Assert.Equal({"Nombre inglés no válido", "Los datos no fueron guardados", "Datos guardados correctamente"}, Mensajes.Where(Function(m) Not m.StartsWith("Desea")).ToArray())
                     ' The join proves that the country was saved together with its
                     ' PAISCLASIFICACION row for 9301 and 9302.
                     Dim id = Consulta("SELECT p.IDPAIS FROM CAT_PAIS p JOIN PAISCLASIFICACION c ON c.IdPais = p.IDPAIS WHERE p.PAIS = 'PAIS CLASIFICADO' AND c.IdOrganismo = 9301 AND c.IdClasificacion = 9302").Rows(0)(0)
                     ' The classification is selected again before grdPaises is read.
                     f.cmbClasificacion.SelectedValue = 9302
                     ' Row 1, column 0 of grdPaises must hold the new country's id, and column 4
                     ' must show its status as the word Activo.
                     f.grdPaises.Row = 1 : f.grdPaises.Col = 0
                     Assert.Equal(CStr(id), f.grdPaises.Text)
                     f.grdPaises.Col = 4
                     Assert.Equal("Activo", f.grdPaises.Text)
                     f.Close()
                 End Sub)
    End Sub

    ''' <summary>
    ''' Runs the same add, edit and delete cycle on three forms. Each case gives the form, its
    ''' table, its id column and its name column.
    ''' </summary>
    <Fact>
    Public Sub Agentes_oficinas_y_direcciones_graban_editan_y_dan_de_baja_con_auditoria()
        EnSesion(Sub()
                     For Each caso In {New Object() {New FrmAgentes, "AGENTE", "id", "descripcion"},
                                       New Object() {New FrmOficinas, "OFICINA", "Idoficina", "nombre"},
                                       New Object() {New FrmDirAgencia, "DIRAGENCIA", "iddiragencia", "nombre"}}
                         Dim f As Form = Abre(caso(0)), tabla As String = caso(1)
                         ' Respuesta is set to Yes for the whole cycle, including the delete.
                         Respuesta = DialogResult.Yes
                         Dim aplicativo = CType(C(f, "cmbAplicativo"), ComboBox)
                         ' The application combo is set only when it has items.
                         If aplicativo.Items.Count > 0 Then aplicativo.SelectedValue = 2
                         C(f, "txtNombre").Text = "ALTA " & tabla
                         C(f, "txtLinea").Text = "LINEA " & tabla
                         ' BtnAlta adds the record here. After a row is loaded, the same button
                         ' saves changes to that row.
                         Clic(f, "BtnAlta")
                         Dim id = Consulta("SELECT " & caso(2) & " FROM " & tabla & " WHERE " & caso(3) & " = @p0", "ALTA " & tabla).Rows(0)(0)
                         DobleClic(CType(C(f, "GridMaster"), C1TrueDBGrid), "id", id)
                         ' The double-click must fill txtid with the key read from the table.
                         Assert.Equal(CStr(id), C(f, "txtid").Text)
                         ' Fields the screen does not show are set in the table before the edit,
                         ' so the check after the edit shows whether the save kept them.
                         If tabla = "AGENTE" Then Consulta("UPDATE AGENTE SET agencia = 'AG1', oficina = 'OF1', aplicativo = 1") ' not shown on the screen
                         C(f, "txtNombre").Text = "CAMBIO " & tabla
                         Clic(f, "BtnAlta")
                         ' Single requires exactly one row in the table, so the edit must have
                         ' renamed the record rather than added one.
                         Assert.Equal("CAMBIO " & tabla, Consulta("SELECT " & caso(3) & " FROM " & tabla).Rows.Cast(Of DataRow).Single()(0))
                         If tabla = "AGENTE" Then Assert.Equal("AG1 OF1 1", Consulta("SELECT CONCAT(agencia, ' ', oficina, ' ', aplicativo) FROM AGENTE").Rows(0)(0))
                         DobleClic(CType(C(f, "GridMaster"), C1TrueDBGrid), "id", id)
                         ' Btnbaja on the reloaded row must leave the table empty.
                         Clic(f, "Btnbaja")
                         Assert.Equal(0, Consulta("SELECT * FROM " & tabla).Rows.Count)
                         ' Matches audit rows whose text holds "LINEA " plus the table name. There
                         ' must be exactly three, with codes 2, 4 and 3 in that order.
                         Assert.Equal("2|4|3", String.Join("|", Consulta("SELECT IdSuceso FROM AUDITORIA WHERE CTxtAud LIKE @p0 ORDER BY IdAuditoria", "%LINEA " & tabla & "%").Rows.Cast(Of DataRow).Select(Function(r) r(0))))
                         f.Close()
                     Next
                 End Sub)
    End Sub

    ''' <summary>
    ''' Adds the same channel and the same state twice each, expecting one row each, then adds and
    ''' deletes a reason.
    ''' </summary>
    <Fact>
    Public Sub Canales_paises_estados_y_razones_agregan_y_rechazan_duplicados()
        EnSesion(Sub()
                     Dim canal As New FrmCanales
                     For Each nombre In {"CANAL PRUEBA", "CANAL PRUEBA"}
                         ' The same form instance is shown again on each pass. Abre clears the
                         ' messages each time, so the Single check below sees only what the second
                         ' save reported.
                         Abre(canal)
                         canal.BtnConsulta.PerformClick()
                         canal.txtNombre.Text = nombre
                         canal.chkActivo.Checked = True
                         canal.BtnOk.PerformClick()
                     Next
                     ' The second save, with the same name, must be refused with exactly this
                     ' message.
                     Assert.Equal("La clave del canal ya Existe en el Catalogo ", Mensajes.Single())
                     canal.Close()
                     Dim pais As New FrmMasterCatalogo
                     Abre(pais)
                     pais.BtnAgregar.PerformClick()
                     pais.txtNombre.Text = "PAIS DE ESTADOS"
                     pais.txtIso.Text = "PDE"
                     pais.BtnOk.PerformClick()
                     pais.Close()
                     ' The country's id feeds the state form's cmbOrganismo, which lists countries
                     ' here.
                     Dim idPais = Consulta("SELECT IDPAIS FROM CAT_PAIS WHERE PAIS = 'PAIS DE ESTADOS' AND ISO = 'PDE'").Rows(0)(0)
                     Dim estado As New FRMyEstado
                     For Each nombre In {"ESTADO PRUEBA", "ESTADO PRUEBA"}
                         Abre(estado)
                         estado.BtnAgregar.PerformClick()
                         estado.cmbOrganismo.SelectedValue = idPais
                         estado.txtNombre.Text = nombre
                         estado.txtCalRiesgo.Text = "3"
                         estado.BtnOk.PerformClick()
                     Next
                     estado.Close()
                     ' One row means the second state, with the same name in the same country, was
                     ' not saved.
                     Assert.Equal(1, Consulta("SELECT * FROM Cat_Estado WHERE Estado = 'ESTADO PRUEBA' AND IdPais = @p0", idPais).Rows.Count)
                     Dim razon As New RazonAct
                     Abre(razon)
                     razon.txtNombre.Text = "RAZON PRUEBA"
                     razon.chkActivo.Checked = True
                     razon.BtnAlta.PerformClick()
                     ' The reason is located by its "Razon" value instead of by an id.
                     DobleClic(razon.GridMaster, "Razon", "RAZON PRUEBA")
                     Respuesta = DialogResult.Yes
                     razon.BtnBorrar.PerformClick()
                     razon.Close()
                     Assert.Equal(1, Consulta("SELECT * FROM Cat_Canal WHERE Canal = 'CANAL PRUEBA'").Rows.Count)
                     Assert.Equal(0, Consulta("SELECT * FROM RAZON WHERE Razon = 'RAZON PRUEBA'").Rows.Count)
                     ' Exactly two audit rows with code 117 must exist after all these steps.
                     Assert.Equal(2, Consulta("SELECT * FROM AUDITORIA WHERE IdSuceso = 117").Rows.Count)
                 End Sub)
    End Sub
End Class
