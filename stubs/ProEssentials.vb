' Stand-in for Gigasoft ProEssentials' Pesgo chart control (not served by any registry); it draws through ZedGraph.
Imports System.Drawing.Drawing2D
Imports Z = ZedGraph

Namespace Global.Gigasoft.ProEssentials

    ''' <summary>
    ''' A scientific graph: the settings the callers make are stored in the Pe* objects and turned
    ''' into a ZedGraph pane by ReinitializeResetImage, Refresh, PngToFile and Print.
    ''' </summary>
    Public Class Pesgo
        Inherits System.Windows.Forms.UserControl

        Public Event PeCustomMenu As EventHandler(Of EventArg.CustomMenuEventArgs)
        Public Event PeZoomIn As EventHandler
        Public Event PeZoomOut As EventHandler
        Public Event PeDataHotSpot As EventHandler(Of EventArg.DataHotSpotEventArgs)
        Public Event PeVertLineAnnotHotSpot As EventHandler(Of EventArg.GraphAnnotHotSpotEventArgs)

        Public ReadOnly PeData As New DataPart
        Public ReadOnly PePlot As New PlotPart
        Public ReadOnly PeString As New StringPart
        Public ReadOnly PeGrid As New GridPart
        Public ReadOnly PeAnnotation As New AnnotationPart
        Public ReadOnly PeFunction As FunctionPart
        Public ReadOnly PeUserInterface As New UserInterfacePart
        Public ReadOnly PeConfigure As New ConfigurePart
        Public ReadOnly PeColor As New ColorPart
        Public ReadOnly PeFont As New FontPart
        Public ReadOnly PeLegend As New LegendPart

        ' Methods the callers give only as numbers: 33 draws an uncertainty band border as a plain
        ' line; 17 (like any other number) draws points plus line, each point marked by its type.
        Private Const MethodBand As Integer = 33
        Private Const PointTypeUnset As Integer = -2
        Private Shared ReadOnly Palette As Color() = {Color.Blue, Color.Red, Color.Green, Color.Orange, Color.Purple, Color.Teal, Color.Brown, Color.Gray}

        Private ReadOnly zg As GraphControl

        ''' <summary>ZedGraph's control that also draws the zoom rectangle while the user drags.</summary>
        Private Class GraphControl
            Inherits Z.ZedGraphControl
            Friend Band As Rectangle
            Protected Overrides Sub OnPaint(e As PaintEventArgs)
                MyBase.OnPaint(e)
                If Band.IsEmpty Then Return
                Using pen As New Pen(Color.Gray) With {.DashStyle = DashStyle.Dash}
                    e.Graphics.DrawRectangle(pen, Band)
                End Using
            End Sub
        End Class

        Shared Sub New()
            ' Date axes show the day as well when the range spans hours or days.
            Z.Scale.Default.FormatDayDay = "dd.MM."
            Z.Scale.Default.FormatDayHour = "HH:mm" & vbLf & "dd.MM."
            Z.Scale.Default.FormatHourHour = "HH:mm" & vbLf & "dd.MM."
            Z.Scale.Default.FormatHourMinute = "HH:mm" & vbLf & "dd.MM."
        End Sub

        Public Sub New()
            PeFunction = New FunctionPart(Me)
            zg = New GraphControl With {.Dock = DockStyle.Fill, .IsEnableWheelZoom = False, .IsEnableHPan = False, .IsEnableVPan = False,
                                              .IsEnableHZoom = False, .IsEnableVZoom = False, .IsShowPointValues = False}
            Controls.Add(zg)
            AddHandler zg.MouseDownEvent, AddressOf Zg_MouseDown
            AddHandler zg.MouseMoveEvent, AddressOf Zg_MouseMove
            AddHandler zg.MouseUpEvent, AddressOf Zg_MouseUp
            AddHandler zg.MouseLeave, Sub(s, e) OnMouseLeave(e)
            AddHandler zg.Click, Sub(s, e) OnClick(e)
            AddHandler zg.MouseClick, AddressOf Zg_MouseClick
            AddHandler zg.ZoomEvent, AddressOf Zg_Zoom
            AddHandler zg.ContextMenuBuilder, AddressOf Zg_ContextMenu
            Apply()
        End Sub

        ''' <summary>Applies all settings, then repaints.</summary>
        Public Overrides Sub Refresh()
            If zg IsNot Nothing Then Apply()
            MyBase.Refresh()
        End Sub

