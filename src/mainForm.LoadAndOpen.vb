' Sets up the form when it loads. It fills global defaults, opens an init .tps file from the
' application folder if there is one, fills the derived frequency and loop fields, and then opens
' any file named on the command line. gstrFullFileName is always set before each OpenFile call.
' Each load path resets gbModified and passes it to cap. Closing runs the close-all handler before
' the modified-file handling, and the Open menu loads a .tps file the user picks.
Option Explicit On 

Imports System.IO

Partial Public Class mainForm
    Inherits System.Windows.Forms.Form

    Public WithEvents currentCP_ComboBox As System.Windows.Forms.ComboBox

    Private Sub mainForm_Load(ByVal sender As System.Object, _
                   ByVal e As System.EventArgs) Handles MyBase.Load

        gAo = 1

        InitNotations()

        ' Default graph limits, from 10 Hz to 1 GHz; the limit menu labels below show these
        ' values.
        gFStart = 10
        gFStop = 1000000000

        gstrFullFileName = ""
        gbModified = False
        Me.Text = gstrMAIN_TITLE

        'initialize graph limit menu controls
        LowerLimitToolStripMenuItem.Text = "Lower is " & DisplaySingle(gDISP_PRECISION, gFStart) & " Hz."
        UpperLimitToolStripMenuItem.Text = "Upper is " & DisplaySingle(gDISP_PRECISION, gFStop) & " Hz."

        gstrGUI_Freq_KeyPress = "Ref"
        gbEnableModified = True

        ' If the init file is missing, only the message is shown, and the derived and loop fields
        ' stay unset.
        If File.Exists(My.Application.Info.DirectoryPath & "\CDCE72010_init.tps") Then
            gstrFullFileName = My.Application.Info.DirectoryPath & "\CDCE72010_init.tps"
            OpenFile()
            program_Initialized = True
            ' Derived frequencies: PFD input is reference/R, PFD is VCO/(N*P), output is VCO/(P*M),
            ' as in the frequency handlers; a 100 MHz reference with R of 4 gives 25 MHz.
            pFDInFreq_TextBox.Text = DisplaySingle(gDISP_PRECISION, (val2(refFreq_TextBox.Text) / Val(r_TextBox.Text)))
            pFDFreq_TextBox.Text = DisplaySingle(gDISP_PRECISION, (val2(vCOFreq_TextBox.Text) / Val(n_TextBox.Text) / Val(p_TextBox.Text)))
            outFreq_TextBox.Text = DisplaySingle(gDISP_PRECISION, val2(vCOFreq_TextBox.Text) / Val(p_TextBox.Text) / Val(m_TextBox.Text))

            ' Cleared after the init file and the derived fields are filled, and cap then receives
            ' the cleared flag.
            gbModified = False
            cap(gbModified)

            'initialize graph limit menu controls
            LowerLimitToolStripMenuItem.Text = "Lower is " & DisplaySingle(gDISP_PRECISION, gFStart) & " Hz..."
            UpperLimitToolStripMenuItem.Text = "Upper is " & DisplaySingle(gDISP_PRECISION, gFStop) & " Hz..."

            'doing calculations after everything is loaded
            Calculate(-1)

            ' The loop results are written only when Calculate succeeds; otherwise these fields
            ' keep their loaded values.
            If gbCalculateSuccess = True Then
                'set to findings
                phaseMargin_TextBox.Text = gPMactual
                loopBW_TextBox.Text = DisplaySingle(gDISP_PRECISION, gBWactual)
                ' Gives 1/(2πR3C3); for example, R3 of 1 kΩ and C3 of 1 nF give about 159 kHz.
                order3BW_TextBox.Text = DisplaySingle(gDISP_PRECISION, 1 / (2 * Math.PI * val2(r3_TextBox.Text) * val2(c3_TextBox.Text)))
                ' Third-order pole loss at the PFD frequency, as a positive dB value; when
                ' 2π·f·R3·C3 equals 1, this gives about 3.01 dB.
                attenuation_TextBox.Text = DisplaySingle(gDISP_PRECISION, -20 * log10(1 / Math.Sqrt((2 * Math.PI * val2(pFDFreq_TextBox.Text) * val2(r3_TextBox.Text) * val2(c3_TextBox.Text)) ^ 2 + 1)))
            End If
        Else
            MessageBox.Show("INI File could not be loaded properly.")
        End If

        ' Runs after the default file has loaded, so values from the command-line file replace the
        ' defaults; the frequency handlers refresh the derived frequencies, but the loop results
        ' above are not recomputed here.
        If Not (Command() = "") Then
            ' Mid drops the first and last characters, so a quoted argument "a.tps" becomes a.tps.
            gstrFullFileName = Mid(Command(), 2, Len(Command()) - 2)
            OpenFile()
            gbModified = False
            cap(gbModified)

            'initialize graph limit menu controls
            LowerLimitToolStripMenuItem.Text = "Lower is " & DisplaySingle(gDISP_PRECISION, gFStart) & " Hz."
            UpperLimitToolStripMenuItem.Text = "Upper is " & DisplaySingle(gDISP_PRECISION, gFStop) & " Hz."
        End If


    End Sub

    Private Sub mainForm_FormClosed(ByVal sender As Object, _
                                    ByVal e As System.Windows.Forms.FormClosedEventArgs) _
                    Handles Me.FormClosed

        ' Close-all runs first, then the modified-file handling, and only then is the flag
        ' cleared.
        closeAll_Button_Click(closeAll_Button, New System.EventArgs)
        HandleFileModified()    'handles the file modified closing actions 
        gbModified = False

    End Sub

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, _
                                                ByVal e As System.EventArgs) _
            Handles OpenToolStripMenuItem.Click

        On Error GoTo CMF_OPEN_Click_Err

        OpenFileDialog.Filter = "EVTARIX PLL SIM Files | *.tps"
        OpenFileDialog.FileName = "*.tps"

        If OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub

        ' Pre-fills the save dialog so a later save offers the opened file's name.
        SaveFileDialog.FileName = OpenFileDialog.FileName
        gstrFullFileName = OpenFileDialog.FileName
        OpenFile()
        ' Marked as modified after opening here, unlike the load path, which clears the flag.
        gbModified = True
        cap(gbModified)
        LowerLimitToolStripMenuItem.Text = "Lower is " & DisplaySingle(gDISP_PRECISION, gFStart) & " Hz..."
        UpperLimitToolStripMenuItem.Text = "Upper is " & DisplaySingle(gDISP_PRECISION, gFStop) & " Hz..."

        Exit Sub

CMF_OPEN_Click_Err:

        ' Error 32755 exits quietly; any other error goes to UnHandledError with this handler's
        ' name.
        If Err.Number = 32755 Then
            Exit Sub
        End If

        Call UnHandledError("CMF_OPEN_Click")

    End Sub

End Class
