' Drives the chart's data cursor: the user picks a curve with paired radio buttons, the chart
' cursor snaps to a sample of that curve on mouse release, and the sample's coordinates appear in
' text boxes that ignore typing. The radio buttons set functionCurveNo and actualCurveSelected. A
' cursor move on the X axis runs SetPosition, which calls getCursorLatch to turn the position into
' arrayIndex and graphIndex. MouseUp then reads those indexes from either the current or the _Prev
' arrays. The shared mouseInteraction flag makes CursorPositionChanged ignore any cursor move
' while MouseUp is writing positions from code.
Imports System.Windows.Forms.DataVisualization.Charting

Imports System.IO.File
Imports System.Math

Imports System.Drawing.Printing

Partial Public Class mSChartForm
    Inherits System.Windows.Forms.Form


    Private Sub mSChartForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Each closing lowers the shared counter by one.
        mSChartFunctions.mSChartCounter = mSChartFunctions.mSChartCounter - 1

        ' The GraphLimits menu item on mainForm is re-enabled only when the counter reaches
        ' exactly -1.
        If (mSChartFunctions.mSChartCounter = -1) Then
            mainForm.GraphLimitsToolStripMenuItem.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Every keystroke becomes Chr(0) and is marked handled, so the box shows only text set from
    ''' code. The handlers below repeat the same pattern.
    ''' </summary>
    Private Sub x_TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles x_TextBox.KeyPress

        Dim x As Short
        x = Asc(e.KeyChar)
        x = 0
        e.KeyChar = Chr(x)

        If x = 0 Then e.Handled = True
    End Sub

    Private Sub y_TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles y_TextBox.KeyPress

        Dim x As Short
        x = Asc(e.KeyChar)
        x = 0
        e.KeyChar = Chr(x)

        If x = 0 Then e.Handled = True
    End Sub


    Private Sub slope_TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim x As Short
        x = Asc(e.KeyChar)
        x = 0
        e.KeyChar = Chr(x)

        If x = 0 Then e.Handled = True
    End Sub


    Private Sub min_TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles min_TextBox.KeyPress
        Dim x As Short
        x = Asc(e.KeyChar)
        x = 0
        e.KeyChar = Chr(x)

        If x = 0 Then e.Handled = True
    End Sub

    Private Sub max_TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles max_TextBox.KeyPress
        Dim x As Short
        x = Asc(e.KeyChar)
        x = 0
        e.KeyChar = Chr(x)

        If x = 0 Then e.Handled = True
    End Sub

    Public Sub oK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles oK_Button.Click

        ' Closing raises FormClosed, which updates the shared counter.
        Me.Close()

    End Sub

    Private Sub print_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles print_Button.Click


    End Sub

    Private Sub mSChart_CursorPositionChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataVisualization.Charting.CursorEventArgs) Handles mSChart.CursorPositionChanged

        ' Only moves made while the flag is set reach SetPosition. MouseUp clears the flag while
        ' it writes cursor positions itself.
        If (mouseInteraction = True) Then
            SetPosition(e.Axis, e.NewPosition)
        End If


    End Sub


    Private Sub mSChart_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mSChart.MouseUp

        ' Cleared first so the position writes below are not taken as user moves that would
        ' recompute arrayIndex.
        mouseInteraction = False
        ' The same arrayIndex and graphIndex address the current arrays or the _Prev arrays,
        ' depending on which radio group is checked.
        If (actualCurveSelected = True) Then
            ' On a "log" scale the cursor gets mSChartFunctions.log10 of the value, the same
            ' transform getCursorLatch applies when it compares positions.
            If scaleX = "log" Then
                mSChart.ChartAreas("ChartArea").CursorX.Position = mSChartFunctions.log10(gGraphArrayX(arrayIndex, graphIndex))
            Else
                mSChart.ChartAreas("ChartArea").CursorX.Position = gGraphArrayX(arrayIndex, graphIndex)
            End If

            If scaleY = "log" Then

                mSChart.ChartAreas("ChartArea").CursorY.Position = mSChartFunctions.log10(gGraphArrayY(arrayIndex, graphIndex))
            Else
                mSChart.ChartAreas("ChartArea").CursorY.Position = gGraphArrayY(arrayIndex, graphIndex)
            End If

        Else
            If scaleX = "log" Then
                mSChart.ChartAreas("ChartArea").CursorX.Position = mSChartFunctions.log10(gGraphArrayX_Prev(arrayIndex, graphIndex))
            Else
                mSChart.ChartAreas("ChartArea").CursorX.Position = gGraphArrayX_Prev(arrayIndex, graphIndex)
            End If

            If scaleY = "log" Then
                mSChart.ChartAreas("ChartArea").CursorY.Position = mSChartFunctions.log10(gGraphArrayY_Prev(arrayIndex, graphIndex))
            Else
                mSChart.ChartAreas("ChartArea").CursorY.Position = gGraphArrayY_Prev(arrayIndex, graphIndex)

            End If
        End If


        mouseInteraction = True
        ' The text boxes always show the raw sample values, never the log10 form used for the
        ' cursor.
        x_TextBox.Text = If(actualCurveSelected, gGraphArrayX(arrayIndex, graphIndex), gGraphArrayX_Prev(arrayIndex, graphIndex)).ToString
        y_TextBox.Text = If(actualCurveSelected, gGraphArrayY(arrayIndex, graphIndex), gGraphArrayY_Prev(arrayIndex, graphIndex)).ToString
    End Sub

    Private Sub SetPosition(ByVal axis As Axis, ByVal position As Double)

        ' A NaN position leaves arrayIndex at its last value.
        If Double.IsNaN(position) Then
            Return
        End If
        ' Only X-axis moves choose the sample. The Y cursor is then placed from that sample in
        ' MouseUp.
        If axis.AxisName = AxisName.X Then
            ' graphIndex is passed ByRef, so it becomes functionCurveNo when that curve is shown.
            ' For a hidden curve, arrayIndex becomes 0 and graphIndex keeps its value.
            arrayIndex = getCursorLatch(position, graphIndex)

        End If
    End Sub

    ''' <summary>
    ''' Returns the first index from 1 up whose x value exceeds position, as log10 on a "log" axis;
    ''' index 0 is never returned, and right of the curve's last point it returns that point. With
    ''' log10 values 1, 2, 3 at indexes 1 to 3 and position 1.5, the loop stops at 2.
    ''' If the curve is hidden, returns 0 and graphNo is left unchanged.
    ''' </summary>
    Private Function getCursorLatch(ByVal position As Double, ByRef graphNo As Integer) As Integer

        If (gGraphArrayShow(functionCurveNo) = True) Then
            Dim lastElement As Long = 0
            ' The body runs before the test, so index 1 is the first one compared. VB's And
            ' evaluates both operands, but the element read is still within gGraphArrayMaxIndex.
            Do
                lastElement = lastElement + 1
            Loop While position >= If(scaleX = "log", mSChartFunctions.log10(gGraphArrayX(lastElement, functionCurveNo)), gGraphArrayX(lastElement, functionCurveNo)) And lastElement < gGraphArrayMaxIndex
            getCursorLatch = lastElement
            graphNo = functionCurveNo
        End If


    End Function

    Private Sub cursorRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles actual_RadioButton1.CheckedChanged, actual_RadioButton2.CheckedChanged, actual_RadioButton3.CheckedChanged, actual_RadioButton4.CheckedChanged, actual_RadioButton5.CheckedChanged, actual_RadioButton6.CheckedChanged, previous_RadioButton6.CheckedChanged, previous_RadioButton1.CheckedChanged, previous_RadioButton2.CheckedChanged, previous_RadioButton3.CheckedChanged, previous_RadioButton4.CheckedChanged, previous_RadioButton5.CheckedChanged
        ' The same handler serves all twelve buttons, so the sender's name identifies the group
        ' and row.
        Dim rdo As RadioButton = sender
        Dim cursorString As String = ""

        ' Unchecking the other group below raises this handler again with Checked False; this test
        ' turns those nested calls into no-ops.
        If rdo.Name <> "" And rdo.Checked = True Then

            Dim res As Integer

            If rdo.Name.Substring(0, 1).Equals("a") Then
                previous_RadioButton1.Checked = False
                previous_RadioButton2.Checked = False
                previous_RadioButton3.Checked = False
                previous_RadioButton4.Checked = False
                previous_RadioButton5.Checked = False
                previous_RadioButton6.Checked = False
                actualCurveSelected = True
                ' "actual_RadioButton" is 18 characters long, so the character at 18 is the row
                ' digit. It converts implicitly to Integer, e.g. "actual_RadioButton4" gives 4.
                res = rdo.Name.Substring(18, 1)
            Else
                actual_RadioButton1.Checked = False
                actual_RadioButton2.Checked = False
                actual_RadioButton3.Checked = False
                actual_RadioButton4.Checked = False
                actual_RadioButton5.Checked = False
                actual_RadioButton6.Checked = False
                actualCurveSelected = False
                ' "previous_RadioButton" is 20 characters long, e.g. "previous_RadioButton3" gives
                ' 3.
                res = rdo.Name.Substring(20, 1)
            End If

            ' Both groups read actual_LabelN, so a previous button takes its curve name from the
            ' label in the same row.
            Select Case (res)
                Case 1
                    cursorString = actual_Label1.Text
                Case 2
                    cursorString = actual_Label2.Text
                Case 3
                    cursorString = actual_Label3.Text
                Case 4
                    cursorString = actual_Label4.Text
                Case 5
                    cursorString = actual_Label5.Text
                Case 6
                    cursorString = actual_Label6.Text
            End Select

            ' The label text selects the curve column (0 to 9) in the graph arrays. Text not
            ' listed leaves functionCurveNo unchanged. The cursor does not move here; the choice
            ' applies at the next X cursor move.
            Select Case cursorString
                Case "Filter Transfer"
                    functionCurveNo = 0
                Case "PLL Closed Loop Response"
                    functionCurveNo = 1
                Case "PLL Phase Margin"
                    functionCurveNo = 2
                Case "20 Log Gvco"
                    functionCurveNo = 3
                Case "20 Log GRef"
                    functionCurveNo = 4
                Case "20 Log Gdet"
                    functionCurveNo = 5
                Case "20 Log Gin"
                    functionCurveNo = 6
                Case "20 Log Gfdn"
                    functionCurveNo = 7
                Case "20 Log Gfdp"
                    functionCurveNo = 8
                Case "PLL Open Loop Response"
                    functionCurveNo = 9
            End Select
        End If
    End Sub

End Class
