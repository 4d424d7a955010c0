''' <summary>
''' Builds chart windows for the curves held in the shared gGraphArray arrays and keeps the
''' module-level state those windows share. mSChart is the entry point: it packs the open windows in
''' myCharts, creates the next form at mSChartCounter, then calls mSChartMinMax to find the extrema
''' of the shown curves, SetX_Axis and SetY_Axis to round those into axis limits and grid spacing,
''' and initializeLegend to fill the legend rows before loading points into the series. The axis
''' routines reach the form only through myCharts(mSChartCounter), so the form must exist and the
''' counter must point at it before they run. Per-curve settings such as colors, first-chart flags
''' and stored-background flags live in ten-element arrays indexed by curve number. gGraphArrayShow
''' decides which curves take part in the extrema search, the series loading and
''' initializeLegend_load.
''' </summary>
Module mSChartFunctions
    ''' <summary>
    ''' Twenty window slots, 0 to 19; mSChart packs the open forms into the lowest slots and
    ''' renumbers their chartWindowIndex before adding a new one.
    ''' </summary>
    Public myCharts(19) As mSChartForm
    ''' <summary>
    ''' Slot of the newest window; -1 means none yet, and mSChart increments it before use, so the
    ''' first window lands in slot 0. SetX_Axis and SetY_Axis act on the form in this slot.
    ''' </summary>
    Public mSChartCounter As Int32 = -1
    Public mSChartGraphArraySignal As String
    Private Const JustLessThanOne As Int16 = 1
    ''' <summary>
    ''' Curve the next window is opened for; mSChart uses it for the legend, the first-chart check,
    ''' the X-axis title and the form's graphIndex, and a value of 3 also gives legend rows for
    ''' curves 4 to 8.
    ''' </summary>
    Public functionCurveNo As Int64
    ''' <summary>
    ''' Lookup strings indexed by a decade exponent from 0 to 15; the log branches of SetX_Axis and
    ''' SetY_Axis parse the entry with val2 to get the axis bound.
    ''' </summary>
    Public GraphNotation(17) As String
    ''' <summary>
    ''' Companion table for negative exponents, indexed by their magnitude from 1 to 15, so an
    ''' exponent of -3 reads entry 3.
    ''' </summary>
    Public GraphNotation2(17) As String
    Public mSChartScaleTypeX As String
    Public mSChartScaleTypeY As String
    ''' <summary>
    ''' Values left by the last SetX_Axis and SetY_Axis calls; in log scale they hold the difference
    ''' between the final Maximum and Minimum rather than a line count.
    ''' </summary>
    Public mSChart_X_GridLines As Int64
    Public mSChart_Y_GridLines As Int64
    ''' <summary>
    ''' Unrounded Y bounds given to the last SetY_Axis call, kept before the axis limits are snapped
    ''' to grid multiples.
    ''' </summary>
    Public mSChart_SingleGraphMin As Single
    Public mSChart_SingleGraphMax As Single
    ''' <summary>
    ''' Data extrema over every shown curve, written by mSChartMinMax and passed by mSChart to the
    ''' axis routines and the min/max text boxes.
    ''' </summary>
    Public mSChart_MaxY As Single
    Public mSChart_MinY As Single
    Public mSChart_MinX As Single
    Public mSChart_MaxX As Single
    ''' <summary>
    ''' Swatch colors per curve index 0 to 9, for the current and background legend rows
    ''' respectively.
    ''' </summary>
    Public msChartColors(9) As System.Drawing.Color
    Public msChartColors_previous(9) As System.Drawing.Color
    ''' <summary>
    ''' Per-curve flags: while thisIsTheFirstChart is True, no background series or background
    ''' legend is built for that curve; previousChartStoredInMemory decides whether a built
    ''' background series starts enabled.
    ''' </summary>
    Public thisIsTheFirstChart(9) As Boolean
    Public previousChartStoredInMemory(9) As Boolean


    ''' <summary>
    ''' Base-10 logarithm from the natural-log ratio, so 1000 gives 3. Zero and negative input
    ''' return 0 instead of failing, so an axis bound of 0 or below falls back to exponent 0.
    ''' </summary>
    Public Function log10(ByVal l As Single) As Single
        On Error GoTo ErrHandler
        If l <= 0 Then
            log10 = 0
            Exit Function
        End If
        log10 = Math.Log(l) / Math.Log(10)
        Exit Function
