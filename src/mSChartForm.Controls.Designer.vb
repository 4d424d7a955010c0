Partial Class mSChartForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents ScaleTypeX As System.Windows.Forms.TextBox
    Friend WithEvents ScaleTypeY As System.Windows.Forms.TextBox
    Public WithEvents mSChart As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents MaxY As System.Windows.Forms.TextBox
    Friend WithEvents MinY As System.Windows.Forms.TextBox
    Friend WithEvents MaxX As System.Windows.Forms.TextBox
    Friend WithEvents MinX As System.Windows.Forms.TextBox
    Friend WithEvents numSignals_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents statistics_GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents max_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents min_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents y_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents x_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents statistics_Label5 As System.Windows.Forms.Label
    Friend WithEvents statistics_Label4 As System.Windows.Forms.Label
    Friend WithEvents statistics_Label2 As System.Windows.Forms.Label
    Friend WithEvents statistics_Label1 As System.Windows.Forms.Label
    Friend WithEvents print_Button As System.Windows.Forms.Button
    Public WithEvents oK_Button As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel

    Friend WithEvents previousGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents actualGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents actual_RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents actual_RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents actual_RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents actual_RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents actual_RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents actual_RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents actual_CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents actual_CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents actual_CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents actual_CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents actual_CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents actual_CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents previous_RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents previous_RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents previous_RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents previous_RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents previous_RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents previous_RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents previous_CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents previous_CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents previous_CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents previous_CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents previous_CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents previous_CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents actual_Panel1 As System.Windows.Forms.Panel
    Friend WithEvents actual_Panel2 As System.Windows.Forms.Panel
End Class
