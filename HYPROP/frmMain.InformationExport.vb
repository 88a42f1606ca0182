' Builds the information sheet for an export. It is a two-column DataTable: parameter names come
' from the form's label and group-box captions, and values are read late-bound from Data. Styles
' are registered on the DS2XL exporter as rows are appended. Each style call uses dt.Rows.Count -
' 1, so it has to come straight after the row it refers to. When hd is set, the single-measurement
' sections are written; otherwise, when hdi is set, averaged density and porosity and the
' repetition sample names are written. Fitting parameters, the model description and notes follow
' in both cases.
Imports System.ComponentModel
Imports VM.xPort
Imports VM.xPort.FileFormats
Imports VM.xPort.FileFormats.Excel
Imports System.Data.OleDb
Imports System.Resources

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Data is typed as Object, so every member access on it is late-bound and resolved at run
    ''' time. dt is replaced by a new table rather than filled in, so a table passed by the caller
    ''' is discarded.
    ''' </summary>
    Function Information_Export(ByVal Data As Object, ByRef dt As DataTable, ByRef xporter As DS2XL) As Boolean
        dt = New DataTable(tabInformation.Text)
        ' Getting the data for the messurement
        Dim dc As DataColumnCollection = dt.Columns

        ' The Value column is typed Object so it can take strings, numbers and the enum-derived
        ' text added below in the same column.
        dc.Add("Parameter Name", GetType(String))
        dc.Add("Value", GetType(Object))

        dc = Nothing

        ' Defining styles 
        Dim stHeaderStyle = New Style("HeaderStyle", dt.TableName, -1, 0, -1, dt.Columns.Count - 1)

        Dim fnt = New System.Drawing.Font("Calibri", 11, FontStyle.Bold)
        stHeaderStyle.Font = fnt
        xporter.Styles.Add(stHeaderStyle)

        ' General Informations
        With dt.Rows
            ' Section title rows set Column 0 only. Calls that pass a single value, such as the
            ' geometric title below, leave Value as DBNull.
            .Add(gbGeneralInformations.Text, "")
            ' Column 0 with no value argument is the pattern used for every section title row;
            ' value rows use column 1 and pass the value.
            xporter.Styles.Add(GeneratedExportStyle(dt.TableName, dt.Rows.Count - 1, 0))
            .Add(lblSampleName.Text, Data.SampleName)
            ' hd decides between the single-measurement layout and the repetition layout in the
            ' Else branch.
            If Not hd Is Nothing Then
                .Add(lblStartMeasurement.Text, Data.StartMeasurement)
                xporter.Styles.Add(GeneratedExportStyle(dt.TableName, dt.Rows.Count - 1, 1, Data.StartMeasurement))
                .Add(lblStopMeasurement.Text, Data.StopMeasurement)
                xporter.Styles.Add(GeneratedExportStyle(dt.TableName, dt.Rows.Count - 1, 1, Data.StopMeasurement))
                ' The duration row gets no style of its own, unlike the start and stop rows around
                ' it.
                .Add(lblDurationMeasurement.Text, Data.DurationMeasurement)
                ' Geometric Parameters
                .Add(gbGeometricParameter.Text)
                xporter.Styles.Add(GeneratedExportStyle(dt.TableName, dt.Rows.Count - 1, 0))
                .Add(lblV.Text, Data.V)
                xporter.Styles.Add(GeneratedExportStyle(dt.TableName, dt.Rows.Count - 1, 1, Data.V))
                .Add(lblZcol.Text, Data.Zcol)
                xporter.Styles.Add(GeneratedExportStyle(dt.TableName, dt.Rows.Count - 1, 1, Data.Zcol))
                ' The cell shows Z1 rounded to two decimals, but the style call on the next line
                ' receives the unrounded Data.Z1; the same applies to Z2.
                .Add(lblZ1.Text, Math.Round(Data.Z1, 2))
                xporter.Styles.Add(GeneratedExportStyle(dt.TableName, dt.Rows.Count - 1, 1, Data.Z1))
                .Add(lblZ2.Text, Math.Round(Data.Z2, 2))
                xporter.Styles.Add(GeneratedExportStyle(dt.TableName, dt.Rows.Count - 1, 1, Data.Z2))
                ' HYPROP Parameter
                .Add(gbHYPROPParameter.Text)
                xporter.Styles.Add(GeneratedExportStyle(dt.TableName, dt.Rows.Count - 1, 0))
                .Add(lblMK_Weight.Text, Data.MK_Weight)
                xporter.Styles.Add(GeneratedExportStyle(dt.TableName, dt.Rows.Count - 1, 1, Data.MK_Weight))
                .Add(lblSoilsamplering_Weight.Text, Data.Soilsamplering_Weight)
                xporter.Styles.Add(GeneratedExportStyle(dt.TableName, dt.Rows.Count - 1, 1, Data.Soilsamplering_Weight))
                .Add(lblBubbelPointTop.Text, Data.BubbelPointTop)
                xporter.Styles.Add(GeneratedExportStyle(dt.TableName, dt.Rows.Count - 1, 1, Data.BubbelPointTop))
                .Add(lblBubbelPointBottom.Text, Data.BubbelPointBottom)
                xporter.Styles.Add(GeneratedExportStyle(dt.TableName, dt.Rows.Count - 1, 1, Data.BubbelPointBottom))
                .Add(lblDensitySoildSubstance.Text, Data.DensitySoildSubstance)
                xporter.Styles.Add(GeneratedExportStyle(dt.TableName, dt.Rows.Count - 1, 1, Data.DensitySoildSubstance))
                ' Statistical Analysis
                .Add(gbStatisticalAnalysis.Text)
                xporter.Styles.Add(GeneratedExportStyle(dt.TableName, dt.Rows.Count - 1, 0))
                .Add(lblsigma_h.Text, Data.sigma_h)
                xporter.Styles.Add(GeneratedExportStyle(dt.TableName, dt.Rows.Count - 1, 1, Data.sigma_h))
                .Add(lblsigma_w.Text, Data.sigma_w)
                xporter.Styles.Add(GeneratedExportStyle(dt.TableName, dt.Rows.Count - 1, 1, Data.sigma_w))
                ' Sensor Unit Informations
                .Add(gbSensorUnitInformations.Text)
                xporter.Styles.Add(GeneratedExportStyle(dt.TableName, dt.Rows.Count - 1, 0))
                ' The sensor-unit and scale rows are added without per-value styles; only their
                ' section titles are styled.
                .Add(lblBusnumber.Text, Data.Busnumber)
                .Add(lblSubaddress.Text, Data.Subaddress)
                .Add(lblSerialNumber.Text, Data.MKSerialNumber)
                .Add(lblMKName.Text, Data.MKName)
                .Add(lblFirmware.Text, Data.FirmwareVersion)
                ' Scale Informations
                .Add(gbScaleInformations.Text)
                xporter.Styles.Add(GeneratedExportStyle(dt.TableName, dt.Rows.Count - 1, 0))
                .Add(lblScaleSerialnumber.Text, Data.ScaleSerialnumber)
                .Add(lblScaleName.Text, Data.ScaleName)
                ' Configuration
                .Add(gbConfiguration.Text)
                xporter.Styles.Add(GeneratedExportStyle(dt.TableName, dt.Rows.Count - 1, 0))
                .Add(lblVolumeCorrection.Text, Data.VolumeCorrection)
                xporter.Styles.Add(GeneratedExportStyle(dt.TableName, dt.Rows.Count - 1, 1, Data.VolumeCorrection))
                .Add(lblWeightCorrection.Text, Data.Weight.WeightCorrection)
                xporter.Styles.Add(GeneratedExportStyle(dt.TableName, dt.Rows.Count - 1, 1, Data.Weight.WeightCorrection))
                .Add(My.Resources.StartStopLine)
                xporter.Styles.Add(GeneratedExportStyle(dt.TableName, dt.Rows.Count - 1, 0))
                ' Both branches below add exactly two rows, including the blank row in the Else
                ' case. This keeps the rows after this block at the same positions whichever
                ' option is set.
                .Add("Start", Data.StartCalcualtion)
                If Data.UseAirEntryPoint = True Then
                    .Add(My.Resources.tensiontop & " " & My.Resources.AirEntryPoint, Data.TensionTopBubblePoint)
                    .Add(My.Resources.tensionbottom & " " & My.Resources.AirEntryPoint, Data.TensionBottomBubblePoint)
                Else
                    .Add(My.Resources.Stopp, Data.StopCalculation)
                    .Add("")
                End If

                ' Calculation of water contents
                .Add(gbCalculationOfWaterContents.Text)
                xporter.Styles.Add(GeneratedExportStyle(dt.TableName, dt.Rows.Count - 1, 0))
                Select Case Data.Watercontent
                    Case HypropData.WaterContentCalcualtion.Automatically
                        .Add(gbCalculationOfWaterContents.Text, rbAutomatically.Text)
                    Case HypropData.WaterContentCalcualtion.DetermineInitialWatercontent
                        .Add(gbCalculationOfWaterContents.Text, rbFromDrySoilWeight.Text)
                    Case HypropData.WaterContentCalcualtion.WatercontentFixed
                        .Add(gbCalculationOfWaterContents.Text, rbFromGivenInitialWaterContent.Text)
                End Select
                xporter.Styles.Add(GeneratedExportStyle(dt.TableName, dt.Rows.Count - 1, 1, System.Enum.GetName(GetType(HypropData.WaterContentCalcualtion), Data.Watercontent)))
                .Add(lblInitialWatercontent.Text, Data.InitialWatercontent)
                xporter.Styles.Add(GeneratedExportStyle(dt.TableName, dt.Rows.Count - 1, 1, Data.InitialWatercontent))
                .Add(lblSoilDryWeight.Text, Data.SoilDryWeight)
                xporter.Styles.Add(GeneratedExportStyle(dt.TableName, dt.Rows.Count - 1, 1, Data.SoilDryWeight))
                ' Additional Soil Paramters
                .Add(My.Resources.AdditionalSoilParamters)
                xporter.Styles.Add(GeneratedExportStyle(dt.TableName, dt.Rows.Count - 1, 0))

                ' Volume is A * Zcol plus both volume corrections. For example, A = 50 and Zcol =
                ' 5 with corrections 2 and 1 give 254. Format turns the resulting density into a
                ' string with two decimals, for example 1.2345 becomes "1.23".
                .Add(lblDensity.Text, Format(Density(Data.SoilDryWeight, Data.A * Data.Zcol + Data.VolumeCorrection + Data.VolumeCorrectionTensiometer), "#0.00"))
                ' The value handed to the style here is the label caption, not the density number.
                xporter.Styles.Add(GeneratedExportStyle(dt.TableName, dt.Rows.Count - 1, 1, lblDensity.Text))
                .Add(lblPorosity.Text, Format(Porosity(Density(Data.SoilDryWeight, Data.A * Data.Zcol + Data.VolumeCorrection + Data.VolumeCorrectionTensiometer), Data.DensitySoildSubstance), "#0.00"))
                xporter.Styles.Add(GeneratedExportStyle(dt.TableName, dt.Rows.Count - 1, 1, lblPorosity.Text))
            Else

                If Not hdi Is Nothing Then

                    Dim i As Integer = 0
                    Dim Density As Single = 0
                    Dim porositiy As Single = 0
                    For i = 0 To Data.hypropdata.length - 1
                        ' The local variable Density hides the Density method, so the method has
                        ' to be called through Me here.
                        Density += Me.Density(Data.hypropdata(i).SoilDryWeight, Data.hypropdata(i).A * Data.hypropdata(i).Zcol + Data.hypropdata(i).VolumeCorrection + Data.hypropdata(i).VolumeCorrectionTensiometer)
                        porositiy += Me.Porosity(Me.Density(Data.hypropdata(i).SoilDryWeight, Data.hypropdata(i).A * Data.hypropdata(i).Zcol + Data.hypropdata(i).VolumeCorrection + Data.hypropdata(i).VolumeCorrectionTensiometer), Data.hypropdata(i).DensitySoildSubstance)
                    Next
                    ' After the loop, i equals Data.hypropdata.length, so this turns the sum into
                    ' a mean. For example, densities 1.2, 1.4 and 1.6 sum to 4.2, and 4.2 / 3 =
                    ' 1.4.
                    Density = Density / i
                    porositiy = porositiy / i
                    .Add(My.Resources.AdditionalSoilParamters)
                    xporter.Styles.Add(GeneratedExportStyle(dt.TableName, dt.Rows.Count - 1, 0))
                    .Add(lblDensity.Text, Format(Density, "#0.00"))
                    xporter.Styles.Add(GeneratedExportStyle(dt.TableName, dt.Rows.Count - 1, 1, lblDensity.Text))
                    .Add(lblPorosity.Text, Format(porositiy, "#0.00"))
                    xporter.Styles.Add(GeneratedExportStyle(dt.TableName, dt.Rows.Count - 1, 1, lblPorosity.Text))
                    ' "Wiederholungen" is a fixed title string, not taken from resources like the
                    ' other titles.
                    .Add("Wiederholungen")
                    xporter.Styles.Add(GeneratedExportStyle(dt.TableName, dt.Rows.Count - 1, 0))
                    For i = 0 To Data.hypropdata.length - 1
                        ' The sample-name caption has its colons removed and the index appended.
                        ' For example, a caption "Sample:" with i = 2 gives "Sample 2:".
                        .Add(Replace(Me.lblSampleName.Text, ":", "") + " " + CStr(i) + ":", Data.hypropdata(i).SampleName)
                        ' The style value is the sample name with the index appended, so
                        ' repetitions with the same name still pass different values.
                        xporter.Styles.Add(GeneratedExportStyle(dt.TableName, dt.Rows.Count - 1, 1, Data.hypropdata(i).SampleName & i))
                    Next
                End If
            End If
            ' Parameters from Fitting
            .Add(My.Resources.FittingParameters)
            xporter.Styles.Add(GeneratedExportStyle(dt.TableName, dt.Rows.Count - 1, 0))
            ' INTERPOL, the tensiometer mean flag and the polynomial degree are written only for
            ' the hd layout; wtheta and wk are written in both.
            If Not hd Is Nothing Then
                .Add("INTERPOL", Data.INTERPOL)
                .Add("Tensiometer_Mean", Data.IN_MEANFLAG)
                .Add("Polynomial_degree", Data.NDEG)
            End If
            .Add("wtheta", Data.wtheta)
            .Add("wk", Data.wk)

            ' Model
            .Add(tabFitting.Text)
            xporter.Styles.Add(GeneratedExportStyle(dt.TableName, dt.Rows.Count - 1, 0))
            Dim Selector As New ModelSelector
            ' IN_FUNKTYP picks the model whose description is exported below.
            Dim Model As ModelSelector.Model = Selector.SelectModel(Data.IN_FUNKTYP)
            Dim c2 As Integer
            ' Description index 0 is used when the UI language is German and index 1 for any other
            ' language.
            If My.Application.UICulture.TwoLetterISOLanguageName = "de" Then
                c2 = 0
            Else
                c2 = 1
            End If


            .Add("Model Description", Model.Description(c2))
            xporter.Styles.Add(GeneratedExportStyle(dt.TableName, dt.Rows.Count - 1, 1, Model.Description(c2)))

            ' Notes
            If Not Data.Notes Is Nothing Or Data.Note <> "" Then
                .Add(Replace(Me.gbNotes.Text, ":", ""))
                xporter.Styles.Add(GeneratedExportStyle(dt.TableName, dt.Rows.Count - 1, 0))
            End If
            ' The single note row uses the full group-box caption, while the title row above has
            ' the colons removed.
            If Data.Note <> "" Then
                .Add(Me.gbNotes.Text, Data.Note)
            End If
            If Not Data.Notes Is Nothing Then
                ' Notes is a two-column array, so Length / 2 is its row count. For example, 6
                ' elements give rows 0 to 2, each written as name from column 0 and value from
                ' column 1.
                For i As Integer = 0 To Data.Notes.Length / 2 - 1
                    .Add(Data.Notes(i, 0), Data.Notes(i, 1))
                Next
            End If
        End With
        ' No path sets False; anything that fails above throws instead of returning.
        Information_Export = True
    End Function
End Class
