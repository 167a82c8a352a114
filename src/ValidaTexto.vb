' Validation helpers for Windows Forms input. Two methods reject an empty TextBox or ComboBox by
' showing a message and moving focus to that control. A KeyPress filter limits a TextBox to
' decimal-number keystrokes, and a shared regex check tests a one-character string. The empty
' checks return Boolean, while the key filter works only by setting e.Handled.
Imports System.Text.RegularExpressions

Public Class ValidaTexto


    Public Function ValidaCadenas(ByVal CajaTexto As TextBox) As Boolean
        Try
            ' The control's Tag supplies the field label shown in the message.
            Dim Mensaje As String = CajaTexto.Tag
            If CajaTexto.Text.Length = 0 Then
                MessageBox.Show("El campo " & Mensaje & "se encuentra vacio.", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                CajaTexto.Focus()
                Return False
            End If
            Return True
        Catch ex As Exception
            ' After an exception nothing is returned, so the caller receives the Boolean default,
            ' False.
            MessageBox.Show("Error en la clase ValidaText: " & ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    Public Function ValidaCombos(ByVal Combo As ComboBox) As Boolean
        Try
            Dim Mensaje As String
            Mensaje = Combo.Name

            If Combo.Text.Length = 0 Then
                MessageBox.Show(Mensaje & " Vacio", "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Combo.Focus()
                Return False
            End If

            Return True
        Catch ex As Exception
            MessageBox.Show("Error en la clase ValidaText: " & ex.Message, "ZENLERIO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function


    Public Function NumeroDec(ByVal e As System.Windows.Forms.KeyPressEventArgs, _
                              ByVal Text As System.Windows.Forms.TextBox) As Integer

        Dim i As Integer
        Dim l As Boolean
        Dim UltimoCaracter As Integer
        Dim CantidadEnteros As Integer
        Dim CantidadDecimal As Integer

        UltimoCaracter = Len(Text.Text & e.KeyChar)
        ' Other keys are suppressed but checking continues, while control keys such as Backspace
        ' pass and end the check at once.
        If (Char.IsDigit(e.KeyChar) = True) Or (e.KeyChar = ".") Then
            e.Handled = False
        Else
            If Char.IsControl(e.KeyChar) Then
                e.Handled = False
                Exit Function
            Else
                e.Handled = True
            End If
        End If
        If Text.SelectedText <> "" Then
            If e.KeyChar = "." Then
                e.Handled = True
                Exit Function
            End If
        End If
        '*************************************************************************************'
        If (UltimoCaracter = 1) And (e.KeyChar = ".") Then
            e.Handled = True
            Exit Function
        End If
        '*************************************************************************************'
        If Text.SelectedText = "" Then
            ' The scan treats the key as appended at the end and counts every character from the
            ' first dot on; for "12.345678" plus "9", the dot and seven digits reach 8 and block
            ' the key, so six decimals are allowed, and a second dot also blocks.
            For i = 0 To UltimoCaracter - 1
                If (Text.Text & e.KeyChar).Substring(i, 1) = "." Then
                    CantidadDecimal = CantidadDecimal + 1
                    l = True 'Si existe decimal
                End If
                If l = True Then
                    CantidadEnteros = CantidadEnteros + 1
                End If
                If (CantidadEnteros >= 8) Or (CantidadDecimal >= 2) Then
                    e.Handled = True
                End If
            Next
        End If

    End Function
    Public Shared Function Istext(ByVal p_email As String) As Boolean
        ' Matches exactly one character that is neither whitespace nor one of '<>*?%!, though a
        ' lone space is then accepted separately.
        Dim expr As New Regex("^[^'<>*?%!\s]$")
        If Not expr.IsMatch(p_email) Then
            If (p_email = " ") Then
                Return True
            Else
                Return expr.IsMatch(p_email)
            End If
        Else
            Return expr.IsMatch(p_email)
        End If
    End Function
End Class
