' Event handlers for the main form's loop filter controls and action buttons. Changing R3 or C3,
' through either its combo box or its text box, recomputes the third-order pole frequency
' 1/(2πR3C3) and the attenuation that the pole gives at the phase detector frequency. Key presses
' pass through ValidateText* functions that return 0 to reject a character, and the handler turns
' that 0 into e.Handled. Graph buttons call Calculate with a curve number and, only when
' gbCalculateSuccess is set, mark which graph slots to show before calling mSChart. Many handlers
' finish by copying gbEnableModified into gbModified, which HandleFileModified later checks before
' offering to save.
Imports System.Math

Partial Public Class mainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads R3 and C3 from the combo item lists and does nothing until both boxes have a
    ''' selection. The c3 combo handler runs the same code, so changing either box refreshes both
    ''' outputs.
    ''' </summary>
    Private Sub r3_ComboBox_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles r3_ComboBox.SelectedIndexChanged
        If Me.r3_ComboBox.SelectedIndex > -1 And Me.c3_ComboBox.SelectedIndex > -1 Then
            Dim sC3 As String
            Dim sR3 As String

            ' Outputs are recomputed only when gamma and T3/T1 are nonzero; otherwise the previous
            ' order3BW and attenuation text is left as it was.
            If val2(Me.gamma_TextBox.Text) <> 0 And val2(Me.t3Tot1_TextBox.Text) <> 0 Then
                sR3 = Me.r3_ComboBox.Items.Item(Me.r3_ComboBox.SelectedIndex)
                sC3 = Me.c3_ComboBox.Items.Item(Me.c3_ComboBox.SelectedIndex)
                ' Pole frequency of the R3/C3 section. If val2 gives 1000 for R3 and 1e-9 for C3,
                ' the product is 1e-6 and the result is about 159155.
                Me.order3BW_TextBox.Text = DisplaySingle(gDISP_PRECISION, 1 / (2 * PI * val2(sR3) * val2(sC3)))
                ' Equals 10·log10(1+x²) with x = 2π·f·R3·C3, which is the loss of a first-order RC
                ' low-pass at f, shown as a positive dB value. For x = 1 it gives about 3.01.
                Me.attenuation_TextBox.Text = DisplaySingle(gDISP_PRECISION, -20 * log10(1 / Sqrt((2 * PI * val2(Me.pFDFreq_TextBox.Text) * val2(sR3) * val2(sC3)) ^ 2 + 1)))
            End If
        End If

        ' The flag copies gbEnableModified rather than being set to True, so a change marks the
        ' settings modified only when that global allows it.
        gbModified = gbEnableModified
        cap(gbModified)
    End Sub

    Private Sub r3_TextBox_TextChanged(sender As System.Object, e As System.EventArgs) Handles r3_TextBox.TextChanged
        ' A zero or negative value turns the box red and skips both the recompute and the modified
        ' flag.
        If val2(Me.r3_TextBox.Text) <= 0 Then
            Me.r3_TextBox.BackColor = Color.Red
        Else
            ' Uses the text box values, not the combo selections, and requires C3, gamma and T3/T1
            ' to be nonzero as well.
            If val2(Me.r3_TextBox.Text) <> 0 And val2(c3_TextBox.Text) <> 0 And val2(gamma_TextBox.Text) <> 0 And val2(t3Tot1_TextBox.Text) <> 0 Then
                Me.order3BW_TextBox.Text = DisplaySingle(gDISP_PRECISION, 1 / (2 * PI * val2(Me.r3_TextBox.Text) * val2(Me.c3_TextBox.Text)))
                Me.attenuation_TextBox.Text = DisplaySingle(gDISP_PRECISION, -20 * log10(1 / Sqrt((2 * PI * val2(Me.pFDFreq_TextBox.Text) * val2(Me.r3_TextBox.Text) * val2(Me.c3_TextBox.Text)) ^ 2 + 1)))
            End If
            ' gTEXT_BACKGROUND is the OLE system color for the window background, the same
            ' color restored on Enter.
            Me.r3_TextBox.BackColor = System.Drawing.ColorTranslator.FromOle(gTEXT_BACKGROUND)

            gbModified = gbEnableModified
            cap(gbModified)
        End If
    End Sub

    ''' <summary>
    ''' ValidateTextParams returns the key code unchanged or 0. A 0 becomes Chr(0) and marks the
    ''' event handled, so the character is not inserted.
    ''' </summary>
    Private Sub r3_TextBox_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles r3_TextBox.KeyPress
        Dim KeyAscii As Short

        KeyAscii = Asc(e.KeyChar)
        KeyAscii = ValidateTextParams(KeyAscii)
        e.KeyChar = Chr(KeyAscii)

        If (KeyAscii = 0) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Clears the red warning colour as soon as the user returns to the box to correct it.
    ''' </summary>
    Private Sub r3_TextBox_Enter(sender As System.Object, e As System.EventArgs) Handles r3_TextBox.Enter
        Me.r3_TextBox.BackColor = System.Drawing.ColorTranslator.FromOle(gTEXT_BACKGROUND)
    End Sub

    ''' <summary>
    ''' Clamps the tolerance to -100..100, so "150" becomes "100". The flag is set before clamping.
    ''' Writing Text raises this handler again, and on that pass the value is already in range.
    ''' </summary>
    Private Sub r3Tol_TextBox_TextChanged(sender As System.Object, e As System.EventArgs) Handles r3Tol_TextBox.TextChanged
        gbModified = gbEnableModified
        cap(gbModified)

        If Val(Me.r3Tol_TextBox.Text) > 100 Then
            Me.r3Tol_TextBox.Text = 100
        End If
        If Val(Me.r3Tol_TextBox.Text) < -100 Then
            Me.r3Tol_TextBox.Text = -100
        End If
    End Sub

    ''' <summary>
    ''' Percent validation allows only minus, digits and backspace, so tolerances cannot contain a
    ''' decimal point.
    ''' </summary>
    Private Sub r3Tol_TextBox_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles r3Tol_TextBox.KeyPress
        Dim KeyAscii As Short

        KeyAscii = Asc(e.KeyChar)
        KeyAscii = ValidateTextPercent(KeyAscii)
        e.KeyChar = Chr(KeyAscii)

        If (KeyAscii = 0) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same calculation as the r3 combo handler, so a change to either selection updates the
    ''' outputs.
    ''' </summary>
    Private Sub c3_ComboBox_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles c3_ComboBox.SelectedIndexChanged
        If Me.r3_ComboBox.SelectedIndex > -1 And Me.c3_ComboBox.SelectedIndex > -1 Then
            Dim sC3 As String
            Dim sR3 As String

            If val2(Me.gamma_TextBox.Text) <> 0 And val2(Me.t3Tot1_TextBox.Text) <> 0 Then
                sR3 = Me.r3_ComboBox.Items.Item(Me.r3_ComboBox.SelectedIndex)
                sC3 = Me.c3_ComboBox.Items.Item(Me.c3_ComboBox.SelectedIndex)
                Me.order3BW_TextBox.Text = DisplaySingle(gDISP_PRECISION, 1 / (2 * PI * val2(sR3) * val2(sC3)))
                Me.attenuation_TextBox.Text = DisplaySingle(gDISP_PRECISION, -20 * log10(1 / Sqrt((2 * PI * val2(Me.pFDFreq_TextBox.Text) * val2(sR3) * val2(sC3)) ^ 2 + 1)))
            End If
        End If

        gbModified = gbEnableModified
        cap(gbModified)
    End Sub

    ''' <summary>
    ''' Mirrors the r3 text handler: a non-positive value turns the box red, and otherwise the
    ''' outputs are recomputed, the colour is restored and the modified flag is updated.
    ''' </summary>
    Private Sub c3_TextBox_TextChanged(sender As System.Object, e As System.EventArgs) Handles c3_TextBox.TextChanged
        With c3_TextBox
            If val2((.Text)) <= 0 Then
                Me.c3_TextBox.BackColor = Color.Red
            Else
                If val2(Me.r3_TextBox.Text) <> 0 And val2(Me.c3_TextBox.Text) <> 0 And val2(Me.gamma_TextBox.Text) <> 0 And val2(Me.t3Tot1_TextBox.Text) <> 0 Then
                    Me.order3BW_TextBox.Text = DisplaySingle(gDISP_PRECISION, 1 / (2 * PI * val2(Me.r3_TextBox.Text) * val2(Me.c3_TextBox.Text)))
                    Me.attenuation_TextBox.Text = DisplaySingle(gDISP_PRECISION, -20 * log10(1 / Sqrt((2 * PI * val2(Me.pFDFreq_TextBox.Text) * val2(Me.r3_TextBox.Text) * val2(Me.c3_TextBox.Text)) ^ 2 + 1)))
                End If
                Me.c3_TextBox.BackColor = System.Drawing.ColorTranslator.FromOle(gTEXT_BACKGROUND)

                gbModified = gbEnableModified
                cap(gbModified)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same key filtering as the R3 value box.
    ''' </summary>
    Private Sub c3_TextBox_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles c3_TextBox.KeyPress
        Dim KeyAscii As Short

        KeyAscii = Asc(e.KeyChar)
        KeyAscii = ValidateTextParams(KeyAscii)
        e.KeyChar = Chr(KeyAscii)

        If (KeyAscii = 0) Then
            e.Handled = True
        End If
    End Sub

    Private Sub c3_TextBox_Enter(sender As System.Object, e As System.EventArgs) Handles c3_TextBox.Enter
        Me.c3_TextBox.BackColor = System.Drawing.ColorTranslator.FromOle(gTEXT_BACKGROUND)
    End Sub

    ''' <summary>
    ''' Same clamping as the R3 tolerance. The programmatic write re-enters this handler once.
    ''' </summary>
    Private Sub c3Tol_TextBox_TextChanged(sender As System.Object, e As System.EventArgs) Handles c3Tol_TextBox.TextChanged
        gbModified = gbEnableModified
        cap(gbModified)

        If Val(Me.c3Tol_TextBox.Text) > 100 Then
            Me.c3Tol_TextBox.Text = 100
        End If
        If Val(Me.c3Tol_TextBox.Text) < -100 Then
            Me.c3Tol_TextBox.Text = -100
        End If
    End Sub

    Private Sub c3Tol_TextBox_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles c3Tol_TextBox.KeyPress
        Dim KeyAscii As Short

        KeyAscii = Asc(e.KeyChar)
        KeyAscii = ValidateTextPercent(KeyAscii)
        e.KeyChar = Chr(KeyAscii)

        If (KeyAscii = 0) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Fills the R and C boxes with suggested values. The external-loop path uses the loop
    ''' parameters, and the other path calls SuggestInternalRCs.
    ''' </summary>
    Private Sub suggestRC_Button_Click(sender As System.Object, e As System.EventArgs) Handles suggestRC_Button.Click
        Dim c1 As Single
        Dim c2 As Single
        Dim c3 As Single
        Dim r2 As Single
        Dim r3 As Single
        Dim selected_c3_index As Single

        Dim s_currentCP As String
        ' Requires a selected charge pump current, because Items.Item with SelectedIndex -1
        ' throws.
        s_currentCP = Me.currentCP_ComboBox.Items.Item(Me.currentCP_ComboBox.SelectedIndex)
        Dim s_c3 As String
        s_c3 = Me.c3_TextBox.Text

        'Validate main parameters
        If (ValidateNotRCs() = True) Then

            ' SuggestRCs fills c1, c2, c3, r2, r3 and selected_c3_index from the loop targets. The
            ' current C3 text is passed in as an input, and N and P are converted with
            ' CLng(Val(...)).
            If (Me.externalLoop_CheckBox.CheckState = CheckState.Checked) Then 'If control internal compute RC
                SuggestRCs(val2(s_currentCP), val2(Me.currentCPMargin_TextBox.Text), val2(Me.kVCO_TextBox.Text), val2(Me.kVCOMargin_TextBox.Text), val2(Me.loopBW_TextBox.Text), _
                    val2(Me.gamma_TextBox.Text), val2(Me.t3Tot1_TextBox.Text), CLng(Val(Me.n_TextBox.Text)), CLng(Val(Me.p_TextBox.Text)), _
                    val2(s_c3), val2(Me.phaseMargin_TextBox.Text), c1, c2, c3, r2, r3, selected_c3_index)
                ' Values are snapped to standard component values before display, so the boxes
                ' show the snapped values.
                If (standardRC_CheckBox.Checked = True) Then
                    c1 = adjustCapacitorToStandardValue(c1)
                    c2 = adjustCapacitorToStandardValue(c2)
                    c3 = adjustCapacitorToStandardValue(c3)
                    r2 = adjustResistorToStandardValue(r2)
                    r3 = adjustResistorToStandardValue(r3)

                End If
                ' Each assignment raises that box's TextChanged handler. C3 is written before R3,
                ' so the recompute triggered at the R3 write sees both new values.
                c1_TextBox.Text = DisplaySingle(2, c1)
                c2_TextBox.Text = DisplaySingle(2, c2)
                c3_TextBox.Text = DisplaySingle(2, c3)
                r2_TextBox.Text = DisplaySingle(2, r2)
                r3_TextBox.Text = DisplaySingle(2, r3)
                ' The Single index is rounded by CInt. The R3 combo is reset to its first entry,
                ' and both changes can fire the combo handlers.
                c3_ComboBox.SelectedIndex = CInt(selected_c3_index)
                r3_ComboBox.SelectedIndex = 0
                ' Suggested values are exact, so every tolerance is reset to zero.
                c1Tol_TextBox.Text = "0"
                c2Tol_TextBox.Text = "0"
                c3Tol_TextBox.Text = "0"
                r2Tol_TextBox.Text = "0"
                r3Tol_TextBox.Text = "0"
            Else
                ' The results are left in the locals here; this handler writes none of them to
                ' controls.
                SuggestInternalRCs(c1, r2, c2, r3, c3)  'Else compute internal RC
            End If
        End If
    End Sub

    ''' <summary>
    ''' Switches the form between external-loop mode and internal mode, enabling or disabling the
    ''' matching controls, then recalculates.
    ''' </summary>
    Private Sub externalLoop_CheckBox_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles externalLoop_CheckBox.CheckedChanged
        Dim sC3, sR3 As String
        Dim sEditBackColor As System.Drawing.Color

        ' The window colour marks the phase margin, gamma and T3/T1 boxes as in use; the light
        ' control colour marks them as unused in internal mode.
        If (Me.externalLoop_CheckBox.CheckState = CheckState.Checked) Then
            sEditBackColor = System.Drawing.SystemColors.Window
        Else
            sEditBackColor = System.Drawing.SystemColors.ControlLight
        End If
        Me.phaseMargin_TextBox.BackColor = sEditBackColor
        Me.gamma_TextBox.BackColor = sEditBackColor
        Me.t3Tot1_TextBox.BackColor = sEditBackColor

        currentCP_ComboBox.Enabled = (externalLoop_CheckBox.CheckState = CheckState.Checked)

        ' Standard-value snapping is cleared before being disabled, so it cannot stay on while
        ' unavailable.
        If (externalLoop_CheckBox.CheckState <> CheckState.Checked) Then
            standardRC_CheckBox.Checked = False
        End If
        standardRC_CheckBox.Enabled = (externalLoop_CheckBox.CheckState = CheckState.Checked)

        ' Internal mode enables the C1/R2/C2 combo boxes, and external mode enables their text and
        ' tolerance boxes. The C3/R3 controls are not switched here.
        c1_ComboBox.Enabled = (externalLoop_CheckBox.CheckState <> CheckState.Checked)
        r2_ComboBox.Enabled = (externalLoop_CheckBox.CheckState <> CheckState.Checked)
        c2_ComboBox.Enabled = (externalLoop_CheckBox.CheckState <> CheckState.Checked)
        c2_TextBox.Enabled = (externalLoop_CheckBox.CheckState = CheckState.Checked)
        r2_TextBox.Enabled = (externalLoop_CheckBox.CheckState = CheckState.Checked)
        c1_TextBox.Enabled = (externalLoop_CheckBox.CheckState = CheckState.Checked)
        c2Tol_TextBox.Enabled = (externalLoop_CheckBox.CheckState = CheckState.Checked)
        r2Tol_TextBox.Enabled = (externalLoop_CheckBox.CheckState = CheckState.Checked)
        c1Tol_TextBox.Enabled = (externalLoop_CheckBox.CheckState = CheckState.Checked)

        ' Before initialization no calculation runs, and gbCalculateSuccess keeps whatever value
        ' it already had.
        If program_Initialized = True Then
            Calculate(-1)
        End If

        ' Shows the achieved phase margin and bandwidth from the globals Calculate leaves. Both
        ' combo boxes need a selection for the item reads.
        If gbCalculateSuccess = True Then
            sR3 = Me.r3_ComboBox.Items.Item(Me.r3_ComboBox.SelectedIndex)
            sC3 = Me.c3_ComboBox.Items.Item(Me.c3_ComboBox.SelectedIndex)
            Me.phaseMargin_TextBox.Text = gPMactual
            Me.loopBW_TextBox.Text = DisplaySingle(gDISP_PRECISION, gBWactual)
            Me.order3BW_TextBox.Text = DisplaySingle(gDISP_PRECISION, 1 / (2 * PI * val2(sR3) * val2(sC3)))
            Me.attenuation_TextBox.Text = DisplaySingle(gDISP_PRECISION, -20 * log10(1 / Sqrt((2 * PI * val2(Me.pFDFreq_TextBox.Text) * val2(sR3) * val2(sC3)) ^ 2 + 1)))

        End If

        gbModified = gbEnableModified
        cap(gbModified)
    End Sub

    ''' <summary>
    ''' Each graph button uses one pattern: calculate the curve, record it in functionCurveNo, show
    ''' only its slot, and open the chart with axis scales and units.
    ''' </summary>
    Private Sub closedLoop_Button_Click(sender As System.Object, e As System.EventArgs) Handles closedLoop_Button.Click

        Calculate(1)
        If gbCalculateSuccess = True Then
            functionCurveNo = 1
            UnShowAllGraphs()
            gGraphArrayShow(1) = True
            mSChart("log", "lin", "dB", "Closed Loop")
        End If
    End Sub

    Private Sub openLoop_Button_Click(sender As System.Object, e As System.EventArgs) Handles openLoop_Button.Click
        Calculate(9)
        If gbCalculateSuccess = True Then
            functionCurveNo = 9
            UnShowAllGraphs()
            gGraphArrayShow(9) = True
            mSChart("log", "lin", "dB", "Open Loop")
        End If
    End Sub

    Private Sub phaseMargin_Button_Click(sender As System.Object, e As System.EventArgs) Handles phaseMargin_Button.Click
        Calculate(2)
        If gbCalculateSuccess = True Then
            functionCurveNo = 2
            UnShowAllGraphs()
            gGraphArrayShow(2) = True
            mSChart("log", "lin", "Deg", "Phase Margin")
        End If
    End Sub

    ''' <summary>
    ''' Closes chart slots 0 to 19 by invoking each chart's OK handler directly. DoEvents lets each
    ''' close be processed before the next.
    ''' </summary>
    Private Sub closeAll_Button_Click(sender As System.Object, e As System.EventArgs) Handles closeAll_Button.Click
        Dim i As Long
        For i = 0 To 19
            If Not myCharts(i) Is Nothing Then
                myCharts(i).oK_Button_Click(myCharts(i).oK_Button, New System.EventArgs())
                System.Windows.Forms.Application.DoEvents()
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Writes the settings to a fixed file in the application directory, then End stops the whole
    ''' process.
    ''' </summary>
    Private Sub Apply_Button_Click(sender As System.Object, e As System.EventArgs) Handles Apply_Button.Click
        gstrFullFileName = My.Application.Info.DirectoryPath & "\CDCE72010_init.tps"
        SaveFile()
        Me.Close()
        End
    End Sub

    ''' <summary>
    ''' Closes without saving and ends the process.
    ''' </summary>
    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
        End
    End Sub

    Private Sub filterTransfer_Button_Click(sender As System.Object, e As System.EventArgs) Handles filterTransfer_Button.Click
        Calculate(gGRAPH_FILTER_TRANSFER)
        If gbCalculateSuccess = True Then
            functionCurveNo = gGRAPH_FILTER_TRANSFER
            UnShowAllGraphs()
            gGraphArrayShow(gGRAPH_FILTER_TRANSFER) = True
            mSChart("log", "log", "dB", "Filter Transfer")
        End If
    End Sub

    ''' <summary>
    ''' Noise transfer calculates curve 3 but shows slots 3 to 8 together on one chart.
    ''' </summary>
    Private Sub noiseTransfer_Button_Click(sender As System.Object, e As System.EventArgs) Handles noiseTransfer_Button.Click
        'display a type of graphic

        Calculate(3)
        If gbCalculateSuccess = True Then
            UnShowAllGraphs()
            functionCurveNo = 3
            gGraphArrayShow(3) = True
            gGraphArrayShow(4) = True
            gGraphArrayShow(5) = True
            gGraphArrayShow(6) = True
            gGraphArrayShow(7) = True
            gGraphArrayShow(8) = True

            mSChart("log", "lin", "dB", "Noise Transfer")
        End If
    End Sub

    ''' <summary>
    ''' Finds the loop's crossover with FindRoot2 and reports the bandwidth and phase margin there,
    ''' also storing them in the globals.
    ''' </summary>
    Private Sub root_Button_Click(sender As System.Object, e As System.EventArgs) Handles root_Button.Click
        Dim rootCal As Single
        Dim thetaCal As Single
        Dim fmaCal As Single

        rootCal = FindRoot2()
        fmaCal = Func_T(rootCal, thetaCal)

        ' The root is treated as an angular frequency: 628.32 divided by 2π gives 100.
        gBWactual = CSng(rootCal / (2 * PI))
        ' The thetaCal value that Func_T leaves is taken as radians, converted to degrees and offset
        ' by 180. -2.0944 rad (-120 deg) gives 60 deg.
        gPMactual = CSng(180 + 180 / PI * thetaCal)

        MsgBox("Root is " & rootCal & vbCrLf & "f(root) = " & fmaCal & vbCrLf & "BWactual = " & gBWactual & " Khz" & vbCrLf & "PMactual = " & gPMactual & " deg", MsgBoxStyle.Information, gstrDLG_TITLE)
    End Sub

    ''' <summary>
    ''' Same as Cancel: close and end the process without saving.
    ''' </summary>
    Private Sub exit_Button_Click(sender As System.Object, e As System.EventArgs) Handles exit_Button.Click
        Me.Close()
        End
    End Sub

    'TextCTol KeyPress
    Private Sub TextCTol_KeyPress(ByRef KeyAscii As Short)
        ' KeyAscii is ByRef, so the caller's code becomes 0 when the key is rejected.
        KeyAscii = ValidateTextPercent(KeyAscii)
    End Sub

    ''' <summary>
    ''' Every key is replaced with 0 and marked handled, so nothing can be typed into the output
    ''' box.
    ''' </summary>
    Private Sub output_TextBox_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles output_TextBox.KeyPress
        Dim KeyAscii As Short

        KeyAscii = Asc(e.KeyChar)
        KeyAscii = 0
        e.KeyChar = Chr(KeyAscii)

        If (KeyAscii = 0) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Any nonzero value, such as -1 or 2, maps to True.
    ''' </summary>
    Public Function ZeroOneToBool(ZeroOrOne As Long) As Boolean
        If ZeroOrOne = 0 Then
            ZeroOneToBool = False
        Else
            ZeroOneToBool = True
        End If
    End Function

    ''' <summary>
    ''' Returns the text "1" or "0", not a number.
    ''' </summary>
    Public Function BoolToZeroOrOne(bol As Boolean) As String
        If bol = True Then
            BoolToZeroOrOne = "1"
        Else
            BoolToZeroOrOne = "0"
        End If
    End Function

    ''' <summary>
    ''' Asks only when gbModified is set, and saves to the same file as Apply. Answering No leaves
    ''' the flag unchanged.
    ''' </summary>
    Public Sub HandleFileModified()
        If gbModified = True Then
            If MsgBox("Transfer setting into CDCE72010 GUI?", vbYesNo, gstrDLG_TITLE) = vbYes Then
                gstrFullFileName = My.Application.Info.DirectoryPath & "\CDCE72010_init.tps"
                SaveFile()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the caption to gstrMAIN_TITLE; the passed flag does not change the text.
    ''' </summary>
    Public Sub cap(gbModified As Boolean)
        Me.Text = gstrMAIN_TITLE
    End Sub

    ''' <summary>
    ''' Appends s2 and a line break to s in place through ByRef.
    ''' </summary>
    Public Sub Cat(ByRef s As String, ByRef s2 As String)
        s = s & s2 & vbCrLf
    End Sub

    ''' <summary>
    ''' Accepts characters in gPower3Symbols, E or e (69, 101) for exponents, minus (45), point
    ''' (46), digits (48–57) and backspace (8). Anything else returns 0. A nonzero InStr position
    ''' counts as a match.
    ''' </summary>
    Public Function ValidateTextParams(KeyAscii As Integer) As Long
        ValidateTextParams = KeyAscii
        If InStr(1, gPower3Symbols, Chr(KeyAscii)) Then
        ElseIf KeyAscii = 69 Or KeyAscii = 101 Then
        ElseIf KeyAscii = 45 Then
        ElseIf KeyAscii = 46 Then
        ElseIf KeyAscii >= 48 And KeyAscii <= 57 Then
        ElseIf KeyAscii = 8 Then
        Else
            ValidateTextParams = 0
        End If
    End Function

    ''' <summary>
    ''' Divider boxes take only digits and backspace, so no sign, point or exponent.
    ''' </summary>
    Public Function ValidateTextDividers(KeyAscii As Integer) As Long
        ValidateTextDividers = KeyAscii
        If KeyAscii >= 48 And KeyAscii <= 57 Then
        ElseIf KeyAscii = 8 Then
        Else
            ValidateTextDividers = 0
        End If
    End Function

    ''' <summary>
    ''' Allows minus, digits and backspace; returns 0 for anything else.
    ''' </summary>
    Public Function ValidateTextPercent(ByRef KeyAscii As Short) As Integer
        ValidateTextPercent = KeyAscii
        If KeyAscii = 45 Then
        ElseIf KeyAscii >= 48 And KeyAscii <= 57 Then
        ElseIf KeyAscii = 8 Then
        Else
            ValidateTextPercent = 0
        End If
    End Function

End Class