#Region "Building the pane"
        Friend Sub Apply()
            zg.IsShowContextMenu = PeUserInterface.Allow.Popup
            zg.IsAntiAlias = PeConfigure.AntiAliasGraphics
            Build(zg.GraphPane, True, 1)
            zg.GraphPane.AxisChange()
            zg.Invalidate()
        End Sub

        ''' <summary>Draws the chart into a new bitmap of the given size (for export and print).</summary>
        Friend Function Render(width As Integer, height As Integer) As Bitmap
            Dim pane As New Z.GraphPane(New RectangleF(0, 0, width, height), "", "", "")
            Build(pane, False, Math.Max(1.0F, Math.Min(width, height) / 500.0F))
            Dim bmp As New Bitmap(width, height)
            Using gr = Graphics.FromImage(bmp)
                gr.Clear(Color.White)
                If PeConfigure.AntiAliasGraphics Then gr.SmoothingMode = SmoothingMode.AntiAlias
                If PeConfigure.AntiAliasText Then gr.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
                pane.AxisChange(gr)
                pane.Draw(gr)
            End Using
            Return bmp
        End Function

        Private Sub Build(g As Z.GraphPane, onScreen As Boolean, scale As Single)
            Dim f As Single = scale * If(PeFont.FontSize = Enums.FontSize.Large, 1.3F, If(PeFont.FontSize = Enums.FontSize.Small, 0.8F, 1.0F))
            g.IsFontsScaled = False
            g.CurveList.Clear()
            g.GraphObjList.Clear()
            g.Fill = New Z.Fill(Color.White)
            g.Chart.Fill = New Z.Fill(Color.White)
            g.Border.IsVisible = False
            Dim title = (PeString.MainTitle & If(String.IsNullOrEmpty(PeString.SubTitle), "", vbLf & PeString.SubTitle)).Trim()
            g.Title.Text = title
            g.Title.IsVisible = title <> ""
            g.Title.FontSpec.Size = 12 * f
            g.XAxis.Title.Text = PeString.XAxisLabel
            g.YAxis.Title.Text = PeString.YAxisLabel
            g.XAxis.Type = If(PeData.DateTimeMode, Z.AxisType.Date, Z.AxisType.Linear)
            Dim gridX = PeGrid.LineControl = Enums.GridLineControl.Both OrElse PeGrid.LineControl = Enums.GridLineControl.XAxis
            Dim gridY = PeGrid.LineControl = Enums.GridLineControl.Both OrElse PeGrid.LineControl = Enums.GridLineControl.YAxis
            For Each ax As Z.Axis In New Z.Axis() {g.XAxis, g.YAxis}
                ax.Title.FontSpec.Size = 10 * f
                ax.Scale.FontSpec.Size = 9 * f
                ax.MajorGrid.IsVisible = If(ax Is g.XAxis, gridX, gridY)
                ax.MajorGrid.Color = Color.Silver
                ax.MajorGrid.DashOn = If(PeGrid.Style = Enums.GridStyle.Dot, 1, If(PeGrid.Style = Enums.GridStyle.Dash, 5, 1))
                ax.MajorGrid.DashOff = If(PeGrid.Style = Enums.GridStyle.Thin, 0, 3)
            Next
            SetScale(g.XAxis.Scale, PeGrid.Configure.ManualScaleControlX, PeGrid.Configure.ManualMinX, PeGrid.Configure.ManualMaxX)
            SetScale(g.YAxis.Scale, PeGrid.Configure.ManualScaleControlY, PeGrid.Configure.ManualMinY, PeGrid.Configure.ManualMaxY)
            With PeGrid.Zoom
                If .Mode Then
                    ' A zoom set by code gets an entry on the zoom stack so that the user can undo it.
                    If onScreen AndAlso g.ZoomStack.IsEmpty Then
                        g.AxisChange()
                        g.ZoomStack.Push(g, Z.ZoomState.StateType.Zoom)
                    End If
                    If .MaxX > .MinX Then SetScale(g.XAxis.Scale, Enums.ManualScaleControl.MinMax, .MinX, .MaxX)
                    If .MaxY > .MinY Then SetScale(g.YAxis.Scale, Enums.ManualScaleControl.MinMax, .MinY, .MaxY)
                ElseIf onScreen Then
                    g.ZoomStack.Clear()
                End If
            End With

            ' Legend entries are empty curves, in the order of SubsetsToLegend (all subsets if it
            ' was never set); the data curves themselves stay out of the legend.
            Dim legendList As New List(Of Integer)
            If PeLegend.SubsetsToLegend.Count = 0 Then
                For s = 0 To PeData.Subsets - 1 : legendList.Add(s) : Next
            Else
                For i = 0 To PeLegend.SubsetsToLegend.Count - 1 : legendList.Add(PeLegend.SubsetsToLegend(i)) : Next
            End If
            For Each s In legendList
                If s < 0 OrElse s >= PeData.Subsets OrElse String.IsNullOrEmpty(PeString.SubsetLabels(s)) Then Continue For
                Dim c = g.AddCurve(PeString.SubsetLabels(s), New Z.PointPairList(), SubsetColor(s), Z.SymbolType.None)
                StyleLine(c.Line, CInt(PeLegend.SubsetLineTypes(s)), HasLine(s))
                If HasPoints(s) Then StyleSymbol(c.Symbol, PeLegend.SubsetPointTypes(s), SubsetColor(s))
            Next
            g.Legend.IsVisible = g.CurveList.Count > 0
            g.Legend.Position = Z.LegendPos.Bottom
            g.Legend.IsHStack = True
            g.Legend.Border.IsVisible = False
            g.Legend.FontSpec.Size = 9 * f

            ' ZedGraph draws the first curve of its list on top; the subsets are reversed at the end
            ' so that each subset is drawn over the ones before it, its points over its line.
            Dim firstData = g.CurveList.Count
            For s = 0 To PeData.Subsets - 1
                Dim pts As New Z.PointPairList
                Dim groups As New Dictionary(Of String, Z.PointPairList)
                For p = 0 To PeData.Points - 1
                    Dim x = If(PeData.UsingXDataii, PeData.Xii(s, p), PeData.X(s, p))
                    Dim y = PeData.Y(s, p)
                    If Double.IsNaN(x) OrElse Double.IsNaN(y) OrElse x = PeData.NullDataValueX OrElse y = PeData.NullDataValue Then
                        pts.Add(Z.PointPairBase.Missing, Z.PointPairBase.Missing)
                        Continue For
                    End If
                    pts.Add(New Z.PointPair(x, y) With {.Tag = p})
                    If Not HasPoints(s) Then Continue For
                    Dim pt As Integer = PePlot.PointTypes(s, p)
                    If pt = PointTypeUnset Then pt = PeLegend.SubsetPointTypes(s)
                    If pt < 0 Then Continue For
                    Dim pc = PeColor.PointColors(s, p)
                    If pc.IsEmpty Then pc = SubsetColor(s)
                    Dim key = pt & "|" & pc.ToArgb()
                    If Not groups.ContainsKey(key) Then groups(key) = New Z.PointPairList
                    groups(key).Add(New Z.PointPair(x, y) With {.Tag = p})
                Next
                Dim line = g.AddCurve("", pts, SubsetColor(s), Z.SymbolType.None)
                line.Label.IsVisible = False
                line.Tag = s
                StyleLine(line.Line, CInt(PeLegend.SubsetLineTypes(s)), HasLine(s))
                For Each kv In groups
                    Dim parts = kv.Key.Split("|"c)
                    Dim col = Color.FromArgb(CInt(parts(1)))
                    Dim c = g.AddCurve("", kv.Value, col, Z.SymbolType.None)
                    c.Label.IsVisible = False
                    c.Tag = s
                    c.Line.IsVisible = False
                    StyleSymbol(c.Symbol, CType(CInt(parts(0)), Enums.PointType), col)
                Next
            Next
            g.CurveList.Reverse(firstData, g.CurveList.Count - firstData)

            ' Vertical line annotations with their text; a leading "|c" puts the text at the top,
            ' "|C" at the bottom of the line.
            If PeAnnotation.Show AndAlso PeAnnotation.Line.XAxisShow Then
                For i = 0 To PeAnnotation.Line.XAxis.Count - 1
                    Dim x = PeAnnotation.Line.XAxis(i)
                    If Double.IsNaN(x) Then Continue For
                    Dim col = PeAnnotation.Line.XAxisColor(i)
                    Dim lo As New Z.LineObj(col, x, 0, x, 1)
                    lo.Location.CoordinateFrame = Z.CoordType.XScaleYChartFraction
                    lo.IsClippedToChartRect = True
                    StyleLine(lo.Line, CInt(PeAnnotation.Line.XAxisType(i)), True)
                    g.GraphObjList.Add(lo)
                    Dim text = PeAnnotation.Line.XAxisText(i)
                    Dim atTop = True
                    If text.StartsWith("|") AndAlso text.Length >= 2 Then
                        atTop = Char.IsLower(text(1))
                        text = text.Substring(2)
                    End If
                    text = text.Trim()
                    If text = "" Then Continue For
                    Dim to1 As New Z.TextObj(text, x, If(atTop, 0.01, 0.99), Z.CoordType.XScaleYChartFraction, If(atTop, Z.AlignH.Right, Z.AlignH.Left), Z.AlignV.Bottom)
                    to1.FontSpec.Angle = 90
                    to1.FontSpec.Size = 8 * f * If(PeAnnotation.Line.TextSize > 0, PeAnnotation.Line.TextSize, 100) / 100
                    to1.FontSpec.FontColor = col
                    to1.FontSpec.Border.IsVisible = False
                    to1.FontSpec.Fill.IsVisible = False
                    to1.IsClippedToChartRect = True
                    g.GraphObjList.Add(to1)
                Next
            End If

            ' The first bottom title "left|center|right" is written under the printed or exported
            ' chart only: the callers set it for the output and clear it after.
            Dim bottom = If(onScreen, "", PeString.MultiBottomTitles(0))
            g.Margin.Bottom = If(String.IsNullOrEmpty(bottom), 10, 10 + 12 * f)
            If Not String.IsNullOrEmpty(bottom) Then
                Dim parts = bottom.Split("|"c)
                Dim aligns = {Z.AlignH.Left, Z.AlignH.Center, Z.AlignH.Right}
                For k = 0 To Math.Min(parts.Length, 3) - 1
                    If parts(k).Trim() = "" Then Continue For
                    Dim t As New Z.TextObj(parts(k), 0.01 + k * 0.49, 0.995, Z.CoordType.PaneFraction, aligns(k), Z.AlignV.Bottom)
                    t.FontSpec.Size = 8 * f
                    t.FontSpec.Border.IsVisible = False
                    t.FontSpec.Fill.IsVisible = False
                    g.GraphObjList.Add(t)
                Next
            End If
        End Sub

        Private Shared Sub SetScale(sc As Z.Scale, mode As Enums.ManualScaleControl, min As Double, max As Double)
            sc.MinAuto = True
            sc.MaxAuto = True
            If mode = Enums.ManualScaleControl.MinMax AndAlso min > max Then
                Dim t = min : min = max : max = t
            End If
            ' A limit that is no finite number (log10 of 0 for a chart without K points) is left to
            ' the automatic scale, which draws the axes; GDI+ cannot draw at an infinite pixel.
            If (mode = Enums.ManualScaleControl.Min OrElse mode = Enums.ManualScaleControl.MinMax) AndAlso Not (Double.IsNaN(min) OrElse Double.IsInfinity(min)) Then sc.Min = min
            If (mode = Enums.ManualScaleControl.Max OrElse mode = Enums.ManualScaleControl.MinMax) AndAlso Not (Double.IsNaN(max) OrElse Double.IsInfinity(max)) Then sc.Max = max
        End Sub

        Private Function SubsetColor(s As Integer) As Color
            Dim c = PeColor.SubsetColors(s)
            Return If(c.IsEmpty, Palette(s Mod Palette.Length), c)
        End Function

        Private Function HasLine(s As Integer) As Boolean
            Return PePlot.Methods(s) <> Enums.SGraphPlottingMethods.Point
        End Function

        Private Function HasPoints(s As Integer) As Boolean
            Dim m As Integer = PePlot.Methods(s)
            Return PePlot.MarkDataPoints OrElse Not (m = Enums.SGraphPlottingMethods.Line OrElse m = MethodBand)
        End Function

        Private Shared Sub StyleLine(ln As Z.LineBase, type As Integer, visible As Boolean)
            ln.IsVisible = visible
            ln.IsAntiAlias = True
            Select Case type
                Case Enums.LineType.Dash : ln.Style = DashStyle.Dash
                Case Enums.LineType.Dot : ln.Style = DashStyle.Dot
                Case Enums.LineType.DashDot : ln.Style = DashStyle.DashDot
                Case Else : ln.Style = DashStyle.Solid
            End Select
            Select Case type
                Case Enums.LineType.MediumSolid : ln.Width = 2
                Case Enums.LineType.ThickSolid : ln.Width = 3
                Case Enums.LineType.ExtraThickSolid : ln.Width = 4
                Case Else : ln.Width = 1
            End Select
        End Sub

        Private Sub StyleSymbol(sym As Z.Symbol, type As Enums.PointType, col As Color)
            Dim solid = type = Enums.PointType.DotSolid OrElse type = Enums.PointType.SquareSolid
            Select Case type
                Case Enums.PointType.Plus : sym.Type = Z.SymbolType.Plus
                Case Enums.PointType.Cross : sym.Type = Z.SymbolType.XCross
                Case Enums.PointType.Square, Enums.PointType.SquareSolid : sym.Type = Z.SymbolType.Square
                Case Else : sym.Type = Z.SymbolType.Circle
            End Select
            sym.IsVisible = True
            sym.Size = 4 + 1.5F * CInt(PePlot.Option.MinimumPointSize)
            sym.Border.Color = col
            sym.Fill = If(solid, New Z.Fill(col), New Z.Fill(Color.White))
        End Sub
#End Region

#Region "Mouse, zoom and menu"
        Private Function AnnotationAt(x As Integer, y As Integer) As Integer
            Dim g = zg.GraphPane
            If Not PeAnnotation.Show OrElse Not PeUserInterface.HotSpot.XAxisLineAnnotation Then Return -1
            If Not g.Chart.Rect.Contains(x, y) Then Return -1
            Dim best = -1, bestDist As Single = 5
            For i = 0 To PeAnnotation.Line.XAxis.Count - 1
                Dim ax = PeAnnotation.Line.XAxis(i)
                If Double.IsNaN(ax) Then Continue For
                Dim d = Math.Abs(g.GeneralTransform(ax, 0, Z.CoordType.AxisXYScale).X - x)
                If d < bestDist Then best = i : bestDist = d
            Next
            Return best
        End Function

        ' ZedGraph's own drag zoom draws its rubber band through gdi32, which Mono lacks, so the
        ' left button is handled here: on a line annotation it starts a line drag, elsewhere a zoom.
        Private zoomStart As Point?
        Private downPoint As Point
        Private downOnLine As Boolean

        Private Function Zg_MouseDown(sender As Z.ZedGraphControl, e As MouseEventArgs) As Boolean
            OnMouseDown(e)
            downPoint = e.Location
            downOnLine = False
            If e.Button <> MouseButtons.Left Then Return False
            Dim i = AnnotationAt(e.X, e.Y)
            If i >= 0 Then
                downOnLine = True
                RaiseEvent PeVertLineAnnotHotSpot(Me, New EventArg.GraphAnnotHotSpotEventArgs With {.AnnotationIndex = i})
            ElseIf PeUserInterface.Allow.Zooming <> Enums.AllowZooming.None AndAlso zg.GraphPane.Chart.Rect.Contains(e.Location) Then
                zoomStart = e.Location
            End If
            Return True
        End Function

        Private Function Zg_MouseMove(sender As Z.ZedGraphControl, e As MouseEventArgs) As Boolean
            OnMouseMove(e)
            If zoomStart.HasValue Then
                Dim a = zoomStart.Value
                zg.Band = New Rectangle(Math.Min(a.X, e.X), Math.Min(a.Y, e.Y), Math.Abs(e.X - a.X), Math.Abs(e.Y - a.Y))
                zg.Invalidate()
                Return True
            End If
            If e.Button = MouseButtons.None AndAlso AnnotationAt(e.X, e.Y) >= 0 Then
                zg.Cursor = Cursors.Hand
                Return True
            End If
            Return False
        End Function

        Private Function Zg_MouseUp(sender As Z.ZedGraphControl, e As MouseEventArgs) As Boolean
            OnMouseUp(e)
            If Not zoomStart.HasValue Then Return False
            Dim a = zoomStart.Value
            zoomStart = Nothing
            zg.Band = Rectangle.Empty
            zg.Invalidate()
            Dim horz = PeUserInterface.Allow.Zooming <> Enums.AllowZooming.Vertical
            Dim vert = PeUserInterface.Allow.Zooming <> Enums.AllowZooming.Horizontal
            If (horz AndAlso Math.Abs(e.X - a.X) < 5) OrElse (vert AndAlso Math.Abs(e.Y - a.Y) < 5) Then Return True
            Dim g = zg.GraphPane
            g.ZoomStack.Push(g, Z.ZoomState.StateType.Zoom)
            Dim x1, y1, x2, y2 As Double
            g.ReverseTransform(a, x1, y1)
            g.ReverseTransform(e.Location, x2, y2)
            If horz Then SetScale(g.XAxis.Scale, Enums.ManualScaleControl.MinMax, x1, x2)
            If vert Then SetScale(g.YAxis.Scale, Enums.ManualScaleControl.MinMax, y1, y2)
            g.AxisChange()
            zg.Invalidate()
            Zg_Zoom(zg, Nothing, Nothing)
            Return True
        End Function

        Private Sub Zg_MouseClick(sender As Object, e As MouseEventArgs)
            OnMouseClick(e)
            If e.Button <> MouseButtons.Left OrElse downOnLine OrElse Math.Abs(e.X - downPoint.X) + Math.Abs(e.Y - downPoint.Y) > 4 Then Return
            Dim curve As Z.CurveItem = Nothing, index As Integer
            If zg.GraphPane.FindNearestPoint(e.Location, curve, index) AndAlso TypeOf curve.Tag Is Integer AndAlso TypeOf curve.Points(index).Tag Is Integer Then
                RaiseEvent PeDataHotSpot(Me, New EventArg.DataHotSpotEventArgs With {.SubsetIndex = CInt(curve.Tag), .PointIndex = CInt(curve.Points(index).Tag)})
            End If
        End Sub

        Private Sub Zg_Zoom(sender As Z.ZedGraphControl, oldState As Z.ZoomState, newState As Z.ZoomState)
            Dim g = zg.GraphPane
            With PeGrid.Zoom
                .Mode = Not g.ZoomStack.IsEmpty
                If .Mode Then
                    .MinX = g.XAxis.Scale.Min : .MaxX = g.XAxis.Scale.Max
                    .MinY = g.YAxis.Scale.Min : .MaxY = g.YAxis.Scale.Max
                    RaiseEvent PeZoomIn(Me, EventArgs.Empty)
                Else
                    Apply()
                    RaiseEvent PeZoomOut(Me, EventArgs.Empty)
                End If
            End With
        End Sub

        Private Sub Zg_ContextMenu(sender As Z.ZedGraphControl, menu As ContextMenuStrip, pt As Point, state As Z.ZedGraphControl.ContextMenuObjectState)
            Dim m = PeUserInterface.Menu
            For i = menu.Items.Count - 1 To 0 Step -1
                Dim tag = CStr(menu.Items(i).Tag)
                ' ZedGraph's Save Image As starts with EMF, which Mono's GDI+ cannot write: the bitmap types only.
                If tag = "save_as" AndAlso m.ExportDialog <> Enums.MenuControl.Hide Then menu.Items.Insert(i + 1, New ToolStripMenuItem(menu.Items(i).Text, Nothing, Sub(s, e) zg.SaveAsBitmap()))
                If tag = "save_as" OrElse tag = "set_default" OrElse tag = "page_setup" OrElse tag = "print" OrElse
                   (m.UndoZoom = Enums.MenuControl.Hide AndAlso (tag = "unzoom" OrElse tag = "undo_all")) OrElse
                   (m.ExportDialog = Enums.MenuControl.Hide AndAlso tag = "copy") Then menu.Items.RemoveAt(i)
            Next
            Dim top = 0
            For i = 0 To m.CustomMenuText.Count - 1
                If String.IsNullOrEmpty(m.CustomMenuText(i)) OrElse m.CustomMenu(i, 0) = Enums.CustomMenu.Hide Then Continue For
                Dim parts = m.CustomMenuText(i).Split("|"c)
                Dim item As New ToolStripMenuItem(parts(0)) With {.Enabled = m.CustomMenu(i, 0) <> Enums.CustomMenu.Grayed}
                If parts.Length = 1 Then
                    AddMenuHandler(item, i, 0)
                Else
                    For k = 1 To parts.Length - 1
                        If m.CustomMenu(i, k) = Enums.CustomMenu.Hide Then Continue For
                        Dim subItem As New ToolStripMenuItem(parts(k)) With {
                            .Checked = m.CustomMenuState(i, k) = Enums.CustomMenuState.Checked,
                            .Enabled = m.CustomMenu(i, k) <> Enums.CustomMenu.Grayed}
                        AddMenuHandler(subItem, i, k)
                        item.DropDownItems.Add(subItem)
                    Next
                End If
                If m.CustomMenuLocation(i) = Enums.CustomMenuLocation.Top Then
                    menu.Items.Insert(top, item) : top += 1
                Else
                    menu.Items.Add(item)
                End If
            Next
            If top > 0 AndAlso menu.Items.Count > top Then menu.Items.Insert(top, New ToolStripSeparator)
        End Sub

        ''' <summary>
        ''' The event sees the old check states; afterwards the chosen item of a submenu becomes
        ''' the checked one.
        ''' </summary>
        Private Sub AddMenuHandler(item As ToolStripMenuItem, menuIndex As Integer, subIndex As Integer)
            AddHandler item.Click,
                Sub(s, e)
                    RaiseEvent PeCustomMenu(Me, New EventArg.CustomMenuEventArgs With {.MenuIndex = menuIndex, .SubmenuIndex = subIndex})
                    If subIndex > 0 Then
                        Dim n = PeUserInterface.Menu.CustomMenuText(menuIndex).Split("|"c).Length
                        For k = 1 To n - 1
                            PeUserInterface.Menu.CustomMenuState(menuIndex, k) = If(k = subIndex, Enums.CustomMenuState.Checked, Enums.CustomMenuState.Unchecked)
                        Next
                    End If
                End Sub
        End Sub
#End Region

#Region "Indexed storage"
        ''' <summary>A list indexed from 0 that grows when written; unwritten entries read as Blank.</summary>
        Public Class PeList(Of T)
            Private ReadOnly items As New List(Of T)
            Private ReadOnly blank As T
            Friend Sub New(blank As T)
                Me.blank = blank
            End Sub
            Default Public Property Item(i As Integer) As T
                Get
                    Return If(i >= 0 AndAlso i < items.Count, items(i), blank)
                End Get
                Set(value As T)
                    If i < 0 Then Return
                    While items.Count <= i : items.Add(blank) : End While
                    items(i) = value
                End Set
            End Property
            Public ReadOnly Property Count As Integer
                Get
                    Return items.Count
                End Get
            End Property
            Public Sub Clear()
                items.Clear()
            End Sub
        End Class

        ''' <summary>Cells per subset and point that grow when written; unwritten cells read as Blank.</summary>
        Public Class PeTable(Of T)
            Private ReadOnly rows As New List(Of T())
            Private ReadOnly blank As T
            Friend Sub New(blank As T)
                Me.blank = blank
            End Sub
            Default Public Property Item(s As Integer, p As Integer) As T
                Get
                    If s < 0 OrElse p < 0 OrElse s >= rows.Count OrElse p >= rows(s).Length Then Return blank
                    Return rows(s)(p)
                End Get
                Set(value As T)
                    If s < 0 OrElse p < 0 Then Return
                    While rows.Count <= s : rows.Add(New T() {}) : End While
                    Dim r = rows(s)
                    If p >= r.Length Then
                        Dim old = r.Length
                        Array.Resize(r, Math.Max(p + 1, old * 2))
                        For k = old To r.Length - 1 : r(k) = blank : Next
                        rows(s) = r
                    End If
                    r(p) = value
                End Set
            End Property
        End Class
#End Region

#Region "Setting objects"
        Public Class DataPart
            Public Subsets As Integer = 1, Points As Integer
            Public ReadOnly X As New PeTable(Of Double)(Double.NaN), Y As New PeTable(Of Double)(Double.NaN), Xii As New PeTable(Of Double)(Double.NaN)
            Public NullDataValue As Double = -99999, NullDataValueX As Double = -99999
            Public DateTimeMode, UsingXDataii As Boolean, AutoScaleData As Boolean = True, SubsetByPoint As Boolean = True
        End Class

        Public Class PlotPart
            Public ReadOnly Methods As New PeList(Of Enums.SGraphPlottingMethods)(Enums.SGraphPlottingMethods.Line)
            Public ReadOnly PointTypes As New PeTable(Of Enums.PointType)(CType(PointTypeUnset, Enums.PointType))
            ''' <summary>
            ''' DataShadows is only stored: nothing in this stub reads it. ProEssentials uses it to
            ''' draw shadows under the data.
            ''' </summary>
            Public DataShadows As Integer, MarkDataPoints As Boolean
            Public ReadOnly [Option] As New PlotOptionPart
        End Class

        Public Class PlotOptionPart
            ''' <summary>
            ''' BarGlassEffect is only stored, and this stub draws no bars. ProEssentials uses it to
            ''' give bars a glass look.
            ''' </summary>
            Public BarGlassEffect As Boolean, MinimumPointSize As Enums.MinimumPointSize = Enums.MinimumPointSize.Small
        End Class

        Public Class StringPart
            Public MainTitle As String = "", SubTitle As String = "", XAxisLabel As String = "", YAxisLabel As String = ""
            Public ReadOnly SubsetLabels As New PeList(Of String)(""), MultiBottomTitles As New PeList(Of String)("")
        End Class

        Public Class GridPart
            Public ReadOnly Configure As New GridConfigurePart, Zoom As New ZoomPart, [Option] As New GridOptionPart
            ''' <summary>
            ''' WorkingAxis and InFront are only stored and never read here. In ProEssentials,
            ''' WorkingAxis picks the axis that later settings apply to, and InFront draws the grid
            ''' over the data.
            ''' </summary>
            Public WorkingAxis As Integer, LineControl As Enums.GridLineControl, InFront As Boolean, Style As Enums.GridStyle
        End Class

        Public Class GridConfigurePart
            Public ManualScaleControlX, ManualScaleControlY As Enums.ManualScaleControl
            Public ManualMinX, ManualMaxX, ManualMinY, ManualMaxY As Double
        End Class

        ''' <summary>The zoomed range; Mode is True while zoomed. Read after PeZoomIn; set it, then Refresh.</summary>
        Public Class ZoomPart
            Public Mode As Boolean, MinX, MaxX, MinY, MaxY As Double
        End Class

        Public Class GridOptionPart
            ''' <summary>
            ''' MultiAxisStyle is only stored. This stub always draws a single X and Y axis, while
            ''' ProEssentials uses it to lay out several axes.
            ''' </summary>
            Public MultiAxisStyle As Integer
        End Class

        Public Class AnnotationPart
            Public Show As Boolean
            Public ReadOnly Line As New LineAnnotationPart
        End Class

        Public Class LineAnnotationPart
            Public ReadOnly XAxis As New PeList(Of Double)(Double.NaN), XAxisText As New PeList(Of String)("")
            Public ReadOnly XAxisType As New PeList(Of Enums.LineAnnotationType)(Enums.LineAnnotationType.ThinSolid)
            Public ReadOnly XAxisColor As New PeList(Of Color)(Color.Black)
            Public XAxisShow As Boolean = True, TextSize As Integer = 100
        End Class

        Public Class FunctionPart
            Private ReadOnly owner As Pesgo
            Public ReadOnly Image As ImagePart
            Public ReadOnly Dialog As DialogPart
            Friend Sub New(owner As Pesgo)
                Me.owner = owner
                Image = New ImagePart(owner)
                Dialog = New DialogPart(owner)
            End Sub

            ''' <summary>Applies all settings and redraws.</summary>
            Public Sub ReinitializeResetImage()
                owner.Apply()
            End Sub

            Public Sub UndoZoom()
                owner.PeGrid.Zoom.Mode = False
                owner.zg.GraphPane.ZoomStack.Clear()
                owner.Apply()
            End Sub

            ''' <summary>Converts control pixels to graph values (X is an OLE date on a date axis).</summary>
            Public Sub ConvPixelToGraph(axis As Integer, x As Integer, y As Integer, ByRef graphX As Double, ByRef graphY As Double,
                                        Optional rightAxis As Boolean = False, Optional topAxis As Boolean = False, Optional viceVersa As Boolean = False)
                ' This stub ignores axis, rightAxis, topAxis and viceVersa and always converts
                ' pixels to values on the pane's main axes. In ProEssentials, viceVersa makes the
                ' call convert graph values to pixels, and the other arguments choose the axis.
                owner.zg.GraphPane.ReverseTransform(New PointF(x, y), graphX, graphY)
            End Sub
        End Class

        Public Class ImagePart
            Private ReadOnly owner As Pesgo
            Friend Sub New(owner As Pesgo)
                Me.owner = owner
            End Sub
            Public Sub PngToFile(width As Integer, height As Integer, path As String)
                ' The file is written by GDI+, which takes no backslash as a separator off Windows.
                Using bmp = owner.Render(width, height)
                    bmp.Save(path.Replace("\"c, IO.Path.DirectorySeparatorChar), Imaging.ImageFormat.Png)
                End Using
            End Sub
        End Class

        Public Class DialogPart
            Private ReadOnly owner As Pesgo
            Friend Sub New(owner As Pesgo)
                Me.owner = owner
            End Sub

            ''' <summary>Prints the chart drawn at width x height, fitted into the page margins.</summary>
            Public Sub Print(showDialog As Boolean, width As Integer, height As Integer)
                Using bmp = owner.Render(width, height), doc As New Printing.PrintDocument
                    AddHandler doc.PrintPage,
                        Sub(s, e)
                            Dim r = e.MarginBounds
                            Dim k = Math.Min(r.Width / width, r.Height / height)
                            e.Graphics.DrawImage(bmp, r.X, r.Y, CSng(width * k), CSng(height * k))
                        End Sub
                    Try
                        If showDialog Then
                            Using dlg As New PrintDialog With {.Document = doc, .UseEXDialog = True}
                                If dlg.ShowDialog() <> DialogResult.OK Then Return
                            End Using
                        End If
                        doc.Print()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "Print")
                    End Try
                End Using
            End Sub
        End Class

        Public Class UserInterfacePart
            Public ReadOnly Allow As New AllowPart, Scrollbar As New ScrollbarPart, HotSpot As New HotSpotPart, Cursor As New CursorPart, Menu As New MenuPart
        End Class

        Public Class AllowPart
            ''' <summary>
            ''' Only Popup and Zooming are read here; Customization and ZoomStyle are stored and
            ''' ignored. The zoom box is always a dashed gray rectangle, whereas in ProEssentials
            ''' ZoomStyle chooses how the zoom box is drawn.
            ''' </summary>
            Public Customization As Boolean, Popup As Boolean = True, Zooming As Enums.AllowZooming, ZoomStyle As Enums.ZoomStyle
        End Class

        Public Class ScrollbarPart
            ''' <summary>
            ''' Both flags are only stored, so no scrollbar appears while zoomed. ProEssentials uses
            ''' them to show scrollbars for a zoomed range.
            ''' </summary>
            Public ScrollingHorzZoom, ScrollingVertZoom As Boolean
        End Class

        Public Class HotSpotPart
            ''' <summary>
            ''' Only XAxisLineAnnotation is read here; Axis is stored and ignored, so axes never
            ''' raise hot spot events in this stub.
            ''' </summary>
            Public Axis, XAxisLineAnnotation As Boolean
        End Class

        Public Class CursorPart
            ''' <summary>
            ''' Hand is only stored. The hover cursor over a line annotation is always the standard
            ''' hand cursor, whatever the value.
            ''' </summary>
            Public Hand As Integer
        End Class

        Public Class MenuPart
            ''' <summary>
            ''' Of these settings the stub reads only UndoZoom and ExportDialog, and Separator is
            ''' never read. The popup menu is ZedGraph's own, so the other items of ProEssentials'
            ''' built-in popup menu do not exist here to show or hide.
            ''' </summary>
            Public UndoZoom, ViewingStyle, Help, DataPrecision, GridLine, DataShadow, MarkDataPoints As Enums.MenuControl
            Public ShowLegend, PlotMethod, IncludeDataLabels, ExportDialog, BorderType, FontSize As Enums.MenuControl
            Public Separator As Boolean
            ''' <summary>"Title" or "Title|item1|item2"; submenu index 1 is item1.</summary>
            Public ReadOnly CustomMenuText As New PeList(Of String)("")
            Public ReadOnly CustomMenuLocation As New PeList(Of Enums.CustomMenuLocation)(Enums.CustomMenuLocation.Bottom)
            Public ReadOnly CustomMenuState As New PeTable(Of Enums.CustomMenuState)(Enums.CustomMenuState.Unchecked)
            Public ReadOnly CustomMenu As New PeTable(Of Enums.CustomMenu)(Enums.CustomMenu.Show)
        End Class

        Public Class ConfigurePart
            ''' <summary>
            ''' RenderEngine is only stored, and drawing always goes through ZedGraph on GDI+.
            ''' ProEssentials uses it to choose between GDI+ and Direct2D.
            ''' </summary>
            Public RenderEngine As Enums.RenderEngine, AntiAliasGraphics, AntiAliasText As Boolean
        End Class

        Public Class ColorPart
            Public ReadOnly SubsetColors As New PeList(Of Color)(Color.Empty), PointColors As New PeTable(Of Color)(Color.Empty)
        End Class

        Public Class FontPart
            Public FontSize As Enums.FontSize = Enums.FontSize.Medium
        End Class

        Public Class LegendPart
            ''' <summary>Subset shown in each legend slot; -1 leaves the slot empty.</summary>
            Public ReadOnly SubsetsToLegend As New PeList(Of Integer)(-1)
            Public ReadOnly SubsetPointTypes As New PeList(Of Enums.PointType)(Enums.PointType.DotSolid)
            Public ReadOnly SubsetLineTypes As New PeList(Of Enums.LineType)(Enums.LineType.ThinSolid)
            ''' <summary>
            ''' SimplePoint, SimpleLine and Style are only stored. The legend is always one
            ''' horizontal row of ZedGraph entries at the bottom, whatever they hold.
            ''' </summary>
            Public SimplePoint, SimpleLine As Boolean, Style As Enums.LegendStyle
        End Class
