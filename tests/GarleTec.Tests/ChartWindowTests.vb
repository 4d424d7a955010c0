''' <summary>
''' The graph windows that the main window's Graph menu and buttons open, and their controls.
''' </summary>
Public Class ChartWindowTests

    ''' <summary>
    ''' Each of the five menu items opens its graph, and the test checks which of series 0 to 9 that
    ''' window enables, along with the window's title and the span of each enabled curve.
    ''' </summary>
    <Fact>
    Public Sub GraphMenuOpensAWindowShowingEachGraphsCurves()
        Ui.Run(Sub(form)
                   ' Each tuple holds the menu item, the indices among series 0 to 9 that the
                   ' graph must enable, and the title its window must show.
                   Dim graphs = {(form.FilterTransferToolStripMenuItem, {0}, "Filter Transfer"),
                                 (form.NoiseTransferToolStripMenuItem, {3, 4, 5, 6, 7, 8}, "Noise Transfer"),
                                 (form.ClosedLoopToolStripMenuItem, {1}, "Closed Loop"),
                                 (form.OpenLoopToolStripMenuItem, {9}, "Open Loop"),
                                 (form.PhaseMarginToolStripMenuItem, {2}, "Phase Margin")}
                   For Each graph In graphs
                       graph.Item1.PerformClick()
                       ' The last window in OpenCharts is taken as the one this click just opened,
                       ' so each pass checks the window its own click made.
                       Dim window = OpenCharts().Last()
                       Assert.Equal(graph.Item3, window.mSChart.Titles(0).Text)
                       ' Every curve of the graph runs over the graph limits, 10 Hz to 1 GHz.
                       Assert.Equal(10, window.mSChart.ChartAreas("ChartArea").AxisX.Minimum)
                       For curve = 0 To 9
                           Dim series = window.mSChart.Series(curve)
                           ' Contains on the expected indices gives the state each of the ten
                           ' series must have, so a series shown where it should be hidden fails
                           ' as surely as one hidden where it should be shown.
                           Assert.Equal(graph.Item2.Contains(curve), series.Enabled)
                           If series.Enabled Then
                               ' The sweep arrays run from index 0 to gGraphArrayMaxIndex, so a
                               ' full curve has one more point than that index.
                               Assert.Equal(CInt(gGraphArrayMaxIndex) + 1, series.Points.Count)
                               Assert.Equal(10, series.Points(0).XValue, 3)
                               ' The last point only has to lie between 0.9 and 1 GHz, so a sweep
                               ' that ends one step short of the upper limit still passes.
                               Assert.InRange(series.Points.Last().XValue, 900000000.0, 1000000000.0)
                           End If
                       Next
                   Next
                   ' No window replaces another: five clicks leave five windows open.
                   Assert.Equal(5, OpenCharts().Count)
                   ' Graph Limits stays disabled while any graph window is open; the close-all
                   ' test checks that it comes back.
                   Assert.False(form.GraphLimitsToolStripMenuItem.Enabled)
                   ' Any message after the first one fails the test.
                   Assert.Empty(Messages.Skip(1))
               End Sub)
    End Sub

    <Fact>
    Public Sub LegendCheckBoxesHideAndShowCurvesAndOneAlwaysStays()
        Ui.Run(Sub(form)
                   form.NoiseTransferToolStripMenuItem.PerformClick()
                   Dim window = OpenCharts().Last()
                   ' The six boxes are the legend rows of the Noise Transfer graph, and row k
                   ' drives series 3 + k.
                   Dim boxes = {window.actual_CheckBox1, window.actual_CheckBox2, window.actual_CheckBox3, window.actual_CheckBox4, window.actual_CheckBox5, window.actual_CheckBox6}
                   ' Unchecking rows 0 to 4 hides series 3 to 7 one at a time, which leaves series
                   ' 8 as the only curve shown.
                   For row = 0 To 4
                       boxes(row).Checked = False
                       Assert.False(window.mSChart.Series(3 + row).Enabled)
                   Next
                   Assert.True(window.mSChart.Series(8).Enabled)
                   ' With one curve left, its box is disabled, so the last curve cannot be hidden.
                   Assert.False(boxes(5).Enabled)

                   boxes(0).Checked = True
                   Assert.True(window.mSChart.Series(3).Enabled)
                   ' Once a second curve is shown again, the sixth box is enabled again.
                   Assert.True(boxes(5).Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub ClickInTheChartPutsTheCursorOnTheChosenCurve()
        Ui.Run(Sub(form)
                   form.NoiseTransferToolStripMenuItem.PerformClick()
                   Dim window = OpenCharts().Last()
                   ' The fifth radio button picks series 7 as the curve that the cursor follows.
                   window.actual_RadioButton5.Checked = True
                   ' Half the chart's width and height, in pixels, puts the click near the middle
                   ' of the plot.
                   ClickAt(window.mSChart, window.mSChart.Width \ 2, window.mSChart.Height \ 2)

                   ' Curve 7 is 20 Log Gfdn; the point is the one the cursor shows.
                   Dim point = Enumerable.Range(0, CInt(gGraphArrayMaxIndex) + 1).First(Function(k) gGraphArrayX(k, 7).ToString() = window.x_TextBox.Text)
                   Assert.Equal(gGraphArrayY(point, 7).ToString(), window.y_TextBox.Text)
                   Dim area = window.mSChart.ChartAreas("ChartArea")
                   ' The X axis is logarithmic, so log10 of the point's X is what CursorX must
                   ' hold; the Y axis is linear, so CursorY holds the value itself.
                   Assert.Equal(Math.Log10(gGraphArrayX(point, 7)), area.CursorX.Position, 4)
                   Assert.Equal(gGraphArrayY(point, 7), area.CursorY.Position, 4)
                   ' The middle of a 10 Hz to 1 GHz axis is near 100 kHz.
                   Assert.InRange(gGraphArrayX(point, 7), 30000, 300000)

                   ' On the background curve the boxes show its point, not the new curve's.
                   window.saveButton.PerformClick()
                   form.kVCO_TextBox.Text = "60M"
                   form.NoiseTransferToolStripMenuItem.PerformClick()
                   window = OpenCharts().Last()
                   ' The previous radio button picks the saved background copy of the same curve.
                   window.previous_RadioButton5.Checked = True
                   ClickAt(window.mSChart, window.mSChart.Width \ 2, window.mSChart.Height \ 2)
                   Assert.Equal(gGraphArrayY_Prev(point, 7).ToString(), window.y_TextBox.Text)
                   ' The two curves must differ at that point, or the check of the Y box above
                   ' could not tell them apart.
                   Assert.NotEqual(gGraphArrayY(point, 7), gGraphArrayY_Prev(point, 7))

                   ' Right of the last point of a sweep that stops at 300 kHz, on an axis to 1 MHz,
                   ' the cursor stays on that last point.
                   form.closeAll_Button.PerformClick()
                   ' Enter answers the input box with 300k, so the next sweep stops there.
                   Answering(Enter("300k"), AddressOf form.UpperLimitToolStripMenuItem.PerformClick)
                   form.ClosedLoopToolStripMenuItem.PerformClick()
                   window = OpenCharts().Last()
                   ' A click 25 pixels in from the right edge lands past the sweep's last point.
                   ClickAt(window.mSChart, window.mSChart.Width - 25, window.mSChart.Height \ 2)
                   ' The X box shows the last sweep point, index gGraphArrayMaxIndex of series 1.
                   Assert.Equal(gGraphArrayX(CInt(gGraphArrayMaxIndex), 1).ToString(), window.x_TextBox.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub SavedCurveBecomesTheBackgroundOfWindowsOfThatCurve()
        Ui.Run(Sub(form)
                   ' Two Closed Loop windows and one Open Loop window are opened, so the save can
                   ' be checked on a sibling window and on another graph.
                   form.ClosedLoopToolStripMenuItem.PerformClick()
                   form.ClosedLoopToolStripMenuItem.PerformClick()
                   form.OpenLoopToolStripMenuItem.PerformClick()
                   Dim windows = OpenCharts()
                   ' The live closed-loop Y values are captured before saving, to compare with the
                   ' background later.
                   Dim saved = windows(0).mSChart.Series(1).Points.Select(Function(p) p.YValues(0)).ToList()

                   windows(0).saveButton.PerformClick()
                   ' Save on one window fills series 11 in both Closed Loop windows, not only in
                   ' the window that was clicked.
                   For Each closedLoop In windows.Take(2)
                       Assert.True(closedLoop.mSChart.Series(11).Enabled)
                       Assert.Equal(saved, closedLoop.mSChart.Series(11).Points.Select(Function(p) p.YValues(0)))
                       Assert.True(closedLoop.previousGroupBox.Visible)
                   Next
                   ' The Open Loop window's background, series 19, stays empty, because the save
                   ' copies only the closed-loop curve.
                   Assert.Empty(windows(2).mSChart.Series(19).Points)

                   ' The release button toggles the background; while the background is off, the
                   ' button offers Background ON.
                   windows(0).releaseButton.PerformClick()
                   Assert.False(windows(0).mSChart.Series(11).Enabled)
                   Assert.Equal("Background ON", windows(0).releaseButton.Text)
                   windows(0).releaseButton.PerformClick()
                   Assert.True(windows(0).mSChart.Series(11).Enabled)

                   ' A new kVCO changes the live curve, so the later window must show the saved
                   ' values in series 11 and different values in series 1.
                   form.kVCO_TextBox.Text = "60M"
                   form.ClosedLoopToolStripMenuItem.PerformClick()
                   Dim later = OpenCharts().Last()
                   Assert.True(later.memoryCheckBox.Checked)
                   Assert.True(later.mSChart.Series(11).Enabled)
                   Assert.Equal(saved, later.mSChart.Series(11).Points.Select(Function(p) p.YValues(0)))
                   Assert.NotEqual(saved, later.mSChart.Series(1).Points.Select(Function(p) p.YValues(0)))
               End Sub)
    End Sub

    <Fact>
    Public Sub SavedIniCurveIsTheThirdCurveAndTravelsInTheDesignFile()
        Ui.Run(Sub(form)
                   form.FilterTransferToolStripMenuItem.PerformClick()
                   form.ClosedLoopToolStripMenuItem.PerformClick()
                   Dim windows = OpenCharts()
                   ' The INI button opens the dialog that saves a curve as the third curve.
                   windows(0).ini_Button.PerformClick()
                   Dim saveCurve = Application.OpenForms.OfType(Of saveINICurveForm)().Single()
                   ' The dialog offers all of the curve's points, which is one more than the top
                   ' index.
                   Assert.Equal(CStr(gGraphArrayMaxIndex + 1), saveCurve.pointsCurve_TextBox.Text)
                   ' Asking for 10 points stores 11, in the same way that a top index of 10 gives
                   ' 11 points; the count is checked on each window below.
                   saveCurve.pointsSave_TextBox.Text = "10"
                   saveCurve.save_Button.PerformClick()

                   ' The saved third curve is expected to start at the first X of the Filter
                   ' Transfer curve in the first window.
                   Dim third = windows(0).mSChart.Series(0).Points(0).XValue
                   For Each window In windows
                       Assert.Equal(11, window.mSChart.Series(20).Points.Count)
                       Assert.Equal(third, window.mSChart.Series(20).Points(0).XValue)
                       Assert.True(window.curve3_CheckBox.Visible AndAlso window.curve3_CheckBox.Checked)
                   Next

                   ' A file name built from a new GUID keeps each run from meeting a file left by
                   ' an earlier one.
                   Dim path = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".tps")
                   Answering(ChooseFile(path), AddressOf form.SaveAsToolStripMenuItem.PerformClick)
                   Dim lines = IO.File.ReadAllLines(path)
                   ' The design file carries one line per saved point between IMPORT_GRAPH and
                   ' END, so 11 lines lie between those markers.
                   Assert.Equal(11, Array.IndexOf(lines, "END") - Array.IndexOf(lines, "IMPORT_GRAPH") - 1)

                   ' Clearing the third curve in memory and unchecking it means the later open can
                   ' only restore it from the file.
                   thirdGraph_X.Clear()
                   form.thirdGraph_CheckBox.Checked = False
                   Answering(ChooseFile(path), AddressOf form.OpenToolStripMenuItem.PerformClick)
                   form.PhaseMarginToolStripMenuItem.PerformClick()
                   Dim opened = OpenCharts().Last()
                   Assert.Equal(11, opened.mSChart.Series(20).Points.Count)
                   ' After the trip through the file, the X value is compared to three decimal
                   ' places only.
                   Assert.Equal(third, opened.mSChart.Series(20).Points(0).XValue, 3)
                   Assert.True(opened.mSChart.Series(20).Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub OkClosesOneWindowAndCloseAllTheRest()
        Ui.Run(Sub(form)
                   form.FilterTransferToolStripMenuItem.PerformClick()
                   form.ClosedLoopToolStripMenuItem.PerformClick()
                   form.OpenLoopToolStripMenuItem.PerformClick()
                   ' OK on the middle window closes that window alone.
                   OpenCharts()(1).oK_Button.PerformClick()
                   Assert.Equal(2, OpenCharts().Count)
                   Assert.False(form.GraphLimitsToolStripMenuItem.Enabled)

                   form.PhaseMarginToolStripMenuItem.PerformClick()
                   Assert.Equal(3, OpenCharts().Count)
                   ' Close All shuts every graph window and enables Graph Limits again.
                   form.closeAll_Button.PerformClick()
                   Assert.Empty(OpenCharts())
                   Assert.True(form.GraphLimitsToolStripMenuItem.Enabled)
               End Sub)
    End Sub

End Class
