' Locks the detail form for read-only viewing and computes the quarter that follows the reported
' one. BlockControls turns off the save button and every TextBox held directly in the pages of
' four tab controls and in a fixed set of group boxes. ValidateDate reads the reported-quarter
' label and returns the next period as year, hyphen and quarter number.
Imports System.Windows.Forms

Partial Public Class FrmDetalle
    Inherits System.Windows.Forms.Form

#Region "ESTADO DE CONTROLES"
    ''' <summary>
    ''' Only the save button and TextBoxes change. Other control types stay enabled, and nothing is
    ''' re-enabled here.
    ''' </summary>
    Protected Sub BlockControls()

        Dim ctl As New Control
        btnGuardar.Enabled = False

        ' Each loop visits only the direct children of a page or group box. A TextBox inside a
        ' panel or group box nested within that container is not reached.
        For Each tbp As TabPage In Me.TabControl1.TabPages
            For Each ctl In tbp.Controls
                If TypeOf (ctl) Is TextBox Then ctl.Enabled = False
            Next
        Next

        For Each tbp As TabPage In Me.TabControl3.TabPages
            For Each ctl In tbp.Controls
                If TypeOf (ctl) Is TextBox Then ctl.Enabled = False
            Next
        Next

        For Each tbp As TabPage In Me.TabControl5.TabPages
            For Each ctl In tbp.Controls
                If TypeOf (ctl) Is TextBox Then ctl.Enabled = False
            Next
        Next

        For Each tbp As TabPage In Me.TabControl4.TabPages
            For Each ctl In tbp.Controls
                If TypeOf (ctl) Is TextBox Then ctl.Enabled = False
            Next
        Next

        ' Group boxes are listed one by one, so a TextBox in a group box not named below stays
        ' editable.
        For Each ctl In GroupBox1.Controls
            If TypeOf (ctl) Is TextBox Then ctl.Enabled = False
        Next
        For Each ctl In GroupBox2.Controls
            If TypeOf (ctl) Is TextBox Then ctl.Enabled = False
        Next

        For Each ctl In GroupBox3.Controls
            If TypeOf (ctl) Is TextBox Then ctl.Enabled = False
        Next
        For Each ctl In GroupBox4.Controls
            If TypeOf (ctl) Is TextBox Then ctl.Enabled = False
        Next
        For Each ctl In GroupBox5.Controls
            If TypeOf (ctl) Is TextBox Then ctl.Enabled = False
        Next
        For Each ctl In GroupBox6.Controls
            If TypeOf (ctl) Is TextBox Then ctl.Enabled = False
        Next
        For Each ctl In GroupBox7.Controls
            If TypeOf (ctl) Is TextBox Then ctl.Enabled = False
        Next
        For Each ctl In GroupBox8.Controls
            If TypeOf (ctl) Is TextBox Then ctl.Enabled = False
        Next
        For Each ctl In GroupBox9.Controls
            If TypeOf (ctl) Is TextBox Then ctl.Enabled = False
        Next
        For Each ctl In GroupBox10.Controls
            If TypeOf (ctl) Is TextBox Then ctl.Enabled = False
        Next
        For Each ctl In GroupBox11.Controls
            If TypeOf (ctl) Is TextBox Then ctl.Enabled = False
        Next
        For Each ctl In GroupBox12.Controls
            If TypeOf (ctl) Is TextBox Then ctl.Enabled = False
        Next

        For Each ctl In GroupBox18.Controls
            If TypeOf (ctl) Is TextBox Then ctl.Enabled = False
        Next

        For Each ctl In GroupBox23.Controls
            If TypeOf (ctl) Is TextBox Then ctl.Enabled = False
        Next

        For Each ctl In GroupBox17.Controls
            If TypeOf (ctl) Is TextBox Then ctl.Enabled = False
        Next

        For Each ctl In GroupBox13.Controls
            If TypeOf (ctl) Is TextBox Then ctl.Enabled = False
        Next

        For Each ctl In GroupBox15.Controls
            If TypeOf (ctl) Is TextBox Then ctl.Enabled = False
        Next

        For Each ctl In GroupBox22.Controls
            If TypeOf (ctl) Is TextBox Then ctl.Enabled = False
        Next

        For Each ctl In GroupBox16.Controls
            If TypeOf (ctl) Is TextBox Then ctl.Enabled = False
        Next


    End Sub

#End Region

#Region "Cambiar numeros de trimestre en periodos anteriores"
    ''' <summary>
    ''' The label text is expected to start with a four-digit year, and its sixth character after
    ''' trimming must be the quarter digit.
    ''' </summary>
    Private Function ValidateDate() As String

        Dim Trimestre As String = String.Empty
        Dim numTrimestre As String = String.Empty
        Dim numAnio As Int32

        Trimestre = Me.lblTrimestreReportado.Text.Trim
        ' This throws if the trimmed text has fewer than six characters.
        Trimestre = Trimestre.Substring(5, 1)

        ' The year comes from the untrimmed text, and Convert.ToInt32 throws if those four
        ' characters are not an integer.
        numAnio = Convert.ToInt32(Me.lblTrimestreReportado.Text.Substring(0, 4))

        ' Any digit other than 1 to 4 matches no case, so numTrimestre stays empty and the result
        ' ends with a bare hyphen.
        Select Case Trimestre
            Case "1"
                numTrimestre = "2"

            Case "2"
                numTrimestre = "3"

            Case "3"
                numTrimestre = "4"

            ' Quarter 4 rolls over into quarter 1 of the following year. For example, year Y with
            ' quarter 4 yields Y+1 with quarter 1.
            Case "4"
                numTrimestre = "1"
                numAnio = numAnio + 1

        End Select

        ' The year is joined as a plain integer, so leading zeros from the label are dropped.
        Trimestre = numAnio & "-" & numTrimestre

        Return Trimestre

    End Function
#End Region


End Class
