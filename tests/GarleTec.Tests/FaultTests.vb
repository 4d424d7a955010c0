''' <summary>
''' Faults once seen in the rules that Suggest RC's and File > Export Graphs rest on.
''' </summary>
Public Class FaultTests

    <Fact>
    Public Sub StandardResistorIsTheNearestTableValue()
        InitNotations()
        ' Each pair is an input and the nearest table value. For example, 1030000 lies 30000 from
        ' 1M and 70000 from 1.1M, so it gives 1M; 1080000 lies 20000 from 1.1M, so it gives 1.1M;
        ' and 4700 gives 4750.
        For Each pair In {(995.0F, 1000.0F), (999.0F, 1000.0F), (1000.0F, 1000.0F), (9950.0F, 10000.0F), (10000.0F, 10000.0F),
                          (9.8F, 9.76F), (9.9F, 10.0F), (4700.0F, 4750.0F), (1030000.0F, 1000000.0F), (1080000.0F, 1100000.0F),
                          (2.67F, 2.67F), (19100.0F, 19100.0F)}
            ' The allowed error is 0.01 percent of the expected value, so small and large
            ' resistors are held to the same relative precision.
            Assert.Equal(pair.Item2, adjustResistorToStandardValue(pair.Item1), pair.Item2 * 0.0001)
        Next
    End Sub

    <Fact>
    Public Sub DisplaySingleCutsOnlyTheDigitsAfterTheDot()
        ' Two decimals cut only the digits after the dot: 698 keeps all three of its digits,
        ' 1.5E-10 becomes 150p with a prefix, and 703.8812 becomes 703.88.
        Assert.Equal("698", DisplaySingle(2, 698.0F))
        Assert.Equal("150p", DisplaySingle(2, 1.5E-10F))
        Assert.Equal("703.88", DisplaySingle(2, 703.8812F))
    End Sub

    <Fact>
    Public Sub SuggestRCsWithStandardValuesGivesStandardParts()
        Ui.Run(Sub(form)
                   ' 2 % less current puts the ideal R2 near 991 ohm, whose standard value is 1k.
                   form.currentCPMargin_TextBox.Text = "-2"
                   form.standardRC_CheckBox.Checked = True
                   form.suggestRC_Button.PerformClick()
                   ' With standard values on, R2 and R3 come out as table values, and every
                   ' capacitor must still be positive.
                   Assert.Equal("1k", form.r2_TextBox.Text)
                   Assert.Equal("4.99k", form.r3_TextBox.Text)
                   Assert.True(val2(form.c1_TextBox.Text) > 0 AndAlso val2(form.c2_TextBox.Text) > 0 AndAlso val2(form.c3_TextBox.Text) > 0)
               End Sub)
    End Sub

    <Fact>
    Public Sub SuggestRCsRefusesAChargePumpToleranceOfMinus100()
        Ui.Run(Sub(form)
                   ' A tolerance of -100 percent would leave no charge pump current, so Suggest
                   ' RC's must refuse it.
                   form.currentCPMargin_TextBox.Text = "-100"
                   form.suggestRC_Button.PerformClick()
                   Assert.Contains(Messages, Function(m) m.Contains("CP Current is Invalid"))
                   ' C1 still shows 444.65p, which means the refused click wrote no parts.
                   Assert.Equal("444.65p", form.c1_TextBox.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub ExportAfterAGraphWritesItsFrequenciesAndValues()
        Ui.Run(Sub(form)
                   form.ClosedLoopToolStripMenuItem.PerformClick()
                   Dim path = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".csv")
                   Answering(ChooseFile(path), AddressOf form.ExportGraphToolStripMenuItem.PerformClick)

                   Dim rows = IO.File.ReadAllLines(path)
                   ' The first row is the header, with the column names exactly as the export
                   ' writes them.
                   Assert.StartsWith("Frequencey (Hz),Filter Transfer,PLL Closed Loop Response,", rows(0))
                   For Each row In {1, 100, 500}
                       Dim cells = rows(row).Split(","c)
                       ' Row n of the file holds sweep point n - 1, because row 0 is the header;
                       ' column 2 holds the closed-loop curve, which is series 1.
                       Assert.Equal(gGraphArrayX(row - 1, 1).ToString(), cells(0))
                       Assert.Equal(gGraphArrayY(row - 1, 1).ToString(), cells(2))
                   Next
                   ' The first frequency is written as 10, with no decimals.
                   Assert.Equal("10", rows(1).Split(","c)(0))
               End Sub)
    End Sub

End Class
