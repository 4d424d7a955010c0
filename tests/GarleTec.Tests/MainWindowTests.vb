Imports System.Numerics

''' <summary>
''' The main window's jobs: the start, File > Open and Save, Calculate Output and Suggest RC's.
''' </summary>
Public Class MainWindowTests

    <Fact>
    Public Sub StartLoadsTheDefaultDesignAndComputesItsLoop()
        Ui.Run(Sub(form)
                   Assert.DoesNotContain("INI File could not be loaded properly.", Messages)
                   Assert.True(form.program_Initialized)
                   Assert.Equal("30M", form.kVCO_TextBox.Text)
                   ' The phase margin and bandwidth shown are the computed ones, not the 60 and 70k
                   ' that the file asks for, though close to them.
                   Assert.Equal(CStr(gPMactual), form.phaseMargin_TextBox.Text)
                   Assert.Equal(DisplaySingle(4, gBWactual), form.loopBW_TextBox.Text)
                   ' The ranges allow 3 degrees around the 60 the design asks for and 10 percent
                   ' around the 70k.
                   Assert.InRange(gPMactual, 57, 63)
                   Assert.InRange(gBWactual, 63000, 77000)
                   ' PFD = VCO/(N*P) = reference/R and output = VCO/(P*M), as the handlers keep them.
                   Assert.Equal("25M", form.pFDFreq_TextBox.Text)
                   Assert.Equal("100M", form.outFreq_TextBox.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub FileOpenLoadsADesignAndReportsAnUnknownTag()
        Ui.Run(Sub(form)
                   ' DesignFile writes the given tag lines into a design file, and ChooseFile
                   ' hands that file to the open dialog.
                   Answering(ChooseFile(DesignFile("KVCO=45M", "C1=1.5E-10", "FREF=10M", "RDIVIDER=2")), AddressOf form.OpenToolStripMenuItem.PerformClick)
                   Assert.Equal("45M", form.kVCO_TextBox.Text)
                   ' The value 1.5E-10 from the file is shown as 150p.
                   Assert.Equal("150p", form.c1_TextBox.Text)
                   ' PFD input is reference/R, kept by the reference handler.
                   Assert.Equal("5M", form.pFDInFreq_TextBox.Text)

                   ' An unknown tag is reported with its whole line, while the KVCO tag before it
                   ' still loads.
                   Answering(ChooseFile(DesignFile("KVCO=20M", "WRONG=1")), AddressOf form.OpenToolStripMenuItem.PerformClick)
                   Assert.Contains("File error (WRONG=1)", Messages)
                   Assert.Equal("20M", form.kVCO_TextBox.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub FileSaveWritesAFileThatOpenReadsBack()
        Ui.Run(Sub(form)
                   Dim path = DesignFile()
                   ' Opening a file first gives Save a path, so Save writes to that path without
                   ' showing a file dialog.
                   Answering(ChooseFile(path), AddressOf form.OpenToolStripMenuItem.PerformClick)
                   form.kVCO_TextBox.Text = "45M"
                   form.c1_TextBox.Text = "150p"
                   form.currentCP_ComboBox.SelectedIndex = 3
                   form.SaveToolStripMenuItem.PerformClick()

                   ' The fields are changed after saving, so the checks after reopening can only
                   ' pass if the values come from the file.
                   form.kVCO_TextBox.Text = "1M"
                   form.c1_TextBox.Text = "1p"
                   form.currentCP_ComboBox.SelectedIndex = 0
                   Answering(ChooseFile(path), AddressOf form.OpenToolStripMenuItem.PerformClick)
                   Assert.Equal("45M", form.kVCO_TextBox.Text)
                   Assert.Equal("150p", form.c1_TextBox.Text)
                   Assert.Equal(3, form.currentCP_ComboBox.SelectedIndex)
                   Assert.Empty(Messages.Where(Function(m) m.StartsWith("File error")))
               End Sub)
    End Sub

    <Fact>
    Public Sub CalculateOutputGivesTheLoopOfTheGivenParts()
        Ui.Run(Sub(form)
                   form.c1_TextBox.Text = "100p"
                   form.r2_TextBox.Text = "10k"
                   form.c2_TextBox.Text = "1n"
                   form.r3_TextBox.Text = "5k"
                   form.c3_TextBox.Text = "20p"
                   form.CalculateActual_Button.PerformClick()

                   ' The part values from the text boxes are passed in farads and ohms: 100p is
                   ' 1E-10, 10k is 10000, 1n is 1E-9, 5k is 5000 and 20p is 2E-11.
                   Dim crossing = LoopGainCrossing(form.currentCP_ComboBox.Text, 0.0000000001, 10000, 0.000000001, 5000, 0.00000000002)
                   ' The bandwidth may differ from this separately computed result by 0.1 percent,
                   ' and the phase margin by 0.05 degrees.
                   Assert.Equal(crossing.Item1, val2(form.loopBW_TextBox.Text), crossing.Item1 * 0.001)
                   Assert.Equal(crossing.Item2, val2(form.phaseMargin_TextBox.Text), 0.05)
               End Sub)
    End Sub

    <Fact>
    Public Sub SuggestRCsGivesPartsThatMeetTheWantedLoop()
        Ui.Run(Sub(form)
                   form.loopBW_TextBox.Text = "50k"
                   form.phaseMargin_TextBox.Text = "55"
                   ' Suggest RC's picks parts for 50k and 55 degrees, and Calculate then measures
                   ' the loop that those parts give.
                   form.suggestRC_Button.PerformClick()
                   form.CalculateActual_Button.PerformClick()

                   Assert.Empty(Messages.Skip(1))
                   ' The loop that the parts give must lie within 3 degrees and 5k of the wanted
                   ' loop.
                   Assert.InRange(val2(form.phaseMargin_TextBox.Text), 52, 58)
                   Assert.InRange(val2(form.loopBW_TextBox.Text), 45000, 55000)
               End Sub)
    End Sub

    ''' <summary>
    ''' Frequency in Hz where the high-speed open loop of the default design with these parts
    ''' crosses 0 dB, and its phase margin there, worked out here on their own.
    ''' </summary>
    Private Shared Function LoopGainCrossing(ByVal current As String, ByVal c1 As Double, ByVal r2 As Double, ByVal c2 As Double, ByVal r3 As Double, ByVal c3 As Double) As Tuple(Of Double, Double)
        ' The open loop is built from the impedance of C1 in parallel with R2 and C2 in series,
        ' times the R3-C3 low-pass, times the charge pump gain Icp / 2π, times the VCO term for
        ' the default kVCO of 30M, divided by 2 and by 32.
        Dim openLoop = Function(f As Double) As Complex
                           Dim s As New Complex(0, 2 * Math.PI * f)
                           Dim filter = (1 + s * c2 * r2) / (1 + s * r2 * c2 * c1 / (c1 + c2)) / (s * (c1 + c2)) / (1 + s * r3 * c3)
                           Return val2(current) / (2 * Math.PI) * filter * (2 * Math.PI * 30000000.0 / s) / 2 / 32
                       End Function
        ' The crossing is found by bisection on a log scale: the geometric mean splits 1 Hz to 1
        ' GHz evenly by decades, and 100 halvings shrink the span far below any tolerance used
        ' here.
        Dim low = 1.0, high = 1000000000.0
        For i = 1 To 100
            Dim middle = Math.Sqrt(low * high)
            ' A gain above 1 at the middle means the 0 dB crossing lies higher, so the lower bound
            ' moves up.
            If openLoop(middle).Magnitude > 1 Then low = middle Else high = middle
        Next
        ' The phase margin is 180 plus the phase in degrees; for example, a phase of -120 degrees
        ' gives a margin of 60.
        Return Tuple.Create(low, 180 + openLoop(low).Phase * 180 / Math.PI)
    End Function

End Class
