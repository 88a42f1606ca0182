' These handlers open the PDF user manual, show the update-check dialog, and copy edits from the
' Information tab's text boxes and notes grid into the loaded data object. Each edit handler acts
' only while blnIsChangedbyUser is True. It picks hd first, then hdi, then fit as the target, and
' writes only when the text is non-empty, numeric (except the sample name) and different from the
' stored value. A write sets IsSaved to False, enables mnuSave and, for measurement values, calls
' Measurement_OutOfDate. The target is declared As Object, so its members are bound at run time.
Imports System.IO
Imports System.Math
Imports Microsoft.VisualBasic.PowerPacks

Imports Gigasoft.ProEssentials.Enums

Partial Public Class frmMain
  Inherits Form

#Region "Fields"

#End Region

#Region "Methods"

#Region "General Settings"

  ''' <summary>
  ''' The manual is looked up in the Help folder under the application's startup directory.
  ''' </summary>
  Private Sub tsbManual_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbManual.Click
    Dim strFile As String = "Manual_HYPROP-FIT.pdf"
    Dim strPath As String = Application.StartupPath & "\Help"

    Try
      ' The full path is the folder, the platform separator and the file name joined together.
      If File.Exists(strPath & Path.DirectorySeparatorChar & strFile) Then
        ' OpenWithSystem opens the PDF with whatever program the system associates with it.
        OpenWithSystem(strPath & Path.DirectorySeparatorChar & strFile)
      Else
        ' A missing file is reported here. Any exception thrown while opening an existing file is
        ' caught below and gets its own message.
        MsgBox("The user manual is not available!", MsgBoxStyle.Exclamation)
      End If
    Catch ex As Exception
      MsgBox("Can not open the user manual!", MsgBoxStyle.Exclamation)
    End Try
  End Sub

  ''' <summary>
  ''' The update dialog is shown modally with this form as owner and is disposed once it closes.
  ''' </summary>
  Private Sub mnuCheckForUpdates_Click(ByVal sender As Object, ByVal e As EventArgs) _
    Handles mnuCheckForUpdates.Click
    Dim frmUpdates As frmCheckforUpdates

    ' The Catch block is empty, so any exception here ends the handler without a message.
    Try
      frmUpdates = New frmCheckforUpdates
      frmUpdates.ShowDialog(Me)
      frmUpdates.Dispose()
    Catch ex As Exception
    End Try
  End Sub

#End Region