ErrHandler:
        Const ThisProcedure As String = "log10"
        Call UnHandledError(ThisProcedure)
    End Function

    ''' <summary>
    ''' Reveals one of six legend rows and fills it for a curve: radio button, ticked check box,
    ''' color swatch and heading label. actual True picks the current-data rows and msChartColors,
    ''' False picks the background rows and msChartColors_previous; the label is
    ''' gGraphArrayY_Heading(curveNo) either way. A LegendNo outside 1 to 6 matches no Case and
    ''' changes nothing.
    ''' </summary>
    Public Sub initializeSelectedLegend(ByVal LegendNo As Int64, ByVal curveNo As Int64, ByVal actual As Boolean, ByVal chartIndex As Int32)
        If actual = True Then
            Select Case LegendNo
                Case 1
                    myCharts(chartIndex).actual_RadioButton1.Visible = True
                    myCharts(chartIndex).actual_CheckBox1.Visible = True
                    myCharts(chartIndex).actual_CheckBox1.Checked = True
                    myCharts(chartIndex).actual_Panel1.Visible = True
                    myCharts(chartIndex).actual_Panel1.BackColor = msChartColors(curveNo)
                    myCharts(chartIndex).actual_Label1.Visible = True
                    myCharts(chartIndex).actual_Label1.Text = gGraphArrayY_Heading(curveNo)
                Case 2
                    myCharts(chartIndex).actual_RadioButton2.Visible = True
                    myCharts(chartIndex).actual_CheckBox2.Visible = True
                    myCharts(chartIndex).actual_CheckBox2.Checked = True
                    myCharts(chartIndex).actual_Panel2.Visible = True
                    myCharts(chartIndex).actual_Panel2.BackColor = msChartColors(curveNo)
                    myCharts(chartIndex).actual_Label2.Visible = True
                    myCharts(chartIndex).actual_Label2.Text = gGraphArrayY_Heading(curveNo)
                Case 3
                    myCharts(chartIndex).actual_RadioButton3.Visible = True
                    myCharts(chartIndex).actual_CheckBox3.Visible = True
                    myCharts(chartIndex).actual_CheckBox3.Checked = True
                    myCharts(chartIndex).actual_Panel3.Visible = True
                    myCharts(chartIndex).actual_Panel3.BackColor = msChartColors(curveNo)
                    myCharts(chartIndex).actual_Label3.Visible = True
                    myCharts(chartIndex).actual_Label3.Text = gGraphArrayY_Heading(curveNo)
                Case 4
                    myCharts(chartIndex).actual_RadioButton4.Visible = True
                    myCharts(chartIndex).actual_CheckBox4.Visible = True
                    myCharts(chartIndex).actual_CheckBox4.Checked = True
                    myCharts(chartIndex).actual_Panel4.Visible = True
                    myCharts(chartIndex).actual_Panel4.BackColor = msChartColors(curveNo)
                    myCharts(chartIndex).actual_Label4.Visible = True
                    myCharts(chartIndex).actual_Label4.Text = gGraphArrayY_Heading(curveNo)
                Case 5
                    myCharts(chartIndex).actual_RadioButton5.Visible = True
                    myCharts(chartIndex).actual_CheckBox5.Visible = True
                    myCharts(chartIndex).actual_CheckBox5.Checked = True
                    myCharts(chartIndex).actual_Panel5.Visible = True
                    myCharts(chartIndex).actual_Panel5.BackColor = msChartColors(curveNo)
                    myCharts(chartIndex).actual_Label5.Visible = True
                    myCharts(chartIndex).actual_Label5.Text = gGraphArrayY_Heading(curveNo)
                Case 6
                    myCharts(chartIndex).actual_RadioButton6.Visible = True
                    myCharts(chartIndex).actual_CheckBox6.Visible = True
                    myCharts(chartIndex).actual_CheckBox6.Checked = True
                    myCharts(chartIndex).actual_Panel6.Visible = True
                    myCharts(chartIndex).actual_Panel6.BackColor = msChartColors(curveNo)
                    myCharts(chartIndex).actual_Label6.Visible = True
                    myCharts(chartIndex).actual_Label6.Text = gGraphArrayY_Heading(curveNo)
            End Select
        Else
            ' Background rows repeat the current ones step for step, differing only in control
            ' prefix and color table.
            Select Case LegendNo
                Case 1
                    myCharts(chartIndex).previous_RadioButton1.Visible = True
                    myCharts(chartIndex).previous_CheckBox1.Visible = True
                    myCharts(chartIndex).previous_CheckBox1.Checked = True
                    myCharts(chartIndex).previous_Panel1.Visible = True
                    myCharts(chartIndex).previous_Panel1.BackColor = msChartColors_previous(curveNo)
                    myCharts(chartIndex).previous_Label1.Visible = True
                    myCharts(chartIndex).previous_Label1.Text = gGraphArrayY_Heading(curveNo)
                Case 2
                    myCharts(chartIndex).previous_RadioButton2.Visible = True
                    myCharts(chartIndex).previous_CheckBox2.Visible = True
                    myCharts(chartIndex).previous_CheckBox2.Checked = True
                    myCharts(chartIndex).previous_Panel2.Visible = True
                    myCharts(chartIndex).previous_Panel2.BackColor = msChartColors_previous(curveNo)
                    myCharts(chartIndex).previous_Label2.Visible = True
                    myCharts(chartIndex).previous_Label2.Text = gGraphArrayY_Heading(curveNo)
                Case 3
                    myCharts(chartIndex).previous_RadioButton3.Visible = True
                    myCharts(chartIndex).previous_CheckBox3.Visible = True
                    myCharts(chartIndex).previous_CheckBox3.Checked = True
                    myCharts(chartIndex).previous_Panel3.Visible = True
                    myCharts(chartIndex).previous_Panel3.BackColor = msChartColors_previous(curveNo)
                    myCharts(chartIndex).previous_Label3.Visible = True
                    myCharts(chartIndex).previous_Label3.Text = gGraphArrayY_Heading(curveNo)
                Case 4
                    myCharts(chartIndex).previous_RadioButton4.Visible = True
                    myCharts(chartIndex).previous_CheckBox4.Visible = True
                    myCharts(chartIndex).previous_CheckBox4.Checked = True
                    myCharts(chartIndex).previous_Panel4.Visible = True
                    myCharts(chartIndex).previous_Panel4.BackColor = msChartColors_previous(curveNo)
                    myCharts(chartIndex).previous_Label4.Visible = True
                    myCharts(chartIndex).previous_Label4.Text = gGraphArrayY_Heading(curveNo)
                Case 5
                    myCharts(chartIndex).previous_RadioButton5.Visible = True
                    myCharts(chartIndex).previous_CheckBox5.Visible = True
                    myCharts(chartIndex).previous_CheckBox5.Checked = True
                    myCharts(chartIndex).previous_Panel5.Visible = True
                    myCharts(chartIndex).previous_Panel5.BackColor = msChartColors_previous(curveNo)
                    myCharts(chartIndex).previous_Label5.Visible = True
                    myCharts(chartIndex).previous_Label5.Text = gGraphArrayY_Heading(curveNo)
                Case 6
                    myCharts(chartIndex).previous_RadioButton6.Visible = True
                    myCharts(chartIndex).previous_CheckBox6.Visible = True
                    myCharts(chartIndex).previous_CheckBox6.Checked = True
                    myCharts(chartIndex).previous_Panel6.Visible = True
                    myCharts(chartIndex).previous_Panel6.BackColor = msChartColors_previous(curveNo)
                    myCharts(chartIndex).previous_Label6.Visible = True
                    myCharts(chartIndex).previous_Label6.Text = gGraphArrayY_Heading(curveNo)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Fills legend row 1 with functionIndex. Only functionIndex 3 gets extra rows: curves 4 to 8
    ''' land in rows 2 to 6, so that window lists six curves, while any other index shows a single
    ''' row.
    ''' </summary>
    Public Sub initializeLegend(ByVal isItActual As Boolean, ByVal chartIndex As Int32, ByVal functionIndex As Int32)
        Call initializeSelectedLegend(1, functionIndex, isItActual, chartIndex)
        If functionIndex = 3 Then
            Call initializeSelectedLegend(2, 4, isItActual, chartIndex)
            Call initializeSelectedLegend(3, 5, isItActual, chartIndex)
            Call initializeSelectedLegend(4, 6, isItActual, chartIndex)
            Call initializeSelectedLegend(5, 7, isItActual, chartIndex)
            Call initializeSelectedLegend(6, 8, isItActual, chartIndex)
        End If
    End Sub
    ''' <summary>
    ''' Numbers legend rows by the order of shown curves, not by curve index: with curves 0, 2 and 5
    ''' shown, they fill rows 1, 2 and 3.
    ''' </summary>
    Public Sub initializeLegend_load(ByVal isItActual As Boolean, ByVal chartIndex As Int32)
        Dim legendNo As Int64 = 1

        For I = 0 To gGraphArrayMaxSignalIndex
            If gGraphArrayShow(I) = True Then
                ' A seventh or later shown curve gets LegendNo 7 or more, which
                ' initializeSelectedLegend ignores.
                Call initializeSelectedLegend(legendNo, I, isItActual, chartIndex)
                legendNo = legendNo + 1
            End If
        Next
    End Sub
    ''' <summary>
    ''' Scans every point of every shown curve for the X and Y extrema. The extrema are seeded from
    ''' a real data point rather than from zero, so curves whose values all lie between 5 and 9 give
    ''' MinY 5 instead of 0.
    ''' </summary>
    Public Sub mSChartMinMax()
        On Error GoTo ErrHandler
        Dim I As Integer
        Dim K As Integer

        ' Finds the first shown curve to seed from; at least one curve must be shown for this to
        ' land on a real curve.
        K = 0
        Do
            If gGraphArrayShow(K) = True Then
                Exit Do
            End If
            K = K + 1
        Loop Until K > gGraphArrayMaxSignalIndex
        ' gGraphArrayX and gGraphArrayY are indexed (point, curve), so this is point 0 of curve K.
        mSChart_MinY = gGraphArrayY(0, K)
        mSChart_MaxY = mSChart_MinY
        mSChart_MinX = gGraphArrayX(0, K)
        mSChart_MaxX = mSChart_MinX
        ' Each shown curve is scanned over the same point range, 0 to gGraphArrayMaxIndex.
        For I = 0 To gGraphArrayMaxSignalIndex
            If gGraphArrayShow(I) = True Then
                For K = 0 To gGraphArrayMaxIndex
                    If gGraphArrayY(K, I) > mSChart_MaxY Then
                        mSChart_MaxY = gGraphArrayY(K, I)
                    End If
                    If gGraphArrayY(K, I) < mSChart_MinY Then
                        mSChart_MinY = gGraphArrayY(K, I)
                    End If
                    If gGraphArrayX(K, I) > mSChart_MaxX Then
                        mSChart_MaxX = gGraphArrayX(K, I)
                    End If
                    If gGraphArrayX(K, I) < mSChart_MinX Then
                        mSChart_MinX = gGraphArrayX(K, I)
                    End If
                Next K
            End If
        Next I
        Exit Sub
ErrHandler:
        Const ThisProcedure As String = "mSChartMinMax"
        Call UnHandledError(ThisProcedure)
    End Sub
    ''' <summary>
    ''' Sets the X axis of the newest window. ScaleType "lin" snaps the bounds outward to multiples
    ''' of the grid count and splits the span into that many intervals; any other value gives a
    ''' logarithmic axis whose bounds are whole decades. min and max are only read.
    ''' </summary>
    Public Sub SetX_Axis(ByRef min As Single, ByRef max As Single, ByRef ScaleType As String, ByVal NumberOfLinearGridLines As Int64)
        Dim itemp As String

        On Error GoTo ErrHandler
        If ScaleType = "lin" Then
            ' Int floors, so the minimum rounds down even for negatives and the maximum always
            ' rises by at least one step: with 10 lines, min 23 and max 187 give 20 and 190 with
            ' interval 17; min -23 gives -30, and max 180 gives 190.
            myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisX.Minimum = (Int(min / NumberOfLinearGridLines)) * NumberOfLinearGridLines
            myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisX.Maximum = (Int(max / NumberOfLinearGridLines + 1)) * NumberOfLinearGridLines
            myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisX.Interval = (myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisX.Maximum - myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisX.Minimum) / NumberOfLinearGridLines
            mSChart_X_GridLines = NumberOfLinearGridLines
        Else
            ' Bounds become decade exponents first: min 0.05 gives Int(-1.30) = -2, and max 2000
            ' gives Int(3.30 + 1) = 4.
            myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisX.Minimum = Int(log10(min))
            myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisX.Maximum = Int(log10(max) + 1)
            ' The exponent is turned back into a value: 0 to 15 reads GraphNotation, -15 to -1
            ' reads GraphNotation2 by magnitude, and anything below -15 is written as a "1E"
            ' string such as "1E-20" and parsed with val2.
            If myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisX.Minimum >= 0 And myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisX.Minimum <= 15 Then
                myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisX.Minimum = val2(GraphNotation(Int(myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisX.Minimum)))
            ElseIf myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisX.Minimum >= -15 Then
                myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisX.Minimum = val2(GraphNotation2(-Int(myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisX.Minimum)))
            Else
                itemp = "1E" & myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisX.Minimum
                myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisX.Minimum = val2(itemp)
            End If
            ' Same conversion for the upper exponent, which is always one decade above the floor
            ' of log10(max).
            If myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisX.Maximum >= 0 And myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisX.Maximum <= 15 Then
                myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisX.Maximum = val2(GraphNotation(Int(myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisX.Maximum)))
            ElseIf myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisX.Maximum >= -15 Then
                myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisX.Maximum = val2(GraphNotation2(-Int(myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisX.Maximum)))
            Else
                itemp = "1E" & myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisX.Maximum
                myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisX.Maximum = val2(itemp)
            End If
            myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisX.IsLogarithmic = True
            mSChart_X_GridLines = (myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisX.Maximum - myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisX.Minimum)
            ' Only the X axis gets scientific labels; SetY_Axis leaves the Y label format as it
            ' is.
            myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisX.LabelStyle.Format = "#0.0E0"
        End If
        Exit Sub
