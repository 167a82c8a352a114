' Maintains office records: on load it fills GridMaster from spConOficinas 0 and the application
' combo from spConAplicativo. Double-clicking a row loads that office into the text boxes and
' combo through spConOficinas 3. The Alta and Baja buttons send spGrabaoficinas with 'A' or 'E'
' for the id in txtid. Each write reads the prior values first, logs an audit entry, clears the
' inputs and reloads the grid. Editing handlers return at once while lbDemo is True.
Imports C1.Win.C1TrueDBGrid
Imports System.Data.Common
Imports ADODB.Recordset
Imports ADODB
Public Class FrmOficinas

    Private lsComando As String
    Dim blnuevo As Boolean = True
    Friend WithEvents txtcompra As System.Windows.Forms.TextBox
    Dim blcarga As Boolean = True
    Dim clase As New ValidaTexto
    Dim clsfecha As clsComplejo = New clsComplejo()


    ''' <summary>
    ''' Empties the inputs after each write; once txtid is blank, a later Alta sends id 0 because
    ''' Val("") returns 0. txtcompra is left untouched.
    ''' </summary>
    Private Sub LIMPIAR()
        Me.txtNombre.Text = ""
        Me.txtid.Text = ""
        Me.txtLinea.Text = ""
        Me.cmbAplicativo.SelectedIndex = -1
        Me.cmbAplicativo.SelectedIndex = -1

    End Sub
    ''' <summary>
    ''' Toggles only txtcompra, txtid and txtLinea; the name box and combo keep their state, and
    ''' nothing changes while lbDemo is True.
    ''' </summary>
    Private Sub Habilita(ByVal Bandera As Boolean)
        If lbDemo = True Then Exit Sub
        Me.txtcompra.Enabled = Bandera
        Me.txtid.Enabled = Bandera
        Me.txtLinea.Enabled = Bandera


    End Sub
    ''' <summary>
    ''' Repeats the grid query from the Load handler so the grid reflects a write; failures are
    ''' shown in a message box and not rethrown.
    ''' </summary>
    Private Sub llenagrid()
        Dim obj As New clsComplejo
        Dim tool As New ClassCatalogos
        Dim lSQL As String
        Dim dt As DataRow
        Try

            lSQL = " spConOficinas 0"
            tool.LlenaGrid(lSQL, Me.GridMaster)
        Catch ex As Exception
            MessageBox.Show("Error al cargar llenar Grid" + ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' The grid and combo loads share one Try, so if the grid query throws, the combo is left empty
    ''' and Alta will then reject every save.
    ''' </summary>
    Private Sub FrmOficinas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim obj As New clsComplejo
        Dim tool As New ClassCatalogos
        Dim lSQL As String
        Dim dt As DataRow
        Try

            lSQL = " spConOficinas 0"
            tool.LlenaGrid(lSQL, Me.GridMaster)

            lSQL = "spConAplicativo "
            obj.sbLlenaCombo(lSQL, Me.cmbAplicativo)

        Catch ex As Exception
            MessageBox.Show("Error al cargar llenar Grid" + ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    Private Sub BntSalie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BntSalie.Click
        Me.Close()
    End Sub

    Private Sub BtnLimpiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLimpiar.Click
        LIMPIAR()

    End Sub

    ''' <summary>
    ''' Checks run in order (combo selection, non-empty name, confirmation) and each exits before
    ''' any database work.
    ''' </summary>
    Private Sub BtnAlta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAlta.Click
        Dim lSQL As String
        Dim valAnt As New ClassMyUtils
        Dim Resp As Long
        Dim obj2 As New clsComplejo


        If lbDemo = True Then Exit Sub
        Try
            If cmbAplicativo.SelectedIndex = -1 Then
                MsgBox("Moneda no válida", MsgBoxStyle.Information, "Cliente")
                Exit Sub
            End If
            If Len(txtNombre.Text) = 0 Then
                MsgBox("El Nombre no puede ser un campo sin valor", MsgBoxStyle.Information, "Cliente")
                Exit Sub
            End If

            If MsgBox("¿Desea guardar los cambios?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "ZENLERIO Cliente") = MsgBoxResult.No Then Exit Sub
            ' Prior values are fetched before the write so the audit text can show old and new
            ' values side by side.
            lsValAnt = valAnt.FnObtenValAnterior("SpConValoresAnteriores 18," & Val(txtid.Text))

            ' Blank prior values (after Trim) give action code 2, anything else gives 4; the code
            ' is passed to RT_Auditoria.
            If Len(Trim(lsValAnt)) = 0 Then
                Resp = 2
            Else
                Resp = 4
            End If

            ' Quotes in text fields are doubled, so a name containing one apostrophe is sent with
            ' two, while the combo's SelectedValue is appended unquoted.
            lSQL = "spGrabaoficinas 'A'," & Val(txtid.Text) & " ,'" & txtNombre.Text.Replace("'", "''") & "','" & _
                   txtLinea.Text.Replace("'", "''") & "'," & cmbAplicativo.SelectedValue & ""
            obj2 = New clsComplejo
            obj2.sbInserta(lSQL)
            ' The audit reads the controls before LIMPIAR clears them; moving LIMPIAR above this
            ' line would log empty new values.
            valAnt.RT_Auditoria(varUsuario, Resp, 1, lsValAnt & " | Valores Nuevos: " & "IdOficina = " & txtid.Text & " Nombre = " & txtNombre.Text & ", " & "Aplicativo VELDAZO: " & cmbAplicativo.Text & ", " & "Linea de Negocio: " & txtLinea.Text)
            LIMPIAR()
            llenagrid()
            MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show("Error al grabar Datos" + ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Only a non-empty txtid is required; a non-numeric id becomes 0 through Val.
    ''' </summary>
    Private Sub Btnbaja_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnbaja.Click


        Dim lSQL As String
        Dim valAnt As New ClassMyUtils
        Dim obj2 As New clsComplejo
        Dim Resp As Long


        If lbDemo = True Then Exit Sub
        clsfecha = New clsComplejo
        Try
            If txtid.Text = "" Then
                MessageBox.Show("Es Necesario seleccionar el tipo de Moneda ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Exit Sub
            End If
            If MsgBox("¿Desea Eliminar el registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "ZENLERIO Cliente") = MsgBoxResult.No Then Exit Sub

            lsValAnt = valAnt.FnObtenValAnterior("SpConValoresAnteriores 18," & Val(txtid.Text))

            lSQL = "spGrabaoficinas 'E'," & Val(txtid.Text)

            obj2 = New clsComplejo
            obj2.sbInserta(lSQL)
            blnuevo = False
            ' Deletions are audited with action code 3, using the field values still on screen.
            valAnt.RT_Auditoria(varUsuario, 3, 1, lsValAnt & " | Valores Nuevos: " & "IdOficina = " & txtid.Text & " Nombre = " & txtNombre.Text & ", " & "Aplicativo VELDAZO: " & cmbAplicativo.Text & ", " & "Linea de Negocio: " & txtLinea.Text)
            LIMPIAR()
            llenagrid()
            MessageBox.Show("Operacion Satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception

            MessageBox.Show("Error al cargar los Datos" + ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try
    End Sub

    Private Sub GridMaster_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaster.Click

    End Sub

    ''' <summary>
    ''' Takes the id column of the grid's current row; the combo must already be filled by the Load
    ''' handler for its SelectedValue assignment to select an item.
    ''' </summary>
    Private Sub GridMaster_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaster.DoubleClick
        If lbDemo = True Then Exit Sub
        Dim Cargar As New clsComplejo
        Dim lSQL As String = ""
        Try
            lSQL = "spConOficinas 3," & GridMaster.Columns("id").Value
            Cargar = New clsComplejo
            Cargar.fdtDataSet(lSQL)
            ' If the query returns no rows, the fields keep whatever they held before.
            If Cargar.ds.Tables(0).Rows.Count <> 0 Then
                With Cargar.ds.Tables(0).Rows(0)

                    txtLinea.Text = .Item("lineadenegocio").ToString
                    txtid.Text = .Item("Idoficina").ToString
                    txtNombre.Text = .Item("nombre").ToString
                    cmbAplicativo.SelectedValue = .Item("IdAplicativoVELDAZO")
                End With
            End If
        Catch ex As Exception
            MessageBox.Show("Error al cargar Registro" + ex.Message, "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
End Class
