' Declares the designer-side part of the main form: its buttons, text boxes, check boxes, combo
' boxes and menu items as Friend WithEvents fields, plus a flag and two string fields that other
' code reads and writes. The constructor runs InitializeComponent, and Dispose releases the
' components container before the base form is disposed.
Imports System.Drawing.Printing
Imports System.Windows.Forms.DataVisualization.Charting

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class mainForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers attach with Handles clauses; these fields stay Nothing until
    ''' assigned, so handlers can't use them before then.
    ''' </summary>
    Friend WithEvents noiseTransfer_Button As System.Windows.Forms.Button
    Friend WithEvents root_Button As System.Windows.Forms.Button
    Friend WithEvents exit_Button As System.Windows.Forms.Button
    Friend WithEvents output_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents standardRC_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents thirdGraph_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Apply_Button As System.Windows.Forms.Button
    Friend WithEvents externalLoop_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents c3_ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents r3_ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents c2_ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents r2_ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents c1_ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents GraphLimitsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LowerLimitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpperLimitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pFDInFreq_TextBox As System.Windows.Forms.TextBox

#Region "Global Variables and Declarations"
    'GUI Global Variables
    Dim gstrGUI_Freq_KeyPress As String
    ' Set by load routine. Makes sure everyhting loaded BEFORE querying GUI
    Public program_Initialized As Boolean = False

    'strings passed to and from PLL_Loop_Freq_Response_Display
    Public plotGraphArray_a As String
    Public plotGraphArray_b As String
#End Region

    ''' <summary>
    ''' Calls InitializeComponent before anything else in construction, so later code relies on it
    ''' having run.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is still disposed even if disposing the container
        ' throws.
        Try
            ' Frees the container only on explicit disposal, not from finalization, and skips it
            ' when it was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
