' Works out a soil sample's initial water content, dry weight, density and porosity for the
' evaluation view, and restores that view from stored HypropData. UpdateWaterContent first finds
' the net weight at the start-of-calculation time. It takes the weighing at that exact time, or
' draws a straight line through two neighbouring weighings. It then applies one of three formulas,
' chosen by the radio buttons, writes the results to text boxes and turns the fitting controls on
' or off. Evaluation_Refresh selects the saved mode, refills the three manual-entry grids and
' calls UpdateWaterContent. It then passes Data to Calculation.MeasuredData and redraws the
' charts. Key-press handlers limit what can be typed into the edit boxes and the grid cells.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Global Parameter"
#End Region


#Region "Evaluation Data"
    ''' <summary>
    ''' Timestamps and weights for the search are read from hd, while results and user inputs live
    ''' on Data. All three modes use the same volume term, A * Zcol + VolumeCorrection - 1, and the
    ''' same search for the start weight.
    ''' </summary>
    Private Sub UpdateWaterContent(ByRef Data As HypropData)
        Try

            ' In automatic mode the water content comes only from the start weight and the solid
            ' density, and the dry weight is then derived from that water content.
            If rbAutomatically.Checked Then
                Dim WeightCount As Integer
                Dim tWeight As Double ' temp Weight
                ' The loop stops at the first weighing whose time is at or after StartCalcualtion,
                ' so only the earliest such weighing is used.
                For WeightCount = 0 To hd.Weight.Length
                    If hd.StartCalcualtion <= hd.Weight.DateTime(WeightCount) Then
                        If hd.StartCalcualtion = hd.Weight.DateTime(WeightCount) Then
                            ' get wert direkt
                            tWeight = Data.Weight.NetWeight(WeightCount)
                        Else
                            ' interpolieren
                            If WeightCount > 0 Then
                                Dim m As Single
                                Dim n As Single
                                ' The slope m is the weight change per OLE date unit (one day)
                                ' between the previous and current weighing, and n is the
                                ' intercept. For example, 100.0 at day 10.0 and 98.0 at day 11.0
                                ' give m = -2 and n = 120. At a start of day 10.5 this yields
                                ' 99.0.
                                m = hd.Weight.NetWeight(WeightCount - 1) - hd.Weight.NetWeight(WeightCount)
                                m = m / (hd.Weight.DateTime(WeightCount - 1).ToOADate - hd.Weight.DateTime(WeightCount).ToOADate)
                                n = hd.Weight.NetWeight(WeightCount) - (m * hd.Weight.DateTime(WeightCount).ToOADate)
                                ' Format rounds to two decimals and returns a string, which is
                                ' converted back into the Double tWeight.
                                tWeight = Format((m * hd.StartCalcualtion.ToOADate) + n, "#0.00")
                            Else
                                Dim m As Single
                                Dim n As Single
                                ' When even the first weighing is after the start time, the line
                                ' through the first two weighings is extended backwards to the
                                ' start time.
                                m = hd.Weight.NetWeight(WeightCount + 1) - hd.Weight.NetWeight(WeightCount)
                                m = m / (hd.Weight.DateTime(WeightCount + 1).ToOADate - hd.Weight.DateTime(WeightCount).ToOADate)
                                n = hd.Weight.NetWeight(WeightCount) - (m * hd.Weight.DateTime(WeightCount).ToOADate)
                                tWeight = Format((m * hd.StartCalcualtion.ToOADate) + n, "#0.00")
                            End If
                        End If

                        ' CalculateStartWaterContent returns a percent, so dividing by 100 stores
                        ' a fraction on Data.
                        Data.InitialWatercontent = CalculateStartWaterContent(tWeight, Data.DensitySoildSubstance, Data.A * Data.Zcol + Data.VolumeCorrection - 1) / 100
                        txtInitialWatercontent_Edit.Text = Format(Data.InitialWatercontent * 100, "#0.0")
                        txtInitialWatercontent.Text = Format(Data.InitialWatercontent * 100, "#0.0")
                        ' The dry weight uses the percent parsed back from the text box in the
                        ' current culture, already rounded to one decimal, not the unrounded
                        ' fraction.
                        Data.SoilDryWeight = CalculateDryWeight(Data.A * Data.Zcol + Data.VolumeCorrection - 1, tWeight, CSng(txtInitialWatercontent_Edit.Text))
                        txtSoilDryWeight.Text = Format(Data.SoilDryWeight, "#0.0")

                        Exit For

                    End If
                Next
                ' Density and porosity both use the dry weight just stored, and porosity also
                ' takes the solid density.
                txtDensity.Text = Format(Density(Data.SoilDryWeight, Data.A * Data.Zcol + Data.VolumeCorrection - 1), "#0.00")
                txtPorosity.Text = Format(Porosity(Density(Data.SoilDryWeight, Data.A * Data.Zcol + Data.VolumeCorrection - 1), Data.DensitySoildSubstance), "#0.00")

                gbCalculatedParameters.Visible = True
                Data.Watercontent = HypropData.WaterContentCalcualtion.Automatically
                ErrorProvider.SetError(txtSoilDryWeight_Edit, "")
                ErrorProvider.SetError(txtInitialWatercontent_Edit, "")
                ' Fitting is enabled only when Soilsamplering_Weight holds a number. This branch
                ' never disables it otherwise.
                If Not Single.IsNaN(Data.Soilsamplering_Weight) Then
                    cmdFitting.Enabled = True
                    cmdFitting2.Enabled = True
                    ckbSplineSupportPoints.Enabled = True
                    ckbSplineSupportPoints.Checked = True

                End If
                ' Automatic mode needs no user input, so both edit boxes are hidden.
                txtInitialWatercontent_Edit.Visible = False
                txtSoilDryWeight_Edit.Visible = False


            ElseIf rbFromDrySoilWeight.Checked Then
                ' Berechnung Water initial content
                Dim WeightCount As Integer
                Dim tWeight As Double ' temp Weight
                For WeightCount = 0 To hd.Weight.Length
                    If hd.StartCalcualtion <= hd.Weight.DateTime(WeightCount) Then
                        If hd.StartCalcualtion = hd.Weight.DateTime(WeightCount) Then
                            ' get wert direkt
                            tWeight = Data.Weight.NetWeight(WeightCount)
                        Else
                            ' interpolieren
                            If WeightCount > 0 Then
                                Dim m As Single
                                Dim n As Single
                                m = hd.Weight.NetWeight(WeightCount - 1) - hd.Weight.NetWeight(WeightCount)
                                m = m / (hd.Weight.DateTime(WeightCount - 1).ToOADate - hd.Weight.DateTime(WeightCount).ToOADate)
                                n = hd.Weight.NetWeight(WeightCount) - (m * hd.Weight.DateTime(WeightCount).ToOADate)
                                tWeight = Format((m * hd.StartCalcualtion.ToOADate) + n, "#0.00")
                            Else
                                Dim m As Single
                                Dim n As Single
                                m = hd.Weight.NetWeight(WeightCount + 1) - hd.Weight.NetWeight(WeightCount)
                                m = m / (hd.Weight.DateTime(WeightCount + 1).ToOADate - hd.Weight.DateTime(WeightCount).ToOADate)
                                n = hd.Weight.NetWeight(WeightCount) - (m * hd.Weight.DateTime(WeightCount).ToOADate)
                                tWeight = Format((m * hd.StartCalcualtion.ToOADate) + n, "#0.00")
                            End If
                        End If
                        ' Here the dry weight comes from the user rather than from a formula, so
                        ' only the water content is computed.
                        Data.InitialWatercontent = CalculateStartWaterContentII(tWeight, Data.FromSoilDryWeight, Data.A * Data.Zcol + Data.VolumeCorrection - 1) / 100
                        txtInitialWatercontent_Edit.Text = Format(Data.InitialWatercontent * 100, "#0.0")
                        txtInitialWatercontent.Text = Format(Data.InitialWatercontent * 100, "#0.0")
                        Exit For
                    End If
                Next
                txtSoilDryWeight_Edit.Text = Format(Data.FromSoilDryWeight, "#0.0")
                txtSoilDryWeight.Text = Format(Data.FromSoilDryWeight, "#0.0")
                txtDensity.Text = Format(Density(Data.FromSoilDryWeight, Data.A * Data.Zcol + Data.VolumeCorrection - 1), "#0.00")
                txtPorosity.Text = Format(Porosity(Density(Data.FromSoilDryWeight, Data.A * Data.Zcol + Data.VolumeCorrection - 1), Data.DensitySoildSubstance), "#0.00")
                gbCalculatedParameters.Visible = True
                Data.Watercontent = HypropData.WaterContentCalcualtion.DetermineInitialWatercontent
                ' A NaN dry weight means no valid entry yet: the edit box is flagged and every
                ' fitting control is disabled and unchecked.
                If Double.IsNaN(Data.FromSoilDryWeight) Then
                    ErrorProvider.SetError(txtSoilDryWeight_Edit, My.Resources.PleaseEnterAValidSoilDryWeight)
                    ErrorProvider.SetError(txtInitialWatercontent_Edit, "")
                    cmdFitting.Enabled = False
                    cmdFitting2.Enabled = False
                    ckbSplineSupportPoints.Enabled = False
                    ckbSplineSupportPoints.Checked = False
                Else
                    ErrorProvider.SetError(txtSoilDryWeight_Edit, "")
                    If Not Single.IsNaN(Data.Soilsamplering_Weight) Then
                        cmdFitting.Enabled = True
                        cmdFitting2.Enabled = True
                        ckbSplineSupportPoints.Enabled = True
                        ckbSplineSupportPoints.Checked = True
                    End If
                End If
                txtInitialWatercontent_Edit.Visible = False
                ' Only the dry-weight box is editable in this mode.
                txtSoilDryWeight_Edit.Visible = True

            ElseIf rbFromGivenInitialWaterContent.Checked Then
                Dim WeightCount As Integer
                Dim tWeight As Double ' temp Weight
                For WeightCount = 0 To hd.Weight.Length
                    If hd.StartCalcualtion <= hd.Weight.DateTime(WeightCount) Then
                        If hd.StartCalcualtion = hd.Weight.DateTime(WeightCount) Then
                            ' get wert direkt
                            tWeight = Data.Weight.NetWeight(WeightCount)
                        Else
                            ' interpolieren
                            If WeightCount > 0 Then
                                Dim m As Single
                                Dim n As Single
                                m = hd.Weight.NetWeight(WeightCount - 1) - hd.Weight.NetWeight(WeightCount)
                                m = m / (hd.Weight.DateTime(WeightCount - 1).ToOADate - hd.Weight.DateTime(WeightCount).ToOADate)
                                n = hd.Weight.NetWeight(WeightCount) - (m * hd.Weight.DateTime(WeightCount).ToOADate)
                                tWeight = Format((m * hd.StartCalcualtion.ToOADate) + n, "#0.00")
                            Else
                                Dim m As Single
                                Dim n As Single
                                m = hd.Weight.NetWeight(WeightCount + 1) - hd.Weight.NetWeight(WeightCount)
                                m = m / (hd.Weight.DateTime(WeightCount + 1).ToOADate - hd.Weight.DateTime(WeightCount).ToOADate)
                                n = hd.Weight.NetWeight(WeightCount) - (m * hd.Weight.DateTime(WeightCount).ToOADate)
                                tWeight = Format((m * hd.StartCalcualtion.ToOADate) + n, "#0.00")
                            End If
                        End If
                        ' FromGivenInitialWaterContent is a fraction, so it is scaled to percent
                        ' for CalculateDryWeight. The water content is then recomputed from that
                        ' rounded dry weight, so it can differ slightly from the given value.
                        Data.SoilDryWeight = CalculateDryWeight(Data.A * Data.Zcol + Data.VolumeCorrection - 1, tWeight, Data.FromGivenInitialWaterContent * 100)
                        Data.InitialWatercontent = CalculateStartWaterContentII(tWeight, Data.SoilDryWeight, Data.A * Data.Zcol + Data.VolumeCorrection - 1) / 100
                        ' The boxes show the given value, not the recomputed InitialWatercontent.
                        txtInitialWatercontent_Edit.Text = Format(Data.FromGivenInitialWaterContent * 100, "#0.0")
                        txtInitialWatercontent.Text = Format(Data.FromGivenInitialWaterContent * 100, "#0.0")
                        txtSoilDryWeight_Edit.Text = Format(Data.SoilDryWeight, "#0.0")
                        txtSoilDryWeight.Text = Format(Data.SoilDryWeight, "#0.0")
                        Exit For
                    End If
                Next
                ' In fixed-content mode the calculated density and porosity group is hidden.
                gbCalculatedParameters.Visible = False
                Data.Watercontent = HypropData.WaterContentCalcualtion.WatercontentFixed
                If Double.IsNaN(Data.FromGivenInitialWaterContent) Then
                    ErrorProvider.SetError(txtInitialWatercontent_Edit, My.Resources.PleaseEnterAValidInitialWaterContent)
                    ErrorProvider.SetError(txtSoilDryWeight_Edit, "")
                    cmdFitting.Enabled = False
                    cmdFitting2.Enabled = False
                    ckbSplineSupportPoints.Enabled = False
                    ckbSplineSupportPoints.Checked = False
                Else
                    ErrorProvider.SetError(txtInitialWatercontent_Edit, "")
                    If Not Single.IsNaN(Data.Soilsamplering_Weight) Then
                        cmdFitting.Enabled = True
                        cmdFitting2.Enabled = True
                        ckbSplineSupportPoints.Enabled = True
                        ckbSplineSupportPoints.Checked = True
                    End If
                End If
                ' Only the water-content box is editable in this mode.
                txtInitialWatercontent_Edit.Visible = True
                txtSoilDryWeight_Edit.Visible = False
            End If

        Catch ex As Exception
            ' The water content could not be worked out, so fitting stays off and the user is told.
            cmdFitting.Enabled = False
            cmdFitting2.Enabled = False
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Multiplies the gravimetric water content in percent by dry weight over ring volume, which
    ''' gives a volumetric percent. For example, net 120, dry 100 and volume 250 give 20 and then 20
    ''' * 100 / 250 = 8. A zero dry weight or volume gives Infinity or NaN under floating-point
    ''' rules rather than reaching the Catch.
    ''' </summary>
    Public Function CalculateStartWaterContentII(ByVal NetWeight As Single, ByVal DryWeight As Single, ByVal SoilSampleRingVolume As Single) As Single
        'wc Entspricht = (Netto probe weight-soil_durayweight)*100/ soil_durayweight
        Try
            CalculateStartWaterContentII = ((NetWeight - DryWeight) * 100 / DryWeight)
            CalculateStartWaterContentII = CalculateStartWaterContentII * (DryWeight / SoilSampleRingVolume)

            Return CalculateStartWaterContentII
        Catch ex As Exception
            CalculateStartWaterContentII = 0
        End Try
    End Function

    ''' <summary>
    ''' Berechnet den start water content
    ''' </summary>
    Public Function CalculateStartWaterContent(ByVal NetWeight As Single, ByVal DensitySoildSubstance As Single, ByVal SoilSampleRingVolume As Single) As Single
        ' wc_ini:
        '=SOIL_WEIGTH/(C45*C8) Density dried soil - weight siol rind lehr *100 density soil substance - wasser * siol rind volumen

        'since there is no evaporation anymore, the initial water content is calculated from the first weighing 
        'cal_WC (first weighing, 11.997 cm3, density solid = 2.64, density fluid = 1)


        Try
            ' Water density is fixed at 1, so weights and volumes are assumed to be in units where
            ' one volume unit of water weighs one weight unit.
            Dim DSS As Single = DensitySoildSubstance '= densitu soil susbstance = density of sand = 2.65 g/m3 or machted with ini file measure
            Dim DW As Single = 1 ''= density water always 1 g/m3
            Dim SoilWeight As Single = NetWeight '= Weigt particle sample
            Dim SVSR As Single = SoilSampleRingVolume '= soil sample ring volume

            ' Treats the ring as filled only by solids and water: weight = V + (DSS - 1) *
            ' solidFraction * V. One minus the solid fraction is returned as a percent. For
            ' example, weight 400, volume 250 and DSS 2.65 give 150 / 412.5 = 0.364 and a result
            ' of 63.6.
            Dim WC_ini As Single = Math.Round((1 - ((SoilWeight - (DW * SVSR)) / ((DSS - DW) * SVSR))) * 100, 1)
            Return WC_ini
        Catch ex As Exception
            CalculateStartWaterContent = 0
        End Try

    End Function

    Public Function CalculateDryWeight(ByVal SoilSampleRingVolume As Single, ByVal NetWeight As Single, ByVal WaterContent As Single) As Single
        ' Formel ist rück Rechung
        ' Wc = (GewichtDerSonde - Gewicht der Trockenen Erde)*100/1*S(Sondeen Volume)
        ' Weight of dry soil:
        ' =(SOIL_WEIGTH-(1*(C51/C8))*C51) ...soil_weight - ( Wasser * (initial water content / soil sample ring density) ) * initial water content  

        Try
            Dim Density1 As Single = 1
            Dim SoilWeight As Single = NetWeight
            Dim SVSR As Single = SoilSampleRingVolume

            ' Subtracts the water mass, percent * volume / 100 at density 1. For example, net 400,
            ' 63.6 percent and volume 250 give 400 - 159 = 241.0.
            CalculateDryWeight = Math.Round(SoilWeight - ((Density1 * WaterContent * SVSR) / 100), 1)

            Return CalculateDryWeight
        Catch ex As Exception
            CalculateDryWeight = 0
        End Try

    End Function

    ''' <summary>
    ''' was sind die start bedingungen
    ''' </summary>
    Public Function CalculateWaterContent(ByVal dvDevices As DataView, ByVal NetWeight As Single, ByVal DryWeight As Single) As Boolean
        ' get Density from water sample
        Dim Density1 As Single = 1
        Dim SoiltWeight As Single = NetWeight
        Dim SoilDryWeight As Single = DryWeight
        ' Only the first row of the view is read and written. The ring volume comes from its
        ' SoilSampleRingVolume column.
        Dim SoilSampleRingVolume As Single = dvDevices(0).Item("SoilSampleRingVolume")

        ' Stores the water volume over the ring volume as a percent rounded to one decimal. For
        ' example, net 120, dry 100 and volume 250 give 8.0.
        dvDevices(0).Item("Wc_ini") = Math.Round(((SoiltWeight - SoilDryWeight) / (Density1 * SoilSampleRingVolume) * 100), 1)

    End Function

    ''' <summary>
    ''' keine Buchstaben bereich wir beim Testen immer ausgegided nur namereignung
    ''' nachträglich probiert
    ''' anstatt hier wird Ereignis am jeweiligen Controll speziele fest gelegt
    ''' die Ereignis wird danach ausgeführt
    ''' </summary>
    Private Sub Evaluation_Validating_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtSoilDryWeight_Edit.KeyPress, txtInitialWatercontent_Edit.KeyPress
        ' Character 13, the carriage return from Enter, is always swallowed, as is any key the
        ' validator rejects.
        If (Asc(e.KeyChar) = 13) Or (Evaluation_ValidateKeyPress(sender, e.KeyChar) = False) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The grids reuse their editing TextBox, so the handler is removed before being added to keep
    ''' exactly one subscription. The cast assumes every edited cell shows a TextBox.
    ''' </summary>
    Private Sub gridViewAdd_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles gridViewAddRetention.EditingControlShowing, gridViewAddConductivity.EditingControlShowing, gridViewAddWP4.EditingControlShowing
        Dim tb As TextBox = CType(e.Control, TextBox)
        ' The editor takes the grid's name, so Evaluation_ValidateKeyPress can pick the grid's
        ' rules by name. The late-bound sender.name needs Option Strict Off.
        tb.Name = sender.name
        ' Turning shortcuts off blocks the shortcut keys and the context menu, so pasted text
        ' cannot skip the key filter.
        tb.ShortcutsEnabled = False
        RemoveHandler tb.KeyPress, AddressOf Evaluation_Validating_KeyPress
        AddHandler tb.KeyPress, AddressOf Evaluation_Validating_KeyPress
    End Sub

    ''' <summary>
    ''' Returns True to let a key through. Backspace is always allowed, and other keys are judged by
    ''' the Name of the control that raised the event.
    ''' </summary>
    Public Function Evaluation_ValidateKeyPress(ByVal text As Object, ByVal KeyChar As Char) As Boolean
        If KeyChar = Chr(Keys.Back) Then Return True

        Select Case text.Name
            Case Me.txtSoilDryWeight_Edit.Name
                If IsNumeric(KeyChar) Or KeyChar = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator Then
                    Return True
                End If
            Case Me.txtInitialWatercontent_Edit.Name
                If IsNumeric(KeyChar) Or KeyChar = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator Then
                    Return True
                End If

            Case Me.gridViewAddRetention.Name
                ' Enter in the retention grid adds a row first. The key itself is not numeric, so
                ' it still ends at the sound and returns False.
                If KeyChar = Chr(Keys.Return) Then
                    Call tsmiAddRowDataPoints_Click(gridViewAddRetention, Nothing)

                End If
                ' Grid cells also accept a minus sign, unlike the two edit boxes.
                If IsNumeric(KeyChar) Or KeyChar = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator Or KeyChar = "-" Then
                    Return True
                End If

            Case Me.gridViewAddConductivity.Name
                If IsNumeric(KeyChar) Or KeyChar = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator Or KeyChar = "-" Then
                    Return True
                End If
            Case Me.gridViewAddWP4.Name
                If IsNumeric(KeyChar) Or KeyChar = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator Or KeyChar = "-" Then
                    Return True
                End If
        End Select

        ' Invalid Data dsian not Valid Key
        System.Media.SystemSounds.Asterisk.Play()
        ' Every key not accepted above reaches here after the asterisk sound.
        Return False

    End Function

    Private Sub Evaluation_Refresh(ByRef Data As HypropData)

        ' Nothing is restored unless blnDoFittingEva is set.
        If Not blnDoFittingEva Then Exit Sub

        ' Checks the radio button that matches the stored mode, so UpdateWaterContent below takes
        ' the same branch.
        Select Case Data.Watercontent
            Case HypropData.WaterContentCalcualtion.Automatically
                rbAutomatically.Checked = True
            Case HypropData.WaterContentCalcualtion.DetermineInitialWatercontent
                rbFromDrySoilWeight.Checked = True
            Case HypropData.WaterContentCalcualtion.WatercontentFixed
                rbFromGivenInitialWaterContent.Checked = True
        End Select

        If Not Data.EVATH_MAN Is Nothing Then
            gridViewAddRetention.Rows.Clear()
            Dim m As Integer
            Dim EVATH_eingabe As String()

            ' EVATH_MAN holds three columns per row, so Length / 3 is the row count. The grid is
            ' cleared first, so rows are never duplicated.
            For m = 0 To (Data.EVATH_MAN.Length / 3) - 1 ' Bereich des ersten Indize
                Dim EvathData() As String = {Data.EVATH_MAN(m, 0), Data.EVATH_MAN(m, 1), Data.EVATH_MAN(m, 2)} ' Bereich des zweiten Indize
                EVATH_eingabe = EvathData
                gridViewAddRetention.Rows.Add(EVATH_eingabe)
            Next

        End If

        If Not Data.EVAK_MAN Is Nothing Then
            gridViewAddConductivity.Rows.Clear()
            Dim m As Integer
            Dim EVAH_eingabe As String()

            For m = 0 To (Data.EVAK_MAN.Length / 3) - 1 ' Bereich des ersten Indize
                Dim EvaKData() As String = {Data.EVAK_MAN(m, 0), Data.EVAK_MAN(m, 1), Data.EVAK_MAN(m, 2)} ' Bereich des zweiten Indize
                EVAH_eingabe = EvaKData
                gridViewAddConductivity.Rows.Add(EVAH_eingabe)
            Next

        End If

        If Not Data.EVATH_WP4 Is Nothing Then
            gridViewAddWP4.Rows.Clear()
            Dim m As Integer
            Dim EVAWP4_Array As String()

            ' The WP4 array has seven columns, and its rows are counted with GetUpperBound rather
            ' than Length.
            For m = 0 To Data.EVATH_WP4.GetUpperBound(0)    ' Bereich des ersten Indize

                Dim EVAWP4_Data() As String = {Data.EVATH_WP4(m, 0), Data.EVATH_WP4(m, 1), Data.EVATH_WP4(m, 2), _
                                               Data.EVATH_WP4(m, 3), Data.EVATH_WP4(m, 4), Data.EVATH_WP4(m, 5), Data.EVATH_WP4(m, 6)}

                EVAWP4_Array = EVAWP4_Data

                For k As Integer = 0 To EVAWP4_Array.Length - 1
                    ' NaN cells are found by comparing with NaN's text in the current culture and
                    ' are shown blank.
                    If EVAWP4_Array(k) = Double.NaN.ToString Then EVAWP4_Array(k) = ""
                Next

                gridViewAddWP4.Rows.Add(EVAWP4_Array)
            Next
        End If
        ' Runs after the grids are filled, so the water content, dry weight and chosen mode are
        ' set on Data before MeasuredData and the charts use it.
        Call UpdateWaterContent(Data)

        Dim CalcData As New Calculation
        CalcData.MeasuredData(Data)
        CalcData = Nothing

        Evaluation_RefreshCharts(Data)

        ' The menu text names the other style, offering a switch away from the current
        ' DotFormatLarge setting.
        If My.Settings.DotFormatLarge = False Then
            mnuShowLargeSplinePoints1.Text = "Show data as circles"
            mnuShowLargeSplinePoints2.Text = "Show data as circles"
        Else
            mnuShowLargeSplinePoints1.Text = "Show data as dots"
            mnuShowLargeSplinePoints2.Text = "Show data as dots"
        End If
    End Sub
#End Region

End Class
