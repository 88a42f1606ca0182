' Clears, fills, reads back and checks the sample information controls of the main form.
' Information_New empties every field and hides the parameter group boxes. The three
' Information_Refresh overloads copy values from a loaded data object into the controls; only the
' HypropData overload fills the chamber, sensor, scale and correction fields, and the other two
' fill just the sample name and notes. Information_Read copies the name and notes back into a
' HypropDataIteration. The clear and refresh methods set the shared flag blnIsChangedbyUser to
' False before changing controls and back to True at the end, so code that reads the flag sees
' False while these methods fill the form.
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic
Imports HYPROP.CCommon
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.Security.AccessControl
Imports HYPROP.HypropDataIteration

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Information"

    ''' <summary>
    ''' Puts the form into its empty state. The Data argument is not read; every group box,
    ''' measurement label, text box and the notes grid is reset.
    ''' </summary>
    Public Sub Information_New(ByVal Data As Object)

        'Allgemein

        blnIsChangedbyUser = False

        ' These group boxes and the three measurement labels are hidden here; nothing in this
        ' method shows them again.
        gbGeometricParameter.Visible = False
        gbHYPROPParameter.Visible = False
        gbStatisticalParameter.Visible = False
        gbSensorUnitInformations.Visible = False
        gbScaleInformations.Visible = False
        gbConfiguration.Visible = False
        gbZeroOffsetCorrection.Visible = False

        lblStartMeasurement.Visible = False
        lblStopMeasurement.Visible = False
        lblDurationMeasurement.Visible = False

        txtSampleName.Text = ""
        txtStartMeasurement.Text = ""
        txtStopMeasurement.Text = ""
        txtDurationMeasurement.Text = ""
        lblVeffective.Text = ""

        txtA.Text = ""
        txtZcol.Text = ""
        txtZ1.Text = ""
        txtZ2.Text = ""

        txtMK_Weight.Text = ""
        txtSoilsamplering_Weight.Text = ""
        txtBubbelPointTop.Text = ""
        txtBubbelPointBottom.Text = ""
        txtDensitySoildSubstance.Text = ""

        txtVolumeCorrection.Text = ""
        txtWeightCorrection.Text = ""
        txtBottomTensiometerCorrection.Text = ""
        txtTopTensiometerCorrection.Text = ""

        txtsigma_h.Text = ""
        txtsigma_w.Text = ""
        txtBusnumber.Text = ""
        txtSubaddress.Text = ""

        txtMKSerialNumber.Text = ""
        txtMKName.Text = ""
        txtTensiometerVersion.Text = ""
        txtScaleSerialnumber.Text = ""
        txtScaleName.Text = ""

        rtxtNote.Text = ""
        ' The notes grid is emptied as well as the text boxes, so notes from the previous data set
        ' do not remain.
        dgvNotes.Rows.Clear()


        blnIsChangedbyUser = True
    End Sub

    ''' <summary>
    ''' Shows only the sample name, the free note and the notes table of an iteration; the
    ''' measurement and parameter fields are left as they are.
    ''' </summary>
    Public Sub Information_Refresh(ByVal Data As HypropDataIteration)

        blnIsChangedbyUser = False

        'Allgemein

        txtSampleName.Text = Data.SampleName
        rtxtNote.Text = Data.Note
        dgvNotes.Rows.Clear()

        ' Notes is a two-column array of (description, value) pairs, and Length counts all
        ' elements, so Length / 2 is the row count: 3 notes give Length 6 and rows 0 to 2. Nothing
        ' is added when Notes is Nothing or empty.
        If Not Data.Notes Is Nothing Then
            If Data.Notes.Length > 0 Then
                For i As Integer = 0 To (Data.Notes.Length / 2) - 1
                    dgvNotes.Rows.Add(Data.Notes(i, 0), Data.Notes(i, 1))
                Next
            End If
        End If

        blnIsChangedbyUser = True
    End Sub

    ''' <summary>
    ''' Same steps as the iteration overload, applied to fitting data.
    ''' </summary>
    Public Sub Information_Refresh(ByVal Data As FittingData)

        blnIsChangedbyUser = False

        txtSampleName.Text = Data.SampleName
        rtxtNote.Text = Data.Note
        dgvNotes.Rows.Clear()

        If Not Data.Notes Is Nothing Then
            If Data.Notes.Length > 0 Then
                For i As Integer = 0 To (Data.Notes.Length / 2) - 1
                    dgvNotes.Rows.Add(Data.Notes(i, 0), Data.Notes(i, 1))
                Next
            End If
        End If

        blnIsChangedbyUser = True
    End Sub


    ''' <summary>
    ''' Writes the sample name, note and notes grid into Data and always returns True.
    ''' </summary>
    Public Function Information_Read(ByVal Data As HypropDataIteration) As Boolean


        Information_Read = True

        Data.SampleName = txtSampleName.Text 'Info
        Data.Note = rtxtNote.Text

        ' The last grid row is not copied. With Count 4 the array is sized (2,1) and rows 0 to 2
        ' are read. With Count 1 the bound is -1, which gives an array with no rows. With Count 0,
        ' Data.Notes keeps whatever it held before.
        If dgvNotes.Rows.Count > 0 Then
            ReDim Data.Notes(dgvNotes.Rows.Count - 2, 1)
            For i As Integer = 0 To (dgvNotes.Rows.Count - 2)
                ' Cells are looked up by column name, so renaming colDescription or colValue in
                ' the designer is safe here. An empty cell yields Nothing in the array.
                Data.Notes(i, 0) = dgvNotes.Rows(i).Cells(colDescription.Name).Value
                Data.Notes(i, 1) = dgvNotes.Rows(i).Cells(colValue.Name).Value
            Next
        End If

    End Function

    ''' <summary>
    ''' Fills every information field from a full measurement, formatting each number to a fixed
    ''' count of decimals for display.
    ''' </summary>
    Public Sub Information_Refresh(ByVal Data As HypropData)

        blnIsChangedbyUser = False

        'Allgemein

        txtSampleName.Text = Data.SampleName
        txtStartMeasurement.Text = Data.StartMeasurement
        txtStopMeasurement.Text = Data.StopMeasurement
        txtDurationMeasurement.Text = Data.DurationMeasurement
        lblVeffective.Text = Data.Veffective.ToString("0")

        'HYPROP Kammer
        txtA.Text = Data.A.ToString("0")
        ' The Z1 and Z2 boxes below do not show the stored values. They show each one's distance
        ' from Zcol, with both sides first rounded to two decimals through a string and back. For
        ' example, Zcol 5.00 and Z1 1.25 display 3.75.
        txtZcol.Text = Data.Zcol.ToString("0.00")

        'Zwischen gespeicherte Spitze und Zwischenraum untere Spitze = HZ1

        txtZ1.Text = CDbl(Data.Zcol.ToString("0.00")) - CDbl(Data.Z1.ToString("0.00"))
        txtZ2.Text = CDbl(Data.Zcol.ToString("0.00")) - CDbl(Data.Z2.ToString("0.00"))

        Try
            ' A stored ring type outside the combo box's item range throws. The catch then falls
            ' back to the first entry instead of stopping the refresh.
            cboTypOfSampleRing.SelectedIndex = Data.TypeSampleRing
        Catch ex As Exception
            cboTypOfSampleRing.SelectedIndex = 0
        End Try

        txtMK_Weight.Text = Data.MK_Weight.ToString("0.0")

        ' A NaN weight means no soil sample ring weight is known. The box is left blank with an
        ' error marker, the first tab's image index is changed, and both fitting buttons and the
        ' spline option are disabled and unchecked.
        If Single.IsNaN(Data.Soilsamplering_Weight) Then
            txtSoilsamplering_Weight.Text = ""
            ErrorProvider.SetError(txtSoilsamplering_Weight, My.Resources.PleaseEnterAVaildSoilsampleringweight)

            tabMain.TabPages(0).ImageIndex = 5

            cmdFitting.Enabled = False
            cmdFitting2.Enabled = False
            ckbSplineSupportPoints.Enabled = False
            ckbSplineSupportPoints.Checked = False

        Else
            txtSoilsamplering_Weight.Text = Data.Soilsamplering_Weight.ToString("0.0")
            ErrorProvider.SetError(txtSoilsamplering_Weight, "")
            tabMain.TabPages(0).ImageIndex = 0

            ' The two empty branches leave the fitting controls untouched. They are enabled and
            ' checked only when the water content mode is not WatercontentFixed and neither
            ' FromSoilDryWeight nor FromGivenInitialWaterContent is NaN.
            If (Data.Watercontent = HypropData.WaterContentCalcualtion.WatercontentFixed) Or Double.IsNaN(Data.FromSoilDryWeight) Then

            ElseIf (Data.Watercontent = HypropData.WaterContentCalcualtion.WatercontentFixed) Or Double.IsNaN(Data.FromGivenInitialWaterContent) Then

            Else
                cmdFitting.Enabled = True
                cmdFitting2.Enabled = True
                ckbSplineSupportPoints.Enabled = True
                ckbSplineSupportPoints.Checked = True
            End If
        End If


        txtBubbelPointTop.Text = Data.BubbelPointTop.ToString("0.0")
        txtBubbelPointBottom.Text = Data.BubbelPointBottom.ToString("0.0")
        txtDensitySoildSubstance.Text = Data.DensitySoildSubstance.ToString("0.00")

        'HYPROP Einstellungen/Parameter
        txtsigma_h.Text = Data.sigma_h.ToString("0.00")
        txtsigma_w.Text = Data.sigma_w.ToString("0.00")
        txtBusnumber.Text = Data.Busnumber
        txtSubaddress.Text = Data.Subaddress

        'Sensor/MK Informationen
        txtMKSerialNumber.Text = Data.MKSerialNumber.ToString("0000")
        txtMKName.Text = Data.MKName
        txtTensiometerVersion.Text = Data.TensiometerVersion

        txtFirmware.Text = Data.FirmwareVersion

        'Scale Informationen
        txtScaleSerialnumber.Text = Data.ScaleSerialnumber
        txtScaleName.Text = Data.ScaleName

        'Zero/Offset Corretion
        txtVolumeCorrection.Text = Data.VolumeCorrection.ToString("0")
        ' The weight and tension corrections come from the Weight and Tension sub-objects, not
        ' from Data itself.
        txtWeightCorrection.Text = Data.Weight.WeightCorrection.ToString("0.00")
        txtBottomTensiometerCorrection.Text = Data.Tension.OffsetBottomCorrection.ToString("0.00")
        txtTopTensiometerCorrection.Text = Data.Tension.OffsetTopCorrection.ToString("0.00")
        ' A Method value of 1 selects XEVA. Every other value selects the simplified evaporation
        ' method.
        If Data.Method = 1 Then rbXEVA.Checked = True Else rbSimplifiedEvaporationMethode.Checked = True

        'Note

        rtxtNote.Text = Data.Note
        dgvNotes.Rows.Clear()

        If Not Data.Notes Is Nothing Then
            If Data.Notes.Length > 0 Then
                For i As Integer = 0 To (Data.Notes.Length / 2) - 1
                    dgvNotes.Rows.Add(Data.Notes(i, 0), Data.Notes(i, 1))
                Next
            End If
        End If

        blnIsChangedbyUser = True
    End Sub

    ''' <summary>
    ''' Decides whether one typed character is accepted in the given box; True accepts it. A case
    ''' that accepts a key returns at once. Every other path, including any box not listed, ends
    ''' with a beep and False.
    ''' </summary>
    Public Function Information_ValidateKeyPress(ByVal text As TextBox, ByVal KeyChar As Char) As Boolean


        ' Backspace is accepted in every box, so the user can always delete, even in boxes with no
        ' case below.
        If AscW(KeyChar) = Keys.Back Then
            Return True
        End If

        Select Case text.Name
            Case txtSampleName.Name
                ' The pattern is applied to the single typed character, so only letters A to Z,
                ' digits, underscore and hyphen pass for the sample name.
                Dim regex As New System.Text.RegularExpressions.Regex("^[a-zA-Z_0-9-][a-zA-Z0-9_-]*$")
                Dim match As System.Text.RegularExpressions.Match

                match = regex.Match(KeyChar)
                Return match.Success

            Case lblVeffective.Name
                ' Numeric boxes take a digit or the current culture's decimal separator, compared
                ' with the character as a string. Repeated separators are not blocked here;
                ' Information_Validate checks the complete text.
                If IsNumeric(KeyChar) = True Or KeyChar = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator Then Return True
            Case txtA.Name
                If IsNumeric(KeyChar) = True Or KeyChar = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator Then Return True
            Case txtZcol.Name

                If IsNumeric(KeyChar) = True Or KeyChar = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator Then Return True
            Case txtZ1.Name
                If IsNumeric(KeyChar) = True Or KeyChar = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator Then Return True
            Case txtZ2.Name
                If IsNumeric(KeyChar) = True Or KeyChar = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator Then Return True

            Case txtMK_Weight.Name
                If IsNumeric(KeyChar) = True Or KeyChar = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator Then Return True
            Case txtSoilsamplering_Weight.Name
                If IsNumeric(KeyChar) = True Or KeyChar = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator Then Return True
            Case txtBubbelPointTop.Name
                If IsNumeric(KeyChar) = True Or KeyChar = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator Then Return True
            Case txtBubbelPointBottom.Name
                If IsNumeric(KeyChar) = True Or KeyChar = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator Then Return True
            Case txtDensitySoildSubstance.Name
                If IsNumeric(KeyChar) = True Or KeyChar = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator Then Return True
            Case txtsigma_h.Name
                If IsNumeric(KeyChar) = True Or KeyChar = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator Then Return True
            Case txtsigma_w.Name
                If IsNumeric(KeyChar) = True Or KeyChar = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator Then Return True
            Case txtVolumeCorrection.Name
                ' Correction boxes also accept "-" because their values may be negative. The sign
                ' can be typed anywhere, and the whole-text check catches a misplaced one.
                If IsNumeric(KeyChar) = True Or KeyChar = "-" Or KeyChar = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator Then Return True
            Case txtWeightCorrection.Name
                If IsNumeric(KeyChar) = True Or KeyChar = "-" Or KeyChar = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator Then Return True
            Case txtBottomTensiometerCorrection.Name
                If IsNumeric(KeyChar) = True Or KeyChar = "-" Or KeyChar = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator Then Return True
            Case txtTopTensiometerCorrection.Name
                If IsNumeric(KeyChar) = True Or KeyChar = "-" Or KeyChar = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator Then Return True
        End Select

        ' Reached for any rejected key and for any box without a case above.
        System.Media.SystemSounds.Asterisk.Play()
        Return False

    End Function

    ''' <summary>
    ''' Checks a box's complete text; True means acceptable. On failure it shows a critical message
    ''' box and returns False. The sample name and any box not listed are always accepted.
    ''' </summary>
    Public Function Information_Validate(ByVal text As TextBox) As Boolean

        Select Case text.Name
            Case txtSampleName.Name

            Case lblVeffective.Name
                ' OrElse makes sure CDbl only runs on text IsNumeric accepted. Non-numeric text
                ' therefore fails with the message instead of throwing. Empty, "0" and "-1" all
                ' fail this positive-number test.
                If IsNumeric(text.Text) = False OrElse CDbl(text.Text) <= 0 Then
                    MsgBox(My.Resources.InputErrorPleaseEnterAPositiveNumber, MsgBoxStyle.Critical)
                    Return False
                End If
            Case txtA.Name

                If IsNumeric(text.Text) = False OrElse CDbl(text.Text) <= 0 Then
                    MsgBox(My.Resources.InputErrorPleaseEnterAPositiveNumber, MsgBoxStyle.Critical)
                    Return False
                End If

            Case txtZcol.Name
                If IsNumeric(text.Text) = False OrElse CDbl(text.Text) <= 0 Then
                    MsgBox(My.Resources.InputErrorPleaseEnterAPositiveNumber, MsgBoxStyle.Critical)
                    Return False
                End If

            Case txtZ1.Name
                If IsNumeric(text.Text) = False OrElse CDbl(text.Text) <= 0 Then
                    MsgBox(My.Resources.InputErrorPleaseEnterAPositiveNumber, MsgBoxStyle.Critical)
                    Return False
                End If
            Case txtZ2.Name
                If IsNumeric(text.Text) = False OrElse CDbl(text.Text) <= 0 Then
                    MsgBox(My.Resources.InputErrorPleaseEnterAPositiveNumber, MsgBoxStyle.Critical)
                    Return False
                End If

            Case txtMK_Weight.Name
                If IsNumeric(text.Text) = False OrElse CDbl(text.Text) <= 0 Then
                    MsgBox(My.Resources.InputErrorPleaseEnterAPositiveNumber, MsgBoxStyle.Critical)
                    Return False
                End If
            Case txtSoilsamplering_Weight.Name
                ' An empty ring weight is allowed, matching the blank box that Information_Refresh
                ' shows for a NaN weight. Any text that is entered must still be a positive
                ' number.
                If text.Text <> "" Then
                    If IsNumeric(text.Text) = False OrElse CDbl(text.Text) <= 0 Then
                        MsgBox(My.Resources.InputErrorPleaseEnterAPositiveNumber, MsgBoxStyle.Critical)
                        Return False
                    End If
                End If
            Case txtBubbelPointTop.Name
                If IsNumeric(text.Text) = False OrElse CDbl(text.Text) <= 0 Then
                    MsgBox(My.Resources.InputErrorPleaseEnterAPositiveNumber, MsgBoxStyle.Critical)
                    Return False
                End If
            Case txtBubbelPointBottom.Name
                If IsNumeric(text.Text) = False OrElse CDbl(text.Text) <= 0 Then
                    MsgBox(My.Resources.InputErrorPleaseEnterAPositiveNumber, MsgBoxStyle.Critical)
                    Return False
                End If

            Case txtDensitySoildSubstance.Name
                If IsNumeric(text.Text) = False OrElse CDbl(text.Text) <= 0 Then
                    MsgBox(My.Resources.InputErrorPleaseEnterAPositiveNumber, MsgBoxStyle.Critical)
                    Return False
                End If
            Case txtsigma_h.Name

                If IsNumeric(text.Text) = False OrElse CDbl(text.Text) <= 0 Then
                    MsgBox(My.Resources.InputErrorPleaseEnterAPositiveNumber, MsgBoxStyle.Critical)
                    Return False
                End If
            Case txtsigma_w.Name

                If IsNumeric(text.Text) = False OrElse CDbl(text.Text) <= 0 Then
                    MsgBox(My.Resources.InputErrorPleaseEnterAPositiveNumber, MsgBoxStyle.Critical)
                    Return False
                End If
                'zero/offset corrections may be negative
            Case txtVolumeCorrection.Name
                ' Correction values only need to be numeric, so zero and negative numbers such as
                ' "-0.5" pass.
                If IsNumeric(text.Text) = False Then
                    MsgBox(My.Resources.InputErrorPleaseEnterAVaildNumber, MsgBoxStyle.Critical)
                    Return False
                End If

            Case txtWeightCorrection.Name
                If IsNumeric(text.Text) = False Then
                    MsgBox(My.Resources.InputErrorPleaseEnterAVaildNumber, MsgBoxStyle.Critical)
                    Return False
                End If

            Case txtBottomTensiometerCorrection.Name
                If IsNumeric(text.Text) = False Then
                    MsgBox(My.Resources.InputErrorPleaseEnterAVaildNumber, MsgBoxStyle.Critical)
                    Return False
                End If
            Case txtTopTensiometerCorrection.Name
                If IsNumeric(text.Text) = False Then
                    MsgBox(My.Resources.InputErrorPleaseEnterAVaildNumber, MsgBoxStyle.Critical)
                    Return False
                End If
            Case Else
        End Select

        Return True
    End Function

#End Region


End Class
