' Collects the names of the curves shown on a chart window and opens a saveINICurveForm that lists
' them, after mapping the first current curve's name to a series number the new form reads. A
' hidden label counts as "NA" and is left out of that list. ComplexFunctions holds
' single-precision complex arithmetic on the cpx structure: construction, sum, difference,
' product, quotient, modulus, a phase value, the imaginary part and exact comparison. Its
' functions build and return new cpx values and never assign to their arguments, even those taken
' ByRef.
Partial Public Class mSChartForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Index of this window in mSChartFunctions.myCharts; it is handed to the save form as
    ''' INI_ChartIndex so that form reads series from this same chart.
    ''' </summary>
    Public chartWindowIndex As Integer

    ''' <summary>
    ''' Six labels name the current curves and six name the previous ones; a label's visibility
    ''' decides whether its name reaches the save form.
    ''' </summary>
    Friend WithEvents actual_Label1 As System.Windows.Forms.Label
    Friend WithEvents actual_Label2 As System.Windows.Forms.Label
    Friend WithEvents actual_Label3 As System.Windows.Forms.Label
    Friend WithEvents actual_Label4 As System.Windows.Forms.Label
    Friend WithEvents actual_Label5 As System.Windows.Forms.Label
    Friend WithEvents actual_Label6 As System.Windows.Forms.Label
    Friend WithEvents previous_Label1 As System.Windows.Forms.Label
    Friend WithEvents previous_Label2 As System.Windows.Forms.Label
    Friend WithEvents previous_Label3 As System.Windows.Forms.Label
    Friend WithEvents previous_Label4 As System.Windows.Forms.Label
    Friend WithEvents previous_Label5 As System.Windows.Forms.Label
    Friend WithEvents previous_Label6 As System.Windows.Forms.Label

    Private Sub ini_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ini_Button.Click
        ' Create Form to save previous or current curve on Chart from Bare window to another Chart
        Dim newCurveForm As New saveINICurveForm
        newCurveForm.INI_ChartIndex = Me.chartWindowIndex
        Dim curveNames(5) As String
        Dim previousCurveNames(5) As String
        ' A hidden label yields "NA", the marker the two loops below use to leave that slot out of
        ' the list.
        curveNames(0) = If(actual_Label1.Visible = True, actual_Label1.Text, "NA")
        curveNames(1) = If(actual_Label2.Visible = True, actual_Label2.Text, "NA")
        curveNames(2) = If(actual_Label3.Visible = True, actual_Label3.Text, "NA")
        curveNames(3) = If(actual_Label4.Visible = True, actual_Label4.Text, "NA")
        curveNames(4) = If(actual_Label5.Visible = True, actual_Label5.Text, "NA")
        curveNames(5) = If(actual_Label6.Visible = True, actual_Label6.Text, "NA")
        previousCurveNames(0) = If(previous_Label1.Visible = True, previous_Label1.Text, "NA")
        previousCurveNames(1) = If(previous_Label2.Visible = True, previous_Label2.Text, "NA")
        previousCurveNames(2) = If(previous_Label3.Visible = True, previous_Label3.Text, "NA")
        previousCurveNames(3) = If(previous_Label4.Visible = True, previous_Label4.Text, "NA")
        previousCurveNames(4) = If(previous_Label5.Visible = True, previous_Label5.Text, "NA")
        previousCurveNames(5) = If(previous_Label6.Visible = True, previous_Label6.Text, "NA")
        ' Only the first current curve's name picks the series; a name not matched here leaves
        ' functionNo at the -1 default set in saveINICurveForm.
        Select Case curveNames(0)
            Case "Filter Transfer"
                newCurveForm.functionNo = 0
            Case "PLL Closed Loop Response"
                newCurveForm.functionNo = 1
            Case "PLL Phase Margin"
                newCurveForm.functionNo = 2
            Case "20 Log Gvco"
                newCurveForm.functionNo = 3
            Case "20 Log GRef"
                newCurveForm.functionNo = 4
            Case "20 Log Gdet"
                newCurveForm.functionNo = 5
            Case "20 Log Gin"
                newCurveForm.functionNo = 6
            Case "20 Log Gfdn"
                newCurveForm.functionNo = 7
            Case "20 Log Gfdp"
                newCurveForm.functionNo = 8
            Case "PLL Open Loop Response"
                newCurveForm.functionNo = 9
        End Select
        ' Current names are added before previous ones, each tagged, so two current curves A and B
        ' and one previous curve C give (Actual) A, (Actual) B, (Previous) C.
        newCurveForm.curves_ComboBox.Items.Clear()
        For i = 0 To 5
            If curveNames(i) <> "NA" Then
                newCurveForm.curves_ComboBox.Items.Add("(Actual) " + curveNames(i))
            End If
        Next
        For i = 0 To 5
            If previousCurveNames(i) <> "NA" Then
                newCurveForm.curves_ComboBox.Items.Add("(Previous) " + previousCurveNames(i))
            End If
        Next
        ' Selecting entry 0 raises the save form's SelectedIndexChanged handler, which reads the
        ' point count of Series(functionNo), so functionNo must be set before this line; index 0
        ' also needs at least one visible label to have added an entry.
        newCurveForm.curves_ComboBox.SelectedIndex = 0
        newCurveForm.Show()
    End Sub

