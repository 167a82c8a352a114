Option Explicit On
Option Strict On

Namespace ScreenShot
''' <summary>
''' Walks the controls of a form, collects a text form of each input control's value, and turns the
''' result into a CDatScreenLogger.
''' </summary>
Public Class ScreenLogger
    ''' <summary>
    ''' _Datos and _i are shared by ScreenLog and the recursive BuscaControles: both append at index
    ''' _i and then advance it, so nested containers add to the same list. ScreenLog resets both
    ''' before each walk.
    ''' </summary>
    Dim _Datos() As String
    Dim _i As Integer

    Public Sub New()

    End Sub

    Public Sub ScreenLog(ByVal oPantalla As System.Windows.Forms.Form, ByVal sUsuario As String, ByVal sNomForm As String, ByVal sAccion As String)
        ' Processes queued window messages before any control is read.
        System.Windows.Forms.Application.DoEvents()

        Dim sDatos As String
        Dim sScreen As String
        Dim sSubPantalla As String
        Dim sCntls As String
        Dim dFechaAcceso As Date
        Dim sFechaAcceso As String
        Dim oitem As CDatScreenLogger
        Dim oconex As conexion
        dFechaAcceso = Now()
        sFechaAcceso = Format(dFechaAcceso, "yyyyMMddHHmmssfff")
        sDatos = ""
        sScreen = ""
        sSubPantalla = ""

        ' The reset clears entries left from an earlier call on the same instance.
        _i = 0
        _Datos = Nothing
        ' Only direct children are visited here; controls inside GroupBox, Panel, TabControl and
        ' TabPage are reached through BuscaControles, which appends to _Datos itself.
        For Each oControl As Control In oPantalla.Controls
            If TypeOf oControl Is GroupBox Then
                sSubPantalla = BuscaControles(oControl)
            End If
            If TypeOf oControl Is Panel Then
                sSubPantalla = BuscaControles(oControl)
            End If
            If TypeOf oControl Is TabControl Then
                sSubPantalla = BuscaControles(oControl)
            End If
            If TypeOf oControl Is TabPage Then
                sSubPantalla = BuscaControles(oControl)
            End If
            ' Panel, TabControl and TabPage also pass this filter, so a container with non-empty
            ' Text adds an entry of its own besides its children's. A GroupBox is not in the list,
            ' so only its children are logged.
            If TypeOf oControl Is TextBox Or TypeOf oControl Is ComboBox _
                Or TypeOf oControl Is CheckBox _
                Or TypeOf oControl Is RadioButton _
                Or TypeOf oControl Is DateTimePicker _
                Or TypeOf oControl Is Panel _
                Or TypeOf oControl Is TabControl _
                Or TypeOf oControl Is TabPage Then
                sCntls = oControl.Text
                ' RadioButton and CheckBox are logged by checked state as "Verdadero" or "Falso"
                ' instead of their caption, so they always produce an entry.
                If TypeOf oControl Is RadioButton Then
                    Dim RdioB As RadioButton = DirectCast(oControl, RadioButton)
                    If RdioB.Checked Then
                        sCntls = "Verdadero"
                    Else
                        sCntls = "Falso"
                    End If
                End If
                If TypeOf oControl Is CheckBox Then
                    Dim chkb As CheckBox = DirectCast(oControl, CheckBox)
                    If chkb.Checked = True Then
                        sCntls = "Verdadero"
                    Else
                        sCntls = "Falso"
                    End If
                End If
                If TypeOf oControl Is DateTimePicker Then
                    Dim DTPick As DateTimePicker = DirectCast(oControl, DateTimePicker)
                    ' Keeps the first ten characters of the date as CStr formats it under the
                    ' current culture.
                    sCntls = Left(CStr(DTPick.Value), 10)
                End If

                ' Empty text is skipped, so blank TextBoxes and ComboBoxes leave no entry.
                If Not sCntls = "" Then
                    ReDim Preserve _Datos(_i)
                    ' Each entry starts with TabIndex padded to three digits, followed by the
                    ' control name minus its first three characters. Example: TabIndex 7, name
                    ' txtNombre and text Ana give "007Nombre = 'Ana'".
                    _Datos(_i) = Format(oControl.TabIndex, "000") & Mid(oControl.Name, 4) & " = '" & sCntls & "'"
                    _i += 1
                End If
            End If

        Next oControl
        sDatos = ""
        ' _Datos is still Nothing when no control supplied a value, which leaves sDatos empty.
        If IsNothing(_Datos) Then

        Else
            ' The sort orders entries by the three-digit prefix, and so by tab order, with equal
            ' TabIndex values ordered by name. Mid(Datos, 4) then strips that prefix.
            Array.Sort(_Datos)
            For Each Datos As String In _Datos
                sDatos = sDatos & Mid(Datos, 4) & ","
            Next

        End If

        oitem = New CDatScreenLogger
        oitem.Usuario = sUsuario
        oitem.FechaAcceso = dFechaAcceso
        oitem.Formulario = sNomForm
        oitem.Accion = sAccion
        oitem.Pantalla = sScreen
        If sDatos = "" Then
            oitem.Datos = ""
        Else
            ' Drops the trailing comma, so "Nombre = 'Ana',Activo = 'Falso'," becomes "Nombre =
            ' 'Ana',Activo = 'Falso'".
            oitem.Datos = Mid(sDatos, 1, Len(sDatos) - 1)
        End If

        oconex = New conexion
        If oconex.insert_DatScreenLogger(oitem) Then

        End If

    End Sub
    ''' <summary>
    ''' Applies the same filtering and formatting as the loop in ScreenLog to one container's
    ''' children, recursing into nested containers so that controls at any depth land in _Datos. It
    ''' relies on ScreenLog having reset _Datos and _i. The returned string is empty in every case,
    ''' because it is only assigned from recursive calls that start from "".
    ''' </summary>
    Public Function BuscaControles(ByVal oControl As Control) As String
        Dim sSubPantalla As String
        Dim sCntls As String
        sSubPantalla = ""

        For Each oContl As Control In oControl.Controls
            If TypeOf oContl Is GroupBox Then
                sSubPantalla = BuscaControles(oContl)
            End If
            If TypeOf oContl Is Panel Then
                sSubPantalla = BuscaControles(oContl)
            End If
            If TypeOf oContl Is TabControl Then
                sSubPantalla = BuscaControles(oContl)
            End If
            If TypeOf oContl Is TabPage Then
                sSubPantalla = BuscaControles(oContl)
            End If
            If TypeOf oContl Is TextBox Or TypeOf oContl Is ComboBox _
                Or TypeOf oContl Is CheckBox _
                Or TypeOf oContl Is RadioButton _
                Or TypeOf oContl Is DateTimePicker _
                Or TypeOf oContl Is Panel _
                Or TypeOf oContl Is TabControl _
                Or TypeOf oContl Is TabPage Then
                sCntls = oContl.Text
                If TypeOf oContl Is RadioButton Then
                    Dim RdioB As RadioButton = DirectCast(oContl, RadioButton)
                    If RdioB.Checked Then
                        sCntls = "Verdadero"
                    Else
                        sCntls = "Falso"
                    End If
                End If
                If TypeOf oContl Is CheckBox Then
                    Dim chkb As CheckBox = DirectCast(oContl, CheckBox)
                    If chkb.Checked = True Then
                        sCntls = "Verdadero"
                    Else
                        sCntls = "Falso"
                    End If
                End If
                If TypeOf oContl Is DateTimePicker Then
                    Dim DTPick As DateTimePicker = DirectCast(oContl, DateTimePicker)
                    sCntls = Left(CStr(DTPick.Value), 10)
                End If

                If Not sCntls = "" Then
                    ReDim Preserve _Datos(_i)
                    _Datos(_i) = Format(oContl.TabIndex, "000") & Mid(oContl.Name, 4) & " = '" & sCntls & "'"
                    _i += 1
                End If
            End If

        Next oContl
        Return sSubPantalla
    End Function
End Class
End Namespace
