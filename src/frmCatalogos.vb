''' <summary>
''' Maintains catalog entries grouped by the selection in CMBGrupo. Choosing a group loads its
''' entries into GridMaster, double-clicking a row loads that entry into the edit fields, and the
''' add and delete buttons each build one call to spGrabaCatalogos and then clear and reload the
''' form. The grid is loaded only through llenagrid, which does nothing until blcarga is cleared at
''' the end of loading. blnuevo is shared by the handlers and must be True before a delete runs.
''' </summary>
Public Class frmCatalogos
    ''' <summary>
    ''' Turned on by a group change, a row double-click or an add, and turned off by limpiar and
    ''' after a delete; BtnBorrar refuses to run while it is False.
    ''' </summary>
    Dim blnuevo As Boolean = True
    ''' <summary>
    ''' Stays True while the form loads, so selection events raised as the combo is filled return
    ''' from llenagrid without querying.
    ''' </summary>
    Dim blcarga As Boolean = True
   
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Dim obtiene As New clsComplejo
        Dim x As New ClassCatalogos

        ' In demo mode the method returns before blcarga is cleared, so llenagrid never loads a
        ' grid for the life of the form.
        If clsVaribles.lbDemo Then
            Exit Sub
        End If


        PnPais.Visible = False
        PnPais.Visible = True
        obtiene = New clsComplejo
        obtiene.sbLlenaCombo("spCargaCatalogo", CMBGrupo)
        ' No group is selected at first, so the grid stays empty until the user picks one.
        CMBGrupo.SelectedIndex = -1
        blcarga = False

    End Sub
    Private Sub llenagrid()
        Dim Sql As String
        Dim obtiene As New clsComplejo
        Dim x As New ClassCatalogos

        Try
            ' The panel is hidden first and shown again only once the load guard and the catch are
            ' passed.
            PnPais.Visible = False

            If blcarga = True Then
                Exit Sub
            End If


            PnPais.Visible = True

            If Me.CMBGrupo.Text <> "" Then
                ' Gives a command such as "spConcatalogo 5" for a group whose value is 5.
                Sql = " spConcatalogo " & CLng(Me.CMBGrupo.SelectedValue)
                x.LlenaGrid(Sql, Me.GridMaster)

                ' Only group 14 lets the user type the clave; the same rule is repeated when a row
                ' is loaded and when saving.
                If Me.CMBGrupo.SelectedValue = 14 Then
                    txtClave.Enabled = True
                    txtClave.ReadOnly = False
                Else
                    txtClave.Enabled = False
                    txtClave.ReadOnly = True

                End If


            End If


        Catch ex As Exception
            MessageBox.Show("Error al cargar los Datos" & ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub CMBGrupo_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMBGrupo.SelectedValueChanged

        llenagrid()

        blnuevo = True

        Me.Text = "Mantenimiento Catalogo de " & Me.CMBGrupo.Text

    End Sub
    ''' <summary>
    ''' Clears the edit fields and sets blnuevo to False, so a delete needs a fresh row selection,
    ''' then reloads the current group's grid.
    ''' </summary>
    Private Sub limpiar()

        txtClave.Text = ""
        cboParamRango.SelectedIndex = -1
        txtValor.Text = ""
        blnuevo = False
        llenagrid()

    End Sub
    Private Sub GridMaster_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaster.DoubleClick
        If clsVaribles.lbDemo Then
            Exit Sub
        End If

        Dim da As New clsComplejo
        Dim sql As String = ""

        Try

            ' With group 5 and a selected row whose id column is 12, this gives
            ' "spConcatalogoOpcion 5,12".
            sql = "spConcatalogoOpcion " & CLng(CMBGrupo.SelectedValue) & "," & CLng(GridMaster.Columns("id").Value)
            da = New clsComplejo
            da.fdtDataSet(sql)

            ' If the query returns no rows, the fields keep their old text, though they are still
            ' enabled below.
            If da.ds.Tables(0).Rows.Count <> 0 Then
                With da.ds.Tables(0).Rows(0)
                    txtValor.Text = .Item("descripcion").ToString
                    txtClave.Text = .Item("id")

                    ' Groups 1 and 2 hide the active checkbox; every other group shows it and sets
                    ' it from the Estatus column.
                    If CMBGrupo.SelectedValue = 1 Or CMBGrupo.SelectedValue = 2 Then
                        chkActivo.Visible = False
                    Else
                        chkActivo.Visible = True
                        chkActivo.Enabled = True
                        chkActivo.Checked = .Item("Estatus")
                    End If
                    blnuevo = True

                End With
            End If
            txtValor.Enabled = True
            cboParamRango.Enabled = True

            If CMBGrupo.SelectedValue = 14 Then
                txtClave.Enabled = True
                txtClave.ReadOnly = False
            Else
                txtClave.Enabled = False
                txtClave.ReadOnly = True
            End If

            txtValor.Focus()

        Catch ex As Exception
            MessageBox.Show("Error al cargar Registro" & ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    Private Sub BntSalie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BntSalie.Click
        Me.Close()
    End Sub

    Private Sub BtnAlta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAlta.Click
        Dim da As New clsComplejo
        Dim sql As String = Nothing
        Dim idchk As Integer = 0

        Dim ObtFecha As New ClassMyUtils
        Dim idfecha As Long

        Dim dato As New clsComplejo

        If clsVaribles.lbDemo Then
            Exit Sub
        End If

        txtClave.Enabled = True

        Try

            If txtValor.Text = "" Then
                MessageBox.Show("Es Necesario Introducir el Valor y/o Descripcion para el catalogo ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtValor.Focus()
                Exit Sub
            End If
            ' Group 14 requires a typed clave; other groups send 999999 when the clave is blank.
            If CMBGrupo.SelectedValue = 14 Then
                If txtClave.Text = "" Then
                    MessageBox.Show("Es Necesario Introducir el Valor de la clave para el catalogo ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    txtClave.Focus()
                    Exit Sub
                Else
                    ' Val reads only the leading number, so "12abc" gives 12 and "abc" gives 0.
                    idchk = Val(txtClave.Text)
                End If
            Else
                If txtClave.Text = "" Then
                    idchk = 999999
                Else
                    idchk = Val(txtClave.Text)
                End If
            End If
            ' Arguments in order: 'A', group, id, description, active flag, user, product/user
            ' name, machine name, date. Math.Abs(CInt(True)) is Abs(-1) = 1 and False gives 0, and
            ' each single quote in text is doubled, so O'Neil is sent as 'O''Neil'.
            sql = "spGrabaCatalogos " & "'A' , " & CLng(CMBGrupo.SelectedValue) & "," & idchk & ",'" & txtValor.Text.Replace("'", "''") & "'," & Math.Abs(CInt(chkActivo.Checked)) & "," & clsVaribles.varUsuario & _
                    ",'" & (My.Application.Info.ProductName & "/" & My.User.Name).Replace("'", "''") & "','" & My.Computer.Name.Replace("'", "''") & "','" & da.ObtenFecha(Date.Now.Date, "YYYYMMDD").Replace("'", "''") & "'"
            da = New clsComplejo
            da.sbInserta(sql)
            ' limpiar right after resets blnuevo to False, so a delete after an add needs a row to
            ' be selected again.
            blnuevo = True
            limpiar()
            llenagrid()
            MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show("Error al grabar Datos" & ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub BtnLimpiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLimpiar.Click
        limpiar()
    End Sub

    Private Sub BtnBorrar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnBorrar.Click

        Dim da As New clsComplejo
        Dim sql As String = Nothing
        Dim idchk As Integer = 0

        Dim ObtFecha As New ClassMyUtils
        Dim idfecha As Long

        Dim dato As New clsComplejo

        If clsVaribles.lbDemo Then
            Exit Sub
        End If

        txtClave.Enabled = True

        Try
            ' A row must have been double-clicked or a group chosen since the last clear,
            ' otherwise nothing is sent.
            If blnuevo = False Then
                MessageBox.Show("Es necesario seleccionar un registro", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If txtClave.Text = "" Then
                ' A blank clave sends 99999 as the id on delete.
                idchk = 99999
            Else
                idchk = Val(txtClave.Text)
            End If
            ' Same argument layout as the add command, with 'E' as the first value.
            sql = "spGrabaCatalogos " & "'E' , " & CLng(CMBGrupo.SelectedValue) & "," & idchk & ",'" & txtValor.Text.Replace("'", "''") & "'," & Math.Abs(CInt(chkActivo.Checked)) & "," & clsVaribles.varUsuario & _
                    ",'" & (My.Application.Info.ProductName & "/" & My.User.Name).Replace("'", "''") & "','" & My.Computer.Name.Replace("'", "''") & "','" & da.ObtenFecha(Date.Now.Date, "YYYYMMDD").Replace("'", "''") & "'"
            da = New clsComplejo
            da.sbInserta(sql)
            blnuevo = False
            limpiar()
            llenagrid()
            MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show("Error al cargar los Datos" & ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    Private Sub BtnImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImprimir.Click

    End Sub


    ''' <summary>
    ''' Any change of group clears the edit fields and reloads the grid through limpiar.
    ''' </summary>
    Private Sub CMBGrupo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMBGrupo.SelectedIndexChanged
        limpiar()
    End Sub

    Private Sub GridMaster_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaster.Click

    End Sub

    Private Sub txtClave_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtClave.TextChanged

    End Sub
End Class
