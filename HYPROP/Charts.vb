' Shared helpers that configure ProEssentials scientific-graph (Pesgo) controls for five chart
' kinds: conductivity and retention result curves over pF, a K(Θ) result curve, and time-series
' charts of weight and tension. There are also small colour-palette and data-range utilities. Each
' Format method writes axes, labels, colours, legend and menus onto the control passed in and ends
' with ReinitializeResetImage. The three result formatters also overwrite every point with the
' null marker -99999, so they must run before data is loaded, and GetMinMax later skips that
' marker when it measures chosen subsets. The Change…Language methods only rewrite texts on an
' already formatted chart, and DisplayMeasuredValueSelector draws vertical start, stop and
' air-entry markers from a HypropData object onto the tension and weight charts.
Imports Gigasoft.ProEssentials
Imports Gigasoft.ProEssentials.Enums

Public Class Charts
    ''' <summary>
    ''' Holds the bounds of a chart's data as four Single values. GetMinMax both takes one of these,
    ''' whose fields serve as per-field fallbacks, and returns a freshly computed one.
    ''' </summary>
    Structure MinMax
        Dim yMin As Single
        Dim yMax As Single
        Dim xMin As Single
        Dim xMax As Single
    End Structure

    Public Shared Sub CreateGraph(ByRef Graph As Pesgo)
    End Sub

    ''' <summary>
    ''' Folds an index into the range 0 to 9 by subtracting 10 for indices 10 through 19 and 20 for
    ''' indices of 20 or more. For example, 15 gives 5 and 25 gives 5, but 35 gives 15 because only
    ''' one subtraction is ever made. Indices below 10, including negative ones, come back
    ''' unchanged.
    ''' </summary>
    Public Shared Function ColorTableIndex(ByVal Index As Integer) As Integer
        ColorTableIndex = Index
        ' The lower test is strict, so 10 itself falls into this branch (10 becomes 0) and 9 does
        ' not; 20 and above go to the ElseIf.
        If Index > 9 AndAlso Index < 20 Then
            ColorTableIndex -= 10
        ElseIf Index >= 20 Then
            ColorTableIndex -= 20
        End If
    End Function

    ''' <summary>
    ''' Returns one of ten fixed colours for a palette index, after applying the same one-step
    ''' folding as ColorTableIndex (10–19 minus 10, 20 and above minus 20).
    ''' </summary>
    Public Shared Function ColorTable(ByVal Index As Integer) As Color
        ' The nested If reproduces ColorTableIndex inline. When the folded value is outside 0 to 9
        ' (for example 30 becomes 10, or any negative input), no Case matches, and the function
        ' ends without a Return, yielding the default Color value.
        Select Case If(Index > 9 AndAlso Index < 20, Index - 10, _
                       If(Index >= 20, Index - 20, Index))
            Case 0
                Return Color.FromArgb(79, 129, 189) '4F81BD 
            Case 1
                Return Color.FromArgb(192, 80, 77) 'C0504D
            Case 2
                Return Color.FromArgb(155, 187, 89) '9BBB59
            Case 3
                Return Color.FromArgb(128, 100, 162) '8064A2
            Case 4
                Return Color.FromArgb(75, 172, 198) '4BACC6
            Case 5
                Return Color.FromArgb(247, 150, 70) 'F79646
            Case 6
                Return Color.FromArgb( 128, 128, 128 ) '808080
            Case 7
                Return Color.FromArgb(255, 0, 0) 'FF0000
            Case 8
                Return Color.FromArgb(255, 192, 0) 'FFC000
            Case 9
                Return Color.FromArgb(0, 32, 96) '002060
        End Select
    End Function

    ''' <summary>
    ''' Scans the listed subsets of Graph over every point index and returns the smallest and
    ''' largest X and Y among points whose Y is not the null marker -99999. Each bound that no point
    ''' updated is taken from Values instead. Values is passed ByRef but is only read.
    ''' </summary>
    Public shared Function GetMinMax( Graph As Pesgo , Subsets As Integer() , ByRef Values As MinMax ) As MinMax
        ' Each minimum starts at Single.MaxValue and each maximum at Single.MinValue, so the first
        ' counted point replaces all four. Those starting values also signal afterwards that no
        ' point was counted.
        GetMinMax.xMin = Single.MaxValue
        GetMinMax.xMax = Single.MinValue
        GetMinMax.yMin = Single.MaxValue
        GetMinMax.yMax = Single.MinValue
        With Graph
            ' The outer loop runs over point indices and the inner loop over the caller's subset
            ' numbers. The range therefore covers only the subsets in Subsets, in any order, and
            ' duplicates in the array do no harm. An empty Subsets array leaves all four sentinels
            ' untouched.
            For x As Integer = 0 To .PeData.Points - 1
                For y As Integer = 0 To Subsets.Length - 1
                    ' A point is skipped only when its Y equals -99999 exactly. For instance, with
                    ' Subsets = {1, 2} and Y values 3, -99999 and 7, yMin becomes 3 and yMax
                    ' becomes 7.
                    If .PeData.Y(Subsets(y), x  ) <> -99999 AndAlso .PeData.Y(Subsets(y), x  ) < GetMinMax.yMin Then GetMinMax.yMin = .PeData.Y(Subsets(y), x  )
                    If .PeData.Y(Subsets(y), x  ) <> -99999 AndAlso .PeData.Y(Subsets(y), x  ) > GetMinMax.yMax Then GetMinMax.yMax = .PeData.Y(Subsets(y), x  )
                    ' The X bounds use the same Y-based null test, so a point's X is included
                    ' whenever its Y is valid, whatever that X value is.
                    If .PeData.Y(Subsets(y), x  ) <> -99999 AndAlso .PeData.X(Subsets(y), x  ) < GetMinMax.xMin Then GetMinMax.xMin = .PeData.X(Subsets(y), x  )
                    If .PeData.Y(Subsets(y), x  ) <> -99999 AndAlso .PeData.X(Subsets(y), x  ) > GetMinMax.xMax Then GetMinMax.xMax = .PeData.X(Subsets(y), x  )
                Next
            Next
        End With
        ' Fallback per field: if no point was counted, all four bounds come from Values. Otherwise
        ' none do, because a single counted point sets all four.
        If GetMinMax.xMin = Single.MaxValue Then GetMinMax.xMin = Values.xMin
        If GetMinMax.xMax = Single.MinValue Then GetMinMax.xMax = Values.xMax
        If GetMinMax.yMin = Single.MaxValue Then GetMinMax.yMin = Values.yMin
        If Getminmax.yMax = Single.MinValue Then Getminmax.yMax = Values.yMax
    End function

    ''' <summary>
    ''' Sets up the conductivity-versus-pF result chart with five subsets: a fitted function line,
    ''' measured data, added data, and two translucent band subsets. When DisplayResults is False it
    ''' also fixes the size at 5 subsets by 101 points; when True, the caller's existing Subsets and
    ''' Points counts are kept and cleared.
    ''' </summary>
    Public Shared Sub FormatConductivityResultChart(ByRef Graph As Pesgo , DisplayResults As Boolean)
        Dim DayUnitX As Object = ( 1D / 24D ) / 60D 
        Dim dayUnitY As Object = ( 1D / 24D ) / 60D / 2D
        With Graph
            ' Only when results are not being displayed are the subset and point counts forced. In
            ' the other case, the counts the caller set earlier decide how many entries the
            ' null-filling loop below clears.
            If DisplayResults = False Then
                .PeData.Subsets = 5
                .PeData.Points = 101
            End If
            ' Both Y and X null markers are set to -99999, which is the value the loop below
            ' writes. It is also the value GetMinMax ignores, so cleared points are neither drawn
            ' nor counted.
            .PeData.NullDataValue = -99999 
            .PeData.NullDataValueX = -99999 
            ' Every X and Y of every subset is overwritten with the null marker. Any data already
            ' on the control is therefore lost, so callers fill the chart only after this method
            ' returns.
            For i As Integer = 0 To .PeData.Points - 1
                For j As Integer = 0 To .PeData.Subsets - 1
                    .PeData.X(j, i ) = -99999
                    .PeData.Y(j, i ) = -99999
                Next
            Next
            .PePlot.Option.BarGlassEffect = True
            .PeString.MainTitle = My.Resources.Conductivity + " K(pF)"
            .PeString.SubTitle = ""
            .PeData.DateTimeMode = False
            ' Manual MinMax scaling pins the x axis to pF 0 through 5.001 and, below, the y axis
            ' to -5 through 1 (log10 of K in cm/d). With AutoScaleData off, loaded data does not
            ' widen these limits; the user changes the view only by zooming.
            .PeGrid.Configure.ManualScaleControlX = ManualScaleControl.MinMax
            .PeGrid.Configure.ManualMinX = 0
            .PeGrid.Configure.ManualMaxX = 5.001
            .PeGrid.WorkingAxis = 0
            .PeString.YAxisLabel = "log 10 [K in cm/d]"
            .PeString.XAxisLabel = "pF [-]"
            .PeGrid.Configure.ManualScaleControlY = ManualScaleControl.MinMax
            .PeGrid.Configure.ManualMinY = -5
            .PeGrid.Configure.ManualMaxY = 1
            .PeData.AutoScaleData = False
            .PeString.SubsetLabels(0) = "function"
            .PeString.SubsetLabels(1) = "data"
            .PeString.SubsetLabels(2) = "added data"
            .PeString.SubsetLabels(3) = "Unsicherheitsbandbreite"
            .PeString.SubsetLabels(4) = "Unsicherheitsbandbreite LOW"
            .PeColor.SubsetColors(0) = Color.FromArgb(255, 0, 0, 0)
            .PeColor.SubsetColors(1) = Color.FromArgb(255, 153, 153, 153 )
            .PeColor.SubsetColors(2) = Color.FromArgb(255, 153, 153, 153)
            ' Subsets 3 and 4 share subset 1's grey but with alpha 80 instead of 255, so the two
            ' band subsets are drawn semi-transparent over the opaque black function and grey
            ' data.
            .PeColor.SubsetColors(3) = Color.FromArgb(80, 153, 153, 153)
            .PeColor.SubsetColors(4) = Color.FromArgb(80, 153, 153, 153)
            ' Subset 0 is drawn as a plain line, subsets 1 and 2 as points joined by lines, and
            ' subsets 3 and 4 use the numeric plotting method 33 as given.
            .PePlot.Methods(0) = SGraphPlottingMethods.Line
            .PePlot.Methods(1) = SGraphPlottingMethods.PointsPlusLine
            .PePlot.Methods(2) = SGraphPlottingMethods.PointsPlusLine
            .PePlot.Methods(3) = 33
            .PePlot.Methods(4) = 33
            ' The DotFormatLarge setting chooses both the legend point style for the data subset
            ' and the chart-wide minimum point size. Changing the setting has no effect until this
            ' method runs again.
            If My.Settings.DotFormatLarge = False Then
                .PeLegend.SubsetPointTypes(1) = PointType.DotSolid
                .PePlot.Option.MinimumPointSize = MinimumPointSize.Small
            Else
                .PeLegend.SubsetPointTypes(1) = PointType.Dot
                .PePlot.Option.MinimumPointSize = MinimumPointSize.Large
            End If
            .PeLegend.SubsetPointTypes(2) = PointType.DotSolid
            .PeLegend.SubsetPointTypes(3) = PointType.DotSolid
            .PeLegend.SubsetPointTypes(4) = PointType.DotSolid
            .PeLegend.SubsetLineTypes(0) = LineType.ExtraThickSolid
            .PeLegend.SubsetLineTypes(1) = LineType.MediumSolid
            .PeLegend.SubsetLineTypes(2) = LineType.MediumSolid
            .PeLegend.SubsetLineTypes(3) = LineType.MediumSolid
            .PeLegend.SubsetLineTypes(4) = LineType.MediumSolid
            .PePlot.DataShadows = 0
            .PeLegend.SimplePoint = True
            .PeLegend.SimpleLine = True
            .PeLegend.Style = LegendStyle.OneLine
            ' The control's Name selects the legend. The chart named ConductivityResultCurve1
            ' omits the function subset 0 and lists only data and added data, while any other name
            ' lists 0, 1 and 2. Both variants keep the band subsets 3 and 4 out of the legend with
            ' -1.
            If .Name = "ConductivityResultCurve1" Then
                .PeLegend.SubsetsToLegend(0 ) = -1
                .PeLegend.SubsetsToLegend(1) = 1
                .PeLegend.SubsetsToLegend(2) = 2
                .PeLegend.SubsetsToLegend(3) = -1
                .PeLegend.SubsetsToLegend(4) = -1
            Else
                    .PeLegend.SubsetsToLegend(0 ) = 0
                    .PeLegend.SubsetsToLegend(1 ) = 1
                    .PeLegend.SubsetsToLegend(2 ) = 2
                    .PeLegend.SubsetsToLegend(3) = -1
                    .PeLegend.SubsetsToLegend(4 ) = -1
            End If
            .PeGrid.LineControl = GridLineControl.Both
            .PeGrid.InFront = True
            .PeGrid.Style = GridStyle.Dot
            .PeUserInterface.Allow.Zooming = AllowZooming.HorzAndVert
            .PeUserInterface.Scrollbar.ScrollingHorzZoom = True
            .PeUserInterface.Scrollbar.ScrollingVertZoom = True
            .PeUserInterface.Allow.Customization = False
            .PeUserInterface.Allow.Popup = True
            .PeUserInterface.Menu.UndoZoom = MenuControl.Show
            ' Most built-in popup menu entries are hidden. Undo zoom and font size remain, and
            ' export is shown by the later assignment, which overrides the Hide a few lines above
            ' because the last value written wins.
            .PeUserInterface.Menu.ViewingStyle = MenuControl.Hide
            .PeUserInterface.Menu.Help = MenuControl.Hide
            .PeUserInterface.Menu.DataPrecision = MenuControl.Hide
            .PeUserInterface.Menu.GridLine = MenuControl.Hide
            .PeUserInterface.Menu.DataShadow = MenuControl.Hide
            .PeUserInterface.Menu.MarkDataPoints = MenuControl.Hide
            .PeUserInterface.Menu.ShowLegend = MenuControl.Hide
            .PeUserInterface.Menu.PlotMethod = MenuControl.Hide
            .PeUserInterface.Menu.IncludeDataLabels = MenuControl.Hide
            .PeUserInterface.Menu.ExportDialog = MenuControl.Hide
            .PeUserInterface.Menu.BorderType = MenuControl.Hide
            .PeUserInterface.Menu.FontSize = MenuControl.Show
            .PeUserInterface.Menu.Separator = False
            .PeUserInterface.Menu.ExportDialog = MenuControl.Show
            ' The custom menu entries below are created only when the AccessRights setting equals
            ' 255. With any other value, the popup menu carries none of them, including Print.
            If My.Settings.AccessRights = 255 Then
                .PeUserInterface.Menu.CustomMenuText(0) = My.Resources.Print
                .PeUserInterface.Menu.CustomMenuLocation(0) = CustomMenuLocation.Top 
                ' The text holds a heading and pipe-separated entries, and CustomMenuState(1, n)
                ' marks entry n. Entry 1 (pF) starts checked, matching the pF axis configured
                ' above. Code that handles the menu must keep these states in step with the axis
                ' it actually shows.
                .PeUserInterface.Menu.CustomMenuText(1) = "Einheit x-Achse|pF|kPa|hPa|cm"
                .PeUserInterface.Menu.CustomMenuState(1 , 1) = CustomMenuState.Checked 
                .PeUserInterface.Menu.CustomMenuState(1 , 2) = CustomMenuState.Unchecked 
                .PeUserInterface.Menu.CustomMenuState(1 , 3) = CustomMenuState.Unchecked
                .PeUserInterface.Menu.CustomMenuState(1, 4) = CustomMenuState.Unchecked 
                ' Scaling submenu for the x axis with linear checked first. CustomMenu(2, 2)
                ' explicitly shows its second entry, log.
                .PeUserInterface.Menu.CustomMenuText(2) = "Skalierung x-Achse|linear|log"
                .PeUserInterface.Menu.CustomMenuState(2 , 1) = CustomMenuState.Checked 
                .PeUserInterface.Menu.CustomMenuState(2 , 2) = CustomMenuState.Unchecked 
                .PeUserInterface.Menu.CustomMenu(2 , 2) = CustomMenu.Show 
                ' The y unit submenu offers four choices with the first, log10(cm/d), checked,
                ' which agrees with the y-axis label set above.
                .PeUserInterface.Menu.CustomMenuText(3) = "Einheit y-Achse|log10(cm/d)|log10(m/s)|cm/d|m/s"
                .PeUserInterface.Menu.CustomMenuState(3 , 1) = CustomMenuState.Checked 
                .PeUserInterface.Menu.CustomMenuState(3 , 2) = CustomMenuState.Unchecked 
                .PeUserInterface.Menu.CustomMenuState(3 , 3) = CustomMenuState.Unchecked
                .PeUserInterface.Menu.CustomMenuState(3, 4) = CustomMenuState.Unchecked 
                .PeUserInterface.Menu.CustomMenuText(4) = "Skalierung y-Achse|linear|log"
                .PeUserInterface.Menu.CustomMenuState(4 , 1) = CustomMenuState.Checked
                .PeUserInterface.Menu.CustomMenuState(4 , 2) = CustomMenuState.Unchecked 
                .PeUserInterface.Menu.CustomMenu(4 , 2) = CustomMenu.Show 
                ' Slot 5, reset scaling, is placed at the top of the popup menu like Print, so
                ' both appear above the built-in entries.
                .PeUserInterface.Menu.CustomMenuText(5) = "Skalierung rückgängig"
                .PeUserInterface.Menu.CustomMenuLocation(5) = CustomMenuLocation.Top 
                .PeUserInterface.Menu.CustomMenu(5 , 0) = CustomMenu.Show 
            End If
            .PeUserInterface.HotSpot.Axis = True
            .PeAnnotation.Show = True
            ' A dashed black vertical line is drawn at pF 4.2 and labelled with that value. The
            ' line stays fixed in axis units, so it moves with zooming and is unaffected by the
            ' data.
            .PeUserInterface.HotSpot.XAxisLineAnnotation = -1
            .PeAnnotation.Line.XAxis(0 ) = 4.2
            .PeAnnotation.Line.XAxisShow = True
            .PeAnnotation.Line.XAxisText(0 ) = "|c  pF 4.2"
            .PeAnnotation.Line.TextSize = 100
            .PeAnnotation.Line.XAxisType(0 ) = LineAnnotationType.Dash 
            .PeAnnotation.Line.XAxisColor(0 ) = Color.Black 
            .PeConfigure.RenderEngine = RenderEngine.GdiPlus
            .PeConfigure.AntiAliasGraphics = True
            .PeConfigure.AntiAliasText = True
            ' Rebuilds the chart image from all the properties set above. It is called last so
            ' that the displayed chart reflects every setting in one pass.
            .PeFunction.ReinitializeResetImage()
        End With
    End Sub

    ''' <summary>
    ''' Sets up the retention result chart (volumetric water content over pF) the same way as the
    ''' conductivity chart, but with six subsets and a y axis pinned to 0 through 100. The extra
    ''' subset 5 is an opaque grey points-and-line series that never appears in the legend.
    ''' </summary>
    Public Shared Sub FormatRetentionResultChart(ByRef Graph As Pesgo , DisplayResults As Boolean)
        Dim DayUnitX As Object = ( 1D / 24D ) / 60D 
        Dim DayUnitY As Object = ( 1D / 24D ) / 60D / 2D 
        With Graph
            ' When DisplayResults is False the size becomes 6 subsets by 101 points. Otherwise the
            ' caller's counts are kept, and the loop below nulls all of their entries.
            If DisplayResults = False Then
                .PeData.Subsets = 6
                .PeData.Points = 101
            End If
            .PeData.NullDataValue = -99999 
            .PeData.NullDataValueX = -99999 
            For i As Integer = 0 To .PeData.Points - 1
                For j As Integer = 0 To .PeData.Subsets - 1
                    .PeData.X(j, i ) = -99999
                    .PeData.Y(j, i ) = -99999
                Next
            Next
            .PePlot.Option.BarGlassEffect = True
            .PeString.MainTitle = My.Resources.Retention + " Θ(pF)"
            .PeString.SubTitle = ""
            .PeData.DateTimeMode = False
            .PeGrid.Configure.ManualScaleControlX = ManualScaleControl.MinMax
            .PeGrid.Configure.ManualMinX = 0
            .PeGrid.Configure.ManualMaxX = 5.001
            .PeGrid.WorkingAxis = 0
            .PeString.YAxisLabel = My.Resources.VolumetricWaterContent
            .PeString.XAxisLabel = "pF [-]"
            .PeGrid.Configure.ManualScaleControlY = ManualScaleControl.MinMax
            .PeGrid.Configure.ManualMinY = 0
            .PeGrid.Configure.ManualMaxY = 100
            .PeData.AutoScaleData = False
            .PeString.SubsetLabels(0) = "function"
            .PeString.SubsetLabels(1) = "data"
            .PeString.SubsetLabels(2) = "added data"
            .PeString.SubsetLabels(3) = "Unsicherheitsbandbreite"
            .PeString.SubsetLabels(4) = "Unsicherheitsbandbreite LOW"
            .PeColor.SubsetColors(0) = Color.FromArgb(255, 0, 0, 0)
            .PeColor.SubsetColors(1) = Color.FromArgb(255, 153, 153, 153) 
            .PeColor.SubsetColors(2) = Color.FromArgb(255, 153, 153, 153) 
            .PeColor.SubsetColors(3) = Color.FromArgb(80, 153, 153, 153) 
            .PeColor.SubsetColors(4) = Color.FromArgb(80, 153, 153, 153)
            ' Subset 5 shares the grey of the data subsets. No label for it is assigned in this
            ' method, so it keeps whatever text the control already had.
            .PeColor.SubsetColors(5) = Color.FromArgb(255, 153, 153, 153)
            .PePlot.Methods(0) = SGraphPlottingMethods.Line
            .PePlot.Methods(1) = SGraphPlottingMethods.PointsPlusLine
            .PePlot.Methods(2) = SGraphPlottingMethods.PointsPlusLine
            .PePlot.Methods(3) = 33
            .PePlot.Methods(4) = 33
            .PePlot.Methods(5) = SGraphPlottingMethods.PointsPlusLine
            If My.Settings.DotFormatLarge = False Then
                .PeLegend.SubsetPointTypes(1) = PointType.DotSolid
                .PePlot.Option.MinimumPointSize = MinimumPointSize.Small
            Else
                .PeLegend.SubsetPointTypes(1) = PointType.Dot
                .PePlot.Option.MinimumPointSize = MinimumPointSize.Large
            End If
            .PeLegend.SubsetPointTypes(2) = PointType.DotSolid
            .PeLegend.SubsetPointTypes(3) = PointType.DotSolid
            .PeLegend.SubsetPointTypes(4) = PointType.DotSolid
            .PeLegend.SubsetPointTypes(5) = PointType.DotSolid
            .PeLegend.SubsetLineTypes(0) = LineType.ExtraThickSolid
            .PeLegend.SubsetLineTypes(1) = LineType.MediumSolid
            .PeLegend.SubsetLineTypes(2) = LineType.MediumSolid
            .PeLegend.SubsetLineTypes(3) = LineType.MediumSolid
            .PeLegend.SubsetLineTypes(4) = LineType.MediumSolid
            .PeLegend.SubsetLineTypes(5) = LineType.MediumSolid
            .PePlot.DataShadows = 0
            .PeLegend.SimplePoint = True
            .PeLegend.SimpleLine = True
            .PeLegend.Style = LegendStyle.OneLine 
            ' The name test works as in the conductivity chart. The RetentionResultCurve1 chart
            ' hides the function line from the legend, while other charts list 0, 1 and 2, and
            ' subsets 3, 4 and 5 are always left out.
            If .Name = "RetentionResultCurve1" Then
                .PeLegend.SubsetsToLegend(0 ) = -1
                .PeLegend.SubsetsToLegend(1) = 1
                .PeLegend.SubsetsToLegend(2) = 2
                .PeLegend.SubsetsToLegend(3) = -1
                .PeLegend.SubsetsToLegend(4) = -1
                .PeLegend.SubsetsToLegend(5 ) = -1
            Else
                .PeLegend.SubsetsToLegend(0 ) = 0
                .PeLegend.SubsetsToLegend(1 ) = 1
                .PeLegend.SubsetsToLegend(2 ) = 2
                .PeLegend.SubsetsToLegend(3 ) = -1
                .PeLegend.SubsetsToLegend(4 ) = -1
                .PeLegend.SubsetsToLegend(5) = -1
            End If
            .PeGrid.LineControl = GridLineControl.Both
            .PeGrid.InFront = True
            .PeGrid.Style = GridStyle.Dot
            .PeUserInterface.Allow.Zooming = AllowZooming.HorzAndVert
            .PeUserInterface.Scrollbar.ScrollingHorzZoom = True
            .PeUserInterface.Scrollbar.ScrollingVertZoom = True
            .PeUserInterface.Allow.Customization = False
            .PeUserInterface.Allow.Popup = True
            .PeUserInterface.Menu.UndoZoom = MenuControl.Show
            .PeUserInterface.Menu.ViewingStyle = MenuControl.Hide
            .PeUserInterface.Menu.Help = MenuControl.Hide
            .PeUserInterface.Menu.DataPrecision = MenuControl.Hide
            .PeUserInterface.Menu.GridLine = MenuControl.Hide
            .PeUserInterface.Menu.DataShadow = MenuControl.Hide
            .PeUserInterface.Menu.MarkDataPoints = MenuControl.Hide
            .PeUserInterface.Menu.ShowLegend = MenuControl.Hide
            .PeUserInterface.Menu.PlotMethod = MenuControl.Hide
            .PeUserInterface.Menu.IncludeDataLabels = MenuControl.Hide 
            .PeUserInterface.Menu.ExportDialog = MenuControl.Hide
            .PeUserInterface.Menu.BorderType = MenuControl.Hide
            .PeUserInterface.Menu.FontSize = MenuControl.Show
            .PeUserInterface.Menu.Separator = False
            .PeUserInterface.Menu.ExportDialog = MenuControl.Show
            If My.Settings.AccessRights = 255 Then
                .PeUserInterface.Menu.CustomMenuText(0) = My.Resources.Print
                .PeUserInterface.Menu.CustomMenuLocation(0) = CustomMenuLocation.Top 
                .PeUserInterface.Menu.CustomMenuText(1) = "Einheit x-Achse|pF|kPa|hPa|cm"
                .PeUserInterface.Menu.CustomMenuState(1, 1) = CustomMenuState.Checked
                .PeUserInterface.Menu.CustomMenuState(1, 2) = CustomMenuState.Unchecked
                .PeUserInterface.Menu.CustomMenuState(1, 3) = CustomMenuState.Unchecked
                .PeUserInterface.Menu.CustomMenuState(1, 4) = CustomMenuState.Unchecked 
                .PeUserInterface.Menu.CustomMenuText(2) = "Skalierung x-Achse|linear|log"
                .PeUserInterface.Menu.CustomMenuState( 2 , 1 ) = CustomMenuState.Checked 
                .PeUserInterface.Menu.CustomMenuState(2, 2) = CustomMenuState.Unchecked
                .PeUserInterface.Menu.CustomMenu(2 , 2 ) = CustomMenu.Show 
                ' Here slots 3 and 4 (the y unit and y scaling menus of the conductivity chart)
                ' are given no text and are grayed. On this chart only the x-axis unit and scaling
                ' submenus are active.
                .PeUserInterface.Menu.CustomMenu(3, 0) = CustomMenu.Grayed
                .PeUserInterface.Menu.CustomMenu(4, 0) = CustomMenu.Grayed
                .PeUserInterface.Menu.CustomMenuText(5) = "Skalierung rückgängig"
                .PeUserInterface.Menu.CustomMenuLocation(5) = CustomMenuLocation.Top 
                .PeUserInterface.Menu.CustomMenu(5 , 0) = CustomMenu.Show 
            End If
            .PeUserInterface.HotSpot.Axis = True
            .PeAnnotation.Show = True
            .PeUserInterface.HotSpot.XAxisLineAnnotation = -1
            .PeAnnotation.Line.XAxis(0 ) = 4.2
            .PeAnnotation.Line.XAxisShow = True
            .PeAnnotation.Line.XAxisText(0 ) = "|c  pF 4.2"
            .PeAnnotation.Line.TextSize = 100
            .PeAnnotation.Line.XAxisType(0 ) = LineAnnotationType.Dash 
            .PeAnnotation.Line.XAxisColor(0 ) = Color.Black 
            .PeConfigure.RenderEngine = RenderEngine.GdiPlus
            .PeConfigure.AntiAliasGraphics = True
            .PeConfigure.AntiAliasText = True
            .PeFunction.ReinitializeResetImage()
        End With
    End Sub


    ''' <summary>
    ''' Refreshes the texts of an already formatted weight chart from the current resources, so a
    ''' language switch relabels it without resetting data or scaling. Custom menu slots 0 and 1 are
    ''' rewritten with Print and undo-zoom texts.
    ''' </summary>
    Public Shared Sub ChangeScalesGraphLanguage(ByRef Graph As Pesgo )
        With Graph
            .PeString.MainTitle = ""
            .PeString.SubTitle = ""
            .PeUserInterface.Menu.CustomMenuText(0) = My.Resources.Print
            .PeUserInterface.Menu.CustomMenuText(1) = My.Resources.UndoZoom
            .PeString.YAxisLabel = My.Resources.Weight + " [g]"
            .PeString.XAxisLabel = My.Resources.Time
            .PeFunction.ReinitializeResetImage()
        End With
    End Sub

    ''' <summary>
    ''' Sets up the weight-over-time chart with two subsets: the weight line (0) and the reduced
    ''' data points (1). It sizes the point count from the data arrays so the caller can then fill
    ''' the chart.
    ''' </summary>
    Public Shared Sub FormatScalesChart(ByRef Graph As Pesgo , data As HypropData)
        Dim XDayUnitX As Object
        Dim DayUnitX As Object = ( 1D / 24D ) / 60D 
        Dim DayUnitY As Object = ( 1D / 24D ) / 60D / 2D
            ' The current date and time as an OLE automation date (days as a Double). It becomes
            ' the left edge of the initial time window.
            XDayUnitX = Now.ToOADate 
            With Graph
            .PeData.Subsets = 2
            ' Point count is at least 100, or one more than the weight count when that is larger.
            ' For example, 50 weights give 100 points and 250 weights give 251. IIf returns
            ' Object, which is converted to Integer on assignment.
            Dim l as Integer = IIf( data.Weight.Length < 100 , 100 ,data.Weight.Length +1  )
            ' When OUTINTERPOL is present and a quarter of its length exceeds l, that quarter is
            ' used instead. For example, with 251 from above and 1204 values, l becomes 301. The
            ' division yields a Double, which is rounded when stored in the Integer: 1206 / 4 =
            ' 301.5 rounds to 302.
            If data.OUTINTERPOL IsNot Nothing AndAlso data.OUTINTERPOL.Length / 4 > l Then l = data.OUTINTERPOL.Length / 4
            .PeData.Points =  l
            .PePlot.Option.BarGlassEffect = True
            ' The chart runs in date-time mode with X values kept in the double-precision Xii
            ' array. That array holds OLE date numbers such as the one computed from Now above.
            .PeData.DateTimeMode = True
            .PeData.UsingXDataii = True
            .PeGrid.Configure.ManualScaleControlX = ManualScaleControl.MinMax 
            .PeGrid.Configure.ManualMinX = XDayUnitX
            ' DayUnitX is 1/24/60 of a day, which is one minute in OLE date units. The initial x
            ' range is therefore now to one minute later, until zooming or new scaling changes it.
            .PeGrid.Configure.ManualMaxX = .PeGrid.Configure.ManualMinX + DayUnitX
            ' Unlike the result charts, the y axis has no manual limits, so the weight range comes
            ' from the data.
            .PeGrid.Configure.ManualScaleControlY = ManualScaleControl.None
            .PeData.SubsetByPoint = False
            .PeData.AutoScaleData = False
            .PeData.NullDataValue = -99999
            .PeData.NullDataValueX = -99999
            .PeGrid.LineControl = GridLineControl.Both
            .PeGrid.InFront = True
            .PeGrid.Style = GridStyle.Dot
            .PeString.MainTitle = ""
            .PeString.SubTitle = ""
            .PeString.YAxisLabel = My.Resources.Weight + " [g]"
            .PeString.XAxisLabel = My.Resources.Time
            .PeString.SubsetLabels(0) = My.Resources.Weight
            .PeString.SubsetLabels(1) = My.Resources.ReducedDataPoints
                ' The legend list is cleared before it is rebuilt. Subset 0 is always listed, and
                ' subset 1 (reduced points) is added only when data.ShowCurl is True, so otherwise
                ' that series is absent from the legend.
                .PeLegend.SubsetsToLegend.Clear
            .PeLegend.SubsetsToLegend(0 ) = 0
            If data.ShowCurl = True Then
                .PeLegend.SubsetsToLegend(1 ) = 1
            End If
            .PePlot.Methods(0 ) = SGraphPlottingMethods.Line
            .PePlot.Methods(1 ) = SGraphPlottingMethods.PointsPlusLine
            .PeLegend.SubsetLineTypes(0 ) = LineType.ExtraThickSolid
            .PeLegend.SubsetPointTypes(1 ) = PointType.Dot
            .PeColor.SubsetColors(0 ) = Color.FromArgb(255, 148, 134, 107)
            .PeColor.SubsetColors(1 ) = Color.FromArgb(255, 153, 153, 153)
            .PePlot.Option.MinimumPointSize = MinimumPointSize.Large
            .PeLegend.SimplePoint = True
            .PeLegend.SimpleLine = True
            .PeLegend.Style = LegendStyle.OneLine
            .PeLegend.SimplePoint = True
            .PeLegend.SimpleLine = True
            .PeLegend.Style = LegendStyle.OneLine
            .PeGrid.Option.MultiAxisStyle = 1
            .PeUserInterface.Allow.Customization = False
            .PeUserInterface.Allow.Popup = True
            .PeUserInterface.Menu.UndoZoom = MenuControl.Show
            .PeUserInterface.Menu.ViewingStyle = MenuControl.Hide
            .PeUserInterface.Menu.Help = MenuControl.Hide
            .PeUserInterface.Menu.DataPrecision = MenuControl.Hide
            .PeUserInterface.Menu.GridLine = MenuControl.Hide
            .PeUserInterface.Menu.DataShadow = MenuControl.Hide
            .PeUserInterface.Menu.MarkDataPoints = MenuControl.Show
            .PeUserInterface.Menu.ShowLegend = MenuControl.Hide
            .PeUserInterface.Menu.PlotMethod = MenuControl.Hide
            .PeUserInterface.Menu.IncludeDataLabels = MenuControl.Hide
            .PeUserInterface.Menu.ExportDialog = MenuControl.Hide
            .PeUserInterface.Menu.BorderType = MenuControl.Hide
            .PeUserInterface.Menu.FontSize = MenuControl.Show
            .PeUserInterface.Menu.Separator = False
                .PeUserInterface.Menu.ExportDialog = MenuControl.Show
            ' Print is added at the top of the popup only for AccessRights equal to 255. Export
            ' was already shown above regardless, so the repeated assignment here changes nothing.
            If My.Settings.AccessRights = 255 Then
                .PeUserInterface.Menu.CustomMenuText(0) = My.Resources.Print
                .PeUserInterface.Menu.CustomMenuLocation(0) = CustomMenuLocation.Top 
                .PeUserInterface.Menu.ExportDialog = MenuControl.Show
            End If
            ' Zooming is allowed in both directions, but scrollbar zooming is switched off
            ' horizontally on this time chart, whereas the result charts allow it.
            .PeUserInterface.Allow.Zooming = AllowZooming.HorzAndVert 
            .PeUserInterface.Allow.ZoomStyle = ZoomStyle.Ro2Not 
            .PeUserInterface.Scrollbar.ScrollingHorzZoom = False
            ' The first point of subset 0 is set to Y 0 at Xii 0 before the caller loads any data.
            ' No other point is initialised here, unlike the result charts, which null every
            ' point.
            .PeData.Y(0 , 0 ) = 0
            .PeData.Xii(0, 0) = 0
            .PeConfigure.RenderEngine = RenderEngine.GdiPlus
            .PeConfigure.AntiAliasGraphics = True
            .PeConfigure.AntiAliasText = True
            ' Rebuilds the image so the properties above take effect.
            .PeFunction.ReinitializeResetImage()   
        End With
    End Sub

    ''' <summary>
    ''' Rewrites the localised texts of an already formatted tension chart. Subset labels 2 and 3
    ''' are not touched, so they keep the " Draw" labels FormatTensionChart gave them.
    ''' </summary>
    Public Shared Sub ChangeTensionGraphLanguage(ByRef Graph As Pesgo  )
        With Graph
            .PeString.MainTitle = ""
            .PeString.SubTitle = ""
            .PeUserInterface.Menu.CustomMenuText(0) = My.Resources.Print
            .PeString.XAxisLabel = My.Resources.Time
            .PeString.SubsetLabels(0) = My.Resources.AirEntryPoint + " " + My.Resources.Bottom
            .PeString.SubsetLabels(1) = My.Resources.AirEntryPoint + " " + My.Resources.Top
            .PeString.SubsetLabels(4 ) = My.Resources.tensionbottom
            .PeString.SubsetLabels(5 ) = My.Resources.tensiontop
            .PeString.SubsetLabels(6 ) = My.Resources.ReducedDataPoints + " " + My.Resources.Bottom
            .PeString.SubsetLabels(7 ) = My.Resources.ReducedDataPoints + " " + My.Resources.Top
            .PeFunction.ReinitializeResetImage()
        End With
    End Sub

    ''' <summary>
    ''' Sets up the tension-over-time chart with eight subsets: air-entry markers bottom and top (0,
    ''' 1), drawn bottom and top lines (2, 3), measured tension bottom and top (4, 5), and reduced
    ''' points bottom and top (6, 7). Point count is one more than data.Tension.Length.
    ''' </summary>
    Public Shared Sub FormatTensionChart(ByRef Graph As Pesgo , data As HypropData)
        Dim XDayUnitX As Object
        Dim DayUnitX As Object = ( 1D / 24D ) / 60D 
        Dim dayUnitY As Object = ( 1D / 24D ) / 60D / 2D
        ' The current time as an OLE date. Together with DayUnitX (one minute in days), it sets
        ' the initial visible window from now to one minute later, as in the weight chart.
        XDayUnitX = Now.ToOADate 
        With Graph
            .PeData.Subsets = 8
            ' Every subset receives Tension.Length + 1 points. A Tension array of length 0 still
            ' gives one point per subset, which the seeding of point 0 below relies on.
            .PeData.Points = data.Tension.Length + 1
            .PePlot.Option.BarGlassEffect = True
            .PeData.DateTimeMode = True
            .PeData.UsingXDataii = True
            .PeGrid.Configure.ManualScaleControlX = ManualScaleControl.MinMax
            .PeGrid.Configure.ManualMinX = XDayUnitX
            .PeGrid.Configure.ManualMaxX = .PeGrid.Configure.ManualMinX + DayUnitX
            .PeGrid.Configure.ManualScaleControlY = ManualScaleControl.None
            .PeData.NullDataValueX = -99999
            .PeData.NullDataValue = -99999
            .PeData.SubsetByPoint = False
            .PeString.MainTitle = ""
            .PeString.SubTitle = ""
            .PeGrid.LineControl = GridLineControl.Both
            .PeGrid.InFront = True
            .PeGrid.Style = GridStyle.Dot
            .PeUserInterface.Allow.Customization = False
            .PeUserInterface.Allow.Popup = True
            .PeUserInterface.Menu.UndoZoom = MenuControl.Show
            .PeUserInterface.Menu.ViewingStyle = MenuControl.Hide
            .PeUserInterface.Menu.Help = MenuControl.Hide
            .PeUserInterface.Menu.DataPrecision = MenuControl.Hide
            .PeUserInterface.Menu.GridLine = MenuControl.Hide
            .PeUserInterface.Menu.DataShadow = MenuControl.Hide
            .PeUserInterface.Menu.MarkDataPoints = MenuControl.Show
            .PeUserInterface.Menu.ShowLegend = MenuControl.Hide
            .PeUserInterface.Menu.PlotMethod = MenuControl.Hide
            .PeUserInterface.Menu.IncludeDataLabels = MenuControl.Hide
            .PeUserInterface.Menu.ExportDialog = MenuControl.Hide
            .PeUserInterface.Menu.BorderType = MenuControl.Hide
            .PeUserInterface.Menu.FontSize = MenuControl.Show
            .PeUserInterface.Menu.Separator = False
            .PeUserInterface.Menu.ExportDialog = MenuControl.Show
            If My.Settings.AccessRights = 255 Then
                .PeUserInterface.Menu.CustomMenuText(0) = My.Resources.Print
                .PeUserInterface.Menu.CustomMenuLocation(0) = CustomMenuLocation.Top 
                ' For AccessRights 255, slot 1 offers a y unit submenu of hPa, kPa and cm with hPa
                ' checked, matching the "Tension [hPa]" axis label set just below.
                .PeUserInterface.Menu.CustomMenuText(1) = "Einheit y-Achse|hPa|kPa|cm"
                .PeUserInterface.Menu.CustomMenuState(1 , 1) = CustomMenuState.Checked 
                .PeUserInterface.Menu.CustomMenuState(1 , 2) = CustomMenuState.Unchecked
                .PeUserInterface.Menu.CustomMenuState(1 , 3) = CustomMenuState.Unchecked
                .PeUserInterface.Menu.ExportDialog = MenuControl.Show
            End If
            .PeString.YAxisLabel = "Tension [hPa]"
            .PeString.XAxisLabel = My.Resources.Time
            .PeString.SubsetLabels(0 ) = My.Resources.AirEntryPoint + " " + My.Resources.Bottom
            .PeString.SubsetLabels(1 ) = My.Resources.AirEntryPoint + " " + My.Resources.Top
            .PeString.SubsetLabels(2 ) = My.Resources.tensionbottom  + " Draw"
            .PeString.SubsetLabels(3 ) = My.Resources.tensiontop + " Draw"
            .PeString.SubsetLabels(4 ) = My.Resources.tensionbottom
            .PeString.SubsetLabels(5 ) = My.Resources.tensiontop
            .PeString.SubsetLabels(6 ) = My.Resources.ReducedDataPoints + " " + My.Resources.Bottom
            .PeString.SubsetLabels(7 ) = My.Resources.ReducedDataPoints + " " + My.Resources.Top
            ' The legend list is rebuilt from scratch. Legend positions 0 and 1 always show the
            ' measured tension subsets 4 and 5, and later positions depend on the two flags.
            .PeLegend.SubsetsToLegend.Clear

            .PeLegend.SubsetsToLegend(0) = 4
            .PeLegend.SubsetsToLegend(1) = 5
            ' Non-short-circuit And is used, so both flags are always read. With both True, the
            ' legend lists 4, 5, 0, 1, 6 and 7; air entry alone adds 0 and 1; ShowCurl alone adds
            ' 6 and 7; with neither, only 4 and 5 remain.
            If data.UseAirEntryPoint And data.ShowCurl Then
                .PeLegend.SubsetsToLegend(2) = 0
                .PeLegend.SubsetsToLegend(3) = 1
                .PeLegend.SubsetsToLegend(4) = 6
                .PeLegend.SubsetsToLegend(5) = 7
            ElseIf data.UseAirEntryPoint And data.ShowCurl = False Then
                .PeLegend.SubsetsToLegend(2) = 0
                .PeLegend.SubsetsToLegend(3) = 1
            ElseIf data.UseAirEntryPoint = False And data.ShowCurl Then
                .PeLegend.SubsetsToLegend(2) = 6
                .PeLegend.SubsetsToLegend(3) = 7
            End If

            ' The air-entry subsets 0 and 1 use the numeric plotting method 17 as given. Their
            ' dash-dot line style and solid dots are set below.
            .PePlot.Methods(0 ) = 17
            .PePlot.Methods(1 ) = 17
            .PePlot.Methods(2 ) = SGraphPlottingMethods.Line
            .PePlot.Methods(3 ) = SGraphPlottingMethods.Line
            .PePlot.Methods(4 ) = SGraphPlottingMethods.Line
            .PePlot.Methods(5 ) = SGraphPlottingMethods.Line
            .PePlot.Methods(6 ) = SGraphPlottingMethods.PointsPlusLine
            .PePlot.Methods(7 ) = SGraphPlottingMethods.PointsPlusLine
            .PeLegend.SubsetLineTypes(0 ) = LineType.DashDot
            .PeLegend.SubsetLineTypes(1 ) = LineType.DashDot
            .PeLegend.SubsetLineTypes(2 ) = LineType.ExtraThickSolid
            .PeLegend.SubsetLineTypes(3 ) = LineType.ExtraThickSolid
            .PeLegend.SubsetLineTypes(4 ) = LineType.ExtraThickSolid
            .PeLegend.SubsetLineTypes(5 ) = LineType.ExtraThickSolid
            .PeLegend.SubsetPointTypes(0 ) = PointType.DotSolid
            .PeLegend.SubsetPointTypes(1 ) = PointType.DotSolid
            .PeLegend.SubsetPointTypes(6 ) = PointType.Dot
            .PeLegend.SubsetPointTypes(7 ) = PointType.Dot
            ' Subsets 0 and 2 share the darker blue and subsets 1 and 3 the lighter blue, tying
            ' each bottom and top series to its matching air-entry series.
            ' DisplayMeasuredValueSelector uses the same two colours for its air-entry markers.
            .PeColor.SubsetColors(0 ) = Color.FromArgb(255, 0, 64, 170)
            .PeColor.SubsetColors(1 ) = Color.FromArgb(255, 100, 160, 255)
            .PeColor.SubsetColors(2 ) = Color.FromArgb(255, 0, 64, 170)
            .PeColor.SubsetColors(3 ) = Color.FromArgb(255, 100, 160, 255)
            .PeColor.SubsetColors(4 ) = Color.FromArgb(255, 117, 143, 185)
            .PeColor.SubsetColors(5 ) = Color.FromArgb(255, 157, 181, 219)
            .PeColor.SubsetColors(6 ) = Color.FromArgb(255, 153, 153, 153)
            .PeColor.SubsetColors(7 ) = Color.FromArgb(255, 153, 153, 153)
            .PePlot.Option.MinimumPointSize = MinimumPointSize.Large
            .PeLegend.SimplePoint = True
            .PeLegend.SimpleLine = True
            .PeLegend.Style = LegendStyle.OneLine 
            .PeUserInterface.Allow.Zooming = AllowZooming.HorzAndVert 
            .PeUserInterface.Allow.ZoomStyle = ZoomStyle.Ro2Not
            .PeUserInterface.Scrollbar.ScrollingHorzZoom = False
            ' Seeds point 0 of subsets 0 and 1 with Y 0 at Xii 0. All other points are left for
            ' the caller to fill.
            .PeData.Y(0 , 0 ) = 0
            .PeData.Xii(0 , 0 ) = 0
            .PeData.Y(1 , 0 ) = 0
            .PeData.Xii(1 , 0 ) = 0
            .PeConfigure.RenderEngine = RenderEngine.GdiPlus
            .PeConfigure.AntiAliasGraphics = True
            .PeConfigure.AntiAliasText = True
            .PeFunction.ReinitializeResetImage()
        End With
    End Sub

    ''' <summary>
    ''' Relabels an already formatted K(Θ) chart from the current resources. It also resets
    ''' WorkingAxis to 0, so the label assignments apply to the first y axis.
    ''' </summary>
    Public Shared Sub ChangeKThetaResultCurveLanguage(ByRef Graph As Pesgo)
        With Graph
            .PeString.MainTitle = "K(Theta)"
            .PeString.SubTitle = ""
            .PeUserInterface.Menu.CustomMenuText(0) = My.Resources.Print
            .PeUserInterface.Menu.CustomMenuText(1) = My.Resources.UndoZoom
            .PeGrid.WorkingAxis = 0
            .PeString.YAxisLabel = "log 10 [K in cm/d]"
            .PeString.XAxisLabel = My.Resources.VolumetricWaterContent
            .PeString.SubsetLabels(0) = My.Resources.KTheta
            .PeString.SubsetLabels(1) = My.Resources.KThetadata
            .PeFunction.ReinitializeResetImage()
        End With
    End Sub

    ''' <summary>
    ''' Sets up the K(Θ) result chart with the same five-subset layout as the conductivity chart,
    ''' but over volumetric water content 0 to 100 and with up to 1000 points. Graph is passed
    ''' ByVal, which still changes the caller's control because Pesgo is a reference type.
    ''' </summary>
    Public Shared Sub FormatKThetaResultChart(Graph As Pesgo, DisplayResults As Boolean)
        Dim DayUnitX As Object = ( 1D / 24D ) / 60D 
        Dim DayUnitY As Object = (1D / 24D) / 60D / 2D 
        With Graph
            ' When DisplayResults is False the size becomes 5 subsets by 1000 points; otherwise
            ' the caller's existing counts are kept.
            If DisplayResults = False Then
                .PeData.Subsets = 5
                .PeData.Points = 1000
            End If
            ' All points are written as -99999 here, before NullDataValue and NullDataValueX are
            ' set further down. Because those are set before the final ReinitializeResetImage, the
            ' filled points are still treated as null when drawn.
            For i As Integer = 0 To .PeData.Points - 1
                For j As Integer = 0 To .PeData.Subsets - 1
                    .PeData.X(j, i ) = -99999
                    .PeData.Y(j, i ) = -99999
                Next
            Next
            .PePlot.Option.BarGlassEffect = True
            .PeString.MainTitle = My.Resources.Conductivity + " K(Θ)"
            .PeString.SubTitle = ""
            .PeData.DateTimeMode = False
            .PeGrid.Configure.ManualScaleControlX = ManualScaleControl.MinMax
            .PeGrid.Configure.ManualMinX = 0
            .PeGrid.Configure.ManualMaxX = 100
            .PeGrid.WorkingAxis = 0
            .PeString.YAxisLabel = "log 10 [K in cm/d]"
            .PeString.XAxisLabel = My.Resources.VolumetricWaterContent
            .PeGrid.Configure.ManualScaleControlY = ManualScaleControl.MinMax
            .PeGrid.Configure.ManualMinY = -5
            .PeGrid.Configure.ManualMaxY = 1
            ' Subset labels 0 and 1 set here from resources are overwritten a few lines below with
            ' the fixed texts "function" and "data". Only ChangeKThetaResultCurveLanguage puts the
            ' resource texts back.
            .PeString.SubsetLabels(0) = My.Resources.KTheta
            .PeString.SubsetLabels(1 ) = My.Resources.KThetadata
            .PeData.AutoScaleData = False
            .PeData.NullDataValue = -99999
            .PeData.NullDataValueX = -99999
            .PeString.SubsetLabels(0) = "function"
            .PeString.SubsetLabels(1) = "data"
            .PeString.SubsetLabels(2) = "added data"
            .PeString.SubsetLabels(3) = "Unsicherheitsbandbreite"
            .PeString.SubsetLabels(4) = "Unsicherheitsbandbreite LOW"
            .PeColor.SubsetColors(0) = Color.FromArgb(255, 0, 0, 0)
            .PeColor.SubsetColors(1) = Color.FromArgb(255, 153, 153, 153)
            .PeColor.SubsetColors(2) = Color.FromArgb(255, 153, 153, 153)
            ' Subsets 3 and 4 use alpha 80, so the band subsets are translucent, as in the other
            ' result charts.
            .PeColor.SubsetColors(3) = Color.FromArgb(80, 153, 153, 153)
            .PeColor.SubsetColors(4) = Color.FromArgb(80, 153, 153, 153)
            .PePlot.Methods(0) = SGraphPlottingMethods.Line
            .PePlot.Methods(1) = SGraphPlottingMethods.PointsPlusLine
            .PePlot.Methods(2) = SGraphPlottingMethods.PointsPlusLine
            .PePlot.Methods(3) = 33
            .PePlot.Methods(4) = 33
            If My.Settings.DotFormatLarge = False Then
                .PeLegend.SubsetPointTypes(1) = PointType.DotSolid
                .PePlot.Option.MinimumPointSize = MinimumPointSize.Small
            Else
                .PeLegend.SubsetPointTypes(1) = PointType.Dot
                .PePlot.Option.MinimumPointSize = MinimumPointSize.Large
            End If
            .PeLegend.SubsetPointTypes(2) = PointType.DotSolid
            .PeLegend.SubsetPointTypes(3) = PointType.DotSolid
            .PeLegend.SubsetPointTypes(4) = PointType.DotSolid
            .PeLegend.SubsetLineTypes(0) = LineType.ExtraThickSolid
            .PeLegend.SubsetLineTypes(1) = LineType.MediumSolid
            .PeLegend.SubsetLineTypes(2) = LineType.MediumSolid
            .PeLegend.SubsetLineTypes(3) = LineType.MediumSolid
            .PeLegend.SubsetLineTypes(4) = LineType.MediumSolid
            .PePlot.DataShadows = 0
            .PeLegend.SimplePoint = True
            .PeLegend.SimpleLine = True
            .PeLegend.Style = LegendStyle.OneLine 
            ' The chart named KThetaResultCurve1 lists only the data subset 1 in its legend, while
            ' any other chart lists 0 and 1. Added data and both band subsets are hidden in both
            ' cases, unlike the conductivity chart, where added data is listed.
            If .Name = "KThetaResultCurve1" Then
                .PeLegend.SubsetsToLegend(0) = -1
                .PeLegend.SubsetsToLegend(1) = 1
                .PeLegend.SubsetsToLegend(2) = -1
                .PeLegend.SubsetsToLegend(3) = -1
                .PeLegend.SubsetsToLegend(4) = -1
            Else
                    .PeLegend.SubsetsToLegend(0) = 0
                    .PeLegend.SubsetsToLegend(1) = 1
                    .PeLegend.SubsetsToLegend(2) = -1
                    .PeLegend.SubsetsToLegend(3) = -1
                    .PeLegend.SubsetsToLegend(4) = -1
            End If
            .PeGrid.LineControl = GridLineControl.Both
            .PeGrid.InFront = True
            .PeGrid.Style = GridStyle.Dot
            .PeUserInterface.Allow.Zooming = AllowZooming.HorzAndVert
            .PeUserInterface.Scrollbar.ScrollingHorzZoom = True
            .PeUserInterface.Scrollbar.ScrollingVertZoom = True
            .PeUserInterface.Allow.Customization = False
            .PeUserInterface.Allow.Popup = True
            .PeUserInterface.Menu.UndoZoom = MenuControl.Show
            .PeUserInterface.Menu.ViewingStyle = MenuControl.Hide
            .PeUserInterface.Menu.Help = MenuControl.Hide
            .PeUserInterface.Menu.DataPrecision = MenuControl.Hide
            .PeUserInterface.Menu.GridLine = MenuControl.Hide
            .PeUserInterface.Menu.DataShadow = MenuControl.Hide
            .PeUserInterface.Menu.MarkDataPoints = MenuControl.Hide
            .PeUserInterface.Menu.ShowLegend = MenuControl.Hide
            .PeUserInterface.Menu.PlotMethod = MenuControl.Hide
            .PeUserInterface.Menu.IncludeDataLabels = MenuControl.Hide 
            .PeUserInterface.Menu.ExportDialog = MenuControl.Hide
            .PeUserInterface.Menu.BorderType = MenuControl.Hide
            .PeUserInterface.Menu.FontSize = MenuControl.Show
            .PeUserInterface.Menu.Separator = False
            .PeUserInterface.Menu.ExportDialog = MenuControl.Show
            If My.Settings.AccessRights = 255 Then
                .PeUserInterface.Menu.CustomMenuText(0) = My.Resources.Print
                .PeUserInterface.Menu.CustomMenuLocation(0) = CustomMenuLocation.Top 
                .PeUserInterface.Menu.CustomMenuText(1) = "Einheit x-Achse|pF|kPa|hPa|cm"
                .PeUserInterface.Menu.CustomMenuState(1 , 1) = CustomMenuState.Checked 
                .PeUserInterface.Menu.CustomMenuState(1 , 2) = CustomMenuState.Unchecked
                .PeUserInterface.Menu.CustomMenuState(1, 3) = CustomMenuState.Unchecked
                .PeUserInterface.Menu.CustomMenuState(1 , 4) = CustomMenuState.Unchecked 
                .PeUserInterface.Menu.CustomMenuText(2) = "Skalierung x-Achse|linear|log"
                .PeUserInterface.Menu.CustomMenuState(2 , 1) = CustomMenuState.Checked 
                .PeUserInterface.Menu.CustomMenuState(2 , 2) = CustomMenuState.Unchecked 
                .PeUserInterface.Menu.CustomMenu(2 , 2 ) = CustomMenu.Show 
                ' As in the retention chart, slots 3 and 4 are grayed with no text, and only the
                ' x-axis unit and scaling submenus are active. The x unit entries here are
                ' pressure units, although the configured axis shows water content.
                .PeUserInterface.Menu.CustomMenu(3 , 0 ) = CustomMenu.Grayed 
                .PeUserInterface.Menu.CustomMenu(4 , 0 ) = CustomMenu.Grayed 
                .PeUserInterface.Menu.CustomMenuText(5 ) = "Skalierung rückgängig"
                .PeUserInterface.Menu.CustomMenuLocation(5 ) = CustomMenuLocation.Top 
                .PeUserInterface.Menu.CustomMenu(5 , 0 ) = CustomMenu.Show 
            End If
            ' No pF 4.2 annotation line is drawn on this chart, so this method sets no annotation
            ' properties.
            .PeUserInterface.HotSpot.Axis = True
            .PeConfigure.RenderEngine = RenderEngine.GdiPlus
            .PeConfigure.AntiAliasGraphics = True
            .PeConfigure.AntiAliasText = True
            .PeFunction.ReinitializeResetImage()
        End With
    End Sub

    ''' <summary>
    ''' Draws vertical marker lines at the calculation start, stop and air-entry times from Data on
    ''' the tension chart and the weight chart, then redraws each. Either chart may be Nothing and
    ''' is then skipped, but Data is read without a check. Both blocks use identical slot numbers.
    ''' </summary>
    Public Shared Sub DisplayMeasuredValueSelector(ByRef Tension As Pesgo , ByRef Scales As Pesgo , ByRef Data As HypropData  )
        ' Annotation slots on this chart: 0 start, 1 stop bottom, 2 stop top, 3 air entry top, 4
        ' air entry bottom, 5 single stop. One branch below fills slots 1 to 4 and zeroes 5, the
        ' other fills 5 and zeroes 1 to 4, so stale markers from a previous call are always
        ' overwritten.
        If Tension IsNot Nothing Then
            With Tension
                .PeAnnotation.Show = True
                .PeUserInterface.HotSpot.XAxisLineAnnotation = -1
                ' Marker positions are OLE date numbers, the same units as the chart's date-time
                ' Xii data, so each line falls at the matching measurement time.
                .PeAnnotation.Line.XAxis(0) = Data.StartCalcualtion.ToOADate 
                .PeAnnotation.Line.XAxisText(0) = "|c Start"
                .PeAnnotation.Line.TextSize = 125
                .PeAnnotation.Line.XAxisType(0 ) = LineAnnotationType.DashDot 
                .PeAnnotation.Line.XAxisColor(0 ) = Color.Black 
                ' With air-entry points in use, separate stop times for bottom and top are drawn,
                ' along with the two air-entry times in the blue tones of the tension subsets 0
                ' and 1.
                If Data.UseAirEntryPoint = True Then
                    .PeAnnotation.Line.XAxis(1 ) = Data.StopCalculationBottom.ToOADate 
                    .PeAnnotation.Line.XAxisText(1 ) = "|C " + My.Resources.Stopp + " " + My.Resources.Bottom
                    .PeAnnotation.Line.XAxisType(1 ) = LineAnnotationType.DashDot
                    .PeAnnotation.Line.XAxisColor(1 ) = Color.Black 
                    .PeAnnotation.Line.XAxis(2 ) = Data.StopCalculationTop.ToOADate 
                    .PeAnnotation.Line.XAxisText(2 ) = "|C " + My.Resources.Stopp + " " + My.Resources.Top
                    .PeAnnotation.Line.XAxisType(2 ) = LineAnnotationType.DashDot
                    .PeAnnotation.Line.XAxisColor(2 ) = Color.Black
                    ' Slot 4 holds the bottom air-entry time and slot 3 the top one, the reverse
                    ' of the bottom/top order used for the stop lines in slots 1 and 2.
                    .PeAnnotation.Line.XAxis(4) = Data.TensionBottomBubblePoint.ToOADate
                    .PeAnnotation.Line.XAxisText(4) = "|c " + My.Resources.AirEntryPoint + " " + My.Resources.Bottom
                    .PeAnnotation.Line.TextSize = 125
                    .PeAnnotation.Line.XAxisType(4) = LineAnnotationType.DashDot
                    .PeAnnotation.Line.XAxisColor(4) = Color.FromArgb(255,  0, 64, 170 )
                    .PeAnnotation.Line.XAxis(3 ) = Data.TensionTopBubblePoint.ToOADate 
                    .PeAnnotation.Line.XAxisText(3 ) = "|c " + My.Resources.AirEntryPoint + " " + My.Resources.Top
                    .PeAnnotation.Line.TextSize = 125
                    .PeAnnotation.Line.XAxisType(3 ) = LineAnnotationType.DashDot 
                    .PeAnnotation.Line.XAxisColor(3 ) = Color.FromArgb(255, 100, 160, 255) 
                    ' Slot 5 (the single stop line) is set to 0 in this branch instead of being
                    ' removed, so its position no longer comes from Data.StopCalculation.
                    .PeAnnotation.Line.XAxis(5 ) = 0
                Else
                    ' Without air-entry points, one common stop line is drawn in slot 5. Slots 1
                    ' to 4 are moved to 0 so the bottom/top markers of an earlier call do not
                    ' remain at their old times.
                    .PeAnnotation.Line.XAxis(5 ) = Data.StopCalculation.ToOADate 
                    .PeAnnotation.Line.XAxisText(5 ) = "|C " + My.Resources.Stopp 
                    .PeAnnotation.Line.XAxisType(5 ) = LineAnnotationType.DashDot 
                    .PeAnnotation.Line.XAxisColor(5 ) = Color.Black 
                    .PeAnnotation.Line.XAxis(1 ) = 0 
                    .PeAnnotation.Line.XAxis(2 ) = 0 
                    .PeAnnotation.Line.XAxis(3 ) = 0 
                    .PeAnnotation.Line.XAxis(4 ) = 0 
                End If

                .PeUserInterface.Cursor.Hand = 10
                ' Redraws the tension chart so the new markers appear at once.
                .Refresh
            End With
        End If

        ' The weight chart receives exactly the same set of markers as the tension chart, so both
        ' time axes show the start, stop and air-entry times at the same positions.
        If Scales IsNot Nothing Then
            With Scales
                .PeAnnotation.Show = True
                .PeUserInterface.HotSpot.XAxisLineAnnotation = -1
                .PeAnnotation.Line.XAxis(0) = Data.StartCalcualtion.ToOADate 
                .PeAnnotation.Line.XAxisText(0) = "|c Start"
                .PeAnnotation.Line.TextSize = 125
                .PeAnnotation.Line.XAxisType(0 ) = LineAnnotationType.DashDot 
                .PeAnnotation.Line.XAxisColor(0 ) = Color.Black 
                ' Same branch rule as for the tension chart: air-entry mode fills slots 1 to 4 and
                ' zeroes 5, otherwise slot 5 is filled and 1 to 4 are zeroed.
                If Data.UseAirEntryPoint = True Then
                    .PeAnnotation.Line.XAxis(1 ) = Data.StopCalculationBottom.ToOADate 
                    .PeAnnotation.Line.XAxisText(1 ) = "|C " + My.Resources.Stopp + " " + My.Resources.Bottom
                    .PeAnnotation.Line.XAxisType(1 ) = LineAnnotationType.DashDot 
                    .PeAnnotation.Line.XAxisColor(1 ) = Color.Black 
                    .PeAnnotation.Line.XAxis(2 ) = Data.StopCalculationTop.ToOADate 
                    .PeAnnotation.Line.XAxisText(2 ) = "|C " + My.Resources.Stopp + " " + My.Resources.Top
                    .PeAnnotation.Line.XAxisType(2 ) = LineAnnotationType.DashDot 
                    .PeAnnotation.Line.XAxisColor(2 ) = Color.Black 
                    .PeAnnotation.Line.XAxis(4 ) = Data.TensionBottomBubblePoint.ToOADate 
                    .PeAnnotation.Line.XAxisText(4 ) = "|c " + My.Resources.AirEntryPoint + " " + My.Resources.Bottom
                    .PeAnnotation.Line.TextSize = 125
                    .PeAnnotation.Line.XAxisType(4 ) = LineAnnotationType.DashDot 
                    .PeAnnotation.Line.XAxisColor(4 ) = Color.FromArgb(255,  0, 64, 170 ) 
                    .PeAnnotation.Line.XAxis(3 ) = Data.TensionTopBubblePoint.ToOADate 
                    .PeAnnotation.Line.XAxisText(3 ) = "|c " + My.Resources.AirEntryPoint + " " + My.Resources.Top
                    .PeAnnotation.Line.TextSize = 125
                    .PeAnnotation.Line.XAxisType(3 )= LineAnnotationType.DashDot 
                    .PeAnnotation.Line.XAxisColor(3 ) = Color.FromArgb(255, 100, 160, 255)
                    .PeAnnotation.Line.XAxis(5) = 0
                Else
                    .PeAnnotation.Line.XAxis(5) = Data.StopCalculation.ToOADate
                    .PeAnnotation.Line.XAxisText(5) = "|C " + My.Resources.Stopp 
                    .PeAnnotation.Line.XAxisType(5) = LineAnnotationType.DashDot 
                    .PeAnnotation.Line.XAxisColor(5) = Color.Black
                    .PeAnnotation.Line.XAxis(1) = 0
                    .PeAnnotation.Line.XAxis(2) = 0
                    .PeAnnotation.Line.XAxis(3) = 0
                    .PeAnnotation.Line.XAxis(4) = 0
                End If

                .PeUserInterface.Cursor.Hand = 10
                ' Redraws the weight chart after its annotations change.
                .Refresh
            End With
        End If
    End Sub
End Class
