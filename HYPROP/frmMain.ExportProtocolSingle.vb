' Fills an Excel protocol template, embedded in the assembly, with the inputs, settings and
' results of one sample's evaluation, then saves it under Filename. Single values are written by
' FindCellWithWildcard, which replaces a "<Name>" placeholder cell. Row-shaped data goes through
' FindRangeAndFillWithListOfObj, which takes lists of object-array rows, or through
' FindRangeAndFillWithDT, which takes tables looked up by name in dsDataSet. The template stream
' and the workbook both stay open for every call until SaveAs. Any exception ends in a message box
' and a False result.
Imports Gigasoft.ProEssentials
Imports System.ComponentModel
Imports System.Xml.Serialization

Imports Ds2Xl
Imports ClosedXML.Excel

Partial Public Class frmMain
    Inherits Form

#Region "Export"
    Public Function ExportExcelProtocol(ByVal Filename As String, ByVal dsDataSet As DataSet, ByVal hd_hdi As Object, ByVal TemplateFile As String) As Boolean
        Try


            ' The template always comes from the embedded resource, so nothing in the TemplateFile
            ' argument affects the output. Both Using blocks dispose the stream and workbook even
            ' when an exception leaves them for the outer Catch.
            Using templateStream As System.IO.Stream = System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream("HYPROP.TemplatHYPROP_wildcard.xlsx")
            Using workbook As XLWorkbook = New XLWorkbook(templateStream)
            Dim n As Integer

            'Fill protocol sample informations
            FindCellWithWildcard(workbook, "<SampleName>", hd_hdi.SampleName)
            ' hd_hdi is typed Object, so every member access here is late-bound and resolved at
            ' run time. A missing member throws, and the outer Catch turns that into a False
            ' result. The two time stamps are turned into text with ToString under the current
            ' culture.
            FindCellWithWildcard(workbook, "<StartOfMeasurement>", hd_hdi.StartMeasurement.ToString)
            FindCellWithWildcard(workbook, "<StopOfMeasurement>", hd_hdi.StopMeasurement.ToString)
            FindCellWithWildcard(workbook, "<DurationOfMeasurement>", hd_hdi.DurationMeasurement)

            FindCellWithWildcard(workbook, "<SoilSurfaceArea>", hd_hdi.A)
            FindCellWithWildcard(workbook, "<SoilColumnHeight>", hd_hdi.Zcol)

            FindCellWithWildcard(workbook, "<PositionLowerTensiometer>", hd_hdi.Z1)
            FindCellWithWildcard(workbook, "<PositionUpperTensiometer>", hd_hdi.Z2)

            FindCellWithWildcard(workbook, "<MeasurementHeadNetWeight>", hd_hdi.MK_Weight)
            FindCellWithWildcard(workbook, "<EmptySoilSamplingRingWeight>", hd_hdi.Soilsamplering_Weight)

            FindCellWithWildcard(workbook, "<AirEntryPressureUpperTensiometer>", hd_hdi.BubbelPointTop)
            FindCellWithWildcard(workbook, "<AirEntryPressureLowerTensiometer>", hd_hdi.BubbelPointBottom)

            FindCellWithWildcard(workbook, "<DensityOfSolidSubstance>", hd_hdi.DensitySoildSubstance)
            FindCellWithWildcard(workbook, "<Tensiometer>", hd_hdi.sigma_h)
            FindCellWithWildcard(workbook, "<Scale>", hd_hdi.sigma_w)

            'Fill protocol sensor unit informations
            FindCellWithWildcard(workbook, "<Busnumber>", hd_hdi.Busnumber)
            FindCellWithWildcard(workbook, "<Subaddress>", hd_hdi.Subaddress)
            FindCellWithWildcard(workbook, "<SerialNumber>", hd_hdi.MKSerialNumber)
            FindCellWithWildcard(workbook, "<SensorUnitName>", hd_hdi.MKName)

            FindCellWithWildcard(workbook, "<FirmwareVersion>", hd_hdi.FirmwareVersion)

            'Fill protocol scale informations
            FindCellWithWildcard(workbook, "<ScaleSerialNumber>", hd_hdi.ScaleSerialnumber)
            FindCellWithWildcard(workbook, "<ScaleName>", hd_hdi.ScaleName)
            FindCellWithWildcard(workbook, "<VolumeCorrection>", hd_hdi.VolumeCorrection)
            ' The weight correction is read through the nested Weight object, unlike the volume
            ' correction just above.
            FindCellWithWildcard(workbook, "<WeightCorrection>", hd_hdi.Weight.WeightCorrection)

            'Messung
            FindCellWithWildcard(workbook, "<Start>", hd_hdi.StartCalcualtion)
            ' Without the air entry point, the top cell takes the stop of calculation instead, and its
            ' label becomes "Stop", the label the Excel import reads a stop under. The bottom
            ' placeholder is still called with an empty string.
            If hd_hdi.UseAirEntryPoint = True Then
                FindCellWithWildcard(workbook, "<TensionTopAirEntryPoint>", hd_hdi.TensionTopBubblePoint)
                FindCellWithWildcard(workbook, "<TensionBottomAirEntryPoint>", hd_hdi.TensionBottomBubblePoint)
            Else
                FindCellWithWildcard(workbook, "<TensionTopAirEntryPoint>", hd_hdi.StopCalculation)
                FindCellWithWildcard(workbook, "Tension top Air Entry Point", "Stop")
                FindCellWithWildcard(workbook, "<TensionBottomAirEntryPoint>", "")
            End If



            ' The template gets the caption of the matching radio button on this form, so the
            ' protocol uses the same wording as the screen. A value matching none of the three
            ' cases leaves the placeholder untouched.
            Select Case hd_hdi.Watercontent
                Case HypropData.WaterContentCalcualtion.Automatically
                    FindCellWithWildcard(workbook, "<CalculationOfWaterContents>", rbAutomatically.Text)
                Case HypropData.WaterContentCalcualtion.DetermineInitialWatercontent
                    FindCellWithWildcard(workbook, "<CalculationOfWaterContents>", rbFromDrySoilWeight.Text)
                Case HypropData.WaterContentCalcualtion.WatercontentFixed
                    FindCellWithWildcard(workbook, "<CalculationOfWaterContents>", rbFromGivenInitialWaterContent.Text)
            End Select



            FindCellWithWildcard(workbook, "<InitialWaterContent>", hd_hdi.InitialWatercontent)
            FindCellWithWildcard(workbook, "<DrySoilWeight>", hd_hdi.SoilDryWeight)
            ' The volume is A * Zcol plus both volume corrections. For example, A = 10 and Zcol =
            ' 5 with both corrections 0 give 50. "#0.00" keeps two decimals and at least one
            ' integer digit, so 0.5 becomes "0.50".
            FindCellWithWildcard(workbook, "<Density>", Format(Density(hd_hdi.SoilDryWeight, hd_hdi.A * hd_hdi.Zcol + hd_hdi.VolumeCorrection + hd_hdi.VolumeCorrectionTensiometer), "#0.00"))
            ' The same density expression is evaluated again and passed with the solid substance
            ' density to Porosity. The result is formatted like the density.
            FindCellWithWildcard(workbook, "<Porosity>", Format(Porosity(Density(hd_hdi.SoilDryWeight, hd_hdi.A * hd_hdi.Zcol + hd_hdi.VolumeCorrection + hd_hdi.VolumeCorrectionTensiometer), hd_hdi.DensitySoildSubstance), "#0.00"))

            FindCellWithWildcard(workbook, "<Interpol>", hd_hdi.INTERPOL)
            FindCellWithWildcard(workbook, "<TensiometerMean>", hd_hdi.IN_MEANFLAG)
            FindCellWithWildcard(workbook, "<PolynomialDegree>", hd_hdi.NDEG)
            FindCellWithWildcard(workbook, "<wtheta>", hd_hdi.wtheta)
            FindCellWithWildcard(workbook, "<wk>", hd_hdi.wk)
            Dim SelModel As New ModelSelector
            ' IN_FUNKTYP selects the fitted model, and the protocol takes element 1 of its
            ' Description.
            Dim Model As ModelSelector.Model = SelModel.SelectModel(hd_hdi.IN_FUNKTYP)
            FindCellWithWildcard(workbook, "<ModelDescription>", Model.Description(1))

            'Notes
            If hd_hdi.Notes IsNot Nothing Then
                ' Each list entry is one output row, held as an object array of the row's cells.
                Dim lstNotes As New List(Of Array)

                ' Notes is indexed as a two-column 2D array, and Length counts all elements. A 3 x
                ' 2 array has Length 6, so rows 0 to 2 are copied.
                For i As Integer = 0 To (hd_hdi.Notes.length / 2) - 1 Step 1
                    lstNotes.Add(New Object() {hd_hdi.Notes(i, 0), hd_hdi.Notes(i, 1)})
                Next
                FindRangeAndFillWithListOfObj(workbook, "<Notes>", lstNotes)
            Else
                ' An empty string is written when there are no notes, so the raw tag does not
                ' remain in the saved sheet.
                FindCellWithWildcard(workbook, "<Notes>", "")
            End If

            ' The DataSet indexer returns Nothing for a table name it lacks. The names here must
            ' match the dataset's table names exactly.
            FindRangeAndFillWithDT(workbook, "<Measurements>", dsDataSet.Tables("Measurements"))
            FindRangeAndFillWithDT(workbook, "<MeasurementsTension>", dsDataSet.Tables("Measurements-Tension"))
            FindRangeAndFillWithDT(workbook, "<MeasurementsWeight>", dsDataSet.Tables("Measurements-Weight"))

            FindRangeAndFillWithDT(workbook, "<SplinePoints>", dsDataSet.Tables("Spline Points"))
            Dim wsMemory As IXLWorksheet = Nothing

            'Manual Retention data
            If hd_hdi.EVATH_MAN IsNot Nothing AndAlso hd_hdi.EVATH_MAN.Length > 0 Then

                Dim lstManRet As New List(Of Array)
                ' The array has three columns, so Length / 3 is its row count.
                For i As Integer = 0 To (hd_hdi.EVATH_MAN.length / 3) - 1 Step 1
                    Dim tmpHead As Object = hd_hdi.EVATH_MAN(i, 0)

                    ' Rows whose first cell holds the text "n. def." are skipped. This check is
                    ' outside the inner Try, so an exception here reaches the outer handler and
                    ' the whole export returns False.
                    If Not tmpHead.ToString.Equals("n. def.") Then
                        Try
                            ' Math.Round rounds half to even. For example, 0.125 becomes 0.12. A
                            ' row that fails to convert or round is dropped by the empty Catch,
                            ' and the remaining rows are still exported.
                            lstManRet.Add(New Object() {Math.Round(hd_hdi.EVATH_MAN(i, 0), 2), Math.Round(hd_hdi.EVATH_MAN(i, 1), 2), Math.Round(hd_hdi.EVATH_MAN(i, 2), 2)})
                        Catch ex As Exception

                        End Try

                    End If
                Next
                FindRangeAndFillWithListOfObj(workbook, "<EvaluationRetentionManual>", lstManRet)
            Else
                FindCellWithWildcard(workbook, "<EvaluationRetentionManual>", "")
            End If

            'WP4
            If hd_hdi.EVATH_WP4 IsNot Nothing AndAlso hd_hdi.EVATH_WP4.Length > 0 Then

                Dim lstManRet As New List(Of Array)
                ' The array has seven columns, so Length / 7 gives the row count, and each kept
                ' row carries seven rounded values.
                For i As Integer = 0 To (hd_hdi.EVATH_WP4.Length / 7) - 1 Step 1
                    'Reading table may fail
                    Try


                        ' Here the head read and its "n. def." check sit inside the Try. A failing
                        ' row is only dropped and does not abort the export.
                        Dim tmpHead As Object = hd_hdi.EVATH_WP4(i, 0)

                        If Not tmpHead.ToString.Equals("n. def.") Then

                            lstManRet.Add(New Object() {Math.Round(hd_hdi.EVATH_WP4(i, 0), 2), Math.Round(hd_hdi.EVATH_WP4(i, 1), 2), Math.Round(hd_hdi.EVATH_WP4(i, 2), 2), Math.Round(hd_hdi.EVATH_WP4(i, 3), 2), Math.Round(hd_hdi.EVATH_WP4(i, 4), 2), Math.Round(hd_hdi.EVATH_WP4(i, 5), 2), Math.Round(hd_hdi.EVATH_WP4(i, 6), 2)})
                        End If
                    Catch ex As Exception
                        'Nothing
                    End Try
                Next
                ' If every row was skipped, an empty list is still passed for this placeholder.
                FindRangeAndFillWithListOfObj(workbook, "<EvaluationWP4Manual>", lstManRet)
            Else
                FindCellWithWildcard(workbook, "<EvaluationWP4Manual>", "")
            End If

            'Manual Conductivity data
            If hd_hdi.EVAK_MAN IsNot Nothing AndAlso hd_hdi.EVAK_MAN.Length > 0 Then

                Dim lstManRet As New List(Of Array)
                ' The array has three columns, like the manual retention array, and a failing row
                ' is likewise only dropped.
                For i As Integer = 0 To (hd_hdi.EVAK_MAN.Length / 3) - 1 Step 1
                    Try


                        Dim tmpHead As Object = hd_hdi.EVAK_MAN(i, 0)

                        If Not tmpHead.ToString.Equals("n. def.") Then
                            lstManRet.Add(New Object() {Math.Round(hd_hdi.EVAK_MAN(i, 0), 2), Math.Round(hd_hdi.EVAK_MAN(i, 1), 2), Math.Round(hd_hdi.EVAK_MAN(i, 2), 2)})
                        End If
                    Catch ex As Exception

                    End Try
                Next
                FindRangeAndFillWithListOfObj(workbook, "<EvaluationConductivityManual>", lstManRet)
            Else
                FindCellWithWildcard(workbook, "<EvaluationConductivityManual>", "")
            End If

            'Data result tables
            FindRangeAndFillWithDT(workbook, "<EvaluationRetention>", dsDataSet.Tables("Evaluation-Retention Θ(pF)"))
            ' The table names contain the Θ character and must be matched character for character.
            ' A mismatch passes Nothing to the fill helper.
            FindRangeAndFillWithDT(workbook, "<EvaluationConducitvityKpf>", dsDataSet.Tables("Evaluation-Conductivity K(pF)"))
            FindRangeAndFillWithDT(workbook, "<EvaluationConducitvityK>", dsDataSet.Tables("Evaluation-Conductivity K(Θ)"))

            FindRangeAndFillWithDT(workbook, "<FittingRetention>", dsDataSet.Tables("Fitting-Retention Θ(pF)"))
            FindRangeAndFillWithDT(workbook, "<FittingConductivityKpf>", dsDataSet.Tables("Fitting-Conductivity K(pF)"))
            FindRangeAndFillWithDT(workbook, "<FittingConductivity>", dsDataSet.Tables("Fitting-Conductivity K(Θ)"))
            FindRangeAndFillWithDT(workbook, "<FittingParameterValue>", dsDataSet.Tables("Fitting-Parameter value"))
            ' This table name has no hyphen, unlike the other Fitting tables.
            FindRangeAndFillWithDT(workbook, "<FittingCorrelationMatrix>", dsDataSet.Tables("FittingCorrelationMatrix"))
            FindRangeAndFillWithDT(workbook, "<FittingStatisticalAnalysis>", dsDataSet.Tables("Fitting-Statistical analysis"))

            FindRangeAndFillWithDT(workbook, "<BasePointsRetention>", dsDataSet.Tables("Base Points-Retention Θ(pF)"))


            ' The file is written only after every placeholder has been processed. An exception
            ' before this point means this call writes no file.
            workbook.SaveAs(Filename)
            End Using
            End Using
            Return True
        Catch ex As Exception
            ' The user sees only the exception message, and the caller gets False.
            MsgBox(ex.Message)
            Return False
        End Try
    End Function

#End Region


End Class
