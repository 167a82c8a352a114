' A Windows form that assigns a risk group to a client account. A search by name, client NIC or
' account number runs a stored procedure and fills GridMaster. Double-clicking a row copies its
' group, client and account into the combos, keeping the client and account IDs in their Tag
' properties. The save button then runs sp_ActualizarRiesgoEnCta with the selected group and those
' two Tags, and repeats the search. The client and account combos are filled lazily on their first
' dropdown, and most handlers exit at once when lbDemo is set.
Option Explicit On
Imports System.Data
Imports System.Data.OleDb
Imports ADODB

Public Class MyAsignaGrupo

#Region " Declaraciones "
    Dim LlenaGrid As New LlenaGrid
    Dim LlenaCombo As New LlenaCombo
    Dim dtGrupos As New DataTable
    Dim Cuenta As New clsComplejo
    Dim Cliente As New clsComplejo
    ''' <summary>
    ''' BanCliente and BanCuenta record whether the client and account combos were already filled,
    ''' so each fill procedure runs only once per form instance.
    ''' </summary>
    Dim BanCliente, BanCuenta, BanPatron, BanStatus, BanProducto As Boolean
    Dim blnuevo As Boolean = True
    ''' <summary>
    ''' Stays True until Load has filled the search-type and risk-group combos.
    ''' </summary>
    Dim blcarga As Boolean = True
#End Region

    Private Sub MyAsignaGrupo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objComplejo As New clsComplejo
        Dim objCat As New ClassCatalogos
        If lbDemo Then Exit Sub


        objComplejo = New clsComplejo
        ' The texts this procedure returns must match the cases in llenagrid1 ("Nombre", "NIC
        ' Cliente", "Numero de Cuenta"), or a search does nothing.
        objComplejo.sbLlenaCombo("spConTipoCon ", cboBuscar)
        objComplejo = New clsComplejo
        ' The risk-group SelectedValue becomes the first argument of the update in BtnAlta_Click.
        objComplejo.sbLlenaCombo(" sp_ConsultaGruposRiesgo 0", cboGruCue)
        blcarga = False
    End Sub


    Private Sub cboCuenta_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCuenta.DropDown
        If lbDemo Then Exit Sub
        Try
            'Validar solo cuenta al clic
            If cboCliente.Text = "" Then
                cboCliente.Focus()
                MessageBox.Show("Debes de seleccionar un cliente ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If BanCuenta = False Then
                Cuenta.sbLlenaCombo1("spLlenaComboCuenta " & CInt(cboCliente.SelectedValue), cboCuenta)
                BanCuenta = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cboCliente_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCliente.DropDown
        Try
            If lbDemo Then Exit Sub
            ' BanCliente is set only when the fill does not throw, and any error is dropped
            ' silently by the empty Catch.
            If BanCliente = False Then
                Cliente.sbLlenaCombo("spLlenaComboCliente", cboCliente)
            End If
            BanCliente = True

        Catch ex As Exception
        End Try
    End Sub


    Private Sub GridMaster_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaster.DoubleClick
        If lbDemo Then Exit Sub
        Dim ObjComplejo As New clsComplejo
        Dim strTXt As String = ""
        Dim drPadre As DataRow
        Try
            ' Only the group is selected by value. Client and account are set as text, with their
            ' IDs kept in Tag for BtnAlta_Click. For example, a row with IDCLIENTE 15 and IDCUENTA
            ' 203 gives cboCliente.Tag = 15 and cboCuenta.Tag = 203.
            cboGruCue.SelectedValue = GridMaster.Columns("IDGRUPORIESGO").Value

            cboCliente.Tag = GridMaster.Columns("IDCLIENTE").Value
            cboCliente.Text = GridMaster.Columns("NOMBREORAZONS").Value & " " & GridMaster.Columns("APATERNO").Value & " " & GridMaster.Columns("AMATERNO").Value
            cboCuenta.Text = CStr(GridMaster.Columns("NOCUENTA").Value)
            cboCuenta.Tag = GridMaster.Columns("IDCUENTA").Value


        Catch Excep As Exception
            MessageBox.Show("Error al cargar Registro seleccionado" & Excep.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    Private Sub BntSalie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BntSalie.Click
        Me.Close()
    End Sub

    Private Sub llenagrid1()
        Dim ObjComplejo As New clsComplejo
        Dim objCat As New ClassCatalogos
        Dim strSQL As String
        Dim drPadre As DataRow

        Try
            If txtCriterio.Text = "" Then
                MessageBox.Show("Es necesario introducir un criterio de busqueda ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtCriterio.Focus()
                Exit Sub
            End If

            If cboBuscar.SelectedIndex = -1 Then
                MessageBox.Show("Es necesario Seleccionar un criterio de Busqueda ", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
                cboBuscar.Focus()
                Exit Sub
            End If

            ' Each option puts the trimmed criterion, with single quotes doubled, into one of
            ' three positional parameters and NULL into the others. For example, Nombre with
            ' O'Neil gives sp_BusquedaCtaXCriterio 'O''Neil',NULL,NULL. Any other text exits
            ' without a message.
            Select Case cboBuscar.Text
                Case Is = "Nombre"
                    strSQL = "sp_BusquedaCtaXCriterio '" & txtCriterio.Text.Trim.Replace("'", "''") & "',NULL,NULL"
                Case Is = "NIC Cliente"
                    strSQL = "sp_BusquedaCtaXCriterio  NULL,'" & txtCriterio.Text.Trim.Replace("'", "''") & "', NULL"
                Case Is = "Numero de Cuenta"
                    strSQL = "sp_BusquedaCtaXCriterio  NULL,NULL,'" & txtCriterio.Text.Trim.Replace("'", "''") & "'"
                Case Else
                    Exit Sub
            End Select


            objCat.LlenaGrid(strSQL, GridMaster)
            GridMaster.Visible = True
        Catch Excep As Exception
            MessageBox.Show("Error al cargar los Datos" & Excep.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub


    Private Sub BtnBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBuscar.Click
        llenagrid1()
    End Sub

    Private Sub BtnAlta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAlta.Click
        Dim objcomplejo As New clsComplejo
        Dim StrSql As String
        Dim objmyutil As New ClassMyUtils
        Dim Resp As Long
        Dim objUpdate As New clsComplejo
        If lbDemo Then Exit Sub
        Try
            ' Both combos need text, because the IDs sent come from the Tags that the grid
            ' double-click sets.
            If cboCuenta.Text = "" Or cboCliente.Text = "" Then
                MsgBox("Debe seleccionar un registro para realizar esta operación.")
                Exit Sub
            End If

            ' With group 3, client Tag 15 and account Tag 203, this builds
            ' "sp_ActualizarRiesgoEnCta 3,15,203".
            StrSql = "sp_ActualizarRiesgoEnCta " & cboGruCue.SelectedValue & "," & cboCliente.Tag & "," & cboCuenta.Tag

            objcomplejo = New clsComplejo
            objcomplejo.sbInserta(StrSql)

            ' Repeats the last search so the grid shows the new group. If the criterion was
            ' cleared, llenagrid1 shows its validation message instead.
            llenagrid1()
            MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch Excep As Exception
            MessageBox.Show("Error al grabar Datos" & Excep.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Clears every input, unbinds GridMaster and shows PnPais, leaving the form ready for a new
    ''' search.
    ''' </summary>
    Private Sub limpiar()
        txtCriterio.Text = ""
        cboBuscar.SelectedIndex = -1
        cboCliente.Text = ""
        cboCuenta.Text = ""
        cboGruCue.SelectedIndex = -1
        chkActivo.Checked = False
        blnuevo = False
        GridMaster.DataSource = Nothing
        GridMaster.DataBindings.Clear()
        PnPais.Visible = True
    End Sub

    Private Sub BtnLimpiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLimpiar.Click
        limpiar()
    End Sub

    Private Sub GridMaster_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaster.Click

    End Sub
End Class
