' Runs the model-selection grid and the two parameter grids (retention and conductivity) of the
' fitting page. InitFittingModel fills a five-row selection grid; its cells in columns 1 to 4 act
' as one radio group, and each selectable cell carries a model code in its Tag. A click clears
' every cell and sets the clicked one. CellValueChanged then passes that code to the active data
' object, resets its fit, selects the model in mModel and refreshes the display, and
' DisplaySelectModel lists the chosen model's parameters one row each. Two flags guard
' programmatic writes: blnEditgbModelConductivityCurveStop keeps CellValueChanged out, and
' blnFillingParameterGrids blocks edits while the parameter grids are rebuilt. Edits to
' parameters, the optimization-parameter dialog and the correlation matrix all act on one data
' object, picked in the order hd, hdi, fit.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ' Input/Output data class
    '-------------------------------------------------------
    ' Model Selection
    '-------------------------------------------------------

    ' Selected retention model

    Private Sub InitFittingModel()

        ' Initialize Fitting Models
        ' -------------------------
        mModel = New ModelSelector
        ' Set before any row is added, so the CellValueChanged events raised by each Add and each
        ' cell write below neither reset a fit nor select a model while the grid is still being
        ' built.
        blnEditgbModelConductivityCurveStop = True
        With dgvModelSelection.Rows()
            .Add(New Object() {"Brooks-Corey", False, Nothing, Nothing, Nothing})
            ' Each selectable cell's Tag holds the model code that CellValueChanged reads when
            ' that cell turns True; row 0 has a code only in column 1.
            dgvModelSelection.Rows(0).Cells(1).Tag = 4000

            ' Brooks-Corey has only one variant. Its other cells are replaced by text cells
            ' holding "", which CellClick and CellPainting keep blank. Mono's Cells(i) = ...
            ' inserts the new cell in front of the old one instead of replacing it (the radio cell
            ' kept showing, and Fredlund-Xing bi PDI lost its code); the old cell is taken out.
            dgvModelSelection.Rows(0).Cells(4) = New DataGridViewTextBoxCell()
            ' A cell is removed only when the row ends up with more cells than the grid has
            ' columns, so nothing is removed where assignment replaces in place; swapping from the
            ' highest index down keeps the stale cell exactly one past the new one.
            If dgvModelSelection.Rows(0).Cells.Count > dgvModelSelection.ColumnCount Then dgvModelSelection.Rows(0).Cells.RemoveAt(5)
            dgvModelSelection.Rows(0).Cells(3) = New DataGridViewTextBoxCell()
            If dgvModelSelection.Rows(0).Cells.Count > dgvModelSelection.ColumnCount Then dgvModelSelection.Rows(0).Cells.RemoveAt(4)
            dgvModelSelection.Rows(0).Cells(2) = New DataGridViewTextBoxCell()
            If dgvModelSelection.Rows(0).Cells.Count > dgvModelSelection.ColumnCount Then dgvModelSelection.Rows(0).Cells.RemoveAt(3)
            ' Values are written only after all swaps, so they land on the new text cells and not
            ' on displaced ones.
            dgvModelSelection.Rows(0).Cells(4).Value = ""
            dgvModelSelection.Rows(0).Cells(3).Value = ""
            dgvModelSelection.Rows(0).Cells(2).Value = ""

            ' Fredlund-Xing has variants in columns 1, 2 and 4; column 3 becomes a blank text cell
            ' the same way as in row 0.
            .Add(New Object() {"Fredlund-Xing", False, False, Nothing, False})
            dgvModelSelection.Rows(1).Cells(1).Tag = 5000
            dgvModelSelection.Rows(1).Cells(2).Tag = 6111
            dgvModelSelection.Rows(1).Cells(4).Tag = 6211
            dgvModelSelection.Rows(1).Cells(3) = New DataGridViewTextBoxCell()
            If dgvModelSelection.Rows(1).Cells.Count > dgvModelSelection.ColumnCount Then dgvModelSelection.Rows(1).Cells.RemoveAt(4)
            dgvModelSelection.Rows(1).Cells(3).Value = ""

            ' Kosugi and both van Genuchten rows keep all four radio cells, each with its own
            ' code.
            .Add(New Object() {"Kosugi", False, False, False, False})
            dgvModelSelection.Rows(2).Cells(1).Tag = 2100
            dgvModelSelection.Rows(2).Cells(2).Tag = 2111
            dgvModelSelection.Rows(2).Cells(3).Tag = 2200
            dgvModelSelection.Rows(2).Cells(4).Tag = 2211

            ' The True in column 1 here is the starting selection and matches the code chosen at
            ' the end of this method.
            .Add(New Object() {"van Genuchten m=1-1/n", True, False, False, False})
            dgvModelSelection.Rows(3).Cells(1).Tag = 1100
            dgvModelSelection.Rows(3).Cells(2).Tag = 1111
            dgvModelSelection.Rows(3).Cells(3).Tag = 1200
            dgvModelSelection.Rows(3).Cells(4).Tag = 1211

            .Add(New Object() {"van Genuchten mnvar", False, False, False, False})
            dgvModelSelection.Rows(4).Cells(1).Tag = 3100
            dgvModelSelection.Rows(4).Cells(2).Tag = 3111
            dgvModelSelection.Rows(4).Cells(3).Tag = 3200
            dgvModelSelection.Rows(4).Cells(4).Tag = 3211

            ' From here on, cell writes reach CellValueChanged, but that handler acts only when
            ' the grid has focus, so the default model is set directly on mModel below.
            blnEditgbModelConductivityCurveStop = False

            mModel.SelectedModel = mModel.SelectModel(1100) 'van Genuchten 3 par---->mn gedefined
            ' Making this cell current and True shows the same selection as code 1100 above, so
            ' the grid and mModel agree from the start.
            dgvModelSelection.CurrentCell = dgvModelSelection.Rows(3).Cells(1)
            dgvModelSelection.Rows(3).Cells(1).Value = True
        End With
    End Sub

    Private Sub dgvModelSelection_CellValidating(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvModelSelection.CellValidating
    End Sub

    ''' <summary>
    ''' With this empty handler attached, the grid does not show its default error dialog when a
    ''' cell value does not suit its column, such as the "" written into former check-box positions.
    ''' </summary>
    Private Sub dgvModelSelection_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvModelSelection.DataError
    End Sub

    ' Mono starts editing the current cell of dgvRetention (EditOnEnter) whenever it moves, also
    ' when rows are added without focus, and ends that edit when the rows are cleared. After a
    ' fit, DisplaySelectModel's Rows.Clear so raised CellEndEdit, which reset the fit just made,
    ' and the check box cell kept the value it had when the edit began and wrote it back later.
    ' While this flag is set, no edit begins and CellEndEdit does nothing.
    Private blnFillingParameterGrids As Boolean

    ''' <summary>
    ''' Rebuilds both parameter grids from a model, then sets the description group box, label and
    ''' tooltip. Column 0 holds the fit flag, 1 the name, 2 the fixed value (blank when fitted), 3
    ''' and 4 the current bounds with the hard limits in their Tag, and 7 the unit with the possible
    ''' units in its Tag.
    ''' </summary>
    Public Sub DisplaySelectModel(ByVal mSelectModel As ModelSelector.Model)

        Dim row As Integer

        ' Must be set before Rows.Clear, because clearing and adding rows can begin or end an
        ' edit, and CellBeginEdit and CellEndEdit check this flag.
        blnFillingParameterGrids = True
        dgvRetention.Rows.Clear()

        Dim i_column As Integer

        ' Description, Source and Attributes are indexed by language: 0 for the "de" setting, 1
        ' for any other.
        If My.Settings.Language = "de" Then
            i_column = 0
        Else
            i_column = 1
        End If

        For row = 0 To mSelectModel.RetentionModelParameter.Length - 1
            dgvRetention.Rows.Add()
            dgvRetention.Rows(row).Cells(0).Value = mSelectModel.RetentionModelParameter(row).Checked
            dgvRetention.Rows(row).Cells(0).ToolTipText = My.Resources.IfSelectedThenThisParameterWillBeFitted
            dgvRetention.Rows(row).Cells(1).Value = mSelectModel.RetentionModelParameter(row).ParameterName
            dgvRetention.Rows(row).Cells(1).ToolTipText = mSelectModel.RetentionModelParameter(row).Description(i_column)

            ' A parameter marked for fitting shows an empty value cell; only fixed parameters show
            ' their value.
            If mSelectModel.RetentionModelParameter(row).Checked Then
                dgvRetention.Rows(row).Cells(2).Value = ""
            Else
                dgvRetention.Rows(row).Cells(2).Value = mSelectModel.RetentionModelParameter(row).Value
            End If

            ' The value cell's Tag keeps the parameter ID alongside the displayed value.
            dgvRetention.Rows(row).Cells(2).Tag = mSelectModel.RetentionModelParameter(row).ID
            dgvRetention.Rows(row).Cells(2).ToolTipText = ""
            ' The Tags keep the hard Minimum and Maximum as text, while the cells show the current
            ' MinimumValue and MaximumValue. The format prints up to 17 decimals with no trailing
            ' zeros and no exponent, so 0.0001 shows as "0.0001".
            dgvRetention.Rows(row).Cells(3).Tag = mSelectModel.RetentionModelParameter(row).Minimum.ToString("0.#################")
            dgvRetention.Rows(row).Cells(3).Value = mSelectModel.RetentionModelParameter(row).MinimumValue.ToString("0.#################")
            dgvRetention.Rows(row).Cells(4).Tag = mSelectModel.RetentionModelParameter(row).Maximum.ToString("0.#################")
            dgvRetention.Rows(row).Cells(4).Value = mSelectModel.RetentionModelParameter(row).MaximumValue.ToString("0.#################")
            dgvRetention.Rows(row).Cells(7).Value = mSelectModel.RetentionModelParameter(row).Unit
            dgvRetention.Rows(row).Cells(7).Tag = mSelectModel.RetentionModelParameter(row).PossibleUnits
            dgvRetention.Rows(row).Cells(7).ToolTipText = ""

            ' The range tooltip puts the hard limits from the Tags into the <Value1> and <Value2>
            ' placeholders of the resource text; Tags "0" and "1" give that text with 0 and 1. The
            ' max cell reuses the same tooltip.
            dgvRetention.Rows(row).Cells(3).ToolTipText = Replace(Replace(My.Resources.RangeOfValuesFromTo, "<Value1>", dgvRetention.Rows(row).Cells(3).Tag), "<Value2>", dgvRetention.Rows(row).Cells(4).Tag)
            dgvRetention.Rows(row).Cells(4).ToolTipText = dgvRetention.Rows(row).Cells(3).ToolTipText


        Next

        dgvRetention.Refresh()

        dgvConductivity.Rows.Clear()

        For row = 0 To mSelectModel.ConductivityModelParameter.Length - 1
            dgvConductivity.Rows.Add()
            dgvConductivity.Rows(row).Cells(0).Value = mSelectModel.ConductivityModelParameter(row).Checked
            dgvConductivity.Rows(row).Cells(0).ToolTipText = My.Resources.IfSelectedThenThisParameterWillBeFitted
            dgvConductivity.Rows(row).Cells(1).Value = mSelectModel.ConductivityModelParameter(row).ParameterName
            dgvConductivity.Rows(row).Cells(1).ToolTipText = mSelectModel.ConductivityModelParameter(row).Description(i_column)

            If mSelectModel.ConductivityModelParameter(row).Checked Then
                dgvConductivity.Rows(row).Cells(2).Value = ""
            Else
                dgvConductivity.Rows(row).Cells(2).Value = mSelectModel.ConductivityModelParameter(row).Value
            End If

            dgvConductivity.Rows(row).Cells(2).Tag = mSelectModel.ConductivityModelParameter(row).ID
            dgvConductivity.Rows(row).Cells(2).ToolTipText = ""
            ' Unlike the retention grid, the conductivity bounds and limits are stored as raw
            ' values, not formatted strings, so the tooltip uses their default string conversion.
            dgvConductivity.Rows(row).Cells(3).Value = mSelectModel.ConductivityModelParameter(row).MinimumValue
            dgvConductivity.Rows(row).Cells(3).Tag = mSelectModel.ConductivityModelParameter(row).Minimum
            dgvConductivity.Rows(row).Cells(4).Value = mSelectModel.ConductivityModelParameter(row).MaximumValue
            dgvConductivity.Rows(row).Cells(4).Tag = mSelectModel.ConductivityModelParameter(row).Maximum
            dgvConductivity.Rows(row).Cells(7).Value = mSelectModel.ConductivityModelParameter(row).Unit
            dgvConductivity.Rows(row).Cells(7).Tag = mSelectModel.ConductivityModelParameter(row).PossibleUnits
            dgvConductivity.Rows(row).Cells(7).ToolTipText = ""
            dgvConductivity.Rows(row).Cells(3).ToolTipText = Replace(Replace(My.Resources.RangeOfValuesFromTo, "<Value1>", dgvConductivity.Rows(row).Cells(3).Tag), "<Value2>", dgvConductivity.Rows(row).Cells(4).Tag)
            dgvConductivity.Rows(row).Cells(4).ToolTipText = dgvConductivity.Rows(row).Cells(3).ToolTipText

        Next

        dgvConductivity.Refresh()
        ' Cleared only after both grids are full, so edits are accepted again from here on.
        blnFillingParameterGrids = False

        ' The title combines the model's k and Code; Source, Description and Attributes use the
        ' language index chosen above.
        gbModelDescription.Text = "Model: " & mSelectModel.k & "  Model Code: " & mSelectModel.Code
        lblModelDescription.Text = "Source: " & mSelectModel.Source(i_column) & vbCrLf & "Description: " & mSelectModel.Description(i_column)
        ttHelp.SetToolTip(Me.pbModelDescription, mSelectModel.Attributes(i_column))

    End Sub

    ''' <summary>
    ''' Makes the selection grid act as one radio group across all rows and columns. A click on a
    ''' selectable cell in columns 1 to 4 sets every cell False, restores the blanks, then sets the
    ''' clicked cell True, and only that last write reaches CellValueChanged.
    ''' </summary>
    Private Sub dgvModelSelection_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvModelSelection.CellClick
        ' A click focuses the grid, as CellValueChanged expects. Mono skips that when the form
        ' still names the grid its active control (after a fit had moved the focus), and the
        ' chosen model was then ignored.
        dgvModelSelection.Focus()

        ' These four positions are the text cells created in InitFittingModel. A click on one
        ' re-blanks them and leaves the current selection unchanged; the flag keeps these writes
        ' from reaching CellValueChanged.
        If (e.RowIndex = 0 AndAlso e.ColumnIndex = 2) OrElse (e.RowIndex = 0 AndAlso e.ColumnIndex = 3) OrElse (e.RowIndex = 0 AndAlso e.ColumnIndex = 4) OrElse (e.RowIndex = 1 AndAlso e.ColumnIndex = 3) Then 'Exception for some cells which never can be selcected
            blnEditgbModelConductivityCurveStop = True
            dgvModelSelection.Rows(1).Cells(3).Value = ""
            dgvModelSelection.Rows(0).Cells(4).Value = ""
            dgvModelSelection.Rows(0).Cells(3).Value = ""
            dgvModelSelection.Rows(0).Cells(2).Value = ""
            blnEditgbModelConductivityCurveStop = False
            Exit Sub
        End If

        ' Column 0 holds the model name and header clicks give RowIndex -1, so neither changes the
        ' selection.
        If e.ColumnIndex >= 1 AndAlso e.RowIndex >= 0 Then
            Me.Cursor = Cursors.WaitCursor

            ' All resets run with the flag set, so only the final True write, made after the flag
            ' is cleared, triggers a model change.
            blnEditgbModelConductivityCurveStop = True
            For row = 0 To dgvModelSelection.Rows.Count - 1
                For col = 1 To 4
                    dgvModelSelection.Rows(row).Cells(col).Value = False
                Next
            Next
            ' The False loop above also wrote into the text cells, so they are set back to "" to
            ' stay blank.
            dgvModelSelection.Rows(1).Cells(3).Value = ""
            dgvModelSelection.Rows(0).Cells(4).Value = ""
            dgvModelSelection.Rows(0).Cells(3).Value = ""
            dgvModelSelection.Rows(0).Cells(2).Value = ""
            blnEditgbModelConductivityCurveStop = False
            ' Clicking row 4, column 3, for example, makes that cell True, and CellValueChanged
            ' then reads its Tag, 3200.
            dgvModelSelection.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = True
            dgvModelSelection.EndEdit()
            Me.Cursor = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Paints each selectable cell in columns 1 to 4 as a 14 by 14 radio button centred in the
    ''' cell, checked when its value is True, and marks the event handled so the default check box
    ''' is not drawn.
    ''' </summary>
    Private Sub dgvModelSelection_CellPainting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles dgvModelSelection.CellPainting

        ' The blank text cells are reset to "" and left to normal painting; the flag stops these
        ' writes from reaching CellValueChanged.
        If (e.RowIndex = 0 AndAlso e.ColumnIndex = 2) OrElse (e.RowIndex = 0 AndAlso e.ColumnIndex = 3) OrElse (e.RowIndex = 0 AndAlso e.ColumnIndex = 4) OrElse (e.RowIndex = 1 AndAlso e.ColumnIndex = 3) Then 'Exception for some cells which never can be selcected
            blnEditgbModelConductivityCurveStop = True
            dgvModelSelection.Rows(1).Cells(3).Value = ""
            dgvModelSelection.Rows(0).Cells(4).Value = ""
            dgvModelSelection.Rows(0).Cells(3).Value = ""
            dgvModelSelection.Rows(0).Cells(2).Value = ""
            blnEditgbModelConductivityCurveStop = False
            Exit Sub
        End If

        Dim r As Rectangle

        If e.ColumnIndex >= 1 AndAlso e.RowIndex >= 0 Then
            e.PaintBackground(e.ClipBounds, True)       ' Check Background color of the cells
            r.Width = 14                              ' Define the check box position
            r.Height = 14
            ' A cell 60 wide at X 100, for example, gives r.X = 100 + (60 - 14) / 2 = 123.
            r.X = e.CellBounds.X + (e.CellBounds.Width - r.Width) / 2 ' Center checkbox
            r.Y = e.CellBounds.Y + (e.CellBounds.Height - r.Height) / 2

            ' Both DBNull and False draw an unchecked button.
            If IsDBNull(e.Value) OrElse e.Value = False Then
                System.Windows.Forms.ControlPaint.DrawRadioButton(e.Graphics, r, System.Windows.Forms.ButtonState.Normal)
            Else
                System.Windows.Forms.ControlPaint.DrawRadioButton(e.Graphics, r, System.Windows.Forms.ButtonState.Checked)
            End If
            ' Only the focus rectangle is painted on top, so keyboard focus stays visible on the
            ' custom drawing.
            e.Paint(e.ClipBounds, DataGridViewPaintParts.Focus)
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Turns a selection into a model change. It reads the code from the changed cell's Tag and, if
    ''' the grid has focus, stores it in IN_FUNKTYP, resets the fit for that code, selects the model
    ''' in mModel and refreshes the fitting display.
    ''' </summary>
    Private Sub dgvModelSelection_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgvModelSelection.CellValueChanged

        ' Skips writes made while the flag is set, and header changes with RowIndex -1.
        If blnEditgbModelConductivityCurveStop Or e.RowIndex < 0 Then Exit Sub

        Dim cla_IN As String
        Dim blnGridFocus As Boolean

        ' The Tag holds the numeric code set in InitFittingModel, converted to a String here.
        cla_IN = dgvModelSelection.Rows(e.RowIndex).Cells(e.ColumnIndex).Tag

        ' Set during the update, so cell writes made while refreshing do not re-enter this
        ' handler.
        blnEditgbModelConductivityCurveStop = True
        ' Focus tells user clicks, which CellClick focuses first, apart from writes made while the
        ' grid is unfocused, such as the default selection at startup.
        blnGridFocus = CBool(sender.Focused)
        Dim hdib As HypropDataBase
        If blnGridFocus Then

            ' The first of hd, hdi and fit that exists is the data object acted on.
            If hd IsNot Nothing Then
                hdib = hd
            ElseIf hdi IsNot Nothing Then
                hdib = hdi
            ElseIf fit IsNot Nothing Then
                hdib = fit
            End If

            hdib.IN_FUNKTYP = cla_IN

            hdib.Reset_Fitting(cla_IN)

            mModel.SelectedModel = mModel.SelectModel(cla_IN)

            Fitting_Refresh(hdib)
        End If

        blnEditgbModelConductivityCurveStop = False

    End Sub

    ''' <summary>
    ''' Draws the ttCurve tooltip itself. It loads the embedded GIF named after the first
    ''' comma-separated part of the hovered control's Tag and draws it at (5, 5) over the standard
    ''' background and border; a Tag "X,Y" loads "HYPROP.X.gif".
    ''' </summary>
    Private Sub ttRetentionCurve_Draw(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawToolTipEventArgs) Handles ttCurve.Draw

        e.DrawBackground()
        e.DrawBorder()

        Dim p As New Point(5, 5)

        Dim thisExe As System.Reflection.Assembly
        thisExe = System.Reflection.Assembly.GetExecutingAssembly()

        Dim str1 As String = Split(e.AssociatedControl.Tag, ",")(0)
        ' The Using blocks dispose the stream and the image after each draw.
        Using s As System.IO.Stream = thisExe.GetManifestResourceStream("HYPROP." & str1 & ".gif")
            Using img1 As Image = Image.FromStream(s)

                Dim r As New Rectangle(5, 5, img1.Width, img1.Height)

                e.Graphics.DrawImage(img1, p)
            End Using
        End Using

    End Sub

    ''' <summary>
    ''' Sizes the tooltip before it is drawn, so the image drawn in ttRetentionCurve_Draw fits: the
    ''' image size plus 10 pixels, with a height of at least 50.
    ''' </summary>
    Private Sub ttRetentionCurve_Popup(ByVal sender As Object, ByVal e As System.Windows.Forms.PopupEventArgs) Handles ttCurve.Popup

        Try

            Dim thisExe As System.Reflection.Assembly
            thisExe = System.Reflection.Assembly.GetExecutingAssembly()

            Dim str1 As String = Split(e.AssociatedControl.Tag, ",")(0)
            Dim img As Image = Image.FromStream(thisExe.GetManifestResourceStream("HYPROP." & str1 & ".gif"))

            ' Set ToolTipSize  to the size of the image plus some margins.
            Dim width As Integer = img.Width + 10
            ' A 200 by 30 image, for example, gives 210 by 40, which the check below raises to 210
            ' by 50.
            Dim height As Integer = img.Height + 10
            img.Dispose()

            If height < 50 Then
                height = 50
            End If

            e.ToolTipSize = New Size(width, height)

        Catch ex As Exception
            ' Any failure, such as a Tag with no matching resource, cancels the tooltip instead of
            ' showing it.
            e.Cancel = True
        End Try

    End Sub

    ''' <summary>
    ''' Shared by both parameter grids.
    ''' </summary>
    Private Sub dgvRetention_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvRetention.CellBeginEdit, dgvConductivity.CellBeginEdit
        ' No edit starts while DisplaySelectModel fills the grids (see blnFillingParameterGrids).
        If blnFillingParameterGrids Then e.Cancel = True : Exit Sub

        ' edit conditions: Without If statement Cannot enter value if Parameter checkbox is set
        ' ------------------
        If e.ColumnIndex = 2 And (CType(sender, DataGridView).Rows(e.RowIndex).Cells(0).Value = 1 Or CType(sender, DataGridView).Rows(e.RowIndex).Cells(0).Value = True) Then
            ' Typing in the value column of a parameter marked for fitting unchecks its fit flag,
            ' so entering a value turns it into a fixed parameter; the flag is compared with both
            ' 1 and True because the cell may hold either.
            CType(sender, DataGridView).Rows(e.RowIndex).Cells(0).Value = False
        End If
    End Sub

    Private Sub dgvConductivity_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvConductivity.CellClick, dgvRetention.CellClick
    End Sub

    ''' <summary>
    ''' Commits dgvConductivity's pending edit as soon as its current cell becomes dirty, so a
    ''' check-box toggle takes effect at once rather than when the cell is left.
    ''' </summary>
    Private Sub dgvConductivity_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvConductivity.CurrentCellDirtyStateChanged, dgvRetention.CurrentCellDirtyStateChanged
        If dgvConductivity.IsCurrentCellDirty Then
            dgvConductivity.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    ''' <summary>
    ''' Keeps the value column in step with the fit flag. An unchecked row with an empty value gets
    ''' the value held in column 0's Tag, and a checked row with a value is blanked, as
    ''' DisplaySelectModel shows fitted parameters.
    ''' </summary>
    Private Sub dgvConductivity_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvConductivity.CellContentClick, dgvConductivity.CellContentDoubleClick, dgvRetention.CellContentClick, dgvRetention.CellContentDoubleClick

        If e.ColumnIndex = 0 Then

            ' EndEdit runs first, so Cells(0).Value holds the toggled state rather than the state
            ' before the click.
            CType(sender, DataGridView).EndEdit()
            If CType(sender, DataGridView).Rows(e.RowIndex).Cells(0).Value = False AndAlso CType(sender, DataGridView).Rows(e.RowIndex).Cells(2).Value = "" Then
                CType(sender, DataGridView).Rows(e.RowIndex).Cells(2).Value = CType(sender, DataGridView).Rows(e.RowIndex).Cells(0).Tag
                CType(sender, DataGridView).RefreshEdit()
            ElseIf CType(sender, DataGridView).Rows(e.RowIndex).Cells(0).Value = True AndAlso CStr(CType(sender, DataGridView).Rows(e.RowIndex).Cells(2).Value) <> "" Then
                CType(sender, DataGridView).Rows(e.RowIndex).Cells(2).Value = ""
                CType(sender, DataGridView).RefreshEdit()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Attaches the numeric key filter only to editors of columns 2 to 4 (value, min, max). The
    ''' handlers are removed first because the editing TextBox can be reused across cells; without
    ''' that they would stack up or stay on text columns.
    ''' </summary>
    Private Sub dgvRetention_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvRetention.EditingControlShowing, dgvConductivity.EditingControlShowing
        Dim dgv As DataGridView = CType(sender, DataGridView)
        Dim tb As TextBox = TryCast(e.Control, TextBox)
        If tb IsNot Nothing Then
            RemoveHandler tb.KeyPress, AddressOf TextBox_KeyPress
            RemoveHandler tb.TextChanged, AddressOf Textbox_TextChanged
            If dgv.CurrentCell IsNot Nothing AndAlso (dgv.CurrentCell.ColumnIndex = 2 Or dgv.CurrentCell.ColumnIndex = 3 Or dgv.CurrentCell.ColumnIndex = 4) Then
                AddHandler tb.KeyPress, AddressOf TextBox_KeyPress
                AddHandler tb.TextChanged, AddressOf Textbox_TextChanged
            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepts digits, backspace (code 8) and the current culture's decimal separator, the
    ''' separator at most once; every other key, including minus, is swallowed. Asc compares only
    ''' the separator's first character, so with a German culture "," is accepted once and "." is
    ''' rejected.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If Char.IsDigit(e.KeyChar) Or Asc(e.KeyChar) = 8 Or Asc(e.KeyChar) = Asc(Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator) Then
            If Asc(e.KeyChar) = Asc(Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator) Then
                If CType(sender, TextBox).Text.Contains(Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator) Then 'Accept Only One Dot!!!
                    e.Handled = True
                Else
                    e.Handled = False
                End If
            End If
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub Textbox_TextChanged(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' After a change to a fit flag (column 0) or a fixed value (column 2) in either grid, both
    ''' grids show the bound columns 3 and 4 again instead of 5 and 6, the active data object's fit
    ''' is reset and its charts are redrawn. Nothing happens while the grids are being filled.
    ''' </summary>
    Private Sub dgvRetention_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvRetention.CellEndEdit, dgvConductivity.CellEndEdit
        If blnFillingParameterGrids Then Exit Sub

        Dim hdib As HypropDataBase

        If e.ColumnIndex = 2 Or e.ColumnIndex = 0 Then 'Reset the min and max values
            dgvRetention.Columns(5).Visible = False
            dgvRetention.Columns(6).Visible = False
            dgvRetention.Columns(3).Visible = True  'Min
            dgvRetention.Columns(4).Visible = True  'Max
            dgvConductivity.Columns(5).Visible = False
            dgvConductivity.Columns(6).Visible = False
            dgvConductivity.Columns(3).Visible = True
            dgvConductivity.Columns(4).Visible = True

            If hd IsNot Nothing Then
                hdib = hd
            ElseIf hdi IsNot Nothing Then
                hdib = hdi
            ElseIf fit IsNot Nothing Then
                hdib = fit
            End If

            hdib.ResetData_Fitting()
            Fitting_RefreshCharts(hdib)

        End If

    End Sub


    ''' <summary>
    ''' Opens the further-parameters dialog for the active data object, and returns at once if none
    ''' exists. On OK, the out-of-date step runs and then fixed rows get back the flags and values
    ''' saved after the dialog closed. The menu entry is then shown regular or bold depending on
    ''' whether the settings are the defaults.
    ''' </summary>
    Private Sub cmdOptimizationparameterFitting_Click(sender As Object, e As EventArgs) Handles mnuOptimizationparameterFitting.Click, mnuOptimizationparameterFitting2.Click
        Dim frm As frmFurtherParameters

        Dim hdib As HypropDataBase
        If hd IsNot Nothing Then
            hdib = hd
        ElseIf hdi IsNot Nothing Then
            hdib = hdi
        ElseIf fit IsNot Nothing Then
            hdib = fit
        Else
            Exit Sub
        End If

        Dim blnOldFit As Boolean

        frm = New frmFurtherParameters(hdib, "Fitting")
        frm.ShowDialog()

        Dim btemp_Retention(dgvRetention.Rows.Count - 1) As Boolean
        Dim dtemp_Retention_Value(dgvRetention.Rows.Count - 1) As Double

        Dim btemp_Conductivity(dgvConductivity.Rows.Count - 1) As Boolean
        Dim dtemp_Conductivity_Value(dgvConductivity.Rows.Count - 1) As Double

        For Each xrowR As DataGridViewRow In dgvRetention.Rows
            btemp_Retention(xrowR.Index) = CBool(xrowR.Cells(0).Value)
            ' A non-numeric cell, such as the "" of a fitted parameter, leaves 0 in the array.
            If IsNumeric(xrowR.Cells(2).Value) Then dtemp_Retention_Value(xrowR.Index) = xrowR.Cells(2).Value
        Next

        For Each xrowR As DataGridViewRow In dgvConductivity.Rows
            btemp_Conductivity(xrowR.Index) = CBool(xrowR.Cells(0).Value)
            If IsNumeric(xrowR.Cells(2).Value) Then dtemp_Conductivity_Value(xrowR.Index) = xrowR.Cells(2).Value
        Next

        If fit IsNot Nothing Then 'Fitting Tool not Evaluation tool
            ' Records whether wk was nonzero before the out-of-date step, for the comparison made
            ' after it.
            blnOldFit = fit.wk <> 0
        Else
            blnOldFit = hdib.wk <> 0
        End If

        If frm.DialogResult = DialogResult.OK Then

            Dim blnFittingOutOfDate As Boolean = False
            If fit IsNot Nothing Then 'Fitting Tool not Evaluation tool
                Fitting_OutOfDate(fit)
                ' wk turning zero or nonzero marks the fit as out of date. In that case the
                ' conductivity rows are not restored below.
                If blnOldFit <> (fit.wk <> 0) Then blnFittingOutOfDate = True
            Else
                ' HypropData goes through Evaluation_OutOfDate and HypropDataIteration through
                ' Fitting_OutOfDate; any other type is only checked for a change of wk.
                If TypeOf hdib Is HypropData Then
                    Evaluation_OutOfDate(hdib)
                ElseIf TypeOf hdib Is HypropDataIteration Then
                    Fitting_OutOfDate(hdib)
                End If
                If blnOldFit <> (hdib.wk <> 0) Then blnFittingOutOfDate = True
            End If

            For Each xrowR As DataGridViewRow In dgvRetention.Rows
                ' Only rows that were fixed (unchecked) get their flag and value back; fitted rows
                ' keep what the out-of-date step left. A fixed row holding 0.45 is restored to
                ' False and 0.45.
                If Not btemp_Retention(xrowR.Index) Then
                    xrowR.Cells(0).Value = btemp_Retention(xrowR.Index)
                    xrowR.Cells(2).Value = dtemp_Retention_Value(xrowR.Index)
                End If
            Next

            For Each xrowR As DataGridViewRow In dgvConductivity.Rows
                If Not btemp_Conductivity(xrowR.Index) AndAlso Not blnFittingOutOfDate Then
                    xrowR.Cells(0).Value = btemp_Conductivity(xrowR.Index)
                    xrowR.Cells(2).Value = dtemp_Conductivity_Value(xrowR.Index)
                End If
            Next

        End If
        frm.Dispose()

        ' Default settings show the entry in regular type, changed settings in bold, each with its
        ' own text spacing.
        If hdib.IsOptimizationparameterFittingDefault Then
            mnuOptimizationparameterFitting2.Font = New Font(mnuOptimizationparameterFitting2.Font, FontStyle.Regular)
            mnuOptimizationparameterFitting2.Text = "        Optimization         Parameters"
        Else
            mnuOptimizationparameterFitting2.Font = New Font(mnuOptimizationparameterFitting2.Font, FontStyle.Bold)
            mnuOptimizationparameterFitting2.Text = "      Optimization     Parameters"
        End If

        Me.ResumeLayout()
    End Sub


    ''' <summary>
    ''' Opens the correlation matrix dialog for the data object picked in the order hd, hdi, fit,
    ''' but only when its OUTKORR holds data; otherwise a NoDataAvailable message is shown.
    ''' </summary>
    Private Sub cmdCorrelationMatrix_Click(sender As Object, e As EventArgs) Handles cmdCorrelationMatrix.Click
        Dim frm As frmCorrelationMatrix

        Dim hdib As HypropDataBase
        If hd IsNot Nothing Then
            hdib = hd
        ElseIf hdi IsNot Nothing Then
            hdib = hdi
        ElseIf fit IsNot Nothing Then
            hdib = fit
        End If

        If hdib.OUTKORR IsNot Nothing Then
            frm = New frmCorrelationMatrix(hdib)
            frm.ShowDialog()
            frm.Dispose()
        Else
            MsgBox(My.Resources.NoDataAvailable, MsgBoxStyle.OkOnly & MsgBoxStyle.Critical, Nothing)
        End If
    End Sub


End Class