ErrHandler:
        itemp = "SetX_Axis"
        Call UnHandledError(itemp)
    End Sub
    ''' <summary>
    ''' Sets the Y axis of the newest window. In linear scale the bounds snap to multiples of ten
    ''' times the grid count, whole intervals with no data are trimmed from both ends, and a coarse
    ''' grid is refined to steps of 10. NumberOfLinearGridLines is ByVal, so its counting down stays
    ''' local until stored in mSChart_Y_GridLines.
    ''' </summary>
    Public Sub SetY_Axis(ByRef min As Single, ByRef max As Single, ByRef ScaleType As String, ByVal NumberOfLinearGridLines As Int64)
        Dim itemp As String
        Dim gridLineInterval As Single
        Dim notUnderOneAgain As Boolean
        Dim minimumGraph As Single
        Dim maximumGraph As Single

        On Error GoTo ErrHandler
        ' Working copies of the raw bounds for the trimming loops; the module fields keep the same
        ' values.
        minimumGraph = min
        maximumGraph = max
        mSChart_SingleGraphMin = min
        mSChart_SingleGraphMax = max
        If ScaleType = "lin" Then
            ' With 10 lines the step is 100: min 23 and max 187 give Minimum 0 and Maximum 200, so
            ' the interval is 20.
            myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisY.Minimum = (Int(min / (10 * NumberOfLinearGridLines))) * (10 * NumberOfLinearGridLines)
            myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisY.Maximum = (Int(max / (10 * NumberOfLinearGridLines) + 1)) * (10 * NumberOfLinearGridLines)
            gridLineInterval = (myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisY.Maximum - myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisY.Minimum) / NumberOfLinearGridLines
            '---------- reducing grid lines in the chart
            While maximumGraph < myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisY.Maximum - gridLineInterval
                ' Drops the top interval while it holds no data, one grid line each time; in the
                ' example 187 < 180 fails, so Maximum stays 200.
                myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisY.Maximum = myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisY.Maximum - gridLineInterval
                NumberOfLinearGridLines = NumberOfLinearGridLines - 1
            End While
            While minimumGraph > myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisY.Minimum + gridLineInterval
                ' Same from below: 23 > 20 moves Minimum to 20 and leaves 9 lines, then 23 > 40
                ' stops. The interval itself stays 20 throughout.
                myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisY.Minimum = myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisY.Minimum + gridLineInterval
                NumberOfLinearGridLines = NumberOfLinearGridLines - 1
            End While
            ' If the trimmed count times a tenth of the interval is at most 36, the grid switches
            ' to steps of exactly 10: here 9 × 2 = 18, so the count becomes 18 and the interval 20
            ' / 2 = 10, still spanning 20 to 200. The count is Int64, so a fractional product is
            ' rounded on assignment.
            notUnderOneAgain = False
            If NumberOfLinearGridLines * (gridLineInterval / 10) <= 36 Then
                NumberOfLinearGridLines = NumberOfLinearGridLines * (gridLineInterval / 10)
                gridLineInterval = gridLineInterval / (gridLineInterval / 10)
                notUnderOneAgain = True
            End If
            ' After the switch the interval is 10, so both factors here are 1 and the values from
            ' the block above pass through unchanged.
            If notUnderOneAgain Then
                gridLineInterval = gridLineInterval * (gridLineInterval / 10)
                NumberOfLinearGridLines = NumberOfLinearGridLines / (gridLineInterval / 10)
            End If
            myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisY.Interval = gridLineInterval
            mSChart_Y_GridLines = NumberOfLinearGridLines
        Else
            ' Logarithmic Y uses the same decade-exponent conversion as SetX_Axis; a min of 0 or
            ' below makes log10 return 0, so the bottom is read from GraphNotation(0).
            myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisY.Minimum = Int(log10(min))
            myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisY.Maximum = Int(log10(max) + 1)
            If myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisY.Minimum >= 0 And myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisY.Minimum <= 15 Then
                myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisY.Minimum = val2(GraphNotation(Int(myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisY.Minimum)))
            ElseIf myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisY.Minimum >= -15 Then
                myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisY.Minimum = val2(GraphNotation2(-Int(myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisY.Minimum)))
            Else
                itemp = "1E" & myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisY.Minimum
                myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisY.Minimum = val2(itemp)
            End If
            If myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisY.Maximum >= 0 And myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisY.Maximum <= 15 Then
                myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisY.Maximum = val2(GraphNotation(Int(myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisY.Maximum)))
            ElseIf myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisY.Maximum >= -15 Then
                myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisY.Maximum = val2(GraphNotation2(-Int(myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisY.Maximum)))
            Else
                itemp = "1E" & myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisY.Maximum
                myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisY.Maximum = val2(itemp)
            End If
            myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisY.IsLogarithmic = True
            mSChart_Y_GridLines = (myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisY.Maximum - myCharts(mSChartCounter).mSChart.ChartAreas("ChartArea").AxisY.Minimum)
        End If
        Exit Sub
