' Stands in for Chart FX for .NET 6.2 (SoftwareFX.ChartFX.dll): the Chart control. It takes its values from an
' IDataReader or an array of numbers and paints them itself as lines or a pie with System.Drawing (Mono's
' DataVisualization chart cannot hold series). Load is UserControl's, raised once when the control is created.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Namespace SoftwareFX.ChartFX

    Public Class Chart
        Inherits UserControl

        Private Shared ReadOnly Palette As Color() = {Color.RoyalBlue, Color.ForestGreen, Color.Firebrick, Color.DarkOrange,
            Color.MediumPurple, Color.Teal, Color.Goldenrod, Color.DeepPink, Color.SaddleBrown, Color.SlateGray}
        Private ReadOnly _labels As New List(Of String)
        Private ReadOnly _names As New List(Of String)
        Private ReadOnly _values As New List(Of Double())
        Private ReadOnly _pie As New Global.SoftwareFX.ChartFX.GalleryObj.Pie
        Private _gallery As Gallery
        Private _grid As ChartGrid
        Private _chart3D, _pointLabels, _serLegBox As Boolean
        Private _borderColor As Color = Color.Empty
        Private _borderEffect As BorderEffect
        Private _markerSize As Short = 2
        Private _bottomGap As Integer
        Private ReadOnly _tips As New List(Of KeyValuePair(Of GraphicsPath, String))
        Private ReadOnly _toolTip As New ToolTip
        Private _tipShown As String

        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
        Public ReadOnly Property Axis As AxisCollection
        Public ReadOnly Property Titles As New TitleCollection
        Public ReadOnly Property Series As New SeriesAttributesCollection
        Public ReadOnly Property LegendBoxObj As New LegendBox
        Public ReadOnly Property DataEditorObj As New DataEditorObj
        Public ReadOnly Property DataSourceSettings As DataSourceSettings

        ' Settings of the original's designer, toolbar, data editor and mouse interaction, kept only.
        Public Property DesignTimeData As String
        Public Property NSeries As Integer
        Public Property NValues As Integer
        Public Property ToolBar As Boolean
        Public Property AllowDrag As Boolean
        Public Property AllowEdit As Boolean
        Public Property ContextMenus As Boolean
        Public Property Scrollable As Boolean
        Public Property DataEditor As Boolean

        Public Sub New()
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.AllPaintingInWmPaint Or
                     ControlStyles.UserPaint, True)
            BackColor = Color.White
            Dim y2 As New Axis
            For Each a In {AxisX, AxisY, y2}
                a.Attach(Me)
            Next
            Axis = New AxisCollection(AxisY, y2, AxisX)
            Titles.Owner = Me
            Series.Owner = Me
            LegendBoxObj.Owner = Me
            DataSourceSettings = New DataSourceSettings(Me)
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _toolTip.Dispose()
            MyBase.Dispose(disposing)
        End Sub

        Private Sub Assign(Of T)(ByRef field As T, value As T)
            field = value
            Invalidate()
        End Sub

        Public Property Gallery As Gallery
            Get
                Return _gallery
            End Get
            Set(value As Gallery)
                Assign(_gallery, value)
            End Set
        End Property

        ''' <summary>The settings object of the current gallery (a GalleryObj.Pie for the pie).</summary>
        Public ReadOnly Property GalleryObj As Object
            Get
                Return If(_gallery = Gallery.Pie, _pie, Nothing)
            End Get
        End Property

        Public Property Grid As ChartGrid
            Get
                Return _grid
            End Get
            Set(value As ChartGrid)
                Assign(_grid, value)
            End Set
        End Property

        ''' <summary>Draws the pie with depth.</summary>
        Public Property Chart3D As Boolean
            Get
                Return _chart3D
            End Get
            Set(value As Boolean)
                Assign(_chart3D, value)
            End Set
        End Property

        ''' <summary>Writes each value beside its point or slice.</summary>
        Public Property PointLabels As Boolean
            Get
                Return _pointLabels
            End Get
            Set(value As Boolean)
                Assign(_pointLabels, value)
            End Set
        End Property

        ''' <summary>Shows the legend box (series names, or the slice labels of a pie) at the right.</summary>
        Public Property SerLegBox As Boolean
            Get
                Return _serLegBox
            End Get
            Set(value As Boolean)
                Assign(_serLegBox, value)
            End Set
        End Property

        Public Property BorderColor As Color
            Get
                Return _borderColor
            End Get
            Set(value As Color)
                Assign(_borderColor, value)
            End Set
        End Property

        Public Property BorderEffect As BorderEffect
            Get
                Return _borderEffect
            End Get
            Set(value As BorderEffect)
                Assign(_borderEffect, value)
            End Set
        End Property

        ''' <summary>Size in pixels of the square drawn at each point of a line.</summary>
        Public Property MarkerSize As Short
            Get
                Return _markerSize
            End Get
            Set(value As Short)
                Assign(_markerSize, value)
            End Set
        End Property

        ''' <summary>Extra space in pixels below the plot.</summary>
        Public Property BottomGap As Integer
            Get
                Return _bottomGap
            End Get
            Set(value As Integer)
                Assign(_bottomGap, value)
            End Set
        End Property

        ''' <summary>Shows the value under the mouse pointer in a tooltip.</summary>
        Public Property ShowTips As Boolean

        Private Sub AddTip(area As GraphicsPath, label As String, name As String, v As Double)
            _tips.Add(New KeyValuePair(Of GraphicsPath, String)(area,
                If(name <> "", name & " - ", "") & If(label <> "", label & ": ", "") & AxisY.LabelsFormat.Text(v)))
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If Not ShowTips Then Return
            Dim tip = _tips.Where(Function(t) t.Key.IsVisible(e.Location)).Select(Function(t) t.Value).LastOrDefault()
            If tip <> _tipShown Then
                _tipShown = tip
                _toolTip.SetToolTip(Me, tip)
            End If
        End Sub

        ''' <summary>Same as DataSourceSettings.DataSource; Nothing empties the chart.</summary>
        Public Property DataSource As Object
            Get
                Return DataSourceSettings.DataSource
            End Get
            Set(value As Object)
                DataSourceSettings.DataSource = value
            End Set
        End Property

        ''' <summary>
        ''' Reads the values. From a reader: the first column gives the point labels when it is text or a date, and every
        ''' numeric column is a series named after it. From an array: one series.
        ''' </summary>
        Friend Sub LoadData(source As Object)
            _labels.Clear()
            _names.Clear()
            _values.Clear()
            Dim reader = TryCast(source, IDataReader)
            If reader IsNot Nothing Then
                If reader.FieldCount > 0 Then ReadValues(reader)
                reader.Close()
            ElseIf TypeOf source Is IEnumerable AndAlso TypeOf source IsNot String Then
                Dim vals = DirectCast(source, IEnumerable).Cast(Of Object)().Select(Function(v) Convert.ToDouble(v)).ToArray()
                _names.Add("")
                _values.Add(vals)
                _labels.AddRange(vals.Select(Function(v) ""))
            End If
            Invalidate()
        End Sub

        Private Sub ReadValues(reader As IDataReader)
            Dim first = reader.GetFieldType(0)
            Dim hasLabels = first Is GetType(String) OrElse first Is GetType(Date)
            Dim cols As New List(Of Integer)
            For i = If(hasLabels, 1, 0) To reader.FieldCount - 1
                Dim code = Type.GetTypeCode(reader.GetFieldType(i))
                If code >= TypeCode.SByte AndAlso code <= TypeCode.Decimal Then
                    cols.Add(i)
                    _names.Add(reader.GetName(i))
                End If
            Next
            Dim rows As New List(Of Double())
            While reader.Read()
                Dim label = ""
                If hasLabels AndAlso Not reader.IsDBNull(0) Then
                    Dim v = reader.GetValue(0)
                    label = If(TypeOf v Is Date, CDate(v).ToString("dd/MM/yyyy"), v.ToString())
                End If
                _labels.Add(label)
                rows.Add(cols.Select(Function(c) If(reader.IsDBNull(c), Double.NaN, Convert.ToDouble(reader.GetValue(c)))).ToArray())
            End While
            For s = 0 To cols.Count - 1
                Dim k = s
                _values.Add(rows.Select(Function(r) r(k)).ToArray())
            Next
        End Sub

        Private Function SeriesColor(i As Integer) As Color
            If i < Series.List.Count AndAlso Not Series.List(i).Color.IsEmpty Then Return Series.List(i).Color
            Return Palette(i Mod Palette.Length)
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            For Each t In _tips
                t.Key.Dispose()
            Next
            _tips.Clear()
            g.SmoothingMode = SmoothingMode.AntiAlias
            Dim r = ClientRectangle
            If _borderEffect = BorderEffect.Raised Then
                ControlPaint.DrawBorder3D(g, r, Border3DStyle.Raised)
                r.Inflate(-2, -2)
            End If
            If Not _borderColor.IsEmpty Then
                Using p As New Pen(_borderColor)
                    g.DrawRectangle(p, r.X, r.Y, r.Width - 1, r.Height - 1)
                End Using
            End If
            r.Inflate(-6, -6)
            Using tf As New Font(Font.FontFamily, Font.Size + 2, FontStyle.Bold),
                  center As New StringFormat With {.Alignment = StringAlignment.Center}
                For Each t In Titles.List.Where(Function(x) x.Text <> "")
                    Dim h = CInt(g.MeasureString(t.Text, tf, r.Width).Height) + 2
                    g.DrawString(t.Text, tf, Brushes.Black, New RectangleF(r.X, r.Y, r.Width, h), center)
                    r.Y += h
                    r.Height -= h
                Next
            End Using
            Dim pie = _gallery = Gallery.Pie
            Dim entries = If(pie, _labels, _names)
            If _serLegBox AndAlso entries.Count > 0 Then
                Dim w = If(LegendBoxObj.AutoSize, CInt(entries.Max(Function(s) g.MeasureString(s, Font).Width)) + 26, LegendBoxObj.Width)
                If w > 0 Then
                    Dim y = r.Y + 4
                    For i = 0 To entries.Count - 1
                        Using b As New SolidBrush(If(pie, Palette(i Mod Palette.Length), SeriesColor(i)))
                            g.FillRectangle(b, r.Right - w + 4, y + 2, 10, 10)
                        End Using
                        g.DrawString(entries(i), Font, Brushes.Black, r.Right - w + 18, y)
                        y += Font.Height + 2
                    Next
                    r.Width -= w + 6
                End If
            End If
            If _values.Count = 0 OrElse r.Width < 20 OrElse r.Height < 20 Then Return
            ' Every gallery other than Pie is drawn as lines with markers, where Chart FX draws
            ' bars, areas and its other gallery types as such.
            If pie Then DrawPie(g, r) Else DrawLines(g, r)
        End Sub

        Private Sub DrawPie(g As Graphics, r As Rectangle)
            Dim vals = _values(0).Select(Function(v) If(Double.IsNaN(v) OrElse v < 0, 0, v)).ToArray()
            Dim total = vals.Sum()
            If total <= 0 Then Return
            Dim ratio = If(_chart3D, 0.55, 1.0), depthRatio = If(_chart3D, 0.1, 0.0)
            Dim w = CSng(Math.Min(r.Width - 20, (r.Height - 20) / (ratio + depthRatio)))
            Dim h = CSng(w * ratio), depth = CSng(w * depthRatio)
            Dim box As New RectangleF(r.X + (r.Width - w) / 2, r.Y + (r.Height - h - depth) / 2, w, h)
            Dim sweeps = vals.Select(Function(v) CSng(v / total * 360)).ToArray()
            For d = depth To 1 Step -1
                Dim start = -90.0F
                For i = 0 To vals.Length - 1
                    Using b As New SolidBrush(ControlPaint.Dark(Palette(i Mod Palette.Length)))
                        If sweeps(i) > 0 Then g.FillPie(b, box.X, box.Y + d, box.Width, box.Height, start, sweeps(i))
                    End Using
                    start += sweeps(i)
                Next
            Next
            Dim a = -90.0F
            Using center As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                For i = 0 To vals.Length - 1
                    If sweeps(i) > 0 Then
                        Using b As New SolidBrush(Palette(i Mod Palette.Length))
                            g.FillPie(b, box.X, box.Y, box.Width, box.Height, a, sweeps(i))
                        End Using
                        g.DrawPie(Pens.White, box.X, box.Y, box.Width, box.Height, a, sweeps(i))
                        Dim area As New GraphicsPath
                        area.AddPie(box.X, box.Y, box.Width, box.Height, a, sweeps(i))
                        AddTip(area, If(i < _labels.Count, _labels(i), ""), "", vals(i))
                        If _pointLabels Then
                            Dim mid = (a + sweeps(i) / 2) * Math.PI / 180
                            Dim p As New PointF(CSng(box.X + w / 2 + w / 2 * 0.65 * Math.Cos(mid)), CSng(box.Y + h / 2 + h / 2 * 0.65 * Math.Sin(mid)))
                            g.DrawString(AxisY.LabelsFormat.Text(vals(i)), Font, Brushes.Black, p, center)
                        End If
                    End If
                    a += sweeps(i)
                Next
            End Using
        End Sub

        ''' <summary>
        ''' Chart3D is not read here, so lines are always flat, where Chart FX draws line galleries
        ''' in three dimensions too when Chart3D is set.
        ''' </summary>
        Private Sub DrawLines(g As Graphics, r As Rectangle)
            Dim all = _values.SelectMany(Function(v) v).Where(Function(v) Not Double.IsNaN(v)).ToList()
            Dim lo = If(all.Count > 0, all.Min(), 0), hi = If(all.Count > 0, all.Max(), 1)
            lo = Math.Min(lo, 0) : hi = Math.Max(hi, 0)
            If hi <= lo Then hi = lo + Math.Max(1, Math.Abs(lo))
            Dim raw = (hi - lo) / 5, mag = Math.Pow(10, Math.Floor(Math.Log10(raw)))
            Dim stp = {1, 2, 5, 10}.Select(Function(m) m * mag).First(Function(x) x >= raw)
            lo = Math.Floor(lo / stp) * stp
            hi = Math.Ceiling(hi / stp) * stp
            Dim ticks = Enumerable.Range(0, CInt(Math.Round((hi - lo) / stp)) + 1).Select(Function(k) lo + k * stp).ToList()
            Dim yFont = If(AxisY.Font, Font), xFont = If(AxisX.Font, Font)
            Dim leftW = ticks.Max(Function(v) g.MeasureString(AxisY.LabelsFormat.Text(v), yFont).Width) + 6
            Dim yTitle = If(AxisY.Title.Text <> "", Font.Height + 4, 0), xTitle = If(AxisX.Title.Text <> "", Font.Height + 4, 0)
            Dim n = _values.Max(Function(v) v.Length)
            Dim rad = AxisX.LabelAngle * Math.PI / 180
            Dim labelW = If(_labels.Count > 0, _labels.Max(Function(s) g.MeasureString(s, xFont).Width), 0)
            Dim labelH = CSng(labelW * Math.Abs(Math.Sin(rad)) + xFont.Height * Math.Abs(Math.Cos(rad))) + 4
            Dim plot As New RectangleF(r.X + yTitle + leftW, r.Y + yFont.Height / 2,
                                       r.Width - yTitle - leftW - 8, r.Height - yFont.Height / 2 - labelH - xTitle - _bottomGap)
            If plot.Width < 10 OrElse plot.Height < 10 Then Return
            Dim yOf = Function(v As Double) CSng(plot.Bottom - (v - lo) / (hi - lo) * plot.Height)
            Dim xOf = Function(i As Integer) CSng(plot.Left + (i + 0.5) * plot.Width / Math.Max(n, 1))
            Using gridPen As New Pen(Color.LightGray), rightMid As New StringFormat With {.Alignment = StringAlignment.Far, .LineAlignment = StringAlignment.Center},
                  topCenter As New StringFormat With {.Alignment = StringAlignment.Center}
                For Each v In ticks
                    If (CInt(_grid) And 1) <> 0 Then g.DrawLine(gridPen, plot.Left, yOf(v), plot.Right, yOf(v))
                    g.DrawString(AxisY.LabelsFormat.Text(v), yFont, Brushes.Black, plot.Left - 3, yOf(v), rightMid)
                Next
                Dim slot = CSng(labelW * Math.Abs(Math.Cos(rad)) + xFont.Height * Math.Abs(Math.Sin(rad))) + 4
                Dim every = Math.Max(1, CInt(Math.Ceiling(slot * n / plot.Width)))
                For i = 0 To n - 1
                    If (CInt(_grid) And 2) <> 0 Then g.DrawLine(gridPen, xOf(i), plot.Top, xOf(i), plot.Bottom)
                    If i < _labels.Count AndAlso i Mod every = 0 Then
                        If AxisX.LabelAngle = 0 Then
                            g.DrawString(_labels(i), xFont, Brushes.Black, xOf(i), plot.Bottom + 3, topCenter)
                        Else
                            Dim st = g.Save()
                            g.TranslateTransform(xOf(i), plot.Bottom + 3)
                            g.RotateTransform(-AxisX.LabelAngle)
                            g.DrawString(_labels(i), xFont, Brushes.Black, 0, 0, rightMid)
                            g.Restore(st)
                        End If
                    End If
                Next
                g.DrawLine(Pens.Black, plot.Left, plot.Top, plot.Left, plot.Bottom)
                g.DrawLine(Pens.Black, plot.Left, plot.Bottom, plot.Right, plot.Bottom)
                If xTitle > 0 Then g.DrawString(AxisX.Title.Text, Font, Brushes.Black, plot.Left + plot.Width / 2, r.Bottom - xTitle, topCenter)
                If yTitle > 0 Then
                    Dim st = g.Save()
                    g.TranslateTransform(r.X, plot.Top + plot.Height / 2)
                    g.RotateTransform(-90)
                    g.DrawString(AxisY.Title.Text, Font, Brushes.Black, 0, 0, topCenter)
                    g.Restore(st)
                End If
            End Using
            For s = 0 To _values.Count - 1
                Dim vals = _values(s)
                Using p As New Pen(SeriesColor(s), 2), b As New SolidBrush(SeriesColor(s))
                    For i = 0 To vals.Length - 1
                        If Double.IsNaN(vals(i)) Then Continue For
                        If i > 0 AndAlso Not Double.IsNaN(vals(i - 1)) Then g.DrawLine(p, xOf(i - 1), yOf(vals(i - 1)), xOf(i), yOf(vals(i)))
                        g.FillRectangle(b, xOf(i) - _markerSize / 2.0F, yOf(vals(i)) - _markerSize / 2.0F, _markerSize, _markerSize)
                        Dim area As New GraphicsPath
                        area.AddEllipse(xOf(i) - 5, yOf(vals(i)) - 5, 10, 10)
                        AddTip(area, If(i < _labels.Count, _labels(i), ""), _names(s), vals(i))
                        If _pointLabels Then g.DrawString(AxisY.LabelsFormat.Text(vals(i)), Font, Brushes.Black, xOf(i), yOf(vals(i)) - Font.Height - 2)
                    Next
                End Using
            Next
        End Sub

    End Class

End Namespace
