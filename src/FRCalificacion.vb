Imports ADODB
Imports System
''' <summary>
''' Form for rating one transaction: at load it fills the header from shared values and builds a
''' default description from the product's table, and on accept it checks the inputs, inserts a row
''' into TRANSACCIONREPORTE, writes an audit entry and closes.
''' </summary>
Public Class FRCalificacion

    Private Sub CBPatron_DropDown(sender As Object, e As EventArgs) Handles CBPatron.DropDown
        Try

            Dim strSql As String
            Dim compc As New clsComplejo

            ' Only rows with IDPATRON 4 are listed; the columns are aliased clave and nombre, the
            ' pair handed to sbLlenaCombo.
            strSql = "SELECT IDPATRON as clave,PATRON as nombre from cat_patron where IDPATRON = 4 "

            ' The fill is requested on every drop-down, not once at load.
            compc.sbLlenaCombo(strSql, CBPatron)
        Catch ex As Exception
            MessageBox.Show("Mensaje: " & ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub CBPatron_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBPatron.SelectedIndexChanged

    End Sub

    Private Sub FRCalificacion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim com As New clsComplejo

        ' Header fields are copied from shared values once, when the form loads.
        TXTNombre.Text = clsVaribles.Nombre
        TXTReferencia.Text = clsVaribles.No_Referencia
        TXTTransaccion.Text = varTransaccion


        Dim strDesc As String
        Dim DescProducto As String

        ' The description is built only when the box is empty, so text already there is kept.
        If TXTDescripcion.Text = "" Then


            ' idproducto chooses the table queried below, e.g. "11" gives DIVISAS, while "2" and
            ' "3" both give MERCADODECAPITALES.
            Select Case clsVaribles.idproducto

                Case "1"
                    DescProducto = "BANCATRADICIONAL"

                Case "2"
                    DescProducto = "MERCADODECAPITALES"

                Case "3"
                    DescProducto = "MERCADODECAPITALES"

                Case "4"
                    DescProducto = "SOCIEDADESDEINVERSION"

                Case "11"
                    DescProducto = "DIVISAS"

                Case "8"
                    DescProducto = "CREDITO"

                Case "7"
                    DescProducto = "BANCAINTERNACIONAL"

            End Select

            ' DescProducto is spliced in as the FROM table, so each chosen table must carry the
            ' idtipooperacion, IdInstrumentoMonetario, monto and idtransaccion columns used by the
            ' joins and filter.
            strDesc = "SELECT i.Nombre, t.tipooperacion as nombretipooperacion,c.monto,c.fecha,I.IdInstrumentoMonetario  FROM " & DescProducto & " c "
            strDesc = strDesc & " inner join cat_tipooperacion t on t.idtipooperacion = c.idtipooperacion "
            strDesc = strDesc & "  inner join cat_instrumentomonetario i on i.IdInstrumentoMonetario =  c.IdInstrumentoMonetario"
            strDesc = strDesc & "  WHERE idtransaccion = '" & varTransaccion & "'"

            com.fdtDataSet(strDesc)

            Dim nota As String


            ' Only the first returned row feeds the note, e.g. operation "Deposito", instrument
            ' "Efectivo", amount 500 give "Deposito en Efectivo  por 500".
            If com.ds.Tables(0).Rows.Count = 0 Then
            Else
                nota = com.ds.Tables(0).Rows(0).Item("nombretipooperacion").ToString & " en " & com.ds.Tables(0).Rows(0).Item("Nombre").ToString & "  por " & com.ds.Tables(0).Rows(0).Item("monto").ToString
            End If
            TXTDescripcion.Text = nota
        End If

    End Sub

    Private Sub CBEstatus_DropDown(sender As Object, e As EventArgs) Handles CBEstatus.DropDown
        Try

            Dim strSql As String
            Dim compc As New clsComplejo

            ' The status list comes from a stored procedure name passed through the same fill
            ' helper, not from inline SQL.
            strSql = "spLlenaComboEstatusTransacciones"
            compc.sbLlenaCombo(strSql, CBEstatus)
        Catch ex As Exception
            MessageBox.Show("Error CBO2Plaza_DropDown: " & ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    Private Sub CBEstatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBEstatus.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Pattern, status, description and reason are checked in that order; the first empty one is
    ''' reported and nothing else runs. Otherwise ids are resolved, the row is inserted, the audit
    ''' is written, the report form's button is clicked and this form closes.
    ''' </summary>
    Private Sub BTAceptar_Click(sender As Object, e As EventArgs) Handles BTAceptar.Click
        Dim strSql As String
        Dim com3 As New clsComplejo
        Dim varIdproducto As Long
        Dim formreporte As New FrmNewInsuales
        Try

            Dim idproductoreal As String
            Dim IDpatron As Long
            Dim IDtipoalarma As Long

            Dim idsubproducto As Integer

            If CBPatron.Text = "" Then
                MessageBox.Show("Es necesario el patrón para reportar ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Else
                If CBEstatus.Text = "" Then

                    MessageBox.Show("Es necesario el estatus para reportar ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)

                Else

                    If TXTDescripcion.Text = "" Then
                        MessageBox.Show("Es necesaria la descripción para reportar ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    Else

                        If TXTRazon.Text = "" Then
                            MessageBox.Show("Es necesaria la razón para reportar ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)

                        Else
                            ' Product id is looked up by name, pattern id by the selected text
                            ' with quotes doubled, and subproduct id from the table named by
                            ' strProdFraccionada for this transaction.
                            idproductoreal = com3.BuscaValores("isnull(idproducto,0)", "cat_producto", "producto = '" & strProdFraccionada & "'")
                            IDpatron = com3.BuscaValores("isnull(idpatron,0)", "cat_patron", "patron = '" & CBPatron.Text.Replace("'", "''") & "'")
                            idsubproducto = com3.BuscaValores("idsubproducto", strProdFraccionada, " idtransaccion = " & varTransaccion)
                            strSql = "INSERT INTO TRANSACCIONREPORTE  (idtransaccion, idproducto, IDSUBPRODUCTO, IDPATRON, IDTIPOALARMA, "
                            strSql = strSql & "IDESTATUSALARMA, FECHA, NOTA, RAZON, FECHADETECCION) VALUES ( "
                            ' Values follow the column order above; IDTIPOALARMA is fixed at 2,
                            ' and IDESTATUSALARMA takes the combo's SelectedValue, not its text.
                            strSql = strSql & varTransaccion & ", " & idproductoreal & ", " & idsubproducto & ", "
                            strSql = strSql & IDpatron & ", 2, " & Me.CBEstatus.SelectedValue & ", "
                            ' FECHA is written as year-month-day with month and day zero-padded,
                            ' so month 3 and day 5 become "03" and "05".
                            strSql = strSql & "'" & Year(CDate(varFecha)) & "-" & Month(CDate(varFecha)).ToString("00") & "-" & DateAndTime.Day(CDate(varFecha)).ToString("00") & "', "
                            ' Single quotes are doubled so user text stays inside its string
                            ' literal.
                            strSql = strSql & "'" & TXTDescripcion.Text.Replace("'", "''") & "', "
                            strSql = strSql & "'" & TXTRazon.Text.Replace("'", "''") & "', "
                            ' FECHADETECCION is today's date, converted by SQL Server with style
                            ' 112, which reads yyyymmdd text.
                            strSql = strSql & "convert(datetime,'" & com3.ObtenFecha(Now.Date, "yyyymmdd") & "',112))"

                            com3.sbInserta(strSql)

                            com3 = New clsComplejo

                            MessageBox.Show("Operación satisfactoria ", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)

                            Dim utilMyAu As ClassMyUtils = New ClassMyUtils
                            ' The audit text repeats the saved values in readable form, with the
                            ' detection date in day/month/year order.
                            Dim strccAuditoria As String = "Calificacion de la transaccion : idtransaccion: " & varTransaccion & ",Producto:" & strProdFraccionada & ", Patron:" & CBPatron.Text & ",Estatus: " & CBEstatus.Text & ",Fecha: " & varFecha & ",Nota: " & TXTDescripcion.Text & ",Razon: " & TXTRazon.Text & ",Fecha Deteccion. " & com3.ObtenFecha(Now.Date, "dd/mm/yyyy")
                            utilMyAu.RT_Auditoria(varUsuario, 112, 1, strccAuditoria)

                            ' formreporte is the instance created at the top of this method; its
                            ' consult button's click handler is fired programmatically.
                            formreporte.BTConsultar.PerformClick()

                            Me.Close()

                        End If

                    End If

                End If
            End If

        Catch ex As Exception
            ' An exception in a lookup, the insert or the audit lands here, and the form stays
            ' open because Close is not reached.
            MessageBox.Show("Error BTAceptar_Click: " & ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub


    Private Sub GroupBox1_Enter(sender As Object, e As EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub CHKr24_CheckedChanged(sender As Object, e As EventArgs) Handles CHKr24.CheckedChanged
        ' Static keeps the last user description between calls, so unchecking the box can restore
        ' it.
        Static strNota As String

        ' The save is skipped while the box holds the fixed text, so toggling twice never replaces
        ' the saved note with "Reporte de 24 horas".
        If TXTDescripcion.Text <> "Reporte de 24 horas" Then
            strNota = TXTDescripcion.Text.Trim
        End If

        If CHKr24.Checked = True Then
            TXTDescripcion.Text = "Reporte de 24 horas"
        Else
            TXTDescripcion.Text = strNota
        End If

    End Sub

    Private Sub BtSalir_Click(sender As Object, e As EventArgs) Handles BtSalir.Click
        Me.Close()
    End Sub

End Class
