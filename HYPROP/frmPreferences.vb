' Preferences dialog that copies My.Settings into its controls on Load, lets the user edit them,
' and on OK writes them back and saves them; Cancel closes without saving. Both Load and OK use
' the same encodings: index 0 of each separator or format combo stands for an empty setting,
' access rights go through Access enum member names, and chart size is stored as "width:height".
' The delete-recent-files choice is only recorded in a flag and applied at OK. The date/time
' preview is formatted on a short-lived thread that installs a modified culture clone, so the
' form's own thread culture is never altered.
Imports System.Threading
Imports System.Globalization
Imports System.Resources



Public Class frmPreferences
    ''' <summary>
    ''' Set from the checkbox and read only in cmdOK_Click, so the twelve LastFile settings are
    ''' cleared only when OK is pressed and Cancel leaves them intact.
    ''' </summary>
    Private blnFlagDeleteLastOpendFiles As Boolean = False

    '---------------------------------
    'Change all settings
    '---------------------------------
    Private Sub frmOption_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        '-----------------------------------------------------------------------------------------
        'Admin tab
        '-----------------------------------------------------------------------------------------
        If My.Settings.AccessRights < 255 AndAlso tabMain.TabPages.Contains(tabAdmin) Then
            ' The admin tab stays only when AccessRights is 255 or more.
            tabMain.TabPages.Remove(tabAdmin)
        End If

        '-----------------------------------------------------------------------------------------
        'General Options
        '-----------------------------------------------------------------------------------------
        pgOption.SelectedObject = My.Settings

        '-----------------------------------------------------------------------------------------
        'Sprache auswählen
        '-----------------------------------------------------------------------------------------
        cboLanguage.Items.Clear()
        cboLanguage.Items.Add(New CultureInfo("en"))
        cboLanguage.Items.Add(New CultureInfo("de"))

        ' The stored Language is compared to two-letter codes such as "de", and the matching
        ' culture is selected.
        For Each ci As CultureInfo In cboLanguage.Items
            If ci.TwoLetterISOLanguageName = My.Settings.Language Then
                cboLanguage.SelectedItem = ci
                Exit For
            End If
        Next

        '-----------------------------------------------------------------------------------------
        'Zugriffsrechte
        '-----------------------------------------------------------------------------------------
        'Items must be the same as in Access Enum
        cboUserAccessRights.Items.Clear()
        ' These strings must equal Access member names, because both Load and OK map between the
        ' combo text and the number through Enum.GetName.
        cboUserAccessRights.Items.Add("PublicUser")
        cboUserAccessRights.Items.Add("PowerUser")

        Dim blnFound As Boolean = False
        For Each strItem As String In cboUserAccessRights.Items
            ' GetName turns the stored number into its Access member name for comparison with the
            ' combo strings.
            If strItem = System.Enum.GetName(GetType(Access), My.Settings.AccessRights).ToString Then
                cboUserAccessRights.SelectedItem = strItem
                blnFound = True
                Exit For
            End If
        Next

        ' A stored level not listed above, such as the one for admin, is appended so it is shown
        ' and OK maps it back to the same number.
        If blnFound = False Then
            Dim strItem As String
            strItem = System.Enum.GetName(GetType(Access), My.Settings.AccessRights).ToString

            cboUserAccessRights.Items.Add(strItem)
            cboUserAccessRights.SelectedItem = strItem
        End If

        '-----------------------------------------------------------------------------------------
        'Data Export
        '-----------------------------------------------------------------------------------------
        'Date Time Now
        lblDateTimeNow.Text = Now.ToString("G")

        'Decimal Separator
        Select Case My.Settings.DecimalSeparator
            ' Index 0 stands for an empty setting; OK reverses this, storing "" for index 0 and
            ' the shown text otherwise.
            Case "" : cboDecimalSeparator.SelectedIndex = 0
            Case "." : cboDecimalSeparator.SelectedIndex = 1
            Case "," : cboDecimalSeparator.SelectedIndex = 2
        End Select

        'List Separator
        Select Case My.Settings.ListSeparator
            Case "" : cboListSeparator.SelectedIndex = 0
            ' These names must match the combo texts, because OK stores cboListSeparator.Text,
            ' e.g. "Semicolon".
            Case "Tabulator" : cboListSeparator.SelectedIndex = 1
            Case "Semicolon" : cboListSeparator.SelectedIndex = 2
            Case "Blank" : cboListSeparator.SelectedIndex = 3
        End Select

        'User DateFormat
        If My.Settings.DateFormat = "" Then
            cboDateFormat.SelectedIndex = 0
        Else
            ' A custom format is appended so it can be selected, since item 0 stands for the empty
            ' setting.
            cboDateFormat.Items.Add(My.Settings.DateFormat)
            cboDateFormat.SelectedItem = My.Settings.DateFormat
        End If

        'User TimeFormat
        If My.Settings.TimeFormat = "" Then
            cboTimeFormat.SelectedIndex = 0
        Else
            cboTimeFormat.Items.Add(My.Settings.TimeFormat)
            cboTimeFormat.SelectedItem = My.Settings.TimeFormat
        End If

        'Export chart size
        nudWidth.Value = (Split(My.Settings.ExportSizeChart, ":"))(0)
        nudHeight.Value = (Split(My.Settings.ExportSizeChart, ":"))(1)
    End Sub
    Private Sub cmdOK_Click(sender As System.Object, e As System.EventArgs) Handles cmdOK.Click

        '-----------------------------------------------------------------------------------------
        'Sprache
        '-----------------------------------------------------------------------------------------
        My.Settings.Language = cboLanguage.SelectedItem.TwoLetterISOLanguageName

        '-----------------------------------------------------------------------------------------
        'Zugriffsrechte
        '-----------------------------------------------------------------------------------------
        For Each accessLevel As Integer In System.Enum.GetValues(GetType(Access))
            ' If no enum name equals the combo text, AccessRights keeps its previous value.
            If cboUserAccessRights.Text = System.Enum.GetName(GetType(Access), accessLevel).ToString Then
                My.Settings.AccessRights = accessLevel
                Exit For
            End If
        Next

        '-----------------------------------------------------------------------------------------
        'Data Export
        '-----------------------------------------------------------------------------------------
        'Decimal Separator
        My.Settings.DecimalSeparator = IIf(cboDecimalSeparator.SelectedIndex = 0, "", cboDecimalSeparator.Text)

        'List Separator
        My.Settings.ListSeparator = IIf(cboListSeparator.SelectedIndex = 0, "", cboListSeparator.Text)

        'DateFormat
        My.Settings.DateFormat = IIf(cboDateFormat.SelectedIndex = 0, "", cboDateFormat.Text)

        'TimeFormat
        My.Settings.TimeFormat = IIf(cboTimeFormat.SelectedIndex = 0, "", cboTimeFormat.Text)

        '-----------------------------------------------------------------------------------------
        'Delete last opend files, if user want this
        '-----------------------------------------------------------------------------------------
        If blnFlagDeleteLastOpendFiles = True Then
            My.Settings.LastFile1 = ""
            My.Settings.LastFile2 = ""
            My.Settings.LastFile3 = ""
            My.Settings.LastFile4 = ""
            My.Settings.LastFile5 = ""
            My.Settings.LastFile6 = ""
            My.Settings.LastFile7 = ""
            My.Settings.LastFile8 = ""
            My.Settings.LastFile9 = ""
            My.Settings.LastFile10 = ""
            My.Settings.LastFile11 = ""
            My.Settings.LastFile12 = ""
        End If

        '-----------------------------------------------------------------------------------------
        'Export Size
        '-----------------------------------------------------------------------------------------
        My.Settings.ExportSizeChart = nudWidth.Value & ":" & nudHeight.Value

        '-----------------------------------------------------------------------------------------
        'Save changes and close
        '-----------------------------------------------------------------------------------------
        My.Settings.Save()
        Me.Close()
    End Sub
    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
    Private Sub cboLanguage_SelectionChangeCommitted(sender As System.Object, e As System.EventArgs) Handles cboLanguage.SelectionChangeCommitted
        ' SelectionChangeCommitted fires only for user selections, so setting SelectedItem during
        ' Load shows no message.
        MsgBox(My.Resources.ChangeLanguageSettings & vbCrLf, MsgBoxStyle.Information)
    End Sub

    Private Sub cmdDeleteLastOpendFiles_Click(sender As System.Object, e As System.EventArgs)
        blnFlagDeleteLastOpendFiles = True
    End Sub
    Private Sub ckbDeleteLastOpendFiles_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ckbDeleteLastOpendFiles.CheckedChanged
        ' Follows the checkbox state, so unchecking it before OK cancels the deletion.
        blnFlagDeleteLastOpendFiles = CType(sender, CheckBox).Checked
    End Sub

    '--------------------------------------------------
    'Show date and time as its configured by user
    '--------------------------------------------------
    Private Sub cboDateFormat_Leave(sender As System.Object, e As System.EventArgs) Handles cboDateFormat.Leave, cboTimeFormat.Leave
        Dim strDateFormat As String = ""
        Dim strTimeFormat As String = ""

        ' Index 0 leaves the pattern empty, which keeps the culture's default pattern in the
        ' preview.
        If cboDateFormat.SelectedIndex <> 0 Then strDateFormat = cboDateFormat.Text
        If cboTimeFormat.SelectedIndex <> 0 Then strTimeFormat = cboTimeFormat.Text

        lblDateTimeNow.Text = GetDateTimeFormatted(strDateFormat, strTimeFormat)

    End Sub
    'Show date and time as its configured by user
    Private Function GetDateTimeFormatted _
                (ByVal DateFormat As String, _
                 ByVal TimeFormat As String) As String

        ' The fields must be set before Start, and Join blocks until the thread finishes, so
        ' _Formatted is final when returned.
        Dim _thread As System.Threading.Thread
        _thread = New System.Threading.Thread( _
           New ThreadStart(AddressOf _GetDateTimeFormatted))
        _DateFormat = DateFormat
        _TimeFormat = TimeFormat
        _thread.Start()
        _thread.Join()
        Return _Formatted

    End Function
    ''' <summary>
    ''' Fields below carry input and output between GetDateTimeFormatted and the worker thread.
    ''' </summary>
    Private _Formatted As String ' Return value.
    Private _TimeFormat As String
    Private _DateFormat As String
    ' The temp thread will invoke this sub.
    Private Sub _GetDateTimeFormatted()
        Try
            Dim _clone1, _clone2 As System.Globalization.CultureInfo
            _clone1 = _
               CType(System.Threading.Thread.CurrentThread.CurrentCulture.Clone, _
                  System.Globalization.CultureInfo)
            ' Clone gives a writable copy, because the current culture object may be read-only.
            _clone2 = _
               CType(System.Globalization.CultureInfo.CurrentCulture.Clone, _
                  System.Globalization.CultureInfo)

            ' Format "G" combines ShortDatePattern and LongTimePattern, so "dd.MM.yyyy" and
            ' "HH:mm" render as day.month.year hours:minutes.
            If _TimeFormat <> "" Then _clone2.DateTimeFormat.LongTimePattern = _TimeFormat
            If _DateFormat <> "" Then _clone2.DateTimeFormat.ShortDatePattern = _DateFormat

            ' Only the worker thread's culture is replaced, and that thread ends after this
            ' method.
            System.Threading.Thread.CurrentThread.CurrentCulture = _clone2

            _Formatted = Now.ToString("G")
        Catch _ex As Exception
            ' An invalid user pattern throws when formatting, which turns the preview label empty
            ' instead of failing.
            _Formatted = ""
        End Try
    End Sub


End Class
