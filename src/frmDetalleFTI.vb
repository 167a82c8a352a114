' Shows one record on a detail form, read-only in code: on load it runs the SPS_FTIid stored
' procedure for the current idFTI through clsComplejo.fdtDataTable and takes the first row of the
' result. Columns 1 to 78 of that row are copied in order into TextBox1 to TextBox78, with
' database nulls shown as empty text. After filling, the form checks ValidaMes and calls
' BlockControls when it is false. The only other action is the exit button, which closes the form.
Imports System
Imports System.Data
Imports Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Imports ADODB

Partial Public Class frmDetalleFTI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the boxes before checking ValidaMes. The Boolean from llenarDatos is discarded, so the
    ''' ValidaMes check and any BlockControls call happen even when loading failed and the boxes are
    ''' empty or partly filled.
    ''' </summary>
    Private Sub frmDetalleFTI_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        llenarDatos()
        If Not ValidaMes Then BlockControls()
    End Sub

    ''' <summary>
    ''' Returns True once all 78 boxes are filled. On any exception it shows a message box and
    ''' returns False. Boxes assigned before the failing step keep their new values.
    ''' </summary>
    Private Function llenarDatos() As Boolean

        Try
            Dim tDato As New clsComplejo
            ' The command text is the procedure name followed by idFTI as its argument; for
            ' example, an idFTI of 15 gives "SPS_FTIid 15".
            Dim dt As System.Data.DataTable = tDato.fdtDataTable("SPS_FTIid " & idFTI)
            ' Only the first row is used, and any further rows are ignored. An empty result makes
            ' Rows(0) throw, which goes to the Catch below with no box changed.
            Dim row As System.Data.DataRow = dt.Rows(0)

            For i As Integer = 1 To 78
                Console.Write("textbox" & i & ".Text.Trim,")
            Next

            ' Column 0 is never shown; column n always goes to TextBoxn. IIf evaluates both
            ' branches, so row.Item is read even for nulls, which is harmless because reading
            ' DBNull does not throw. The result needs at least 79 columns: with only 40, TextBox1
            ' to TextBox39 are filled, row.Item(40) throws, and TextBox40 to TextBox78 keep
            ' whatever they held.
            TextBox1.Text = IIf(IsDBNull(row.Item(1)), "", row.Item(1))
            TextBox2.Text = IIf(IsDBNull(row.Item(2)), "", row.Item(2))
            TextBox3.Text = IIf(IsDBNull(row.Item(3)), "", row.Item(3))
            TextBox4.Text = IIf(IsDBNull(row.Item(4)), "", row.Item(4))
            TextBox5.Text = IIf(IsDBNull(row.Item(5)), "", row.Item(5))
            TextBox6.Text = IIf(IsDBNull(row.Item(6)), "", row.Item(6))
            TextBox7.Text = IIf(IsDBNull(row.Item(7)), "", row.Item(7))
            TextBox8.Text = IIf(IsDBNull(row.Item(8)), "", row.Item(8))
            TextBox9.Text = IIf(IsDBNull(row.Item(9)), "", row.Item(9))
            TextBox10.Text = IIf(IsDBNull(row.Item(10)), "", row.Item(10))
            TextBox11.Text = IIf(IsDBNull(row.Item(11)), "", row.Item(11))
            TextBox12.Text = IIf(IsDBNull(row.Item(12)), "", row.Item(12))
            TextBox13.Text = IIf(IsDBNull(row.Item(13)), "", row.Item(13))
            TextBox14.Text = IIf(IsDBNull(row.Item(14)), "", row.Item(14))
            TextBox15.Text = IIf(IsDBNull(row.Item(15)), "", row.Item(15))
            TextBox16.Text = IIf(IsDBNull(row.Item(16)), "", row.Item(16))
            TextBox17.Text = IIf(IsDBNull(row.Item(17)), "", row.Item(17))
            TextBox18.Text = IIf(IsDBNull(row.Item(18)), "", row.Item(18))
            TextBox19.Text = IIf(IsDBNull(row.Item(19)), "", row.Item(19))
            TextBox20.Text = IIf(IsDBNull(row.Item(20)), "", row.Item(20))
            TextBox21.Text = IIf(IsDBNull(row.Item(21)), "", row.Item(21))
            TextBox22.Text = IIf(IsDBNull(row.Item(22)), "", row.Item(22))
            TextBox23.Text = IIf(IsDBNull(row.Item(23)), "", row.Item(23))
            TextBox24.Text = IIf(IsDBNull(row.Item(24)), "", row.Item(24))
            TextBox25.Text = IIf(IsDBNull(row.Item(25)), "", row.Item(25))
            TextBox26.Text = IIf(IsDBNull(row.Item(26)), "", row.Item(26))
            TextBox27.Text = IIf(IsDBNull(row.Item(27)), "", row.Item(27))
            TextBox28.Text = IIf(IsDBNull(row.Item(28)), "", row.Item(28))
            TextBox29.Text = IIf(IsDBNull(row.Item(29)), "", row.Item(29))
            TextBox30.Text = IIf(IsDBNull(row.Item(30)), "", row.Item(30))
            TextBox31.Text = IIf(IsDBNull(row.Item(31)), "", row.Item(31))
            TextBox32.Text = IIf(IsDBNull(row.Item(32)), "", row.Item(32))
            TextBox33.Text = IIf(IsDBNull(row.Item(33)), "", row.Item(33))
            TextBox34.Text = IIf(IsDBNull(row.Item(34)), "", row.Item(34))
            TextBox35.Text = IIf(IsDBNull(row.Item(35)), "", row.Item(35))
            TextBox36.Text = IIf(IsDBNull(row.Item(36)), "", row.Item(36))
            TextBox37.Text = IIf(IsDBNull(row.Item(37)), "", row.Item(37))
            TextBox38.Text = IIf(IsDBNull(row.Item(38)), "", row.Item(38))
            TextBox39.Text = IIf(IsDBNull(row.Item(39)), "", row.Item(39))
            TextBox40.Text = IIf(IsDBNull(row.Item(40)), "", row.Item(40))
            TextBox41.Text = IIf(IsDBNull(row.Item(41)), "", row.Item(41))
            TextBox42.Text = IIf(IsDBNull(row.Item(42)), "", row.Item(42))
            TextBox43.Text = IIf(IsDBNull(row.Item(43)), "", row.Item(43))
            TextBox44.Text = IIf(IsDBNull(row.Item(44)), "", row.Item(44))
            TextBox45.Text = IIf(IsDBNull(row.Item(45)), "", row.Item(45))
            TextBox46.Text = IIf(IsDBNull(row.Item(46)), "", row.Item(46))
            TextBox47.Text = IIf(IsDBNull(row.Item(47)), "", row.Item(47))
            TextBox48.Text = IIf(IsDBNull(row.Item(48)), "", row.Item(48))
            TextBox49.Text = IIf(IsDBNull(row.Item(49)), "", row.Item(49))
            TextBox50.Text = IIf(IsDBNull(row.Item(50)), "", row.Item(50))
            TextBox51.Text = IIf(IsDBNull(row.Item(51)), "", row.Item(51))
            TextBox52.Text = IIf(IsDBNull(row.Item(52)), "", row.Item(52))
            TextBox53.Text = IIf(IsDBNull(row.Item(53)), "", row.Item(53))
            TextBox54.Text = IIf(IsDBNull(row.Item(54)), "", row.Item(54))
            TextBox55.Text = IIf(IsDBNull(row.Item(55)), "", row.Item(55))
            TextBox56.Text = IIf(IsDBNull(row.Item(56)), "", row.Item(56))
            TextBox57.Text = IIf(IsDBNull(row.Item(57)), "", row.Item(57))
            TextBox58.Text = IIf(IsDBNull(row.Item(58)), "", row.Item(58))
            TextBox59.Text = IIf(IsDBNull(row.Item(59)), "", row.Item(59))
            TextBox60.Text = IIf(IsDBNull(row.Item(60)), "", row.Item(60))
            TextBox61.Text = IIf(IsDBNull(row.Item(61)), "", row.Item(61))
            TextBox62.Text = IIf(IsDBNull(row.Item(62)), "", row.Item(62))
            TextBox63.Text = IIf(IsDBNull(row.Item(63)), "", row.Item(63))
            TextBox64.Text = IIf(IsDBNull(row.Item(64)), "", row.Item(64))
            TextBox65.Text = IIf(IsDBNull(row.Item(65)), "", row.Item(65))
            TextBox66.Text = IIf(IsDBNull(row.Item(66)), "", row.Item(66))
            TextBox67.Text = IIf(IsDBNull(row.Item(67)), "", row.Item(67))
            TextBox68.Text = IIf(IsDBNull(row.Item(68)), "", row.Item(68))
            TextBox69.Text = IIf(IsDBNull(row.Item(69)), "", row.Item(69))
            TextBox70.Text = IIf(IsDBNull(row.Item(70)), "", row.Item(70))
            TextBox71.Text = IIf(IsDBNull(row.Item(71)), "", row.Item(71))
            TextBox72.Text = IIf(IsDBNull(row.Item(72)), "", row.Item(72))
            TextBox73.Text = IIf(IsDBNull(row.Item(73)), "", row.Item(73))
            TextBox74.Text = IIf(IsDBNull(row.Item(74)), "", row.Item(74))
            TextBox75.Text = IIf(IsDBNull(row.Item(75)), "", row.Item(75))
            TextBox76.Text = IIf(IsDBNull(row.Item(76)), "", row.Item(76))
            TextBox77.Text = IIf(IsDBNull(row.Item(77)), "", row.Item(77))
            ' Column 78 is the highest index read; any extra columns in the result are not
            ' displayed.
            TextBox78.Text = IIf(IsDBNull(row.Item(78)), "", row.Item(78))
            Return True

        Catch ex As Exception
            ' The exception text is appended to the fixed Spanish prefix with no separator space.
            ' Informational style is used even though this reports a failure.
            MsgBox("Error al cargar los datos:" & ex.Message, MsgBoxStyle.Information, "Aviso")
            Return False
        End Try
    End Function
   
    ''' <summary>
    ''' Closes the form without saving, since nothing in this form writes the box contents back to
    ''' the database.
    ''' </summary>
    Private Sub cmdSalir_Click(sender As System.Object, e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

End Class
