''' <summary>
''' Designs and analyses a charge-pump PLL loop filter from values read off mainForm. FindRoot
''' bisects for the time constant T1 that gives the wanted phase margin at the wanted loop
''' bandwidth. The tTot1, t3 and total capacitance Ao derived from T1 place the open-loop 0 dB point
''' at that bandwidth. Func_T evaluates the open-loop gain at one angular frequency, and FindRoot2
''' bisects it for the crossover, which Calculate turns into the actual bandwidth and phase margin
''' after optionally filling the graph arrays. The _RCs variants take the loop parameters as
''' arguments: SuggestRCs turns them into component values, and SuggestInternalRCs searches current,
''' phase margin and gamma until these fit the form's component lists, then snaps them to list
''' items. The adjust functions round a value to the nearest entry of a component table.
''' </summary>
Module MathFunctions

    'Global variables
    Public gAo As Single

    '-------------------------------------------------------------------------------------------------------------------
    'Calculate
    'this function calculates the loop transfer function, fills the graph arrays
    'and finds the actual loop bandwidth and phase margin
    '-------------------------------------------------------------------------------------------------------------------
    Function Calculate(ByVal graphIndex As Integer)

        ' Receives the open-loop phase in radians from Func_T at the crossover; it becomes
        ' gPMactual at the end.
        Dim Theta As Single

        ' Any run-time error jumps to hell, leaving gbCalculateSuccess False and the graph arrays
        ' possibly half written.
        On Error GoTo hell
        ' Cleared first so callers can tell a finished run from one stopped by validation or an
        ' error; it is set True only as the last step.
        gbCalculateSuccess = False

        ' On failed validation nothing is computed or graphed and the flag stays False.
        If Not mainForm.ValidateAll() Then Exit Function

        Dim Ao As Single, gainA0 As Single, C1 As Single, C2 As Single, C3 As Single, cp_s As String, CPcurrent As Single
        Dim logF As Single, fLoopBW As Single, gamma As Single, phiD As Single, phiV As Single, KVCO As Single
        Dim n As Long, p As Long, M As Single, R As Single, Phase_margin As Single, R2 As Single, R3 As Single
        Dim wo As Single, w As Single, wt3tot2 As Single
        Dim t3 As Single, T1 As Single, tTot1 As Single, t3OverT1 As Single
        Dim C1Scs_s As String, C2Scs_s As String, R2Scs_s As String, C3Scs_s As String, R3Scs_s As String
        Dim fd As Single, pointIndex As Integer, incr As Single, Tp As Single, To_ As Single, tr As Single
        Dim Kp As ComplexFunctions.cpx, nDiv As ComplexFunctions.cpx, t_1 As ComplexFunctions.cpx, n_Ref As ComplexFunctions.cpx
        Dim N_VCO_div As ComplexFunctions.cpx, g_tRef As ComplexFunctions.cpx, N_PLL_div As ComplexFunctions.cpx, z0 As ComplexFunctions.cpx
        Dim N_E As ComplexFunctions.cpx, hs As ComplexFunctions.cpx, t_ As ComplexFunctions.cpx, h_ As ComplexFunctions.cpx
        Dim g_ As ComplexFunctions.cpx, g_tVCO As ComplexFunctions.cpx

        'get vco variables
        KVCO = val2(mainForm.kVCO_TextBox.Text) + val2(mainForm.kVCOMargin_TextBox.Text) / 100 * val2(mainForm.kVCO_TextBox.Text)
        'get loop variables
        fLoopBW = val2(mainForm.loopBW_TextBox.Text)
        Phase_margin = val2(mainForm.phaseMargin_TextBox.Text)
        ' n and p are read with Val, which takes only a plain leading number; the open-loop gain
        ' carries 1/n and 1/p, and Ao is scaled by 1/(n·p).
        n = Val(mainForm.n_TextBox.Text)
        p = Val(mainForm.p_TextBox.Text)
        ' M and R reach only the case-3 curves (To_ = 1/M, N_PLL_div = z0/R); the bandwidth and
        ' phase margin found below do not depend on them.
        M = Val(mainForm.m_TextBox.Text)
        R = Val(mainForm.r_TextBox.Text)

        ' Parses the selected charge pump entry; a SelectedIndex of -1 makes Items.Item throw,
        ' which lands in the error handler.
        cp_s = mainForm.currentCP_ComboBox.Items.Item(mainForm.currentCP_ComboBox.SelectedIndex)
        ' Like KVCO above, the current is scaled by (1 + margin/100); for example, 0.0004 with a
        ' margin of -20 gives 0.00032.
        CPcurrent = val2(cp_s) + val2(mainForm.currentCPMargin_TextBox.Text) / 100 * val2(cp_s)
        gamma = val2(mainForm.gamma_TextBox.Text)
        ' gAo is not assigned in this module. It multiplies hs in both modes and also Ao, so in
        ' low-noise mode it cancels out of the open-loop gain as long as it is non-zero.
        gainA0 = gAo
        wo = 6.28318530717958 * fLoopBW
        ' FindRoot re-reads phase margin, loop bandwidth, gamma and the t3/T1 ratio from the form
        ' itself.
        T1 = FindRoot()
        t3OverT1 = val2(mainForm.t3Tot1_TextBox.Text)
        t3 = T1 * t3OverT1
        ' Sets the zero's time constant from gamma. With gamma 1, t3 = 0, 1 kHz and T1 ≈ 65.9 µs,
        ' this gives tTot1 ≈ 384 µs.
        tTot1 = gamma / (wo ^ 2 * (T1 + t3))
        phiD = CPcurrent / 6.28318530717958
        phiV = KVCO * 2 * PI
        ' In low-noise mode hs = (1 + jw·tTot1)·gainA0 / (jw·Ao·(1 + jw·T1)(1 + jw·t3)). The
        ' open-loop magnitude at wo is then phiD·phiV·gainA0 / (n·p·wo²·Ao) times this same square
        ' root, so this Ao makes it exactly 1 (0 dB) at the requested bandwidth.
        Ao = phiD * phiV * gainA0 / (n * p * wo ^ 2) * Math.Sqrt((1.0# + wo ^ 2 * tTot1 ^ 2) / ((1.0# + wo ^ 2 * T1 ^ 2) * (1.0# + wo ^ 2 * t3 ^ 2)))

        ' graphIndex -1 skips the sweep and only refreshes gBWactual and gPMactual.
        If Not (graphIndex = -1) Then

            Tp = 1 'set to 1 volt, since this a voltage to phase transfer function
            pointIndex = 0

            ' incr is the step in log10 frequency: 0.01 gives 100 points per decade and 0.1 gives
            ' 10. The graph arrays need a row for every point, about 501 rows for 10 Hz to 1 MHz
            ' at 0.01.
            If mainForm.UltraResGraph_CheckBox.CheckState = CheckState.Checked Then
                incr = 0.01
            Else
                incr = 0.1
            End If

            ' The component text is parsed once below; only the hS impedance uses these values,
            ' and the low-noise one ignores them.
            C1Scs_s = mainForm.c1_TextBox.Text
            C2Scs_s = mainForm.c2_TextBox.Text
            R2Scs_s = mainForm.r2_TextBox.Text
            C3Scs_s = mainForm.c3_TextBox.Text
            R3Scs_s = mainForm.r3_TextBox.Text

            If mainForm.externalLoop_CheckBox.CheckState = CheckState.Checked Then
                C1 = val2(mainForm.c1_TextBox.Text)
                C2 = val2(mainForm.c2_TextBox.Text)
                R2 = val2(mainForm.r2_TextBox.Text)
            Else
                C1 = val2(C1Scs_s)
                C2 = val2(C2Scs_s)
                R2 = val2(R2Scs_s)
            End If

            C3 = val2(C3Scs_s)
            R3 = val2(R3Scs_s)

            ' The reciprocals turn divider ratios into gains; fd enters only through nDiv, the
            ' feedback factor of the open-loop gain.
            To_ = 1 / M  'take inverse of divider
            tr = 1.0 / p
            fd = 1.0 / n

            nDiv = ComplexFunctions.cpx_Define(fd, 0)

            ' Each pass writes one row. For example, gFStart 10 and gFStop 1e6 at step 0.1 run
            ' logF from 1 to 6, about 51 rows; gFStart must be positive for log10.
            For logF = mSChartFunctions.log10(gFStart) To mSChartFunctions.log10(gFStop) Step incr

                w = 10 ^ logF
                ' X is stored in Hz for the chart, and w is reused as rad/s for the math.
                gGraphArrayX(pointIndex, graphIndex) = w

                w = w * 2 * PI

                ' Checked builds the impedance from the actual parts: a zero at 1/(R2·C2), a pole
                ' at 1/(R2·C2·C1/(C1+C2)), an integrator 1/(jw(C1+C2)) and the R3·C3 pole.
                ' Unchecked uses the ideal time constants with total capacitance Ao, so the curve
                ' shows the design rather than the parts. Func_T and Func_T_RCs build the same
                ' impedance.
                If mainForm.hS_CheckBox.CheckState = CheckState.Checked Then ' ***for hi-precision***
                    'loop filter impedance (high-speed mode)
                    hs = ComplexFunctions.improd( _
                        ComplexFunctions.improd( _
                            ComplexFunctions.imdiv(ComplexFunctions.cpx_Define(1, w * C2 * R2), ComplexFunctions.cpx_Define(1, w * R2 * C2 * C1 / (C1 + C2))), _
                            ComplexFunctions.imdiv(ComplexFunctions.cpx_Define(gainA0, 0), ComplexFunctions.cpx_Define(0, w * (C1 + C2)))), _
                        ComplexFunctions.imdiv(ComplexFunctions.cpx_Define(1, 0), ComplexFunctions.cpx_Define(1, w * R3 * C3)))
                Else ' ***for low loop BW that requires low-noise mode***
                    'loop filter impedance (low-noise mode)
                    hs = ComplexFunctions.improd( _
                        ComplexFunctions.imdiv(ComplexFunctions.cpx_Define(1, w * tTot1), ComplexFunctions.cpx_Define(0, w * Ao)), _
                        ComplexFunctions.imdiv(ComplexFunctions.cpx_Define(gainA0, 0), _
                            ComplexFunctions.improd(ComplexFunctions.cpx_Define(1, w * T1), ComplexFunctions.cpx_Define(1, w * t3))))
                End If

                'VCO as integrator
                g_tVCO = ComplexFunctions.imdiv(ComplexFunctions.cpx_Define(phiV, 0), ComplexFunctions.cpx_Define(0, w))
                'forward gain
                Kp = ComplexFunctions.improd(ComplexFunctions.improd(ComplexFunctions.improd(ComplexFunctions.cpx_Define(phiD, 0), hs), g_tVCO), ComplexFunctions.cpx_Define(tr, 0))
                'open loop gain
                t_ = ComplexFunctions.improd(Kp, nDiv)
                g_ = ComplexFunctions.improd(Kp, ComplexFunctions.imsum(ComplexFunctions.cpx_Define(1, 0), t_))
                'closed loop
                h_ = ComplexFunctions.imdiv(t_, ComplexFunctions.imsum(ComplexFunctions.cpx_Define(1, 0), t_))
                ' Every closed-loop quantity divides by 1 + t_, where t_ = phiD·hs·phiV/(jw·p·n)
                ' is the open-loop gain; g_tRef is (1/M)/(1 + t_), and N_E scales it by 1/p.
                g_tRef = ComplexFunctions.imdiv(ComplexFunctions.cpx_Define(To_, 0), ComplexFunctions.imsum(ComplexFunctions.cpx_Define(1, 0), t_))
                N_E = ComplexFunctions.improd(g_tRef, ComplexFunctions.cpx_Define(tr, 0))
                ' t_1 equals z0 and n_Ref is its negative, so columns 4, 5 and 7 plot the same
                ' magnitude; N_PLL_div is z0/R.
                z0 = ComplexFunctions.imdiv(ComplexFunctions.improd(Kp, ComplexFunctions.cpx_Define(To_, 0)), ComplexFunctions.imsum(ComplexFunctions.cpx_Define(1, 0), t_))
                N_PLL_div = ComplexFunctions.imdiv(z0, ComplexFunctions.cpx_Define(R, 0))
                n_Ref = ComplexFunctions.improd(ComplexFunctions.cpx_Define(-1, 0), z0)
                t_1 = z0
                ' Same value as g_tRef.
                N_VCO_div = ComplexFunctions.imdiv(ComplexFunctions.cpx_Define(To_, 0), ComplexFunctions.imsum(ComplexFunctions.cpx_Define(1, 0), t_))

                'determine the graph variables
                Select Case graphIndex

                    ' Only indexes 0, 1, 2, 3 and 9 fill Y data, and index 3 fills columns 3 to 8,
                    ' X and Y, in one sweep. Any other index leaves Y untouched while X is still
                    ' written.
                    Case 0
                        ' Plotted linearly, not in dB.
                        gGraphArrayY(pointIndex, 0) = ComplexFunctions.imabs(hs)
                    Case 1
                        gGraphArrayY(pointIndex, 1) = 20 * mSChartFunctions.log10(ComplexFunctions.imabs(h_))
                    Case 2
                        ' 57.29577951308238 is 180/π, so the value is 180 plus the open-loop phase
                        ' in degrees; for example, -1.5708 rad plots 90.
                        gGraphArrayY(pointIndex, 2) = 180.0# + 57.29577951308238 * ComplexFunctions.imarg(t_) 'in radiants
                    Case 3
                        ' Only column graphIndex received X above, so the frequency is copied into
                        ' the other five columns this case fills.
                        For k As Integer = 4 To 8
                            gGraphArrayX(pointIndex, k) = gGraphArrayX(pointIndex, 3)
                        Next
                        gGraphArrayY(pointIndex, 3) = 20 * mSChartFunctions.log10(ComplexFunctions.imabs(N_E))
                        gGraphArrayY(pointIndex, 4) = 20 * mSChartFunctions.log10(ComplexFunctions.imabs(z0))
                        gGraphArrayY(pointIndex, 5) = 20 * mSChartFunctions.log10(ComplexFunctions.imabs(t_1))
                        gGraphArrayY(pointIndex, 6) = 20 * mSChartFunctions.log10(ComplexFunctions.imabs(N_PLL_div))
                        gGraphArrayY(pointIndex, 7) = 20 * mSChartFunctions.log10(ComplexFunctions.imabs(n_Ref))
                        gGraphArrayY(pointIndex, 8) = 20 * mSChartFunctions.log10(ComplexFunctions.imabs(N_VCO_div))
                    Case 9
                        ' Func_T builds this same t_ from the same inputs, so this curve crosses 0
                        ' dB at the frequency reported as gBWactual.
                        gGraphArrayY(pointIndex, 9) = 20 * mSChartFunctions.log10(ComplexFunctions.imabs(t_))
                End Select

                pointIndex = pointIndex + 1
            Next

            ' Column 9 is the highest any case writes.
            gGraphArrayMaxSignalIndex = 9 'set default value
            ' pointIndex counts rows written, so the last valid row is pointIndex - 1. A sweep whose
            ' start lies above its stop leaves -1.
            gGraphArrayMaxIndex = pointIndex - 1 'Array start at 0
        End If

        ' find actual bandwidth and phase margin
        wt3tot2 = FindRoot2() '*** in radians
        ' FindRoot2 returns only the frequency, so Func_T is run once more there to fill Theta;
        ' its dB result, about 0, is dropped.
        Func_T(wt3tot2, Theta)

        ' rad/s back to Hz. Below, 180 + Theta in degrees is the phase margin at the crossover;
        ' Theta = -2.356 rad gives 45.
        gBWactual = wt3tot2 / 6.28318530717958
        '----------------------
        gPMactual = 180.0# + 57.29577951308238 * Theta
        '----------------------
        gbCalculateSuccess = True
        ' Reached only when validation, the sweep and the crossover search all ran without error.
        Exit Function

' UnHandledError receives the routine name, and the function ends with gbCalculateSuccess still
' False.
hell:
        UnHandledError("Calculate")
        Exit Function

    End Function
    '-------------------------------------------------------------------------------------------------------------------
    'FindRoot()
    'FindRoot finds the time constant T1 that gives the wanted phase margin at the loop bandwidth
    '-------------------------------------------------------------------------------------------------------------------

    Function FindRoot() As Single

        On Error GoTo hell

        ' Solves for T1 (seconds) in atan(γ/(ω·T1·(1+r))) − atan(ω·T1) − atan(ω·T1·r) = PM, with ω
        ' = 2π·loop bandwidth and r = t3/T1. Ftheta is PM in radians minus that phase sum. It
        ' rises with T1, so Ftheta ≤ 0 means T1 is too small.
        Dim x0 As Single, Ftheta As Single, xlow As Single, xhigh As Single, x_mid As Single
        Dim wantedP As Single
        Dim wantedPhaseMARGIN As Single, gamma As Single, fLoop As Single, xLoop As Single, ratio_t3t1 As Single

        'define wanted phase margin
        wantedPhaseMARGIN = val2(mainForm.phaseMargin_TextBox.Text)

        'define wanted loop BW
        fLoop = val2(mainForm.loopBW_TextBox.Text)
        xLoop = 6.28318530717958 * fLoop

        'Define gamma
        gamma = val2(mainForm.gamma_TextBox.Text)

        'define ratio t3 / t1
        ratio_t3t1 = val2(mainForm.t3Tot1_TextBox.Text)

        wantedP = 1.0#
        ' The first T1 tried is 10, raised by decades until Ftheta is non-negative, to give an
        ' upper end.
        Do 'find suitable range
            wantedP = wantedP * 10
            Ftheta = (wantedPhaseMARGIN * PI / 180.0# - Math.Atan(gamma / (xLoop * wantedP * (1 + ratio_t3t1))) + Math.Atan(xLoop * wantedP) + Math.Atan(xLoop * wantedP * ratio_t3t1))

        Loop Until Ftheta >= 0

        'find lower and upper boundaries of range

        Do
            ' Steps down by decades, keeping the previous T1 in xhigh, until Ftheta turns ≤ 0;
            ' xlow briefly holds the previous Ftheta for the exit test. With PM 45°, 1 kHz, gamma
            ' 1 and r = 0, Ftheta is +0.34 at 1e-4 and -0.66 at 1e-5, giving [1e-5, 1e-4].
            xhigh = wantedP
            wantedP = wantedP / 10
            xlow = Ftheta
            Ftheta = (wantedPhaseMARGIN * PI / 180.0# - Math.Atan(gamma / (xLoop * wantedP * (1 + ratio_t3t1))) + Math.Atan(xLoop * wantedP) + Math.Atan(xLoop * wantedP * ratio_t3t1))
        Loop Until Ftheta <= 0 And xlow >= 0

        ' From here xlow and xhigh are T1 values with Ftheta(xlow) ≤ 0 < Ftheta(xhigh).
        xlow = wantedP
        x_mid = xlow + (xhigh - xlow) / 2

        'main loop
        While x_mid <> xlow And x_mid <> xhigh
            ' Bisection ends when the midpoint rounds onto an end in Single precision. The example
            ' above converges to T1 ≈ 65.9 µs, where ω·T1 = tan 22.5° ≈ 0.414.
            Ftheta = (wantedPhaseMARGIN * PI / 180.0# - Math.Atan(gamma / (xLoop * x_mid * (1 + ratio_t3t1))) + Math.Atan(xLoop * x_mid) + Math.Atan(xLoop * x_mid * ratio_t3t1))
            If Ftheta <= 0 Then
                xlow = x_mid
            Else
                xhigh = x_mid
            End If
            x_mid = xlow + (xhigh - xlow) / 2
        End While
        x0 = x_mid

        FindRoot = x0
        Exit Function

hell:
        ' On error the result is 0, the default of a Single function.
        UnHandledError("FindRoot")
        Exit Function

    End Function
    '-------------------------------------------------------------------------------------------------------------------
    'FindRoot_RCs
    'same as FindRoot, with the loop parameters passed in
    '-------------------------------------------------------------------------------------------------------------------
    Function FindRoot_RCs(ByVal Pm_ As Single, ByVal loopBW_ As Single, ByVal Gamma_ As Single, ByVal t31_ As Single) As Single

        On Error GoTo hell

        ' Same bracketing and bisection as FindRoot, but PM in degrees, loop bandwidth in Hz,
        ' gamma and t3/T1 come from the arguments, so callers can try values that are not on the
        ' form.
        Dim x0 As Single, Ftheta As Single, xlow As Single, xhigh As Single, x_mid As Single
        Dim wantedP As Single
        Dim xLoop As Single

        wantedP = 1.0#

        'define wanted loop BW
        xLoop = 6.28318530717958 * loopBW_

        Do 'find suitable range
            wantedP = wantedP * 10
            Ftheta = (Pm_ * PI / 180.0# - Math.Atan(Gamma_ / (xLoop * wantedP * (1 + t31_))) + Math.Atan(xLoop * wantedP) + Math.Atan(xLoop * wantedP * t31_))

        Loop Until Ftheta >= 0

        'find lower and upper boundaries of range

        Do
            xhigh = wantedP
            wantedP = wantedP / 10
            xlow = Ftheta
            Ftheta = (Pm_ * PI / 180.0# - Math.Atan(Gamma_ / (xLoop * wantedP * (1 + t31_))) + Math.Atan(xLoop * wantedP) + Math.Atan(xLoop * wantedP * t31_))
        Loop Until Ftheta <= 0 And xlow >= 0

        xlow = wantedP
        x_mid = xlow + (xhigh - xlow) / 2

        'main loop
        While x_mid <> xlow And x_mid <> xhigh
            Ftheta = (Pm_ * PI / 180.0# - Math.Atan(Gamma_ / (xLoop * x_mid * (1 + t31_))) + Math.Atan(xLoop * x_mid) + Math.Atan(xLoop * x_mid * t31_))
            If Ftheta <= 0 Then
                xlow = x_mid
            Else
                xhigh = x_mid
            End If
            x_mid = xlow + (xhigh - xlow) / 2
        End While
        x0 = x_mid

        FindRoot_RCs = x0
        Exit Function

hell:
        ' Errors are reported under the name FindRoot.
        UnHandledError("FindRoot")
        Exit Function

    End Function
    '-------------------------------------------------------------------------------------------------------------------
    'FindRoot2()
    'FindRoot2 finds the angular frequency where the open loop gain crosses 0 dB
    '-------------------------------------------------------------------------------------------------------------------

    Function FindRoot2() As Single

        Dim Ftheta As Single

        On Error GoTo hell

        ' ylow and yhigh are angular frequencies. ylow ends as the upper one, where gain ≤ 0 dB,
        ' and yhigh as the lower one, where gain ≥ 0 dB.
        Dim Fmag As Single, ylow As Single, yhigh As Single, y_mid As Single
        Dim wp As Single

        '---------------------------------
        'find suitable range
        wp = 1.0#

        ' Starts at 0.1 rad/s and divides by 10 until the open-loop gain is at least 0 dB, relying
        ' on the VCO and filter integrators raising the gain toward low frequency.
        Do
            wp = wp / 10
            Fmag = Func_T(wp, Ftheta)
        Loop Until Fmag >= 0
        '---------------------------------

        '---------------------------------
        'find lower and upper boundaries of range
        Do
            ' Climbs by decades, keeping the last frequency with gain ≥ 0 dB, until the gain is ≤
            ' 0 dB. A low-noise 1 kHz design crosses at 6283 rad/s, which ends between 1000 and
            ' 10000.
            yhigh = wp
            wp = wp * 10
            ylow = Fmag
            Fmag = Func_T(wp, Ftheta)
        Loop Until Fmag <= 0 And ylow >= 0

        ylow = wp
        '---------------------------------

        '---------------------------------
        'main loop
        y_mid = ylow + (yhigh - ylow) / 2
        Do While y_mid <> ylow And y_mid <> yhigh
            ' Each probe runs Func_T, which re-reads the form and performs a whole FindRoot
            ' bisection, so one search here costs dozens of nested searches.
            Fmag = Func_T(y_mid, Ftheta)
            ' A gain ≤ 0 dB means the probe is at or above the crossover, so it becomes the new
            ' upper frequency.
            If Fmag <= 0 Then
                ylow = y_mid
            Else
                yhigh = y_mid
            End If
            y_mid = ylow + (yhigh - ylow) / 2
        Loop
        '---------------------------------
        FindRoot2 = y_mid
        '---------------------------------

        Exit Function

hell:
        ' On error the result is 0 rad/s.
        UnHandledError("FindRoot2")
        Exit Function

    End Function
    '-------------------------------------------------------------------------------------------------------------------
    'FindRoot2_RCs()
    'same as FindRoot2, with the loop parameters and components passed in
    '-------------------------------------------------------------------------------------------------------------------

    Function FindRoot2_RCs(ByVal CP_ As Single, ByVal CP_tol_ As Single, ByVal KVCO_ As Single, ByVal KVCO_tol_ As Single, ByVal loopBW_ As Single, ByRef Pm_ As Single, _
            ByVal n_ As Long, ByVal p_ As Long, ByVal C1_ As Single, ByVal C2_ As Single, ByVal C3_ As Single, ByVal R2_ As Single, ByVal R3_ As Single) As Single

        ' Same decade bracketing and bisection as FindRoot2, but over Func_T_RCs, so the current,
        ' KVCO, dividers and components come from the arguments; Pm_ is passed straight through.
        Dim Ftheta As Single

        On Error GoTo hell

        Dim Fmag As Single, ylow As Single, yhigh As Single, y_mid As Single
        Dim wp As Single

        '---------------------------------
        'find suitable range
        wp = 1.0#

        Do
            wp = wp / 10
            Fmag = Func_T_RCs(CP_, CP_tol_, KVCO_, KVCO_tol_, loopBW_, Pm_, n_, p_, C1_, C2_, _
                              C3_, R2_, R3_, wp, Ftheta)
        Loop Until Fmag >= 0
        '---------------------------------

        '---------------------------------
        'find lower and upper boundaries of range
        Do
            yhigh = wp
            wp = wp * 10
            ylow = Fmag
            Fmag = Func_T_RCs(CP_, CP_tol_, KVCO_, KVCO_tol_, loopBW_, Pm_, n_, p_, C1_, C2_, _
                              C3_, R2_, R3_, wp, Ftheta)
        Loop Until Fmag <= 0 And ylow >= 0

        ylow = wp

        '---------------------------------
        'main loop
        y_mid = ylow + (yhigh - ylow) / 2
        Do While y_mid <> ylow And y_mid <> yhigh
            Fmag = Func_T_RCs(CP_, CP_tol_, KVCO_, KVCO_tol_, loopBW_, Pm_, n_, p_, C1_, C2_, _
                              C3_, R2_, R3_, y_mid, Ftheta)
            If Fmag <= 0 Then
                ylow = y_mid
            Else
                yhigh = y_mid
            End If
            y_mid = ylow + (yhigh - ylow) / 2
        Loop
        '---------------------------------
        FindRoot2_RCs = y_mid
        '---------------------------------

        Exit Function

hell:
        UnHandledError("FindRoot2")
        Exit Function

    End Function
    '-------------------------------------------------------------------------------------------------------------------
    'Func_T(s As Single, Theta As Single) As Single
    'Func_T returns the open loop gain in dB at angular frequency s and its phase in Theta
    '-------------------------------------------------------------------------------------------------------------------
    Function Func_T(ByVal s As Single, ByRef Theta As Single) As Single

        On Error GoTo hell

        ' Returns 20·log10|t_| for s in rad/s and puts arg(t_) in radians into Theta. It
        ' recomputes every design quantity from the form on each call with the same formulas as
        ' Calculate, so both must be edited together to keep gBWactual on the plotted 0 dB point.
        Dim cp_s As String
        Dim Ao As Single, gainA0 As Single, C1 As Single, C2 As Single, C3 As Single, R2 As Single, R3 As Single
        Dim CPcurrent As Single, fd As Single, fLoopBW As Single, gamma As Single
        Dim KVCO As Single, n As Long, p As Long, M As Single, R As Single, Phase_margin As Single
        Dim phiD As Single, phiV As Single
        Dim wo As Single, To_ As Single, tr As Single
        Dim t3 As Single, T1 As Single, tTot1 As Single, t3OverT1 As Single
        Dim Kp As ComplexFunctions.cpx, nDiv As ComplexFunctions.cpx, hs As ComplexFunctions.cpx
        Dim t_ As ComplexFunctions.cpx, g_tVCO As ComplexFunctions.cpx

        cp_s = mainForm.currentCP_ComboBox.Items.Item(mainForm.currentCP_ComboBox.SelectedIndex)

        'get vco variables
        KVCO = val2(mainForm.kVCO_TextBox.Text) + val2(mainForm.kVCOMargin_TextBox.Text) / 100 * val2(mainForm.kVCO_TextBox.Text)

        'get loop variables
        fLoopBW = val2(mainForm.loopBW_TextBox.Text)
        Phase_margin = val2(mainForm.phaseMargin_TextBox.Text)
        n = Val(mainForm.n_TextBox.Text)
        p = Val(mainForm.p_TextBox.Text)
        M = Val(mainForm.m_TextBox.Text)
        R = Val(mainForm.r_TextBox.Text)
        CPcurrent = val2(cp_s) + val2(mainForm.currentCPMargin_TextBox.Text) / 100 * val2(cp_s)
        gamma = val2(mainForm.gamma_TextBox.Text)

        gainA0 = gAo
        wo = 6.28318530717958 * fLoopBW
        ' T1 and the t3, tTot1 and Ao derived from it depend only on form values, not on s, so
        ' repeated calls describe the same filter.
        T1 = FindRoot()
        t3OverT1 = val2(mainForm.t3Tot1_TextBox.Text)
        t3 = T1 * t3OverT1
        tTot1 = gamma / (wo ^ 2 * (T1 + t3))
        phiD = CPcurrent / 6.28318530717958
        phiV = KVCO * 2 * PI
        Ao = phiD * phiV * gainA0 / (n * p * wo ^ 2) * Math.Sqrt( _
            (1.0# + wo ^ 2 * tTot1 ^ 2) / _
            ((1.0# + wo ^ 2 * T1 ^ 2) * _
            (1.0# + wo ^ 2 * t3 ^ 2)))

        ' Read on every call but used only by the hS impedance.
        C1 = val2(mainForm.c1_TextBox.Text)
        C2 = val2(mainForm.c2_TextBox.Text)
        R2 = val2(mainForm.r2_TextBox.Text)
        C3 = val2(mainForm.c3_TextBox.Text)
        R3 = val2(mainForm.r3_TextBox.Text)

        If mainForm.hS_CheckBox.CheckState = CheckState.Checked Then
            'loop filter impedance (high-speed mode)
            hs = ComplexFunctions.improd( _
                ComplexFunctions.improd( _
                    ComplexFunctions.imdiv(ComplexFunctions.cpx_Define(1, s * C2 * R2), ComplexFunctions.cpx_Define(1, s * R2 * C2 * C1 / (C1 + C2))), _
                    ComplexFunctions.imdiv(ComplexFunctions.cpx_Define(gainA0, 0), ComplexFunctions.cpx_Define(0, s * (C1 + C2)))), _
                ComplexFunctions.imdiv(ComplexFunctions.cpx_Define(1, 0), ComplexFunctions.cpx_Define(1, s * R3 * C3)))
        Else
            'loop filter impedance (low-noise mode)
            hs = ComplexFunctions.improd( _
                ComplexFunctions.imdiv(ComplexFunctions.cpx_Define(1, s * tTot1), ComplexFunctions.cpx_Define(0, s * Ao)), _
                ComplexFunctions.imdiv(ComplexFunctions.cpx_Define(gainA0, 0), _
                    ComplexFunctions.improd(ComplexFunctions.cpx_Define(1, s * T1), ComplexFunctions.cpx_Define(1, s * t3))))
        End If

        To_ = 1 / M
        ' Open-loop gain t_ = phiD·hs·(phiV/(js))·(1/p)·(1/n).
        tr = 1.0 / p
        fd = 1.0 / n

        g_tVCO = ComplexFunctions.imdiv(ComplexFunctions.cpx_Define(phiV, 0), ComplexFunctions.cpx_Define(0, s))
        Kp = ComplexFunctions.improd(ComplexFunctions.improd(ComplexFunctions.improd(ComplexFunctions.cpx_Define(phiD, 0), hs), g_tVCO), ComplexFunctions.cpx_Define(tr, 0))
        nDiv = ComplexFunctions.cpx_Define(fd, 0)
        t_ = ComplexFunctions.improd(Kp, nDiv)

        ' FindRoot2 needs this positive below the crossover and negative above it.
        Func_T = 20 * mSChartFunctions.log10(ComplexFunctions.imabs(t_))
        ' Radians; 180 + Theta·180/π is the phase margin.
        Theta = ComplexFunctions.imarg(t_)

        Exit Function

hell:
        UnHandledError("Func_T")
        Exit Function

    End Function
    '-------------------------------------------------------------------------------------------------------------------
    'Func_T_RCs
    'same as Func_T, with the loop parameters and components passed in
    '-------------------------------------------------------------------------------------------------------------------
    Function Func_T_RCs( _
            ByVal CP_ As Single, ByVal CP_tol_ As Single, _
            ByVal KVCO_ As Single, ByVal KVCO_tol_ As Single, ByVal loopBW_ As Single, ByRef Pm_ As Single, _
            ByVal n_ As Long, ByVal p_ As Long, _
            ByVal C1_ As Single, ByVal C2_ As Single, ByVal C3_ As Single, ByVal R2_ As Single, ByVal R3_ As Single, ByVal s As Single, ByRef Theta As Single) As Single

        On Error GoTo hell

        ' Takes charge pump current, KVCO, their margins in percent, n, p and the five components
        ' as arguments instead of reading them from the form.
        Dim Ao As Single, gainA0 As Single, fd As Single, gamma As Single
        Dim CP_tot_ As Single, KVCO_tot_ As Single, phiD As Single, phiV As Single
        Dim wo As Single, M As Single, R As Single, To_ As Single, tr As Single
        Dim t3 As Single, T1 As Single, tTot1 As Single, t3OverT1 As Single
        Dim Kp As ComplexFunctions.cpx, nDiv As ComplexFunctions.cpx, hs As ComplexFunctions.cpx
        Dim t_ As ComplexFunctions.cpx, g_tVCO As ComplexFunctions.cpx

        ' Margins are percentages, so KVCO_tot_ = KVCO_·(1 + KVCO_tol_/100); SuggestInternalRCs
        ' always passes a current margin of 0.
        KVCO_tot_ = KVCO_ + KVCO_tol_ / 100 * KVCO_
        M = Val(mainForm.m_TextBox.Text)
        R = Val(mainForm.r_TextBox.Text)
        CP_tot_ = CP_ + CP_tol_ / 100 * CP_

        gamma = val2(mainForm.gamma_TextBox.Text)
        gainA0 = gAo
        wo = 6.28318530717958 * loopBW_
        ' T1 comes from FindRoot, that is from the form's phase margin, loop bandwidth, gamma and
        ' ratio, while wo and Ao use loopBW_. When loopBW_ differs from the form, the low-noise
        ' filter scales the form's time constants to loopBW_.
        T1 = FindRoot()
        t3OverT1 = val2(mainForm.t3Tot1_TextBox.Text)
        t3 = T1 * t3OverT1
        tTot1 = gamma / (wo ^ 2 * (T1 + t3))
        phiD = CP_tot_ / 6.28318530717958
        phiV = KVCO_tot_ * 2 * PI

        Ao = phiD * phiV * gainA0 / (n_ * p_ * wo ^ 2) * Math.Sqrt( _
        (1.0# + wo ^ 2 * tTot1 ^ 2) / _
        ((1.0# + wo ^ 2 * T1 ^ 2) * (1.0# + wo ^ 2 * t3 ^ 2)))

        ' In hS mode the result depends only on the arguments and gAo; in low-noise mode the
        ' components are not used and the time constants above decide it.
        If mainForm.hS_CheckBox.CheckState = CheckState.Checked Then
            'loop filter impedance (high-speed mode)
            hs = ComplexFunctions.improd( _
                ComplexFunctions.improd( _
                    ComplexFunctions.imdiv(ComplexFunctions.cpx_Define(1, s * C2_ * R2_), ComplexFunctions.cpx_Define(1, s * R2_ * C2_ * C1_ / (C1_ + C2_))), _
                    ComplexFunctions.imdiv(ComplexFunctions.cpx_Define(gainA0, 0), ComplexFunctions.cpx_Define(0, s * (C1_ + C2_)))), _
                ComplexFunctions.imdiv(ComplexFunctions.cpx_Define(1, 0), ComplexFunctions.cpx_Define(1, s * R3_ * C3_)))
        Else
            'loop filter impedance (low-noise mode)
            hs = ComplexFunctions.improd( _
                ComplexFunctions.imdiv(ComplexFunctions.cpx_Define(1, s * tTot1), ComplexFunctions.cpx_Define(0, s * Ao)), _
                ComplexFunctions.imdiv(ComplexFunctions.cpx_Define(gainA0, 0), _
                    ComplexFunctions.improd(ComplexFunctions.cpx_Define(1, s * T1), ComplexFunctions.cpx_Define(1, s * t3))))
        End If

        To_ = 1 / M
        tr = 1.0 / p_
        fd = 1.0 / n_

        g_tVCO = ComplexFunctions.imdiv(ComplexFunctions.cpx_Define(phiV, 0), ComplexFunctions.cpx_Define(0, s))
        Kp = ComplexFunctions.improd(ComplexFunctions.improd(ComplexFunctions.improd(ComplexFunctions.cpx_Define(phiD, 0), hs), g_tVCO), ComplexFunctions.cpx_Define(tr, 0))
        nDiv = ComplexFunctions.cpx_Define(fd, 0)
        t_ = ComplexFunctions.improd(Kp, nDiv)

        Func_T_RCs = 20 * mSChartFunctions.log10(ComplexFunctions.imabs(t_))

        Theta = ComplexFunctions.imarg(t_) 'imarg gives the phase in radians, imabs the amplitude, which is converted to dB

        Exit Function

hell:
        ' Errors are reported under the name Func_T; the result is then 0 and Theta keeps its
        ' incoming value.
        UnHandledError("Func_T")
        Exit Function

    End Function
    '-------------------------------------------------------------------------------------------------------------------
    'SuggestRCs
    'calculates the loop filter components for the given loop parameters
    '-------------------------------------------------------------------------------------------------------------------
    Public Sub SuggestRCs(ByVal CP_ As Single, ByVal CP_tol_ As Single, ByVal KVCO_ As Single, ByVal KVCO_tol_ As Single, ByVal loopBW_ As Single, ByVal Gamma_ As Single, ByVal t31_ As Single, _
        ByVal n_ As Long, ByVal p_ As Long, ByVal C3input_ As Single, _
        ByRef Pm_ As Single, ByRef C1_ As Single, ByRef C2_ As Single, ByRef C3_ As Single, ByRef R2_ As Single, ByRef R3_ As Single, ByRef C3index_ As Single)

        On Error GoTo hell

        ' Turns loop parameters into parts: FindRoot_RCs gives T1, and t3, tTot1 and total
        ' capacitance Ao follow as in Calculate. Ao is split into C1 and C2, R2 sets the zero, and
        ' a fixed R3 sets C3. C3index_ reports the closest c3_ComboBox item, and Pm_ is only read.
        Dim Ao As Single, gainA0 As Single, c3_s As String, itemIndex As Integer
        Dim CP_tot_ As Single, KVCO_tot_ As Single, phiD As Single, phiV As Single
        Dim wo As Single, T1 As Single, t3 As Single, tTot1 As Single

        CP_tot_ = CP_ + CP_tol_ / 100 * CP_
        KVCO_tot_ = KVCO_ + KVCO_tol_ / 100 * KVCO_
        gainA0 = gAo
        wo = 6.28318530717958 * loopBW_
        ' Uses the passed phase margin, which lets SuggestInternalRCs bisect on it without
        ' touching the form.
        T1 = FindRoot_RCs(Pm_, loopBW_, Gamma_, t31_)
        t3 = T1 * t31_
        tTot1 = Gamma_ / (wo ^ 2 * (T1 + t3))
        phiD = CP_tot_ / 6.28318530717958
        phiV = KVCO_tot_ * 2 * PI
        Ao = phiD * phiV * gainA0 / (n_ * p_ * wo ^ 2) * Math.Sqrt((1.0# + wo ^ 2 * tTot1 ^ 2) / ((1.0# + wo ^ 2 * T1 ^ 2) * (1.0# + wo ^ 2 * t3 ^ 2)))

        'compute c1 and c2
        C1_ = Ao * T1 / tTot1
        ' C1 = Ao·T1/tTot1 and C2 = Ao − C1, so C1 + C2 = Ao, and C2 is positive only while tTot1
        ' > T1. With T1 ≈ 65.9 µs and tTot1 ≈ 384 µs (1 kHz, gamma 1, 45°), C1 ≈ 0.17·Ao and C2 ≈
        ' 0.83·Ao.
        C2_ = Ao * (1 - T1 / tTot1)

        'compute c3
        If C3input_ = 0 Then
            C3_ = 2.0E-11
        End If
        C3_ = C3input_
        ' Puts the zero at 1/(R2·C2) = 1/tTot1.
        R2_ = tTot1 / C2_
        R3_ = 5000
        ' Makes R3·C3 = t3 with R3 at 5 kΩ; for example, t3 = 100 ns gives C3 = 20 pF.
        C3_ = t3 / R3_

        'find the index of the c3 value
        itemIndex = 2
        ' Finds the largest item not above C3_, with items taken as ascending and item 0 never
        ' compared. Above the last item gives the last index, and anything below item 2 gives 1,
        ' even below item 1.
        c3_s = mainForm.c3_ComboBox.Items.Item(mainForm.c3_ComboBox.Items.Count - 1)
        If C3_ > val2(c3_s) Then
            C3index_ = mainForm.c3_ComboBox.Items.Count - 1
        Else
            c3_s = mainForm.c3_ComboBox.Items.Item(itemIndex)
            If C3_ < val2(c3_s) Then
                C3index_ = itemIndex - 1
            Else
                itemIndex += 1
                ' Scans upward from item 3; the first item larger than C3_ makes the one before it
                ' the answer.
                While itemIndex <> mainForm.c3_ComboBox.Items.Count
                    c3_s = mainForm.c3_ComboBox.Items.Item(itemIndex)
                    If C3_ < val2(c3_s) Then
                        C3index_ = itemIndex - 1
                        Exit While
                    End If
                    itemIndex += 1
                End While
            End If
        End If

        Exit Sub
hell:
        UnHandledError("SuggestRCs")
        Exit Sub

    End Sub
    '-------------------------------------------------------------------------------------------------------------------
    'SuggestInternalRCs
    'finds loop parameters and internal components that fit the internal loop filter
    '-------------------------------------------------------------------------------------------------------------------
    Public Sub SuggestInternalRCs(ByRef C1_, ByRef R2_, ByRef C2_, ByRef R3_, ByRef C3_)

        ' Each trial goes through SuggestRCs with no current margin. R2 fits when it lies between
        ' 0.9× item 1 and 1.1× the last r2_ComboBox item, and C2 when it is below 1.1× the last
        ' c2_ComboBox item. The search tries the standard current, then the lowest current with a
        ' bandwidth, phase margin and gamma search, and finally raises the current again. The
        ' chosen parts are then snapped to list items and written to the form.
        Dim C1_temp As Single, C2_temp As Single, C3_temp As Single, C3index_ As Single, R2_temp As Single, R3_temp As Single
        Dim loopBW_ As Single
        Dim C1_i As Integer, C2_i As Integer, R2_i As Integer
        Dim theta As Single

        On Error GoTo hell

        Dim sC3 As String
        Dim gamma_ As Single, CP_ As Single, CP_index As Integer, Pm_ As Single
        Dim bwFound As Single, attenuation As Decimal, order3BW As Single
        Dim Cenough As Boolean, notEnough As Boolean
        Dim loopLimitReached As Boolean, loopBW_start_ As Single, loopBW_end_ As Single
        Dim pmFound As Boolean, pmDefault As Boolean, pmLow As Single, pmHigh As Single
        Dim gammaFound As Boolean, gammaLow As Single, gammaHigh As Single
        Dim cpFound As Boolean, cpIndex As Integer
        Dim minDiff As Single, bestIndex As Integer
        Dim C3_i As Integer, R3_i As Integer
        Dim i1 As Integer, i2 As Integer, c1Start As Integer, c1End As Integer, c2Start As Integer, c2End As Integer
        Dim idx As Integer, wCross As Single

        sC3 = mainForm.c3_ComboBox.Items.Item(mainForm.c3_ComboBox.SelectedIndex)

        ' Cenough ends the search once R2 and C2 fit; notEnough makes a pass of the loop below
        ' check R2 and move the phase margin.
        notEnough = False
        Cenough = False
        ' Starting point is gamma 5, 400 µA at current list index 2, and 65°. CP_ and CP_index
        ' must stay in step, since only the index is written back.
        gamma_ = 5
        CP_ = 0.0004
        CP_index = 2
        Pm_ = 65

        'step 1: design using the standard charge pump current
        SuggestRCs(CP_, 0, val2(mainForm.kVCO_TextBox.Text), val2(mainForm.kVCOMargin_TextBox.Text), val2(mainForm.loopBW_TextBox.Text), gamma_, val2(mainForm.t3Tot1_TextBox.Text), _
                   Val(mainForm.n_TextBox.Text), Val(mainForm.p_TextBox.Text), val2("2.5p"), Pm_, C1_temp, C2_temp, C3_temp, R2_temp, R3_temp, C3index_)

        ' The 0.9 and 1.1 factors give 10% slack at both list ends; adjustRCs_InternalValues later
        ' clamps such values to item 1 or the last item.
        If 0.9 * val2(mainForm.r2_ComboBox.Items(1)) < R2_temp And _
           R2_temp < 1.1 * val2(mainForm.r2_ComboBox.Items(mainForm.r2_ComboBox.Items.Count - 1)) And _
           C2_temp < 1.1 * val2(mainForm.c2_ComboBox.Items(mainForm.c2_ComboBox.Items.Count - 1)) Then
            Cenough = True
        Else
            'start again with the lowest charge pump current
            gamma_ = 0.1
            ' If C2 is too large even at the lowest current (index 0), gamma 0.1 and 50°, the
            ' form's loop bandwidth is treated as unreachable.
            CP_ = 0.00005
            CP_index = 0
            Pm_ = 50

            SuggestRCs(CP_, 0, val2(mainForm.kVCO_TextBox.Text), val2(mainForm.kVCOMargin_TextBox.Text), val2(mainForm.loopBW_TextBox.Text), gamma_, val2(mainForm.t3Tot1_TextBox.Text), _
                       Val(mainForm.n_TextBox.Text), Val(mainForm.p_TextBox.Text), val2("2.5p"), Pm_, C1_temp, C2_temp, C3_temp, R2_temp, R3_temp, C3index_)

            If C2_temp >= 1.1 * val2(mainForm.c2_ComboBox.Items(mainForm.c2_ComboBox.Items.Count - 1)) Then
                'loop BW cannot be reached, find the lowest loop BW that can
                loopLimitReached = False
                ' loopBW_start_ is the failing form bandwidth, and loopBW_end_ doubles until C2
                ' fits; this test has no 10% slack.
                loopBW_start_ = val2(mainForm.loopBW_TextBox.Text)
                loopBW_end_ = val2(mainForm.loopBW_TextBox.Text)

                Do Until C2_temp < val2(mainForm.c2_ComboBox.Items(mainForm.c2_ComboBox.Items.Count - 1))
                    loopBW_end_ = loopBW_end_ * 2
                    SuggestRCs(CP_, 0, val2(mainForm.kVCO_TextBox.Text), val2(mainForm.kVCOMargin_TextBox.Text), loopBW_end_, gamma_, val2(mainForm.t3Tot1_TextBox.Text), _
                               Val(mainForm.n_TextBox.Text), Val(mainForm.p_TextBox.Text), val2("2.5p"), Pm_, C1_temp, C2_temp, C3_temp, R2_temp, R3_temp, C3index_)
                Loop

                ' Bisects, rounding to 4 decimals, until the ends are less than 1 apart. The loop
                ' exits only right after loopBW_end_ took loopBW_, so the reported bandwidth is
                ' one that fits.
                Do While Not loopLimitReached
                    loopBW_ = Math.Round(loopBW_start_ + (loopBW_end_ - loopBW_start_) / 2, 4)
                    SuggestRCs(CP_, 0, val2(mainForm.kVCO_TextBox.Text), val2(mainForm.kVCOMargin_TextBox.Text), loopBW_, gamma_, val2(mainForm.t3Tot1_TextBox.Text), _
                               Val(mainForm.n_TextBox.Text), Val(mainForm.p_TextBox.Text), val2("2.5p"), Pm_, C1_temp, C2_temp, C3_temp, R2_temp, R3_temp, C3index_)
                    If C2_temp < val2(mainForm.c2_ComboBox.Items(mainForm.c2_ComboBox.Items.Count - 1)) Then
                        loopBW_end_ = loopBW_
                        If loopBW_end_ - loopBW_start_ < 1 Then
                            loopLimitReached = True
                        End If
                    Else
                        loopBW_start_ = loopBW_
                    End If
                Loop

                ' The form is left unchanged on this path.
                MsgBox("Loop BW cannot be achieved with internal R/C components. " & vbCrLf & _
                       "Use external loop filter or reduce PFD frequency by re-running the " & vbCrLf & _
                       "frequency setup tool and then re-run this loop filter application." & vbCrLf & _
                       "Lowest loop bandwidth with current PFD frequency is " & DisplaySingle(2, loopBW_), vbInformation, "Not Achievable")
                Exit Sub
            End If

            'find the highest phase margin that fits C2
            Pm_ = 65
            ' Bisection between 50 and 80 whose first midpoint is 65. If 65 fits it is kept at
            ' once; otherwise the highest fitting margin below 65 is narrowed to within 0.001.
            pmFound = False
            pmLow = 50
            pmHigh = 80
            Do While Not pmFound
                Pm_ = Math.Round(pmLow + (pmHigh - pmLow) / 2, 4)
                SuggestRCs(CP_, 0, val2(mainForm.kVCO_TextBox.Text), val2(mainForm.kVCOMargin_TextBox.Text), val2(mainForm.loopBW_TextBox.Text), gamma_, val2(mainForm.t3Tot1_TextBox.Text), _
                           Val(mainForm.n_TextBox.Text), Val(mainForm.p_TextBox.Text), val2("2.5p"), Pm_, C1_temp, C2_temp, C3_temp, R2_temp, R3_temp, C3index_)
                If C2_temp < 1.1 * val2(mainForm.c2_ComboBox.Items(mainForm.c2_ComboBox.Items.Count - 1)) Then
                    If Pm_ = 65 Then
                        pmFound = True
                    Else
                        pmLow = Pm_
                        If pmHigh - pmLow < 0.001 Then
                            pmFound = True
                        End If
                    End If
                Else
                    pmHigh = Pm_
                End If
            Loop

            ' Only when 65° fitted does the loop below go straight to the gamma search. Otherwise
            ' its first pass sets pmDefault and checks R2.
            pmDefault = False
            If Pm_ = 65 Then
                pmDefault = True
            End If

            ' Each pass either searches gamma (and then current) at the present phase margin or
            ' moves the margin 5° according to R2. It gives up once the margin leaves 45 to 90°.
            Do While Not Cenough
                notEnough = False
                If pmDefault Then
                    'find the highest gamma that fits C2
                    gamma_ = 5
                    ' Bisection between 0.1 and 9.9 whose first midpoint is exactly 5. If 5 fits
                    ' C2 it is kept; otherwise the largest fitting gamma below 5 is found to 0.01.
                    ' A bracket narrower than 0.0015 without a fit ends the routine with a
                    ' message.
                    gammaFound = False
                    gammaLow = 0.1
                    gammaHigh = 9.9
                    Do While Not gammaFound
                        gamma_ = Math.Round(gammaLow + (gammaHigh - gammaLow) / 2, 3)
                        SuggestRCs(CP_, 0, val2(mainForm.kVCO_TextBox.Text), val2(mainForm.kVCOMargin_TextBox.Text), val2(mainForm.loopBW_TextBox.Text), gamma_, val2(mainForm.t3Tot1_TextBox.Text), _
                                   Val(mainForm.n_TextBox.Text), Val(mainForm.p_TextBox.Text), val2("2.5p"), Pm_, C1_temp, C2_temp, C3_temp, R2_temp, R3_temp, C3index_)
                        If C2_temp < 1.1 * val2(mainForm.c2_ComboBox.Items(mainForm.c2_ComboBox.Items.Count - 1)) Then
                            If gamma_ = 5 Then
                                gammaFound = True
                            Else
                                gammaLow = gamma_
                                If gammaHigh - gammaLow < 0.01 Then
                                    gammaFound = True
                                End If
                            End If
                        Else
                            If gammaHigh - gammaLow < 0.0015 Then
                                MsgBox("Gamma cannot be achiaved, please decrease the loop Bandwidth and try again. ", vbInformation, "Not Achievable")
                                Exit Sub
                            End If
                            gammaHigh = gamma_
                        End If
                    Loop

                    ' Only gamma 5 with R2 in range goes on to raise the current; anything else
                    ' falls to the R2 check.
                    If gamma_ = 5 Then
                        If 0.9 * val2(mainForm.r2_ComboBox.Items(1)) < R2_temp And _
                           R2_temp < 1.1 * val2(mainForm.r2_ComboBox.Items(mainForm.r2_ComboBox.Items.Count - 1)) Then
                            'find the highest charge pump current that still fits
                            CP_ = 0.00005
                            ' Walks the current list from index 1 while R2 and C2 still fit and
                            ' keeps the last fitting index. If 1 to 4 fit and 5 does not, item 4
                            ' is kept; if item 1 fails, item 0 is kept; if all up to 14 fit, item
                            ' 14 is kept.
                            CP_index = 0
                            cpFound = False
                            cpIndex = 1
                            Do While Not cpFound And cpIndex < 15
                                CP_ = val2(mainForm.currentCP_ComboBox.Items(cpIndex))
                                SuggestRCs(CP_, 0, val2(mainForm.kVCO_TextBox.Text), val2(mainForm.kVCOMargin_TextBox.Text), val2(mainForm.loopBW_TextBox.Text), gamma_, val2(mainForm.t3Tot1_TextBox.Text), _
                                           Val(mainForm.n_TextBox.Text), Val(mainForm.p_TextBox.Text), val2("2.5p"), Pm_, C1_temp, C2_temp, C3_temp, R2_temp, R3_temp, C3index_)
                                If 0.9 * val2(mainForm.r2_ComboBox.Items(1)) < R2_temp And _
                                   R2_temp < 1.1 * val2(mainForm.r2_ComboBox.Items(mainForm.r2_ComboBox.Items.Count - 1)) And _
                                   C2_temp < 1.1 * val2(mainForm.c2_ComboBox.Items(mainForm.c2_ComboBox.Items.Count - 1)) Then
                                    CP_index = cpIndex
                                    cpIndex = cpIndex + 1
                                Else
                                    CP_ = val2(mainForm.currentCP_ComboBox.Items(cpIndex - 1))
                                    CP_index = cpIndex - 1
                                    cpFound = True
                                End If
                            Loop
                            Cenough = True
                        Else
                            notEnough = True
                        End If
                    Else
                        notEnough = True
                    End If
                Else
                    pmDefault = True
                    notEnough = True
                End If

                If notEnough Then
                    If 0.9 * val2(mainForm.r2_ComboBox.Items(1)) < R2_temp And _
                       R2_temp < 1.1 * val2(mainForm.r2_ComboBox.Items(mainForm.r2_ComboBox.Items.Count - 1)) Then
                        Cenough = True
                    ElseIf R2_temp < 0.9 * val2(mainForm.r2_ComboBox.Items(1)) Then
                        ' R2 below range steps the margin down by 5°, and above range steps it up
                        ' by 5°; the next pass searches gamma again at the new margin.
                        Pm_ = Pm_ - 5
                        If Pm_ < 45 Or Pm_ > 90 Then
                            MsgBox("R2 cannot be achiaved, please increase the loop Bandwidth and try again. ", vbInformation, "Not Achievable")
                            Exit Sub
                        End If
                    ElseIf R2_temp > 1.1 * val2(mainForm.r2_ComboBox.Items(mainForm.r2_ComboBox.Items.Count - 1)) Then
                        Pm_ = Pm_ + 5
                        If Pm_ < 45 Or Pm_ > 90 Then
                            MsgBox("R2 cannot be achiaved, please decrease the loop Bandwidth and try again. ", vbInformation, "Not Achievable")
                            Exit Sub
                        End If
                    End If
                End If
            Loop
        End If

        If Cenough Then
            ' Snaps the continuous C1, C2 and R2 to the nearest list items (index 1 up); R3 is
            ' item 0 and C3 starts at item 1.
            adjustRCs_InternalValues(C1_temp, C2_temp, R2_temp, C1_i, C2_i, R2_i)
            C3_i = 1
            R3_i = 0
            Dim pmArray(8) As Single
            Dim bwArray(8) As Single
            Dim c1IndexArray(8) As Integer
            Dim c2IndexArray(8) As Integer
            idx = 0
            ' Offsets run from -1 to 1 for C1 and C2, trimmed so the indexes stay within 1 to
            ' Count-1. The grid holds at most 3×3 = 9 candidates, matching the array size.
            c1Start = -1
            c2Start = -1
            c1End = 1
            c2End = 1
            If C1_i = 1 Then
                c1Start = 0
            End If
            If C2_i = 1 Then
                c2Start = 0
            End If
            If C1_i = mainForm.c1_ComboBox.Items.Count - 1 Then
                c1End = 0
            End If
            If C2_i = mainForm.c2_ComboBox.Items.Count - 1 Then
                c2End = 0
            End If

            'check the neighbouring standard values
            For i1 = c1Start To c1End
                For i2 = c2Start To c2End
                    ' Each candidate is judged at its own 0 dB crossover, with the same R2, C3 and
                    ' R3 and the form's loop bandwidth; the phase there is its margin.
                    wCross = FindRoot2_RCs(CP_, 0, val2(mainForm.kVCO_TextBox.Text), val2(mainForm.kVCOMargin_TextBox.Text), val2(mainForm.loopBW_TextBox.Text), Pm_, _
                                           Val(mainForm.n_TextBox.Text), Val(mainForm.p_TextBox.Text), _
                                           val2(mainForm.c1_ComboBox.Items(C1_i + i1)), val2(mainForm.c2_ComboBox.Items(C2_i + i2)), val2(mainForm.c3_ComboBox.Items(C3_i)), _
                                           val2(mainForm.r2_ComboBox.Items(R2_i)), val2(mainForm.r3_ComboBox.Items(R3_i)))
                    Func_T_RCs(CP_, 0, val2(mainForm.kVCO_TextBox.Text), val2(mainForm.kVCOMargin_TextBox.Text), val2(mainForm.loopBW_TextBox.Text), Pm_, _
                               Val(mainForm.n_TextBox.Text), Val(mainForm.p_TextBox.Text), _
                               val2(mainForm.c1_ComboBox.Items(C1_i + i1)), val2(mainForm.c2_ComboBox.Items(C2_i + i2)), val2(mainForm.c3_ComboBox.Items(C3_i)), _
                               val2(mainForm.r2_ComboBox.Items(R2_i)), val2(mainForm.r3_ComboBox.Items(R3_i)), wCross, theta)
                    bwArray(idx) = wCross / 6.28318530717958
                    pmArray(idx) = 180.0# + 57.29577951308238 * theta
                    c1IndexArray(idx) = C1_i + i1
                    c2IndexArray(idx) = C2_i + i2
                    idx = idx + 1
                Next
            Next

            'take the values with the phase margin closest to the wanted one
            minDiff = Single.MaxValue
            ' The strict < keeps the first candidate on ties, and Pm_ becomes the margin achieved
            ' instead of the target.
            bestIndex = 0
            For i1 = 0 To idx - 1
                If Math.Abs(pmArray(i1) - Pm_) < minDiff Then
                    minDiff = Math.Abs(pmArray(i1) - Pm_)
                    bestIndex = i1
                End If
            Next
            C1_i = c1IndexArray(bestIndex)
            C2_i = c2IndexArray(bestIndex)
            Pm_ = pmArray(bestIndex)
            bwFound = bwArray(bestIndex)

            'choose c3 so that the third pole is at least 10 times the loop BW
            idx = 1
            order3BW = Single.MaxValue
            ' order3BW holds the pole 1/(2π R3 C3) of the item at idx - 1. For example 5 kΩ and
            ' 20 pF give about 1.59 MHz. The scan stops once that pole is below 10 × bwFound, or
            ' after item 14. C3_i then steps back to the item before, the last one whose pole is
            ' still at least 10 × bwFound, unless item 1 is already below.
            Do Until 10 * bwFound > order3BW Or idx > 14
                order3BW = 1 / (6.28318530717958 * val2(mainForm.r3_ComboBox.Items(R3_i)) * val2(mainForm.c3_ComboBox.Items(idx)))
                idx = idx + 1
            Loop
            ' order3BW always ends as the pole of the chosen C3_i: this branch recomputes it, and
            ' in the other branch the last pole computed was already for item idx - 1.
            If 10 * bwFound > order3BW And idx > 2 Then
                C3_i = idx - 2
                order3BW = 1 / (6.28318530717958 * val2(mainForm.r3_ComboBox.Items(R3_i)) * val2(mainForm.c3_ComboBox.Items(C3_i)))
            Else
                C3_i = idx - 1
            End If

            ' Re-evaluates with the chosen C3, passing bwFound as the loop bandwidth, and replaces
            ' bwFound and Pm_ with the achieved values written below.
            wCross = FindRoot2_RCs(CP_, 0, val2(mainForm.kVCO_TextBox.Text), val2(mainForm.kVCOMargin_TextBox.Text), bwFound, Pm_, _
                                   Val(mainForm.n_TextBox.Text), Val(mainForm.p_TextBox.Text), _
                                   val2(mainForm.c1_ComboBox.Items(C1_i)), val2(mainForm.c2_ComboBox.Items(C2_i)), val2(mainForm.c3_ComboBox.Items(C3_i)), _
                                   val2(mainForm.r2_ComboBox.Items(R2_i)), val2(mainForm.r3_ComboBox.Items(R3_i)))
            Func_T_RCs(CP_, 0, val2(mainForm.kVCO_TextBox.Text), val2(mainForm.kVCOMargin_TextBox.Text), bwFound, Pm_, _
                       Val(mainForm.n_TextBox.Text), Val(mainForm.p_TextBox.Text), _
                       val2(mainForm.c1_ComboBox.Items(C1_i)), val2(mainForm.c2_ComboBox.Items(C2_i)), val2(mainForm.c3_ComboBox.Items(C3_i)), _
                       val2(mainForm.r2_ComboBox.Items(R2_i)), val2(mainForm.r3_ComboBox.Items(R3_i)), wCross, theta)
            bwFound = wCross / 6.28318530717958
            Pm_ = 180.0# + 57.29577951308238 * theta

            'attenuation of the third pole at the PFD frequency
            ' The third pole's attenuation at the PFD frequency in positive dB, 20·log10 √(1 + (2π
            ' f R3 C3)²). For example 10 MHz, 5 kΩ and 20 pF give about 16.1 dB.
            attenuation = -20 * mSChartFunctions.log10(1 / Math.Sqrt((6.28318530717958 * val2(mainForm.pFDFreq_TextBox.Text) * val2(mainForm.r3_ComboBox.Items(R3_i)) * val2(mainForm.c3_ComboBox.Items(C3_i))) ^ 2 + 1))

            ' Results reach the caller only through these controls. Gamma, current, margin and
            ' bandwidth on the form are overwritten too, so a later Calculate analyses the
            ' suggested design.
            mainForm.c1_ComboBox.SelectedIndex = C1_i
            mainForm.c2_ComboBox.SelectedIndex = C2_i
            mainForm.c3_ComboBox.SelectedIndex = C3_i
            mainForm.r2_ComboBox.SelectedIndex = R2_i
            mainForm.r3_ComboBox.SelectedIndex = R3_i
            mainForm.gamma_TextBox.Text = DisplaySingle(gDISP_PRECISION, gamma_)
            mainForm.currentCP_ComboBox.SelectedIndex = CP_index
            mainForm.phaseMargin_TextBox.Text = DisplaySingle(gDISP_PRECISION, Pm_)
            mainForm.loopBW_TextBox.Text = DisplaySingle(gDISP_PRECISION, bwFound)
            mainForm.attenuation_TextBox.Text = DisplaySingle(gDISP_PRECISION, CSng(attenuation))
            mainForm.order3BW_TextBox.Text = DisplaySingle(gDISP_PRECISION, order3BW)
        End If

        Exit Sub
hell:
        ' Errors are reported under the name SuggestRCs.
        UnHandledError("SuggestRCs")

    End Sub
    '-------------------------------------------------------------------------------------------------------------------
    'adjustRCs_InternalValues
    'finds the indexes of the closest internal c1, c2 and r2 values
    '-------------------------------------------------------------------------------------------------------------------
    Public Sub adjustRCs_InternalValues(ByVal C1_ As Single, ByVal C2_ As Single, ByVal R2_ As Single, ByRef C1_i As Integer, ByRef C2_i As Integer, ByRef R2_i As Integer)

        ' For each of C1, C2 and R2, item 0 is never chosen. Values at or below item 1 give 1, and
        ' values at or above the last item give Count - 1. Otherwise the interval (item i, item
        ' i+1] that holds the value picks its nearer end, the lower on a tie. With items 10 and
        ' 20, 14 and 15 give i and 16 gives i + 1. Lists must be ascending, or the ByRef index
        ' keeps its incoming value.
        Dim i As Integer

        If C1_ <= val2(mainForm.c1_ComboBox.Items(1)) Then
            C1_i = 1
        ElseIf C1_ >= val2(mainForm.c1_ComboBox.Items(mainForm.c1_ComboBox.Items.Count - 1)) Then
            C1_i = mainForm.c1_ComboBox.Items.Count - 1
        Else
            For i = 1 To mainForm.c1_ComboBox.Items.Count - 2
                If C1_ > val2(mainForm.c1_ComboBox.Items(i)) And C1_ <= val2(mainForm.c1_ComboBox.Items(i + 1)) Then
                    If C1_ - val2(mainForm.c1_ComboBox.Items(i)) <= val2(mainForm.c1_ComboBox.Items(i + 1)) - C1_ Then
                        C1_i = i
                        Exit For
                    ElseIf C1_ - val2(mainForm.c1_ComboBox.Items(i)) > val2(mainForm.c1_ComboBox.Items(i + 1)) - C1_ Then
                        C1_i = i + 1
                        Exit For
                    End If
                End If
            Next
        End If

        ' Same rule for C2 against c2_ComboBox.
        If C2_ <= val2(mainForm.c2_ComboBox.Items(1)) Then
            C2_i = 1
        ElseIf C2_ >= val2(mainForm.c2_ComboBox.Items(mainForm.c2_ComboBox.Items.Count - 1)) Then
            C2_i = mainForm.c2_ComboBox.Items.Count - 1
        Else
            For i = 1 To mainForm.c2_ComboBox.Items.Count - 2
                If C2_ > val2(mainForm.c2_ComboBox.Items(i)) And C2_ <= val2(mainForm.c2_ComboBox.Items(i + 1)) Then
                    If C2_ - val2(mainForm.c2_ComboBox.Items(i)) <= val2(mainForm.c2_ComboBox.Items(i + 1)) - C2_ Then
                        C2_i = i
                        Exit For
                    ElseIf C2_ - val2(mainForm.c2_ComboBox.Items(i)) > val2(mainForm.c2_ComboBox.Items(i + 1)) - C2_ Then
                        C2_i = i + 1
                        Exit For
                    End If
                End If
            Next
        End If

        ' Same rule for R2 against r2_ComboBox.
        If R2_ <= val2(mainForm.r2_ComboBox.Items(1)) Then
            R2_i = 1
        ElseIf R2_ >= val2(mainForm.r2_ComboBox.Items(mainForm.r2_ComboBox.Items.Count - 1)) Then
            R2_i = mainForm.r2_ComboBox.Items.Count - 1
        Else
            For i = 1 To mainForm.r2_ComboBox.Items.Count - 2
                If R2_ > val2(mainForm.r2_ComboBox.Items(i)) And R2_ <= val2(mainForm.r2_ComboBox.Items(i + 1)) Then
                    If R2_ - val2(mainForm.r2_ComboBox.Items(i)) <= val2(mainForm.r2_ComboBox.Items(i + 1)) - R2_ Then
                        R2_i = i
                        Exit For
                    ElseIf R2_ - val2(mainForm.r2_ComboBox.Items(i)) > val2(mainForm.r2_ComboBox.Items(i + 1)) - R2_ Then
                        R2_i = i + 1
                        Exit For
                    End If
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' An obsolete capacitor value adjustment function that is still in use.
    ''' </summary>
    Public Function adjustCapacitorToStandardValue(ByVal capacitorValue As Single) As Single

        Dim i As Integer

        ' Entries 0 to 132 are taken as ascending. At or below entry 0 gives entry 0; otherwise
        ' the interval (i, i+1] holding the value picks its nearer end, the lower on a tie.
        If capacitorValue <= val2(standardValues_C(0)) Then
            adjustCapacitorToStandardValue = val2(standardValues_C(0))
        Else
            For i = 0 To 131
                If capacitorValue > val2(standardValues_C(i)) And _
                    capacitorValue <= val2(standardValues_C(i + 1)) Then
                    If ((capacitorValue - (val2(standardValues_C(i)))) <= _
                           (val2(standardValues_C(i + 1)) - capacitorValue)) Then
                        adjustCapacitorToStandardValue = (val2(standardValues_C(i)))

                        Exit Function


                    ElseIf (capacitorValue - val2(standardValues_C(i))) > _
                            (val2(standardValues_C(i + 1)) - capacitorValue) Then
                        adjustCapacitorToStandardValue = _
                               (val2(standardValues_C(i + 1)))

                        Exit Function
                    End If
                End If
            Next
            ' Reached when no interval matched; an exact match with entry 132 was already caught
            ' by the last interval.
            If capacitorValue > val2(standardValues_C(132)) Then
                adjustCapacitorToStandardValue = val2(standardValues_C(132))
            End If
        End If

    End Function

    ''' <summary>
    ''' An obsolete resistor value adjustment function that is still in use.
    ''' </summary>
    Public Function adjustResistorToStandardValue(ByVal resistorValue As Single) As Single
        ' L counts the decades divided out of the value; it starts at 0.
        Dim L As Integer

        Dim i As Integer
        ' smallerValues_R covers values up to standardValues_R(0), standardValues_R holds
        ' mantissas scaled by 10^L for values above 10 up to 1,000,000, and biggerValues_R covers
        ' values above 1,000,000.
        If resistorValue <= smallerValues_R(0) Then
            adjustResistorToStandardValue = smallerValues_R(0)
        ElseIf resistorValue <= standardValues_R(0) Then
            ' Above the last entry, 9.76, the nearer of it and 10 is taken.
            If resistorValue > smallerValues_R(95) Then
                adjustResistorToStandardValue = If(resistorValue - smallerValues_R(95) <= standardValues_R(0) - resistorValue, smallerValues_R(95), standardValues_R(0))
            End If
            ' Picks the nearer of the two bracketing smallerValues_R entries, the lower on a tie.
            For i = 0 To 94
                If resistorValue > smallerValues_R(i) And _
                    resistorValue <= smallerValues_R(i + 1) Then
                    If ((resistorValue - smallerValues_R(i)) <= _
                           (smallerValues_R(i + 1) - resistorValue)) Then
                        adjustResistorToStandardValue = smallerValues_R(i)

                        Exit For


                    ElseIf (resistorValue - smallerValues_R(i)) > _
                            (smallerValues_R(i + 1) - resistorValue) Then
                        adjustResistorToStandardValue = _
                               (smallerValues_R(i + 1))

                        Exit For
                    End If
                End If
            Next
        Else
            ' Reduces the value to a mantissa below 100. For example, 4700 becomes 47 with L = 2,
            ' and the chosen table entry is multiplied back by 10^2.
            If resistorValue <= 1000000 And resistorValue > 10 Then
                If resistorValue > 100 Then


                    Do

                        resistorValue = resistorValue / 10
                        L = L + 1
                    Loop Until resistorValue < 100

                End If

                ' Mantissas above 97.6 go to the nearer of 97.6 and 100, the next decade's 10.
                If resistorValue > 97.6 Then
                    ' For example, 99,000 becomes mantissa 99 with L = 3; 99 is nearer 100, so it
                    ' turns into 10 with L = 4 and the result is the entry at 10 times 10^4.
                    If resistorValue - 97.6 <= 100 - resistorValue Then
                        resistorValue = 97.6
                    Else
                        resistorValue = 10
                        L = L + 1
                    End If
                End If
                ' Both interval ends are inclusive here, so an exact mantissa match returns that
                ' entry.
                For i = 0 To 94
                    If resistorValue >= standardValues_R(i) And _
                        resistorValue <= standardValues_R(i + 1) Then

                        If ((resistorValue - standardValues_R(i)) <= _
                                   (standardValues_R(i + 1) - resistorValue)) Then

                            ' The product is computed in Double and rounded to Single on return.
                            adjustResistorToStandardValue = CDbl((standardValues_R(i))) * (10 ^ L)


                            Exit Function


                        ElseIf (resistorValue - standardValues_R(i)) > _
                                (standardValues_R(i + 1) - resistorValue) Then
                            adjustResistorToStandardValue = CDbl(standardValues_R(i + 1)) * (10 ^ L)

                            Exit Function

                        End If
                    End If
                Next
            End If
            ' Values up to 1,050,000 go to 1,000,000, and values up to biggerValues_R(0) go up to
            ' that entry. Beyond that the nearest of entries 0 to 7 is taken, the lower on a tie.
            If resistorValue > 1000000 Then
                If resistorValue <= 1050000 Then
                    adjustResistorToStandardValue = 1000000
                    Exit Function
                ElseIf resistorValue <= biggerValues_R(0) Then
                    adjustResistorToStandardValue = biggerValues_R(0)
                    Exit Function
                End If
                For i = 0 To 6

                    If resistorValue > biggerValues_R(i) And _
                        resistorValue <= biggerValues_R(i + 1) Then

                        If ((resistorValue - biggerValues_R(i)) <= _
                               (biggerValues_R(i + 1) - resistorValue)) Then
                            adjustResistorToStandardValue = biggerValues_R(i)

                            Exit Function


                        ElseIf (resistorValue - biggerValues_R(i)) > _
                                (biggerValues_R(i + 1) - resistorValue) Then
                            adjustResistorToStandardValue = biggerValues_R(i + 1)


                            Exit Function

                        End If
                    End If
                Next

            End If

            ' Caps the result at the largest table entry.
            If resistorValue > biggerValues_R(7) Then
                adjustResistorToStandardValue = biggerValues_R(7)
            End If
        End If

    End Function

End Module
