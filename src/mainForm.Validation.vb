' Checks the loop-filter inputs on the form before they are used. Each function parses field text
' through Initialization.val2 and requires every value, or value adjusted by its margin percent,
' to be above zero. Failing controls turn red, and all failures are shown together in one critical
' message box. Each function returns True only when no check failed; Option Strict On is why the
' combo box item needs an explicit CType.
Option Strict On

Partial Public Class mainForm
    Inherits System.Windows.Forms.Form

    Public Function ValidateAll() As Boolean
        ' The selected list item, not a text box, supplies the charge-pump current, so it is cast
        ' to String for val2.
        Dim current_cp_string As String = CType(currentCP_ComboBox.Items(currentCP_ComboBox.SelectedIndex), String)

        Dim ErrorMsg As String = ""

        ' Zero fails as well as negatives, because the test is <= 0.
        If Initialization.val2(gamma_TextBox.Text) <= 0 Then
            Cat(ErrorMsg, "Gamma Optimiation Parameter is Invalid")
            gamma_TextBox.BackColor = Color.Red
        End If

        If Initialization.val2((t3Tot1_TextBox.Text)) <= 0 Then
            Cat(ErrorMsg, "Ratio pole T3 to T1 is Invalid")
            t3Tot1_TextBox.BackColor = Color.Red
        End If

        ' gAo is a value, not a control, so this failure adds a message but turns nothing red.
        If gAo <= 0 Then
            Cat(ErrorMsg, "Ao Gain is Invalid")
        End If

        ' The current is scaled by its margin as value*(1+margin/100). For example, 5 with margin
        ' -20 gives 5-1 = 4 and passes, while a margin of -100 gives 0 and fails.
        If Initialization.val2(current_cp_string) + Initialization.val2(current_cp_string) * Initialization.val2(currentCPMargin_TextBox.Text) / 100 <= 0 Then
            Cat(ErrorMsg, "CP Current is Invalid")
            ' FromOle(RGB(255,0,0)) yields the same red as Color.Red above.
            currentCP_ComboBox.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
        End If

        If Initialization.val2(kVCO_TextBox.Text) + Initialization.val2(kVCO_TextBox.Text) * Initialization.val2(kVCOMargin_TextBox.Text) / 100 <= 0 Then
            Cat(ErrorMsg, "KVCO is Invalid")
            kVCO_TextBox.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
        End If

        If Initialization.val2(loopBW_TextBox.Text) <= 0 Then
            Cat(ErrorMsg, "Loop Bandwidth is Invalid")
            loopBW_TextBox.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
        End If

        ' Checks never stop early, so one box lists every failure found.
        If (ErrorMsg <> "") Then
            MsgBox(ErrorMsg, MsgBoxStyle.Critical, "Northwind PLL Loop Filter Simulator")
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Runs the same six checks and messages as ValidateAll, with the same red marking and return
    ''' rule.
    ''' </summary>
    Public Function ValidateNotRCs() As Boolean
        Dim current_cp_string As String = CType(currentCP_ComboBox.Items(currentCP_ComboBox.SelectedIndex), String)

        Dim ErrorMsg As String = ""

        If Initialization.val2(gamma_TextBox.Text) <= 0 Then
            Cat(ErrorMsg, "Gamma Optimiation Parameter is Invalid")
            gamma_TextBox.BackColor = Color.Red
        End If

        If Initialization.val2(t3Tot1_TextBox.Text) <= 0 Then
            Cat(ErrorMsg, "Ratio pole T3 to T1 is Invalid")
            t3Tot1_TextBox.BackColor = Color.Red
        End If

        If gAo <= 0 Then
            Cat(ErrorMsg, "Ao Gain is Invalid")
        End If
        If Initialization.val2(current_cp_string) + Initialization.val2(current_cp_string) * Initialization.val2(currentCPMargin_TextBox.Text) / 100 <= 0 Then
            Cat(ErrorMsg, "CP Current is Invalid")
            currentCP_ComboBox.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
        End If

        If Initialization.val2(kVCO_TextBox.Text) + Initialization.val2(kVCO_TextBox.Text) * Initialization.val2(kVCOMargin_TextBox.Text) / 100 <= 0 Then
            Cat(ErrorMsg, "KVCO is Invalid")
            kVCO_TextBox.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
        End If

        If Initialization.val2(loopBW_TextBox.Text) <= 0 Then
            Cat(ErrorMsg, "Loop Bandwidth is Invalid")
            loopBW_TextBox.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
        End If

        If (ErrorMsg <> "") Then
            MsgBox(ErrorMsg, MsgBoxStyle.Critical, "Northwind PLL Loop Filter Simulator")
            Return False
        Else
            Return True
        End If
    End Function
End Class
