<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConfigurationFrame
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
        Me.configurationLabel = New System.Windows.Forms.Label()
        Me.configurationTextBox = New System.Windows.Forms.TextBox()
        Me.oK_Button = New System.Windows.Forms.Button()
        Me.cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'configurationLabel
        '
        Me.configurationLabel.AutoSize = True
        Me.configurationLabel.Location = New System.Drawing.Point(12, 15)
        Me.configurationLabel.Name = "configurationLabel"
        Me.configurationLabel.Size = New System.Drawing.Size(180, 13)
        Me.configurationLabel.TabIndex = 0
        Me.configurationLabel.Text = "Enter Lower graphing frequency (Hz)"
        '
        'configurationTextBox
        '
        Me.configurationTextBox.Location = New System.Drawing.Point(12, 36)
        Me.configurationTextBox.Name = "configurationTextBox"
        Me.configurationTextBox.Size = New System.Drawing.Size(246, 20)
        Me.configurationTextBox.TabIndex = 1
        '
        'oK_Button
        '
        Me.oK_Button.Location = New System.Drawing.Point(102, 68)
        Me.oK_Button.Name = "oK_Button"
        Me.oK_Button.Size = New System.Drawing.Size(75, 23)
        Me.oK_Button.TabIndex = 2
        Me.oK_Button.Text = "OK"
        Me.oK_Button.UseVisualStyleBackColor = True
        '
        'cancel_Button
        '
        Me.cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cancel_Button.Location = New System.Drawing.Point(183, 68)
        Me.cancel_Button.Name = "cancel_Button"
        Me.cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.cancel_Button.TabIndex = 3
        Me.cancel_Button.Text = "Cancel"
        Me.cancel_Button.UseVisualStyleBackColor = True
        '
        'ConfigurationFrame
        '
        Me.AcceptButton = Me.oK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cancel_Button
        Me.ClientSize = New System.Drawing.Size(270, 103)
        Me.Controls.Add(Me.cancel_Button)
        Me.Controls.Add(Me.oK_Button)
        Me.Controls.Add(Me.configurationTextBox)
        Me.Controls.Add(Me.configurationLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ConfigurationFrame"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Configuration"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Public WithEvents configurationLabel As System.Windows.Forms.Label
    Public WithEvents configurationTextBox As System.Windows.Forms.TextBox
    Friend WithEvents oK_Button As System.Windows.Forms.Button
    Friend WithEvents cancel_Button As System.Windows.Forms.Button

End Class
