Partial Public Class mSChartForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(mSChartForm))
        Dim ChartSerie0 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartSerie1 As System.Windows.Forms.DataVisualization.Charting.Series
        Dim ChartSerie2 As System.Windows.Forms.DataVisualization.Charting.Series
        Dim ChartSerie3 As System.Windows.Forms.DataVisualization.Charting.Series
        Dim ChartSerie4 As System.Windows.Forms.DataVisualization.Charting.Series
        Dim ChartSerie5 As System.Windows.Forms.DataVisualization.Charting.Series
        Dim ChartSerie6 As System.Windows.Forms.DataVisualization.Charting.Series
        Dim ChartSerie7 As System.Windows.Forms.DataVisualization.Charting.Series
        Dim ChartSerie8 As System.Windows.Forms.DataVisualization.Charting.Series
        Dim ChartSerie9 As System.Windows.Forms.DataVisualization.Charting.Series
        Dim ChartSerie1_0 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartSerie1_1 As System.Windows.Forms.DataVisualization.Charting.Series
        Dim ChartSerie1_2 As System.Windows.Forms.DataVisualization.Charting.Series
        Dim ChartSerie1_3 As System.Windows.Forms.DataVisualization.Charting.Series
        Dim ChartSerie1_4 As System.Windows.Forms.DataVisualization.Charting.Series
        Dim ChartSerie1_5 As System.Windows.Forms.DataVisualization.Charting.Series
        Dim ChartSerie1_6 As System.Windows.Forms.DataVisualization.Charting.Series
        Dim ChartSerie1_7 As System.Windows.Forms.DataVisualization.Charting.Series
        Dim ChartSerie1_8 As System.Windows.Forms.DataVisualization.Charting.Series
        Dim ChartSerie1_9 As System.Windows.Forms.DataVisualization.Charting.Series
        Dim Title1 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Me.mSChart = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.ScaleTypeX = New System.Windows.Forms.TextBox()
        Me.ScaleTypeY = New System.Windows.Forms.TextBox()
        Me.MaxY = New System.Windows.Forms.TextBox()
        Me.MinY = New System.Windows.Forms.TextBox()
        Me.MaxX = New System.Windows.Forms.TextBox()
        Me.MinX = New System.Windows.Forms.TextBox()
        Me.numSignals_TextBox = New System.Windows.Forms.TextBox()
        Me.statistics_GroupBox = New System.Windows.Forms.GroupBox()
        Me.curve3_CheckBox = New System.Windows.Forms.CheckBox()
        Me.memoryCheckBox = New System.Windows.Forms.CheckBox()
        Me.max_TextBox = New System.Windows.Forms.TextBox()
        Me.min_TextBox = New System.Windows.Forms.TextBox()
        Me.y_TextBox = New System.Windows.Forms.TextBox()
        Me.x_TextBox = New System.Windows.Forms.TextBox()
        Me.statistics_Label5 = New System.Windows.Forms.Label()
        Me.statistics_Label4 = New System.Windows.Forms.Label()
        Me.statistics_Label2 = New System.Windows.Forms.Label()
        Me.statistics_Label1 = New System.Windows.Forms.Label()
        Me.oK_Button = New System.Windows.Forms.Button()
        Me.print_Button = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.saveButton = New System.Windows.Forms.Button()
        Me.releaseButton = New System.Windows.Forms.Button()
        Me.ini_Button = New System.Windows.Forms.Button()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.previousGroupBox = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.previous_RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.previous_RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.previous_RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.previous_RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.previous_RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.previous_RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.previous_CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.previous_CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.previous_CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.previous_CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.previous_CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.previous_CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.previous_Panel1 = New System.Windows.Forms.Panel()
        Me.previous_Panel2 = New System.Windows.Forms.Panel()
        Me.previous_Panel3 = New System.Windows.Forms.Panel()
        Me.previous_Panel4 = New System.Windows.Forms.Panel()
        Me.previous_Panel5 = New System.Windows.Forms.Panel()
        Me.previous_Panel6 = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.previous_Label1 = New System.Windows.Forms.Label()
        Me.previous_Label2 = New System.Windows.Forms.Label()
        Me.previous_Label3 = New System.Windows.Forms.Label()
        Me.previous_Label4 = New System.Windows.Forms.Label()
        Me.previous_Label5 = New System.Windows.Forms.Label()
        Me.previous_Label6 = New System.Windows.Forms.Label()
        Me.actualGroupBox = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.actual_RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.actual_RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.actual_RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.actual_RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.actual_RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.actual_RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.actual_CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.actual_CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.actual_CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.actual_CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.actual_CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.actual_CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.actual_Panel1 = New System.Windows.Forms.Panel()
        Me.actual_Panel2 = New System.Windows.Forms.Panel()
        Me.actual_Panel3 = New System.Windows.Forms.Panel()
        Me.actual_Panel4 = New System.Windows.Forms.Panel()
        Me.actual_Panel5 = New System.Windows.Forms.Panel()
        Me.actual_Panel6 = New System.Windows.Forms.Panel()
        Me.actual_PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.actual_Label1 = New System.Windows.Forms.Label()
        Me.actual_Label2 = New System.Windows.Forms.Label()
        Me.actual_Label3 = New System.Windows.Forms.Label()
        Me.actual_Label4 = New System.Windows.Forms.Label()
        Me.actual_Label5 = New System.Windows.Forms.Label()
        Me.actual_Label6 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        CType(Me.mSChart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.statistics_GroupBox.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.previousGroupBox.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.actualGroupBox.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        CType(Me.actual_PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'mSChart
        '
        Me.mSChart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.mSChart.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.mSChart.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        Me.mSChart.BackImageTransparentColor = System.Drawing.Color.White
        Me.mSChart.BorderlineColor = System.Drawing.Color.SkyBlue
        Me.mSChart.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.mSChart.BorderlineWidth = 2
        ChartArea1.AxisX.IsLabelAutoFit = False
        ChartArea1.AxisX.LabelStyle.Angle = -90
        ChartArea1.AxisX.LabelStyle.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea1.AxisX.LineColor = System.Drawing.Color.DimGray
        ChartArea1.AxisX.LineWidth = 2
        ChartArea1.AxisX.MajorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea1.AxisX.Title = "X Title"
        ChartArea1.AxisY.LabelStyle.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea1.AxisY.LineColor = System.Drawing.Color.DimGray
        ChartArea1.AxisY.LineWidth = 2
        ChartArea1.AxisY.MajorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea1.AxisY.Title = "Y Title"
        ChartArea1.BackColor = System.Drawing.SystemColors.MenuBar
        ChartArea1.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        ChartArea1.BackSecondaryColor = System.Drawing.Color.White
        ChartArea1.BorderColor = System.Drawing.Color.DimGray
        ChartArea1.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea1.CursorX.Interval = 0.0R
        ChartArea1.CursorX.IsUserEnabled = True
        ChartArea1.CursorX.IsUserSelectionEnabled = True
        ChartArea1.CursorX.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        ChartArea1.CursorY.Interval = 0.0R
        ChartArea1.CursorY.IsUserEnabled = True
        ChartArea1.CursorY.IsUserSelectionEnabled = True
        ChartArea1.CursorY.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        ChartArea1.Name = "ChartArea"
        ChartArea1.ShadowColor = System.Drawing.SystemColors.ActiveBorder
        ChartArea1.ShadowOffset = 2
        Me.mSChart.ChartAreas.Add(ChartArea1)
        Me.mSChart.Location = New System.Drawing.Point(3, 3)
        Me.mSChart.Name = "mSChart"
        Me.mSChart.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.EarthTones
        ChartSerie0.BorderWidth = 2
        ChartSerie0.ChartArea = "ChartArea"
        ChartSerie0.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        ChartSerie0.Color = System.Drawing.Color.YellowGreen
        ChartSerie0.IsVisibleInLegend = False
        ChartSerie0.LabelBackColor = System.Drawing.SystemColors.InactiveCaptionText
        ChartSerie0.Name = "ChartSerie0"
        ChartSerie1 = New System.Windows.Forms.DataVisualization.Charting.Series()
        ChartSerie1.BorderWidth = 2
        ChartSerie1.ChartArea = "ChartArea"
        ChartSerie1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        ChartSerie1.Color = System.Drawing.Color.SeaGreen
        ChartSerie1.IsVisibleInLegend = False
        ChartSerie1.LabelBackColor = System.Drawing.SystemColors.InactiveCaptionText
        ChartSerie1.Name = "ChartSerie1"
        ChartSerie2 = New System.Windows.Forms.DataVisualization.Charting.Series()
        ChartSerie2.BorderWidth = 2
        ChartSerie2.ChartArea = "ChartArea"
        ChartSerie2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        ChartSerie2.Color = System.Drawing.Color.CadetBlue
        ChartSerie2.IsVisibleInLegend = False
        ChartSerie2.LabelBackColor = System.Drawing.SystemColors.InactiveCaptionText
        ChartSerie2.Name = "ChartSerie2"
        ChartSerie3 = New System.Windows.Forms.DataVisualization.Charting.Series()
        ChartSerie3.BorderWidth = 2
        ChartSerie3.ChartArea = "ChartArea"
        ChartSerie3.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        ChartSerie3.Color = System.Drawing.Color.RoyalBlue
        ChartSerie3.IsVisibleInLegend = False
        ChartSerie3.LabelBackColor = System.Drawing.SystemColors.InactiveCaptionText
        ChartSerie3.Name = "ChartSerie3"
        ChartSerie4 = New System.Windows.Forms.DataVisualization.Charting.Series()
        ChartSerie4.BorderWidth = 2
        ChartSerie4.ChartArea = "ChartArea"
        ChartSerie4.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        ChartSerie4.Color = System.Drawing.Color.DarkViolet
        ChartSerie4.IsVisibleInLegend = False
        ChartSerie4.LabelBackColor = System.Drawing.SystemColors.InactiveCaptionText
        ChartSerie4.Name = "ChartSerie4"
        ChartSerie5 = New System.Windows.Forms.DataVisualization.Charting.Series()
        ChartSerie5.BorderWidth = 2
        ChartSerie5.ChartArea = "ChartArea"
        ChartSerie5.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        ChartSerie5.Color = System.Drawing.Color.Crimson
        ChartSerie5.IsVisibleInLegend = False
        ChartSerie5.LabelBackColor = System.Drawing.SystemColors.InactiveCaptionText
        ChartSerie5.Name = "ChartSerie5"
        ChartSerie6 = New System.Windows.Forms.DataVisualization.Charting.Series()
        ChartSerie6.BorderWidth = 2
        ChartSerie6.ChartArea = "ChartArea"
        ChartSerie6.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        ChartSerie6.Color = System.Drawing.Color.Goldenrod
        ChartSerie6.IsVisibleInLegend = False
        ChartSerie6.LabelBackColor = System.Drawing.SystemColors.InactiveCaptionText
        ChartSerie6.Name = "ChartSerie6"
        ChartSerie7 = New System.Windows.Forms.DataVisualization.Charting.Series()
        ChartSerie7.BorderWidth = 2
        ChartSerie7.ChartArea = "ChartArea"
        ChartSerie7.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        ChartSerie7.Color = System.Drawing.Color.Maroon
        ChartSerie7.IsVisibleInLegend = False
        ChartSerie7.LabelBackColor = System.Drawing.SystemColors.InactiveCaptionText
        ChartSerie7.Name = "ChartSerie7"
        ChartSerie8 = New System.Windows.Forms.DataVisualization.Charting.Series()
        ChartSerie8.BorderWidth = 2
        ChartSerie8.ChartArea = "ChartArea"
        ChartSerie8.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        ChartSerie8.Color = System.Drawing.Color.DarkBlue
        ChartSerie8.IsVisibleInLegend = False
        ChartSerie8.LabelBackColor = System.Drawing.SystemColors.InactiveCaptionText
        ChartSerie8.Name = "ChartSerie8"
        ChartSerie9 = New System.Windows.Forms.DataVisualization.Charting.Series()
        ChartSerie9.BorderWidth = 2
        ChartSerie9.ChartArea = "ChartArea"
        ChartSerie9.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        ChartSerie9.Color = System.Drawing.Color.OrangeRed
        ChartSerie9.IsVisibleInLegend = False
        ChartSerie9.LabelBackColor = System.Drawing.SystemColors.InactiveCaptionText
        ChartSerie9.Name = "ChartSerie9"
        ChartSerie1_0.ChartArea = "ChartArea"
        ChartSerie1_0.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        ChartSerie1_0.Color = System.Drawing.Color.GreenYellow
        ChartSerie1_0.IsVisibleInLegend = False
        ChartSerie1_0.LabelBackColor = System.Drawing.SystemColors.InactiveCaptionText
        ChartSerie1_0.Name = "ChartSerie_P0"
        ChartSerie1_1 = New System.Windows.Forms.DataVisualization.Charting.Series()
        ChartSerie1_1.ChartArea = "ChartArea"
        ChartSerie1_1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        ChartSerie1_1.Color = System.Drawing.Color.DarkSeaGreen
        ChartSerie1_1.IsVisibleInLegend = False
        ChartSerie1_1.LabelBackColor = System.Drawing.SystemColors.InactiveCaptionText
        ChartSerie1_1.Name = "ChartSerie_P1"
        ChartSerie1_2 = New System.Windows.Forms.DataVisualization.Charting.Series()
        ChartSerie1_2.ChartArea = "ChartArea"
        ChartSerie1_2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        ChartSerie1_2.Color = System.Drawing.Color.PowderBlue
        ChartSerie1_2.IsVisibleInLegend = False
        ChartSerie1_2.LabelBackColor = System.Drawing.SystemColors.InactiveCaptionText
        ChartSerie1_2.Name = "ChartSerie_P2"
        ChartSerie1_3 = New System.Windows.Forms.DataVisualization.Charting.Series()
        ChartSerie1_3.ChartArea = "ChartArea"
        ChartSerie1_3.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        ChartSerie1_3.Color = System.Drawing.Color.LightSteelBlue
        ChartSerie1_3.IsVisibleInLegend = False
        ChartSerie1_3.LabelBackColor = System.Drawing.SystemColors.InactiveCaptionText
        ChartSerie1_3.Name = "ChartSerie_P3"
        ChartSerie1_4 = New System.Windows.Forms.DataVisualization.Charting.Series()
        ChartSerie1_4.ChartArea = "ChartArea"
        ChartSerie1_4.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        ChartSerie1_4.Color = System.Drawing.Color.Thistle
        ChartSerie1_4.IsVisibleInLegend = False
        ChartSerie1_4.LabelBackColor = System.Drawing.SystemColors.InactiveCaptionText
        ChartSerie1_4.Name = "ChartSerie_P4"
        ChartSerie1_5 = New System.Windows.Forms.DataVisualization.Charting.Series()
        ChartSerie1_5.ChartArea = "ChartArea"
        ChartSerie1_5.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        ChartSerie1_5.Color = System.Drawing.Color.PaleVioletRed
        ChartSerie1_5.IsVisibleInLegend = False
        ChartSerie1_5.LabelBackColor = System.Drawing.SystemColors.InactiveCaptionText
        ChartSerie1_5.Name = "ChartSerie_P5"
        ChartSerie1_6 = New System.Windows.Forms.DataVisualization.Charting.Series()
        ChartSerie1_6.ChartArea = "ChartArea"
        ChartSerie1_6.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        ChartSerie1_6.Color = System.Drawing.Color.Khaki
        ChartSerie1_6.IsVisibleInLegend = False
        ChartSerie1_6.LabelBackColor = System.Drawing.SystemColors.InactiveCaptionText
        ChartSerie1_6.Name = "ChartSerie_P6"
        ChartSerie1_7 = New System.Windows.Forms.DataVisualization.Charting.Series()
        ChartSerie1_7.ChartArea = "ChartArea"
        ChartSerie1_7.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        ChartSerie1_7.Color = System.Drawing.Color.IndianRed
        ChartSerie1_7.IsVisibleInLegend = False
        ChartSerie1_7.LabelBackColor = System.Drawing.SystemColors.InactiveCaptionText
        ChartSerie1_7.Name = "ChartSerie_P7"
        ChartSerie1_8 = New System.Windows.Forms.DataVisualization.Charting.Series()
        ChartSerie1_8.ChartArea = "ChartArea"
        ChartSerie1_8.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        ChartSerie1_8.Color = System.Drawing.Color.SlateBlue
        ChartSerie1_8.IsVisibleInLegend = False
        ChartSerie1_8.LabelBackColor = System.Drawing.SystemColors.InactiveCaptionText
        ChartSerie1_8.Name = "ChartSerie_P8"
        ChartSerie1_9 = New System.Windows.Forms.DataVisualization.Charting.Series()
        ChartSerie1_9.ChartArea = "ChartArea"
        ChartSerie1_9.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        ChartSerie1_9.Color = System.Drawing.Color.LightSalmon
        ChartSerie1_9.IsVisibleInLegend = False
        ChartSerie1_9.LabelBackColor = System.Drawing.SystemColors.InactiveCaptionText
        ChartSerie1_9.Name = "ChartSerie_P9"
        Dim ChartSerie10 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        ChartSerie10.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        ChartSerie10.ChartArea = "ChartArea"
        ChartSerie10.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        ChartSerie10.Color = System.Drawing.Color.Red
        ChartSerie10.IsVisibleInLegend = False
        ChartSerie10.LabelBackColor = System.Drawing.SystemColors.InactiveCaptionText
        ChartSerie10.Name = "ChartSerie_3rd"
        Me.mSChart.Series.Add(ChartSerie0)
        Me.mSChart.Series.Add(ChartSerie1)
        Me.mSChart.Series.Add(ChartSerie2)
        Me.mSChart.Series.Add(ChartSerie3)
        Me.mSChart.Series.Add(ChartSerie4)
        Me.mSChart.Series.Add(ChartSerie5)
        Me.mSChart.Series.Add(ChartSerie6)
        Me.mSChart.Series.Add(ChartSerie7)
        Me.mSChart.Series.Add(ChartSerie8)
        Me.mSChart.Series.Add(ChartSerie9)
        Me.mSChart.Series.Add(ChartSerie1_0)
        Me.mSChart.Series.Add(ChartSerie1_1)
        Me.mSChart.Series.Add(ChartSerie1_2)
        Me.mSChart.Series.Add(ChartSerie1_3)
        Me.mSChart.Series.Add(ChartSerie1_4)
        Me.mSChart.Series.Add(ChartSerie1_5)
        Me.mSChart.Series.Add(ChartSerie1_6)
        Me.mSChart.Series.Add(ChartSerie1_7)
        Me.mSChart.Series.Add(ChartSerie1_8)
        Me.mSChart.Series.Add(ChartSerie1_9)
        Me.mSChart.Series.Add(ChartSerie10)
        Me.mSChart.Size = New System.Drawing.Size(524, 396)
        Me.mSChart.TabIndex = 0
        Me.mSChart.Text = "Chart"
        Title1.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title1.Name = "Title"
        Title1.ShadowColor = System.Drawing.SystemColors.ControlLight
        Title1.Text = "Title"
        Title1.TextStyle = System.Windows.Forms.DataVisualization.Charting.TextStyle.Shadow
        Me.mSChart.Titles.Add(Title1)
        '
        'ScaleTypeX
        '
        Me.ScaleTypeX.Location = New System.Drawing.Point(3, 478)
        Me.ScaleTypeX.Name = "ScaleTypeX"
        Me.ScaleTypeX.Size = New System.Drawing.Size(23, 20)
        Me.ScaleTypeX.TabIndex = 3
        Me.ScaleTypeX.Text = "1"
        Me.ScaleTypeX.Visible = False
        '
        'ScaleTypeY
        '
        Me.ScaleTypeY.Location = New System.Drawing.Point(28, 478)
        Me.ScaleTypeY.Name = "ScaleTypeY"
        Me.ScaleTypeY.Size = New System.Drawing.Size(23, 20)
        Me.ScaleTypeY.TabIndex = 4
        Me.ScaleTypeY.Text = "1"
        Me.ScaleTypeY.Visible = False
        '
        'MaxY
        '
        Me.MaxY.Location = New System.Drawing.Point(128, 478)
        Me.MaxY.Name = "MaxY"
        Me.MaxY.Size = New System.Drawing.Size(23, 20)
        Me.MaxY.TabIndex = 11
        Me.MaxY.Text = "1"
        Me.MaxY.Visible = False
        '
        'MinY
        '
        Me.MinY.Location = New System.Drawing.Point(103, 478)
        Me.MinY.Name = "MinY"
        Me.MinY.Size = New System.Drawing.Size(23, 20)
        Me.MinY.TabIndex = 10
        Me.MinY.Text = "1"
        Me.MinY.Visible = False
        '
        'MaxX
        '
        Me.MaxX.Location = New System.Drawing.Point(78, 478)
        Me.MaxX.Name = "MaxX"
        Me.MaxX.Size = New System.Drawing.Size(23, 20)
        Me.MaxX.TabIndex = 9
        Me.MaxX.Text = "1"
        Me.MaxX.Visible = False
        '
        'MinX
        '
        Me.MinX.Location = New System.Drawing.Point(53, 478)
        Me.MinX.Name = "MinX"
        Me.MinX.Size = New System.Drawing.Size(23, 20)
        Me.MinX.TabIndex = 8
        Me.MinX.Text = "1"
        Me.MinX.Visible = False
        '
        'numSignals_TextBox
        '
        Me.numSignals_TextBox.Location = New System.Drawing.Point(153, 478)
        Me.numSignals_TextBox.Name = "numSignals_TextBox"
        Me.numSignals_TextBox.Size = New System.Drawing.Size(23, 20)
        Me.numSignals_TextBox.TabIndex = 12
        Me.numSignals_TextBox.Text = "1"
        Me.numSignals_TextBox.Visible = False
        '
        'statistics_GroupBox
        '
        Me.statistics_GroupBox.Controls.Add(Me.curve3_CheckBox)
        Me.statistics_GroupBox.Controls.Add(Me.memoryCheckBox)
        Me.statistics_GroupBox.Controls.Add(Me.max_TextBox)
        Me.statistics_GroupBox.Controls.Add(Me.min_TextBox)
        Me.statistics_GroupBox.Controls.Add(Me.y_TextBox)
        Me.statistics_GroupBox.Controls.Add(Me.x_TextBox)
        Me.statistics_GroupBox.Controls.Add(Me.statistics_Label5)
        Me.statistics_GroupBox.Controls.Add(Me.statistics_Label4)
        Me.statistics_GroupBox.Controls.Add(Me.statistics_Label2)
        Me.statistics_GroupBox.Controls.Add(Me.statistics_Label1)
        Me.statistics_GroupBox.Location = New System.Drawing.Point(3, 405)
        Me.statistics_GroupBox.Name = "statistics_GroupBox"
        Me.statistics_GroupBox.Size = New System.Drawing.Size(524, 82)
        Me.statistics_GroupBox.TabIndex = 13
        Me.statistics_GroupBox.TabStop = False
        Me.statistics_GroupBox.Text = "Statistics"
        '
        'curve3_CheckBox
        '
        Me.curve3_CheckBox.AutoSize = True
        Me.curve3_CheckBox.Location = New System.Drawing.Point(367, 17)
        Me.curve3_CheckBox.Name = "curve3_CheckBox"
        Me.curve3_CheckBox.Size = New System.Drawing.Size(144, 17)
        Me.curve3_CheckBox.TabIndex = 13
        Me.curve3_CheckBox.Text = "Display 3rd Curve in Plot."
        Me.curve3_CheckBox.UseVisualStyleBackColor = True
        Me.curve3_CheckBox.Visible = False
        '
        'memoryCheckBox
        '
        Me.memoryCheckBox.AutoSize = True
        Me.memoryCheckBox.Enabled = False
        Me.memoryCheckBox.Location = New System.Drawing.Point(366, 47)
        Me.memoryCheckBox.Name = "memoryCheckBox"
        Me.memoryCheckBox.Size = New System.Drawing.Size(152, 17)
        Me.memoryCheckBox.TabIndex = 12
        Me.memoryCheckBox.Text = "Background Curve Stored."
        Me.memoryCheckBox.UseVisualStyleBackColor = True
        '
        'max_TextBox
        '
        Me.max_TextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.max_TextBox.Location = New System.Drawing.Point(202, 15)
        Me.max_TextBox.Name = "max_TextBox"
        Me.max_TextBox.Size = New System.Drawing.Size(100, 20)
        Me.max_TextBox.TabIndex = 11
        '
        'min_TextBox
        '
        Me.min_TextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.min_TextBox.Location = New System.Drawing.Point(202, 45)
        Me.min_TextBox.Name = "min_TextBox"
        Me.min_TextBox.Size = New System.Drawing.Size(100, 20)
        Me.min_TextBox.TabIndex = 10
        '
        'y_TextBox
        '
        Me.y_TextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.y_TextBox.Location = New System.Drawing.Point(56, 15)
        Me.y_TextBox.Name = "y_TextBox"
        Me.y_TextBox.Size = New System.Drawing.Size(100, 20)
        Me.y_TextBox.TabIndex = 8
        '
        'x_TextBox
        '
        Me.x_TextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.x_TextBox.Location = New System.Drawing.Point(56, 45)
        Me.x_TextBox.Name = "x_TextBox"
        Me.x_TextBox.Size = New System.Drawing.Size(100, 20)
        Me.x_TextBox.TabIndex = 7
        '
        'statistics_Label5
        '
        Me.statistics_Label5.AutoSize = True
        Me.statistics_Label5.Location = New System.Drawing.Point(159, 18)
        Me.statistics_Label5.Name = "statistics_Label5"
        Me.statistics_Label5.Size = New System.Drawing.Size(37, 13)
        Me.statistics_Label5.TabIndex = 6
        Me.statistics_Label5.Text = "Max Y"
        '
        'statistics_Label4
        '
        Me.statistics_Label4.AutoSize = True
        Me.statistics_Label4.Location = New System.Drawing.Point(162, 48)
        Me.statistics_Label4.Name = "statistics_Label4"
        Me.statistics_Label4.Size = New System.Drawing.Size(34, 13)
        Me.statistics_Label4.TabIndex = 5
        Me.statistics_Label4.Text = "Min Y"
        '
        'statistics_Label2
        '
        Me.statistics_Label2.AutoSize = True
        Me.statistics_Label2.Location = New System.Drawing.Point(6, 18)
        Me.statistics_Label2.Name = "statistics_Label2"
        Me.statistics_Label2.Size = New System.Drawing.Size(44, 13)
        Me.statistics_Label2.TabIndex = 3
        Me.statistics_Label2.Text = "Y Value"
        '
        'statistics_Label1
        '
        Me.statistics_Label1.AutoSize = True
        Me.statistics_Label1.Location = New System.Drawing.Point(6, 48)
        Me.statistics_Label1.Name = "statistics_Label1"
        Me.statistics_Label1.Size = New System.Drawing.Size(44, 13)
        Me.statistics_Label1.TabIndex = 2
        Me.statistics_Label1.Text = "X Value"
        '
        'oK_Button
        '
        Me.oK_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.oK_Button.Location = New System.Drawing.Point(3, 66)
        Me.oK_Button.Name = "oK_Button"
        Me.oK_Button.Size = New System.Drawing.Size(248, 20)
        Me.oK_Button.TabIndex = 16
        Me.oK_Button.Text = "OK"
        Me.oK_Button.UseVisualStyleBackColor = True
        '
        'print_Button
        '
        Me.print_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.print_Button.Location = New System.Drawing.Point(5, 31)
        Me.print_Button.Name = "print_Button"
        Me.print_Button.Size = New System.Drawing.Size(116, 22)
        Me.print_Button.TabIndex = 15
        Me.print_Button.Text = "Print"
        Me.print_Button.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.saveButton, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.releaseButton, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.ini_Button, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.print_Button, 0, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(248, 56)
        Me.TableLayoutPanel1.TabIndex = 17
        '
        'saveButton
        '
        Me.saveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.saveButton.Location = New System.Drawing.Point(5, 3)
        Me.saveButton.Name = "saveButton"
        Me.saveButton.Size = New System.Drawing.Size(116, 22)
        Me.saveButton.TabIndex = 17
        Me.saveButton.Text = "Curve to Background"
        Me.saveButton.UseVisualStyleBackColor = True
        '
        'releaseButton
        '
        Me.releaseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.releaseButton.Enabled = False
        Me.releaseButton.Location = New System.Drawing.Point(129, 3)
        Me.releaseButton.Name = "releaseButton"
        Me.releaseButton.Size = New System.Drawing.Size(116, 22)
        Me.releaseButton.TabIndex = 18
        Me.releaseButton.Text = "Background ON/OFF"
        Me.releaseButton.UseVisualStyleBackColor = True
        '
        'ini_Button
        '
        Me.ini_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ini_Button.Location = New System.Drawing.Point(129, 31)
        Me.ini_Button.Name = "ini_Button"
        Me.ini_Button.Size = New System.Drawing.Size(116, 22)
        Me.ini_Button.TabIndex = 19
        Me.ini_Button.Text = "Save INI Curve"
        Me.ini_Button.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 260.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.mSChart, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel3, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel6, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.statistics_GroupBox, 0, 1)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 95.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(790, 497)
        Me.TableLayoutPanel2.TabIndex = 18
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel3.Controls.Add(Me.previousGroupBox, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.actualGroupBox, 0, 0)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(533, 3)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(254, 393)
        Me.TableLayoutPanel3.TabIndex = 18
        '
        'previousGroupBox
        '
        Me.previousGroupBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.previousGroupBox.Controls.Add(Me.TableLayoutPanel5)
        Me.previousGroupBox.Location = New System.Drawing.Point(3, 199)
        Me.previousGroupBox.Name = "previousGroupBox"
        Me.previousGroupBox.Size = New System.Drawing.Size(251, 191)
        Me.previousGroupBox.TabIndex = 4
        Me.previousGroupBox.TabStop = False
        Me.previousGroupBox.Text = "Legend (Previous Curve)"
        Me.previousGroupBox.Visible = False
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 4
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel5.Controls.Add(Me.previous_RadioButton6, 0, 6)
        Me.TableLayoutPanel5.Controls.Add(Me.previous_RadioButton1, 0, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.previous_RadioButton2, 0, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.previous_RadioButton3, 0, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.previous_RadioButton4, 0, 4)
        Me.TableLayoutPanel5.Controls.Add(Me.previous_RadioButton5, 0, 5)
        Me.TableLayoutPanel5.Controls.Add(Me.previous_CheckBox2, 1, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.previous_CheckBox3, 1, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.previous_CheckBox4, 1, 4)
        Me.TableLayoutPanel5.Controls.Add(Me.previous_CheckBox5, 1, 5)
        Me.TableLayoutPanel5.Controls.Add(Me.previous_CheckBox1, 1, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.previous_CheckBox6, 1, 6)
        Me.TableLayoutPanel5.Controls.Add(Me.previous_Panel1, 2, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.previous_Panel2, 2, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.previous_Panel3, 2, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.previous_Panel4, 2, 4)
        Me.TableLayoutPanel5.Controls.Add(Me.previous_Panel5, 2, 5)
        Me.TableLayoutPanel5.Controls.Add(Me.previous_Panel6, 2, 6)
        Me.TableLayoutPanel5.Controls.Add(Me.PictureBox2, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.PictureBox3, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.previous_Label1, 3, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.previous_Label2, 3, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.previous_Label3, 3, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.previous_Label4, 3, 4)
        Me.TableLayoutPanel5.Controls.Add(Me.previous_Label5, 3, 5)
        Me.TableLayoutPanel5.Controls.Add(Me.previous_Label6, 3, 6)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(2, 17)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 7
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66611!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66611!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66611!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66611!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66611!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66944!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(246, 168)
        Me.TableLayoutPanel5.TabIndex = 1
        '
        'previous_RadioButton6
        '
        Me.previous_RadioButton6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.previous_RadioButton6.AutoSize = True
        Me.previous_RadioButton6.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.previous_RadioButton6.Location = New System.Drawing.Point(3, 148)
        Me.previous_RadioButton6.Name = "previous_RadioButton6"
        Me.previous_RadioButton6.Size = New System.Drawing.Size(29, 17)
        Me.previous_RadioButton6.TabIndex = 6
        Me.previous_RadioButton6.UseVisualStyleBackColor = True
        Me.previous_RadioButton6.Visible = False
        '
        'previous_RadioButton1
        '
        Me.previous_RadioButton1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.previous_RadioButton1.AutoSize = True
        Me.previous_RadioButton1.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.previous_RadioButton1.Location = New System.Drawing.Point(3, 38)
        Me.previous_RadioButton1.Name = "previous_RadioButton1"
        Me.previous_RadioButton1.Size = New System.Drawing.Size(29, 16)
        Me.previous_RadioButton1.TabIndex = 1
        Me.previous_RadioButton1.UseVisualStyleBackColor = True
        Me.previous_RadioButton1.Visible = False
        '
        'previous_RadioButton2
        '
        Me.previous_RadioButton2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.previous_RadioButton2.AutoSize = True
        Me.previous_RadioButton2.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.previous_RadioButton2.Location = New System.Drawing.Point(3, 60)
        Me.previous_RadioButton2.Name = "previous_RadioButton2"
        Me.previous_RadioButton2.Size = New System.Drawing.Size(29, 16)
        Me.previous_RadioButton2.TabIndex = 2
        Me.previous_RadioButton2.UseVisualStyleBackColor = True
        Me.previous_RadioButton2.Visible = False
        '
        'previous_RadioButton3
        '
        Me.previous_RadioButton3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.previous_RadioButton3.AutoSize = True
        Me.previous_RadioButton3.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.previous_RadioButton3.Location = New System.Drawing.Point(3, 82)
        Me.previous_RadioButton3.Name = "previous_RadioButton3"
        Me.previous_RadioButton3.Size = New System.Drawing.Size(29, 16)
        Me.previous_RadioButton3.TabIndex = 3
        Me.previous_RadioButton3.UseVisualStyleBackColor = True
        Me.previous_RadioButton3.Visible = False
        '
        'previous_RadioButton4
        '
        Me.previous_RadioButton4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.previous_RadioButton4.AutoSize = True
        Me.previous_RadioButton4.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.previous_RadioButton4.Location = New System.Drawing.Point(3, 104)
        Me.previous_RadioButton4.Name = "previous_RadioButton4"
        Me.previous_RadioButton4.Size = New System.Drawing.Size(29, 16)
        Me.previous_RadioButton4.TabIndex = 4
        Me.previous_RadioButton4.UseVisualStyleBackColor = True
        Me.previous_RadioButton4.Visible = False
        '
        'previous_RadioButton5
        '
        Me.previous_RadioButton5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.previous_RadioButton5.AutoSize = True
        Me.previous_RadioButton5.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.previous_RadioButton5.Location = New System.Drawing.Point(3, 126)
        Me.previous_RadioButton5.Name = "previous_RadioButton5"
        Me.previous_RadioButton5.Size = New System.Drawing.Size(29, 16)
        Me.previous_RadioButton5.TabIndex = 5
        Me.previous_RadioButton5.UseVisualStyleBackColor = True
        Me.previous_RadioButton5.Visible = False
        '
        'previous_CheckBox2
        '
        Me.previous_CheckBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.previous_CheckBox2.AutoSize = True
        Me.previous_CheckBox2.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.previous_CheckBox2.Location = New System.Drawing.Point(38, 60)
        Me.previous_CheckBox2.Name = "previous_CheckBox2"
        Me.previous_CheckBox2.Size = New System.Drawing.Size(29, 16)
        Me.previous_CheckBox2.TabIndex = 8
        Me.previous_CheckBox2.UseVisualStyleBackColor = True
        Me.previous_CheckBox2.Visible = False
        '
        'previous_CheckBox3
        '
        Me.previous_CheckBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.previous_CheckBox3.AutoSize = True
        Me.previous_CheckBox3.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.previous_CheckBox3.Location = New System.Drawing.Point(38, 82)
        Me.previous_CheckBox3.Name = "previous_CheckBox3"
        Me.previous_CheckBox3.Size = New System.Drawing.Size(29, 16)
        Me.previous_CheckBox3.TabIndex = 9
        Me.previous_CheckBox3.UseVisualStyleBackColor = True
        Me.previous_CheckBox3.Visible = False
        '
        'previous_CheckBox4
        '
        Me.previous_CheckBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.previous_CheckBox4.AutoSize = True
        Me.previous_CheckBox4.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.previous_CheckBox4.Location = New System.Drawing.Point(38, 104)
        Me.previous_CheckBox4.Name = "previous_CheckBox4"
        Me.previous_CheckBox4.Size = New System.Drawing.Size(29, 16)
        Me.previous_CheckBox4.TabIndex = 10
        Me.previous_CheckBox4.UseVisualStyleBackColor = True
        Me.previous_CheckBox4.Visible = False
        '
        'previous_CheckBox5
        '
        Me.previous_CheckBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.previous_CheckBox5.AutoSize = True
        Me.previous_CheckBox5.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.previous_CheckBox5.Location = New System.Drawing.Point(38, 126)
        Me.previous_CheckBox5.Name = "previous_CheckBox5"
        Me.previous_CheckBox5.Size = New System.Drawing.Size(29, 16)
        Me.previous_CheckBox5.TabIndex = 11
        Me.previous_CheckBox5.UseVisualStyleBackColor = True
        Me.previous_CheckBox5.Visible = False
        '
        'previous_CheckBox1
        '
        Me.previous_CheckBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.previous_CheckBox1.AutoSize = True
        Me.previous_CheckBox1.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.previous_CheckBox1.Location = New System.Drawing.Point(38, 38)
        Me.previous_CheckBox1.Name = "previous_CheckBox1"
        Me.previous_CheckBox1.Size = New System.Drawing.Size(29, 16)
        Me.previous_CheckBox1.TabIndex = 12
        Me.previous_CheckBox1.UseVisualStyleBackColor = True
        Me.previous_CheckBox1.Visible = False
        '
        'previous_CheckBox6
        '
        Me.previous_CheckBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.previous_CheckBox6.AutoSize = True
        Me.previous_CheckBox6.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.previous_CheckBox6.Location = New System.Drawing.Point(38, 148)
        Me.previous_CheckBox6.Name = "previous_CheckBox6"
        Me.previous_CheckBox6.Size = New System.Drawing.Size(29, 17)
        Me.previous_CheckBox6.TabIndex = 7
        Me.previous_CheckBox6.UseVisualStyleBackColor = True
        Me.previous_CheckBox6.Visible = False
        '
        'previous_Panel1
        '
        Me.previous_Panel1.BackColor = System.Drawing.SystemColors.Desktop
        Me.previous_Panel1.Location = New System.Drawing.Point(73, 38)
        Me.previous_Panel1.Name = "previous_Panel1"
        Me.previous_Panel1.Size = New System.Drawing.Size(19, 16)
        Me.previous_Panel1.TabIndex = 13
        Me.previous_Panel1.Visible = False
        '
        'previous_Panel2
        '
        Me.previous_Panel2.BackColor = System.Drawing.SystemColors.Desktop
        Me.previous_Panel2.Location = New System.Drawing.Point(73, 60)
        Me.previous_Panel2.Name = "previous_Panel2"
        Me.previous_Panel2.Size = New System.Drawing.Size(19, 16)
        Me.previous_Panel2.TabIndex = 14
        Me.previous_Panel2.Visible = False
        '
        'previous_Panel3
        '
        Me.previous_Panel3.BackColor = System.Drawing.SystemColors.Desktop
        Me.previous_Panel3.Location = New System.Drawing.Point(73, 82)
        Me.previous_Panel3.Name = "previous_Panel3"
        Me.previous_Panel3.Size = New System.Drawing.Size(19, 16)
        Me.previous_Panel3.TabIndex = 15
        Me.previous_Panel3.Visible = False
        '
        'previous_Panel4
        '
        Me.previous_Panel4.BackColor = System.Drawing.SystemColors.Desktop
        Me.previous_Panel4.Location = New System.Drawing.Point(73, 104)
        Me.previous_Panel4.Name = "previous_Panel4"
        Me.previous_Panel4.Size = New System.Drawing.Size(19, 16)
        Me.previous_Panel4.TabIndex = 16
        Me.previous_Panel4.Visible = False
        '
        'previous_Panel5
        '
        Me.previous_Panel5.BackColor = System.Drawing.SystemColors.Desktop
        Me.previous_Panel5.Location = New System.Drawing.Point(73, 126)
        Me.previous_Panel5.Name = "previous_Panel5"
        Me.previous_Panel5.Size = New System.Drawing.Size(19, 16)
        Me.previous_Panel5.TabIndex = 17
        Me.previous_Panel5.Visible = False
        '
        'previous_Panel6
        '
        Me.previous_Panel6.BackColor = System.Drawing.SystemColors.Desktop
        Me.previous_Panel6.Location = New System.Drawing.Point(73, 148)
        Me.previous_Panel6.Name = "previous_Panel6"
        Me.previous_Panel6.Size = New System.Drawing.Size(19, 17)
        Me.previous_Panel6.TabIndex = 18
        Me.previous_Panel6.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(29, 29)
        Me.PictureBox2.TabIndex = 19
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(38, 3)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(29, 29)
        Me.PictureBox3.TabIndex = 20
        Me.PictureBox3.TabStop = False
        '
        'previous_Label1
        '
        Me.previous_Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.previous_Label1.AutoSize = True
        Me.previous_Label1.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.previous_Label1.Location = New System.Drawing.Point(98, 35)
        Me.previous_Label1.Name = "previous_Label1"
        Me.previous_Label1.Size = New System.Drawing.Size(96, 22)
        Me.previous_Label1.TabIndex = 21
        Me.previous_Label1.Text = "Previous Legend 1"
        Me.previous_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.previous_Label1.Visible = False
        '
        'previous_Label2
        '
        Me.previous_Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.previous_Label2.AutoSize = True
        Me.previous_Label2.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.previous_Label2.Location = New System.Drawing.Point(98, 57)
        Me.previous_Label2.Name = "previous_Label2"
        Me.previous_Label2.Size = New System.Drawing.Size(96, 22)
        Me.previous_Label2.TabIndex = 22
        Me.previous_Label2.Text = "Previous Legend 2"
        Me.previous_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.previous_Label2.Visible = False
        '
        'previous_Label3
        '
        Me.previous_Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.previous_Label3.AutoSize = True
        Me.previous_Label3.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.previous_Label3.Location = New System.Drawing.Point(98, 79)
        Me.previous_Label3.Name = "previous_Label3"
        Me.previous_Label3.Size = New System.Drawing.Size(96, 22)
        Me.previous_Label3.TabIndex = 23
        Me.previous_Label3.Text = "Previous Legend 3"
        Me.previous_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.previous_Label3.Visible = False
        '
        'previous_Label4
        '
        Me.previous_Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.previous_Label4.AutoSize = True
        Me.previous_Label4.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.previous_Label4.Location = New System.Drawing.Point(98, 101)
        Me.previous_Label4.Name = "previous_Label4"
        Me.previous_Label4.Size = New System.Drawing.Size(96, 22)
        Me.previous_Label4.TabIndex = 24
        Me.previous_Label4.Text = "Previous Legend 4"
        Me.previous_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.previous_Label4.Visible = False
        '
        'previous_Label5
        '
        Me.previous_Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.previous_Label5.AutoSize = True
        Me.previous_Label5.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.previous_Label5.Location = New System.Drawing.Point(98, 123)
        Me.previous_Label5.Name = "previous_Label5"
        Me.previous_Label5.Size = New System.Drawing.Size(96, 22)
        Me.previous_Label5.TabIndex = 25
        Me.previous_Label5.Text = "Previous Legend 5"
        Me.previous_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.previous_Label5.Visible = False
        '
        'previous_Label6
        '
        Me.previous_Label6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.previous_Label6.AutoSize = True
        Me.previous_Label6.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.previous_Label6.Location = New System.Drawing.Point(98, 145)
        Me.previous_Label6.Name = "previous_Label6"
        Me.previous_Label6.Size = New System.Drawing.Size(96, 23)
        Me.previous_Label6.TabIndex = 26
        Me.previous_Label6.Text = "Previous Legend 6"
        Me.previous_Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.previous_Label6.Visible = False
        '
        'actualGroupBox
        '
        Me.actualGroupBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.actualGroupBox.Controls.Add(Me.TableLayoutPanel4)
        Me.actualGroupBox.Location = New System.Drawing.Point(3, 3)
        Me.actualGroupBox.Name = "actualGroupBox"
        Me.actualGroupBox.Size = New System.Drawing.Size(251, 190)
        Me.actualGroupBox.TabIndex = 3
        Me.actualGroupBox.TabStop = False
        Me.actualGroupBox.Text = "Legend (Actual Curve)"
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 4
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel4.Controls.Add(Me.actual_RadioButton1, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.actual_RadioButton2, 0, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.actual_RadioButton3, 0, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.actual_RadioButton4, 0, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.actual_RadioButton5, 0, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.actual_RadioButton6, 0, 6)
        Me.TableLayoutPanel4.Controls.Add(Me.actual_CheckBox1, 1, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.actual_CheckBox2, 1, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.actual_CheckBox3, 1, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.actual_CheckBox4, 1, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.actual_CheckBox5, 1, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.actual_CheckBox6, 1, 6)
        Me.TableLayoutPanel4.Controls.Add(Me.actual_Panel1, 2, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.actual_Panel2, 2, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.actual_Panel3, 2, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.actual_Panel4, 2, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.actual_Panel5, 2, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.actual_Panel6, 2, 6)
        Me.TableLayoutPanel4.Controls.Add(Me.actual_PictureBox1, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.PictureBox1, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.actual_Label1, 3, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.actual_Label2, 3, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.actual_Label3, 3, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.actual_Label4, 3, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.actual_Label5, 3, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.actual_Label6, 3, 6)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(2, 17)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 7
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66611!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66611!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66611!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66611!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66611!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66945!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(246, 167)
        Me.TableLayoutPanel4.TabIndex = 1
        '
        'actual_RadioButton1
        '
        Me.actual_RadioButton1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.actual_RadioButton1.AutoSize = True
        Me.actual_RadioButton1.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.actual_RadioButton1.Checked = True
        Me.actual_RadioButton1.Location = New System.Drawing.Point(3, 38)
        Me.actual_RadioButton1.Name = "actual_RadioButton1"
        Me.actual_RadioButton1.Size = New System.Drawing.Size(29, 15)
        Me.actual_RadioButton1.TabIndex = 0
        Me.actual_RadioButton1.TabStop = True
        Me.actual_RadioButton1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.actual_RadioButton1.UseVisualStyleBackColor = True
        Me.actual_RadioButton1.Visible = False
        '
        'actual_RadioButton2
        '
        Me.actual_RadioButton2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.actual_RadioButton2.AutoSize = True
        Me.actual_RadioButton2.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.actual_RadioButton2.Location = New System.Drawing.Point(3, 59)
        Me.actual_RadioButton2.Name = "actual_RadioButton2"
        Me.actual_RadioButton2.Size = New System.Drawing.Size(29, 15)
        Me.actual_RadioButton2.TabIndex = 1
        Me.actual_RadioButton2.UseVisualStyleBackColor = True
        Me.actual_RadioButton2.Visible = False
        '
        'actual_RadioButton3
        '
        Me.actual_RadioButton3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.actual_RadioButton3.AutoSize = True
        Me.actual_RadioButton3.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.actual_RadioButton3.Location = New System.Drawing.Point(3, 80)
        Me.actual_RadioButton3.Name = "actual_RadioButton3"
        Me.actual_RadioButton3.Size = New System.Drawing.Size(29, 15)
        Me.actual_RadioButton3.TabIndex = 2
        Me.actual_RadioButton3.UseVisualStyleBackColor = True
        Me.actual_RadioButton3.Visible = False
        '
        'actual_RadioButton4
        '
        Me.actual_RadioButton4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.actual_RadioButton4.AutoSize = True
        Me.actual_RadioButton4.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.actual_RadioButton4.Location = New System.Drawing.Point(3, 101)
        Me.actual_RadioButton4.Name = "actual_RadioButton4"
        Me.actual_RadioButton4.Size = New System.Drawing.Size(29, 15)
        Me.actual_RadioButton4.TabIndex = 3
        Me.actual_RadioButton4.UseVisualStyleBackColor = True
        Me.actual_RadioButton4.Visible = False
        '
        'actual_RadioButton5
        '
        Me.actual_RadioButton5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.actual_RadioButton5.AutoSize = True
        Me.actual_RadioButton5.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.actual_RadioButton5.Location = New System.Drawing.Point(3, 122)
        Me.actual_RadioButton5.Name = "actual_RadioButton5"
        Me.actual_RadioButton5.Size = New System.Drawing.Size(29, 15)
        Me.actual_RadioButton5.TabIndex = 4
        Me.actual_RadioButton5.UseVisualStyleBackColor = True
        Me.actual_RadioButton5.Visible = False
        '
        'actual_RadioButton6
        '
        Me.actual_RadioButton6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.actual_RadioButton6.AutoSize = True
        Me.actual_RadioButton6.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.actual_RadioButton6.Location = New System.Drawing.Point(3, 143)
        Me.actual_RadioButton6.Name = "actual_RadioButton6"
        Me.actual_RadioButton6.Size = New System.Drawing.Size(29, 21)
        Me.actual_RadioButton6.TabIndex = 5
        Me.actual_RadioButton6.UseVisualStyleBackColor = True
        Me.actual_RadioButton6.Visible = False
        '
        'actual_CheckBox1
        '
        Me.actual_CheckBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.actual_CheckBox1.AutoSize = True
        Me.actual_CheckBox1.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.actual_CheckBox1.Location = New System.Drawing.Point(38, 38)
        Me.actual_CheckBox1.Name = "actual_CheckBox1"
        Me.actual_CheckBox1.Size = New System.Drawing.Size(29, 15)
        Me.actual_CheckBox1.TabIndex = 6
        Me.actual_CheckBox1.UseVisualStyleBackColor = True
        Me.actual_CheckBox1.Visible = False
        '
        'actual_CheckBox2
        '
        Me.actual_CheckBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.actual_CheckBox2.AutoSize = True
        Me.actual_CheckBox2.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.actual_CheckBox2.Location = New System.Drawing.Point(38, 59)
        Me.actual_CheckBox2.Name = "actual_CheckBox2"
        Me.actual_CheckBox2.Size = New System.Drawing.Size(29, 15)
        Me.actual_CheckBox2.TabIndex = 7
        Me.actual_CheckBox2.UseVisualStyleBackColor = True
        Me.actual_CheckBox2.Visible = False
        '
        'actual_CheckBox3
        '
        Me.actual_CheckBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.actual_CheckBox3.AutoSize = True
        Me.actual_CheckBox3.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.actual_CheckBox3.Location = New System.Drawing.Point(38, 80)
        Me.actual_CheckBox3.Name = "actual_CheckBox3"
        Me.actual_CheckBox3.Size = New System.Drawing.Size(29, 15)
        Me.actual_CheckBox3.TabIndex = 8
        Me.actual_CheckBox3.UseVisualStyleBackColor = True
        Me.actual_CheckBox3.Visible = False
        '
        'actual_CheckBox4
        '
        Me.actual_CheckBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.actual_CheckBox4.AutoSize = True
        Me.actual_CheckBox4.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.actual_CheckBox4.Location = New System.Drawing.Point(38, 101)
        Me.actual_CheckBox4.Name = "actual_CheckBox4"
        Me.actual_CheckBox4.Size = New System.Drawing.Size(29, 15)
        Me.actual_CheckBox4.TabIndex = 9
        Me.actual_CheckBox4.UseVisualStyleBackColor = True
        Me.actual_CheckBox4.Visible = False
        '
        'actual_CheckBox5
        '
        Me.actual_CheckBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.actual_CheckBox5.AutoSize = True
        Me.actual_CheckBox5.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.actual_CheckBox5.Location = New System.Drawing.Point(38, 122)
        Me.actual_CheckBox5.Name = "actual_CheckBox5"
        Me.actual_CheckBox5.Size = New System.Drawing.Size(29, 15)
        Me.actual_CheckBox5.TabIndex = 10
        Me.actual_CheckBox5.UseVisualStyleBackColor = True
        Me.actual_CheckBox5.Visible = False
        '
        'actual_CheckBox6
        '
        Me.actual_CheckBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.actual_CheckBox6.AutoSize = True
        Me.actual_CheckBox6.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.actual_CheckBox6.Location = New System.Drawing.Point(38, 143)
        Me.actual_CheckBox6.Name = "actual_CheckBox6"
        Me.actual_CheckBox6.Size = New System.Drawing.Size(29, 21)
        Me.actual_CheckBox6.TabIndex = 11
        Me.actual_CheckBox6.UseVisualStyleBackColor = True
        Me.actual_CheckBox6.Visible = False
        '
        'actual_Panel1
        '
        Me.actual_Panel1.BackColor = System.Drawing.SystemColors.Desktop
        Me.actual_Panel1.Location = New System.Drawing.Point(73, 38)
        Me.actual_Panel1.Name = "actual_Panel1"
        Me.actual_Panel1.Size = New System.Drawing.Size(19, 15)
        Me.actual_Panel1.TabIndex = 12
        Me.actual_Panel1.Visible = False
        '
        'actual_Panel2
        '
        Me.actual_Panel2.BackColor = System.Drawing.SystemColors.Desktop
        Me.actual_Panel2.Location = New System.Drawing.Point(73, 59)
        Me.actual_Panel2.Name = "actual_Panel2"
        Me.actual_Panel2.Size = New System.Drawing.Size(19, 15)
        Me.actual_Panel2.TabIndex = 13
        Me.actual_Panel2.Visible = False
        '
        'actual_Panel3
        '
        Me.actual_Panel3.BackColor = System.Drawing.SystemColors.Desktop
        Me.actual_Panel3.Location = New System.Drawing.Point(73, 80)
        Me.actual_Panel3.Name = "actual_Panel3"
        Me.actual_Panel3.Size = New System.Drawing.Size(19, 15)
        Me.actual_Panel3.TabIndex = 14
        Me.actual_Panel3.Visible = False
        '
        'actual_Panel4
        '
        Me.actual_Panel4.BackColor = System.Drawing.SystemColors.Desktop
        Me.actual_Panel4.Location = New System.Drawing.Point(73, 101)
        Me.actual_Panel4.Name = "actual_Panel4"
        Me.actual_Panel4.Size = New System.Drawing.Size(19, 15)
        Me.actual_Panel4.TabIndex = 15
        Me.actual_Panel4.Visible = False
        '
        'actual_Panel5
        '
        Me.actual_Panel5.BackColor = System.Drawing.SystemColors.Desktop
        Me.actual_Panel5.Location = New System.Drawing.Point(73, 122)
        Me.actual_Panel5.Name = "actual_Panel5"
        Me.actual_Panel5.Size = New System.Drawing.Size(19, 15)
        Me.actual_Panel5.TabIndex = 16
        Me.actual_Panel5.Visible = False
        '
        'actual_Panel6
        '
        Me.actual_Panel6.BackColor = System.Drawing.SystemColors.Desktop
        Me.actual_Panel6.Location = New System.Drawing.Point(73, 143)
        Me.actual_Panel6.Name = "actual_Panel6"
        Me.actual_Panel6.Size = New System.Drawing.Size(19, 18)
        Me.actual_Panel6.TabIndex = 17
        Me.actual_Panel6.Visible = False
        '
        'actual_PictureBox1
        '
        Me.actual_PictureBox1.Image = CType(resources.GetObject("actual_PictureBox1.Image"), System.Drawing.Image)
        Me.actual_PictureBox1.Location = New System.Drawing.Point(3, 3)
        Me.actual_PictureBox1.Name = "actual_PictureBox1"
        Me.actual_PictureBox1.Size = New System.Drawing.Size(29, 29)
        Me.actual_PictureBox1.TabIndex = 18
        Me.actual_PictureBox1.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(38, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(29, 29)
        Me.PictureBox1.TabIndex = 19
        Me.PictureBox1.TabStop = False
        '
        'actual_Label1
        '
        Me.actual_Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.actual_Label1.AutoSize = True
        Me.actual_Label1.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.actual_Label1.Location = New System.Drawing.Point(98, 35)
        Me.actual_Label1.Name = "actual_Label1"
        Me.actual_Label1.Size = New System.Drawing.Size(85, 21)
        Me.actual_Label1.TabIndex = 20
        Me.actual_Label1.Text = "Actual Legend 1"
        Me.actual_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.actual_Label1.Visible = False
        '
        'actual_Label2
        '
        Me.actual_Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.actual_Label2.AutoSize = True
        Me.actual_Label2.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.actual_Label2.Location = New System.Drawing.Point(98, 56)
        Me.actual_Label2.Name = "actual_Label2"
        Me.actual_Label2.Size = New System.Drawing.Size(85, 21)
        Me.actual_Label2.TabIndex = 21
        Me.actual_Label2.Text = "Actual Legend 2"
        Me.actual_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.actual_Label2.Visible = False
        '
        'actual_Label3
        '
        Me.actual_Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.actual_Label3.AutoSize = True
        Me.actual_Label3.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.actual_Label3.Location = New System.Drawing.Point(98, 77)
        Me.actual_Label3.Name = "actual_Label3"
        Me.actual_Label3.Size = New System.Drawing.Size(85, 21)
        Me.actual_Label3.TabIndex = 22
        Me.actual_Label3.Text = "Actual Legend 3"
        Me.actual_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.actual_Label3.Visible = False
        '
        'actual_Label4
        '
        Me.actual_Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.actual_Label4.AutoSize = True
        Me.actual_Label4.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.actual_Label4.Location = New System.Drawing.Point(98, 98)
        Me.actual_Label4.Name = "actual_Label4"
        Me.actual_Label4.Size = New System.Drawing.Size(85, 21)
        Me.actual_Label4.TabIndex = 23
        Me.actual_Label4.Text = "Actual Legend 4"
        Me.actual_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.actual_Label4.Visible = False
        '
        'actual_Label5
        '
        Me.actual_Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.actual_Label5.AutoSize = True
        Me.actual_Label5.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.actual_Label5.Location = New System.Drawing.Point(98, 119)
        Me.actual_Label5.Name = "actual_Label5"
        Me.actual_Label5.Size = New System.Drawing.Size(85, 21)
        Me.actual_Label5.TabIndex = 24
        Me.actual_Label5.Text = "Actual Legend 5"
        Me.actual_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.actual_Label5.Visible = False
        '
        'actual_Label6
        '
        Me.actual_Label6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.actual_Label6.AutoSize = True
        Me.actual_Label6.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.actual_Label6.Location = New System.Drawing.Point(98, 140)
        Me.actual_Label6.Name = "actual_Label6"
        Me.actual_Label6.Size = New System.Drawing.Size(85, 27)
        Me.actual_Label6.TabIndex = 25
        Me.actual_Label6.Text = "Actual Legend 6"
        Me.actual_Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.actual_Label6.Visible = False
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.ColumnCount = 1
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel1, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.oK_Button, 0, 1)
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(533, 405)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 2
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 70.78651!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 29.21348!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(254, 89)
        Me.TableLayoutPanel6.TabIndex = 19
        '
        'mSChartForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(795, 502)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.numSignals_TextBox)
        Me.Controls.Add(Me.MaxY)
        Me.Controls.Add(Me.MinY)
        Me.Controls.Add(Me.MaxX)
        Me.Controls.Add(Me.MinX)
        Me.Controls.Add(Me.ScaleTypeY)
        Me.Controls.Add(Me.ScaleTypeX)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(803, 536)
        Me.Name = "mSChartForm"
        Me.Text = "mSChartForm"
        CType(Me.mSChart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.statistics_GroupBox.ResumeLayout(False)
        Me.statistics_GroupBox.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.previousGroupBox.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.actualGroupBox.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        CType(Me.actual_PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
