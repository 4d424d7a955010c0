' Part of a Windows Forms form class: it declares public index and scale fields, two private flags
' that start as True, the disposal routine, and WithEvents fields for the form's panels, picture
' boxes, buttons, check boxes and table layout panel.
Imports System.Windows.Forms.DataVisualization.Charting

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class mSChartForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Integer fields start at 0 until some code assigns them.
    ''' </summary>
    Public arrayIndex As Integer
    Public graphIndex As Integer

    ''' <summary>
    ''' String fields start as Nothing until assigned.
    ''' </summary>
    Public scaleX As String
    Public scaleY As String
    Private mouseInteraction As Boolean = True
    Private actualCurveSelected As Boolean = True

    ''' <summary>
    ''' The control fields stay Nothing until InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the container throws.
        Try
            ' When disposing is False, other managed objects are not touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Handlers declared with Handles follow whatever control is assigned to these WithEvents
    ''' fields.
    ''' </summary>
    Friend WithEvents previous_Panel1 As System.Windows.Forms.Panel
    Friend WithEvents previous_Panel2 As System.Windows.Forms.Panel
    Friend WithEvents previous_Panel3 As System.Windows.Forms.Panel
    Friend WithEvents previous_Panel4 As System.Windows.Forms.Panel
    Friend WithEvents previous_Panel5 As System.Windows.Forms.Panel
    Friend WithEvents previous_Panel6 As System.Windows.Forms.Panel
    Friend WithEvents actual_Panel3 As System.Windows.Forms.Panel
    Friend WithEvents actual_Panel4 As System.Windows.Forms.Panel
    Friend WithEvents actual_Panel5 As System.Windows.Forms.Panel
    Friend WithEvents actual_Panel6 As System.Windows.Forms.Panel
    Friend WithEvents actual_PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents releaseButton As System.Windows.Forms.Button
    Friend WithEvents saveButton As System.Windows.Forms.Button
    Friend WithEvents memoryCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents curve3_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ini_Button As System.Windows.Forms.Button
End Class
