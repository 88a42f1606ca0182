''' <summary>
''' Edits one group of settings (evaluation, fitting or measurement) of a late-bound parameter
''' object in a property grid. The constructors create German or English property objects from
''' My.Settings.Language and copy the caller's values into them. Load binds the grid, and Accept
''' writes the edited values back into that same caller object one field at a time. Cancel leaves
''' the caller object untouched, and Default reloads the grid objects from a fresh HypropData. The
''' group is chosen by the Parameters string, which must be exactly "Evaluation", "Fitting" or
''' "Measurments"; any other value copies nothing.
''' </summary>
Public Class frmFurtherParameters

#Region "Variables"

    ''' <summary>
    ''' Typed as Object so the same late-bound member names work on either language class; each
    ''' constructor replaces this placeholder instance.
    ''' </summary>
    Dim m_EvaluationParameters As Object = New Object()
    Dim m_FittingParameters As Object = New Object()
    ''' <summary>
    ''' Measurement settings have no language variant, so this instance is used as constructed.
    ''' </summary>
    Dim m_MeasurmentsParameters As New MeasurmentsParameters()

    ''' <summary>
    ''' Stays Nothing unless the two-argument constructor runs, in which case Accept and Default
    ''' match no Case and change nothing.
    ''' </summary>
    Dim m_Parameters As String
    ''' <summary>
    ''' Holds the caller's own object, so Accept's writes reach the caller through this reference.
    ''' </summary>
    Dim m_HypropData As Object

    ''' <summary>
    ''' Backing field for the DialogResult property below; it holds the default DialogResult.None
    ''' until Accept or Cancel sets it.
    ''' </summary>
    Private _DialogResult As DialogResult

    Public Property DialogResult() As DialogResult

        Get
            Return _DialogResult

        End Get

        Set(ByVal Value As DialogResult)

            _DialogResult = Value

        End Set

    End Property

#End Region

#Region "Konstruktor"

#Region "Language Constructor"

    Sub New()

        InitializeComponent()

        ' Removes the "<NAME>" placeholder from the designer caption.
        Me.Text = Replace(Me.Text, "<NAME>", "")

        ' Any language setting other than "de" falls back to the English property classes.
        If (My.Settings.Language = "de") Then

            m_EvaluationParameters = New HYPROP.EvaluationParameters_DEU()
            m_FittingParameters = New HYPROP.FittingParameters_DEU()
        Else

            m_EvaluationParameters = New HYPROP.EvaluationParameters_ENG()
            m_FittingParameters = New HYPROP.FittingParameters_ENG()

        End If

    End Sub

#End Region

#Region "HYPROP Constructor"

    ''' <summary>
    ''' Copies all three groups, but leaves m_HypropData and m_Parameters unset, so Load shows the
    ''' combined view and Accept writes nothing back.
    ''' </summary>
    Sub New(ByRef FurtherParameters As Object)

        InitializeComponent()

        Me.Text = Replace(Me.Text, "<NAME>", "")

        If (My.Settings.Language = "de") Then

            m_EvaluationParameters = New HYPROP.EvaluationParameters_DEU()
            m_FittingParameters = New HYPROP.FittingParameters_DEU()
        Else

            m_EvaluationParameters = New HYPROP.EvaluationParameters_ENG()
            m_FittingParameters = New HYPROP.FittingParameters_ENG()

        End If

        With Me.m_MeasurmentsParameters

            ' CInt rounds halves to even, so a stored 2.5 becomes 2 and 3.5 becomes 4.
            .m_BoilingRetardation = CInt(FurtherParameters.BoilingRetardation())

            .m_DeltaT = CSng(FurtherParameters.DeltaT())
            .m_DeltaT1 = CSng(FurtherParameters.DeltaT1())
            .m_DeltaT2 = CSng(FurtherParameters.DeltaT2())

            .m_DELTA = CSng(FurtherParameters.DELTA())

        End With

        With Me.m_EvaluationParameters

            .INTERPOL = FurtherParameters.INTERPOL

            .Number_of_RETC_data = FurtherParameters.nbt
            .Polynomial_degree = FurtherParameters.NDEG
            .TPower = FurtherParameters.TPower
            .Tensiometer_Mean = FurtherParameters.IN_MEANFLAG

        End With

        With Me.m_FittingParameters

            .WEIGHT_FLAG = FurtherParameters.WEIGHTFLAG

            .wk = FurtherParameters.wk
            .wtheta = FurtherParameters.wtheta

            .Number_HYDFUNC = FurtherParameters.IN_ANZ_HYDF

            ' PFBOUNS must have at least two elements: index 0 is read as the lower bound and
            ' index 1 as the upper bound.
            .pF_lowerbound = FurtherParameters.PFBOUNS(0)
            .pF_upperbound = FurtherParameters.PFBOUNS(1)

            .Show_Uncertainty_Bands = FurtherParameters.ShowAUTFUNCUNCERT

        End With

        ' A Nothing value here is what Load tests to choose the combined three-object view.
        Me.m_HypropData = Nothing

    End Sub

    ''' <summary>
    ''' Copies only the named group; the other two property objects keep the values their
    ''' constructors gave them.
    ''' </summary>
    Sub New(ByRef FurtherParameters As Object, ByVal Parameters As String)

        InitializeComponent()

        Me.Text = Replace(Me.Text, "<NAME>", "")

        If (My.Settings.Language = "de") Then

            m_EvaluationParameters = New HYPROP.EvaluationParameters_DEU()
            m_FittingParameters = New HYPROP.FittingParameters_DEU()
        Else

            m_EvaluationParameters = New HYPROP.EvaluationParameters_ENG()
            m_FittingParameters = New HYPROP.FittingParameters_ENG()

        End If

        ' The spelling "Measurments" must match the caller's string exactly, or the Select falls
        ' through silently.
        Select Case Parameters
            Case "Evaluation"

                With m_EvaluationParameters

                    .INTERPOL = FurtherParameters.INTERPOL

                    .Number_of_RETC_data = FurtherParameters.nbt
                    .Polynomial_degree = FurtherParameters.NDEG
                    .TPower = FurtherParameters.TPower
                    .Tensiometer_Mean = FurtherParameters.IN_MEANFLAG

                End With

            Case "Fitting"
                With m_FittingParameters

                    .WEIGHT_FLAG = FurtherParameters.WEIGHTFLAG

                    .wk = FurtherParameters.wk
                    .wtheta = FurtherParameters.wtheta

                    .Number_HYDFUNC = FurtherParameters.IN_ANZ_HYDF

                    .pF_lowerbound = FurtherParameters.PFBOUNS(0)
                    .pF_upperbound = FurtherParameters.PFBOUNS(1)

                    .Show_Uncertainty_Bands = FurtherParameters.ShowAUTFUNCUNCERT

                End With
            Case "Measurments"
                With Me.m_MeasurmentsParameters

                    .m_BoilingRetardation = CInt(FurtherParameters.BoilingRetardation())

                    .m_DeltaT = CSng(FurtherParameters.DeltaT())
                    .m_DeltaT1 = CSng(FurtherParameters.DeltaT1())
                    .m_DeltaT2 = CSng(FurtherParameters.DeltaT2())

                    .m_DELTA = CSng(FurtherParameters.DELTA())

                End With
        End Select


        Me.m_Parameters = Parameters
        ' Kept so that Accept can write the edited values back into this same object.
        Me.m_HypropData = FurtherParameters

    End Sub

#End Region

#End Region

#Region "Methoden"

    Private Sub frmFurtherParameters_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Nothing here means the one-argument constructor ran. The next two assignments then
        ' replace the single selection with all three objects, and a PropertyGrid shows only the
        ' properties that the selected objects share.
        If (Me.m_HypropData Is Nothing) Then

            Me.gridFurtherParameters.SelectedObject = m_EvaluationParameters
            Me.gridFurtherParameters.SelectedObjects = New Object() {Me.m_EvaluationParameters, Me.m_FittingParameters, Me.m_MeasurmentsParameters}

        Else
            Select Case Me.m_Parameters
                Case "Evaluation"
                    Me.gridFurtherParameters.SelectedObject = m_EvaluationParameters
                Case "Fitting"
                    Me.gridFurtherParameters.SelectedObject = m_FittingParameters
                Case "Measurments"
                    Me.gridFurtherParameters.SelectedObject = Me.m_MeasurmentsParameters
            End Select

        End If

    End Sub

    ''' <summary>
    ''' Copies the grid values back into the caller's object for the selected group only, then
    ''' closes with OK.
    ''' </summary>
    Private Sub cmdAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAccept.Click

        Select Case Me.m_Parameters
            Case "Evaluation"
                With Me.m_EvaluationParameters

                    Me.m_HypropData.INTERPOL = .INTERPOL

                    Me.m_HypropData.nbt = .Number_of_RETC_data
                    Me.m_HypropData.NDEG = .Polynomial_degree
                    Me.m_HypropData.TPower = .TPower
                    Me.m_HypropData.IN_MEANFLAG = .Tensiometer_Mean

                End With
            Case "Fitting"
                With Me.m_FittingParameters

                    Me.m_HypropData.WEIGHTFLAG = .WEIGHT_FLAG

                    Me.m_HypropData.wk = .wk
                    Me.m_HypropData.wtheta = .wtheta

                    Me.m_HypropData.IN_ANZ_HYDF = .Number_HYDFUNC

                    ' Writes into the caller's existing PFBOUNS array elements instead of
                    ' assigning a new array.
                    Me.m_HypropData.PFBOUNS(0) = .pF_lowerbound
                    Me.m_HypropData.PFBOUNS(1) = .pF_upperbound

                    Me.m_HypropData.ShowAUTFUNCUNCERT = .Show_Uncertainty_Bands

                End With
            Case "Measurments"
                With Me.m_MeasurmentsParameters

                    ' These are written back without the CInt/CSng conversions that were used when
                    ' they were read in.
                    Me.m_HypropData.BoilingRetardation = .m_BoilingRetardation

                    Me.m_HypropData.DeltaT = .m_DeltaT
                    Me.m_HypropData.DeltaT1 = .m_DeltaT1
                    Me.m_HypropData.DeltaT2 = .m_DeltaT2

                    Me.m_HypropData.DELTA = .m_DELTA

                End With
        End Select

        ' Sets this class's own DialogResult property, which callers read after the form closes.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    ''' <summary>
    ''' Closes without copying anything back, so the caller's object keeps its earlier values.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    ''' <summary>
    ''' Defaults are whatever a newly constructed HypropData holds. Only the grid objects change,
    ''' and the caller's object is updated only if Accept is pressed afterwards.
    ''' </summary>
    Private Sub cmdDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDefault.Click

        Dim t_DefaultData As New HypropData()

        Select Case Me.m_Parameters

            Case "Evaluation"
                With Me.m_EvaluationParameters

                    .INTERPOL = t_DefaultData.INTERPOL

                    .Number_of_RETC_data = t_DefaultData.nbt
                    .Polynomial_degree = t_DefaultData.NDEG
                    .TPower = t_DefaultData.TPower
                    .Tensiometer_Mean = t_DefaultData.IN_MEANFLAG

                End With
            Case "Fitting"
                With Me.m_FittingParameters

                    .WEIGHT_FLAG = t_DefaultData.WEIGHTFLAG

                    .wk = t_DefaultData.wk
                    .wtheta = t_DefaultData.wtheta

                    .Number_HYDFUNC = t_DefaultData.IN_ANZ_HYDF

                    .pF_lowerbound = t_DefaultData.PFBOUNS(0)
                    .pF_upperbound = t_DefaultData.PFBOUNS(1)

                    .Show_Uncertainty_Bands = t_DefaultData.ShowAUTFUNCUNCERT

                End With
            Case "Measurments"
                With Me.m_MeasurmentsParameters

                    .m_BoilingRetardation = t_DefaultData.BoilingRetardation
                    .m_DeltaT = t_DefaultData.DeltaT
                    .m_DeltaT1 = t_DefaultData.DeltaT1
                    .m_DeltaT2 = t_DefaultData.DeltaT2
                    .m_DELTA = t_DefaultData.DELTA

                End With
        End Select

        ' Accept is enabled because values have changed. Refresh is needed because the changes
        ' were made in code rather than through the grid, which would otherwise keep showing the
        ' old values.
        Me.cmdAccept.Enabled = True
        Me.gridFurtherParameters.Refresh()

    End Sub

    Private Sub gridFurtherParameters_PropertyValueChanged(ByVal s As Object, ByVal e As System.Windows.Forms.PropertyValueChangedEventArgs) Handles gridFurtherParameters.PropertyValueChanged

        ' Any edit in the grid makes Accept available.
        Me.cmdAccept.Enabled = True

    End Sub

#End Region

End Class