End Class

Module ComplexFunctions

    ''' <summary>
    ''' Example: cpx_Define(3, 4) gives real 3 and img 4.
    ''' </summary>
    Public Function cpx_Define(ByRef r As Single, ByRef i As Single) As cpx
        'Complex constructor function
        cpx_Define.real = r
        cpx_Define.img = i
    End Function

    ''' <summary>
    ''' Multiplies c by the conjugate of c2 and divides by the squared modulus of c2, so
    ''' (1+2i)/(1+1i) gives real (1+2)/2 = 1.5 and img (-1+2)/2 = 0.5; a zero c2 gives infinite or
    ''' NaN parts, since this floating-point division raises no error.
    ''' </summary>
    Public Function imdiv(ByRef c As cpx, ByRef c2 As cpx) As cpx
        'Complex division function
        imdiv.real = (c.real * c2.real + c.img * c2.img) / (c2.real ^ 2 + c2.img ^ 2)
        imdiv.img = (-c.real * c2.img + c.img * c2.real) / (c2.real ^ 2 + c2.img ^ 2)
    End Function

    ''' <summary>
    ''' Expands (a+bi)(c+di) = (ac-bd) + (ad+bc)i, so (1+2i)(3+4i) gives -5 + 10i.
    ''' </summary>
    Public Function improd(ByRef c As cpx, ByRef c2 As cpx) As cpx
        'Complex product function
        improd.real = (c.real * c2.real - c.img * c2.img)
        improd.img = (c.real * c2.img + c2.real * c.img)
    End Function

    Public Function imsum(ByRef c As cpx, ByRef c2 As cpx) As cpx
        'Complex sum function
        imsum.real = c.real + c2.real
        imsum.img = c.img + c2.img
    End Function

    ''' <summary>
    ''' Example: 3+4i gives 5.
    ''' </summary>
    Public Function imabs(ByRef c As cpx) As Single
        'Complex modulo function
        imabs = Math.Sqrt(c.real ^ 2 + c.img ^ 2)
    End Function

    ''' <summary>
    ''' Shifts the arctangent of img/real by pi against the sign of that ratio: 1+1i gives pi/4 - pi
    ''' = -3pi/4, 1-1i gives -pi/4 + pi = 3pi/4, and a zero ratio gives 0.
    ''' </summary>
    Public Function imarg(ByRef c As cpx) As Single
        'Complex normalized phase function
        imarg = Math.Atan(c.img / c.real) - Math.PI * Math.Sign(c.img / c.real)
    End Function

    Public Function imsub(ByVal c As cpx, ByVal c2 As cpx) As cpx
        ' Complex subtractor
        imsub.real = c.real - c2.real
        imsub.img = c.img - c2.img
    End Function

    Public Function imaginary(ByVal c As cpx) As Single
        ' Returning complex imaginary part
        imaginary = c.img
    End Function

    ''' <summary>
    ''' Uses exact equality of both parts, so values that differ only by rounding compare unequal.
    ''' </summary>
    Public Function imcomp(ByVal c As cpx, ByVal c2 As cpx) As Boolean
        ' Complex comparator
        If c.real <> c2.real Then Return False
        If c.img <> c2.img Then Return False
        Return True
    End Function

    Structure cpx
        'Structure to store real and imaginary part of a complex number
        Dim real As Single
        Dim img As Single
    End Structure
End Module
