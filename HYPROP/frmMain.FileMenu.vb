Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Main - File Operations"

    ''' <summary>
    ''' Shows the data's file name in the title, marked with * while it has unsaved changes; the
    ''' save buttons are enabled only then.
    ''' </summary>
    Public Sub SaveStatusChanged(ByVal Data As HypropDataBase)
        If Data Is Nothing Then Exit Sub
        Me.Text = My.Application.Info.ProductName
        If Data.FileName <> "" Then Me.Text &= " - " & IO.Path.GetFileName(Data.FileName)
        If Not Data.IsSaved Then Me.Text &= " *"
        mnuSave.Enabled = Not Data.IsSaved
        tooSave.Enabled = Not Data.IsSaved
    End Sub

    ''' <summary>
    ''' The edit handlers mark unsaved data by enabling mnuSave; the title and the Save button follow.
    ''' </summary>
    Private Sub mnuSave_EnabledChanged(sender As Object, e As EventArgs) Handles mnuSave.EnabledChanged
        SaveStatusChanged(LoadedData())
    End Sub

    ''' <summary>
    ''' Like Save, but for data without a file of its own: the file name is asked for. Returns
    ''' Cancel when the user cancels or the save fails.
    ''' </summary>
    Private Function SaveAs(ByRef Data As Object) As MsgBoxResult
        Dim Answer As MsgBoxResult = MsgBox(Replace(My.Resources.DoYouLikeToSaveChangsIn, "<NAME>", Data.FileName), MsgBoxStyle.Exclamation Or vbYesNoCancel)
        If Answer = MsgBoxResult.Yes Then
            Dim FileName As String = SaveDialog("HYPROP binary project files (*.bhdx)|*.bhdx|All files (*.*)|*.*", Data.FileName, "")
            If FileName Is Nothing Then Return MsgBoxResult.Cancel
            If Not Data.SaveBinary(FileName, Data) Then
                MsgBox(My.Resources.ErrorWhileSaving)
                Return MsgBoxResult.Cancel
            End If
            SaveStatusChanged(Data)
            AddLastOpenFile(FileName)
        End If
        Return Answer
    End Function

    ''' <summary>
    ''' Opens a file as the recent-file menu does: it is selected in the file explorer, which loads
    ''' it, and put on top of the recent list.
    ''' </summary>
    Public Sub OpenFile(ByVal FileName As String)
        Filebrowser_New(FileName)
        AddLastOpenFile(FileName)
    End Sub

    Private Sub mnuOpen_Click(sender As Object, e As EventArgs) Handles mnuOpen.Click, tooOpen.Click
        Dim Data As HypropDataBase = LoadedData()
        If Data IsNot Nothing AndAlso Not Data.IsSaved Then
            If Save(Data) <> 0 Then Exit Sub
        End If

        Dim Files() As String = OpenDialog("HYPROP files (*.bhd, *.bhdx, *.bhdi, *.bhdix, *.fit, *.fitx, *.tvp)|*.bhd;*.bhdx;*.bhdi;*.bhdix;*.fit;*.fitx;*.tvp|All files (*.*)|*.*", False, "")
        If Files IsNot Nothing Then OpenFile(Files(0))
    End Sub

    ''' <summary>
    ''' Saves the loaded data under its own file name; data without one is saved as a new file.
    ''' </summary>
    Private Sub mnuSave_Click(sender As Object, e As EventArgs) Handles mnuSave.Click, tooSave.Click
        Dim Data As HypropDataBase = LoadedData()
        If Data Is Nothing Then Exit Sub
        If Data.FileName = "" Then
            tooSaveAs_Click(sender, e)
        ElseIf CType(Data, Object).SaveBinary(Data.FileName, Data) Then
            SaveStatusChanged(Data)
            AddLastOpenFile(Data.FileName)
            Filebrowser_Refresh(Data.FileName)
        End If
    End Sub

    ''' <summary>
    ''' The loaded sample, iteration or fitting data, in this order.
    ''' </summary>
    Private Function LoadedData() As HypropDataBase
        If hd IsNot Nothing Then Return hd
        If hdi IsNot Nothing Then Return hdi
        Return fit
    End Function

    Private Sub mnuImportCSV_Click(sender As Object, e As EventArgs) Handles mnuImportCSV.Click
        Dim Files() As String = OpenDialog("HYPROP CSV configuration (*_Config.csv)|*_Config.csv|All files (*.*)|*.*", False, "")
        If Files Is Nothing Then Exit Sub

        ' The list separator is the one the csv(simple) export writes.
        ShowImportedSample(Import.OpenCSVSimple(Files(0), ListSeparator()))
    End Sub

    Private Sub mnuImportFromExcel_Click(sender As Object, e As EventArgs) Handles mnuImportFromExcel.Click
        Dim Files() As String = OpenDialog("Excel workbook (*.xlsx)|*.xlsx|All files (*.*)|*.*", False, "")
        If Files IsNot Nothing Then ShowImportedSample(Import.OpenExcelSimple(Files(0)))
    End Sub

    ''' <summary>
    ''' Shows an imported sample in all tabs as an opened file is shown.
    ''' </summary>
    Private Sub ShowImportedSample(ByVal Data As HypropData)
        If Data Is Nothing Then
            MsgBox(My.Resources.NoDataAvailable, MsgBoxStyle.Critical)
            Exit Sub
        End If
        Me.hd = Data
        Me.hdi = Nothing
        Me.fit = Nothing
        Main_New(Me.hd)
        mModel.SelectedModel = mModel.SelectModel(Me.hd.IN_FUNKTYP)
        Main_Refresh(Me.hd)
        Data.IsSaved = False
        SaveStatusChanged(Data)
    End Sub

    Private Sub mnuImportFit_Click(sender As Object, e As EventArgs) Handles mnuImportFit.Click
        Dim Files() As String = OpenDialog("Fitting data (*_retc.csv, *_cond.csv, *.xlsx)|*_retc.csv;*_cond.csv;*.xlsx|All files (*.*)|*.*", False, "")
        If Files Is Nothing Then Exit Sub

        Dim Data As FittingData
        If Files(0) Like "*.xlsx" Then
            Data = Import.OpenExcelFit(Files(0))
        Else
            Data = Import.OpenCSVFit(Files(0))
        End If
        If Data Is Nothing Then
            MsgBox(My.Resources.NoDataAvailable, MsgBoxStyle.Critical)
            Exit Sub
        End If
        Me.fit = Data
        Me.hd = Nothing
        Me.hdi = Nothing
        Main_New(Me.fit)
        Main_Refresh(Me.fit)
        Me.tabMain.SelectedTab = tabFitting
        Data.IsSaved = False
        SaveStatusChanged(Data)
    End Sub

    Private Sub mnuImportTVP_Click(sender As Object, e As EventArgs) Handles mnuImportTVP.Click
        Dim Files() As String = OpenDialog("tensioVIEW Project (*.tvp)|*.tvp|All files (*.*)|*.*", False, "")
        If Files IsNot Nothing Then OpenFile(Files(0))
    End Sub

#End Region

    Private Sub Language_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim Culture As Globalization.CultureInfo = CType(sender, ToolStripMenuItem).Tag
        For Each Item As ToolStripMenuItem In stbpnlLocalization.DropDownItems
            Item.Checked = Item Is sender
        Next
        stbpnlLocalization.Text = Culture.NativeName
        SetLanguage(Culture.TwoLetterISOLanguageName)
    End Sub

    Private Function LikeString(ByVal Source As String, ByVal Pattern As String) As Boolean
        Return Source Like Pattern
    End Function

End Class
