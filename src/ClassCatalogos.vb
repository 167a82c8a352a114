' Helper routines for catalog screens. They bind a query result to a C1TrueDBGrid with fixed
' column widths, reset the input controls of a panel, and filter a typed value by category.
' LlenaGrid relies on Classcom.fdtDataSetTabla leaving the result in Classcom.ds under the table
' name "Tabla", since that is the data member the grid binds to.
Imports C1.Win.C1TrueDBGrid

Public Class ClassCatalogos
    Public Classcom As New clsComplejo

    ''' <summary>
    ''' Widths are applied only when the grid has rows, and only to columns that exist, up to the
    ''' eighth. For example, with 3 columns the widths become 50, 160 and 50, and the remaining
    ''' checks are skipped.
    ''' </summary>
    Public Sub LlenaGrid(ByVal SQL As String, ByRef Grid As C1TrueDBGrid)
        Classcom.fdtDataSetTabla(SQL)
        Grid.SetDataBinding(Classcom.ds, "Tabla")

        If Grid.RowCount > 0 Then
            Grid.Splits(0).DisplayColumns(0).Width = 50
            If Grid.Columns.Count > 1 Then
                Grid.Splits(0).DisplayColumns(1).Width = 160
            End If
            If Grid.Columns.Count > 2 Then
                Grid.Splits(0).DisplayColumns(2).Width = 50
            End If
            If Grid.Columns.Count > 3 Then
                Grid.Splits(0).DisplayColumns(3).Width = 55
            End If
            If Grid.Columns.Count > 4 Then
                Grid.Splits(0).DisplayColumns(4).Width = 60
            End If
            If Grid.Columns.Count > 5 Then
                Grid.Splits(0).DisplayColumns(5).Width = 50
            End If
            If Grid.Columns.Count > 6 Then
                Grid.Splits(0).DisplayColumns(6).Width = 50
            End If
            If Grid.Columns.Count > 7 Then
                Grid.Splits(0).DisplayColumns(7).Width = 65
            End If

        End If
    End Sub
    ''' <summary>
    ''' Only the panel's direct children are visited, so controls inside nested containers keep
    ''' their values. Properties are set late-bound through Object, which is why the lowercase
    ''' member names still resolve.
    ''' </summary>
    Public Sub sbLimpiaControlesEsp(ByVal Forma As System.Windows.Forms.Panel)
        Dim ctl As Object
        For Each ctl In Forma.Controls
            If TypeOf ctl Is TextBox Then
                ctl.text = ""
            End If
            If TypeOf ctl Is ComboBox Then
                ctl.Selectedindex = -1
                ctl.text = ""
            End If
            If TypeOf ctl Is CheckBox Then
                ctl.Checked = False
            End If

            If TypeOf ctl Is DateTimePicker Then
                ' Date pickers are reset to the current date and time rather than emptied.
                ctl.value = Now
            End If
        Next

    End Sub

    ''' <summary>
    ''' For "NUMEROS", matched case-insensitively through UCase, strCHAR is returned unchanged when
    ''' its first character is a digit and Nothing otherwise, so "7a" comes back as is and "a7"
    ''' gives Nothing. Every other parameter, including IMPORTE and LETRAS, leaves strBusca
    ''' unassigned and returns Nothing.
    ''' </summary>
    Public Function ValidaCampos(ByVal strParam As String, ByVal strCHAR As String) As String
        Dim strBusca As String

        Select Case UCase(strParam)

            Case "NUMEROS"
                If InStr("0123456789", Mid(strCHAR, 1, 1).ToString, CompareMethod.Text) = 0 Then
                    strBusca = Nothing
                Else
                    strBusca = strCHAR
                End If
            Case "IMPORTE"
            Case "LETRAS"
            Case Else

        End Select

        Return (strBusca)

    End Function
End Class
