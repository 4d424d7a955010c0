''' <summary>
''' Configuration, Graph Limits and About, each through its menu item and dialog, and the document
''' that Help Content opens.
''' </summary>
Public Class DialogTests

    ''' <summary>
    ''' The Configuration dialog's text box holds Ao: OK stores the typed value in gAo, and Cancel
    ''' discards the edit.
    ''' </summary>
    <Fact>
    Public Sub AoGainChangesWhatCalculateComputesAndCancelKeepsIt()
        Ui.Run(Sub(form)
                   Dim shown As String = Nothing
                   Dim bandwidth = gBWactual
                   ' The handler reads the value the dialog shows, types 2, and presses OK on the
                   ' modal dialog.
                   Answering(Sub(dialog)
                                 shown = DirectCast(dialog, ConfigurationFrame).configurationTextBox.Text
                                 DirectCast(dialog, ConfigurationFrame).configurationTextBox.Text = "2"
                                 Click(dialog, "OK")
                             End Sub, AddressOf form.ConfigurationToolStripMenuItem.PerformClick)
                   Assert.Equal("1", shown)
                   Assert.Equal(2, gAo)
                   form.CalculateActual_Button.PerformClick()
                   ' With Ao doubled, the next Calculate must raise the loop bandwidth to more
                   ' than 1.5 times the bandwidth found at start.
                   Assert.True(gBWactual > 1.5 * bandwidth)

                   Answering(Sub(dialog)
                                 DirectCast(dialog, ConfigurationFrame).configurationTextBox.Text = "5"
                                 Click(dialog, "Cancel")
                             End Sub, AddressOf form.ConfigurationToolStripMenuItem.PerformClick)
                   Assert.Equal(2, gAo)
               End Sub)
    End Sub

    <Fact>
    Public Sub GraphLimitsSetTheNextSweepAndCrossedLimitsAreSwapped()
        Ui.Run(Sub(form)
                   ' A lower limit of 100 and an upper limit of 1M set the next sweep, and each
                   ' menu item's text shows its own limit.
                   Answering(Enter("100"), AddressOf form.LowerLimitToolStripMenuItem.PerformClick)
                   Answering(Enter("1M"), AddressOf form.UpperLimitToolStripMenuItem.PerformClick)
                   Assert.Equal("Lower is 100 Hz.", form.LowerLimitToolStripMenuItem.Text)
                   Assert.Equal("Upper is 1M Hz.", form.UpperLimitToolStripMenuItem.Text)
                   form.ClosedLoopToolStripMenuItem.PerformClick()
                   Dim points = OpenCharts().Last().mSChart.Series(1).Points
                   ' The sweep's first point sits on the lower limit, and its last point lies just
                   ' under the upper limit.
                   Assert.Equal(100, points.First().XValue, 3)
                   Assert.InRange(points.Last().XValue, 900000.0, 1000000.0)
                   form.closeAll_Button.PerformClick()

                   ' A lower limit of 10M lies above the upper limit of 1M, so the two are
                   ' swapped: gFStart becomes 1M, gFStop becomes 10M, and the lower item shows 1M.
                   Answering(Enter("10M"), AddressOf form.LowerLimitToolStripMenuItem.PerformClick)
                   Assert.Equal(1000000.0F, gFStart)
                   Assert.Equal(10000000.0F, gFStop)
                   Assert.Equal("Lower is 1M Hz.", form.LowerLimitToolStripMenuItem.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsTheTitleAndVersion()
        Ui.Run(Sub(form)
                   Dim version As String = Nothing
                   Dim title As String = Nothing
                   Answering(Sub(dialog)
                                 version = DirectCast(dialog, aboutDialog).version_Label.Text
                                 title = DirectCast(dialog, aboutDialog).title_Label.Text
                                 Click(dialog, "OK")
                             End Sub, AddressOf form.AboutToolStripMenuItem.PerformClick)
                   Assert.Equal("1.0.0", version)
                   Assert.Equal(gstrMAIN_TITLE, title)
               End Sub)
    End Sub

    <Fact>
    Public Sub HelpContentFindsItsDocumentBesideTheProgram()
        ' The document is looked up under 3_Resources in the program's own folder, joined with a
        ' backslash separator.
        Dim path = GarleTec.My.MyProject.Application.Info.DirectoryPath & "\3_Resources\HelpContent.pdf"
        ' Every PDF file starts with %PDF-, so this checks that the file is a PDF and not merely
        ' that it exists.
        Assert.StartsWith("%PDF-", IO.File.ReadAllText(path))
    End Sub

End Class
