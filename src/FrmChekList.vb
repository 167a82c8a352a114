''' <summary>
''' Lists the customers of one person type, chosen with the radio buttons (RDBMoral gives 2,
''' RDBFisica gives 1), by the state of their KYC checklist, and charts how many fall in each group.
''' Each list button builds SQL text, runs it through a new clsComplejo, binds the "Tabla" table of
''' its ds to GrdBusqueda and stores the SQL in LBLComodin, which BTExportar runs again to export
''' the same list. The compliance lists and the chart first count the obligatory documents for the
''' type, then compare each customer's summed cumple against that count. Load selects Moral, shows
''' the customers with no checklist, draws the chart and records an audit entry. Double-clicking a
''' row puts that customer's id and type in clsVaribles and opens FrmDocChk.
''' </summary>
Public Class FrmChekList

    Public Sub New()
        ' InitializeComponent creates the grid, buttons, radio buttons, label and chart that every
        ' handler below reads, so it must run before the form is used.
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

    Private Sub BTMoral_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Hover effect shared by all buttons: MouseMove paints the sender Blue and MouseLeave restores
    ''' MidnightBlue. The sender is converted to Button implicitly, so attaching one of these
    ''' handlers to a control that is not a Button throws InvalidCastException.
    ''' </summary>
    Private Sub BTMoral_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim btn As Button
        btn = sender
        btn.BackColor = Color.Blue
    End Sub

    Private Sub BTFisica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub BTFisica_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim btn As Button
        btn = sender
        btn.BackColor = Color.Blue
    End Sub

    Private Sub BTFisica_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim btn As Button
        btn = sender
        btn.BackColor = Color.MidnightBlue
    End Sub

    Private Sub BTMoral_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim btn As Button
        btn = sender
        btn.BackColor = Color.MidnightBlue
    End Sub

    ''' <summary>
    ''' Lists the customers of the selected type who have no row at all in KYC_CheckList.
    ''' </summary>
    Private Sub BTFaltantes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTFaltantes.Click
        'Esto arroja a las personas que no tienen checklist
        Dim _clscomplejo As New clsComplejo
        Dim _query As String
        Dim _TipoPersona As Long = 0

        ' If neither radio button is checked, _TipoPersona stays 0 and the handler does nothing,
        ' so the grid keeps its previous list.
        If RDBMoral.Checked = True Then
            _TipoPersona = 2
        ElseIf RDBFisica.Checked = True Then
            _TipoPersona = 1
        End If
        If _TipoPersona <> 0 Then
            Select Case _TipoPersona
                Case 1
                    ' Fisica customers (type 1) also get the two surname columns; Moral customers
                    ' (type 2) have only the name. NumeroCliente stays first in both, which the
                    ' double-click handler relies on.
                    _query = "SELECT idcliente as NumeroCliente,NIC 'Numero Socio',Clientenom as 'Nombre Cliente',apaterno as 'Apellido Paterno',amaterno as 'Apellido Materno',tipopersona as 'Tipo de Persona'"
                    _query = _query & " FROM Cliente "
                    _query = _query & " WHERE tipopersona = " & _TipoPersona
                    _query = _query & " AND idcliente "
                    ' One KYC_CheckList row of any kind, obligatory or not, is enough to take a
                    ' customer out of this list.
                    _query = _query & " NOT IN (SELECT distinct(idcliente) as idcliente FROM KYC_CheckList) "
                    _query = _query & " ORDER BY Clientenom"
                    _clscomplejo.fdtDataSetTabla(_query)
                    ' The label keeps the exact SQL of the list on screen, so BTExportar can run
                    ' it again.
                    LBLComodin.Text = _query
                    ' Binding to the "Tabla" member of the new ds raises DataSourceChanged, where
                    ' adding rows to the view is switched off.
                    GrdBusqueda.SetDataBinding(_clscomplejo.ds, "Tabla")
                Case 2
                    _query = "SELECT idcliente as NumeroCliente,NIC 'Numero Socio',Clientenom as 'Nombre Cliente',tipopersona as 'Tipo de Persona'"
                    _query = _query & " FROM Cliente "
                    _query = _query & " WHERE tipopersona = " & _TipoPersona
                    _query = _query & " AND idcliente "
                    _query = _query & " NOT IN (SELECT distinct(idcliente) as idcliente FROM KYC_CheckList) "
                    _query = _query & " ORDER BY Clientenom"
                    _clscomplejo.fdtDataSetTabla(_query)
                    LBLComodin.Text = _query
                    GrdBusqueda.SetDataBinding(_clscomplejo.ds, "Tabla")
            End Select
        End If
    End Sub

    Private Sub BTFaltantes_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BTFaltantes.MouseLeave
        Dim btn As Button
        btn = sender
        btn.BackColor = Color.MidnightBlue
    End Sub
    ''' <summary>
    ''' Lists the customers of the selected type whose cumple values on obligatory documents add up
    ''' to at least the number of obligatory documents for that type.
    ''' </summary>
    Private Sub BTCumple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTCumple.Click
        'Esto arroja a las personas que cumplen al 100% con los documentos del checklist
        Dim _clscomplejo As New clsComplejo
        Dim _query As String
        Dim _DocChk As DataRow
        Dim _MaxDoctos As Long
        Dim _TipoPersona As Long = 0
        If RDBMoral.Checked = True Then
            _TipoPersona = 2
        ElseIf RDBFisica.Checked = True Then
            _TipoPersona = 1
        End If
        If _TipoPersona <> 0 Then
            ' Counts the documents defined as obligatory for the type. A NULL obligatorio counts
            ' as 0, which means not obligatory, both here and in the list query, so both sides use
            ' the same rule.
            _query = " SELECT count(ID_DoctoCheckList)"
            _query = _query & " FROM DoctosChecklist"
            _query = _query & " WHERE TipoPersona = " & _TipoPersona
            _query = _query & " AND isnull(obligatorio,0) <> 0 "
            _clscomplejo.fdtDataSet(_query)
            ' COUNT returns a single row, which this reads into _MaxDoctos. If no row came back,
            ' _MaxDoctos would keep its default of 0.
            If _clscomplejo.ds.Tables(0).Rows.Count <> 0 Then
                _DocChk = _clscomplejo.ds.Tables(0).Rows(0)
                _MaxDoctos = _DocChk(0)
            End If

            Select Case _TipoPersona
                Case 1
                    _query = "SELECT idcliente as NumeroCliente,NIC 'Numero Socio',Clientenom as 'Nombre Cliente',apaterno as 'Apellido Paterno',amaterno as 'Apellido Materno',tipopersona as 'Tipo de Persona'"
                    _query = _query & " FROM CLIENTE"
                    ' The inner query joins each checklist row to its document definition, keeps
                    ' only obligatory documents of customers of the selected type, and groups them
                    ' by customer. A customer with no obligatory checklist rows drops out of the
                    ' join, so they appear neither here nor in BTNCumple's list.
                    _query = _query & " WHERE idcliente IN ("
                    _query = _query & " SELECT DISTINCT(a.idcliente)"
                    _query = _query & " FROM kyc_checklist a,doctoschecklist b "
                    _query = _query & " WHERE a.idcliente in (SELECT  idcliente FROM  cliente WHERE tipopersona = " & _TipoPersona & ")"
                    _query = _query & " and a.id_doctochecklist = b.id_doctochecklist"
                    _query = _query & " and isnull(obligatorio,0) <> 0 "
                    _query = _query & " GROUP BY a.idcliente"
                    ' _MaxDoctos is the number of obligatory documents for the type. For example,
                    ' with 5 obligatory documents, a customer whose cumple values add up to 5 is
                    ' listed and one adding up to 3 is not. If the count is 0, every customer with
                    ' any obligatory checklist row qualifies. For both Fisica and Moral, the join
                    ' limits the sum to obligatory documents.
                    _query = _query & " HAVING(SUM(a.cumple) >= " & _MaxDoctos
                    ' The first parenthesis closes the HAVING condition and the second closes the
                    ' IN list.
                    _query = _query & " ) )"
                    _query = _query & " ORDER BY CLIENTENOM"

                    ' The list runs on a fresh clsComplejo, separate from the one that ran the
                    ' count, so the grid is bound to a ds that holds only this query's result.
                    _clscomplejo = New clsComplejo
                    _clscomplejo.fdtDataSetTabla(_query)
                    LBLComodin.Text = _query
                    ' Clearing DataSource first raises DataSourceChanged with Nothing, which that
                    ' handler skips; the rebinding on the next line raises it again with the new
                    ' list.
                    GrdBusqueda.DataSource = Nothing

                    GrdBusqueda.SetDataBinding(_clscomplejo.ds, "Tabla")
                Case 2
                    ' Same as the Fisica query without the surname columns. Here cumple is not
                    ' prefixed with the table alias.
                    _query = "SELECT idcliente as NumeroCliente,NIC 'Numero Socio',Clientenom as 'Nombre Cliente',tipopersona as 'Tipo de Persona'"
                    _query = _query & " FROM CLIENTE"
                    _query = _query & " WHERE idcliente IN ("
                    _query = _query & " SELECT DISTINCT(idcliente)"
                    _query = _query & " FROM kyc_checklist a,doctoschecklist b "
                    _query = _query & " WHERE a.idcliente in (SELECT  idcliente FROM  cliente WHERE tipopersona = " & _TipoPersona & ")"
                    _query = _query & " and a.id_doctochecklist = b.id_doctochecklist"
                    _query = _query & " and isnull(obligatorio,0) <> 0 "
                    _query = _query & " GROUP BY a.idcliente"
                    _query = _query & " HAVING(SUM(cumple) >= " & _MaxDoctos
                    _query = _query & " ) )"
                    _query = _query & " ORDER BY CLIENTENOM"

                    _clscomplejo = New clsComplejo
                    _clscomplejo.fdtDataSetTabla(_query)
                    LBLComodin.Text = _query
                    GrdBusqueda.DataSource = Nothing
                    GrdBusqueda.SetDataBinding(_clscomplejo.ds, "Tabla")
            End Select

        End If
    End Sub

    Private Sub BTCumple_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BTCumple.MouseLeave
        Dim btn As Button
        btn = sender
        btn.BackColor = Color.MidnightBlue
    End Sub

    ''' <summary>
    ''' Lists the customers of the selected type who have at least one obligatory checklist row but
    ''' whose cumple values add up to less than the number of obligatory documents.
    ''' </summary>
    Private Sub BTNCumple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNCumple.Click

        'Esto arroja a las personas que no cumplen al 100% los Documentos del Checklist
        Dim _clscomplejo As New clsComplejo
        Dim _query As String
        Dim _DocChk As DataRow
        Dim _MaxDoctos As Long
        Dim _TipoPersona As Long = 0

        If RDBMoral.Checked = True Then
            _TipoPersona = 2
        ElseIf RDBFisica.Checked = True Then
            _TipoPersona = 1
        End If

        If _TipoPersona <> 0 Then
            _query = " SELECT count(ID_DoctoCheckList)"
            _query = _query & " FROM DoctosChecklist"
            _query = _query & " WHERE TipoPersona = " & _TipoPersona
            _query = _query & " AND isnull(obligatorio,0) <> 0 "
            _clscomplejo.fdtDataSet(_query)
            If _clscomplejo.ds.Tables(0).Rows.Count <> 0 Then
                _DocChk = _clscomplejo.ds.Tables(0).Rows(0)
                _MaxDoctos = _DocChk(0)
            End If
            Select Case _TipoPersona
                Case 1
                    _query = "SELECT idcliente as NumeroCliente, NIC 'Numero Socio',Clientenom as 'Nombre Cliente',apaterno as 'Apellido Paterno',amaterno as 'Apellido Materno',tipopersona as 'Tipo de Persona'"
                    _query = _query & " FROM CLIENTE"
                    _query = _query & " WHERE idcliente IN ("
                    _query = _query & " SELECT DISTINCT(a.idcliente)"
                    _query = _query & " FROM kyc_checklist a,doctoschecklist b "
                    _query = _query & " WHERE a.idcliente in (SELECT  idcliente FROM  cliente WHERE tipopersona = " & _TipoPersona & ")"
                    _query = _query & " and a.id_doctochecklist = b.id_doctochecklist"
                    _query = _query & " and isnull(obligatorio,0) <> 0 "
                    _query = _query & " GROUP BY a.idcliente"
                    ' For example, with 5 obligatory documents a sum of 4 is listed and a sum of 5
                    ' is not. With a count of 0 only a negative sum would pass. SUM skips NULL
                    ' cumple values, and if every value is NULL the sum is NULL, so that customer
                    ' fails this test and is not listed.
                    _query = _query & " HAVING(SUM(a.cumple) < " & _MaxDoctos
                    _query = _query & " ) )"
                    _query = _query & " ORDER BY CLIENTENOM"

                    _clscomplejo = New clsComplejo
                    _clscomplejo.fdtDataSetTabla(_query)
                    LBLComodin.Text = _query
                    GrdBusqueda.DataSource = Nothing
                    GrdBusqueda.SetDataBinding(_clscomplejo.ds, "Tabla")
                Case 2
                    _query = "SELECT idcliente as NumeroCliente,NIC 'Numero Socio',Clientenom as 'Nombre Cliente',tipopersona as 'Tipo de Persona'"
                    _query = _query & " FROM CLIENTE"
                    _query = _query & " WHERE idcliente IN ("
                    _query = _query & " SELECT DISTINCT(a.idcliente)"
                    _query = _query & " FROM kyc_checklist a,doctoschecklist b "
                    _query = _query & " WHERE a.idcliente in (SELECT  idcliente FROM  cliente WHERE tipopersona = " & _TipoPersona & ")"
                    _query = _query & " and a.id_doctochecklist = b.id_doctochecklist"
                    _query = _query & " and isnull(obligatorio,0) <> 0 "
                    _query = _query & " GROUP BY a.idcliente"
                    _query = _query & " HAVING(SUM(a.cumple) < " & _MaxDoctos
                    _query = _query & " ) )"
                    _query = _query & " ORDER BY CLIENTENOM"
                    _clscomplejo = New clsComplejo
                    _clscomplejo.fdtDataSetTabla(_query)
                    LBLComodin.Text = _query
                    GrdBusqueda.DataSource = Nothing
                    GrdBusqueda.SetDataBinding(_clscomplejo.ds, "Tabla")
            End Select

        End If
    End Sub

    Private Sub BTNCumple_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BTNCumple.MouseLeave
        Dim btn As Button
        btn = sender
        btn.BackColor = Color.MidnightBlue
    End Sub

    ''' <summary>
    ''' Lists every customer of the selected type, whatever the state of their checklist.
    ''' </summary>
    Private Sub BTTodos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTTodos.Click
        Dim _clscomplejo As New clsComplejo
        Dim _query As String
        Dim _TipoPersona As Long = 0

        If RDBMoral.Checked = True Then
            _TipoPersona = 2
        ElseIf RDBFisica.Checked = True Then
            _TipoPersona = 1
        End If
        If _TipoPersona <> 0 Then
            Select Case _TipoPersona
                Case 1
                    ' Only the Fisica branch trims the name column; the Moral branch returns it
                    ' untrimmed.
                    _query = "SELECT idcliente as NumeroCliente,NIC 'Numero Socio',rtrim(ltrim(Clientenom)) as 'Nombre Cliente',apaterno as 'Apellido Paterno',amaterno as 'Apellido Materno',tipopersona as 'Tipo de Persona'"
                    _query = _query & " FROM Cliente "
                    _query = _query & " WHERE tipopersona = " & _TipoPersona
                    _query = _query & " ORDER BY Clientenom"
                    _clscomplejo.fdtDataSetTabla(_query)
                    LBLComodin.Text = _query
                    GrdBusqueda.SetDataBinding(_clscomplejo.ds, "Tabla")
                Case 2
                    _query = "SELECT idcliente as NumeroCliente,NIC 'Numero Socio',Clientenom as 'Nombre Cliente',tipopersona as 'Tipo de Persona'"
                    _query = _query & " FROM Cliente "
                    _query = _query & " WHERE tipopersona = " & _TipoPersona
                    _query = _query & " ORDER BY Clientenom"
                    _clscomplejo.fdtDataSetTabla(_query)
                    LBLComodin.Text = _query
                    GrdBusqueda.SetDataBinding(_clscomplejo.ds, "Tabla")
            End Select
        End If

    End Sub

    Private Sub BTTodos_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BTTodos.MouseLeave
        Dim btn As Button
        btn = sender
        btn.BackColor = Color.MidnightBlue
    End Sub

    Private Sub BTFaltantes_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BTFaltantes.MouseMove
        Dim btn As Button
        btn = sender
        btn.BackColor = Color.Blue
    End Sub

    Private Sub BTCumple_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BTCumple.MouseMove
        Dim btn As Button
        btn = sender
        btn.BackColor = Color.Blue
    End Sub

    Private Sub BTNCumple_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BTNCumple.MouseMove
        Dim btn As Button
        btn = sender
        btn.BackColor = Color.Blue
    End Sub

    Private Sub BTTodos_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BTTodos.MouseMove
        Dim btn As Button
        btn = sender
        btn.BackColor = Color.Blue
    End Sub

    Private Sub FrmChekList_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus

    End Sub

    ''' <summary>
    ''' Initial state: Moral selected, the missing-checklist list in the grid, the chart filled, and
    ''' an audit record written.
    ''' </summary>
    Private Sub FrmChekList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim _clscomplejo As New clsComplejo
        Dim _query As String
        Dim _TipoPersona As Long = 0

        ' Setting Checked raises RDBMoral_CheckedChanged if the button was not already checked.
        ' That handler's refresh can run before the rest of Load.
        RDBMoral.Checked = True
        If RDBMoral.Checked = True Then
            _TipoPersona = 2
        ElseIf RDBFisica.Checked = True Then
            _TipoPersona = 1
        End If
        If _TipoPersona <> 0 Then
            Select Case _TipoPersona
                Case 1
                    ' Same filter as BTFaltantes_Click, except that the name columns are trimmed
                    ' here.
                    _query = "SELECT idcliente as NumeroCliente,NIC 'Numero Socio',ltrim(rtrim(Clientenom)) as 'Nombre Cliente',rtrim(ltrim(apaterno)) as 'Apellido Paterno',ltrim(rtrim(amaterno)) as 'Apellido Materno',tipopersona as 'Tipo de Persona'"
                    _query = _query & " FROM Cliente "
                    _query = _query & " WHERE tipopersona = " & _TipoPersona
                    _query = _query & " AND idcliente "
                    _query = _query & " NOT IN (SELECT distinct(idcliente) as idcliente FROM KYC_CheckList) "
                    _query = _query & " ORDER BY Clientenom"
                    _clscomplejo.fdtDataSetTabla(_query)
                Case 2
                    _query = "SELECT idcliente as NumeroCliente,NIC 'Numero Socio',ltrim(rtrim(Clientenom)) as 'Nombre Cliente',tipopersona as 'Tipo de Persona'"
                    _query = _query & " FROM Cliente "
                    _query = _query & " WHERE tipopersona = " & _TipoPersona
                    _query = _query & " AND idcliente "
                    _query = _query & " NOT IN (SELECT distinct(idcliente) as idcliente FROM KYC_CheckList) "
                    _query = _query & " ORDER BY Clientenom"
                    _clscomplejo.fdtDataSetTabla(_query)
            End Select
            ' The grid and label are updated only when the missing list has rows. Otherwise the
            ' grid keeps any earlier binding and LBLComodin keeps its previous text, which may be
            ' empty, so the export asks for a query first.
            If _clscomplejo.ds.Tables(0).Rows.Count <> 0 Then
                LBLComodin.Text = _query
                GrdBusqueda.SetDataBinding(_clscomplejo.ds, "Tabla")
            End If
        End If
        Chart()

        Dim _auditoria As New ClassMyUtils
        Dim _clscomplejo1 As New clsComplejo
        ' Records the access under the current user from clsVaribles, with the text "Consulta de
        ' Checklist".
        _auditoria.RT_Auditoria(clsVaribles.varUsuario, 3, 1, "Consulta de Checklist")
    End Sub

    ''' <summary>
    ''' Wired to BTCerrar despite its name; it closes the form.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTCerrar.Click
        Me.Close()
    End Sub

    Private Sub BTEditar_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub BTEditar_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim btn As Button
        btn = sender
        btn.BackColor = Color.MidnightBlue
    End Sub

    Private Sub BTCerrar_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BTCerrar.MouseLeave
        Dim btn As Button
        btn = sender
        btn.BackColor = Color.MidnightBlue
    End Sub

    Private Sub BTEditar_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim btn As Button
        btn = sender
        btn.BackColor = Color.Blue
    End Sub

    Private Sub BTCerrar_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BTCerrar.MouseMove
        Dim btn As Button
        btn = sender
        btn.BackColor = Color.Blue
    End Sub

    Private Sub GrdBusqueda_Navigate(ByVal sender As Object, ByVal ne As System.Windows.Forms.NavigateEventArgs) Handles GrdBusqueda.Navigate

    End Sub

    ' The lists are only read, so they take no new rows. Mono's DataGrid, entering an empty list that takes them, edits
    ' its row 0 even when read-only, where it shows none, and fails; Windows' shows the empty grid.
    Private Sub GrdBusqueda_DataSourceChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdBusqueda.DataSourceChanged
        ' DataSource is set to Nothing before each compliance list is rebound, and this guard
        ' skips that case, since there is no view to change.
        If GrdBusqueda.DataSource IsNot Nothing Then
            ' The BindingContext entry for the DataSet and its "Tabla" member is the
            ' CurrencyManager whose List is the DataView the grid shows. The cast holds only while
            ' the grid is bound to a DataSet table in this way.
            CType(CType(GrdBusqueda.BindingContext(GrdBusqueda.DataSource, GrdBusqueda.DataMember), CurrencyManager).List, DataView).AllowNew = False
        End If
    End Sub

    ''' <summary>
    ''' Opens the document checklist form for the customer in the current row.
    ''' </summary>
    Private Sub GrdBusqueda_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdBusqueda.DoubleClick
        Dim _frmDocCheck As New CLIENTE.FrmDocChk
        Dim _clscomplejo As New clsComplejo
        Dim _Doctos As DataRow
        Dim _query As String

        ' CurrentRowIndex is -1 when the grid has no current row, and nothing is opened.
        If GrdBusqueda.CurrentRowIndex < 0 Then
            Exit Sub
        End If
        _query = "SELECT idcliente,tipopersona FROM Cliente"
        ' Column 0 is NumeroCliente (idcliente) in every list bound to the grid. It is read as
        ' text, and any single quote is doubled so the value stays inside the SQL string literal.
        _query = _query & " WHERE idcliente = '" & Replace(Convert.ToString(GrdBusqueda.Item(GrdBusqueda.CurrentRowIndex, 0)), "'", "''") & "'"
        _clscomplejo.fdtDataSet(_query)  'ejecutar la consulta
        If _clscomplejo.ds.Tables(0).Rows.Count <> 0 Then 'revision de datos
            _Doctos = _clscomplejo.ds.Tables(0).Rows(0)
            ' The customer's id and type are stored in the shared clsVaribles before the form is
            ' shown.
            clsVaribles.IDCliente = _Doctos.Item("idcliente")
            clsVaribles.TipoPersona = _Doctos.Item("tipopersona")
        End If

        ' The form opens even when no Cliente row matched. In that case clsVaribles still holds
        ' whatever customer was stored before.
        _frmDocCheck.Show()

    End Sub

    ''' <summary>
    ''' Recomputes the three group sizes for the selected type and hands them to Chart1. Each query
    ''' repeats the filter of one list button, but the code keeps only its row count.
    ''' </summary>
    Sub Chart()
        Dim _clscomplejo As New clsComplejo
        Dim _clscomplejo1 As New clsComplejo
        Dim _clscomplejo2 As New clsComplejo
        Dim _clscomplejo12 As New clsComplejo

        Dim _query As String

        Dim _DocChk As DataRow
        Dim _MaxDoctos As Long
        Dim _TipoPersona As Long = 0
        ' value(3) has four elements, indexes 0 to 3: 0 is the missing-checklist count, 1 the
        ' compliant count, 2 the non-compliant count, and 3 is never assigned, so it stays 0.
        Dim value(3) As Integer

        _TipoPersona = 0
        If RDBMoral.Checked = True Then
            _TipoPersona = 2
        ElseIf RDBFisica.Checked = True Then
            _TipoPersona = 1
        End If
        If _TipoPersona <> 0 Then
            ' The same obligatory-document count as in BTCumple_Click. If no type is selected,
            ' every count stays 0 and the chart shows zeros.
            _query = " SELECT count(ID_DoctoCheckList)"
            _query = _query & " FROM DoctosChecklist"
            _query = _query & " WHERE TipoPersona = " & _TipoPersona
            _query = _query & " AND isnull(obligatorio,0) <> 0 "
            _clscomplejo.fdtDataSet(_query)
            If _clscomplejo.ds.Tables(0).Rows.Count <> 0 Then
                _DocChk = _clscomplejo.ds.Tables(0).Rows(0)
                _MaxDoctos = _DocChk(0)
            End If

            _query = "SELECT Clientenom as 'Nombre Cliente',apaterno as 'Apellido Paterno',amaterno as 'Apellido Paterno',tipopersona as 'Tipo de Persona'"
            _query = _query & " FROM Cliente "
            _query = _query & " WHERE tipopersona = " & _TipoPersona
            _query = _query & " AND idcliente "
            _query = _query & " NOT IN (SELECT distinct(idcliente) as idcliente FROM KYC_CheckList) "
            _query = _query & " ORDER BY Clientenom"
            _clscomplejo1.fdtDataSetTabla(_query)
            ' An empty result leaves value(0) at 0, which is also its row count, so the guard
            ' changes nothing.
            If _clscomplejo1.ds.Tables(0).Rows.Count <> 0 Then
                value(0) = _clscomplejo1.ds.Tables(0).Rows.Count
            End If

            ' Counts the customers who meet the compliant test, as in BTCumple_Click: summed
            ' cumple on obligatory rows at least _MaxDoctos.
            _query = "SELECT Clientenom as 'Nombre Cliente',apaterno as 'Apellido Paterno',amaterno as 'Apellido Paterno',tipopersona as 'Tipo de Persona'"
            _query = _query & " FROM CLIENTE"
            _query = _query & " WHERE idcliente IN ("
            _query = _query & " SELECT DISTINCT(idcliente)"
            _query = _query & " FROM kyc_checklist a,doctoschecklist b "
            _query = _query & " WHERE a.idcliente in (SELECT  idcliente FROM  cliente WHERE tipopersona = " & _TipoPersona & ")"
            _query = _query & " and a.id_doctochecklist = b.id_doctochecklist"
            _query = _query & " and isnull(obligatorio,0) <> 0 "
            _query = _query & " GROUP BY idcliente"
            _query = _query & " HAVING(SUM(cumple) >= " & _MaxDoctos
            _query = _query & " ) )"
            _query = _query & " ORDER BY CLIENTENOM"
            _clscomplejo2.fdtDataSetTabla(_query)
            If _clscomplejo2.ds.Tables(0).Rows.Count <> 0 Then
                value(1) = _clscomplejo2.ds.Tables(0).Rows.Count
            End If

            _query = "SELECT Clientenom as 'Nombre Cliente',apaterno as 'Apellido Paterno',amaterno as 'Apellido Paterno',tipopersona as 'Tipo de Persona'"
            _query = _query & " FROM CLIENTE"
            _query = _query & " WHERE idcliente IN ("
            _query = _query & " SELECT DISTINCT(idcliente)"
            _query = _query & " FROM kyc_checklist a,doctoschecklist b "
            _query = _query & " WHERE a.idcliente in (SELECT  idcliente FROM  cliente WHERE tipopersona = " & _TipoPersona & ")"
            _query = _query & " and a.id_doctochecklist = b.id_doctochecklist"
            _query = _query & " and isnull(obligatorio,0) <> 0 "
            _query = _query & " GROUP BY idcliente"
            ' Unlike BTNCumple's query, NULL cumple values count as 0 here. A customer whose
            ' obligatory cumple values are all NULL is counted in this bar but not listed by
            ' BTNCumple, because SUM over only NULLs is NULL and fails that comparison.
            _query = _query & " HAVING(SUM(isnull(cumple,0)) < " & _MaxDoctos
            _query = _query & " ) )"
            _query = _query & " ORDER BY CLIENTENOM"
            _clscomplejo12.fdtDataSetTabla(_query)
            If _clscomplejo12.ds.Tables(0).Rows.Count <> 0 Then
                value(2) = _clscomplejo12.ds.Tables(0).Rows.Count
            End If
        End If


        ' Chart1.DataSource is cleared, and the array is then given to
        ' DataSourceSettings.DataSource in the index order described above.
        Chart1.DataSource = Nothing
        Chart1.DataSourceSettings.DataSource = value

    End Sub


    Private Sub Chart1_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Chart1.DragOver

    End Sub

    ''' <summary>
    ''' CheckedChanged is raised when a radio button is unchecked as well as when it is checked, so
    ''' one switch of type can run this refresh from both handlers. Each run rebinds the grid to the
    ''' compliant list and recomputes the chart.
    ''' </summary>
    Private Sub RDBFisica_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RDBFisica.CheckedChanged
        BTCumple.PerformClick()
        Chart()
    End Sub

    Private Sub RDBMoral_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RDBMoral.CheckedChanged
        BTCumple.PerformClick()
        Chart()
    End Sub

    ''' <summary>
    ''' Exports the list whose SQL is stored in LBLComodin. The query runs again, so the file
    ''' reflects the database at export time rather than the rows on screen.
    ''' </summary>
    Private Sub BTExportar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BTExportar.Click
        Try
            Dim _clsComplejo As New clsComplejo
            ' An empty label means no list has been stored yet, for example when Load found no
            ' customers without a checklist.
            If LBLComodin.Text = "" Then
                MessageBox.Show("Realiza una consulta ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                _clsComplejo.fdtDataSet(LBLComodin.Text)
                If _clsComplejo.ds.Tables(0).Rows.Count = 0 Then
                    MessageBox.Show("No hay datos para exportar ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    Dim _Errorcampos As DialogResult
                    _Errorcampos = MessageBox.Show("Este proceso puede tardar varios minutos, ¿Deseas continuar? ", "ZENLERIO", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If _Errorcampos = DialogResult.Yes Then

                        ' DataSet.Copy duplicates the structure and the rows, so aExcel works on a
                        ' dataset separate from _clsComplejo.ds. The form's caption is passed as
                        ' the title.
                        Dim dsEnviar As DataSet = _clsComplejo.ds.Copy
                        Dim Gexcel As New aExcel
                        Gexcel.Titulo = Me.Text
                        Gexcel.ExportDataset(dsEnviar)

                    End If
                End If

            End If
        Catch exc As Exception
            ' Any failure while querying or exporting is shown to the user instead of escaping the
            ' click handler.
            MessageBox.Show(exc.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Recomputes only the chart; the grid and LBLComodin keep their current list.
    ''' </summary>
    Private Sub BTRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTRef.Click
        Chart()


    End Sub
End Class
