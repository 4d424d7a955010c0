Partial Class mainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents mainPanel As System.Windows.Forms.Panel
    Friend WithEvents PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents mainWindow_MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents Label1_2 As System.Windows.Forms.Label
    Friend WithEvents Label1_1 As System.Windows.Forms.Label
    Friend WithEvents gamma_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents t3Tot1_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label1_4 As System.Windows.Forms.Label
    Friend WithEvents Label1_3 As System.Windows.Forms.Label
    Friend WithEvents currentCPMargin_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents currentCP_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label1_5 As System.Windows.Forms.Label
    Friend WithEvents kVCOMargin_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents kVCO_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2_1 As System.Windows.Forms.Label
    Friend WithEvents Label2_2 As System.Windows.Forms.Label
    Friend WithEvents phaseMargin_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents order3BW_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2_4 As System.Windows.Forms.Label
    Friend WithEvents attenuation_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2_3 As System.Windows.Forms.Label
    Friend WithEvents loopBW_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents CalculateActual_Button As System.Windows.Forms.Button
    Friend WithEvents c3Tol_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents r3Tol_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents c2Tol_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents r2Tol_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents c1Tol_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label3_1 As System.Windows.Forms.Label
    Friend WithEvents c3_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents r3_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents c2_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents r2_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents c1_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents suggestRC_Button As System.Windows.Forms.Button
    Friend WithEvents Label3_6 As System.Windows.Forms.Label
    Friend WithEvents Label3_5 As System.Windows.Forms.Label
    Friend WithEvents Label3_4 As System.Windows.Forms.Label
    Friend WithEvents Label3_3 As System.Windows.Forms.Label
End Class