#Region "Information"

  ''' <summary>
  ''' The text box holds the distance Zcol - Z2 rather than Z2 itself.
  ''' </summary>
  Private Sub txtZ2_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtZ2.TextChanged
    Dim temp As Object

    ' When blnIsChangedbyUser is False, text changes leave the data object untouched.
    If blnIsChangedbyUser Then
      ' The target priority is hd, then hdi, then fit. The first one that is not Nothing receives
      ' the edit.
      If hd IsNot Nothing Then
        temp = hd
      ElseIf hdi IsNot Nothing Then
        temp = hdi
      ElseIf fit IsNot Nothing Then
        temp = fit
      End If

      ' An unchanged value is skipped, so retyping the stored value does not mark the data
      ' unsaved. Empty or non-numeric text is ignored until it becomes a valid number.
      If (txtZ2.Text <> "") AndAlso IsNumeric(txtZ2.Text) AndAlso (txtZ2.Text <> temp.Zcol - temp.Z2) Then
        temp.IsSaved = False
        mnuSave.Enabled = True
        ' Z2 is recovered by subtracting the entered distance from Zcol. For example, Zcol 5 and
        ' text 3 give Z2 = 2.
        temp.Z2 = temp.Zcol - txtZ2.Text

        ' The call always receives hd, even when the target chosen above was hdi or fit.
        Measurement_OutOfDate(hd)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Same pattern as txtZ2, but the text is stored directly as MK_Weight.
  ''' </summary>
  Private Sub txtMK_Weight_TextChanged(ByVal sender As Object, ByVal e As EventArgs) _
    Handles txtMK_Weight.TextChanged
    Dim temp As Object

    If blnIsChangedbyUser Then
      If hd IsNot Nothing Then
        temp = hd
      ElseIf hdi IsNot Nothing Then
        temp = hdi
      ElseIf fit IsNot Nothing Then
        temp = fit
      End If

      If (txtMK_Weight.Text <> "") AndAlso IsNumeric(txtMK_Weight.Text) AndAlso (txtMK_Weight.Text <> temp.MK_Weight) Then
        temp.IsSaved = False
        mnuSave.Enabled = True
        temp.MK_Weight = txtMK_Weight.Text

        Measurement_OutOfDate(hd)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Besides storing the weight, this handler also drives the error marker for the field and the
  ''' icon on the first tab.
  ''' </summary>
  Private Sub txtSoilsamplering_Weight_TextChanged(ByVal sender As Object, ByVal e As EventArgs) _
    Handles txtSoilsamplering_Weight.TextChanged
    Dim temp As Object

    If blnIsChangedbyUser Then
      If hd IsNot Nothing Then
        temp = hd
      ElseIf hdi IsNot Nothing Then
        temp = hdi
      ElseIf fit IsNot Nothing Then
        temp = fit
      End If


      If (txtSoilsamplering_Weight.Text <> "") AndAlso IsNumeric(txtSoilsamplering_Weight.Text) AndAlso (txtSoilsamplering_Weight.Text <>
        temp.Soilsamplering_Weight) Then
        temp.IsSaved = False
        mnuSave.Enabled = True
        temp.Soilsamplering_Weight = txtSoilsamplering_Weight.Text

        Measurement_OutOfDate(hd)
      End If

      ' The marker depends only on whether the text is empty. Non-numeric text clears the error
      ' even though it is not stored.
      If txtSoilsamplering_Weight.Text <> "" Then
        ErrorProvider.SetError(txtSoilsamplering_Weight, "")
        ' Image 0 on the first tab page means no problem, and image 5 means the weight is missing.
        tabMain.TabPages(0).ImageIndex = 0
      Else

        ErrorProvider.SetError(txtSoilsamplering_Weight, My.Resources.PleaseEnterAVaildSoilsampleringweight)
        tabMain.TabPages(0).ImageIndex = 5
      End If
    End If
  End Sub

  ''' <summary>
  ''' Stores sigma_w using the same rule: non-empty, numeric and changed.
  ''' </summary>
  Private Sub txtsigma_w_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtsigma_w.TextChanged
    Dim temp As Object

    If blnIsChangedbyUser Then
      If hd IsNot Nothing Then
        temp = hd
      ElseIf hdi IsNot Nothing Then
        temp = hdi
      ElseIf fit IsNot Nothing Then
        temp = fit
      End If

      If (txtsigma_w.Text <> "") AndAlso IsNumeric(txtsigma_w.Text) AndAlso (txtsigma_w.Text <> temp.sigma_w) Then
        temp.IsSaved = False
        mnuSave.Enabled = True
        temp.sigma_w = txtsigma_w.Text

        Measurement_OutOfDate(hd)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Stores sigma_h under the same rule as sigma_w.
  ''' </summary>
  Private Sub txtsigma_h_Text_TextChanged(ByVal sender As Object, ByVal e As EventArgs) _
    Handles txtsigma_h.TextChanged
    Dim temp As Object

    If blnIsChangedbyUser Then
      If hd IsNot Nothing Then
        temp = hd
      ElseIf hdi IsNot Nothing Then
        temp = hdi
      ElseIf fit IsNot Nothing Then
        temp = fit
      End If

      If (txtsigma_h.Text <> "") AndAlso IsNumeric(txtsigma_h.Text) AndAlso (txtsigma_h.Text <> temp.sigma_h) Then
        temp.IsSaved = False
        mnuSave.Enabled = True
        temp.sigma_h = txtsigma_h.Text

        Measurement_OutOfDate(hd)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Stores the top bubble point value when the text is a new number.
  ''' </summary>
  Private Sub txtBubbelPointTop_TextChanged(ByVal sender As Object, ByVal e As EventArgs) _
    Handles txtBubbelPointTop.TextChanged
    Dim temp As Object

    If blnIsChangedbyUser Then
      If hd IsNot Nothing Then
        temp = hd
      ElseIf hdi IsNot Nothing Then
        temp = hdi
      ElseIf fit IsNot Nothing Then
        temp = fit
      End If

      If (txtBubbelPointTop.Text <> "") AndAlso IsNumeric(txtBubbelPointTop.Text) AndAlso (txtBubbelPointTop.Text <> temp.BubbelPointTop) Then
        temp.IsSaved = False
        mnuSave.Enabled = True
        temp.BubbelPointTop = txtBubbelPointTop.Text

        Measurement_OutOfDate(hd)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Stores DensitySoildSubstance when the text is a new number.
  ''' </summary>
  Private Sub txtDensitySoildSubstance_TextChanged(ByVal sender As Object, ByVal e As EventArgs) _
    Handles txtDensitySoildSubstance.TextChanged
    Dim temp As Object

    If blnIsChangedbyUser Then
      If hd IsNot Nothing Then
        temp = hd
      ElseIf hdi IsNot Nothing Then
        temp = hdi
      ElseIf fit IsNot Nothing Then
        temp = fit
      End If

      If (txtDensitySoildSubstance.Text <> "") AndAlso IsNumeric(txtDensitySoildSubstance.Text) AndAlso (txtDensitySoildSubstance.Text <> temp.DensitySoildSubstance) _
        Then
        temp.IsSaved = False
        mnuSave.Enabled = True
        temp.DensitySoildSubstance = txtDensitySoildSubstance.Text

        Measurement_OutOfDate(hd)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Stores the bottom bubble point value, mirroring the top handler.
  ''' </summary>
  Private Sub txtBubbelPointBottom_TextChanged(ByVal sender As Object, ByVal e As EventArgs) _
    Handles txtBubbelPointBottom.TextChanged
    Dim temp As Object

    If blnIsChangedbyUser Then
      If hd IsNot Nothing Then
        temp = hd
      ElseIf hdi IsNot Nothing Then
        temp = hdi
      ElseIf fit IsNot Nothing Then
        temp = fit
      End If

      If (txtBubbelPointBottom.Text <> "") AndAlso IsNumeric(txtBubbelPointBottom.Text) AndAlso (txtBubbelPointBottom.Text <> temp.BubbelPointBottom) Then
        temp.IsSaved = False
        mnuSave.Enabled = True
        temp.BubbelPointBottom = txtBubbelPointBottom.Text

        Measurement_OutOfDate(hd)
      End If
    End If
  End Sub

  ''' <summary>
  ''' The sample name may be any text, so there is no IsNumeric test. It is not a measurement value,
  ''' so Measurement_OutOfDate is not called.
  ''' </summary>
  Private Sub txtSampleName_TextChanged(ByVal sender As Object, ByVal e As EventArgs) _
    Handles txtSampleName.TextChanged
    Dim temp As Object

    If blnIsChangedbyUser Then
      If hd IsNot Nothing Then
        temp = hd
      ElseIf hdi IsNot Nothing Then
        temp = hdi
      ElseIf fit IsNot Nothing Then
        temp = fit
      End If

      ' Clearing the box leaves the previous name stored, because empty text is skipped.
      If (txtSampleName.Text <> "") AndAlso (txtSampleName.Text <> temp.SampleName) Then
        temp.IsSaved = False
        mnuSave.Enabled = True
        temp.SampleName = txtSampleName.Text
      End If
    End If
  End Sub

  ''' <summary>
  ''' IsNumeric is tested before the empty check. IsNumeric is already False for empty text, so
  ''' either order rejects it.
  ''' </summary>
  Private Sub txtVolumeCorrection_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles txtVolumeCorrection.TextChanged
    Dim temp As Object

    If blnIsChangedbyUser Then
      If hd IsNot Nothing Then
        temp = hd
      ElseIf hdi IsNot Nothing Then
        temp = hdi
      ElseIf fit IsNot Nothing Then
        temp = fit
      End If

      If (IsNumeric(txtVolumeCorrection.Text)) AndAlso (txtVolumeCorrection.Text <> "") AndAlso _
        (txtVolumeCorrection.Text <> temp.VolumeCorrection) Then
        temp.IsSaved = False
        mnuSave.Enabled = True
        temp.VolumeCorrection = txtVolumeCorrection.Text

        Measurement_OutOfDate(hd)
      End If
    End If
  End Sub

  ''' <summary>
  ''' The correction is stored on the nested Weight object of the target, not on the target itself.
  ''' </summary>
  Private Sub txtWeightCorrection_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles txtWeightCorrection.TextChanged
    Dim temp As Object

    If blnIsChangedbyUser Then
      If hd IsNot Nothing Then
        temp = hd
      ElseIf hdi IsNot Nothing Then
        temp = hdi
      ElseIf fit IsNot Nothing Then
        temp = fit
      End If

      If (IsNumeric(txtWeightCorrection.Text)) AndAlso (txtWeightCorrection.Text <> "") AndAlso _
        (txtWeightCorrection.Text <> temp.Weight.WeightCorrection) Then
        temp.IsSaved = False
        mnuSave.Enabled = True
        temp.Weight.WeightCorrection = txtWeightCorrection.Text

        Measurement_OutOfDate(hd)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Writes the top tensiometer offset correction into the target's Tension object.
  ''' </summary>
  Private Sub txtTopTensiometerCorrection_TextChanged(ByVal sender As Object, ByVal e As EventArgs) _
    Handles txtTopTensiometerCorrection.TextChanged
    Dim temp As Object

    If blnIsChangedbyUser Then
      If hd IsNot Nothing Then
        temp = hd
      ElseIf hdi IsNot Nothing Then
        temp = hdi
      ElseIf fit IsNot Nothing Then
        temp = fit
      End If

      If (IsNumeric(txtTopTensiometerCorrection.Text)) AndAlso (txtTopTensiometerCorrection.Text <> "") AndAlso _
        (txtTopTensiometerCorrection.Text <> temp.Tension.OffsetTopCorrection) Then
        temp.IsSaved = False
        mnuSave.Enabled = True
        temp.Tension.OffsetTopCorrection = txtTopTensiometerCorrection.Text

        Measurement_OutOfDate(hd)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Writes the bottom tensiometer offset correction into the target's Tension object, like the top
  ''' handler.
  ''' </summary>
  Private Sub txtBottomTensiometerCorrection_TextChanged(ByVal sender As Object, ByVal e As EventArgs) _
    Handles txtBottomTensiometerCorrection.TextChanged
    Dim temp As Object

    If blnIsChangedbyUser Then
      If hd IsNot Nothing Then
        temp = hd
      ElseIf hdi IsNot Nothing Then
        temp = hdi
      ElseIf fit IsNot Nothing Then
        temp = fit
      End If

      If (IsNumeric(txtBottomTensiometerCorrection.Text)) AndAlso (txtBottomTensiometerCorrection.Text <> "") AndAlso _
        (txtBottomTensiometerCorrection.Text <> temp.Tension.OffsetBottomCorrection) Then
        temp.IsSaved = False
        mnuSave.Enabled = True
        temp.Tension.OffsetBottomCorrection = txtBottomTensiometerCorrection.Text

        Measurement_OutOfDate(hd)
      End If
    End If
  End Sub

  ''' <summary>
  ''' The whole Notes table is rebuilt from the grid on every cell change, rather than updating one
  ''' entry.
  ''' </summary>
  Private Sub dgvNotes_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) _
    Handles dgvNotes.CellValueChanged
    Dim temp As Object

    ' temp starts as Nothing so the check below can detect the case where no data object is
    ' loaded.
    temp = Nothing

    If blnIsChangedbyUser Then
      If hd IsNot Nothing Then
        temp = hd
      ElseIf hdi IsNot Nothing Then
        temp = hdi
      ElseIf fit IsNot Nothing Then
        temp = fit
      End If

      If temp Is Nothing Then
        Exit Sub
      End If

      ' The grid's last row is the blank new-row placeholder, so it is excluded. For example, 4
      ' grid rows give 3 notes, indices 0 to 2.
      If dgvNotes.Rows.Count > 0 Then
        ' The array has Rows.Count - 1 rows and two columns: column 0 holds the description and
        ' column 1 the value. With only the placeholder row, the upper bound is -1 and the array
        ' is empty.
        Dim itemp(dgvNotes.Rows.Count - 2, 1)

        temp.Notes = itemp
        For i = 0 To dgvNotes.Rows.Count - 2
          ' Empty cells return Nothing, and IIf turns them into an empty string so every entry
          ' holds text.
          temp.Notes(i, 0) = IIf(dgvNotes.Rows(i).Cells(colDescription.Name).Value Is Nothing, "", dgvNotes.Rows(i).Cells(colDescription.Name).Value)
          temp.Notes(i, 1) = IIf(dgvNotes.Rows(i).Cells(colValue.Name).Value Is Nothing, "", dgvNotes.Rows(i).Cells(colValue.Name).Value)
        Next

        temp.IsSaved = False
        mnuSave.Enabled = True
        ' Only HypropData targets are flagged out of date. Unlike the text-box handlers, this call
        ' passes the target itself rather than hd.
        If TypeOf temp Is HypropData Then
          Measurement_OutOfDate(temp)
        End If
      End If
    End If
  End Sub

#End Region

#End Region

End Class
