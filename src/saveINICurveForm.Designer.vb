<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class saveINICurveForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(saveINICurveForm))
        Me.saveIni_Label1 = New System.Windows.Forms.Label()
        Me.curves_ComboBox = New System.Windows.Forms.ComboBox()
        Me.saveIni_Label2 = New System.Windows.Forms.Label()
        Me.pointsSave_TextBox = New System.Windows.Forms.TextBox()
        Me.saveIni_Label3 = New System.Windows.Forms.Label()
        Me.pointsCurve_TextBox = New System.Windows.Forms.TextBox()
        Me.cancel_Button = New System.Windows.Forms.Button()
        Me.save_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'saveIni_Label1
        '
        Me.saveIni_Label1.AutoSize = True
        Me.saveIni_Label1.Location = New System.Drawing.Point(3, 9)
        Me.saveIni_Label1.Name = "saveIni_Label1"
        Me.saveIni_Label1.Size = New System.Drawing.Size(111, 13)
        Me.saveIni_Label1.TabIndex = 0
        Me.saveIni_Label1.Text = "Select Curve to Save:"
        '
        'curves_ComboBox
        '
        Me.curves_ComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.curves_ComboBox.Location = New System.Drawing.Point(140, 6)
        Me.curves_ComboBox.Name = "curves_ComboBox"
        Me.curves_ComboBox.Size = New System.Drawing.Size(207, 21)
        Me.curves_ComboBox.TabIndex = 1
        '
        'saveIni_Label2
        '
        Me.saveIni_Label2.AutoSize = True
        Me.saveIni_Label2.Location = New System.Drawing.Point(3, 61)
        Me.saveIni_Label2.Name = "saveIni_Label2"
        Me.saveIni_Label2.Size = New System.Drawing.Size(131, 13)
        Me.saveIni_Label2.TabIndex = 3
        Me.saveIni_Label2.Text = "Number of Points to Save:"
        '
        'pointsSave_TextBox
        '
        Me.pointsSave_TextBox.Location = New System.Drawing.Point(140, 58)
        Me.pointsSave_TextBox.Name = "pointsSave_TextBox"
        Me.pointsSave_TextBox.Size = New System.Drawing.Size(207, 20)
        Me.pointsSave_TextBox.TabIndex = 4
        Me.pointsSave_TextBox.Text = "2"
        '
        'saveIni_Label3
        '
        Me.saveIni_Label3.AutoSize = True
        Me.saveIni_Label3.Location = New System.Drawing.Point(3, 35)
        Me.saveIni_Label3.Name = "saveIni_Label3"
        Me.saveIni_Label3.Size = New System.Drawing.Size(133, 13)
        Me.saveIni_Label3.TabIndex = 5
        Me.saveIni_Label3.Text = "Number of Points in Curve:"
        '
        'pointsCurve_TextBox
        '
        Me.pointsCurve_TextBox.Enabled = False
        Me.pointsCurve_TextBox.Location = New System.Drawing.Point(140, 32)
        Me.pointsCurve_TextBox.Name = "pointsCurve_TextBox"
        Me.pointsCurve_TextBox.Size = New System.Drawing.Size(207, 20)
        Me.pointsCurve_TextBox.TabIndex = 6
        '
        'cancel_Button
        '
        Me.cancel_Button.Location = New System.Drawing.Point(191, 93)
        Me.cancel_Button.Name = "cancel_Button"
        Me.cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.cancel_Button.TabIndex = 7
        Me.cancel_Button.Text = "Cancel"
        Me.cancel_Button.UseVisualStyleBackColor = True
        '
        'save_Button
        '
        Me.save_Button.Location = New System.Drawing.Point(272, 93)
        Me.save_Button.Name = "save_Button"
        Me.save_Button.Size = New System.Drawing.Size(75, 23)
        Me.save_Button.TabIndex = 8
        Me.save_Button.Text = "Save Curve"
        Me.save_Button.UseVisualStyleBackColor = True
        '
        'saveINICurveForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(350, 120)
        Me.Controls.Add(Me.save_Button)
        Me.Controls.Add(Me.cancel_Button)
        Me.Controls.Add(Me.pointsCurve_TextBox)
        Me.Controls.Add(Me.saveIni_Label3)
        Me.Controls.Add(Me.pointsSave_TextBox)
        Me.Controls.Add(Me.saveIni_Label2)
        Me.Controls.Add(Me.curves_ComboBox)
        Me.Controls.Add(Me.saveIni_Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "saveINICurveForm"
        Me.Text = "Save Curve into INI File"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents saveIni_Label1 As System.Windows.Forms.Label
    Friend WithEvents saveIni_Label2 As System.Windows.Forms.Label
    Friend WithEvents pointsSave_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents saveIni_Label3 As System.Windows.Forms.Label
    Friend WithEvents cancel_Button As System.Windows.Forms.Button
    Friend WithEvents save_Button As System.Windows.Forms.Button
    Public WithEvents curves_ComboBox As System.Windows.Forms.ComboBox
    Public WithEvents pointsCurve_TextBox As System.Windows.Forms.TextBox

End Class
