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
