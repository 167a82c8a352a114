''' <summary>
''' Values of the logged-in session that Login sets: user, machine, connection text and the
''' HIT review roles of the profile.
''' </summary>
Public Class VariablesGlobales
    Public Shared gblUsuario As String
    Public Shared gblMaquina As String
    Public Shared gblIdUsuario As Integer
    Public Shared gblA24Hrs As Integer
    Public Shared strConnection As String
    Public Shared breview As Boolean
    Public Shared bcompli As Boolean

    ''' <summary>
    ''' Checks the controls whose Tag names an officer column with the rules of
    ''' FrmFuncionario.ValidaCampos. Each failure comes back with the label of its control
    ''' (lbl + the name without its prefix), so the screen can mark it.
    ''' </summary>
    Public Shared Function validarFuncionario(ByVal controles As List(Of Control), ByVal todos As List(Of Control)) As List(Of elementoLista)
        Dim lista As New List(Of elementoLista)
        For Each ctrl As Control In controles
            Dim vacio As Boolean = Trim(ctrl.Text) = "" OrElse (TypeOf ctrl Is ComboBox AndAlso CType(ctrl, ComboBox).SelectedIndex < 0)
            Dim mensaje As String = ""
            Select Case UCase(CStr(ctrl.Tag))
                Case "NOMBRE", "APELLIDOPATERNO", "APELLIDOMATERNO", "NOEMPLEADO", "IDSUCURSAL", "IDESTADO", "IDNACIONALIDAD"
                    If vacio Then mensaje = "Es Necesario Introducir "
                Case "CP"
                    If Not vacio AndAlso (Not IsNumeric(ctrl.Text) OrElse ctrl.Text.Length <> 5) Then mensaje = "Debe ser un número de 5 digitos: "
            End Select
            If mensaje <> "" Then
                Dim etiqueta As Control = todos.Find(Function(c) c.Name = "lbl" & Mid(ctrl.Name, 4))
                If etiqueta Is Nothing Then etiqueta = ctrl
                lista.Add(New elementoLista With {.Orden = ctrl.TabIndex, .Mensaje = mensaje & etiqueta.Text.TrimEnd(":"c, " "c), .ctrl = etiqueta})
            End If
        Next
        Return lista
    End Function
End Class
