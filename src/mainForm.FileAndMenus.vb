' Reads and writes the loop-filter settings file as "TAG=value" lines and handles the main form's
' menu commands. OpenFile reads gstrFullFileName line by line and routes each tag into a text box,
' combo box or global; after an IMPORT_GRAPH marker it switches to reading X/Y pairs for the third
' graph. SaveFile writes the same tags in a fixed order, then the graph points, then END. Save,
' Save As and Exit all set or check gstrFullFileName before calling SaveFile, and both file
' routines use file number 1. Most other menu items forward to the form's button handlers or show
' dialogs, and the reference-frequency box recomputes the derived frequencies.
Option Strict Off
Option Explicit On

Partial Public Class mainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the file named by gstrFullFileName into the form. Any runtime error, such as a missing
    ''' file or a value that CSng or CInt cannot convert, jumps to FileNotFound, which closes file 1
    ''' and reports through UnHandledError.
    ''' </summary>
    Public Sub OpenFile()
        On Error GoTo FileNotFound

        Dim strBuffer As String = ""
        Dim lValue As Long
        Dim bIllegalFileContents As Boolean
        Dim bImport_Graph3 As Boolean

        ' variable declarations
        ' bIllegalFileContents is used to flag if the .tps file has an illegal format
        ' strEntriesType is used to read in the file entry name such as C1, C2, FREF, ICP and etc.
        ' strEntriesParam is used to read in the file entry parameters such as 1045uF, 9.1KOhm, 300MHz, 0.2mA

        bImport_Graph3 = False
        ' An empty name means no file was chosen, so return before any control or graph state is
        ' touched.
        If gstrFullFileName = "" Then
            Exit Sub
        End If

        ' Setting "Ref" lets refFreq_TextBox_TextChanged recompute the derived frequencies when
        ' the FREF line fills refFreq_TextBox.
        gstrGUI_Freq_KeyPress = "Ref"

        ' open the file for input
        FileSystem.FileOpen(1, gstrFullFileName, OpenMode.Input)

        bIllegalFileContents = False

        'reset 3rd graph
        thirdGraph_length = False
        ' The old points are cleared first so an imported graph replaces the previous one instead
        ' of appending to it.
        thirdGraph_X.Clear()
        thirdGraph_Y.Clear()

        ' Loop while not at the end of file
        Do
            ' Input reads one comma- or line-delimited field, so a graph line written as "x,y"
            ' needs two Input calls, while a "TAG=value" line without commas arrives whole.
            Input(1, strBuffer)

            ' the entry in the tps file has the form such as C1=123uF, C2=1.2nF and etc.
            ' we will look for the first "=" sign and split the entried into two with one was the tag C1 and C2 and the second
            ' is the parameter 123uF and 1.2nF
            If bImport_Graph3 = False Then
                ' lValue is the position of the first "=". For "C1=1.5e-9" it is 3, so Left takes
                ' "C1" and Right takes 9 - 3 = 6 characters, "1.5e-9".
                lValue = InStr(1, strBuffer, "=")
                ' Lines without "=" can only be the header, END or IMPORT_GRAPH; anything else is
                ' flagged as illegal below.
                If lValue <> 0 Then
                    Dim strEntriesType As String = Strings.Left(strBuffer, lValue - 1)
                    Dim strEntriesParam As String = Strings.Right(strBuffer, Len(strBuffer) - lValue)
                    ' Any tag not listed sets bIllegalFileContents, which stops the loop after
                    ' this line. Controls filled from earlier lines keep their new values.
                    Select Case strEntriesType
                        Case "C1"
                            ' Component values are reformatted to gDISP_PRECISION. A non-numeric
                            ' value makes CSng raise an error and sends control to FileNotFound.
                            c1_TextBox.Text = DisplaySingle(gDISP_PRECISION, CSng(strEntriesParam))
                        Case "C2"
                            c2_TextBox.Text = DisplaySingle(gDISP_PRECISION, CSng(strEntriesParam))
                        Case "R2"
                            r2_TextBox.Text = DisplaySingle(gDISP_PRECISION, CSng(strEntriesParam))
                        Case "R3"
                            r3_TextBox.Text = DisplaySingle(gDISP_PRECISION, CSng(strEntriesParam))
                        Case "C3"
                            c3_TextBox.Text = DisplaySingle(gDISP_PRECISION, CSng(strEntriesParam))
                        Case "FREF"
                            refFreq_TextBox.Text = strEntriesParam
                        Case "ICP"
                            ' ICP stores a combo index, matching what SaveFile writes, not the
                            ' displayed text.
                            currentCP_ComboBox.SelectedIndex = CInt(strEntriesParam)
                        Case "KVCO_FREQ"
                            vCOFreq_TextBox.Text = strEntriesParam
                        Case "KVCO"
                            kVCO_TextBox.Text = strEntriesParam
                        Case "PM"
                            phaseMargin_TextBox.Text = strEntriesParam
                        Case "LOOPBW"
                            loopBW_TextBox.Text = strEntriesParam
                        Case "ATTEN"
                            attenuation_TextBox.Text = strEntriesParam
                        Case "3Rd Order BW"
                            order3BW_TextBox.Text = strEntriesParam
                        Case "NDIVIDER"
                            n_TextBox.Text = strEntriesParam
                        Case "RDIVIDER"
                            r_TextBox.Text = strEntriesParam
                        Case "PDIVIDER"
                            p_TextBox.Text = strEntriesParam
                        Case "MDIVIDER"
                            m_TextBox.Text = strEntriesParam
                        Case "STARTFREQ"
                            ' The graph's start and stop frequencies go into globals rather than
                            ' text boxes, matching how SaveFile reads them.
                            gFStart = val2(strEntriesParam)
                        Case "STOPFREQ"
                            gFStop = val2(strEntriesParam)
                        Case "CPTOL"
                            currentCPMargin_TextBox.Text = strEntriesParam
                        Case "KVTOL"
                            kVCOMargin_TextBox.Text = strEntriesParam
                        Case "C1TOL"
                            c1Tol_TextBox.Text = strEntriesParam
                        Case "C2TOL"
                            c2Tol_TextBox.Text = strEntriesParam
                        Case "C3TOL"
                            c3Tol_TextBox.Text = strEntriesParam
                        Case "R2TOL"
                            r2Tol_TextBox.Text = strEntriesParam
                        Case "R3TOL"
                            r3Tol_TextBox.Text = strEntriesParam
                        Case "Gamma"
                            gamma_TextBox.Text = strEntriesParam
                        Case "T31"
                            t3Tot1_TextBox.Text = strEntriesParam
                        Case "Ao"
                            gAo = val2(strEntriesParam)
                        Case Else
                            bIllegalFileContents = True
                    End Select
                Else
                    'Check .TPS header
                    If Strings.Left(strBuffer, Len("CalteZa PLL Loop Filter Simulator")) = "CalteZa PLL Loop Filter Simulator" Or strBuffer = "END" Then
                    ElseIf strBuffer = "IMPORT_GRAPH" Then
                        ' From here on, every remaining line up to END is read as graph data.
                        bImport_Graph3 = True
                    Else
                        bIllegalFileContents = True

                    End If
                End If
            Else

                ' END ends the point list. The loop then runs until EOF, because the tag branch is
                ' no longer used.
                If strBuffer <> "END" Then ' load the current GRAPH
                    'x
                    thirdGraph_X.Add(val2(strBuffer))
                    'y
                    Input(1, strBuffer)
                    ' The Y value is the second field of the same "x,y" line, so X and Y are
                    ' always added in pairs.
                    thirdGraph_Y.Add(val2(strBuffer))
                    'count data
                    thirdGraph_length += 1
                End If
            End If

        Loop Until EOF(1) Or bIllegalFileContents 'End loop if EOF is reached, IllegalFileContents.

        ' The file is closed before the controls are updated, so the message box below never runs
        ' with file 1 still open.
        FileSystem.FileClose(1)

        'Fix the background color
        Dim newBackColor As Drawing.Color

        ' After loading, control states follow externalLoop_CheckBox. When it is checked, the
        ' phase-margin, gamma and T31 boxes get the normal window color and the charge-pump combo
        ' is enabled.
        If externalLoop_CheckBox.CheckState = CheckState.Checked Then
            newBackColor = System.Drawing.SystemColors.Window
        Else
            newBackColor = Drawing.SystemColors.ControlLight
        End If

        phaseMargin_TextBox.BackColor = newBackColor
        gamma_TextBox.BackColor = newBackColor
        t3Tot1_TextBox.BackColor = newBackColor

        currentCP_ComboBox.Enabled = (externalLoop_CheckBox.CheckState = CheckState.Checked)

        ' standardRC is cleared before it is disabled so it cannot stay checked while unavailable.
        If externalLoop_CheckBox.CheckState <> CheckState.Checked Then standardRC_CheckBox.Checked = False
        standardRC_CheckBox.Enabled = externalLoop_CheckBox.CheckState = CheckState.Checked

        ' The C1/R2/C2 combo boxes and their text and tolerance boxes are mutually exclusive:
        ' checked enables the text boxes, unchecked enables the combos.
        c1_ComboBox.Enabled = externalLoop_CheckBox.CheckState <> CheckState.Checked
        r2_ComboBox.Enabled = externalLoop_CheckBox.CheckState <> CheckState.Checked
        c2_ComboBox.Enabled = externalLoop_CheckBox.CheckState <> CheckState.Checked

        c2_TextBox.Enabled = externalLoop_CheckBox.CheckState = CheckState.Checked
        r2_TextBox.Enabled = externalLoop_CheckBox.CheckState = CheckState.Checked
        c1_TextBox.Enabled = externalLoop_CheckBox.CheckState = CheckState.Checked

        c2Tol_TextBox.Enabled = externalLoop_CheckBox.CheckState = CheckState.Checked
        r2Tol_TextBox.Enabled = externalLoop_CheckBox.CheckState = CheckState.Checked
        c1Tol_TextBox.Enabled = externalLoop_CheckBox.CheckState = CheckState.Checked

        ' The third graph is shown only when the file contained an IMPORT_GRAPH section.
        If bImport_Graph3 Then
            thirdGraph_CheckBox.Checked = True
        Else
            thirdGraph_CheckBox.Checked = False
        End If

        ' strBuffer still holds the offending line, so the message shows exactly which entry
        ' stopped the load.
        If bIllegalFileContents Then
            'display a warning message and continue
            MsgBox("File error " & "(" & strBuffer & ")", MsgBoxStyle.Critical, gstrDLG_TITLE)
            Exit Sub
        End If
        Exit Sub
FileNotFound:
        FileSystem.FileClose(1)
        Call UnHandledError("OpenFile")

    End Sub

    ''' <summary>
    ''' With no current file name this behaves as Save As. Either way the modified flag is then
    ''' cleared and cap refreshes the captions.
    ''' </summary>
    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        'save existing file or display the save file dialog
        If gstrFullFileName = "" Then
            SaveAsToolStripMenuItem_Click(SaveAsToolStripMenuItem, New System.EventArgs())
        Else
            SaveFile()
        End If
        gbModified = False
        Call cap(gbModified)
    End Sub

    ''' <summary>
    ''' Writes every setting as "TAG=value" in a fixed order that OpenFile can read back. Output
    ''' mode replaces any existing file, and on error file 1 is closed and the error reported.
    ''' </summary>
    Public Sub SaveFile()
        '*******************************************************************************
        ' Subroutine Name: SaveFile
        ' Abstract: This creates a file with modifed settings.  It is based on having
        ' all of the setting not being modified and then saving the file.  Therefore,
        ' the current settings are included in the first line.  Then modifed settings
        ' follow allways the rest of the file.
        '*******************************************************************************
        On Error GoTo GeneralErrHandler

        If gstrFullFileName = "" Then
            Exit Sub
        End If

        FileSystem.FileOpen(1, gstrFullFileName, OpenMode.Output)

        ' The header line is matched by OpenFile only by its leading text, so the version numbers
        ' appended here do not affect loading.
        PrintLine(1,
         "CalteZa PLL Loop Filter Simulator Ver. " & My.Application.Info.Version.Major & "." &
         My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Revision)

        ' Component values go through val2 so that plain numbers are written, which OpenFile's
        ' CSng can convert again.
        PrintLine(1, "C1=" & val2(c1_TextBox.Text))
        PrintLine(1, "C2=" & val2(c2_TextBox.Text))
        PrintLine(1, "R2=" & val2(r2_TextBox.Text))
        PrintLine(1, "R3=" & val2(r3_TextBox.Text))
        PrintLine(1, "C3=" & val2(c3_TextBox.Text))

        PrintLine(1, "FREF=" & refFreq_TextBox.Text())
        ' The selected index is written, not the text, matching the CInt read in OpenFile.
        PrintLine(1, "ICP=" & currentCP_ComboBox.SelectedIndex())
        PrintLine(1, "KVCO_FREQ=" & vCOFreq_TextBox.Text())
        PrintLine(1, "KVCO=" & kVCO_TextBox.Text())

        PrintLine(1, "LOOPBW=" & loopBW_TextBox.Text())
        PrintLine(1, "PM=" & phaseMargin_TextBox.Text())
        PrintLine(1, "ATTEN=" & attenuation_TextBox.Text())
        PrintLine(1, "3Rd Order BW=" & order3BW_TextBox.Text())
        PrintLine(1, "RDIVIDER=" & r_TextBox.Text())
        PrintLine(1, "NDIVIDER=" & n_TextBox.Text())
        PrintLine(1, "PDIVIDER=" & p_TextBox.Text())
        PrintLine(1, "MDIVIDER=" & m_TextBox.Text())
        ' Start and stop frequencies come from the globals, formatted with gDISP_PRECISION.
        PrintLine(1, "STARTFREQ=" & DisplaySingle(gDISP_PRECISION, gFStart))
        PrintLine(1, "STOPFREQ=" & DisplaySingle(gDISP_PRECISION, gFStop))
        PrintLine(1, "CPTOL=" & currentCPMargin_TextBox.Text())
        PrintLine(1, "KVTOL=" & kVCOMargin_TextBox.Text())
        PrintLine(1, "C1TOL=" & c1Tol_TextBox.Text())
        PrintLine(1, "C2TOL=" & c2Tol_TextBox.Text())
        PrintLine(1, "C3TOL=" & c3Tol_TextBox.Text())
        PrintLine(1, "R2TOL=" & r2Tol_TextBox.Text())
        PrintLine(1, "R3TOL=" & r3Tol_TextBox.Text())
        PrintLine(1, "Gamma=" & gamma_TextBox.Text())
        PrintLine(1, "T31=" & t3Tot1_TextBox.Text())
        PrintLine(1, "Ao=" & DisplaySingle(gDISP_PRECISION, gAo))

        'save the third Graph
        Dim i As Integer
        ' Points are written only when the third graph is shown and has data. Each point becomes
        ' one "x,y" line, which OpenFile reads back as two fields.
        If thirdGraph_CheckBox.Checked And thirdGraph_length > 0 Then
            PrintLine(1, "IMPORT_GRAPH")
            ' thirdGraph_length must equal the number of items in both lists.
            For i = 0 To thirdGraph_length - 1
                PrintLine(1, CStr(thirdGraph_X(i)) & "," & CStr(thirdGraph_Y(i)))
            Next
        End If

        'End of file indicator
        PrintLine(1, "END")
        ' The modified flag is cleared only after every line has been written. An error jumps past
        ' this, so the form stays marked modified.
        gbModified = False
        Call cap(gbModified)
        FileSystem.FileClose(1)
        Exit Sub

GeneralErrHandler:
        FileSystem.FileClose(1)
        Call UnHandledError("SaveFile")
    End Sub

    ''' <summary>
    ''' Asks for a .tps name and saves to it. Cancel returns without changing gstrFullFileName.
    ''' </summary>
    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsToolStripMenuItem.Click
        'saving is done in three places in the menu.  They must all be consistent.
        'this should call the save routine and set the global variable gstrFullFileName to the new name.

        'handle errors
        On Error GoTo CMF_OPEN_Exit

        'handle common dialog settings
        SaveFileDialog.Filter = "SELRAZO SIM Files | *.tps"
        SaveFileDialog.FileName = "*.tps" 'defaults to this selection in the list

        'show dialog and check for cancel
        If SaveFileDialog.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub

        ' Copying the name into OpenFileDialog keeps the open and save dialogs pointing at the
        ' same file.
        OpenFileDialog.FileName = SaveFileDialog.FileName
        gstrFullFileName = OpenFileDialog.FileName

        ' SaveFile clears the modified flag itself, so the caller also clearing it afterwards
        ' changes nothing here.
        SaveFile()

        'end routine
        Exit Sub

        'error
