''' <summary>
''' Builds a DataView over the named table, sorted by the named field, then prompts for a value. If
''' the input is empty or an exception occurs, it shows a message and returns the incoming position
''' unchanged.
''' </summary>
Public Class clBusqueda
    Public Function buscarRegistro(ByVal prmPos As Integer, ByVal NombreDataset As String, ByVal NombreCampo As String, ByVal DS As DataSet) As Integer
        Dim strvalor As String
        Dim dv As DataView
        DS.Copy()

        Try
            dv = New DataView(DS.Tables(NombreDataset), "", NombreCampo, DataViewRowState.CurrentRows)

            strvalor = InputBox("Introduce un valor a buscar del campo: " & NombreCampo, "Buscar")

            If strvalor = "" Then
                MessageBox.Show("La búsqueda no se puede realizar", "Información del sistema", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return prmPos
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
            Return prmPos
        End Try


    End Function
End Class
