''' <summary>
''' Edits one stored folder path, held in row 1 of condorparametros. On load, the value is read into
''' txtRutaHit. The button lets the user pick a folder and then writes the text box back to that
''' row.
''' </summary>
Public Class frmConfigHit

    Private Sub cmdGuradar_Click(sender As System.Object, e As System.EventArgs) Handles cmdGuradar.Click
        Try
            If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                txtRutaHit.Text = FolderBrowserDialog1.SelectedPath
            End If

            Dim modif As String = Me.txtRutaHit.Text
            Dim condordbx As New clsComplejo

            ' The write happens even when the dialog is cancelled, saving whatever the text box
            ' holds. Single quotes are doubled so the path stays inside the SQL literal.
            condordbx.fnInserta("UPDATE condorparametros SET valor = '" & Replace(modif, "'", "''") & "' WHERE idcondorparametros = 1")

            condordbx = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub

    Private Sub frmConfigHit_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        llenaruta()
    End Sub
    Private Function llenaruta() As Boolean
        Try
            Dim condordbx As New clsComplejo
            Dim rsRuta As DataSet
            rsRuta = condordbx.fdtDataSet("SELECT valor FROM condorparametros WHERE idcondorparametros = 1")
            ' If row 1 is missing, Rows(0) throws, the message is shown, and the text box stays
            ' empty.
            Me.txtRutaHit.Text = rsRuta.Tables(0).Rows(0).Item(0)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function

End Class
