''' <summary>
''' Lets the user pick a month and year, turns them into that month's first and last day, runs the
''' stored procedure sp_ConsultarAcumuladoMensual through clsComplejo and shows the result in
''' DataGrid1. The Load handler fills both combos and puts placeholder text in them. The Aceptar
''' handler checks for those exact placeholder strings, so the two must stay identical. The empty
''' handlers do nothing.
''' </summary>
Public Class frmAcumuladoCliente

    Private Sub C1TrueDBGrid1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub frmAcumuladoCliente_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim mes As Integer = 0


        Dim oAcumulado As New clsComplejo


        mes = Month(Date.Now)


        ' The month number is the item index + 1, so these items must stay in calendar order.
        Me.ComboMes.Items.Add("Enero")
        Me.ComboMes.Items.Add("Febrero")
        Me.ComboMes.Items.Add("Marzo")
        Me.ComboMes.Items.Add("Abril")
        Me.ComboMes.Items.Add("Mayo")
        Me.ComboMes.Items.Add("Junio")
        Me.ComboMes.Items.Add("Julio")
        Me.ComboMes.Items.Add("Agosto")
        Me.ComboMes.Items.Add("Septiembre")
        Me.ComboMes.Items.Add("Octubre")
        Me.ComboMes.Items.Add("Noviembre")
        Me.ComboMes.Items.Add("Diciembre")


        ' Twenty-one years, from the current year back twenty, newest first.
        Me.ComboAño.Items.Add(Year(Date.Now))
        Me.ComboAño.Items.Add(Year(Date.Now) - 1)
        Me.ComboAño.Items.Add(Year(Date.Now) - 2)
        Me.ComboAño.Items.Add(Year(Date.Now) - 3)
        Me.ComboAño.Items.Add(Year(Date.Now) - 4)
        Me.ComboAño.Items.Add(Year(Date.Now) - 5)
        Me.ComboAño.Items.Add(Year(Date.Now) - 6)
        Me.ComboAño.Items.Add(Year(Date.Now) - 7)
        Me.ComboAño.Items.Add(Year(Date.Now) - 8)
        Me.ComboAño.Items.Add(Year(Date.Now) - 9)
        Me.ComboAño.Items.Add(Year(Date.Now) - 10)
        Me.ComboAño.Items.Add(Year(Date.Now) - 11)
        Me.ComboAño.Items.Add(Year(Date.Now) - 12)
        Me.ComboAño.Items.Add(Year(Date.Now) - 13)
        Me.ComboAño.Items.Add(Year(Date.Now) - 14)
        Me.ComboAño.Items.Add(Year(Date.Now) - 15)
        Me.ComboAño.Items.Add(Year(Date.Now) - 16)
        Me.ComboAño.Items.Add(Year(Date.Now) - 17)
        Me.ComboAño.Items.Add(Year(Date.Now) - 18)
        Me.ComboAño.Items.Add(Year(Date.Now) - 19)
        Me.ComboAño.Items.Add(Year(Date.Now) - 20)

        ' cmdAceptar_Click tests for these exact strings, spelling included, to detect that
        ' nothing was chosen.
        ComboMes.Text = "Seleccione Mes"
        ComboAño.Text = "Selecccione Año"

    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        Dim oAcumulado As New clsComplejo
        Dim strSelect As String
        Dim rs As ADODB.Recordset


        ' FindStringExact returns -1 for typed text that matches no month, so free text is
        ' rejected; the year is checked by asking IsDate to parse it as "year/01/01".
        If Me.ComboMes.Text = "Seleccione Mes" OrElse Me.ComboMes.FindStringExact(Me.ComboMes.Text) < 0 Then


            MsgBox("Seleccione el Mes del Proceso")

        ElseIf Me.ComboAño.Text = "Selecccione Año" OrElse Not IsDate(Me.ComboAño.Text & "/01/01") Then

            MsgBox("Seleccione el Año para el Proceso")

        Else

            Dim Fechai As String
            Dim Fechaf As String

            ' The item index gives the month number: Marzo is index 2, so the text becomes
            ' "yyyy/03/01".
            Fechai = Me.ComboAño.Text & "/" & Format(Me.ComboMes.FindStringExact(Me.ComboMes.Text) + 1, "00") & "/" & "01"
            ' Adding one month and then subtracting one day gives the month's last day, for
            ' example March 31, or February 28 or 29. CStr formats it in the local culture, so the
            ' next line rebuilds it as yyyy/MM/dd.
            Fechaf = CStr(DateAdd("d", -1, DateAdd("m", 1, Fechai)))

            Dim fecha1 As String = CStr(Year(CDate(Fechaf))) & "/" & Month(CDate(Fechaf)).ToString("00") & "/" & Microsoft.VisualBasic.DateAndTime.Day(CDate(Fechaf)).ToString("00")


            ' The three quoted arguments are a "Mes/Año" label, the start date and the end date,
            ' with single quotes doubled.
            strSelect = "sp_ConsultarAcumuladoMensual" & "  " & "'" & Replace(Me.ComboMes.Text, "'", "''") & "/" & Replace(Me.ComboAño.Text, "'", "''") & "'" & "," & "'" & Replace(Fechai, "'", "''") & "'" & "," & "'" & fecha1 & "'"

            oAcumulado = New clsComplejo
            ' The grid is unbound first, so an empty result leaves no earlier data on screen.
            Me.DataGrid1.DataSource = Nothing
            oAcumulado.fdtDataSetTabla(strSelect)

            If oAcumulado.ds.Tables(0).Rows.Count <> 0 Then
                Me.DataGrid1.SetDataBinding(oAcumulado.ds, "tabla")
            Else
                MsgBox("No existe información con este Rango Seleccionado")
            End If

        End If

    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    Private Sub ComboAño_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboAño.SelectedIndexChanged

    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click

        Me.Close()

    End Sub
End Class
