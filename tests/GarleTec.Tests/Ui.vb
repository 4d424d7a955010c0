Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs a test on a UI thread of its own, with the program started as My.Application starts it,
''' and answers the modal windows that the program opens.
''' </summary>
Public Module Ui

    ''' <summary>
    ''' Texts of the message boxes answered since the program started.
    ''' </summary>
    Public ReadOnly Messages As New List(Of String)

    Private respond As Action(Of Form) = AddressOf Dismiss

    ''' <summary>
    ''' Starts the program on a new UI thread, runs test with its main form, then closes the chart
    ''' windows and disposes the form. The default instance belongs to the thread, so each test
    ''' gets a fresh main form. Message boxes that no test expects are answered with OK.
    ''' </summary>
    Public Sub Run(ByVal test As Action(Of mainForm))
        Dim failure As ExceptionDispatchInfo = Nothing
        Dim thread As New Thread(
            Sub()
                Dim form As mainForm = Nothing
                Dim timer As New System.Windows.Forms.Timer With {.Interval = 50}
                AddHandler timer.Tick, AddressOf AnswerModalWindows
                timer.Start()
                Try
                    Messages.Clear()
                    ' As in a new process: the designer's check box handler reads this flag, and no
                    ' curve has been computed.
                    gbCalculateSuccess = False
                    Array.Clear(gGraphArrayX, 0, gGraphArrayX.Length)
                    Array.Clear(gGraphArrayY, 0, gGraphArrayY.Length)
                    form = GarleTec.My.MyProject.Forms.mainForm
                    ' The test host's own arguments reach Command(), and opening them as a design
                    ' file fails with a message box, answered like any other.
                    form.Show()
                    test(form)
                Catch ex As Exception
                    failure = ExceptionDispatchInfo.Capture(ex)
                Finally
                    If form IsNot Nothing Then
                        form.closeAll_Button.PerformClick()
                        GarleTec.My.MyProject.Forms.mainForm = Nothing
                    End If
                    timer.Stop()
                End Try
            End Sub)
        thread.SetApartmentState(ApartmentState.STA)
        thread.Start()
        If Not thread.Join(TimeSpan.FromMinutes(1)) Then Throw New TimeoutException("The test did not finish.")
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    Private ReadOnly firstSeen As New Dictionary(Of Form, DateTime)
    Private ReadOnly answered As New HashSet(Of Form)

    ''' <summary>
    ''' Answers each modal window once it has been on screen for a while: a file dialog that is
    ''' answered at once ignores its Open button.
    ''' </summary>
    Private Sub AnswerModalWindows(ByVal sender As Object, ByVal e As EventArgs)
        For Each window In firstSeen.Keys.Where(Function(w) Not w.Visible).ToList()
            firstSeen.Remove(window)
            answered.Remove(window)
        Next
        For Each window In Application.OpenForms.Cast(Of Form)().ToList()
            If window.Modal AndAlso window.Visible AndAlso Not answered.Contains(window) Then
                If Not firstSeen.ContainsKey(window) Then firstSeen(window) = DateTime.Now
                If DateTime.Now - firstSeen(window) > TimeSpan.FromMilliseconds(400) Then
                    answered.Add(window)
                    respond(window)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs action while each modal window that it opens goes to answer. A file dialog's window
    ''' is shown again on its next use, so what was answered before is forgotten.
    ''' </summary>
    Public Sub Answering(ByVal answer As Action(Of Form), ByVal action As Action)
        firstSeen.Clear()
        answered.Clear()
        respond = answer
        Try
            action()
        Finally
            respond = AddressOf Dismiss
        End Try
    End Sub

    ''' <summary>
    ''' Answers a message box with OK, or Yes where it has no OK, and keeps its text. Any other
    ''' window is closed.
    ''' </summary>
    Public Sub Dismiss(ByVal box As Form)
        Dim text = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        If text Is Nothing Then
            box.Close()
            Return
        End If
        Messages.Add(CStr(text.GetValue(box)))
        If Not Click(box, "OK") Then Click(box, "Yes")
    End Sub

    ''' <summary>
    ''' Answers a file dialog with path.
    ''' </summary>
    Public Function ChooseFile(ByVal path As String) As Action(Of Form)
        Return Sub(dialog)
                   If Not dialog.GetType().FullName.Contains("DialogForm") Then
                       Dismiss(dialog)
                       Return
                   End If
                   For Each box In Descendants(dialog).OfType(Of ComboBox)()
                       If box.DropDownStyle <> ComboBoxStyle.DropDownList Then box.Text = path
                   Next
                   If Not Click(dialog, "Save") Then Click(dialog, "Open")
               End Sub
    End Function

    ''' <summary>
    ''' Types value into the configuration dialog and presses OK.
    ''' </summary>
    Public Function Enter(ByVal value As String) As Action(Of Form)
        Return Sub(dialog)
                   DirectCast(dialog, ConfigurationFrame).configurationTextBox.Text = value
                   Click(dialog, "OK")
               End Sub
    End Function

    ''' <summary>
    ''' Clicks the button of form that shows text; False when there is none.
    ''' </summary>
    Public Function Click(ByVal form As Control, ByVal text As String) As Boolean
        For Each button In Descendants(form).OfType(Of Button)()
            If button.Text = text AndAlso button.Visible Then
                button.PerformClick()
                Return True
            End If
        Next
        Return False
    End Function

    Public Iterator Function Descendants(ByVal parent As Control) As IEnumerable(Of Control)
        For Each child As Control In parent.Controls
            Yield child
            For Each inner In Descendants(child)
                Yield inner
            Next
        Next
    End Function

    ''' <summary>
    ''' Presses and releases the left mouse button at x, y in control, as a click does.
    ''' </summary>
    Public Sub ClickAt(ByVal control As Control, ByVal x As Integer, ByVal y As Integer)
        Dim press = New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)
        For Each handler In {"OnMouseDown", "OnMouseUp"}
            GetType(Control).GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {press})
        Next
    End Sub

    ''' <summary>
    ''' The chart windows that are open, oldest first.
    ''' </summary>
    Public Function OpenCharts() As List(Of mSChartForm)
        Dim charts As New List(Of mSChartForm)
        For Each f As Form In Application.OpenForms
            If TypeOf f Is mSChartForm Then charts.Add(DirectCast(f, mSChartForm))
        Next
        Return charts
    End Function

    ''' <summary>
    ''' A design file in the temporary folder, holding the program's default design with the given
    ''' lines put in place of the lines with the same tag.
    ''' </summary>
    Public Function DesignFile(ByVal ParamArray lines As String()) As String
        Dim design As New List(Of String)(IO.File.ReadAllLines(IO.Path.Combine(GarleTec.My.MyProject.Application.Info.DirectoryPath, "CDCE72010_init.tps")))
        For Each line In lines
            Dim tag = line.Substring(0, line.IndexOf("="c) + 1)
            Dim at = design.FindIndex(Function(l) l.StartsWith(tag))
            If at >= 0 Then design(at) = line Else design.Insert(design.Count - 1, line)
        Next
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".tps")
        IO.File.WriteAllLines(path, design)
        Return path
    End Function

End Module
