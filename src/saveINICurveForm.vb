''' <summary>
''' Lets the user choose how many points to keep from one series of a chart window, then copies that
''' many points plus the first into the shared thirdGraph lists, which every visible chart window
''' then draws as its third curve. The opening form sets functionNo and INI_ChartIndex before its
''' list selection fires. The selection handler shows the available point count, which the key
''' filter uses as an upper limit and the save step divides to space out the chosen points.
''' </summary>
Public Class saveINICurveForm

    ''' <summary>
    ''' Stays -1 unless the opener matches a curve name; it indexes the chart's Series collection.
    ''' </summary>
    Public functionNo As Integer = -1
    Public INI_ChartIndex As Integer

    Private Sub curves_ComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles curves_ComboBox.SelectedIndexChanged
        Me.pointsCurve_TextBox.Text = mSChartFunctions.myCharts(Me.INI_ChartIndex).mSChart.Series(functionNo).Points.Count
    End Sub

    Private Sub pointsSave_TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pointsSave_TextBox.KeyPress
        Dim keyCode As Short = Asc(e.KeyChar)
        Dim currentPos As Short = Me.pointsSave_TextBox.SelectionStart
        Dim newValue As String
        ' Only digits (codes 48-57) and backspace (8) pass; any other key becomes code 0 and is
        ' swallowed below.
        If Not (keyCode >= 48 And keyCode <= 57) And keyCode <> 8 Then
            keyCode = 0
        Else
            If keyCode <> 8 Then
                ' Builds the text as it would read with the digit inserted at the caret: with
                ' count 200, text 25 and the caret at the end, typing 0 gives 250, which exceeds
                ' 200 and is rejected.
                If currentPos = 0 Then
                    newValue = Chr(keyCode) + Me.pointsSave_TextBox.Text
                ElseIf currentPos = Me.pointsSave_TextBox.Text.Length Then
                    newValue = Me.pointsSave_TextBox.Text + Chr(keyCode)
                Else
                    newValue = Me.pointsSave_TextBox.Text.Substring(0, currentPos) & Chr(keyCode) & Me.pointsSave_TextBox.Text.Substring(currentPos, Me.pointsSave_TextBox.Text.Length - currentPos)
                End If
                If Val(newValue) > Val(Me.pointsCurve_TextBox.Text) Then
                    keyCode = 0
                End If
            End If
        End If

        e.KeyChar = Chr(keyCode)
        If keyCode = 0 Then e.Handled = True
    End Sub

    Private Sub cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancel_Button.Click
        Me.Close()
    End Sub

    Private Sub save_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles save_Button.Click
        ' Step between chosen points: 100 available and 4 requested give 25, so points 24, 49, 74
        ' and 99 are taken after point 0, ending on the last point; with 0 requested the step is
        ' infinite and only point 0 is kept.
        Dim inc As Single = (Val(Me.pointsCurve_TextBox.Text) / Val(Me.pointsSave_TextBox.Text))

        thirdGraph_X.Clear()
        thirdGraph_Y.Clear()

        ' One more than requested, because point 0 is always added before the loop.
        thirdGraph_length = Val(Me.pointsSave_TextBox.Text) + 1
        thirdGraph_X.Add(mSChartFunctions.myCharts(Me.INI_ChartIndex).mSChart.Series(functionNo).Points(0).XValue)
        thirdGraph_Y.Add(mSChartFunctions.myCharts(Me.INI_ChartIndex).mSChart.Series(functionNo).Points(0).YValues(0))
        Dim i As Integer
        For i = 1 To Val(Me.pointsSave_TextBox.Text)
            thirdGraph_X.Add(mSChartFunctions.myCharts(Me.INI_ChartIndex).mSChart.Series(functionNo).Points(Math.Round(inc * i) - 1).XValue)
            thirdGraph_Y.Add(mSChartFunctions.myCharts(Me.INI_ChartIndex).mSChart.Series(functionNo).Points(Math.Round(inc * i) - 1).YValues(0))
        Next
        mainForm.thirdGraph_CheckBox.Checked = True
        ' Copies the shared lists into Series 20 of each visible window among myCharts 0 to 19,
        ' replacing that series' earlier points, then shows and ticks the window's curve3 check
        ' box.
        For i = 0 To 19
            If Not mSChartFunctions.myCharts(i) Is Nothing Then
                If mSChartFunctions.myCharts(i).Visible Then
                    mSChartFunctions.myCharts(i).mSChart.Series(20).Points.Clear()
                    For pointIndex = 0 To thirdGraph_length - 1
                        mSChartFunctions.myCharts(i).mSChart.Series(20).Points.AddXY(thirdGraph_X(pointIndex), thirdGraph_Y(pointIndex))
                    Next
                    mSChartFunctions.myCharts(i).curve3_CheckBox.Visible = True
                    mSChartFunctions.myCharts(i).mSChart.Series(20).Enabled = True
                    mSChartFunctions.myCharts(i).curve3_CheckBox.Checked = True
                End If
            End If
        Next
        Me.Close()
    End Sub
End Class
