' Fills the recent-file menu from twelve saved paths and sets up the main form's tabs, menus,
' charts and title for whichever kind of data is loaded. The parameterless Main_New resets every
' page and puts the measurement and evaluation tabs back, and each overload calls it first, then
' removes tabs or hides menus for its data type. The Main_Refresh overloads push the given data
' into each page's refresh method and finish with SaveStatusChanged. SetLanguage stores the chosen
' language, switches the UI culture, and reapplies the form's resources through the recursive
' Language method before updating chart texts separately.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


#Region "Main - File Operations"

    ''' <summary>
    ''' Each setting LastFile1 to LastFile12 drives the menu item with the same number, and the
    ''' twelve blocks are independent. An empty setting hides its item, so a gap such as an empty
    ''' slot 3 with slot 4 filled leaves a hidden item between two visible ones.
    ''' </summary>
    Private Sub DisplayLastOpenFiles()
        Dim sglPath As String
        ' Set when any slot is shown. It decides the separator's visibility once all twelve slots
        ' have been handled.
        Dim blnFile As Boolean = False

        ' Root plus file name equals the whole path only when the file sits directly in the root.
        ' For "C:\data.HYPROP-FIT" the two match and the path is shown unchanged. For
        ' "C:\HYPROP-FIT\data.HYPROP-FIT" they give "C:\data.HYPROP-FIT", which differs, so the
        ' text becomes "C:\...\data.HYPROP-FIT". A relative name like "data.HYPROP-FIT" has an
        ' empty root and is also shown unchanged.
        If Not My.Settings.LastFile1 = "" Then
            If System.IO.Path.GetPathRoot(My.Settings.LastFile1) & System.IO.Path.GetFileName(My.Settings.LastFile1) = My.Settings.LastFile1 Then
                sglPath = My.Settings.LastFile1 'Path = C:\HYPROP-FIT\data.HYPROP-FIT
            Else
                sglPath = System.IO.Path.GetPathRoot(My.Settings.LastFile1) & "...\" & System.IO.Path.GetFileName(My.Settings.LastFile1) 'C:\...\HYPROP-FIT\data.HYPROP-FIT
            End If

            Me.mnuFile1.Text = "1 " & sglPath
            ' Tag keeps the unshortened path, because Text carries the number prefix and possibly
            ' the "...\" abbreviation and cannot be used as a path.
            Me.mnuFile1.Tag = My.Settings.LastFile1
            Me.mnuFile1.Visible = True
            Me.mnuFileSeparator.Visible = True
            blnFile = True
        Else
            ' Only visibility changes here. A hidden item keeps whatever Text and Tag it had from
            ' an earlier call.
            Me.mnuFile1.Visible = False
        End If

        If Not My.Settings.LastFile2 = "" Then
            If System.IO.Path.GetPathRoot(My.Settings.LastFile2) & System.IO.Path.GetFileName(My.Settings.LastFile2) = My.Settings.LastFile2 Then
                sglPath = My.Settings.LastFile2 'Path = C:\HYPROP-FIT\data.HYPROP-FIT
            Else
                sglPath = System.IO.Path.GetPathRoot(My.Settings.LastFile2) & "...\" & System.IO.Path.GetFileName(My.Settings.LastFile2) 'C:\...\HYPROP-FIT\data.HYPROP-FIT
            End If

            Me.mnuFile2.Text = "2 " & sglPath
            Me.mnuFile2.Tag = My.Settings.LastFile2
            Me.mnuFile2.Visible = True
            blnFile = True
        Else
            Me.mnuFile2.Visible = False
        End If

        If Not My.Settings.LastFile3 = "" Then
            If System.IO.Path.GetPathRoot(My.Settings.LastFile3) & System.IO.Path.GetFileName(My.Settings.LastFile3) = My.Settings.LastFile3 Then
                sglPath = My.Settings.LastFile3 'Path = C:\HYPROP-FIT\data.HYPROP-FIT
            Else
                sglPath = System.IO.Path.GetPathRoot(My.Settings.LastFile3) & "...\" & System.IO.Path.GetFileName(My.Settings.LastFile3) 'C:\...\HYPROP-FIT\data.HYPROP-FIT
            End If

            Me.mnuFile3.Text = "3 " & sglPath
            Me.mnuFile3.Tag = My.Settings.LastFile3
            Me.mnuFile3.Visible = True
            blnFile = True
        Else
            Me.mnuFile3.Visible = False
        End If

        If Not My.Settings.LastFile4 = "" Then
            If System.IO.Path.GetPathRoot(My.Settings.LastFile4) & System.IO.Path.GetFileName(My.Settings.LastFile4) = My.Settings.LastFile4 Then
                sglPath = My.Settings.LastFile4 'Path = C:\HYPROP-FIT\data.HYPROP-FIT
            Else
                sglPath = System.IO.Path.GetPathRoot(My.Settings.LastFile4) & "...\" & System.IO.Path.GetFileName(My.Settings.LastFile4) 'C:\...\HYPROP-FIT\data.HYPROP-FIT
            End If

            Me.mnuFile4.Text = "4 " & sglPath
            Me.mnuFile4.Tag = My.Settings.LastFile4
            Me.mnuFile4.Visible = True
            blnFile = True
        Else
            Me.mnuFile4.Visible = False
        End If

        If Not My.Settings.LastFile5 = "" Then
            If System.IO.Path.GetPathRoot(My.Settings.LastFile5) & System.IO.Path.GetFileName(My.Settings.LastFile5) = My.Settings.LastFile5 Then
                sglPath = My.Settings.LastFile5 'Path = C:\HYPROP-FIT\data.HYPROP-FIT
            Else
                sglPath = System.IO.Path.GetPathRoot(My.Settings.LastFile5) & "...\" & System.IO.Path.GetFileName(My.Settings.LastFile5) 'C:\...\HYPROP-FIT\data.HYPROP-FIT
            End If

            Me.mnuFile5.Text = "5 " & sglPath
            Me.mnuFile5.Tag = My.Settings.LastFile5
            Me.mnuFile5.Visible = True
            blnFile = True
        Else
            Me.mnuFile5.Visible = False
        End If

        If Not My.Settings.LastFile6 = "" Then
            If System.IO.Path.GetPathRoot(My.Settings.LastFile6) & System.IO.Path.GetFileName(My.Settings.LastFile6) = My.Settings.LastFile6 Then
                sglPath = My.Settings.LastFile6 'Path = C:\HYPROP-FIT\data.HYPROP-FIT
            Else
                sglPath = System.IO.Path.GetPathRoot(My.Settings.LastFile6) & "...\" & System.IO.Path.GetFileName(My.Settings.LastFile6) 'C:\...\HYPROP-FIT\data.HYPROP-FIT
            End If

            Me.mnuFile6.Text = "6 " & sglPath
            Me.mnuFile6.Tag = My.Settings.LastFile6
            Me.mnuFile6.Visible = True
            blnFile = True
        Else
            Me.mnuFile6.Visible = False
        End If

        If Not My.Settings.LastFile7 = "" Then
            If System.IO.Path.GetPathRoot(My.Settings.LastFile7) & System.IO.Path.GetFileName(My.Settings.LastFile7) = My.Settings.LastFile7 Then
                sglPath = My.Settings.LastFile7 'Path = C:\HYPROP-FIT\data.HYPROP-FIT
            Else
                sglPath = System.IO.Path.GetPathRoot(My.Settings.LastFile7) & "...\" & System.IO.Path.GetFileName(My.Settings.LastFile7) 'C:\...\HYPROP-FIT\data.HYPROP-FIT
            End If

            Me.mnuFile7.Text = "7 " & sglPath
            Me.mnuFile7.Tag = My.Settings.LastFile7
            Me.mnuFile7.Visible = True
            blnFile = True
        Else
            Me.mnuFile7.Visible = False
        End If

        If Not My.Settings.LastFile8 = "" Then
            If System.IO.Path.GetPathRoot(My.Settings.LastFile8) & System.IO.Path.GetFileName(My.Settings.LastFile8) = My.Settings.LastFile8 Then
                sglPath = My.Settings.LastFile8 'Path = C:\HYPROP-FIT\data.HYPROP-FIT
            Else
                sglPath = System.IO.Path.GetPathRoot(My.Settings.LastFile8) & "...\" & System.IO.Path.GetFileName(My.Settings.LastFile8) 'C:\...\HYPROP-FIT\data.HYPROP-FIT
            End If

            Me.mnuFile8.Text = "8 " & sglPath
            Me.mnuFile8.Tag = My.Settings.LastFile8
            Me.mnuFile8.Visible = True
            blnFile = True
        Else
            Me.mnuFile8.Visible = False
        End If

        If Not My.Settings.LastFile9 = "" Then
            If System.IO.Path.GetPathRoot(My.Settings.LastFile9) & System.IO.Path.GetFileName(My.Settings.LastFile9) = My.Settings.LastFile9 Then
                sglPath = My.Settings.LastFile9 'Path = C:\HYPROP-FIT\data.HYPROP-FIT
            Else
                sglPath = System.IO.Path.GetPathRoot(My.Settings.LastFile9) & "...\" & System.IO.Path.GetFileName(My.Settings.LastFile9) 'C:\...\HYPROP-FIT\data.HYPROP-FIT
            End If

            Me.mnuFile9.Text = "9 " & sglPath
            Me.mnuFile9.Tag = My.Settings.LastFile9
            Me.mnuFile9.Visible = True
            blnFile = True
        Else
            Me.mnuFile9.Visible = False
        End If

        If Not My.Settings.LastFile10 = "" Then
            If System.IO.Path.GetPathRoot(My.Settings.LastFile10) & System.IO.Path.GetFileName(My.Settings.LastFile10) = My.Settings.LastFile10 Then
                sglPath = My.Settings.LastFile10 'Path = C:\HYPROP-FIT\data.HYPROP-FIT
            Else
                sglPath = System.IO.Path.GetPathRoot(My.Settings.LastFile10) & "...\" & System.IO.Path.GetFileName(My.Settings.LastFile10) 'C:\...\HYPROP-FIT\data.HYPROP-FIT
            End If

            Me.mnuFile10.Text = "10 " & sglPath
            Me.mnuFile10.Tag = My.Settings.LastFile10
            Me.mnuFile10.Visible = True
            blnFile = True
        Else
            Me.mnuFile10.Visible = False
        End If

        If Not My.Settings.LastFile11 = "" Then
            If System.IO.Path.GetPathRoot(My.Settings.LastFile11) & System.IO.Path.GetFileName(My.Settings.LastFile11) = My.Settings.LastFile11 Then
                sglPath = My.Settings.LastFile11 'Path = C:\HYPROP-FIT\data.HYPROP-FIT
            Else
                sglPath = System.IO.Path.GetPathRoot(My.Settings.LastFile11) & "...\" & System.IO.Path.GetFileName(My.Settings.LastFile11) 'C:\...\HYPROP-FIT\data.HYPROP-FIT
            End If

            Me.mnuFile11.Text = "11 " & sglPath
            Me.mnuFile11.Tag = My.Settings.LastFile11
            Me.mnuFile11.Visible = True
            blnFile = True
        Else
            Me.mnuFile11.Visible = False
        End If
        If Not My.Settings.LastFile12 = "" Then
            If System.IO.Path.GetPathRoot(My.Settings.LastFile12) & System.IO.Path.GetFileName(My.Settings.LastFile12) = My.Settings.LastFile12 Then
                sglPath = My.Settings.LastFile12 'Path = C:\HYPROP-FIT\data.HYPROP-FIT
            Else
                sglPath = System.IO.Path.GetPathRoot(My.Settings.LastFile12) & "...\" & System.IO.Path.GetFileName(My.Settings.LastFile12) 'C:\...\HYPROP-FIT\data.HYPROP-FIT
            End If

            Me.mnuFile12.Text = "12 " & sglPath
            Me.mnuFile12.Tag = My.Settings.LastFile12
            Me.mnuFile12.Visible = True
            blnFile = True
        Else
            Me.mnuFile12.Visible = False
        End If
        ' Applies to all twelve slots at once, overriding the True set in the first block. The
        ' separator shows exactly when at least one item is visible.
        Me.mnuFileSeparator.Visible = blnFile
        ' Writes the current My.Settings to storage. This method itself only reads the LastFile
        ' values.
        My.Settings.Save()
    End Sub

#End Region

#Region "Main - Sub Routines"

    ''' <summary>
    ''' Resets the form to its no-data state. The page initializers run in a fixed order before the
    ''' tab set is restored, and every overload below calls this first and then narrows the result.
    ''' </summary>
    Public Sub Main_New()
        ' Stays hidden after this reset. Only the overloads make tabMain visible again.
        Me.tabMain.Visible = False

#If DEBUG Then
#Else
        ' In release builds Save As is disabled until an overload enables it for loaded data.
        ' Debug builds leave both items as they were.
        Me.mnuSaveAs.Enabled = False
        Me.tooSaveAs.Enabled = False
#End If

        Information_New()
        Measurements_New()
        Evaluation_New()
        Fitting_New()
        Export_New()

        ' These two lines must stay in this order. With only the information page present (1
        ' page), inserting at 1 gives 2 pages, so index 2 is then in range; running the second
        ' line first would insert at 2 into a 1-page collection.
        ' Mono's TabControl keeps the selected index, not the selected page, when pages are inserted or
        ' removed, so the first page is selected before (here and in the overloads below).
        If Not Me.tabMain.TabPages.Contains(Me.tabMeasurements) Then Me.tabMain.SelectedIndex = 0 : Me.tabMain.TabPages.Insert(1, Me.tabMeasurements)
        ' Restores the evaluation tab in case an overload removed it on an earlier load.
        If Not Me.tabMain.TabPages.Contains(Me.tabEvaluation) Then Me.tabMain.TabPages.Insert(2, Me.tabEvaluation)

        ' Made visible again because Main_New(FittingData) hides this menu item.
        Me.mnuDisplayKThetaFitting.Visible = True

        ' Removes any validation marks left from previously loaded data.
        Me.ErrorProvider.Clear()
    End Sub

    ''' <summary>
    ''' Loads an iteration data set on top of the generic reset. The measurements tab is removed, so
    ''' only the remaining pages are filled.
    ''' </summary>
    Public Sub Main_New(ByVal dataI As HypropDataIteration)
        Main_New()

#If DEBUG Then
#Else
        Me.mnuSaveAs.Enabled = True
        Me.tooSaveAs.Enabled = True
#End If

        Me.tabMain.Visible = True

        If Me.tabMain.TabPages.Contains(Me.tabMeasurements) Then Me.tabMain.SelectedIndex = 0 : Me.tabMain.TabPages.Remove(Me.tabMeasurements)
        ' The check is on tabFitting but the page removed is tabEvaluation. The evaluation tab
        ' therefore goes only when the fitting tab is in the collection.
        If Me.tabMain.TabPages.Contains(Me.tabFitting) Then Me.tabMain.TabPages.Remove(Me.tabEvaluation)

        Me.mnuDisplayKThetaFitting.Visible = True

        ' Information_New(dataI) fills the information page after the generic reset. Export_New
        ' then runs a second time, in addition to its call inside Main_New().
        Information_New(dataI)
        Export_New()
    End Sub

    ''' <summary>
    ''' Turns on all three fitting charts. ShowGraphs receives the retention menu item as the item
    ''' that triggered the change, together with both chart split panels and all three menu items.
    ''' </summary>
    Private Sub ResetGraphDisplay()
        'All charts at once
        Me.mnuDisplayRetentionFitting.Checked = True 'Tension curve
        Me.mnuDisplayConductivityFitting.Checked = True 'Scales graph
        Me.mnuDisplayKThetaFitting.Checked = True    'K-theta curve
        Call ShowGraphs(Me.mnuDisplayRetentionFitting, Me.spChartFirstFitting, Me.spChartSecondeFitting, Me.mnuDisplayRetentionFitting, Me.mnuDisplayConductivityFitting, Me.mnuDisplayKThetaFitting)
    End Sub

    ''' <summary>
    ''' Like the iteration overload, but the K-theta chart is unchecked and its menu hidden, and the
    ''' charts are redrawn before the information page is filled.
    ''' </summary>
    Public Sub Main_New(ByVal fitData As FittingData)
        Main_New()

#If DEBUG Then
#Else
        Me.mnuSaveAs.Enabled = True
        Me.tooSaveAs.Enabled = True
#End If

        Me.tabMain.Visible = True

        If Me.tabMain.TabPages.Contains(Me.tabMeasurements) Then Me.tabMain.SelectedIndex = 0 : Me.tabMain.TabPages.Remove(Me.tabMeasurements)
        If Me.tabMain.TabPages.Contains(Me.tabFitting) Then Me.tabMain.TabPages.Remove(Me.tabEvaluation)

        Me.mnuDisplayRetentionFitting.Checked = True 'Tension curve
        Me.mnuDisplayConductivityFitting.Checked = True 'Scales curve
        ' Unchecked before ShowGraphs so only the retention and conductivity charts are laid out.
        ' Hiding the menu item afterwards keeps the user from turning it back on.
        Me.mnuDisplayKThetaFitting.Checked = False    'K-theta curve
        Call ShowGraphs(Me.mnuDisplayRetentionFitting, Me.spChartFirstFitting, Me.spChartSecondeFitting, Me.mnuDisplayRetentionFitting, Me.mnuDisplayConductivityFitting, Me.mnuDisplayKThetaFitting)

        Me.mnuDisplayKThetaFitting.Visible = False

        Information_New(fitData)
        Export_New()
    End Sub

    ''' <summary>
    ''' Keeps every tab that Main_New() restored. The title takes the form "HYPROP-FIT - [file name]
    ''' - application version".
    ''' </summary>
    Public Sub Main_New(ByVal Data As HypropData)
        Main_New()

#If DEBUG Then
#Else
        Me.mnuSaveAs.Enabled = True
        Me.tooSaveAs.Enabled = True
#End If

        Me.tabMain.Visible = True

        Me.Text = "HYPROP-FIT - [" & Data.FileName & "] - " & My.Application.Info.Version.ToString
    End Sub

    ''' <summary>
    ''' Skips the Measurements and Evaluation refreshes, matching the tabs that
    ''' Main_New(HypropDataIteration) removes.
    ''' </summary>
    Public Sub Main_Refresh(ByVal Data As HypropDataIteration)

        Me.Text = "HYPROP-FIT - [" & Data.FileName & "] - " & My.Application.Info.Version.ToString

        Me.tabMain.Visible = True
        Information_Refresh(Data)
        Fitting_Refresh(Data)
        Export_Refresh(Data)
        ' Called after all pages are updated, so the save state reflects the refreshed data.
        SaveStatusChanged(Data)
    End Sub

    ''' <summary>
    ''' Refreshes only the information and fitting pages. Neither Export_Refresh nor the measurement
    ''' and evaluation refreshes are called for fitting data.
    ''' </summary>
    Public Sub Main_Refresh(ByVal Data As FittingData)

        Me.Text = "HYPROP-FIT - [" & Data.FileName & "] - " & My.Application.Info.Version.ToString

        Me.tabMain.Visible = True
        Information_Refresh(Data)
        Fitting_Refresh(Data)
        SaveStatusChanged(Data)
    End Sub

    Public Sub Main_Refresh(ByVal Data As HypropData)

        Me.Text = "HYPROP-FIT - [" & Data.FileName & "] - " & My.Application.Info.Version.ToString

        Information_Refresh(Data)
        Measurements_Refresh(Data)
        Evaluation_Refresh(Data)
        Fitting_Refresh(Data)
        Export_Refresh(Data)
        SaveStatusChanged(Data)
        ' Unlike the other two refresh overloads, the tab control is shown only after every page
        ' has been refreshed.
        Me.tabMain.Visible = True
    End Sub

    ''' <summary>
    ''' Passes the same reference on to Information_Read, so that method works directly on the
    ''' caller's object.
    ''' </summary>
    Public Sub Main_ValidateRead(ByRef Data As HypropData)
        Information_Read(Data)
    End Sub

    Public Sub SetUserAccess(ByVal User As Access)
        Information_SetUserRights(User)
    End Sub

    Private Sub tabMain_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabMain.SizeChanged
        ' Repaints the information page whenever the tab control is resized.
        Me.tabInformation.Refresh()
    End Sub

    Private Sub mnuInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInfo.Click
        ' The Using block disposes the splash form once the modal dialog closes.
        Using frmSplashScreen As New frmSplashScreen(True)
            frmSplashScreen.ShowDialog(Me)
        End Using
    End Sub

    Private Sub SetLanguage(ByVal TwoLetterISOLanguageName As String)

        ' Static, so the flag is shared by all calls on this form instance. It stays True for the
        ' whole switch.
        Static CatchReentry As Boolean = False
        If CatchReentry Then Exit Sub ' avoid infinite reentry
        If Not Me.Created Then Exit Sub
        ' Nothing is done when the requested two-letter code already matches the current UI
        ' culture. For example, requesting "de" while the UI is "en" proceeds.
        If My.Application.UICulture.TwoLetterISOLanguageName = TwoLetterISOLanguageName Then Exit Sub
        ' No Try/Finally surrounds the steps below. If one throws, the flag stays True and every
        ' later call returns at the first check.
        CatchReentry = True ' to avoid infinite reentry
        Me.SuspendLayout()

        'Settings
        My.Settings.Language = TwoLetterISOLanguageName
        My.Settings.Save()
        ' The stored name is parsed as a CultureInfo and reduced to its two-letter code. A name
        ' .NET does not recognise makes the CultureInfo constructor throw.
        My.Application.ChangeUICulture(New System.Globalization.CultureInfo(My.Settings.Language).TwoLetterISOLanguageName)

        'Language
        Dim Resources As New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        ' Only the form's top-level controls are listed here. Language recurses into every nested
        ' child.
        For Each Control As Control In Me.Controls
            Call Language(Control, Resources)
        Next

        'Sub-language of charts and controls
        Call Charts.ChangeTensionGraphLanguage(Me.FormatTensionGraph)
        ' Chart texts are updated through the Charts helpers rather than by the resource pass
        ' above.
        Call Charts.ChangeScalesGraphLanguage(Me.FormatScalesGraph)
        Call Charts.ChangeKThetaResultCurveLanguage(Me.KThetaResultCurve1)
        Call Charts.ChangeKThetaResultCurveLanguage(Me.KThetaResultCurve2)

        Me.ResumeLayout()
        CatchReentry = False
    End Sub

    ''' <summary>
    ''' Walks depth first, so every child gets its resources before its parent. Each control is
    ''' looked up by its Name in frmMain's resources using the culture in My.Settings.Language.
    ''' </summary>
    Private Sub Language(ByVal c As Control, ByVal resources As System.ComponentModel.ComponentResourceManager)

        Dim ctl As Control
        For Each ctl In c.Controls
            Call Language(ctl, resources)
        Next

        ' Compares exact types, so subclasses of these three are still localized. And does not
        ' short-circuit, so all three comparisons always run.
        If Not c.GetType Is GetType(SplitterPanel) And _
           Not c.GetType Is GetType(SplitContainer) And _
           Not c.GetType Is GetType(Panel) Then

            'Original
            resources.ApplyResources(c, c.Name, New System.Globalization.CultureInfo(My.Settings.Language))
        End If
    End Sub

#End Region

End Class
