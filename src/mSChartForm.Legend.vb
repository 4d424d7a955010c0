' Drives the legend of the chart window, where twelve check boxes show or hide chart series and
' keep a matching set of radio buttons in step. Six check boxes belong to the actual curves and
' six to the stored "previous" curves. A curve title held in a label selects one of ten series, 0
' to 9, and the stored copy of the same curve is the series at that index plus 10. Saving copies
' the current curve data into the _Prev arrays, redraws it as background in every open window with
' the same title, and records this in the shared thisIsTheFirstChart and
' previousChartStoredInMemory flags. The release button turns that background on or off in one
' window, and the Load handler reads the flags so that windows opened afterwards start in the
' recorded state.
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class mSChartForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One handler serves all twelve check boxes. It works out from the sender's name whether the
    ''' box is in the actual row or the previous row and which of the six slots it fills, then maps
    ''' that slot's title to a series. For example, unticking previous_CheckBox4 while actual_Label4
    ''' reads "20 Log GRef" gives slot 4 and series index 4. Series 14 is then hidden and
    ''' previous_RadioButton4 is disabled.
    ''' </summary>
    Private Sub viewCurveCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles actual_CheckBox1.CheckedChanged, actual_CheckBox2.CheckedChanged, actual_CheckBox3.CheckedChanged, actual_CheckBox4.CheckedChanged, actual_CheckBox5.CheckedChanged, actual_CheckBox6.CheckedChanged, previous_CheckBox2.CheckedChanged, previous_CheckBox3.CheckedChanged, previous_CheckBox4.CheckedChanged, previous_CheckBox5.CheckedChanged, previous_CheckBox1.CheckedChanged, previous_CheckBox6.CheckedChanged
        ' The sender is converted implicitly, and everything below depends on each handled box
        ' being named "actual_CheckBoxN" or "previous_CheckBoxN" with a single digit N.
        Dim myCheckBox As CheckBox = sender
        Dim myLabelText As String = ""
        Dim myLabelIndex As Integer
        Dim seriesIndex As Integer = -1
        Dim actualORprevious As Boolean
        If myCheckBox.Name <> "" And myCheckBox IsNot Nothing Then

            actualORprevious = myCheckBox.Name.Substring(0, 1).Equals("a")    ' if TRUE than is a actual curve - if false then is a previous curve

            If actualORprevious = True Then
                ' "actual_CheckBox" is fifteen characters long, so the slot digit sits at position
                ' 15. The one-character string is converted implicitly to Integer.
                myLabelIndex = myCheckBox.Name.Substring(15, 1)
            Else
                ' "previous_CheckBox" is seventeen characters long, which puts the digit at
                ' position 17.
                myLabelIndex = myCheckBox.Name.Substring(17, 1)
            End If

            ' Both rows read their title from the actual_Label of the same slot, so a previous box
            ' always follows the curve shown in that slot of the actual row.
            Select Case myLabelIndex
                Case 1
                    myLabelText = actual_Label1.Text
                Case 2
                    myLabelText = actual_Label2.Text
                Case 3
                    myLabelText = actual_Label3.Text
                Case 4
                    myLabelText = actual_Label4.Text
                Case 5
                    myLabelText = actual_Label5.Text
                Case 6
                    myLabelText = actual_Label6.Text
            End Select

            ' The titles must match exactly, including case and spacing. Any other text leaves
            ' seriesIndex at -1. The same ten-entry table is repeated in the release, save and
            ' Load handlers, so a new title has to be added in all four places.
            Select Case myLabelText

                Case "Filter Transfer"
                    seriesIndex = 0
                Case "PLL Closed Loop Response"
                    seriesIndex = 1
                Case "PLL Phase Margin"
                    seriesIndex = 2
                Case "20 Log Gvco"
                    seriesIndex = 3
                Case "20 Log GRef"
                    seriesIndex = 4
                Case "20 Log Gdet"
                    seriesIndex = 5
                Case "20 Log Gin"
                    seriesIndex = 6
                Case "20 Log Gfdn"
                    seriesIndex = 7
                Case "20 Log Gfdp"
                    seriesIndex = 8
                Case "PLL Open Loop Response"
                    seriesIndex = 9

            End Select

            ' For an unrecognised title nothing happens at all, not even the recount below.
            If seriesIndex <> -1 Then

                ' CheckedChanged fires after the state has changed, so the recount sees the new
                ' total. If only one box is left ticked, that box is disabled so the last curve
                ' cannot be hidden from the legend.
                countCheckedCheckBoxes()

                If (actualORprevious = True) Then
                    ' Ticking a box shows its series and lets its radio button be selected again.
                    If myCheckBox.CheckState = CheckState.Checked Then
                        Me.mSChart.Series(seriesIndex).Enabled = True
                        Select Case myLabelIndex
                            Case 1
                                actual_RadioButton1.Enabled = True
                            Case 2
                                actual_RadioButton2.Enabled = True
                            Case 3
                                actual_RadioButton3.Enabled = True
                            Case 4
                                actual_RadioButton4.Enabled = True
                            Case 5
                                actual_RadioButton5.Enabled = True
                            Case 6
                                actual_RadioButton6.Enabled = True
                        End Select
                    Else

                        ' When a box is cleared, its series is hidden first. If the slot's radio
                        ' button was the selected one, the selection is moved elsewhere before the
                        ' button is disabled. This box is already unticked, so
                        ' changeRadioButtonToTheNearest passes over it and picks the first ticked
                        ' box in its own search order.
                        Me.mSChart.Series(seriesIndex).Enabled = False
                        Select Case myLabelIndex
                            Case 1
                                If (actual_RadioButton1.Checked = True) Then
                                    actual_RadioButton1.Checked = False
                                    changeRadioButtonToTheNearest()
                                End If

                                actual_RadioButton1.Enabled = False
                            Case 2
                                If (actual_RadioButton2.Checked = True) Then
                                    actual_RadioButton2.Checked = False
                                    changeRadioButtonToTheNearest()
                                End If

                                actual_RadioButton2.Enabled = False
                            Case 3
                                If (actual_RadioButton3.Checked = True) Then
                                    actual_RadioButton3.Checked = False
                                    changeRadioButtonToTheNearest()
                                End If

                                actual_RadioButton3.Enabled = False
                            Case 4
                                If (actual_RadioButton4.Checked = True) Then
                                    actual_RadioButton4.Checked = False
                                    changeRadioButtonToTheNearest()
                                End If


                                actual_RadioButton4.Enabled = False
                            Case 5
                                If (actual_RadioButton5.Checked = True) Then
                                    actual_RadioButton5.Checked = False
                                    changeRadioButtonToTheNearest()
                                End If
                                actual_RadioButton5.Enabled = False
                            Case 6
                                If (actual_RadioButton6.Checked = True) Then
                                    actual_RadioButton6.Checked = False
                                    changeRadioButtonToTheNearest()

                                End If
                                actual_RadioButton6.Enabled = False
                        End Select
                    End If
                Else
                    If myCheckBox.CheckState = CheckState.Checked Then
                        ' The previous row uses the same title mapping shifted by ten, so series
                        ' 10 to 19 mirror series 0 to 9.
                        Me.mSChart.Series(seriesIndex + 10).Enabled = True
                        Select Case myLabelIndex
                            Case 1
                                previous_RadioButton1.Enabled = True
                            Case 2
                                previous_RadioButton2.Enabled = True
                            Case 3
                                previous_RadioButton3.Enabled = True
                            Case 4
                                previous_RadioButton4.Enabled = True
                            Case 5
                                previous_RadioButton5.Enabled = True
                            Case 6
                                previous_RadioButton6.Enabled = True
                        End Select


                    Else

                        ' Clearing a previous box follows the actual branch: it hides series index
                        ' plus 10, moves the radio selection away if it was on this slot, then
                        ' disables the slot's radio button.
                        Me.mSChart.Series(seriesIndex + 10).Enabled = False

                        Select Case myLabelIndex
                            Case 1
                                If (previous_RadioButton1.Checked = True) Then
                                    previous_RadioButton1.Checked = False
                                    changeRadioButtonToTheNearest()
                                End If
                                previous_RadioButton1.Enabled = False
                            Case 2
                                If (previous_RadioButton2.Checked = True) Then
                                    previous_RadioButton2.Checked = False
                                    changeRadioButtonToTheNearest()
                                End If
                                previous_RadioButton2.Enabled = False
                            Case 3
                                If (previous_RadioButton3.Checked = True) Then
                                    previous_RadioButton3.Checked = False
                                    changeRadioButtonToTheNearest()
                                End If
                                previous_RadioButton3.Enabled = False
                            Case 4
                                If (previous_RadioButton4.Checked = True) Then
                                    previous_RadioButton4.Checked = False
                                    changeRadioButtonToTheNearest()
                                End If
                                previous_RadioButton4.Enabled = False
                            Case 5
                                If (previous_RadioButton5.Checked = True) Then
                                    previous_RadioButton5.Checked = False
                                    changeRadioButtonToTheNearest()
                                End If
                                previous_RadioButton5.Enabled = False
                            Case 6
                                If (previous_RadioButton6.Checked = True) Then
                                    previous_RadioButton6.Checked = False
                                    changeRadioButtonToTheNearest()
                                End If
                                previous_RadioButton6.Enabled = False
                        End Select
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Counts the ticked boxes in both rows, whether or not they are visible, and uses the total to
    ''' lock or unlock them. With exactly one box ticked, that box is disabled so it cannot be
    ''' unticked. With any other total, zero included, every disabled box is enabled again. It is
    ''' called from the Load handler and after each recognised check box change.
    ''' </summary>
    Public Sub countCheckedCheckBoxes()
        Dim counter As Integer = 0
        If actual_CheckBox1.Checked = True Then
            counter += 1
        End If
        If actual_CheckBox2.Checked = True Then
            counter += 1
        End If
        If actual_CheckBox3.Checked = True Then
            counter += 1
        End If
        If actual_CheckBox4.Checked = True Then
            counter += 1
        End If
        If actual_CheckBox5.Checked = True Then
            counter += 1
        End If
        If actual_CheckBox6.Checked = True Then
            counter += 1
        End If
        If previous_CheckBox1.Checked = True Then
            counter += 1
        End If
        If previous_CheckBox2.Checked = True Then
            counter += 1
        End If
        If previous_CheckBox3.Checked = True Then
            counter += 1
        End If
        If previous_CheckBox4.Checked = True Then
            counter += 1
        End If
        If previous_CheckBox5.Checked = True Then
            counter += 1
        End If
        If previous_CheckBox6.Checked = True Then
            counter += 1
        End If


        ' When counter is 1, exactly one of these tests can pass, so only the last ticked box is
        ' disabled.
        If counter = 1 Then
            If (actual_CheckBox1.Checked = True) Then
                actual_CheckBox1.Enabled = False
            End If
            If (actual_CheckBox2.Checked = True) Then
                actual_CheckBox2.Enabled = False
            End If
            If (actual_CheckBox3.Checked = True) Then
                actual_CheckBox3.Enabled = False
            End If
            If (actual_CheckBox4.Checked = True) Then
                actual_CheckBox4.Enabled = False
            End If
            If (actual_CheckBox5.Checked = True) Then
                actual_CheckBox5.Enabled = False
            End If
            If (actual_CheckBox6.Checked = True) Then
                actual_CheckBox6.Enabled = False
            End If
            If (previous_CheckBox1.Checked = True) Then
                previous_CheckBox1.Enabled = False
            End If
            If (previous_CheckBox2.Checked = True) Then
                previous_CheckBox2.Enabled = False
            End If
            If (previous_CheckBox3.Checked = True) Then
                previous_CheckBox3.Enabled = False
            End If
            If (previous_CheckBox4.Checked = True) Then
                previous_CheckBox4.Enabled = False
            End If
            If (previous_CheckBox5.Checked = True) Then
                previous_CheckBox5.Enabled = False
            End If
            If (previous_CheckBox6.Checked = True) Then
                previous_CheckBox6.Enabled = False
            End If

        Else
            ' As soon as a second box is ticked, a box that was locked earlier becomes usable
            ' again.
            If (actual_CheckBox1.Enabled = False) Then
                actual_CheckBox1.Enabled = True
            End If
            If (actual_CheckBox2.Enabled = False) Then
                actual_CheckBox2.Enabled = True
            End If
            If (actual_CheckBox3.Enabled = False) Then
                actual_CheckBox3.Enabled = True
            End If
            If (actual_CheckBox4.Enabled = False) Then
                actual_CheckBox4.Enabled = True
            End If
            If (actual_CheckBox5.Enabled = False) Then
                actual_CheckBox5.Enabled = True
            End If
            If (actual_CheckBox6.Enabled = False) Then
                actual_CheckBox6.Enabled = True
            End If
            If (previous_CheckBox1.Enabled = False) Then
                previous_CheckBox1.Enabled = True
            End If
            If (previous_CheckBox2.Enabled = False) Then
                previous_CheckBox2.Enabled = True
            End If
            If (previous_CheckBox3.Enabled = False) Then
                previous_CheckBox3.Enabled = True
            End If
            If (previous_CheckBox4.Enabled = False) Then
                previous_CheckBox4.Enabled = True
            End If
            If (previous_CheckBox5.Enabled = False) Then
                previous_CheckBox5.Enabled = True
            End If
            If (previous_CheckBox6.Enabled = False) Then
                previous_CheckBox6.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selects the radio button of the first ticked check box, searching actual boxes 1 to 6 and
    ''' then previous boxes 1 to 6. For example, with actual_CheckBox1 unticked and both
    ''' actual_CheckBox3 and previous_CheckBox2 ticked, actual_RadioButton3 is chosen. If no box is
    ''' ticked, no radio button is changed.
    ''' </summary>
    Public Sub changeRadioButtonToTheNearest()
        If (Me.actual_CheckBox1.Checked = True) Then
            actual_RadioButton1.Checked = True
        Else
            If (Me.actual_CheckBox2.Checked = True) Then
                actual_RadioButton2.Checked = True
            Else
                If (Me.actual_CheckBox3.Checked = True) Then
                    actual_RadioButton3.Checked = True
                Else
                    If (Me.actual_CheckBox4.Checked = True) Then
                        actual_RadioButton4.Checked = True
                    Else
                        If (Me.actual_CheckBox5.Checked = True) Then
                            actual_RadioButton5.Checked = True
                        Else
                            If (Me.actual_CheckBox6.Checked = True) Then
                                actual_RadioButton6.Checked = True
                            Else
                                If (Me.previous_CheckBox1.Checked = True) Then
                                    previous_RadioButton1.Checked = True
                                Else
                                    If (Me.previous_CheckBox2.Checked = True) Then
                                        previous_RadioButton2.Checked = True
                                    Else
                                        If (Me.previous_CheckBox3.Checked = True) Then
                                            previous_RadioButton3.Checked = True
                                        Else
                                            If (Me.previous_CheckBox4.Checked = True) Then
                                                previous_RadioButton4.Checked = True
                                            Else
                                                If (Me.previous_CheckBox5.Checked = True) Then
                                                    previous_RadioButton5.Checked = True
                                                Else
                                                    If (Me.previous_CheckBox6.Checked = True) Then
                                                        previous_RadioButton6.Checked = True
                                                    End If

                                                End If


                                            End If

                                        End If
                                    End If

                                End If

                            End If

                        End If

                    End If

                End If

            End If

        End If
    End Sub


    ''' <summary>
    ''' Shows or hides the background curve in this window only. The choice is kept in the shared
    ''' previousChartStoredInMemory flags, which windows opened later read in their Load handler.
    ''' actual_Label1 must hold one of the ten titles; otherwise the index stays -1.
    ''' </summary>
    Private Sub releaseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles releaseButton.Click
        Dim myLabelText As String = actual_Label1.Text
        Dim myLabelIndex As Integer = -1

        Select Case myLabelText
            Case "Filter Transfer"
                myLabelIndex = 0
            Case "PLL Closed Loop Response"
                myLabelIndex = 1
            Case "PLL Phase Margin"
                myLabelIndex = 2
            Case "20 Log Gvco"
                myLabelIndex = 3
            Case "20 Log GRef"
                myLabelIndex = 4
            Case "20 Log Gdet"
                myLabelIndex = 5
            Case "20 Log Gin"
                myLabelIndex = 6
            Case "20 Log Gfdn"
                myLabelIndex = 7
            Case "20 Log Gfdp"
                myLabelIndex = 8
            Case "PLL Open Loop Response"
                myLabelIndex = 9
        End Select

        Dim checkboxAtLeastOneChecked As Boolean = False

        ' The current Enabled state of the background series decides which way the toggle goes,
        ' and the flags are then set to match the new state. For example, "20 Log Gvco" gives
        ' index 3, so series 13 is tested and flags 3 through 8 change together.
        If mSChart.Series(10 + myLabelIndex).Enabled = True Then

            ' The button text names the action the next click will perform, so it reads
            ' "Background ON" once the background is hidden.
            releaseButton.Text = "Background ON"

            previousChartStoredInMemory(myLabelIndex) = False

            ' Flags 4 to 8 follow flag 3, matching the way saveButton_Click stores those columns
            ' together with the Gvco column.
            If myLabelIndex = 3 Then    'gvco
                previousChartStoredInMemory(4) = False
                previousChartStoredInMemory(5) = False
                previousChartStoredInMemory(6) = False
                previousChartStoredInMemory(7) = False
                previousChartStoredInMemory(8) = False
            End If

            'controllo se almeno una curva è rimasta selezionata 
            checkboxAtLeastOneChecked = False
            ' A box counts only if it is both visible and ticked, so a hidden slot is ignored even
            ' when its box is ticked.
            If actual_CheckBox1.Visible And actual_CheckBox1.Checked Then
                checkboxAtLeastOneChecked = True
            Else
                If actual_CheckBox2.Visible And actual_CheckBox2.Checked Then
                    checkboxAtLeastOneChecked = True
                Else
                    If actual_CheckBox3.Visible And actual_CheckBox3.Checked Then
                        checkboxAtLeastOneChecked = True
                    Else
                        If actual_CheckBox4.Visible And actual_CheckBox4.Checked Then
                            checkboxAtLeastOneChecked = True
                        Else
                            If actual_CheckBox5.Visible And actual_CheckBox5.Checked Then
                                checkboxAtLeastOneChecked = True
                            Else
                                If actual_CheckBox6.Visible And actual_CheckBox6.Checked Then
                                    checkboxAtLeastOneChecked = True
                                Else
                                    checkboxAtLeastOneChecked = False
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            ' When no visible actual curve is ticked, slot 1 is ticked and selected before the
            ' background goes away. Setting Checked raises viewCurveCheckBox_CheckedChanged, which
            ' shows the series for that title and enables actual_RadioButton1 before it is checked
            ' here.
            If Not checkboxAtLeastOneChecked Then
                actual_CheckBox1.Checked = True
                actual_RadioButton1.Checked = True
            End If
            ' The previous-row group box is hidden together with the background series.
            mSChart.Series(10 + myLabelIndex).Enabled = False
            previousGroupBox.Visible = False
        Else
            releaseButton.Text = "Background OFF"
            'save in memory
            previousChartStoredInMemory(myLabelIndex) = True

            If myLabelIndex = 3 Then
                previousChartStoredInMemory(4) = True
                previousChartStoredInMemory(5) = True
                previousChartStoredInMemory(6) = True
                previousChartStoredInMemory(7) = True
                previousChartStoredInMemory(8) = True
            End If

            ' Turning the background on also brings the previous-row group box back into view.
            mSChart.Series(10 + myLabelIndex).Enabled = True
            previousGroupBox.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Stores the curve whose title is in actual_Label1 as the background for that title. First the
    ''' matching columns of gGraphArrayX and gGraphArrayY are copied into the _Prev arrays. Then
    ''' every window in myCharts with the same title is redrawn, and finally the shared flags are
    ''' set for windows opened later.
    ''' </summary>
    Private Sub saveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveButton.Click
        Dim myLabelText As String = actual_Label1.Text
        Dim myLabelIndex As Integer = -1
        Dim i As Long
        Dim j As Integer

        Select Case myLabelText
            Case "Filter Transfer"
                myLabelIndex = 0
            Case "PLL Closed Loop Response"
                myLabelIndex = 1
            Case "PLL Phase Margin"
                myLabelIndex = 2
            Case "20 Log Gvco"
                myLabelIndex = 3
            Case "20 Log GRef"
                myLabelIndex = 4
            Case "20 Log Gdet"
                myLabelIndex = 5
            Case "20 Log Gin"
                myLabelIndex = 6
            Case "20 Log Gfdn"
                myLabelIndex = 7
            Case "20 Log Gfdp"
                myLabelIndex = 8
            Case "PLL Open Loop Response"
                myLabelIndex = 9
        End Select

        ' Rows 0 to gMAX_GI_INDEX of the title's column are copied. For "20 Log Gvco" (column 3),
        ' columns 4 to 8 are copied with it.
        For j = 0 To gMAX_GI_INDEX
            gGraphArrayX_Prev(j, myLabelIndex) = gGraphArrayX(j, myLabelIndex)
            gGraphArrayY_Prev(j, myLabelIndex) = gGraphArrayY(j, myLabelIndex)
            If myLabelIndex = 3 Then    'gvco
                gGraphArrayX_Prev(j, 4) = gGraphArrayX(j, 4)
                gGraphArrayY_Prev(j, 4) = gGraphArrayY(j, 4)

                gGraphArrayX_Prev(j, 5) = gGraphArrayX(j, 5)
                gGraphArrayY_Prev(j, 5) = gGraphArrayY(j, 5)

                gGraphArrayX_Prev(j, 6) = gGraphArrayX(j, 6)
                gGraphArrayY_Prev(j, 6) = gGraphArrayY(j, 6)

                gGraphArrayX_Prev(j, 7) = gGraphArrayX(j, 7)
                gGraphArrayY_Prev(j, 7) = gGraphArrayY(j, 7)

                gGraphArrayX_Prev(j, 8) = gGraphArrayX(j, 8)
                gGraphArrayY_Prev(j, 8) = gGraphArrayY(j, 8)
            End If
        Next

        ' All twenty window slots are scanned. Empty slots are skipped, and only windows whose
        ' first label holds the same title are changed.
        For j = 0 To 19
            If myCharts(j) IsNot Nothing Then
                Dim myMatch As Boolean = (myLabelText = myCharts(j).actual_Label1.Text)
                If myMatch Then

                    ' Clearing the series first means the new background replaces the old points
                    ' instead of being added to them. The points are rebuilt from the _Prev arrays
                    ' over rows 0 to gGraphArrayMaxIndex, while the copy loop above uses
                    ' gMAX_GI_INDEX. For Gvco only series 13 is refilled here; columns 4 to 8 are
                    ' only copied and flagged.
                    myCharts(j).mSChart.Series(myLabelIndex + 10).Points.Clear()

                    For i = 0 To gGraphArrayMaxIndex
                        myCharts(j).mSChart.Series(myLabelIndex + 10).Points.AddXY(gGraphArrayX_Prev(i, myLabelIndex), gGraphArrayY_Prev(i, myLabelIndex))
                    Next

                    myCharts(j).previousGroupBox.Visible = True
                    myCharts(j).memoryCheckBox.Checked = True

                    ''''''''inizializzo il legend
                    initializeLegend(False, myCharts(j).chartWindowIndex, myLabelIndex)

                    ' The background series is named from this column's gGraphArrayY_Heading with
                    ' "Prev" appended, after initializeLegend has run for that window.
                    myCharts(j).mSChart.Series(myLabelIndex + 10).Name = gGraphArrayY_Heading(myLabelIndex) & "Prev"
                    myCharts(j).mSChart.Series(myLabelIndex + 10).Enabled = True

                    ' The background is now showing, so the release button is enabled and labelled
                    ' to turn it off.
                    myCharts(j).releaseButton.Enabled = True
                    myCharts(j).releaseButton.Text = "Background OFF"
                    myCharts(j).previousGroupBox.Visible = True

                    ' Invalidate makes the chart control repaint with the new points.
                    myCharts(j).mSChart.Invalidate()
                End If
            End If
        Next

        ' These shared flags are what mSChartForm_Load reads in windows opened afterwards. For
        ' Gvco the five related titles are marked as well.
        thisIsTheFirstChart(myLabelIndex) = False
        previousChartStoredInMemory(myLabelIndex) = True
        If myLabelIndex = 3 Then
            thisIsTheFirstChart(4) = False
            thisIsTheFirstChart(5) = False
            thisIsTheFirstChart(6) = False
            thisIsTheFirstChart(7) = False
            thisIsTheFirstChart(8) = False
            previousChartStoredInMemory(4) = True
            previousChartStoredInMemory(5) = True
            previousChartStoredInMemory(6) = True
            previousChartStoredInMemory(7) = True
            previousChartStoredInMemory(8) = True
        End If

    End Sub

    Private Sub mSChartForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The recount runs first, so a window that opens with a single curve ticked has that box
        ' locked straight away.
        countCheckedCheckBoxes()

        Dim myLabelText As String = actual_Label1.Text
        Dim myLabelIndex As Integer = -1

        Select Case myLabelText
            Case "Filter Transfer"
                myLabelIndex = 0
            Case "PLL Closed Loop Response"
                myLabelIndex = 1
            Case "PLL Phase Margin"
                myLabelIndex = 2
            Case "20 Log Gvco"
                myLabelIndex = 3
            Case "20 Log GRef"
                myLabelIndex = 4
            Case "20 Log Gdet"
                myLabelIndex = 5
            Case "20 Log Gin"
                myLabelIndex = 6
            Case "20 Log Gfdn"
                myLabelIndex = 7
            Case "20 Log Gfdp"
                myLabelIndex = 8
            Case "PLL Open Loop Response"
                myLabelIndex = 9
        End Select

        ' saveButton_Click sets this flag to False. Until a save has happened for this title, the
        ' window keeps its default memory and release controls. actual_Label1 must hold one of the
        ' ten titles, because the lookup is made with whatever index the table produced.
        If thisIsTheFirstChart(myLabelIndex) = False Then

            memoryCheckBox.Checked = True
            releaseButton.Enabled = True
            ' The release button text and the group box follow the last save or release click
            ' recorded for this title, in whichever window it happened.
            If previousChartStoredInMemory(myLabelIndex) = True Then
                releaseButton.Text = "Background OFF"
                previousGroupBox.Visible = True
            Else
                releaseButton.Text = "Background ON"
                previousGroupBox.Visible = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Series 20 comes after the ten actual series and their ten previous copies. This box turns it
    ''' on or off directly, with no title mapping and no recount.
    ''' </summary>
    Private Sub curve3_CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles curve3_CheckBox.CheckedChanged
        If curve3_CheckBox.Checked Then
            mSChart.Series(20).Enabled = True
        Else

            mSChart.Series(20).Enabled = False
        End If
    End Sub


End Class