ErrHandler:
        itemp = "SetY_Axis"
        Call UnHandledError(itemp)
    End Sub
    ''' <summary>
    ''' Opens the next chart window at myCharts(mSChartCounter) with every shown curve, its stored
    ''' background and the imported third curve. Windows closed one by one leave gaps in
    ''' myCharts, so the open ones move to the front first and the next slot is free.
    ''' </summary>
    Public Sub mSChart(ByVal scaleTypeX As String, ByVal scaleTypeY As String, ByVal unit As String, ByVal title As String)
        On Error GoTo ErrHandler
        Dim I As Integer
        Dim K As Integer = 0

        ' K counts the open forms as they move down, and each moved form gets its new slot in
        ' chartWindowIndex; empty and disposed slots are skipped.
        For I = 0 To 19
            If myCharts(I) IsNot Nothing AndAlso Not myCharts(I).IsDisposed Then
                myCharts(K) = myCharts(I)
                myCharts(K).chartWindowIndex = K
                K = K + 1
            End If
        Next I
        ' Slots past the last open form are cleared, so no slot keeps a second reference to a
        ' moved form or one to a disposed form.
        For I = K To 19
            myCharts(I) = Nothing
        Next I

        ' SetX_Axis and SetY_Axis below find the new form through mSChartCounter, so the counter
        ' must be advanced and the form stored before they run.
        mSChartCounter = mSChartCounter + 1
        myCharts(mSChartCounter) = New mSChartForm
        With myCharts(mSChartCounter)
            .chartWindowIndex = mSChartCounter
            .scaleX = scaleTypeX
            .scaleY = scaleTypeY
            .graphIndex = functionCurveNo
            ' The sweep limits stay fixed while a window is open; FormClosed enables them again.
            mainForm.GraphLimitsToolStripMenuItem.Enabled = False

            ' The axis routines must follow mSChartMinMax, which fills the extrema they receive;
            ' both start from a 10-line grid.
            mSChartMinMax()
            SetX_Axis(mSChart_MinX, mSChart_MaxX, scaleTypeX, 10)
            SetY_Axis(mSChart_MinY, mSChart_MaxY, scaleTypeY, 10)

            ' Legend rows come first: ticking their check boxes enables the series they name.
            initializeLegend(True, mSChartCounter, functionCurveNo)
            ' Background legend rows appear only once this curve has had a chart before.
            If Not thisIsTheFirstChart(functionCurveNo) Then initializeLegend(False, mSChartCounter, functionCurveNo)

            ' Series I holds curve I, series 10 + I its background once one was saved.
            For I = 0 To gGraphArrayMaxSignalIndex
                ' A hidden curve's series is disabled and receives no points.
                .mSChart.Series(I).Enabled = gGraphArrayShow(I)
                ' Background series start disabled, so a curve still on its first chart never
                ' shows one.
                .mSChart.Series(10 + I).Enabled = False
                If gGraphArrayShow(I) Then
                    For K = 0 To gGraphArrayMaxIndex
                        .mSChart.Series(I).Points.AddXY(gGraphArrayX(K, I), gGraphArrayY(K, I))
                    Next K
                    ' Background points come from the _Prev arrays over the same point range; the
                    ' series is always filled here but starts enabled only if
                    ' previousChartStoredInMemory is set.
                    If Not thisIsTheFirstChart(I) Then
                        For K = 0 To gGraphArrayMaxIndex
                            .mSChart.Series(10 + I).Points.AddXY(gGraphArrayX_Prev(K, I), gGraphArrayY_Prev(K, I))
                        Next K
                        .mSChart.Series(10 + I).Enabled = previousChartStoredInMemory(I)
                    End If
                End If
            Next I

            ' Series 20 is the imported third curve.
            .mSChart.Series(20).Enabled = False
            ' Third-curve points are added only when the main form's check box is ticked; a
            ' thirdGraph_length of 0 leaves the series empty but still enabled, and the window's
            ' curve3 check box is revealed and ticked to match.
            If mainForm.thirdGraph_CheckBox.Checked Then
                For K = 0 To thirdGraph_length - 1
                    .mSChart.Series(20).Points.AddXY(thirdGraph_X(K), thirdGraph_Y(K))
                Next K
                .curve3_CheckBox.Visible = True
                .mSChart.Series(20).Enabled = True
                .curve3_CheckBox.Checked = True
            End If

            ' The text boxes show the raw Y extrema, not the rounded axis bounds; the Single
            ' values are converted to text implicitly.
            .min_TextBox.Text = mSChart_MinY
            .max_TextBox.Text = mSChart_MaxY
            .mSChart.Titles(0).Text = title
            ' The X title is the heading of the chosen curve; the Y title is the unit passed by
            ' the caller.
            .mSChart.ChartAreas("ChartArea").AxisX.Title = gGraphArrayX_Heading(functionCurveNo)
            .mSChart.ChartAreas("ChartArea").AxisY.Title = unit
            ' Show is modeless, so mSChart returns while the window stays open and later calls can
            ' add more windows.
            .Show()
        End With
        Exit Sub
ErrHandler:
        Call UnHandledError("mSChart")
    End Sub
    ''' <summary>
    ''' Clears every curve's show flag, after which mSChartMinMax, initializeLegend_load and the
    ''' series loading in mSChart treat all curves as hidden until flags are set again.
    ''' </summary>
    Public Sub UnShowAllGraphs()
        Dim I As Int64

        For I = 0 To gGraphArrayMaxSignalIndex
            gGraphArrayShow(I) = False
        Next
    End Sub
End Module