CMF_OPEN_Exit:
        Call UnHandledError("CMF_OPEN_Click")
    End Sub

    ''' <summary>
    ''' Graph export is delegated entirely to ExportGraphArray.
    ''' </summary>
    Private Sub ExportGraphToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportGraphToolStripMenuItem.Click
        ExportGraphArray()
    End Sub

    Private Sub PageSetupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageSetupToolStripMenuItem.Click
        ' The page-setup menu item simply shows PrintDialog; nothing here reads its result.
        PrintDialog.ShowDialog()
    End Sub

    ''' <summary>
    ''' Exit first saves the current settings to the init file in the application folder, replacing
    ''' the open file name, then ends the program.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        'save the current settings to the init file
        gstrFullFileName = My.Application.Info.DirectoryPath & "\" & "CDCE72010_init.tps"
        SaveFile()

        'close
        Me.Close()
        End

    End Sub

    ''' <summary>
    ''' The configuration dialog opens pre-filled with the current gAo value under the "Ao Gain"
    ''' label.
    ''' </summary>
    Private Sub ConfigurationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfigurationToolStripMenuItem.Click

        Dim cFrame As New ConfigurationFrame

        cFrame.configurationLabel.Text = "Ao Gain"
        cFrame.configurationTextBox.Text = gAo

        cFrame.ShowDialog()

    End Sub

    ''' <summary>
    ''' Shows the dialog pre-filled with gFStart, then updates the menu caption. It finally swaps
    ''' the limits if start now exceeds stop.
    ''' </summary>
    Private Sub LowerLimitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LowerLimitToolStripMenuItem.Click
        Dim cFrame As New ConfigurationFrame

        cFrame.configurationTextBox.Text = DisplaySingle(gDISP_PRECISION, gFStart)

        cFrame.ShowDialog()

        LowerLimitToolStripMenuItem.Text = "Lower is " & DisplaySingle(gDISP_PRECISION, gFStart) & " Hz."

        HandleFreqsOutOfOrder()
    End Sub

    ''' <summary>
    ''' Same steps as the lower limit, for gFStop.
    ''' </summary>
    Private Sub UpperLimitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpperLimitToolStripMenuItem.Click
        Dim cFrame As New ConfigurationFrame

        cFrame.configurationLabel.Text = "Enter Upper graphing frequency (Hz)"
        cFrame.configurationTextBox.Text = DisplaySingle(gDISP_PRECISION, gFStop)

        cFrame.ShowDialog()

        UpperLimitToolStripMenuItem.Text = "Upper is " & DisplaySingle(gDISP_PRECISION, gFStop) & " Hz."

        HandleFreqsOutOfOrder()

    End Sub

    ''' <summary>
    ''' Swaps gFStart and gFStop when they are reversed and refreshes both captions. For example,
    ''' start 1e6 and stop 1e3 become start 1e3 and stop 1e6. Equal values are left alone.
    ''' </summary>
    Sub HandleFreqsOutOfOrder()
        If gFStart > gFStop Then
            Dim result As Single
            result = gFStart
            gFStart = gFStop
            gFStop = result
            LowerLimitToolStripMenuItem.Text = "Lower is " & DisplaySingle(gDISP_PRECISION, gFStart) & " Hz."
            UpperLimitToolStripMenuItem.Text = "Upper is " & DisplaySingle(gDISP_PRECISION, gFStop) & " Hz."
        End If
    End Sub

    ''' <summary>
    ''' These menu items reuse the button handlers, passing the matching button as sender so both
    ''' paths behave the same.
    ''' </summary>
    Private Sub FilterTransferToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterTransferToolStripMenuItem.Click
        filterTransfer_Button_Click(filterTransfer_Button, New System.EventArgs())
    End Sub

    Private Sub NoiseTransferToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoiseTransferToolStripMenuItem.Click
        noiseTransfer_Button_Click(noiseTransfer_Button, New System.EventArgs())
    End Sub

    Private Sub ClosedLoopToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClosedLoopToolStripMenuItem.Click
        closedLoop_Button_Click(closedLoop_Button, New System.EventArgs())
    End Sub

    Private Sub OpenLoopToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenLoopToolStripMenuItem.Click
        openLoop_Button_Click(openLoop_Button, New System.EventArgs())
    End Sub

    Private Sub PhaseMarginToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PhaseMarginToolStripMenuItem.Click
        phaseMargin_Button_Click(phaseMargin_Button, New System.EventArgs())
    End Sub

    Private Sub HelpContentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpContentToolStripMenuItem.Click

        On Error GoTo GraphError

        ' Process.Start opens the PDF with the system's associated viewer. Any failure, such as a
        ' missing file or no viewer, goes to the message below.
        System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\3_Resources\HelpContent.pdf")
        Exit Sub

        'Handle error opening the help file
GraphError:
        MsgBox("Cant open HelpContent.pdf", MsgBoxStyle.Exclamation, gstrDLG_TITLE)

    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        Dim dialog As New aboutDialog

        ' The About dialog shows the same major.minor.revision version that SaveFile writes into
        ' the header.
        dialog.version_Label.Text = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Revision

        dialog.ShowDialog()

    End Sub

    ''' <summary>
    ''' Recomputes the derived frequencies only after program_Initialized is set, and only while
    ''' gstrGUI_Freq_KeyPress is "Ref". With ref 10e6, R=1, N=100, P=2 and M=4, the PFD frequency is
    ''' 10e6, the VCO is 10e6*100*2/1 = 2e9, and the output is 10e6*100/1/4 = 250e6.
    ''' </summary>
    Private Sub refFreq_TextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles refFreq_TextBox.TextChanged
        If program_Initialized = True Then
            If gstrGUI_Freq_KeyPress <> "Ref" Then Exit Sub

            ' Assigning Text here raises this handler again, and that nested run computes with the
            ' value 1.
            If refFreq_TextBox.Text = "" Then refFreq_TextBox.Text = "1" ' otherwise next line gets confused

            pFDInFreq_TextBox.Text = DisplaySingle(gDISP_PRECISION, val2(refFreq_TextBox.Text) / Val(r_TextBox.Text))
            pFDFreq_TextBox.Text = DisplaySingle(gDISP_PRECISION, val2(refFreq_TextBox.Text) / Val(r_TextBox.Text))
            vCOFreq_TextBox.Text = DisplaySingle(gDISP_PRECISION, val2(refFreq_TextBox.Text) * Val(n_TextBox.Text) * Val(p_TextBox.Text) / Val(r_TextBox.Text))
            outFreq_TextBox.Text = DisplaySingle(gDISP_PRECISION, val2(refFreq_TextBox.Text) * Val(n_TextBox.Text) / Val(r_TextBox.Text) / Val(m_TextBox.Text))

            ' gbModified takes gbEnableModified rather than True, so the form is marked modified
            ' only when that global allows it.
            gbModified = gbEnableModified

            'cap the labels
            Call cap(gbModified)
        Else
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Marks the reference box as the source of the edit, then filters the key through
    ''' ValidateTextParams.
    ''' </summary>
    Private Sub refFreq_TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles refFreq_TextBox.KeyPress
        Dim intKeyAscii As Short

        intKeyAscii = Asc(e.KeyChar)

        gstrGUI_Freq_KeyPress = "Ref"
        intKeyAscii = ValidateTextParams(intKeyAscii)
        e.KeyChar = Chr(intKeyAscii)
        ' A zero result from ValidateTextParams means the key is rejected, and setting Handled
        ' stops the character from appearing.
        If intKeyAscii = False Then e.Handled = True 'If bad input, don't show

        Exit Sub
    End Sub
End Class
