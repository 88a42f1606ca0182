' Runs the parameter fitting for the loaded data set and reads values off its fitted curve. The
' fit button reads the retention and conductivity grids into the data's parameter arrays through
' ValidateReadFitting, runs Calculation.Fitting through UpdateFitting, then refreshes the display
' and marks the data unsaved. Meanwhile a separate thread shows a wait window and is ended with
' Abort. hd, hdi and fit are tried in that order, and the first one set is the data worked on,
' both here and in the reset menu. CalWaterContent interpolates water content linearly in log10
' space from the HYDF table.
Imports System.Threading
Imports VB = Microsoft.VisualBasic
Imports System.Math

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Treats HYDF as a table of four columns, so Length / 4 gives the row count. Column 0 is
    ''' matched against Value in log10 and column 1 is returned times 100. An exact match returns
    ''' that row; otherwise the first pair of neighbouring rows that brackets Value gives a straight
    ''' line in log10 space. Example: rows (10, 0.40) and (100, 0.30) with Value 1.5 give dv -10,
    ''' Nenner 1, m -10, b 50, result 35.00. No table, no bracketing pair or any exception gives
    ''' NaN.
    ''' </summary>
    Public Function CalWaterContent(ByVal Value As Single, ByVal data As Object) As Single
        Try

            If data.HYDF Is Nothing Then
                Return Single.NaN
            End If

            Dim i As Integer

            For i = 0 To (data.HYDF.Length / 4 - 1)


                'HINWEIS IST UNGÜNSTIG WEGEN LOGARITMIERUNG
                If IsNumeric(Value) Then
                    If Log10(data.HYDF(i, 0)) = Value Then
                        Return data.HYDF(i, 1) * 100
                    ElseIf i + 1 <= (data.HYDF.Length / 4 - 1) Then
                        If Log10(data.HYDF(i + 1, 0)) = Value Then
                            Return data.HYDF(i + 1, 1) * 100
                        End If
                    End If

                    If i + 1 <= (data.HYDF.Length / 4 - 1) Then
                        If Log10(data.HYDF(i, 0)) < Value Then
                            If Log10(data.HYDF(i + 1, 0)) > Value Then
                                Dim dv As Single = (data.HYDF(i + 1, 1) * 100) - (data.HYDF(i, 1) * 100)
                                Dim Nenner As Double = Log10(data.HYDF(i + 1, 0)) - Log10(data.HYDF(i, 0))

                                Dim m As Single = dv / Nenner

                                Dim b As Single = (data.HYDF(i, 1) * 100) - (m * Log10(data.HYDF(i, 0)))
                                ' Format rounds to two decimals as text, which converts back to
                                ' Single on return.
                                Return Format((m * Value + b), "#0.00")
                            End If
                        End If

                    End If
                End If

            Next


        Catch ex As Exception
            Return Single.NaN
        End Try

        Return Single.NaN
    End Function

    Private Sub mnuResetFitting_Click(sender As Object, e As System.EventArgs) Handles mnuResetFitting.Click
        Dim CurData As HypropDataBase

        If Not hd Is Nothing Then
            CurData = hd
        ElseIf Not hdi Is Nothing Then
            CurData = hdi
        ElseIf Not fit Is Nothing Then
            CurData = fit
        End If

        ' Reset_Fitting receives the selected model's code, and its result replaces the selected
        ' model before the grids are refreshed from the data.
        mModel.SelectedModel = CurData.Reset_Fitting(mModel.SelectedModel.Code)

        Me.Fitting_Refresh(CurData)

        CurData.IsSaved = False
        SaveStatusChanged(CurData)
    End Sub

    ''' <summary>
    ''' Runs on its own thread and pumps messages for frmWait there. The loop never exits by itself
    ''' and ends only through ShowWaitForm.Abort; the Finally closes the form then (under Mono the
    ''' window outlives its aborted thread).
    ''' </summary>
    Private Sub _ShowWaitForm()
        Dim w As New frmWait
        w.Show()

        Try
            Do
                Try
                    Windows.Forms.Application.DoEvents()
                Catch ex As InvalidOperationException
                    ' Mono: this thread also handles X events of the main thread's windows and
                    ' can meet a list that thread is changing; unhandled, it ended the program.
                End Try
            Loop
        Finally
            w.Close()
            w.Dispose()
        End Try

    End Sub

    Private Sub cmdFitting_Click(sender As System.Object, e As System.EventArgs) Handles cmdFitting.Click, cmdFitting2.Click
        ' sender is late bound because two controls share this handler; disabling it stops a
        ' second run while this one works.
        sender.Enabled = False
        Me.Cursor = Cursors.WaitCursor


        ' The empty Catch lets a sender without AutoToolTip go on.
        Try
            sender.AutoToolTip = False
        Catch ex As Exception

        End Try


        ' Lets the disabled button and wait cursor paint before the long work starts.
        Application.DoEvents()

        Dim bool As Boolean = False

        ' The thread is started only once a data set is found, and after the weight dialog below
        ' so the wait window does not cover that dialog.
        ShowWaitForm = New Thread(AddressOf _ShowWaitForm)

        Try
        If Not hd Is Nothing Then

            ' A zero conductivity weight is kept only after confirmation; No copies the default
            ' weight of a new HypropData and marks the fit out of date.
            If hd.wk = 0.0 Then
                Dim hdX As New HypropData
                If MsgBox("Warning:" + vbCrLf + _
                    "Menue Optimization Parameters" + vbCrLf + _
                    "Weight of conductivity data in multiobjective optimization is zero. This will lead to a poor match between conductivity data and model." + vbCrLf + _
                    "Yes, I want it to be zero." + vbCrLf + _
                    "No, please reset to default value (wk = " & hdX.wk & ").", MsgBoxStyle.YesNo Or MsgBoxStyle.Information) = MsgBoxResult.No Then
                    hd.wk = hdX.wk
                    Fitting_OutOfDate(hd)
                End If

            End If

            ShowWaitForm.Start()

            bool = UpdateFitting(hd)
        ElseIf Not hdi Is Nothing Then
            ShowWaitForm.Start()

            bool = UpdateFitting(hdi)
        ElseIf Not fit Is Nothing Then
            ShowWaitForm.Start()

            bool = UpdateFitting(fit)
        End If
        ' The first data set present is marked unsaved and its save status is shown.
        If Not hd Is Nothing And bool = False Then
            hd.IsSaved = False
            SaveStatusChanged(hd)
        ElseIf Not hdi Is Nothing Then
            hdi.IsSaved = False
            SaveStatusChanged(hdi)
        ElseIf Not fit Is Nothing Then
            fit.IsSaved = False
            SaveStatusChanged(fit)
        End If
        Finally
        ' Also runs when fitting throws; aborting the thread makes its Finally close the wait
        ' window.
        ShowWaitForm.Abort()
        sender.Enabled = True

        Try
            sender.AutoToolTip = True
        Catch ex As Exception

        End Try

        Me.Cursor = Cursors.Default
        End Try
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Fills IN_PARMAX, start values, bounds and fit flags from the two grids, whose columns are
    ''' fit flag, name, start value, lower bound and upper bound. Each start-value cell's Tag is the
    ''' parameter's 1-based position, so Tag - 1 indexes the arrays. Returns False, after closing
    ''' the wait window and selecting the cell, when a fixed parameter lacks a numeric value or th_s
    ''' exceeds 1.
    ''' </summary>
    Public Function ValidateReadFitting(ByRef Data As HypropDataBase) As Boolean
        If mModel.SelectedModel.DummyParameter Is Nothing Then
            Data.IN_PARMAX = mModel.SelectedModel.RetentionModelParameter.Length + mModel.SelectedModel.ConductivityModelParameter.Length
        Else
            Data.IN_PARMAX = mModel.SelectedModel.RetentionModelParameter.Length + mModel.SelectedModel.ConductivityModelParameter.Length + mModel.SelectedModel.DummyParameter.Length
        End If


        ' ReDim leaves every element zero, so a fitted parameter with no numeric start value
        ' starts from 0.
        ReDim Data.IN_PARVECINI(Data.IN_PARMAX - 1)
        ReDim Data.LOWBON(Data.IN_PARMAX - 1)
        ReDim Data.UPBON(Data.IN_PARMAX - 1)
        ReDim Data.IFFIT(Data.IN_PARMAX - 1)


        For Each r As DataGridViewRow In dgvRetention.Rows

            ' A row whose fit box is unchecked keeps its value fixed, so that value must be
            ' numeric; the box may hold 1 or True.
            If Not IsNumeric(r.Cells(2).Value) And IIf(r.Cells(0).Value = 1 Or r.Cells(0).Value = True, 1, 0) = 0 Then
                r.Cells(2).Selected = True
                ShowWaitForm.Abort()

                MsgBox(Replace(My.Resources.PleaseInsertaValueForFittingParameter, "<NAME>", r.Cells(1).Value), MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical)
                Return False
            End If

            If r.Cells(1).Value = "th_s" Then
                If IsNumeric(r.Cells(2).Value) Then
                    If r.Cells(2).Value > 1 Then
                        r.Cells(2).Selected = True
                        ShowWaitForm.Abort()
                        MsgBox("th_s value must be less or equal than 1 (100 %)", MsgBoxStyle.Exclamation)
                        Return False
                    End If
                End If
            End If

            ' Widens the th_s bounds so EVATH_MAX lies between them: the upper bound is raised to
            ' it and the lower bound lowered to it.
            If r.Cells(1).Value = "th_s" Then
                If r.Cells(4).Value < Data.EVATH_MAX Then
                    r.Cells(4).Value = Data.EVATH_MAX
                End If
            End If

            If r.Cells(1).Value = "th_s" Then
                If r.Cells(3).Value > Data.EVATH_MAX Then
                    r.Cells(3).Value = Data.EVATH_MAX
                End If
            End If

            If IsNumeric(r.Cells(2).Value) Then
                ' pF_dry is entered as a log10 value and stored linear, so 6 becomes 1,000,000;
                ' its bounds below are converted the same way.
                If r.Cells(1).Value = "pF_dry" Then
                    Data.IN_PARVECINI(r.Cells(2).Tag - 1) = 10 ^ r.Cells(2).Value
                Else
                    Data.IN_PARVECINI(r.Cells(2).Tag - 1) = r.Cells(2).Value
                End If
            End If

            If r.Cells(1).Value = "pF_dry" Then
                Data.LOWBON(r.Cells(2).Tag - 1) = 10 ^ r.Cells(3).Value
                Data.UPBON(r.Cells(2).Tag - 1) = 10 ^ r.Cells(4).Value
            Else
                Data.LOWBON(r.Cells(2).Tag - 1) = r.Cells(3).Value
                Data.UPBON(r.Cells(2).Tag - 1) = r.Cells(4).Value
            End If

            Data.IFFIT(r.Cells(2).Tag - 1) = IIf(r.Cells(0).Value = 1 Or r.Cells(0).Value = True, 1, 0)
        Next

        For Each r As DataGridViewRow In dgvConductivity.Rows

            If Not IsNumeric(r.Cells(2).Value) And IIf(r.Cells(0).Value = 1 Or r.Cells(0).Value = True, 1, 0) = 0 Then
                r.Cells(2).Selected = True
                ShowWaitForm.Abort()
                MsgBox(Replace(My.Resources.PleaseInsertaValueForFittingParameter, "<NAME>", r.Cells(1).Value), MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical)
                Return False
            End If

            If IsNumeric(r.Cells(2).Value) Then
                Data.IN_PARVECINI(r.Cells(2).Tag - 1) = r.Cells(2).Value
            End If

            Data.LOWBON(r.Cells(2).Tag - 1) = r.Cells(3).Value
            Data.UPBON(r.Cells(2).Tag - 1) = r.Cells(4).Value

            Data.IFFIT(r.Cells(2).Tag - 1) = IIf(r.Cells(0).Value = 1 Or r.Cells(0).Value = True, 1, 0)
        Next

        Return True
    End Function

    ''' <summary>
    ''' Validates and loads the grid values, then runs Calculation.Fitting on Data. The display is
    ''' refreshed unless the fit reports failure; an exception from the fit is swallowed and the
    ''' refresh still follows.
    ''' </summary>
    Private Function UpdateFitting(ByRef Data As HypropDataBase) As Boolean

        If Me.ValidateReadFitting(Data) Then

            Dim mCalc As Calculation

            Try
                mCalc = New Calculation

                If Not mCalc.Fitting(Data) Then
                    Return False
                End If

            Catch ex As Exception

            Finally
                mCalc = Nothing
            End Try

            Try
                ' Forces a collection after the Calculation instance is dropped.
                GC.Collect()
            Catch ex As Exception
                mCalc = Nothing
            End Try

            'end: Calculate Model

            Me.Fitting_Refresh(Data)


        End If


    End Function

End Class
