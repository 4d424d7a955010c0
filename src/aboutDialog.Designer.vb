<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class aboutDialog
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
        Me.title_Label = New System.Windows.Forms.Label()
        Me.version_Label = New System.Windows.Forms.Label()
        Me.oK_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'title_Label
        '
        Me.title_Label.AutoSize = True
        Me.title_Label.Location = New System.Drawing.Point(12, 15)
        Me.title_Label.Name = "title_Label"
        Me.title_Label.Size = New System.Drawing.Size(180, 13)
        Me.title_Label.TabIndex = 0
        Me.title_Label.Text = "Title"
        '
        'version_Label
        '
        Me.version_Label.AutoSize = True
        Me.version_Label.Location = New System.Drawing.Point(12, 38)
        Me.version_Label.Name = "version_Label"
        Me.version_Label.Size = New System.Drawing.Size(40, 13)
        Me.version_Label.TabIndex = 1
        Me.version_Label.Text = "Version"
        '
        'oK_Button
        '
        Me.oK_Button.Location = New System.Drawing.Point(183, 68)
        Me.oK_Button.Name = "oK_Button"
        Me.oK_Button.Size = New System.Drawing.Size(75, 23)
        Me.oK_Button.TabIndex = 2
        Me.oK_Button.Text = "OK"
        Me.oK_Button.UseVisualStyleBackColor = True
        '
        'aboutDialog
        '
        Me.AcceptButton = Me.oK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(270, 103)
        Me.Controls.Add(Me.oK_Button)
        Me.Controls.Add(Me.version_Label)
        Me.Controls.Add(Me.title_Label)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "aboutDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents title_Label As System.Windows.Forms.Label
    Public WithEvents version_Label As System.Windows.Forms.Label
    Friend WithEvents oK_Button As System.Windows.Forms.Button

End Class
