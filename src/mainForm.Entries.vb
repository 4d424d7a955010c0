' Validates keystrokes and edits for the form's frequency, divider, loop and filter text boxes,
' and keeps the frequency boxes consistent with the R, N, P and M dividers. Each KeyPress handler
' passes the character code through a validator and swallows the key when the result is 0. The
' three frequency KeyPress handlers also record in gstrGUI_Freq_KeyPress which box the user is
' typing in. Each frequency TextChanged handler recalculates the others only when that record
' names its own box, so the values it writes into the other boxes raise their events without
' starting another recalculation. Divider edits set the record to "Ref" and call the reference
' handler directly. The remaining handlers clamp values or paint bad ones red until the box is
' entered again, and most mark the form modified through gbEnableModified and cap.
Option Strict Off
Option Explicit On
Imports System.Math
Partial Public Class mainForm
    Inherits System.Windows.Forms.Form
#Region "Frequency Entry"
    ''' <summary>
    ''' Runs on every change of the phase-detector text, including values written by the VCO and
    ''' output handlers; in that case only the attenuation update runs, because the recalculation
    ''' below is gated on the source flag.
    ''' </summary>
    Private Sub pFDFreq_TextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pFDFreq_TextBox.TextChanged
        If program_Initialized Then
            ' An empty box becomes 1, which raises this event again; the nested call does the work
            ' with 1, and then the outer call repeats it.
            If (pFDFreq_TextBox.Text = "") Then pFDFreq_TextBox.Text = "1"

            ' Attenuation in dB is 20*log10(sqrt((2*pi*f*R3*C3)^2 + 1)) at the phase-detector
            ' frequency f. When 2*pi*f*R3*C3 = 1 the result is about 3.01 dB, and when it is 10 it
            ' is about 20.04 dB. If any of the three values is zero the update is skipped and the
            ' old attenuation text stays.
            If val2(r3_TextBox.Text) <> 0 And val2(c3_TextBox.Text) <> 0 And val2(pFDFreq_TextBox.Text) <> 0 Then attenuation_TextBox.Text = DisplaySingle(gDISP_PRECISION, -20 * log10(1 / Sqrt((2 * PI * val2(pFDFreq_TextBox.Text) * val2(r3_TextBox.Text) * val2(c3_TextBox.Text)) ^ 2 + 1)))

            ' Only typing in this box drives the other frequencies; while the flag is PFD, the VCO
            ' and output handlers see a different source and leave the remaining boxes alone.
            If gstrGUI_Freq_KeyPress <> "PFD" Then Exit Sub
            ' The forward relations are ref = pfd*R, vco = pfd*N*P and out = vco/(P*M) = pfd*N/M.
            ' For example, pfd = 1e6, R = 10, N = 100, P = 1 and M = 2 give ref = 10e6, vco =
            ' 100e6 and out = 50e6.
            refFreq_TextBox.Text = DisplaySingle(gDISP_PRECISION, val2(pFDFreq_TextBox.Text) * Val(r_TextBox.Text))
            vCOFreq_TextBox.Text = DisplaySingle(gDISP_PRECISION, val2(pFDFreq_TextBox.Text) * Val(n_TextBox.Text) * Val(p_TextBox.Text))
            outFreq_TextBox.Text = DisplaySingle(gDISP_PRECISION, val2(pFDFreq_TextBox.Text) * Val(n_TextBox.Text) / Val(m_TextBox.Text))
            ' The modified flag takes the value of gbEnableModified rather than True, so an edit
            ' counts as a modification only while that switch is on; cap then receives the result.
            gbModified = gbEnableModified

            Call cap(gbModified)
        End If
    End Sub

    Private Sub pFDFreq_TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pFDFreq_TextBox.KeyPress
        ' The shared validator works on character codes and returns a replacement code, or 0 to
        ' reject the key.
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' The source is recorded before validation, so even a rejected key makes this box the
        ' source, and it stays so until another frequency box is typed in or a divider changes.
        gstrGUI_Freq_KeyPress = "PFD"
        KeyAscii = ValidateTextParams(KeyAscii)
        e.KeyChar = Chr(KeyAscii)
        ' A rejected key is marked handled so that it never reaches the text box.
        If (KeyAscii = 0) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' The label copies the VCO text with a Hz suffix on every change, before the source check, so
    ''' it also follows values written by the other handlers.
    ''' </summary>
    Private Sub vCOFreq_TextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vCOFreq_TextBox.TextChanged
        If program_Initialized Then
            vCOFreq_Label.Text = vCOFreq_TextBox.Text & "Hz"

            If gstrGUI_Freq_KeyPress <> "VCO" Then Exit Sub
            ' The source check comes before this default here, so the value 1 is applied only
            ' while the user is typing in the VCO box.
            If (vCOFreq_TextBox.Text = "") Then vCOFreq_TextBox.Text = "1"

            ' These lines invert vco = pfd*N*P to get pfd = vco/(N*P), ref = pfd*R and out =
            ' vco/(P*M). With vco = 100e6, R = 10, N = 100, P = 1 and M = 2 they give pfd = 1e6,
            ' ref = 10e6 and out = 50e6.
            refFreq_TextBox.Text = DisplaySingle(gDISP_PRECISION, val2(vCOFreq_TextBox.Text) * Val(r_TextBox.Text) / Val(n_TextBox.Text) / Val(p_TextBox.Text))
            pFDFreq_TextBox.Text = DisplaySingle(gDISP_PRECISION, val2(vCOFreq_TextBox.Text) / Val(n_TextBox.Text) / Val(p_TextBox.Text))
            outFreq_TextBox.Text = DisplaySingle(gDISP_PRECISION, val2(vCOFreq_TextBox.Text) / Val(p_TextBox.Text) / Val(m_TextBox.Text))
            gbModified = gbEnableModified

            Call cap(gbModified)
        End If
    End Sub

    Private Sub vCOFreq_TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles vCOFreq_TextBox.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        gstrGUI_Freq_KeyPress = "VCO"
        KeyAscii = ValidateTextParams(KeyAscii)
        e.KeyChar = Chr(KeyAscii)
        If (KeyAscii = 0) Then e.Handled = True
    End Sub

    Private Sub outFreq_TextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles outFreq_TextBox.TextChanged
        If program_Initialized Then
            ' The output box uses the same source gate, and its empty-text default also applies
            ' only while the user is typing here.
            If gstrGUI_Freq_KeyPress <> "Out" Then Exit Sub
            If (outFreq_TextBox.Text = "") Then outFreq_TextBox.Text = "1"

            ' The inverse of out = vco/(P*M) = pfd*N/M: ref = out*M*R/N, pfd = out*M/N and
            ' vco = out*P*M, since the VCO feeds both P and M before the output.
            refFreq_TextBox.Text = DisplaySingle(gDISP_PRECISION, val2(outFreq_TextBox.Text) * Val(r_TextBox.Text) * Val(m_TextBox.Text) / Val(n_TextBox.Text))
            pFDFreq_TextBox.Text = DisplaySingle(gDISP_PRECISION, val2(outFreq_TextBox.Text) * Val(m_TextBox.Text) / Val(n_TextBox.Text))
            vCOFreq_TextBox.Text = DisplaySingle(gDISP_PRECISION, val2(outFreq_TextBox.Text) * Val(p_TextBox.Text) * Val(m_TextBox.Text))
            gbModified = gbEnableModified

            Call cap(gbModified)
        End If
    End Sub

    Private Sub outFreq_TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles outFreq_TextBox.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        gstrGUI_Freq_KeyPress = "Out"
        KeyAscii = ValidateTextParams(KeyAscii)
        e.KeyChar = Chr(KeyAscii)
        If (KeyAscii = 0) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' A divider below 1, including empty or non-numeric text that Val reads as 0, is reset to 1.
    ''' That assignment raises this event again, so the nested call runs the recalculation with 1
    ''' and the outer call runs it a second time.
    ''' </summary>
    Private Sub r_TextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles r_TextBox.TextChanged
        If program_Initialized Then
            If (Val(r_TextBox.Text) < 1) Then r_TextBox.Text = "1"
            ' A divider edit is treated as an edit of the reference frequency: the source flag is
            ' set to Ref and the reference handler is called directly, as if the user had typed
            ' there.
            gstrGUI_Freq_KeyPress = "Ref"
            Call refFreq_TextBox_TextChanged(refFreq_TextBox, New System.EventArgs())
            gbModified = gbEnableModified
            Call cap(gbModified)
        End If
    End Sub

    Private Sub r_TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles r_TextBox.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' Divider keys go through ValidateTextDividers instead of the parameter validator, and
        ' divider boxes do not record a frequency source.
        KeyAscii = ValidateTextDividers(KeyAscii)
        e.KeyChar = Chr(KeyAscii)
        If (KeyAscii = 0) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' N follows the same sequence as R: below 1 becomes 1, then the reference handler is called
    ''' with Ref as the source.
    ''' </summary>
    Private Sub n_TextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles n_TextBox.TextChanged
        If program_Initialized Then
            If (Val(n_TextBox.Text) < 1) Then n_TextBox.Text = CStr(1)
            gstrGUI_Freq_KeyPress = "Ref"
            Call refFreq_TextBox_TextChanged(refFreq_TextBox, New System.EventArgs())
            gbModified = gbEnableModified
            Call cap(gbModified)
        End If
    End Sub

    Private Sub n_TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n_TextBox.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        KeyAscii = ValidateTextDividers(KeyAscii)
        e.KeyChar = Chr(KeyAscii)
        If (KeyAscii = 0) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' P follows the same clamp-and-recalculate sequence as R and N.
    ''' </summary>
    Private Sub p_TextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles p_TextBox.TextChanged
        If program_Initialized Then
            If (Val(p_TextBox.Text) < 1) Then p_TextBox.Text = CStr(1)
            gstrGUI_Freq_KeyPress = "Ref"
            Call refFreq_TextBox_TextChanged(refFreq_TextBox, New System.EventArgs())
            gbModified = gbEnableModified
            Call cap(gbModified)
        End If

    End Sub

    Private Sub p_TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles p_TextBox.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        KeyAscii = ValidateTextDividers(KeyAscii)
        e.KeyChar = Chr(KeyAscii)
        If (KeyAscii = 0) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' M follows the same clamp-and-recalculate sequence; with every divider held at 1 or more, the
    ''' frequency handlers do not divide by a zero divider once initialized.
    ''' </summary>
    Private Sub m_TextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_TextBox.TextChanged
        If program_Initialized Then
            If (Val(m_TextBox.Text) < 1) Then m_TextBox.Text = CStr(1)
            gstrGUI_Freq_KeyPress = "Ref"
            Call refFreq_TextBox_TextChanged(refFreq_TextBox, New System.EventArgs())
            gbModified = gbEnableModified
            Call cap(gbModified)
        End If
    End Sub

    Private Sub m_TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles m_TextBox.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        KeyAscii = ValidateTextDividers(KeyAscii)
        e.KeyChar = Chr(KeyAscii)
        If (KeyAscii = 0) Then e.Handled = True
    End Sub
#End Region
#Region "Loop Information Entry"
    ''' <summary>
    ''' Positivity is checked only while the external loop option is checked, and this handler never
    ''' marks the form modified.
    ''' </summary>
    Private Sub gamma_TextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gamma_TextBox.TextChanged
        If externalLoop_CheckBox.CheckState = CheckState.Checked Then
            If val2(gamma_TextBox.Text) <= 0 Then
                gamma_TextBox.BackColor = System.Drawing.Color.Red
            Else
                gamma_TextBox.BackColor = System.Drawing.SystemColors.Window
            End If
        End If
    End Sub

    ''' <summary>
    ''' With the external loop option unchecked, every typed key is rejected, so the box is
    ''' read-only from the keyboard.
    ''' </summary>
    Private Sub gamma_TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles gamma_TextBox.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If externalLoop_CheckBox.CheckState = CheckState.Checked Then
            KeyAscii = ValidateTextParams(KeyAscii)
        Else
            KeyAscii = 0
        End If
        e.KeyChar = Chr(KeyAscii)
        If (KeyAscii = 0) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Entering the box clears the red warning so the value can be corrected; the next TextChanged
    ''' paints it red again if it is still not positive.
    ''' </summary>
    Private Sub gamma_TextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles gamma_TextBox.Enter
        If externalLoop_CheckBox.CheckState = CheckState.Checked Then gamma_TextBox.BackColor = System.Drawing.SystemColors.Window
    End Sub

    ''' <summary>
    ''' Same rule as gamma: red for zero, negative or unparsable text while the external loop option
    ''' is checked, and no modification flag.
    ''' </summary>
    Private Sub t3Tot1_TextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t3Tot1_TextBox.TextChanged
        If externalLoop_CheckBox.CheckState = CheckState.Checked Then
            If val2(t3Tot1_TextBox.Text) <= 0 Then
                t3Tot1_TextBox.BackColor = System.Drawing.Color.Red
            Else
                t3Tot1_TextBox.BackColor = System.Drawing.SystemColors.Window
            End If
        End If
    End Sub

    Private Sub t3Tot1_TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t3Tot1_TextBox.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If externalLoop_CheckBox.CheckState = CheckState.Checked Then
            KeyAscii = ValidateTextParams(KeyAscii)
        Else
            KeyAscii = 0
        End If
        e.KeyChar = Chr(KeyAscii)
        If (KeyAscii = 0) Then e.Handled = True
    End Sub

    Private Sub t3Tot1_TextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t3Tot1_TextBox.Enter
        If externalLoop_CheckBox.CheckState = CheckState.Checked Then t3Tot1_TextBox.BackColor = System.Drawing.SystemColors.Window
    End Sub

    ''' <summary>
    ''' A new unit selection counts as a modification without any check of the value box.
    ''' </summary>
    Private Sub currentCP_ComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles currentCP_ComboBox.SelectedIndexChanged
        gbModified = gbEnableModified
        Call cap(gbModified)
    End Sub

    ''' <summary>
    ''' Every edit resets the background to the window color and marks the form modified, with no
    ''' range check.
    ''' </summary>
    Private Sub currentCP_TextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles currentCP_TextBox.TextChanged
        currentCP_TextBox.BackColor = System.Drawing.SystemColors.Window
        gbModified = gbEnableModified
        Call cap(gbModified)
    End Sub

    Private Sub currentCP_TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles currentCP_TextBox.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        KeyAscii = ValidateTextParams(KeyAscii)
        e.KeyChar = Chr(KeyAscii)
        If (KeyAscii = 0) Then e.Handled = True
    End Sub

    Private Sub currentCP_TextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles currentCP_TextBox.Enter
        currentCP_TextBox.BackColor = System.Drawing.SystemColors.Window
    End Sub

    ''' <summary>
    ''' The modification is recorded before clamping. A value outside -100 to 100, such as 150, is
    ''' replaced by the limit (100), which raises this event again and records the modification a
    ''' second time.
    ''' </summary>
    Private Sub currentCPMargin_TextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles currentCPMargin_TextBox.TextChanged
        gbModified = gbEnableModified
        Call cap(gbModified)
        If (Val(currentCPMargin_TextBox.Text) > 100) Then currentCPMargin_TextBox.Text = CStr(100)
        If (Val(currentCPMargin_TextBox.Text) < -100) Then currentCPMargin_TextBox.Text = CStr(-100)
    End Sub

    ''' <summary>
    ''' The margin and tolerance boxes all share ValidateTextPercent.
    ''' </summary>
    Private Sub currentCPMargin_TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles currentCPMargin_TextBox.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        KeyAscii = ValidateTextPercent(KeyAscii)
        e.KeyChar = Chr(KeyAscii)
        If (KeyAscii = 0) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Like currentCP, any edit clears the background and counts as a modification, with no range
    ''' check.
    ''' </summary>
    Private Sub kVCO_TextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kVCO_TextBox.TextChanged
        kVCO_TextBox.BackColor = System.Drawing.SystemColors.Window
        gbModified = gbEnableModified
        Call cap(gbModified)
    End Sub

    Private Sub kVCO_TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles kVCO_TextBox.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        KeyAscii = ValidateTextParams(KeyAscii)
        e.KeyChar = Chr(KeyAscii)
        If (KeyAscii = 0) Then e.Handled = True
    End Sub

    Private Sub kVCO_TextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles kVCO_TextBox.Enter
        kVCO_TextBox.BackColor = System.Drawing.SystemColors.Window
    End Sub

    ''' <summary>
    ''' Same -100 to 100 clamp as currentCPMargin, including the second modification record after a
    ''' clamp.
    ''' </summary>
    Private Sub kVCOMargin_TextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kVCOMargin_TextBox.TextChanged
        gbModified = gbEnableModified
        Call cap(gbModified)
        If (Val(kVCOMargin_TextBox.Text) > 100) Then kVCOMargin_TextBox.Text = CStr(100)
        If (Val(kVCOMargin_TextBox.Text) < -100) Then kVCOMargin_TextBox.Text = CStr(-100)
    End Sub

    Private Sub kVCOMargin_TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles kVCOMargin_TextBox.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        KeyAscii = ValidateTextPercent(KeyAscii)
        e.KeyChar = Chr(KeyAscii)
        If (KeyAscii = 0) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' With the external loop option checked, zero or less (including empty text, which Val reads
    ''' as 0) is painted red, and the handler exits before the defaults, clamps and modification
    ''' flag below.
    ''' </summary>
    Private Sub phaseMargin_TextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles phaseMargin_TextBox.TextChanged
        If externalLoop_CheckBox.CheckState = CheckState.Checked Then
            If Val(phaseMargin_TextBox.Text) <= 0 Then
                phaseMargin_TextBox.BackColor = System.Drawing.Color.Red
                Exit Sub
            Else
                phaseMargin_TextBox.BackColor = System.Drawing.SystemColors.Window
            End If
        End If

        ' Reached when the option is unchecked or the value is positive. Empty text becomes 45 and
        ' values are clamped to 0..90, so 120 becomes 90; each replacement raises this event again
        ' before the outer call finishes.
        If (phaseMargin_TextBox.Text) = "" Then phaseMargin_TextBox.Text = "45"

        If Val(phaseMargin_TextBox.Text) < 0 Then phaseMargin_TextBox.Text = CStr(0)
        If Val(phaseMargin_TextBox.Text) > 90 Then phaseMargin_TextBox.Text = CStr(90)

        gbModified = gbEnableModified
        Call cap(gbModified)
    End Sub

    ''' <summary>
    ''' Read-only from the keyboard unless the external loop option is checked, like gamma and
    ''' t3Tot1, although the actual-value button can still write here.
    ''' </summary>
    Private Sub phaseMargin_TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles phaseMargin_TextBox.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If externalLoop_CheckBox.CheckState = CheckState.Checked Then
            KeyAscii = ValidateTextParams(KeyAscii)
        Else
            KeyAscii = 0
        End If
        e.KeyChar = Chr(KeyAscii)
        If (KeyAscii = 0) Then e.Handled = True
    End Sub

    Private Sub phaseMargin_TextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles phaseMargin_TextBox.Enter
        If externalLoop_CheckBox.CheckState = CheckState.Checked Then phaseMargin_TextBox.BackColor = System.Drawing.SystemColors.Window
    End Sub

    ''' <summary>
    ''' Unlike the gated boxes, loop bandwidth is always checked; zero or less turns red and is not
    ''' recorded as a modification.
    ''' </summary>
    Private Sub loopBW_TextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles loopBW_TextBox.TextChanged
        If Val(loopBW_TextBox.Text) <= 0 Then
            loopBW_TextBox.BackColor = System.Drawing.Color.Red
        Else
            loopBW_TextBox.BackColor = System.Drawing.SystemColors.Window
            gbModified = gbEnableModified
            Call cap(gbModified)
        End If
    End Sub

    Private Sub loopBW_TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles loopBW_TextBox.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        KeyAscii = ValidateTextParams(KeyAscii)
        e.KeyChar = Chr(KeyAscii)
        If (KeyAscii = 0) Then e.Handled = True
    End Sub

    Private Sub loopBW_TextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles loopBW_TextBox.Enter
        loopBW_TextBox.BackColor = System.Drawing.SystemColors.Window
    End Sub

    ''' <summary>
    ''' Attenuation is filled in by the phase-detector handler, so each recalculation there also
    ''' marks the form modified through this handler.
    ''' </summary>
    Private Sub attenuation_TextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles attenuation_TextBox.TextChanged
        gbModified = gbEnableModified
        Call cap(gbModified)
    End Sub

    ''' <summary>
    ''' Every key is rejected, so attenuation can change only through code.
    ''' </summary>
    Private Sub attenuation_TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles attenuation_TextBox.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        KeyAscii = 0
        e.KeyChar = Chr(KeyAscii)
        If (KeyAscii = 0) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' This box also rejects every key.
    ''' </summary>
    Private Sub order3BW_TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles order3BW_TextBox.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        KeyAscii = 0
        e.KeyChar = Chr(KeyAscii)
        If (KeyAscii = 0) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Calculate runs with -1, and the achieved values replace the entered phase margin and
    ''' bandwidth only when gbCalculateSuccess reports success.
    ''' </summary>
    Private Sub CalculateActual_Button_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CalculateActual_Button.Click
        Call Calculate(-1)
        If gbCalculateSuccess Then
            ' Phase margin is written with CStr at full precision, while bandwidth goes through
            ' DisplaySingle. Both writes raise the boxes' TextChanged handlers, so the results go
            ' through the phase margin's red check or 0..90 clamp and the bandwidth's positivity
            ' check.
            phaseMargin_TextBox.Text = CStr(gPMactual)
            loopBW_TextBox.Text = DisplaySingle(gDISP_PRECISION, gBWactual)
        End If
    End Sub
#End Region
#Region "Filter Parameter Entry"
    ''' <summary>
    ''' A unit selection change marks the form modified without revalidating the value box.
    ''' </summary>
    Private Sub c1_ComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c1_ComboBox.SelectedIndexChanged
        gbModified = gbEnableModified
        Call cap(gbModified)
    End Sub

    Private Sub c1_TextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c1_TextBox.TextChanged
        ' Component values must be positive; zero, negative or unparsable text turns the box red
        ' and skips the modification flag until a valid value is typed.
        If val2(c1_TextBox.Text) <= 0 Then
            c1_TextBox.BackColor = System.Drawing.Color.Red
        Else
            c1_TextBox.BackColor = System.Drawing.SystemColors.Window
            gbModified = gbEnableModified
            Call cap(gbModified)
        End If
    End Sub

    Private Sub c1_TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles c1_TextBox.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        KeyAscii = ValidateTextParams(KeyAscii)
        e.KeyChar = Chr(KeyAscii)
        If (KeyAscii = 0) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Entering the box clears the red warning; the next edit repaints it if the value is still not
    ''' positive.
    ''' </summary>
    Private Sub c1_TextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1_TextBox.Enter
        c1_TextBox.BackColor = System.Drawing.SystemColors.Window
    End Sub

    ''' <summary>
    ''' Tolerances share the -100 to 100 clamp used by the margins; because the modification is
    ''' recorded before clamping, a clamped entry records it twice.
    ''' </summary>
    Private Sub c1Tol_TextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c1Tol_TextBox.TextChanged
        gbModified = gbEnableModified
        Call cap(gbModified)
        If (Val(c1Tol_TextBox.Text) > 100) Then c1Tol_TextBox.Text = CStr(100)
        If (Val(c1Tol_TextBox.Text) < -100) Then c1Tol_TextBox.Text = CStr(-100)
    End Sub

    Private Sub c1Tol_TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles c1Tol_TextBox.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        KeyAscii = ValidateTextPercent(KeyAscii)
        e.KeyChar = Chr(KeyAscii)
        If (KeyAscii = 0) Then e.Handled = True
    End Sub

    Private Sub r2_ComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles r2_ComboBox.SelectedIndexChanged
        gbModified = gbEnableModified
        Call cap(gbModified)
    End Sub

    ''' <summary>
    ''' R2 follows the same positive-value rule and red warning as C1.
    ''' </summary>
    Private Sub r2_TextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles r2_TextBox.TextChanged
        If val2(r2_TextBox.Text) <= 0 Then
            r2_TextBox.BackColor = System.Drawing.Color.Red
        Else
            r2_TextBox.BackColor = System.Drawing.SystemColors.Window
            gbModified = gbEnableModified
            Call cap(gbModified)
        End If
    End Sub

    Private Sub r2_TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles r2_TextBox.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        KeyAscii = ValidateTextParams(KeyAscii)
        e.KeyChar = Chr(KeyAscii)
        If (KeyAscii = 0) Then e.Handled = True
    End Sub

    Private Sub r2_TextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles r2_TextBox.Enter
        r2_TextBox.BackColor = System.Drawing.SystemColors.Window
    End Sub

    ''' <summary>
    ''' R2's tolerance uses the same -100 to 100 clamp.
    ''' </summary>
    Private Sub r2Tol_TextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles r2Tol_TextBox.TextChanged
        gbModified = gbEnableModified
        Call cap(gbModified)
        If (Val(r2Tol_TextBox.Text) > 100) Then r2Tol_TextBox.Text = CStr(100)
        If (Val(r2Tol_TextBox.Text) < -100) Then r2Tol_TextBox.Text = CStr(-100)
    End Sub

    Private Sub r2Tol_TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles r2Tol_TextBox.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        KeyAscii = ValidateTextPercent(KeyAscii)
        e.KeyChar = Chr(KeyAscii)
        If (KeyAscii = 0) Then e.Handled = True
    End Sub

    Private Sub c2_ComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c2_ComboBox.SelectedIndexChanged
        gbModified = gbEnableModified
        Call cap(gbModified)
    End Sub

    ''' <summary>
    ''' C2 follows the same positive-value rule and red warning as C1 and R2.
    ''' </summary>
    Private Sub c2_TextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c2_TextBox.TextChanged
        If val2(c2_TextBox.Text) <= 0 Then
            c2_TextBox.BackColor = System.Drawing.Color.Red
        Else
            c2_TextBox.BackColor = System.Drawing.SystemColors.Window
            gbModified = gbEnableModified
            Call cap(gbModified)
        End If
    End Sub

    Private Sub c2_TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles c2_TextBox.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        KeyAscii = ValidateTextParams(KeyAscii)
        e.KeyChar = Chr(KeyAscii)
        If (KeyAscii = 0) Then e.Handled = True
    End Sub

    Private Sub c2_TextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles c2_TextBox.Enter
        c2_TextBox.BackColor = System.Drawing.SystemColors.Window
    End Sub

    ''' <summary>
    ''' C2's tolerance uses the same -100 to 100 clamp as the other tolerances.
    ''' </summary>
    Private Sub c2Tol_TextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c2Tol_TextBox.TextChanged
        gbModified = gbEnableModified
        Call cap(gbModified)
        If (Val(c2Tol_TextBox.Text) > 100) Then c2Tol_TextBox.Text = CStr(100)
        If (Val(c2Tol_TextBox.Text) < -100) Then c2Tol_TextBox.Text = CStr(-100)
    End Sub

    Private Sub c2Tol_TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles c2Tol_TextBox.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        KeyAscii = ValidateTextPercent(KeyAscii)
        e.KeyChar = Chr(KeyAscii)
        If (KeyAscii = 0) Then e.Handled = True
    End Sub
#End Region
End Class
