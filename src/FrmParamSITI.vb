' Edits the settings stored in the PARAMETROSSITI table: two numeric keys and three folder paths.
' On load, the first row of that table (if there is one) fills the text boxes. The three browse
' buttons share one FolderBrowser dialog and copy the chosen folder into their own path box.
' Saving checks that both keys parse as Long, then queries the table again and runs an UPDATE when
' rows exist or an INSERT when it is empty, so saves after the first change the existing rows
' instead of adding new ones.
Imports ADODB
Imports System.Data.SqlClient

Public Class FrmParamSITI

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub OpenFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)

    End Sub

    Private Sub FrmParamSITI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Dim db As New clsComplejo
            Dim strsql As String
            Dim resp As New ClassMyUtils
            strsql = "SELECT * FROM PARAMETROSSITI"
            db.fdtDataSet(strsql)
            ' Only row 0 is read; an empty table leaves the boxes with their designer values. The
            ' second ISNull argument is 0 for the keys and an empty string for the paths.
            If db.ds.Tables(0).Rows.Count <> 0 Then

                TXTOrganismo.Text = resp.ISNull(db.ds.Tables(0).Rows(0)("ClaveOrganismo"), 0)
                TXTIns.Text = resp.ISNull(db.ds.Tables(0).Rows(0)("Claveins"), 0)
                TXTRutaRelevantes.Text = resp.ISNull(db.ds.Tables(0).Rows(0)("rutarelevantes"), "")
                TXTRutaInu.Text = resp.ISNull(db.ds.Tables(0).Rows(0)("rutainusuales"), "")
                TXTRutaPre.Text = resp.ISNull(db.ds.Tables(0).Rows(0)("rutapreocupantes"), "")

            End If
        Catch ex As Exception
            ' Load errors are shown in a message box, but the form stays open with whatever was
            ' filled so far.
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub BTRutaRel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTRutaRel.Click
        Try
            ' The path is copied only when the dialog returns OK; cancelling keeps the previous
            ' text.
            If FolderBrowser.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                TXTRutaRelevantes.Text = FolderBrowser.SelectedPath.ToString
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BTRutaInu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTRutaInu.Click
        If FolderBrowser.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            TXTRutaInu.Text = FolderBrowser.SelectedPath.ToString
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTPre.Click
        If FolderBrowser.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            TXTRutaPre.Text = FolderBrowser.SelectedPath.ToString
        End If
    End Sub

    Private Sub BTSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTSalir.Click
        Me.Close()
    End Sub

    Private Sub BTGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTGrabar.Click
        Dim strsql As String
        Dim db As New clsComplejo
        Try
            Dim claveOrg As Long
            Dim claveIns As Long
            ' Both keys must parse as Long; for example, "12a" fails and nothing is written. This
            ' check is what lets the key text go unquoted into the SQL below.
            If Not Long.TryParse(TXTOrganismo.Text, claveOrg) OrElse Not Long.TryParse(TXTIns.Text, claveIns) Then
                MessageBox.Show("Las claves deben ser numericas", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Reading the table again here means the UPDATE-or-INSERT choice reflects the current
            ' contents, not what was seen at load.
            strsql = "SELECT * FROM PARAMETROSSITI "
            db.fdtDataSet(strsql)

            If db.ds.Tables(0).Rows.Count <> 0 Then
                ' With no WHERE clause, these values are set on every row of the table.
                strsql = "UPDATE PARAMETROSSITI SET claveorganismo = " & TXTOrganismo.Text & ", CLAVEINS = " & TXTIns.Text & ","
                ' Single quotes in paths are doubled, so C:\it's becomes C:\it''s and the SQL
                ' string literal closes in the right place.
                strsql = strsql & " RUTARELEVANTES = '" & Replace(TXTRutaRelevantes.Text, "'", "''") & "', RUTAINUSUALES = '" & Replace(TXTRutaInu.Text, "'", "''") & "',"
                strsql = strsql & " RUTAPREOCUPANTES = '" & Replace(TXTRutaPre.Text, "'", "''") & "'"
                db.sbInserta(strsql)
            Else
                ' The INSERT runs only when the table is empty, creating the first row.
                strsql = "INSERT INTO PARAMETROSSITI (CLAVEORGANISMO,CLAVEINS,RUTARELEVANTES,RUTAINUSUALES,RUTAPREOCUPANTES )"
                strsql = strsql & " VALUES (" & TXTOrganismo.Text & "," & TXTIns.Text & ",'" & Replace(TXTRutaRelevantes.Text, "'", "''") & "',"
                strsql = strsql & "'" & Replace(TXTRutaInu.Text, "'", "''") & "','" & Replace(TXTRutaPre.Text, "'", "''") & "')"
                db.sbInserta(strsql)
            End If

        Catch ex As Exception
            ' Errors from the query or from either statement are reported; a successful save shows
            ' no message.
            MessageBox.Show(ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub
End Class
