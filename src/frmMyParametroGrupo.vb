''' <summary>
''' Lets the user maintain numeric parameter values for a risk group, optionally narrowed by a
''' pattern. Load fills the group, parameter and pattern combos from stored procedures. Choosing a
''' group or pattern refreshes GridMaster through llenagrid, and double-clicking a grid row loads
''' that row's value into the editing fields. BtnAlta and BtnBorrar build stored-procedure calls
''' from the current selections and reload the grid afterwards. The blnuevo flag is shared between
''' handlers and must be True before BtnBorrar will delete, and every data handler except llenagrid
''' returns early when lbDemo is set.
''' </summary>
Public Class frmMyParametroGrupo

    ''' <summary>
    ''' Set True after a group is picked, a grid row with stored data is double-clicked, or a save
    ''' succeeds. Set False by limpiar and after a deletion.
    ''' </summary>
    Dim blnuevo As Boolean = True
    ''' <summary>
    ''' Starts True, and Load sets it False once the parameter combo has been filled.
    ''' </summary>
    Dim blcarga As Boolean = True

    ''' <summary>
    ''' In demo mode nothing is loaded. Otherwise each combo is filled with a fresh clsComplejo and
    ''' then left with no selection.
    ''' </summary>
    Private Sub frmMyParametroGrupo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim clsdatos As New clsComplejo
        Dim clsclassCatalogos As New ClassCatalogos
        If lbDemo Then
            Exit Sub
        End If

        PnPais.Visible = False
        Me.Text = "Parámetros de Grupo"

        PnPais.Visible = True
        Dim vsSql As String = "sp_ConsultaGruposRiesgo 0"

        clsdatos.sbLlenaCombo(vsSql, Me.CMBGrupo)
        ' With no group selected, llenagrid clears the grid instead of querying, so the form opens
        ' with an empty grid.
        CMBGrupo.SelectedIndex = -1

        clsdatos = New clsComplejo

        vsSql = "sp_ConsultaParametros "

        clsdatos.sbLlenaCombo(vsSql, Me.cboParamRango)
        cboParamRango.SelectedIndex = -1
        blcarga = False

        clsdatos = New clsComplejo

        vsSql = "sp_ConsultaPatrones"

        clsdatos.sbLlenaCombo(vsSql, Me.cboPatron)
        cboPatron.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Adds the pattern as a second argument only when one is chosen. For example, group 5 with no
    ''' pattern gives "sp_ConsultarGrupoPatron 5", and with pattern 3 it gives
    ''' "sp_ConsultarGrupoPatron 5,3".
    ''' </summary>
    Private Sub llenagrid()
        Dim clsdatos As New clsComplejo
        Dim vssql As String
        Dim dr As DataRow
        Dim clsclassCatalogos As New ClassCatalogos
        Try
            PnPais.Visible = False
            Me.Text = "Parametros de Grupo"

            PnPais.Visible = True
            If CMBGrupo.SelectedIndex > -1 Then
                vssql = "sp_ConsultarGrupoPatron " & CMBGrupo.SelectedValue & IIf(cboPatron.SelectedIndex = -1, "", "," & cboPatron.SelectedValue)
                With clsclassCatalogos
                    .LlenaGrid(vssql, GridMaster)
                    ' Columns 0 to 4 are addressed by index, so the result needs at least five
                    ' columns. A shorter result throws, and the Catch shows the error. Hidden
                    ' columns keep their values.
                    GridMaster.Splits(0).DisplayColumns(0).AutoSize()
                    GridMaster.Splits(0).DisplayColumns(1).AutoSize()
                    GridMaster.Splits(0).DisplayColumns(2).AutoSize()
                    GridMaster.Splits(0).DisplayColumns(3).AutoSize()
                    GridMaster.Splits(0).DisplayColumns(4).AutoSize()
                    GridMaster.Splits(0).DisplayColumns(0).Visible = False
                    GridMaster.Splits(0).DisplayColumns(2).Visible = False
                End With
            Else
                GridMaster.ClearFields()
                GridMaster.Refresh()
            End If
            
        Catch ex As Exception
            MessageBox.Show("Error al cargar los Datos" & ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub CMBGrupo_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' CMBGrupo is reset before llenagrid runs, so the final call empties the grid rather than
    ''' reloading it.
    ''' </summary>
    Private Sub limpiar()

        txtClave.Text = ""
        cboParamRango.SelectedIndex = -1
        CMBGrupo.SelectedIndex = -1
        cboPatron.SelectedIndex = -1
        txtValor.Text = ""
        blnuevo = False
        llenagrid()
    End Sub

    ''' <summary>
    ''' FindString matches the start of an item's text, so the first parameter whose text begins
    ''' with the cell value is selected. If none matches, the handler exits silently. The fields are
    ''' enabled even when the value query returns no row, but blnuevo is set only when a row comes
    ''' back.
    ''' </summary>
    Private Sub GridMaster_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaster.DoubleClick


        If lbDemo Then
            Exit Sub
        End If
        Dim clsdatos As New clsComplejo
        Dim vsSql As String = ""
        Dim dr As DataRow
        Try
            Dim vlParam As String = GridMaster.Columns("Parametro").Value
            Dim vnIndice As Integer = cboParamRango.FindString(vlParam)
            If vnIndice = -1 Then Exit Sub
            cboParamRango.SelectedIndex = vnIndice
            vsSql = "sp_ConsultarValorDeGpoPatron " & GridMaster.Columns("IdGrupoRiesgo").Value & "," & GridMaster.Columns("idParametro").Value
            clsdatos = New clsComplejo
            clsdatos.fdtDataSet(vsSql)
            If clsdatos.ds.Tables(0).Rows.Count <> 0 Then
                dr = clsdatos.ds.Tables(0).Rows(0)
                txtValor.Text = dr("valor").ToString
                cboParamRango.SelectedValue = dr("IdParametro")
                blnuevo = True
            End If

            txtValor.Enabled = True
            cboParamRango.Enabled = True
            txtClave.Enabled = False
            txtValor.Focus()
        Catch ex As Exception
            MessageBox.Show("Error al cargar Registro" & ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub BntSalie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BntSalie.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks the group, then the parameter, then the value, focusing the first field that fails
    ''' and stopping there.
    ''' </summary>
    Private Sub BtnAlta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAlta.Click
        Dim clsdatos As New clsComplejo
        Dim vsSql As String
        Dim clsutils As New ClassMyUtils
        Dim vnCodigo As Long
        Dim clsValidaGrupo As New clsComplejo

        If lbDemo Then
            Exit Sub
        End If

        txtClave.Enabled = True

        Try

            If CMBGrupo.SelectedIndex = -1 Then
                MessageBox.Show("Es Necesario Seleccionar un grupo ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                CMBGrupo.Focus()
                Exit Sub
            End If

            If cboParamRango.Text = "" Or cboParamRango.SelectedIndex = -1 Then
                MessageBox.Show("Es Necesario Seleccionar un Parametro ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                cboParamRango.Focus()
                Exit Sub
            End If

            If txtValor.Text = "" Then
                MessageBox.Show("Es Necesario Introducir el Valor para el parametro ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtValor.Focus()
                Exit Sub
            End If

            ' Accepts digits with at most one dot, such as "12.5", ".5" or "7.", and rejects
            ' "1.2.3" or "-4". It would also accept an empty string, which is why the empty check
            ' comes first. Pasted text does not pass through the KeyPress filter, so this check is
            ' still needed.
            If Not System.Text.RegularExpressions.Regex.IsMatch(txtValor.Text, "^[0-9]*\.?[0-9]*$") Then
                MessageBox.Show("El Valor para el parametro debe ser numerico ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtValor.Focus()
                Exit Sub
            End If


            Dim lnIdPatron As Integer

            ' If the parameter lookup returns no rows, Rows(0) throws and the Catch reports it.
            vsSql = "sp_ConsultaParametros " & cboParamRango.SelectedValue
            clsdatos = New clsComplejo

            clsdatos.fdtDataSetTabla(vsSql)

            lnIdPatron = clsdatos.ds.Tables(0).Rows(0).Item(2)

            ' The value text goes into the call unquoted as a number. For example, group 5,
            ' parameter 12 and value "3.5" give "sp_CargarGrupoRiego 5,12,3.5".
            vsSql = "sp_CargarGrupoRiego " & CMBGrupo.SelectedValue & "," & cboParamRango.SelectedValue & "," & txtValor.Text
            clsdatos = New clsComplejo
            clsdatos.sbInserta(vsSql)

            blnuevo = True

            ' Group and pattern stay selected, so llenagrid reloads the same group with the new
            ' entry.
            cboParamRango.SelectedIndex = -1
            txtValor.Text = ""
            llenagrid()
            MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show("Error al grabar Datos" & ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    Private Sub BtnLimpiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLimpiar.Click
        limpiar()
    End Sub

    ''' <summary>
    ''' Requires blnuevo and a selected parameter. It then looks up that parameter's IDPatron and
    ''' deletes by group, pattern and parameter.
    ''' </summary>
    Private Sub BtnBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBorrar.Click
        Dim clsdatos As New clsComplejo
        Dim vsSql As String
        Dim clsutils As New ClassMyUtils
        Dim vnCodigo As Long
        Dim clsValidaGrupo As New clsComplejo

        If lbDemo Then
            Exit Sub
        End If

        txtClave.Enabled = True
        Dim lnIdPatron As Integer

        Try

            If Not blnuevo Then
                MessageBox.Show("Es necesario seleccionar un registro", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If


            If cboParamRango.Text = "" Or cboParamRango.SelectedIndex = -1 Then
                MessageBox.Show("Es Necesario Seleccionar  el Parametro ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            vsSql = "sp_ConsultaParametros " & cboParamRango.SelectedValue
            clsdatos = New clsComplejo
            clsdatos.fdtDataSetTabla(vsSql)
            lnIdPatron = clsdatos.ds.Tables(0).Rows(0)("IDPatron")

            ' For example, group 5, pattern 3 and parameter 12 give "sp_EliminarGrupoPatron
            ' 5,3,12". The call must be built before limpiar clears the combos.
            vsSql = "sp_EliminarGrupoPatron " & CMBGrupo.SelectedValue & "," & lnIdPatron & "," & cboParamRango.SelectedValue

            clsdatos = New clsComplejo
            clsdatos.sbInserta(vsSql)

            blnuevo = False

            ' limpiar resets CMBGrupo, so the llenagrid call that follows clears the grid.
            limpiar()

            clsutils.RT_Auditoria(varUsuario, 41, 1, "ELIMINACION DE GRUPO PATRON " & clsVaribles.lsValAnt)

            llenagrid()
            MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show("Error al cargar los Datos" & ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Runs only when the closed drop-down has a selected value. It clears the parameter, reloads
    ''' the grid and enables deletion.
    ''' </summary>
    Private Sub CMBGrupo_DropDownClosed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMBGrupo.DropDownClosed
        If CMBGrupo.SelectedValue <> Nothing Then
            txtClave.Text = ""
            cboParamRango.SelectedIndex = -1
            llenagrid()
            blnuevo = True
        End If
    End Sub

    ''' <summary>
    ''' Uses ASCII codes: 46 is the dot, 8 is backspace and 48 to 57 are the digits. Only digits,
    ''' backspace and a single dot get through. A dot is rejected once the text already contains
    ''' one.
    ''' </summary>
    Private Sub txtValor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValor.KeyPress
        If Asc(e.KeyChar) = 46 And InStr(txtValor.Text, ".") > 0 Then
            e.Handled = True
        Else
            If Asc(e.KeyChar) = 8 Then Exit Sub
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) And Asc(e.KeyChar) <> 46 Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reloads only when both a group and a pattern are selected. When limpiar sets the pattern to
    ''' -1, this handler exits without querying.
    ''' </summary>
    Private Sub cboPatron_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPatron.SelectedIndexChanged
        If CMBGrupo.SelectedIndex = -1 Or cboPatron.SelectedIndex = -1 Then Exit Sub
        txtClave.Text = ""
        cboParamRango.SelectedIndex = -1
        llenagrid()
    End Sub
End Class