#End Region
    End Class

End Namespace

Namespace Global.Gigasoft.ProEssentials.EventArg

    Public Class CustomMenuEventArgs
        Inherits EventArgs
        Public MenuIndex As Integer
        Public SubmenuIndex As Integer
    End Class

    Public Class DataHotSpotEventArgs
        Inherits EventArgs
        Public SubsetIndex As Integer
        Public PointIndex As Integer
    End Class

    Public Class GraphAnnotHotSpotEventArgs
        Inherits EventArgs
        Public AnnotationIndex As Integer
    End Class

End Namespace

Namespace Global.Gigasoft.ProEssentials.Enums

    Public Enum ManualScaleControl : None = 0 : Min = 1 : Max = 2 : MinMax = 3 : End Enum
    ''' <summary>The callers also give 17 (points plus line, marked by point type) and 33 (band border line).</summary>
    Public Enum SGraphPlottingMethods : Line = 0 : Point = 1 : PointsPlusLine = 2 : End Enum
    Public Enum PointType : Plus = 0 : Cross = 1 : Dot = 2 : DotSolid = 3 : Square = 4 : SquareSolid = 5 : End Enum
    Public Enum LineType : ThinSolid = 0 : Dash = 1 : Dot = 2 : DashDot = 3 : MediumSolid = 4 : ThickSolid = 5 : ExtraThickSolid = 6 : End Enum
    ''' <summary>Same numbers as LineType.</summary>
    Public Enum LineAnnotationType : ThinSolid = 0 : Dash = 1 : Dot = 2 : DashDot = 3 : MediumSolid = 4 : End Enum
    Public Enum LegendStyle : TwoLine = 0 : OneLine = 1 : End Enum
    Public Enum GridLineControl : Both = 0 : YAxis = 1 : XAxis = 2 : NoGrid = 3 : End Enum
    Public Enum GridStyle : Thin = 0 : Dot = 1 : Dash = 2 : End Enum
    Public Enum AllowZooming : None = 0 : Horizontal = 1 : Vertical = 2 : HorzAndVert = 3 : End Enum
    Public Enum ZoomStyle : Ro2Not = 0 : Transparent = 1 : End Enum
    Public Enum MenuControl : [Default] = 0 : Show = 1 : Hide = 2 : End Enum
    Public Enum CustomMenuLocation : Bottom = 0 : Top = 1 : End Enum
    Public Enum CustomMenuState : Unchecked = 0 : Checked = 1 : End Enum
    Public Enum CustomMenu : Show = 0 : Grayed = 1 : Hide = 2 : End Enum
    Public Enum RenderEngine : GdiPlus = 0 : Direct2D = 1 : End Enum
    Public Enum FontSize : Medium = 0 : Large = 1 : Small = 2 : End Enum
    Public Enum MinimumPointSize : Small = 1 : Medium = 2 : Large = 3 : End Enum

End Namespace
