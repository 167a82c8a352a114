''' <summary>
''' Lists clients joined with their KYC general data, plaza and state in a grid, split by KYC status
''' 6, status 7 or any other status, and fills a checked list of client names when the form loads.
''' Each status button builds the same SELECT, differing only in the id_estatusKYC condition, runs
''' it through clsComplejo and rebinds GrdBusqueda. Clicking a grid row stores that row's client id
''' and its tipopersona in the shared clsVaribles fields, so other code reading those fields sees
''' the last selected client. The checked list comes from clsVaribles.strSQL, from an account-number
''' filter, or from all clients, depending on clsVaribles values that must be set before the form
''' loads.
''' </summary>
Public Class FrmCartas

    Private Sub BTAutorizacion2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BTAutorizacion2.Click
        Dim oCte As New clsComplejo
        Dim strConsulta As String

        ' Column 0 of the result is x.idcliente, which the grid handlers read as the client id.
        ' The isnull on id_plaza makes a client with no plaza match only a plaza whose id_plaza is
        ' 0. The comma joins are inner joins, so rows without matching plaza, state or KYC data
        ' are dropped.
        strConsulta = "SELECT x.idcliente,x.clientenom as Nombre,x.apaterno as 'A. Paterno', x.amaterno as 'A. Materno',x.domicilio as Calle ,"
        strConsulta = strConsulta & " x.colonia as Colonia,"
        strConsulta = strConsulta & " a.cp as CP,p.nombreplaza as Plaza,e.nombreestado as Estado,x.idcliente,x.tipopersona " & _
                          " FROM cliente x ,kyc_datosgenerales a, plaza p, estado e" & _
                          " WHERE isnull(x.id_plaza,0) = p.id_plaza AND a.id_estado = e.id_estado "
        strConsulta = strConsulta & " AND a.idcliente = x.idcliente "
        ' Status 6 here, status 7 in BTBajas and all other values in BTOtros split the clients
        ' into three disjoint lists.
        strConsulta = strConsulta & " AND a.id_estatusKYC = 6 "
        strConsulta = strConsulta & " order by X.clientenom "

        oCte = New clsComplejo
        oCte.fdtDataSetTabla((strConsulta))
        ' Tables(0) is checked for rows before binding to data member "Tabla". Setting DataSource
        ' to Nothing first drops the previous binding, so the last search's rows never stay
        ' visible.
        If oCte.ds.Tables(0).Rows.Count <> 0 Then
            GrdBusqueda.DataSource = Nothing
            GrdBusqueda.SetDataBinding(oCte.ds, ("Tabla"))
        Else
            GrdBusqueda.DataSource = Nothing
        End If

    End Sub

    Private Sub BTCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTCerrar.Click
        Close()
    End Sub

    Private Sub BTBajas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTBajas.Click
        Dim oCte As New clsComplejo
        Dim strConsulta As String

        strConsulta = "SELECT x.idcliente,x.clientenom as Nombre,x.apaterno as 'A. Paterno', x.amaterno as 'A. Materno',x.domicilio as Calle ,"
        strConsulta = strConsulta & " x.colonia as Colonia,"
        strConsulta = strConsulta & " a.cp as CP,p.nombreplaza as Plaza,e.nombreestado as Estado,x.idcliente,x.tipopersona " & _
                          " FROM cliente x ,kyc_datosgenerales a, plaza p, estado e" & _
                          " WHERE isnull(x.id_plaza,0) = p.id_plaza AND a.id_estado = e.id_estado "
        strConsulta = strConsulta & " AND a.idcliente = x.idcliente "
        ' Like the other two status buttons, this one also clears the grid when nothing matches.
        strConsulta = strConsulta & " AND a.id_estatusKYC = 7 "
        strConsulta = strConsulta & " order by X.clientenom "

        oCte = New clsComplejo
        oCte.fdtDataSetTabla((strConsulta))
        If oCte.ds.Tables(0).Rows.Count <> 0 Then
            GrdBusqueda.DataSource = Nothing
            GrdBusqueda.SetDataBinding(oCte.ds, ("Tabla"))
        Else
            GrdBusqueda.DataSource = Nothing
        End If

    End Sub

    Private Sub BTBajas_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BTBajas.MouseLeave
        Dim btn As System.Windows.Forms.Button

        ' sender is converted implicitly to Button, so this only works when wired to Button
        ' controls. Across these handlers, MouseMove sets Blue and MouseLeave restores
        ' MidnightBlue, which gives each button a hover effect.
        btn = sender
        btn.BackColor = Color.MidnightBlue
    End Sub

    Private Sub BTAutorizacion2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BTAutorizacion2.MouseLeave
        Dim btn As System.Windows.Forms.Button

        btn = sender
        btn.BackColor = Color.MidnightBlue
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTOtros.Click
        Dim oCte As New clsComplejo
        Dim strConsulta As String
        strConsulta = "SELECT x.idcliente,x.clientenom as Nombre,x.apaterno as 'A. Paterno', x.amaterno as 'A. Materno',x.domicilio as Calle ,"
        strConsulta = strConsulta & " x.colonia as Colonia,"
        strConsulta = strConsulta & " a.cp as CP,p.nombreplaza as Plaza,e.nombreestado as Estado,x.idcliente,x.tipopersona " & _
                          " FROM cliente x ,kyc_datosgenerales a, plaza p, estado e" & _
                          " WHERE isnull(x.id_plaza,0) = p.id_plaza AND a.id_estado = e.id_estado "
        strConsulta = strConsulta & " AND a.idcliente = x.idcliente "
        ' A NULL id_estatusKYC makes both comparisons unknown in SQL, so such rows appear in none
        ' of the three lists.
        strConsulta = strConsulta & " AND a.id_estatusKYC <> 6 and a.id_estatusKYC <> 7 "
        strConsulta = strConsulta & " order by X.clientenom "

        oCte = New clsComplejo
        oCte.fdtDataSetTabla((strConsulta))
        If oCte.ds.Tables(0).Rows.Count <> 0 Then
            GrdBusqueda.DataSource = Nothing
            GrdBusqueda.SetDataBinding(oCte.ds, ("Tabla"))
        Else
            GrdBusqueda.DataSource = Nothing
        End If

    End Sub

    Private Sub Button1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BTOtros.MouseLeave
        Dim btn As System.Windows.Forms.Button

        btn = sender
        btn.BackColor = Color.MidnightBlue
    End Sub

    Private Sub BTCerrar_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BTCerrar.MouseLeave
        Dim btn As System.Windows.Forms.Button

        btn = sender
        btn.BackColor = Color.MidnightBlue
    End Sub

    Private Sub BTBajas_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BTBajas.MouseMove
        Dim btn As System.Windows.Forms.Button

        btn = sender
        btn.BackColor = Color.Blue
    End Sub

    Private Sub BTAutorizacion2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BTAutorizacion2.MouseMove
        Dim btn As System.Windows.Forms.Button

        btn = sender
        btn.BackColor = Color.Blue
    End Sub

    Private Sub BTOtros_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BTOtros.MouseMove
        Dim btn As System.Windows.Forms.Button

        btn = sender
        btn.BackColor = Color.Blue
    End Sub

    Private Sub BTCerrar_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BTCerrar.MouseMove
        Dim btn As System.Windows.Forms.Button

        btn = sender
        btn.BackColor = Color.Blue
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTGen.Click

    End Sub

    Private Sub GrdBusqueda_Navigate(ByVal sender As Object, ByVal ne As System.Windows.Forms.NavigateEventArgs) Handles GrdBusqueda.Navigate

    End Sub

    Private Sub GrdBusqueda_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdBusqueda.Click
        Dim oCliente As New clsComplejo

        Try
            ' Column 0 holds idcliente from the grid queries. For example, a row with idcliente
            ' 123 yields the filter "idcliente = 123" for BuscaValores.
            Dim objID As Object = GrdBusqueda.Item(GrdBusqueda.CurrentRowIndex, 0)
            ' If this lookup fails, IDCliente and TipoPersona both keep the previous client.
            clsVaribles.TipoPersona = oCliente.BuscaValores("tipopersona", "cliente", "idcliente = " & objID)
            clsVaribles.IDCliente = objID
        Catch ex As Exception

        End Try
    End Sub

    Private Sub GrdBusqueda_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdBusqueda.Move
        ' DataSource is Nothing after a search with no rows, so this guard skips reading a cell.
        ' This handler updates only IDCliente and leaves TipoPersona as set by the last click.
        If GrdBusqueda.DataSource IsNot Nothing Then
            clsVaribles.IDCliente = GrdBusqueda.Item(GrdBusqueda.CurrentRowIndex, 0)
        End If
    End Sub

    Private Sub FrmCartas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim oCte As New clsComplejo
        Dim strConsulta As String

        Try

            ' A nonzero lngFiltroIDCliente counts as True. Its value is then compared as text to
            ' cuenta.no_cuenta, so 1005 becomes no_cuenta = '1005'.
            If clsVaribles.lngFiltroIDCliente Then
                If clsVaribles.strSQL <> "" Then

                    ' This branch fills ChkClientes directly and leaves strConsulta unassigned.
                    oCte.LLenaCheckLisESP(ChkClientes, clsVaribles.strSQL, False, 1)

                Else

                    strConsulta = "SELECT x.clientenom as Nombre"
                    strConsulta = strConsulta & " FROM cliente x ,kyc_datosgenerales a,cuenta ct"
                    strConsulta = strConsulta & " WHERE a.idcliente = x.idcliente "
                    strConsulta = strConsulta & " and a.idcliente = ct.idcliente "
                    strConsulta = strConsulta & " and ct.no_cuenta = '" & clsVaribles.lngFiltroIDCliente & "'"
                    strConsulta = strConsulta & " order by X.clientenom "

                End If
            Else
                strConsulta = "SELECT x.clientenom as Nombre"
                strConsulta = strConsulta & " FROM cliente x ,kyc_datosgenerales a"
                strConsulta = strConsulta & " WHERE a.idcliente = x.idcliente "
                strConsulta = strConsulta & " order by X.clientenom "
            End If
            ' strConsulta is still Nothing when the strSQL branch ran. VB compares a Nothing
            ' string as equal to "", so the list is not filled a second time.
            If strConsulta <> "" Then
                oCte = New clsComplejo
                ' The query runs here only to count rows. LLenaCheckLis receives the same SQL text
                ' and fills ChkClientes from it, so an empty result leaves the list untouched.
                oCte.fdtDataSet((strConsulta))
                If oCte.ds.Tables(0).Rows.Count <> 0 Then
                    oCte.LLenaCheckLis(ChkClientes, strConsulta, False)
                End If
            End If

        Catch ex As Exception
            ' A failure in any fill path is shown in a message box, and loading continues because
            ' the exception is caught here.
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub BTSel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTSel.Click
        ' Checks every item from index 0 to Count - 1. An empty list skips the loop.
        For i As Integer = 0 To ChkClientes.Items.Count - 1
            ChkClientes.SetItemChecked(i, True)
        Next
    End Sub

    Private Sub ChkClientes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
