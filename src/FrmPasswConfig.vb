''' <summary>
''' Windows form that reads and edits the password settings kept in the ConfigPassw table through
''' clsComplejo. On load it queries the table and, when exactly one row comes back, shows its day
''' counts in TextBox2, TextBox3 and TextBox4. The cboInserta click compares TextBox3 with TextBox2
''' and, when the check passes, writes TextBox2 and TextBox4 back in one UPDATE. The KeyPress
''' handlers attached to TextBox2, TextBox3 and TextBox4 pass each keystroke through ValidaCampos.
''' Every handler that calls clsComplejo creates its own instance, so no connection or state is
''' shared between handlers.
''' </summary>
Public Class FrmPasswConfig

    ''' <summary>
    ''' The check comes before the save: if TextBox3 holds the larger number, a message box is shown
    ''' and nothing is written; otherwise the UPDATE runs and a confirmation follows. Example:
    ''' TextBox2 "30" with TextBox3 "5" saves, while TextBox3 "45" is stopped because 45 &gt; 30.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboInserta.Click


        Dim clsComplejoMelvevelSQL As New clsComplejo
        Dim sSQLUpdate As String
        Dim i As Integer = 0

        ' Val reads only the leading number and gives 0 for empty text, so a blank TextBox3 counts
        ' as 0 and passes whenever TextBox2 is 0 or more.
        If Val(TextBox3.Text) > Val(TextBox2.Text) Then
            MsgBox("el valor de cambio de PassWord no puede ser MENOR a los Días de expiración de contraseña ")
        Else
            ' With no WHERE clause the statement sets these columns on every row of ConfigPassw.
            ' TextBox3 takes part only in the comparison above and is not written.
            sSQLUpdate = "UPDATE ConfigPassw SET "
            ' CInt(Val(...)) turns the text into a whole number before it is joined into the SQL;
            ' for example "12abc" gives 12 and "7.5" gives 8. A number beyond the Integer range
            ' makes CInt throw before anything is sent.
            sSQLUpdate = sSQLUpdate & "DiasCambiaContrasena=" & CInt(Val(TextBox2.Text)) & ","
            sSQLUpdate = sSQLUpdate & "DiasBloqueaUsuario=" & CInt(Val(TextBox4.Text))
            ' The success message below appears whenever sbGuardaModifica returns without
            ' throwing.
            clsComplejoMelvevelSQL.sbGuardaModifica(sSQLUpdate)
            MessageBox.Show("Registro Actualizado correctamente.", "Password", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim clsMelvevelSQL As New clsComplejo
        e.KeyChar = clsMelvevelSQL.ValidaCampos("numeros", e.KeyChar)
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' The typed character is replaced by what ValidaCampos returns for the "numeros" mode, so that
    ''' call decides which keys reach the box.
    ''' </summary>
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        Dim clsMelvevelSQL As New clsComplejo
        e.KeyChar = clsMelvevelSQL.ValidaCampos("numeros", e.KeyChar)
    End Sub


    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged

    End Sub



    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress
        Dim clsMelvevelSQL As New clsComplejo
        e.KeyChar = clsMelvevelSQL.ValidaCampos("numeros", e.KeyChar)
    End Sub

    Private Sub TextBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress
        Dim clsMelvevelSQL As New clsComplejo
        e.KeyChar = clsMelvevelSQL.ValidaCampos("numeros", e.KeyChar)
    End Sub

    Private Sub TextBox5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim clsMelvevelSQL As New clsComplejo
        e.KeyChar = clsMelvevelSQL.ValidaCampos("numeros", e.KeyChar)
    End Sub

    Private Sub TextBox6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim clsMelvevelSQL As New clsComplejo
        e.KeyChar = clsMelvevelSQL.ValidaCampos("numeros", e.KeyChar)
    End Sub

    Private Sub TextBox7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim clsMelvevelSQL As New clsComplejo
        e.KeyChar = clsMelvevelSQL.ValidaCampos("numeros", e.KeyChar)
    End Sub

    Private Sub TextBox8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim clsMelvevelSQL As New clsComplejo
        e.KeyChar = clsMelvevelSQL.ValidaCampos("numeros", e.KeyChar)
    End Sub

    Private Sub TextBox9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim clsMelvevelSQL As New clsComplejo
        e.KeyChar = clsMelvevelSQL.ValidaCampos("numeros", e.KeyChar)
    End Sub
    Private Sub TextBox10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim clsMelvevelSQL As New clsComplejo
        e.KeyChar = clsMelvevelSQL.ValidaCampos("numeros", e.KeyChar)
    End Sub
    Private Sub FrmPasswConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim clsComplejoMelvevelSQL As New clsComplejo
        Dim sSQLQuery As String
        sSQLQuery = "SELECT * FROM ConfigPassw"
        Dim oDtSet As DataSet = clsComplejoMelvevelSQL.fdtDataSet(sSQLQuery)
        ' Only a single-row result fills the boxes; an empty table or several rows leave them
        ' unchanged.
        If oDtSet.Tables(0).Rows.Count = 1 Then
            TextBox2.Text = oDtSet.Tables(0).Rows(0)("DiasCambiaContrasena")
            TextBox3.Text = oDtSet.Tables(0).Rows(0)("DiasPrevioExpira")
            TextBox4.Text = oDtSet.Tables(0).Rows(0)("DiasBloqueaUsuario")


        End If
    End Sub
End Class
