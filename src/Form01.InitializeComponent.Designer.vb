Partial Class Form01
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナーで生成されたコード "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form01))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame17 = New System.Windows.Forms.GroupBox()
        Me._Option13_3 = New System.Windows.Forms.RadioButton()
        Me._Option13_2 = New System.Windows.Forms.RadioButton()
        Me._Option13_1 = New System.Windows.Forms.RadioButton()
        Me._Option13_0 = New System.Windows.Forms.RadioButton()
        Me.Combo1 = New System.Windows.Forms.ComboBox()
        Me._Option11_0 = New System.Windows.Forms.RadioButton()
        Me._Text6_1 = New System.Windows.Forms.TextBox()
        Me._Text5_1 = New System.Windows.Forms.TextBox()
        Me._Text6_0 = New System.Windows.Forms.TextBox()
        Me._Text5_0 = New System.Windows.Forms.TextBox()
        Me.Frame10 = New System.Windows.Forms.GroupBox()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me._Option10_5 = New System.Windows.Forms.RadioButton()
        Me._Option10_4 = New System.Windows.Forms.RadioButton()
        Me._Option10_3 = New System.Windows.Forms.RadioButton()
        Me._Option10_2 = New System.Windows.Forms.RadioButton()
        Me._Option10_1 = New System.Windows.Forms.RadioButton()
        Me._Option10_0 = New System.Windows.Forms.RadioButton()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me._Option9_4 = New System.Windows.Forms.RadioButton()
        Me._Option9_3 = New System.Windows.Forms.RadioButton()
        Me._Option9_2 = New System.Windows.Forms.RadioButton()
        Me._Option9_1 = New System.Windows.Forms.RadioButton()
        Me._Option9_0 = New System.Windows.Forms.RadioButton()
        Me._Option8_4 = New System.Windows.Forms.RadioButton()
        Me._Option8_3 = New System.Windows.Forms.RadioButton()
        Me._Option8_2 = New System.Windows.Forms.RadioButton()
        Me._Option8_1 = New System.Windows.Forms.RadioButton()
        Me._Option7_3 = New System.Windows.Forms.RadioButton()
        Me._Option7_2 = New System.Windows.Forms.RadioButton()
        Me._Option7_1 = New System.Windows.Forms.RadioButton()
        Me._Option7_0 = New System.Windows.Forms.RadioButton()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me._Option1_2 = New System.Windows.Forms.RadioButton()
        Me._Option1_1 = New System.Windows.Forms.RadioButton()
        Me._Option1_0 = New System.Windows.Forms.RadioButton()
        Me._Option2_4 = New System.Windows.Forms.RadioButton()
        Me._Option2_3 = New System.Windows.Forms.RadioButton()
        Me._Option2_2 = New System.Windows.Forms.RadioButton()
        Me._Text10_8 = New System.Windows.Forms.TextBox()
        Me._Text11_8 = New System.Windows.Forms.TextBox()
        Me._Text10_7 = New System.Windows.Forms.TextBox()
        Me._Text11_7 = New System.Windows.Forms.TextBox()
        Me._Text11_6 = New System.Windows.Forms.TextBox()
        Me._Text10_6 = New System.Windows.Forms.TextBox()
        Me._Text11_5 = New System.Windows.Forms.TextBox()
        Me._Text10_5 = New System.Windows.Forms.TextBox()
        Me._Text11_4 = New System.Windows.Forms.TextBox()
        Me._Text10_4 = New System.Windows.Forms.TextBox()
        Me._Text11_3 = New System.Windows.Forms.TextBox()
        Me._Text10_3 = New System.Windows.Forms.TextBox()
        Me._Text11_2 = New System.Windows.Forms.TextBox()
        Me._Text10_2 = New System.Windows.Forms.TextBox()
        Me._Text11_1 = New System.Windows.Forms.TextBox()
        Me._Text10_1 = New System.Windows.Forms.TextBox()
        Me._Text11_0 = New System.Windows.Forms.TextBox()
        Me._Text10_0 = New System.Windows.Forms.TextBox()
        Me._Text2_1 = New System.Windows.Forms.TextBox()
        Me._Text1_1 = New System.Windows.Forms.TextBox()
        Me.Text3 = New System.Windows.Forms.TextBox()
        Me._Text2_0 = New System.Windows.Forms.TextBox()
        Me._Text1_0 = New System.Windows.Forms.TextBox()
        Me.Check1 = New System.Windows.Forms.CheckBox()
        Me.Command10 = New System.Windows.Forms.Button()
        Me.Frame15 = New System.Windows.Forms.GroupBox()
        Me._Label23_8 = New System.Windows.Forms.Label()
        Me._Label23_7 = New System.Windows.Forms.Label()
        Me._Label23_6 = New System.Windows.Forms.Label()
        Me._Label23_5 = New System.Windows.Forms.Label()
        Me._Label23_4 = New System.Windows.Forms.Label()
        Me._Label23_3 = New System.Windows.Forms.Label()
        Me._Label23_2 = New System.Windows.Forms.Label()
        Me._Label23_1 = New System.Windows.Forms.Label()
        Me._Label23_0 = New System.Windows.Forms.Label()
        Me._Label23_9 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Command5 = New System.Windows.Forms.Button()
        Me.Command4 = New System.Windows.Forms.Button()
        Me.Frame14 = New System.Windows.Forms.GroupBox()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.Text9 = New System.Windows.Forms.TextBox()
        Me._Option11_1 = New System.Windows.Forms.RadioButton()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Frame12 = New System.Windows.Forms.GroupBox()
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown()
        Me._Command1_1 = New System.Windows.Forms.Button()
        Me._Command2_1 = New System.Windows.Forms.Button()
        Me._Command8_1 = New System.Windows.Forms.Button()
        Me._Command3_1 = New System.Windows.Forms.Button()
        Me._Command1_0 = New System.Windows.Forms.Button()
        Me._Command2_0 = New System.Windows.Forms.Button()
        Me._Command8_0 = New System.Windows.Forms.Button()
        Me._Command3_0 = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Frame9 = New System.Windows.Forms.GroupBox()
        Me.Frame8 = New System.Windows.Forms.GroupBox()
        Me._Option8_0 = New System.Windows.Forms.RadioButton()
        Me.Frame7 = New System.Windows.Forms.GroupBox()
        Me.Frame6 = New System.Windows.Forms.GroupBox()
        Me._Option6_3 = New System.Windows.Forms.RadioButton()
        Me._Option6_2 = New System.Windows.Forms.RadioButton()
        Me._Option6_1 = New System.Windows.Forms.RadioButton()
        Me._Option6_0 = New System.Windows.Forms.RadioButton()
        Me._Label25_3 = New System.Windows.Forms.Label()
        Me.Frame5 = New System.Windows.Forms.GroupBox()
        Me._Option5_3 = New System.Windows.Forms.RadioButton()
        Me._Option5_2 = New System.Windows.Forms.RadioButton()
        Me._Option5_1 = New System.Windows.Forms.RadioButton()
        Me._Option5_0 = New System.Windows.Forms.RadioButton()
        Me._Label25_2 = New System.Windows.Forms.Label()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me._Option4_3 = New System.Windows.Forms.RadioButton()
        Me._Option4_2 = New System.Windows.Forms.RadioButton()
        Me._Option4_1 = New System.Windows.Forms.RadioButton()
        Me._Option4_0 = New System.Windows.Forms.RadioButton()
        Me._Label25_1 = New System.Windows.Forms.Label()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me._Option3_3 = New System.Windows.Forms.RadioButton()
        Me._Option3_2 = New System.Windows.Forms.RadioButton()
        Me._Option3_1 = New System.Windows.Forms.RadioButton()
        Me._Option3_0 = New System.Windows.Forms.RadioButton()
        Me._Label25_0 = New System.Windows.Forms.Label()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me._Option2_1 = New System.Windows.Forms.RadioButton()
        Me._Option2_0 = New System.Windows.Forms.RadioButton()
        Me.Frame16 = New System.Windows.Forms.GroupBox()
        Me._Label27_8 = New System.Windows.Forms.Label()
        Me._Label27_7 = New System.Windows.Forms.Label()
        Me._Label27_6 = New System.Windows.Forms.Label()
        Me._Label27_5 = New System.Windows.Forms.Label()
        Me._Label27_4 = New System.Windows.Forms.Label()
        Me._Label27_3 = New System.Windows.Forms.Label()
        Me._Label27_2 = New System.Windows.Forms.Label()
        Me._Label27_1 = New System.Windows.Forms.Label()
        Me._Label27_0 = New System.Windows.Forms.Label()
        Me._Label26_1 = New System.Windows.Forms.Label()
        Me._Label26_0 = New System.Windows.Forms.Label()
        Me._Label2_1 = New System.Windows.Forms.Label()
        Me._Label18_1 = New System.Windows.Forms.Label()
        Me.Frame11 = New System.Windows.Forms.GroupBox()
        Me._Option12_1 = New System.Windows.Forms.RadioButton()
        Me._Option12_0 = New System.Windows.Forms.RadioButton()
        Me._Label17_1 = New System.Windows.Forms.Label()
        Me._Label1_1 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me._Label18_0 = New System.Windows.Forms.Label()
        Me._Label2_0 = New System.Windows.Forms.Label()
        Me._Label17_0 = New System.Windows.Forms.Label()
        Me._Label1_0 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Command1 = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.Command2 = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.Command3 = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.Command8 = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Label17 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Label18 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Label2 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Label23 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Label25 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Label26 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Label27 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Option1 = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.Option10 = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.Option11 = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.Option12 = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.Option13 = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.Option2 = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.Option3 = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.Option4 = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.Option5 = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.Option6 = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.Option7 = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.Option8 = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.Option9 = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.Text1 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Text10 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Text11 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Text2 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Text5 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Text6 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Frame17.SuspendLayout()
        Me.Frame10.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        Me.Frame15.SuspendLayout()
        Me.Frame14.SuspendLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame12.SuspendLayout()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame9.SuspendLayout()
        Me.Frame8.SuspendLayout()
        Me.Frame7.SuspendLayout()
        Me.Frame6.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame16.SuspendLayout()
        Me.Frame11.SuspendLayout()
        CType(Me.Command1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Command2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Command3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Command8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Option1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Option10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Option11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Option12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Option13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Option2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Option3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Option4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Option5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Option6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Option7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Option8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Option9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame17
        '
        Me.Frame17.BackColor = System.Drawing.SystemColors.Control
        Me.Frame17.Controls.Add(Me._Option13_3)
        Me.Frame17.Controls.Add(Me._Option13_2)
        Me.Frame17.Controls.Add(Me._Option13_1)
        Me.Frame17.Controls.Add(Me._Option13_0)
        Me.Frame17.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame17.Location = New System.Drawing.Point(108, 68)
        Me.Frame17.Name = "Frame17"
        Me.Frame17.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame17.Size = New System.Drawing.Size(77, 63)
        Me.Frame17.TabIndex = 154
        Me.Frame17.TabStop = False
        Me.Frame17.Text = "同期検出"
        Me.ToolTip1.SetToolTip(Me.Frame17, "測定電圧にノイズが多いとき固定を選択して下さい")
        '
        '_Option13_3
        '
        Me._Option13_3.BackColor = System.Drawing.SystemColors.Control
        Me._Option13_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option13_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Option13_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option13.SetIndex(Me._Option13_3, CType(3, Short))
        Me._Option13_3.Location = New System.Drawing.Point(4, 62)
        Me._Option13_3.Name = "_Option13_3"
        Me._Option13_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option13_3.Size = New System.Drawing.Size(69, 15)
        Me._Option13_3.TabIndex = 158
        Me._Option13_3.TabStop = True
        Me._Option13_3.Text = "ﾌｰﾘｴ演算"
        Me._Option13_3.UseVisualStyleBackColor = False
        Me._Option13_3.Visible = False
        '
        '_Option13_2
        '
        Me._Option13_2.BackColor = System.Drawing.SystemColors.Control
        Me._Option13_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option13_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Option13_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option13.SetIndex(Me._Option13_2, CType(2, Short))
        Me._Option13_2.Location = New System.Drawing.Point(4, 46)
        Me._Option13_2.Name = "_Option13_2"
        Me._Option13_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option13_2.Size = New System.Drawing.Size(69, 15)
        Me._Option13_2.TabIndex = 157
        Me._Option13_2.TabStop = True
        Me._Option13_2.Text = "60Hz固定"
        Me.ToolTip1.SetToolTip(Me._Option13_2, "測定電圧にノイズが多いとき指定します")
        Me._Option13_2.UseVisualStyleBackColor = False
        '
        '_Option13_1
        '
        Me._Option13_1.BackColor = System.Drawing.SystemColors.Control
        Me._Option13_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option13_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Option13_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option13.SetIndex(Me._Option13_1, CType(1, Short))
        Me._Option13_1.Location = New System.Drawing.Point(4, 29)
        Me._Option13_1.Name = "_Option13_1"
        Me._Option13_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option13_1.Size = New System.Drawing.Size(69, 15)
        Me._Option13_1.TabIndex = 156
        Me._Option13_1.TabStop = True
        Me._Option13_1.Text = "50Hz固定"
        Me.ToolTip1.SetToolTip(Me._Option13_1, "測定電圧にノイズが多いとき指定します")
        Me._Option13_1.UseVisualStyleBackColor = False
        '
        '_Option13_0
        '
        Me._Option13_0.BackColor = System.Drawing.SystemColors.Control
        Me._Option13_0.Checked = True
        Me._Option13_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option13_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Option13_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option13.SetIndex(Me._Option13_0, CType(0, Short))
        Me._Option13_0.Location = New System.Drawing.Point(4, 13)
        Me._Option13_0.Name = "_Option13_0"
        Me._Option13_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option13_0.Size = New System.Drawing.Size(57, 15)
        Me._Option13_0.TabIndex = 155
        Me._Option13_0.TabStop = True
        Me._Option13_0.Text = "ｾﾞﾛｸﾛｽ"
        Me.ToolTip1.SetToolTip(Me._Option13_0, "標準")
        Me._Option13_0.UseVisualStyleBackColor = False
        '
        'Combo1
        '
        Me.Combo1.BackColor = System.Drawing.SystemColors.Window
        Me.Combo1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Combo1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo1.Location = New System.Drawing.Point(16, 16)
        Me.Combo1.Name = "Combo1"
        Me.Combo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo1.Size = New System.Drawing.Size(41, 23)
        Me.Combo1.TabIndex = 111
        Me.ToolTip1.SetToolTip(Me.Combo1, "測定するフィーダ数を指定します")
        '
        '_Option11_0
        '
        Me._Option11_0.BackColor = System.Drawing.SystemColors.Control
        Me._Option11_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option11_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option11.SetIndex(Me._Option11_0, CType(0, Short))
        Me._Option11_0.Location = New System.Drawing.Point(8, 20)
        Me._Option11_0.Name = "_Option11_0"
        Me._Option11_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option11_0.Size = New System.Drawing.Size(97, 18)
        Me._Option11_0.TabIndex = 86
        Me._Option11_0.TabStop = True
        Me._Option11_0.Text = "出力する"
        Me.ToolTip1.SetToolTip(Me._Option11_0, "一定間隔ごとにプリント出力します")
        Me._Option11_0.UseVisualStyleBackColor = False
        '
        '_Text6_1
        '
        Me._Text6_1.AcceptsReturn = True
        Me._Text6_1.BackColor = System.Drawing.SystemColors.Window
        Me._Text6_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text6_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 13.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte), True)
        Me._Text6_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Text6_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.Text6.SetIndex(Me._Text6_1, CType(1, Short))
        Me._Text6_1.Location = New System.Drawing.Point(144, 88)
        Me._Text6_1.MaxLength = 0
        Me._Text6_1.Name = "_Text6_1"
        Me._Text6_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text6_1.Size = New System.Drawing.Size(57, 25)
        Me._Text6_1.TabIndex = 80
        Me._Text6_1.Text = "00:00"
        Me._Text6_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me._Text6_1, "測定終了時間を入力してください")
        '
        '_Text5_1
        '
        Me._Text5_1.AcceptsReturn = True
        Me._Text5_1.BackColor = System.Drawing.SystemColors.Window
        Me._Text5_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text5_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Text5_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.Text5.SetIndex(Me._Text5_1, CType(1, Short))
        Me._Text5_1.Location = New System.Drawing.Point(20, 88)
        Me._Text5_1.MaxLength = 0
        Me._Text5_1.Name = "_Text5_1"
        Me._Text5_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text5_1.Size = New System.Drawing.Size(85, 22)
        Me._Text5_1.TabIndex = 76
        Me._Text5_1.Text = "1997/12/29"
        Me._Text5_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me._Text5_1, "測定開始日かそれ以降の日にちを入力してください")
        '
        '_Text6_0
        '
        Me._Text6_0.AcceptsReturn = True
        Me._Text6_0.BackColor = System.Drawing.SystemColors.Window
        Me._Text6_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text6_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 13.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte), True)
        Me._Text6_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Text6_0.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.Text6.SetIndex(Me._Text6_0, CType(0, Short))
        Me._Text6_0.Location = New System.Drawing.Point(144, 40)
        Me._Text6_0.MaxLength = 0
        Me._Text6_0.Name = "_Text6_0"
        Me._Text6_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text6_0.Size = New System.Drawing.Size(57, 25)
        Me._Text6_0.TabIndex = 72
        Me._Text6_0.Text = "00:00"
        Me._Text6_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me._Text6_0, "測定開始時間を入力してください")
        '
        '_Text5_0
        '
        Me._Text5_0.AcceptsReturn = True
        Me._Text5_0.BackColor = System.Drawing.SystemColors.Window
        Me._Text5_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text5_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Text5_0.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.Text5.SetIndex(Me._Text5_0, CType(0, Short))
        Me._Text5_0.Location = New System.Drawing.Point(20, 40)
        Me._Text5_0.MaxLength = 0
        Me._Text5_0.Name = "_Text5_0"
        Me._Text5_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text5_0.Size = New System.Drawing.Size(85, 22)
        Me._Text5_0.TabIndex = 68
        Me._Text5_0.Text = "1997/12/29"
        Me._Text5_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me._Text5_0, "測定開始日を入力してください")
        '
        'Frame10
        '
        Me.Frame10.BackColor = System.Drawing.SystemColors.Control
        Me.Frame10.Controls.Add(Me.NumericUpDown1)
        Me.Frame10.Controls.Add(Me._Option10_5)
        Me.Frame10.Controls.Add(Me._Option10_4)
        Me.Frame10.Controls.Add(Me._Option10_3)
        Me.Frame10.Controls.Add(Me._Option10_2)
        Me.Frame10.Controls.Add(Me._Option10_1)
        Me.Frame10.Controls.Add(Me._Option10_0)
        Me.Frame10.Controls.Add(Me.Label16)
        Me.Frame10.Controls.Add(Me.Label15)
        Me.Frame10.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame10.Location = New System.Drawing.Point(536, 8)
        Me.Frame10.Name = "Frame10"
        Me.Frame10.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame10.Size = New System.Drawing.Size(104, 189)
        Me.Frame10.TabIndex = 44
        Me.Frame10.TabStop = False
        Me.Frame10.Text = "波形カード保存"
        Me.ToolTip1.SetToolTip(Me.Frame10, "一定間隔ごとに波形データを測定器のＦＤに出力します")
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown1.Location = New System.Drawing.Point(11, 158)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NumericUpDown1.Size = New System.Drawing.Size(46, 22)
        Me.NumericUpDown1.TabIndex = 55
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        '_Option10_5
        '
        Me._Option10_5.BackColor = System.Drawing.SystemColors.Control
        Me._Option10_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option10_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Option10_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option10.SetIndex(Me._Option10_5, CType(5, Short))
        Me._Option10_5.Location = New System.Drawing.Point(8, 120)
        Me._Option10_5.Name = "_Option10_5"
        Me._Option10_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option10_5.Size = New System.Drawing.Size(65, 18)
        Me._Option10_5.TabIndex = 50
        Me._Option10_5.TabStop = True
        Me._Option10_5.Text = "全ｃｈ"
        Me.ToolTip1.SetToolTip(Me._Option10_5, "一定間隔ごとに波形データを測定器のＦＤに出力します")
        Me._Option10_5.UseVisualStyleBackColor = False
        '
        '_Option10_4
        '
        Me._Option10_4.BackColor = System.Drawing.SystemColors.Control
        Me._Option10_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option10_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Option10_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option10.SetIndex(Me._Option10_4, CType(4, Short))
        Me._Option10_4.Location = New System.Drawing.Point(8, 100)
        Me._Option10_4.Name = "_Option10_4"
        Me._Option10_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option10_4.Size = New System.Drawing.Size(65, 18)
        Me._Option10_4.TabIndex = 49
        Me._Option10_4.TabStop = True
        Me._Option10_4.Text = "電流２"
        Me.ToolTip1.SetToolTip(Me._Option10_4, "一定間隔ごとに波形データを測定器のＦＤに出力します")
        Me._Option10_4.UseVisualStyleBackColor = False
        '
        '_Option10_3
        '
        Me._Option10_3.BackColor = System.Drawing.SystemColors.Control
        Me._Option10_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option10_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Option10_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option10.SetIndex(Me._Option10_3, CType(3, Short))
        Me._Option10_3.Location = New System.Drawing.Point(8, 80)
        Me._Option10_3.Name = "_Option10_3"
        Me._Option10_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option10_3.Size = New System.Drawing.Size(65, 18)
        Me._Option10_3.TabIndex = 48
        Me._Option10_3.TabStop = True
        Me._Option10_3.Text = "電流１"
        Me.ToolTip1.SetToolTip(Me._Option10_3, "一定間隔ごとに波形データを測定器のＦＤに出力します")
        Me._Option10_3.UseVisualStyleBackColor = False
        '
        '_Option10_2
        '
        Me._Option10_2.BackColor = System.Drawing.SystemColors.Control
        Me._Option10_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option10_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Option10_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option10.SetIndex(Me._Option10_2, CType(2, Short))
        Me._Option10_2.Location = New System.Drawing.Point(8, 60)
        Me._Option10_2.Name = "_Option10_2"
        Me._Option10_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option10_2.Size = New System.Drawing.Size(65, 18)
        Me._Option10_2.TabIndex = 47
        Me._Option10_2.TabStop = True
        Me._Option10_2.Text = "電圧２"
        Me.ToolTip1.SetToolTip(Me._Option10_2, "一定間隔ごとに波形データを測定器のＦＤに出力します")
        Me._Option10_2.UseVisualStyleBackColor = False
        '
        '_Option10_1
        '
        Me._Option10_1.BackColor = System.Drawing.SystemColors.Control
        Me._Option10_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option10_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Option10_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option10.SetIndex(Me._Option10_1, CType(1, Short))
        Me._Option10_1.Location = New System.Drawing.Point(8, 39)
        Me._Option10_1.Name = "_Option10_1"
        Me._Option10_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option10_1.Size = New System.Drawing.Size(65, 18)
        Me._Option10_1.TabIndex = 46
        Me._Option10_1.TabStop = True
        Me._Option10_1.Text = "電圧１"
        Me.ToolTip1.SetToolTip(Me._Option10_1, "一定間隔ごとに波形データを測定器のＦＤに出力します")
        Me._Option10_1.UseVisualStyleBackColor = False
        '
        '_Option10_0
        '
        Me._Option10_0.BackColor = System.Drawing.SystemColors.Control
        Me._Option10_0.Checked = True
        Me._Option10_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option10_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Option10_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option10.SetIndex(Me._Option10_0, CType(0, Short))
        Me._Option10_0.Location = New System.Drawing.Point(8, 15)
        Me._Option10_0.Name = "_Option10_0"
        Me._Option10_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option10_0.Size = New System.Drawing.Size(73, 19)
        Me._Option10_0.TabIndex = 45
        Me._Option10_0.TabStop = True
        Me._Option10_0.Text = "しない"
        Me._Option10_0.UseVisualStyleBackColor = False
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Enabled = False
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(72, 164)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(17, 17)
        Me.Label16.TabIndex = 54
        Me.Label16.Text = "分"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Enabled = False
        Me.Label15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label15.Location = New System.Drawing.Point(8, 140)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(65, 17)
        Me.Label15.TabIndex = 52
        Me.Label15.Text = "保存間隔"
        '
        '_Option9_4
        '
        Me._Option9_4.BackColor = System.Drawing.SystemColors.Control
        Me._Option9_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option9_4.Enabled = False
        Me._Option9_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option9.SetIndex(Me._Option9_4, CType(4, Short))
        Me._Option9_4.Location = New System.Drawing.Point(4, 100)
        Me._Option9_4.Name = "_Option9_4"
        Me._Option9_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option9_4.Size = New System.Drawing.Size(65, 18)
        Me._Option9_4.TabIndex = 41
        Me._Option9_4.TabStop = True
        Me._Option9_4.Text = "+９０"
        Me.ToolTip1.SetToolTip(Me._Option9_4, "線間電圧に対する測定電流の位相差を指定します。")
        Me._Option9_4.UseVisualStyleBackColor = False
        '
        '_Option9_3
        '
        Me._Option9_3.BackColor = System.Drawing.SystemColors.Control
        Me._Option9_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option9_3.Enabled = False
        Me._Option9_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option9.SetIndex(Me._Option9_3, CType(3, Short))
        Me._Option9_3.Location = New System.Drawing.Point(4, 80)
        Me._Option9_3.Name = "_Option9_3"
        Me._Option9_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option9_3.Size = New System.Drawing.Size(65, 18)
        Me._Option9_3.TabIndex = 40
        Me._Option9_3.TabStop = True
        Me._Option9_3.Text = "+３０"
        Me.ToolTip1.SetToolTip(Me._Option9_3, "線間電圧に対する測定電流の位相差を指定します。")
        Me._Option9_3.UseVisualStyleBackColor = False
        '
        '_Option9_2
        '
        Me._Option9_2.BackColor = System.Drawing.SystemColors.Control
        Me._Option9_2.Checked = True
        Me._Option9_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option9_2.Enabled = False
        Me._Option9_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option9.SetIndex(Me._Option9_2, CType(2, Short))
        Me._Option9_2.Location = New System.Drawing.Point(4, 60)
        Me._Option9_2.Name = "_Option9_2"
        Me._Option9_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option9_2.Size = New System.Drawing.Size(57, 18)
        Me._Option9_2.TabIndex = 39
        Me._Option9_2.TabStop = True
        Me._Option9_2.Text = "　０"
        Me.ToolTip1.SetToolTip(Me._Option9_2, "線間電圧に対する測定電流の位相差を指定します。")
        Me._Option9_2.UseVisualStyleBackColor = False
        '
        '_Option9_1
        '
        Me._Option9_1.BackColor = System.Drawing.SystemColors.Control
        Me._Option9_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option9_1.Enabled = False
        Me._Option9_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option9.SetIndex(Me._Option9_1, CType(1, Short))
        Me._Option9_1.Location = New System.Drawing.Point(4, 40)
        Me._Option9_1.Name = "_Option9_1"
        Me._Option9_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option9_1.Size = New System.Drawing.Size(65, 18)
        Me._Option9_1.TabIndex = 38
        Me._Option9_1.TabStop = True
        Me._Option9_1.Text = "-３０"
        Me.ToolTip1.SetToolTip(Me._Option9_1, "線間電圧に対する測定電流の位相差を指定します。")
        Me._Option9_1.UseVisualStyleBackColor = False
        '
        '_Option9_0
        '
        Me._Option9_0.BackColor = System.Drawing.SystemColors.Control
        Me._Option9_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option9_0.Enabled = False
        Me._Option9_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option9.SetIndex(Me._Option9_0, CType(0, Short))
        Me._Option9_0.Location = New System.Drawing.Point(4, 20)
        Me._Option9_0.Name = "_Option9_0"
        Me._Option9_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option9_0.Size = New System.Drawing.Size(65, 18)
        Me._Option9_0.TabIndex = 37
        Me._Option9_0.TabStop = True
        Me._Option9_0.Text = "-９０"
        Me.ToolTip1.SetToolTip(Me._Option9_0, "線間電圧に対する測定電流の位相差を指定します。")
        Me._Option9_0.UseVisualStyleBackColor = False
        '
        '_Option8_4
        '
        Me._Option8_4.BackColor = System.Drawing.SystemColors.Control
        Me._Option8_4.Checked = True
        Me._Option8_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option8_4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Option8_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option8.SetIndex(Me._Option8_4, CType(4, Short))
        Me._Option8_4.Location = New System.Drawing.Point(4, 118)
        Me._Option8_4.Name = "_Option8_4"
        Me._Option8_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option8_4.Size = New System.Drawing.Size(105, 32)
        Me._Option8_4.TabIndex = 114
        Me._Option8_4.TabStop = True
        Me._Option8_4.Text = "高次(256次)調波+重畳位相"
        Me.ToolTip1.SetToolTip(Me._Option8_4, "偶数時も含み256次までの測定を行います。")
        Me._Option8_4.UseVisualStyleBackColor = False
        '
        '_Option8_3
        '
        Me._Option8_3.BackColor = System.Drawing.SystemColors.Control
        Me._Option8_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option8_3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Option8_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option8.SetIndex(Me._Option8_3, CType(3, Short))
        Me._Option8_3.Location = New System.Drawing.Point(4, 82)
        Me._Option8_3.Name = "_Option8_3"
        Me._Option8_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option8_3.Size = New System.Drawing.Size(97, 35)
        Me._Option8_3.TabIndex = 113
        Me._Option8_3.TabStop = True
        Me._Option8_3.Text = "重畳角･不平衡保存"
        Me.ToolTip1.SetToolTip(Me._Option8_3, "基本波に対して各次調波の重畳する位相差と相別の実行値を保存します。")
        Me._Option8_3.UseVisualStyleBackColor = False
        '
        '_Option8_2
        '
        Me._Option8_2.BackColor = System.Drawing.SystemColors.Control
        Me._Option8_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option8_2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Option8_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option8.SetIndex(Me._Option8_2, CType(2, Short))
        Me._Option8_2.Location = New System.Drawing.Point(4, 64)
        Me._Option8_2.Name = "_Option8_2"
        Me._Option8_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option8_2.Size = New System.Drawing.Size(101, 18)
        Me._Option8_2.TabIndex = 95
        Me._Option8_2.TabStop = True
        Me._Option8_2.Text = "三相不平衡"
        Me.ToolTip1.SetToolTip(Me._Option8_2, "相別の実行値を保存します")
        Me._Option8_2.UseVisualStyleBackColor = False
        '
        '_Option8_1
        '
        Me._Option8_1.BackColor = System.Drawing.SystemColors.Control
        Me._Option8_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option8_1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Option8_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option8.SetIndex(Me._Option8_1, CType(1, Short))
        Me._Option8_1.Location = New System.Drawing.Point(4, 40)
        Me._Option8_1.Name = "_Option8_1"
        Me._Option8_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option8_1.Size = New System.Drawing.Size(97, 20)
        Me._Option8_1.TabIndex = 35
        Me._Option8_1.TabStop = True
        Me._Option8_1.Text = "重畳角保存"
        Me.ToolTip1.SetToolTip(Me._Option8_1, "基本波に対して各次調波の重畳する位相差を保存します。")
        Me._Option8_1.UseVisualStyleBackColor = False
        '
        '_Option7_3
        '
        Me._Option7_3.BackColor = System.Drawing.SystemColors.Control
        Me._Option7_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option7_3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Option7_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option7.SetIndex(Me._Option7_3, CType(3, Short))
        Me._Option7_3.Location = New System.Drawing.Point(8, 76)
        Me._Option7_3.Name = "_Option7_3"
        Me._Option7_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option7_3.Size = New System.Drawing.Size(101, 19)
        Me._Option7_3.TabIndex = 32
        Me._Option7_3.TabStop = True
        Me._Option7_3.Text = "電流歪最大"
        Me.ToolTip1.SetToolTip(Me._Option7_3, "保存間隔内でｻﾝﾌﾟﾘﾝｸﾞされたデータの内、電流歪みが最大となったときの値を保存します")
        Me._Option7_3.UseVisualStyleBackColor = False
        '
        '_Option7_2
        '
        Me._Option7_2.BackColor = System.Drawing.SystemColors.Control
        Me._Option7_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option7_2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Option7_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option7.SetIndex(Me._Option7_2, CType(2, Short))
        Me._Option7_2.Location = New System.Drawing.Point(8, 56)
        Me._Option7_2.Name = "_Option7_2"
        Me._Option7_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option7_2.Size = New System.Drawing.Size(101, 19)
        Me._Option7_2.TabIndex = 31
        Me._Option7_2.TabStop = True
        Me._Option7_2.Text = "電圧歪最大"
        Me.ToolTip1.SetToolTip(Me._Option7_2, "保存間隔内でｻﾝﾌﾟﾘﾝｸﾞされたデータの内、電圧歪みが最大となったときの値を保存します")
        Me._Option7_2.UseVisualStyleBackColor = False
        '
        '_Option7_1
        '
        Me._Option7_1.BackColor = System.Drawing.SystemColors.Control
        Me._Option7_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option7_1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Option7_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option7.SetIndex(Me._Option7_1, CType(1, Short))
        Me._Option7_1.Location = New System.Drawing.Point(8, 36)
        Me._Option7_1.Name = "_Option7_1"
        Me._Option7_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option7_1.Size = New System.Drawing.Size(81, 19)
        Me._Option7_1.TabIndex = 30
        Me._Option7_1.TabStop = True
        Me._Option7_1.Text = "瞬時値"
        Me.ToolTip1.SetToolTip(Me._Option7_1, "保存間隔で指定された時間にｻﾝﾌﾟﾘﾝｸﾞされたデータを保存します")
        Me._Option7_1.UseVisualStyleBackColor = False
        '
        '_Option7_0
        '
        Me._Option7_0.BackColor = System.Drawing.SystemColors.Control
        Me._Option7_0.Checked = True
        Me._Option7_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option7_0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Option7_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option7.SetIndex(Me._Option7_0, CType(0, Short))
        Me._Option7_0.Location = New System.Drawing.Point(8, 16)
        Me._Option7_0.Name = "_Option7_0"
        Me._Option7_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option7_0.Size = New System.Drawing.Size(81, 19)
        Me._Option7_0.TabIndex = 29
        Me._Option7_0.TabStop = True
        Me._Option7_0.Text = "平均値"
        Me.ToolTip1.SetToolTip(Me._Option7_0, "保存間隔内にｻﾝﾌﾟﾘﾝｸﾞされたデータを平均化して保存します")
        Me._Option7_0.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me._Option1_2)
        Me.Frame1.Controls.Add(Me._Option1_1)
        Me.Frame1.Controls.Add(Me._Option1_0)
        Me.Frame1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(108, 2)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(78, 65)
        Me.Frame1.TabIndex = 5
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "ｻﾝﾌﾟﾘﾝｸﾞ数"
        Me.ToolTip1.SetToolTip(Me.Frame1, "サンプリング数が多いほど精度が上がります")
        '
        '_Option1_2
        '
        Me._Option1_2.BackColor = System.Drawing.SystemColors.Control
        Me._Option1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option1_2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Option1_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option1.SetIndex(Me._Option1_2, CType(2, Short))
        Me._Option1_2.Location = New System.Drawing.Point(12, 48)
        Me._Option1_2.Name = "_Option1_2"
        Me._Option1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option1_2.Size = New System.Drawing.Size(53, 14)
        Me._Option1_2.TabIndex = 101
        Me._Option1_2.TabStop = True
        Me._Option1_2.Text = "1024"
        Me._Option1_2.UseVisualStyleBackColor = False
        '
        '_Option1_1
        '
        Me._Option1_1.BackColor = System.Drawing.SystemColors.Control
        Me._Option1_1.Checked = True
        Me._Option1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option1_1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Option1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option1.SetIndex(Me._Option1_1, CType(1, Short))
        Me._Option1_1.Location = New System.Drawing.Point(12, 32)
        Me._Option1_1.Name = "_Option1_1"
        Me._Option1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option1_1.Size = New System.Drawing.Size(53, 15)
        Me._Option1_1.TabIndex = 7
        Me._Option1_1.TabStop = True
        Me._Option1_1.Text = "512"
        Me._Option1_1.UseVisualStyleBackColor = False
        '
        '_Option1_0
        '
        Me._Option1_0.BackColor = System.Drawing.SystemColors.Control
        Me._Option1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option1_0.Enabled = False
        Me._Option1_0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Option1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option1.SetIndex(Me._Option1_0, CType(0, Short))
        Me._Option1_0.Location = New System.Drawing.Point(12, 16)
        Me._Option1_0.Name = "_Option1_0"
        Me._Option1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option1_0.Size = New System.Drawing.Size(53, 15)
        Me._Option1_0.TabIndex = 6
        Me._Option1_0.TabStop = True
        Me._Option1_0.Text = "256"
        Me._Option1_0.UseVisualStyleBackColor = False
        '
        '_Option2_4
        '
        Me._Option2_4.BackColor = System.Drawing.SystemColors.Control
        Me._Option2_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option2_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Option2_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option2.SetIndex(Me._Option2_4, CType(4, Short))
        Me._Option2_4.Location = New System.Drawing.Point(8, 88)
        Me._Option2_4.Name = "_Option2_4"
        Me._Option2_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option2_4.Size = New System.Drawing.Size(81, 18)
        Me._Option2_4.TabIndex = 161
        Me._Option2_4.TabStop = True
        Me._Option2_4.Text = "三相３Ｍ"
        Me.ToolTip1.SetToolTip(Me._Option2_4, "三相の各相別に出力ファイルが作られる最も高精度の測定法です")
        Me._Option2_4.UseVisualStyleBackColor = False
        '
        '_Option2_3
        '
        Me._Option2_3.BackColor = System.Drawing.SystemColors.Control
        Me._Option2_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option2_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Option2_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option2.SetIndex(Me._Option2_3, CType(3, Short))
        Me._Option2_3.Location = New System.Drawing.Point(8, 72)
        Me._Option2_3.Name = "_Option2_3"
        Me._Option2_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option2_3.Size = New System.Drawing.Size(81, 18)
        Me._Option2_3.TabIndex = 4
        Me._Option2_3.TabStop = True
        Me._Option2_3.Text = "三相１Ｍ"
        Me.ToolTip1.SetToolTip(Me._Option2_3, "三相の内どれか１相のみで計測する簡易測定法です")
        Me._Option2_3.UseVisualStyleBackColor = False
        '
        '_Option2_2
        '
        Me._Option2_2.BackColor = System.Drawing.SystemColors.Control
        Me._Option2_2.Checked = True
        Me._Option2_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option2_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Option2_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option2.SetIndex(Me._Option2_2, CType(2, Short))
        Me._Option2_2.Location = New System.Drawing.Point(8, 54)
        Me._Option2_2.Name = "_Option2_2"
        Me._Option2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option2_2.Size = New System.Drawing.Size(81, 18)
        Me._Option2_2.TabIndex = 3
        Me._Option2_2.TabStop = True
        Me._Option2_2.Text = "三相２Ｍ"
        Me.ToolTip1.SetToolTip(Me._Option2_2, "三相回路を２電力計法で測定します。ただし、内部では３相とも演算により計測しています。")
        Me._Option2_2.UseVisualStyleBackColor = False
        '
        '_Text10_8
        '
        Me._Text10_8.AcceptsReturn = True
        Me._Text10_8.BackColor = System.Drawing.SystemColors.Window
        Me._Text10_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text10_8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Text10_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text10.SetIndex(Me._Text10_8, CType(8, Short))
        Me._Text10_8.Location = New System.Drawing.Point(52, 172)
        Me._Text10_8.MaxLength = 0
        Me._Text10_8.Name = "_Text10_8"
        Me._Text10_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text10_8.Size = New System.Drawing.Size(37, 19)
        Me._Text10_8.TabIndex = 152
        Me._Text10_8.Text = "1"
        Me._Text10_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me._Text10_8, "1次電流／2次電流")
        '
        '_Text11_8
        '
        Me._Text11_8.AcceptsReturn = True
        Me._Text11_8.BackColor = System.Drawing.SystemColors.Window
        Me._Text11_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text11_8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Text11_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text11.SetIndex(Me._Text11_8, CType(8, Short))
        Me._Text11_8.Location = New System.Drawing.Point(100, 172)
        Me._Text11_8.MaxLength = 0
        Me._Text11_8.Name = "_Text11_8"
        Me._Text11_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text11_8.Size = New System.Drawing.Size(49, 19)
        Me._Text11_8.TabIndex = 151
        Me._Text11_8.Text = "2"
        Me._Text11_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me._Text11_8, "レンジ設定値に対する出力電圧は0.2Vで計算します")
        '
        '_Text10_7
        '
        Me._Text10_7.AcceptsReturn = True
        Me._Text10_7.BackColor = System.Drawing.SystemColors.Window
        Me._Text10_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text10_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Text10_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text10.SetIndex(Me._Text10_7, CType(7, Short))
        Me._Text10_7.Location = New System.Drawing.Point(52, 156)
        Me._Text10_7.MaxLength = 0
        Me._Text10_7.Name = "_Text10_7"
        Me._Text10_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text10_7.Size = New System.Drawing.Size(37, 19)
        Me._Text10_7.TabIndex = 149
        Me._Text10_7.Text = "1"
        Me._Text10_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me._Text10_7, "1次電流／2次電流")
        '
        '_Text11_7
        '
        Me._Text11_7.AcceptsReturn = True
        Me._Text11_7.BackColor = System.Drawing.SystemColors.Window
        Me._Text11_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text11_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Text11_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text11.SetIndex(Me._Text11_7, CType(7, Short))
        Me._Text11_7.Location = New System.Drawing.Point(100, 156)
        Me._Text11_7.MaxLength = 0
        Me._Text11_7.Name = "_Text11_7"
        Me._Text11_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text11_7.Size = New System.Drawing.Size(49, 19)
        Me._Text11_7.TabIndex = 148
        Me._Text11_7.Text = "2"
        Me._Text11_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me._Text11_7, "レンジ設定値に対する出力電圧は0.2Vで計算します")
        '
        '_Text11_6
        '
        Me._Text11_6.AcceptsReturn = True
        Me._Text11_6.BackColor = System.Drawing.SystemColors.Window
        Me._Text11_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text11_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Text11_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text11.SetIndex(Me._Text11_6, CType(6, Short))
        Me._Text11_6.Location = New System.Drawing.Point(100, 140)
        Me._Text11_6.MaxLength = 0
        Me._Text11_6.Name = "_Text11_6"
        Me._Text11_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text11_6.Size = New System.Drawing.Size(49, 19)
        Me._Text11_6.TabIndex = 145
        Me._Text11_6.Text = "2"
        Me._Text11_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me._Text11_6, "レンジ設定値に対する出力電圧は0.2Vで計算します")
        '
        '_Text10_6
        '
        Me._Text10_6.AcceptsReturn = True
        Me._Text10_6.BackColor = System.Drawing.SystemColors.Window
        Me._Text10_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text10_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Text10_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text10.SetIndex(Me._Text10_6, CType(6, Short))
        Me._Text10_6.Location = New System.Drawing.Point(52, 140)
        Me._Text10_6.MaxLength = 0
        Me._Text10_6.Name = "_Text10_6"
        Me._Text10_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text10_6.Size = New System.Drawing.Size(37, 19)
        Me._Text10_6.TabIndex = 144
        Me._Text10_6.Text = "1"
        Me._Text10_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me._Text10_6, "1次電流／2次電流")
        '
        '_Text11_5
        '
        Me._Text11_5.AcceptsReturn = True
        Me._Text11_5.BackColor = System.Drawing.SystemColors.Window
        Me._Text11_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text11_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Text11_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text11.SetIndex(Me._Text11_5, CType(5, Short))
        Me._Text11_5.Location = New System.Drawing.Point(100, 124)
        Me._Text11_5.MaxLength = 0
        Me._Text11_5.Name = "_Text11_5"
        Me._Text11_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text11_5.Size = New System.Drawing.Size(49, 19)
        Me._Text11_5.TabIndex = 142
        Me._Text11_5.Text = "2"
        Me._Text11_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me._Text11_5, "レンジ設定値に対する出力電圧は0.2Vで計算します")
        '
        '_Text10_5
        '
        Me._Text10_5.AcceptsReturn = True
        Me._Text10_5.BackColor = System.Drawing.SystemColors.Window
        Me._Text10_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text10_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Text10_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text10.SetIndex(Me._Text10_5, CType(5, Short))
        Me._Text10_5.Location = New System.Drawing.Point(52, 124)
        Me._Text10_5.MaxLength = 0
        Me._Text10_5.Name = "_Text10_5"
        Me._Text10_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text10_5.Size = New System.Drawing.Size(37, 19)
        Me._Text10_5.TabIndex = 141
        Me._Text10_5.Text = "1"
        Me._Text10_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me._Text10_5, "1次電流／2次電流")
        '
        '_Text11_4
        '
        Me._Text11_4.AcceptsReturn = True
        Me._Text11_4.BackColor = System.Drawing.SystemColors.Window
        Me._Text11_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text11_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Text11_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text11.SetIndex(Me._Text11_4, CType(4, Short))
        Me._Text11_4.Location = New System.Drawing.Point(100, 108)
        Me._Text11_4.MaxLength = 0
        Me._Text11_4.Name = "_Text11_4"
        Me._Text11_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text11_4.Size = New System.Drawing.Size(49, 19)
        Me._Text11_4.TabIndex = 139
        Me._Text11_4.Text = "2"
        Me._Text11_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me._Text11_4, "レンジ設定値に対する出力電圧は0.2Vで計算します")
        '
        '_Text10_4
        '
        Me._Text10_4.AcceptsReturn = True
        Me._Text10_4.BackColor = System.Drawing.SystemColors.Window
        Me._Text10_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text10_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Text10_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text10.SetIndex(Me._Text10_4, CType(4, Short))
        Me._Text10_4.Location = New System.Drawing.Point(52, 108)
        Me._Text10_4.MaxLength = 0
        Me._Text10_4.Name = "_Text10_4"
        Me._Text10_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text10_4.Size = New System.Drawing.Size(37, 19)
        Me._Text10_4.TabIndex = 138
        Me._Text10_4.Text = "1"
        Me._Text10_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me._Text10_4, "1次電流／2次電流")
        '
        '_Text11_3
        '
        Me._Text11_3.AcceptsReturn = True
        Me._Text11_3.BackColor = System.Drawing.SystemColors.Window
        Me._Text11_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text11_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Text11_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text11.SetIndex(Me._Text11_3, CType(3, Short))
        Me._Text11_3.Location = New System.Drawing.Point(100, 92)
        Me._Text11_3.MaxLength = 0
        Me._Text11_3.Name = "_Text11_3"
        Me._Text11_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text11_3.Size = New System.Drawing.Size(49, 19)
        Me._Text11_3.TabIndex = 136
        Me._Text11_3.Text = "2"
        Me._Text11_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me._Text11_3, "レンジ設定値に対する出力電圧は0.2Vで計算します")
        '
        '_Text10_3
        '
        Me._Text10_3.AcceptsReturn = True
        Me._Text10_3.BackColor = System.Drawing.SystemColors.Window
        Me._Text10_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text10_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Text10_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text10.SetIndex(Me._Text10_3, CType(3, Short))
        Me._Text10_3.Location = New System.Drawing.Point(52, 92)
        Me._Text10_3.MaxLength = 0
        Me._Text10_3.Name = "_Text10_3"
        Me._Text10_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text10_3.Size = New System.Drawing.Size(37, 19)
        Me._Text10_3.TabIndex = 135
        Me._Text10_3.Text = "1"
        Me._Text10_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me._Text10_3, "1次電流／2次電流")
        '
        '_Text11_2
        '
        Me._Text11_2.AcceptsReturn = True
        Me._Text11_2.BackColor = System.Drawing.SystemColors.Window
        Me._Text11_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text11_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Text11_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text11.SetIndex(Me._Text11_2, CType(2, Short))
        Me._Text11_2.Location = New System.Drawing.Point(100, 76)
        Me._Text11_2.MaxLength = 0
        Me._Text11_2.Name = "_Text11_2"
        Me._Text11_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text11_2.Size = New System.Drawing.Size(49, 19)
        Me._Text11_2.TabIndex = 133
        Me._Text11_2.Text = "2"
        Me._Text11_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me._Text11_2, "レンジ設定値に対する出力電圧は0.2Vで計算します")
        '
        '_Text10_2
        '
        Me._Text10_2.AcceptsReturn = True
        Me._Text10_2.BackColor = System.Drawing.SystemColors.Window
        Me._Text10_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text10_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Text10_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text10.SetIndex(Me._Text10_2, CType(2, Short))
        Me._Text10_2.Location = New System.Drawing.Point(52, 76)
        Me._Text10_2.MaxLength = 0
        Me._Text10_2.Name = "_Text10_2"
        Me._Text10_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text10_2.Size = New System.Drawing.Size(37, 19)
        Me._Text10_2.TabIndex = 132
        Me._Text10_2.Text = "1"
        Me._Text10_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me._Text10_2, "1次電流／2次電流")
        '
        '_Text11_1
        '
        Me._Text11_1.AcceptsReturn = True
        Me._Text11_1.BackColor = System.Drawing.SystemColors.Window
        Me._Text11_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text11_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Text11_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text11.SetIndex(Me._Text11_1, CType(1, Short))
        Me._Text11_1.Location = New System.Drawing.Point(100, 60)
        Me._Text11_1.MaxLength = 0
        Me._Text11_1.Name = "_Text11_1"
        Me._Text11_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text11_1.Size = New System.Drawing.Size(49, 19)
        Me._Text11_1.TabIndex = 130
        Me._Text11_1.Text = "2"
        Me._Text11_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me._Text11_1, "レンジ設定値に対する出力電圧は0.2Vで計算します")
        '
        '_Text10_1
        '
        Me._Text10_1.AcceptsReturn = True
        Me._Text10_1.BackColor = System.Drawing.SystemColors.Window
        Me._Text10_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text10_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Text10_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text10.SetIndex(Me._Text10_1, CType(1, Short))
        Me._Text10_1.Location = New System.Drawing.Point(52, 60)
        Me._Text10_1.MaxLength = 0
        Me._Text10_1.Name = "_Text10_1"
        Me._Text10_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text10_1.Size = New System.Drawing.Size(37, 19)
        Me._Text10_1.TabIndex = 129
        Me._Text10_1.Text = "1"
        Me._Text10_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me._Text10_1, "1次電流／2次電流")
        '
        '_Text11_0
        '
        Me._Text11_0.AcceptsReturn = True
        Me._Text11_0.BackColor = System.Drawing.SystemColors.Window
        Me._Text11_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text11_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Text11_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text11.SetIndex(Me._Text11_0, CType(0, Short))
        Me._Text11_0.Location = New System.Drawing.Point(100, 44)
        Me._Text11_0.MaxLength = 0
        Me._Text11_0.Name = "_Text11_0"
        Me._Text11_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text11_0.Size = New System.Drawing.Size(49, 19)
        Me._Text11_0.TabIndex = 127
        Me._Text11_0.Text = "2"
        Me._Text11_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me._Text11_0, "レンジ設定値に対する出力電圧は0.2Vで計算します")
        '
        '_Text10_0
        '
        Me._Text10_0.AcceptsReturn = True
        Me._Text10_0.BackColor = System.Drawing.SystemColors.Window
        Me._Text10_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text10_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Text10_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text10.SetIndex(Me._Text10_0, CType(0, Short))
        Me._Text10_0.Location = New System.Drawing.Point(52, 44)
        Me._Text10_0.MaxLength = 0
        Me._Text10_0.Name = "_Text10_0"
        Me._Text10_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text10_0.Size = New System.Drawing.Size(37, 19)
        Me._Text10_0.TabIndex = 126
        Me._Text10_0.Text = "1"
        Me._Text10_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me._Text10_0, "1次電流／2次電流")
        '
        '_Text2_1
        '
        Me._Text2_1.AcceptsReturn = True
        Me._Text2_1.BackColor = System.Drawing.SystemColors.Window
        Me._Text2_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text2_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Text2_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Text2_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.Text2.SetIndex(Me._Text2_1, CType(1, Short))
        Me._Text2_1.Location = New System.Drawing.Point(92, 12)
        Me._Text2_1.MaxLength = 0
        Me._Text2_1.Name = "_Text2_1"
        Me._Text2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text2_1.Size = New System.Drawing.Size(41, 20)
        Me._Text2_1.TabIndex = 120
        Me._Text2_1.Text = "60"
        Me._Text2_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me._Text2_1, "1次電圧／2次電圧")
        '
        '_Text1_1
        '
        Me._Text1_1.AcceptsReturn = True
        Me._Text1_1.BackColor = System.Drawing.SystemColors.Window
        Me._Text1_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text1_1.Enabled = False
        Me._Text1_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Text1_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.Text1.SetIndex(Me._Text1_1, CType(1, Short))
        Me._Text1_1.Location = New System.Drawing.Point(88, 68)
        Me._Text1_1.MaxLength = 0
        Me._Text1_1.Name = "_Text1_1"
        Me._Text1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text1_1.Size = New System.Drawing.Size(41, 22)
        Me._Text1_1.TabIndex = 99
        Me._Text1_1.Text = "2"
        Me._Text1_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me._Text1_1, "レンジ設定値に対する出力電圧は0.2Vで計算します")
        '
        'Text3
        '
        Me.Text3.AcceptsReturn = True
        Me.Text3.BackColor = System.Drawing.SystemColors.Window
        Me.Text3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.Text3.Location = New System.Drawing.Point(88, 124)
        Me.Text3.MaxLength = 0
        Me.Text3.Name = "Text3"
        Me.Text3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text3.Size = New System.Drawing.Size(41, 22)
        Me.Text3.TabIndex = 63
        Me.Text3.Text = "1"
        Me.Text3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.Text3, "1次電流／2次電流")
        '
        '_Text2_0
        '
        Me._Text2_0.AcceptsReturn = True
        Me._Text2_0.BackColor = System.Drawing.SystemColors.Window
        Me._Text2_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text2_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Text2_0.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.Text2.SetIndex(Me._Text2_0, CType(0, Short))
        Me._Text2_0.Location = New System.Drawing.Point(88, 96)
        Me._Text2_0.MaxLength = 0
        Me._Text2_0.Name = "_Text2_0"
        Me._Text2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text2_0.Size = New System.Drawing.Size(41, 22)
        Me._Text2_0.TabIndex = 60
        Me._Text2_0.Text = "60"
        Me._Text2_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me._Text2_0, "1次電圧／2次電圧")
        '
        '_Text1_0
        '
        Me._Text1_0.AcceptsReturn = True
        Me._Text1_0.BackColor = System.Drawing.SystemColors.Window
        Me._Text1_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text1_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Text1_0.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.Text1.SetIndex(Me._Text1_0, CType(0, Short))
        Me._Text1_0.Location = New System.Drawing.Point(88, 40)
        Me._Text1_0.MaxLength = 0
        Me._Text1_0.Name = "_Text1_0"
        Me._Text1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text1_0.Size = New System.Drawing.Size(41, 22)
        Me._Text1_0.TabIndex = 57
        Me._Text1_0.Text = "0.1"
        Me._Text1_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me._Text1_0, "出力電圧／入力電流")
        '
        'Check1
        '
        Me.Check1.BackColor = System.Drawing.SystemColors.Control
        Me.Check1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check1.Location = New System.Drawing.Point(28, 428)
        Me.Check1.Name = "Check1"
        Me.Check1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check1.Size = New System.Drawing.Size(281, 25)
        Me.Check1.TabIndex = 160
        Me.Check1.Text = "波形データを同一フォルダに保存"
        Me.Check1.UseVisualStyleBackColor = False
        '
        'Command10
        '
        Me.Command10.BackColor = System.Drawing.SystemColors.Control
        Me.Command10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command10.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Command10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command10.Location = New System.Drawing.Point(604, 402)
        Me.Command10.Name = "Command10"
        Me.Command10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command10.Size = New System.Drawing.Size(25, 25)
        Me.Command10.TabIndex = 159
        Me.Command10.Text = ".."
        Me.Command10.UseVisualStyleBackColor = False
        '
        'Frame15
        '
        Me.Frame15.BackColor = System.Drawing.SystemColors.Control
        Me.Frame15.Controls.Add(Me._Label23_8)
        Me.Frame15.Controls.Add(Me._Label23_7)
        Me.Frame15.Controls.Add(Me._Label23_6)
        Me.Frame15.Controls.Add(Me._Label23_5)
        Me.Frame15.Controls.Add(Me._Label23_4)
        Me.Frame15.Controls.Add(Me._Label23_3)
        Me.Frame15.Controls.Add(Me._Label23_2)
        Me.Frame15.Controls.Add(Me._Label23_1)
        Me.Frame15.Controls.Add(Me._Label23_0)
        Me.Frame15.Controls.Add(Me._Label23_9)
        Me.Frame15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame15.Location = New System.Drawing.Point(188, 4)
        Me.Frame15.Name = "Frame15"
        Me.Frame15.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame15.Size = New System.Drawing.Size(269, 161)
        Me.Frame15.TabIndex = 102
        Me.Frame15.TabStop = False
        Me.Frame15.Text = "入力チャンネル設定"
        Me.Frame15.Visible = False
        '
        '_Label23_8
        '
        Me._Label23_8.AutoSize = True
        Me._Label23_8.BackColor = System.Drawing.Color.Transparent
        Me._Label23_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label23_8.Enabled = False
        Me._Label23_8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label23_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.SetIndex(Me._Label23_8, CType(8, Short))
        Me._Label23_8.Location = New System.Drawing.Point(8, 128)
        Me._Label23_8.Name = "_Label23_8"
        Me._Label23_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label23_8.Size = New System.Drawing.Size(266, 13)
        Me._Label23_8.TabIndex = 146
        Me._Label23_8.Text = "電流F8：R=ch9,T=ch10(ﾒﾓﾘｰﾊｲｺｰﾀﾞ2台目)"
        '
        '_Label23_7
        '
        Me._Label23_7.AutoSize = True
        Me._Label23_7.BackColor = System.Drawing.Color.Transparent
        Me._Label23_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label23_7.Enabled = False
        Me._Label23_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label23_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.SetIndex(Me._Label23_7, CType(7, Short))
        Me._Label23_7.Location = New System.Drawing.Point(8, 114)
        Me._Label23_7.Name = "_Label23_7"
        Me._Label23_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label23_7.Size = New System.Drawing.Size(259, 13)
        Me._Label23_7.TabIndex = 110
        Me._Label23_7.Text = "電流F7：R=ch7,T=ch8(ﾒﾓﾘｰﾊｲｺｰﾀﾞ2台目)"
        '
        '_Label23_6
        '
        Me._Label23_6.AutoSize = True
        Me._Label23_6.BackColor = System.Drawing.Color.Transparent
        Me._Label23_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label23_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label23_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.SetIndex(Me._Label23_6, CType(6, Short))
        Me._Label23_6.Location = New System.Drawing.Point(8, 100)
        Me._Label23_6.Name = "_Label23_6"
        Me._Label23_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label23_6.Size = New System.Drawing.Size(259, 13)
        Me._Label23_6.TabIndex = 109
        Me._Label23_6.Text = "電流F6：R=ch5,T=ch6(ﾒﾓﾘｰﾊｲｺｰﾀﾞ2台目)"
        '
        '_Label23_5
        '
        Me._Label23_5.AutoSize = True
        Me._Label23_5.BackColor = System.Drawing.Color.Transparent
        Me._Label23_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label23_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label23_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.SetIndex(Me._Label23_5, CType(5, Short))
        Me._Label23_5.Location = New System.Drawing.Point(8, 86)
        Me._Label23_5.Name = "_Label23_5"
        Me._Label23_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label23_5.Size = New System.Drawing.Size(259, 13)
        Me._Label23_5.TabIndex = 108
        Me._Label23_5.Text = "電流F5：R=ch3,T=ch4(ﾒﾓﾘｰﾊｲｺｰﾀﾞ2台目)"
        '
        '_Label23_4
        '
        Me._Label23_4.AutoSize = True
        Me._Label23_4.BackColor = System.Drawing.Color.Transparent
        Me._Label23_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label23_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label23_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.SetIndex(Me._Label23_4, CType(4, Short))
        Me._Label23_4.Location = New System.Drawing.Point(8, 72)
        Me._Label23_4.Name = "_Label23_4"
        Me._Label23_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label23_4.Size = New System.Drawing.Size(259, 13)
        Me._Label23_4.TabIndex = 107
        Me._Label23_4.Text = "電流F4：R=ch1,T=ch2(ﾒﾓﾘｰﾊｲｺｰﾀﾞ2台目)"
        '
        '_Label23_3
        '
        Me._Label23_3.AutoSize = True
        Me._Label23_3.BackColor = System.Drawing.Color.Transparent
        Me._Label23_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label23_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label23_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.SetIndex(Me._Label23_3, CType(3, Short))
        Me._Label23_3.Location = New System.Drawing.Point(8, 58)
        Me._Label23_3.Name = "_Label23_3"
        Me._Label23_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label23_3.Size = New System.Drawing.Size(140, 13)
        Me._Label23_3.TabIndex = 106
        Me._Label23_3.Text = "電流F3：R=ch7,T=ch8"
        '
        '_Label23_2
        '
        Me._Label23_2.AutoSize = True
        Me._Label23_2.BackColor = System.Drawing.Color.Transparent
        Me._Label23_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label23_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label23_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.SetIndex(Me._Label23_2, CType(2, Short))
        Me._Label23_2.Location = New System.Drawing.Point(8, 44)
        Me._Label23_2.Name = "_Label23_2"
        Me._Label23_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label23_2.Size = New System.Drawing.Size(140, 13)
        Me._Label23_2.TabIndex = 105
        Me._Label23_2.Text = "電流F2：R=ch5,T=ch6"
        '
        '_Label23_1
        '
        Me._Label23_1.AutoSize = True
        Me._Label23_1.BackColor = System.Drawing.Color.Transparent
        Me._Label23_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label23_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label23_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.SetIndex(Me._Label23_1, CType(1, Short))
        Me._Label23_1.Location = New System.Drawing.Point(8, 30)
        Me._Label23_1.Name = "_Label23_1"
        Me._Label23_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label23_1.Size = New System.Drawing.Size(140, 13)
        Me._Label23_1.TabIndex = 104
        Me._Label23_1.Text = "電流F1：R=ch3,T=ch4"
        '
        '_Label23_0
        '
        Me._Label23_0.AutoSize = True
        Me._Label23_0.BackColor = System.Drawing.Color.Transparent
        Me._Label23_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label23_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label23_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.SetIndex(Me._Label23_0, CType(0, Short))
        Me._Label23_0.Location = New System.Drawing.Point(8, 16)
        Me._Label23_0.Name = "_Label23_0"
        Me._Label23_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label23_0.Size = New System.Drawing.Size(168, 13)
        Me._Label23_0.TabIndex = 103
        Me._Label23_0.Text = "電  圧：R-S=ch1,T-S=ch2"
        '
        '_Label23_9
        '
        Me._Label23_9.AutoSize = True
        Me._Label23_9.BackColor = System.Drawing.Color.Transparent
        Me._Label23_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label23_9.Enabled = False
        Me._Label23_9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label23_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.SetIndex(Me._Label23_9, CType(9, Short))
        Me._Label23_9.Location = New System.Drawing.Point(8, 142)
        Me._Label23_9.Name = "_Label23_9"
        Me._Label23_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label23_9.Size = New System.Drawing.Size(273, 13)
        Me._Label23_9.TabIndex = 147
        Me._Label23_9.Text = "電流F9：R=ch11,T=ch12(ﾒﾓﾘｰﾊｲｺｰﾀﾞ2台目)"
        '
        'Timer1
        '
        Me.Timer1.Interval = 5000
        '
        'Command5
        '
        Me.Command5.BackColor = System.Drawing.SystemColors.Control
        Me.Command5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command5.Location = New System.Drawing.Point(488, 432)
        Me.Command5.Name = "Command5"
        Me.Command5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command5.Size = New System.Drawing.Size(121, 33)
        Me.Command5.TabIndex = 92
        Me.Command5.Text = "終　　了"
        Me.Command5.UseVisualStyleBackColor = False
        '
        'Command4
        '
        Me.Command4.BackColor = System.Drawing.SystemColors.Control
        Me.Command4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command4.Enabled = False
        Me.Command4.Font = New System.Drawing.Font("ＭＳ ゴシック", 13.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Command4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command4.Location = New System.Drawing.Point(356, 432)
        Me.Command4.Name = "Command4"
        Me.Command4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command4.Size = New System.Drawing.Size(121, 32)
        Me.Command4.TabIndex = 91
        Me.Command4.Text = "測定開始"
        Me.Command4.UseVisualStyleBackColor = False
        '
        'Frame14
        '
        Me.Frame14.BackColor = System.Drawing.SystemColors.Control
        Me.Frame14.Controls.Add(Me.NumericUpDown2)
        Me.Frame14.Controls.Add(Me.Text9)
        Me.Frame14.Controls.Add(Me._Option11_1)
        Me.Frame14.Controls.Add(Me._Option11_0)
        Me.Frame14.Controls.Add(Me.Label22)
        Me.Frame14.Controls.Add(Me.Label21)
        Me.Frame14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame14.Location = New System.Drawing.Point(396, 332)
        Me.Frame14.Name = "Frame14"
        Me.Frame14.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame14.Size = New System.Drawing.Size(233, 65)
        Me.Frame14.TabIndex = 85
        Me.Frame14.TabStop = False
        Me.Frame14.Text = "オートプリント"
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown2.Location = New System.Drawing.Point(156, 32)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.NumericUpDown2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NumericUpDown2.Size = New System.Drawing.Size(46, 22)
        Me.NumericUpDown2.TabIndex = 91
        Me.NumericUpDown2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown2.Value = New Decimal(New Integer() {60, 0, 0, 0})
        '
        'Text9
        '
        Me.Text9.AcceptsReturn = True
        Me.Text9.BackColor = System.Drawing.SystemColors.Window
        Me.Text9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text9.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.Text9.Location = New System.Drawing.Point(146, 34)
        Me.Text9.MaxLength = 0
        Me.Text9.Name = "Text9"
        Me.Text9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text9.Size = New System.Drawing.Size(20, 22)
        Me.Text9.TabIndex = 89
        Me.Text9.Text = "60"
        Me.Text9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text9.Visible = False
        '
        '_Option11_1
        '
        Me._Option11_1.BackColor = System.Drawing.SystemColors.Control
        Me._Option11_1.Checked = True
        Me._Option11_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option11_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option11.SetIndex(Me._Option11_1, CType(1, Short))
        Me._Option11_1.Location = New System.Drawing.Point(8, 40)
        Me._Option11_1.Name = "_Option11_1"
        Me._Option11_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option11_1.Size = New System.Drawing.Size(105, 18)
        Me._Option11_1.TabIndex = 87
        Me._Option11_1.TabStop = True
        Me._Option11_1.Text = "出力しない"
        Me._Option11_1.UseVisualStyleBackColor = False
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.Enabled = False
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(208, 40)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(17, 17)
        Me.Label22.TabIndex = 90
        Me.Label22.Text = "分"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Enabled = False
        Me.Label21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label21.Location = New System.Drawing.Point(144, 12)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(65, 17)
        Me.Label21.TabIndex = 88
        Me.Label21.Text = "印刷間隔"
        '
        'Frame12
        '
        Me.Frame12.BackColor = System.Drawing.SystemColors.Control
        Me.Frame12.Controls.Add(Me.NumericUpDown3)
        Me.Frame12.Controls.Add(Me._Command1_1)
        Me.Frame12.Controls.Add(Me._Text6_1)
        Me.Frame12.Controls.Add(Me._Command2_1)
        Me.Frame12.Controls.Add(Me._Command8_1)
        Me.Frame12.Controls.Add(Me._Text5_1)
        Me.Frame12.Controls.Add(Me._Command3_1)
        Me.Frame12.Controls.Add(Me._Command1_0)
        Me.Frame12.Controls.Add(Me._Text6_0)
        Me.Frame12.Controls.Add(Me._Command2_0)
        Me.Frame12.Controls.Add(Me._Command8_0)
        Me.Frame12.Controls.Add(Me._Text5_0)
        Me.Frame12.Controls.Add(Me._Command3_0)
        Me.Frame12.Controls.Add(Me.Label20)
        Me.Frame12.Controls.Add(Me.Label13)
        Me.Frame12.Controls.Add(Me.Label12)
        Me.Frame12.Controls.Add(Me.Label11)
        Me.Frame12.Controls.Add(Me.Label10)
        Me.Frame12.Controls.Add(Me.Label9)
        Me.Frame12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame12.Location = New System.Drawing.Point(172, 172)
        Me.Frame12.Name = "Frame12"
        Me.Frame12.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame12.Size = New System.Drawing.Size(225, 157)
        Me.Frame12.TabIndex = 65
        Me.Frame12.TabStop = False
        Me.Frame12.Text = "測定期間"
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown3.Location = New System.Drawing.Point(148, 124)
        Me.NumericUpDown3.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.NumericUpDown3.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NumericUpDown3.Size = New System.Drawing.Size(46, 22)
        Me.NumericUpDown3.TabIndex = 95
        Me.NumericUpDown3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown3.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        '_Command1_1
        '
        Me._Command1_1.BackColor = System.Drawing.SystemColors.Control
        Me._Command1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Command1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.SetIndex(Me._Command1_1, CType(1, Short))
        Me._Command1_1.Location = New System.Drawing.Point(200, 88)
        Me._Command1_1.Name = "_Command1_1"
        Me._Command1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Command1_1.Size = New System.Drawing.Size(17, 25)
        Me._Command1_1.TabIndex = 81
        Me._Command1_1.Text = "-"
        Me._Command1_1.UseVisualStyleBackColor = False
        '
        '_Command2_1
        '
        Me._Command2_1.BackColor = System.Drawing.SystemColors.Control
        Me._Command2_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Command2_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.SetIndex(Me._Command2_1, CType(1, Short))
        Me._Command2_1.Location = New System.Drawing.Point(128, 88)
        Me._Command2_1.Name = "_Command2_1"
        Me._Command2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Command2_1.Size = New System.Drawing.Size(17, 25)
        Me._Command2_1.TabIndex = 79
        Me._Command2_1.Text = "+"
        Me._Command2_1.UseVisualStyleBackColor = False
        '
        '_Command8_1
        '
        Me._Command8_1.BackColor = System.Drawing.SystemColors.Control
        Me._Command8_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Command8_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command8.SetIndex(Me._Command8_1, CType(1, Short))
        Me._Command8_1.Location = New System.Drawing.Point(104, 88)
        Me._Command8_1.Name = "_Command8_1"
        Me._Command8_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Command8_1.Size = New System.Drawing.Size(17, 25)
        Me._Command8_1.TabIndex = 77
        Me._Command8_1.Text = "-"
        Me._Command8_1.UseVisualStyleBackColor = False
        '
        '_Command3_1
        '
        Me._Command3_1.BackColor = System.Drawing.SystemColors.Control
        Me._Command3_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Command3_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command3.SetIndex(Me._Command3_1, CType(1, Short))
        Me._Command3_1.Location = New System.Drawing.Point(4, 88)
        Me._Command3_1.Name = "_Command3_1"
        Me._Command3_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Command3_1.Size = New System.Drawing.Size(17, 25)
        Me._Command3_1.TabIndex = 75
        Me._Command3_1.Text = "+"
        Me._Command3_1.UseVisualStyleBackColor = False
        '
        '_Command1_0
        '
        Me._Command1_0.BackColor = System.Drawing.SystemColors.Control
        Me._Command1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Command1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.SetIndex(Me._Command1_0, CType(0, Short))
        Me._Command1_0.Location = New System.Drawing.Point(200, 40)
        Me._Command1_0.Name = "_Command1_0"
        Me._Command1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Command1_0.Size = New System.Drawing.Size(17, 25)
        Me._Command1_0.TabIndex = 73
        Me._Command1_0.Text = "-"
        Me._Command1_0.UseVisualStyleBackColor = False
        '
        '_Command2_0
        '
        Me._Command2_0.BackColor = System.Drawing.SystemColors.Control
        Me._Command2_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Command2_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.SetIndex(Me._Command2_0, CType(0, Short))
        Me._Command2_0.Location = New System.Drawing.Point(128, 40)
        Me._Command2_0.Name = "_Command2_0"
        Me._Command2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Command2_0.Size = New System.Drawing.Size(17, 25)
        Me._Command2_0.TabIndex = 71
        Me._Command2_0.Text = "+"
        Me._Command2_0.UseVisualStyleBackColor = False
        '
        '_Command8_0
        '
        Me._Command8_0.BackColor = System.Drawing.SystemColors.Control
        Me._Command8_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Command8_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command8.SetIndex(Me._Command8_0, CType(0, Short))
        Me._Command8_0.Location = New System.Drawing.Point(104, 40)
        Me._Command8_0.Name = "_Command8_0"
        Me._Command8_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Command8_0.Size = New System.Drawing.Size(17, 25)
        Me._Command8_0.TabIndex = 69
        Me._Command8_0.Text = "-"
        Me._Command8_0.UseVisualStyleBackColor = False
        '
        '_Command3_0
        '
        Me._Command3_0.BackColor = System.Drawing.SystemColors.Control
        Me._Command3_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Command3_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command3.SetIndex(Me._Command3_0, CType(0, Short))
        Me._Command3_0.Location = New System.Drawing.Point(4, 40)
        Me._Command3_0.Name = "_Command3_0"
        Me._Command3_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Command3_0.Size = New System.Drawing.Size(17, 25)
        Me._Command3_0.TabIndex = 67
        Me._Command3_0.Text = "+"
        Me._Command3_0.UseVisualStyleBackColor = False
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label20.Location = New System.Drawing.Point(200, 132)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(17, 17)
        Me.Label20.TabIndex = 84
        Me.Label20.Text = "分"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label13.Location = New System.Drawing.Point(8, 128)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(129, 17)
        Me.Label13.TabIndex = 82
        Me.Label13.Text = "データ保存間隔:"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label12.Location = New System.Drawing.Point(132, 72)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(81, 17)
        Me.Label12.TabIndex = 78
        Me.Label12.Text = "終了時間"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label11.Location = New System.Drawing.Point(8, 72)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(89, 17)
        Me.Label11.TabIndex = 74
        Me.Label11.Text = "終了日"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Location = New System.Drawing.Point(132, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(73, 17)
        Me.Label10.TabIndex = 70
        Me.Label10.Text = "開始時間"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Location = New System.Drawing.Point(10, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(57, 17)
        Me.Label9.TabIndex = 66
        Me.Label9.Text = "開始日"
        '
        'Frame9
        '
        Me.Frame9.BackColor = System.Drawing.SystemColors.Control
        Me.Frame9.Controls.Add(Me._Option9_4)
        Me.Frame9.Controls.Add(Me._Option9_3)
        Me.Frame9.Controls.Add(Me._Option9_2)
        Me.Frame9.Controls.Add(Me._Option9_1)
        Me.Frame9.Controls.Add(Me._Option9_0)
        Me.Frame9.Enabled = False
        Me.Frame9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame9.Location = New System.Drawing.Point(460, 10)
        Me.Frame9.Name = "Frame9"
        Me.Frame9.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame9.Size = New System.Drawing.Size(73, 121)
        Me.Frame9.TabIndex = 36
        Me.Frame9.TabStop = False
        Me.Frame9.Text = "位相補正"
        '
        'Frame8
        '
        Me.Frame8.BackColor = System.Drawing.SystemColors.Control
        Me.Frame8.Controls.Add(Me._Option8_4)
        Me.Frame8.Controls.Add(Me._Option8_3)
        Me.Frame8.Controls.Add(Me._Option8_2)
        Me.Frame8.Controls.Add(Me._Option8_1)
        Me.Frame8.Controls.Add(Me._Option8_0)
        Me.Frame8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame8.Location = New System.Drawing.Point(404, 174)
        Me.Frame8.Name = "Frame8"
        Me.Frame8.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame8.Size = New System.Drawing.Size(113, 153)
        Me.Frame8.TabIndex = 33
        Me.Frame8.TabStop = False
        Me.Frame8.Text = "オプション"
        '
        '_Option8_0
        '
        Me._Option8_0.BackColor = System.Drawing.SystemColors.Control
        Me._Option8_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option8_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option8.SetIndex(Me._Option8_0, CType(0, Short))
        Me._Option8_0.Location = New System.Drawing.Point(4, 20)
        Me._Option8_0.Name = "_Option8_0"
        Me._Option8_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option8_0.Size = New System.Drawing.Size(97, 18)
        Me._Option8_0.TabIndex = 34
        Me._Option8_0.TabStop = True
        Me._Option8_0.Text = "なし"
        Me._Option8_0.UseVisualStyleBackColor = False
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me._Option7_3)
        Me.Frame7.Controls.Add(Me._Option7_2)
        Me.Frame7.Controls.Add(Me._Option7_1)
        Me.Frame7.Controls.Add(Me._Option7_0)
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(520, 224)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame7.Size = New System.Drawing.Size(113, 101)
        Me.Frame7.TabIndex = 28
        Me.Frame7.TabStop = False
        Me.Frame7.Text = "ﾃﾞｰﾀ保存形式"
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me._Option6_3)
        Me.Frame6.Controls.Add(Me._Option6_2)
        Me.Frame6.Controls.Add(Me._Option6_1)
        Me.Frame6.Controls.Add(Me._Option6_0)
        Me.Frame6.Controls.Add(Me._Label25_3)
        Me.Frame6.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame6.Location = New System.Drawing.Point(384, 16)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame6.Size = New System.Drawing.Size(65, 121)
        Me.Frame6.TabIndex = 15
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "電流２"
        '
        '_Option6_3
        '
        Me._Option6_3.BackColor = System.Drawing.SystemColors.Control
        Me._Option6_3.Checked = True
        Me._Option6_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option6_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Option6_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option6.SetIndex(Me._Option6_3, CType(3, Short))
        Me._Option6_3.Location = New System.Drawing.Point(8, 96)
        Me._Option6_3.Name = "_Option6_3"
        Me._Option6_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option6_3.Size = New System.Drawing.Size(49, 18)
        Me._Option6_3.TabIndex = 27
        Me._Option6_3.TabStop = True
        Me._Option6_3.Text = "４ch"
        Me._Option6_3.UseVisualStyleBackColor = False
        '
        '_Option6_2
        '
        Me._Option6_2.BackColor = System.Drawing.SystemColors.Control
        Me._Option6_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option6_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Option6_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option6.SetIndex(Me._Option6_2, CType(2, Short))
        Me._Option6_2.Location = New System.Drawing.Point(8, 76)
        Me._Option6_2.Name = "_Option6_2"
        Me._Option6_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option6_2.Size = New System.Drawing.Size(49, 18)
        Me._Option6_2.TabIndex = 26
        Me._Option6_2.TabStop = True
        Me._Option6_2.Text = "３ch"
        Me._Option6_2.UseVisualStyleBackColor = False
        '
        '_Option6_1
        '
        Me._Option6_1.BackColor = System.Drawing.SystemColors.Control
        Me._Option6_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option6_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Option6_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option6.SetIndex(Me._Option6_1, CType(1, Short))
        Me._Option6_1.Location = New System.Drawing.Point(8, 56)
        Me._Option6_1.Name = "_Option6_1"
        Me._Option6_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option6_1.Size = New System.Drawing.Size(49, 18)
        Me._Option6_1.TabIndex = 25
        Me._Option6_1.TabStop = True
        Me._Option6_1.Text = "２ch"
        Me._Option6_1.UseVisualStyleBackColor = False
        '
        '_Option6_0
        '
        Me._Option6_0.BackColor = System.Drawing.SystemColors.Control
        Me._Option6_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option6_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Option6_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option6.SetIndex(Me._Option6_0, CType(0, Short))
        Me._Option6_0.Location = New System.Drawing.Point(8, 36)
        Me._Option6_0.Name = "_Option6_0"
        Me._Option6_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option6_0.Size = New System.Drawing.Size(49, 18)
        Me._Option6_0.TabIndex = 24
        Me._Option6_0.TabStop = True
        Me._Option6_0.Text = "１ch"
        Me._Option6_0.UseVisualStyleBackColor = False
        '
        '_Label25_3
        '
        Me._Label25_3.BackColor = System.Drawing.Color.Transparent
        Me._Label25_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label25_3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label25_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.SetIndex(Me._Label25_3, CType(3, Short))
        Me._Label25_3.Location = New System.Drawing.Point(12, 16)
        Me._Label25_3.Name = "_Label25_3"
        Me._Label25_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label25_3.Size = New System.Drawing.Size(45, 13)
        Me._Label25_3.TabIndex = 118
        Me._Label25_3.Text = "(Ｔ相)"
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me._Option5_3)
        Me.Frame5.Controls.Add(Me._Option5_2)
        Me.Frame5.Controls.Add(Me._Option5_1)
        Me.Frame5.Controls.Add(Me._Option5_0)
        Me.Frame5.Controls.Add(Me._Label25_2)
        Me.Frame5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(320, 16)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(65, 121)
        Me.Frame5.TabIndex = 14
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "電流１"
        '
        '_Option5_3
        '
        Me._Option5_3.BackColor = System.Drawing.SystemColors.Control
        Me._Option5_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option5_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Option5_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option5.SetIndex(Me._Option5_3, CType(3, Short))
        Me._Option5_3.Location = New System.Drawing.Point(8, 96)
        Me._Option5_3.Name = "_Option5_3"
        Me._Option5_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option5_3.Size = New System.Drawing.Size(49, 18)
        Me._Option5_3.TabIndex = 23
        Me._Option5_3.TabStop = True
        Me._Option5_3.Text = "４ch"
        Me._Option5_3.UseVisualStyleBackColor = False
        '
        '_Option5_2
        '
        Me._Option5_2.BackColor = System.Drawing.SystemColors.Control
        Me._Option5_2.Checked = True
        Me._Option5_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option5_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Option5_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option5.SetIndex(Me._Option5_2, CType(2, Short))
        Me._Option5_2.Location = New System.Drawing.Point(8, 76)
        Me._Option5_2.Name = "_Option5_2"
        Me._Option5_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option5_2.Size = New System.Drawing.Size(49, 18)
        Me._Option5_2.TabIndex = 22
        Me._Option5_2.TabStop = True
        Me._Option5_2.Text = "３ch"
        Me._Option5_2.UseVisualStyleBackColor = False
        '
        '_Option5_1
        '
        Me._Option5_1.BackColor = System.Drawing.SystemColors.Control
        Me._Option5_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option5_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Option5_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option5.SetIndex(Me._Option5_1, CType(1, Short))
        Me._Option5_1.Location = New System.Drawing.Point(8, 56)
        Me._Option5_1.Name = "_Option5_1"
        Me._Option5_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option5_1.Size = New System.Drawing.Size(49, 18)
        Me._Option5_1.TabIndex = 21
        Me._Option5_1.TabStop = True
        Me._Option5_1.Text = "２ch"
        Me._Option5_1.UseVisualStyleBackColor = False
        '
        '_Option5_0
        '
        Me._Option5_0.BackColor = System.Drawing.SystemColors.Control
        Me._Option5_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option5_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Option5_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option5.SetIndex(Me._Option5_0, CType(0, Short))
        Me._Option5_0.Location = New System.Drawing.Point(8, 36)
        Me._Option5_0.Name = "_Option5_0"
        Me._Option5_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option5_0.Size = New System.Drawing.Size(49, 18)
        Me._Option5_0.TabIndex = 20
        Me._Option5_0.TabStop = True
        Me._Option5_0.Text = "１ch"
        Me._Option5_0.UseVisualStyleBackColor = False
        '
        '_Label25_2
        '
        Me._Label25_2.BackColor = System.Drawing.Color.Transparent
        Me._Label25_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label25_2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label25_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.SetIndex(Me._Label25_2, CType(2, Short))
        Me._Label25_2.Location = New System.Drawing.Point(8, 16)
        Me._Label25_2.Name = "_Label25_2"
        Me._Label25_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label25_2.Size = New System.Drawing.Size(45, 13)
        Me._Label25_2.TabIndex = 117
        Me._Label25_2.Text = "(Ｒ相)"
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me._Option4_3)
        Me.Frame4.Controls.Add(Me._Option4_2)
        Me.Frame4.Controls.Add(Me._Option4_1)
        Me.Frame4.Controls.Add(Me._Option4_0)
        Me.Frame4.Controls.Add(Me._Label25_1)
        Me.Frame4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(256, 16)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(65, 121)
        Me.Frame4.TabIndex = 13
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "電圧２"
        '
        '_Option4_3
        '
        Me._Option4_3.BackColor = System.Drawing.SystemColors.Control
        Me._Option4_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option4_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Option4_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option4.SetIndex(Me._Option4_3, CType(3, Short))
        Me._Option4_3.Location = New System.Drawing.Point(8, 96)
        Me._Option4_3.Name = "_Option4_3"
        Me._Option4_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option4_3.Size = New System.Drawing.Size(49, 18)
        Me._Option4_3.TabIndex = 19
        Me._Option4_3.TabStop = True
        Me._Option4_3.Text = "４ch"
        Me._Option4_3.UseVisualStyleBackColor = False
        '
        '_Option4_2
        '
        Me._Option4_2.BackColor = System.Drawing.SystemColors.Control
        Me._Option4_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option4_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Option4_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option4.SetIndex(Me._Option4_2, CType(2, Short))
        Me._Option4_2.Location = New System.Drawing.Point(8, 76)
        Me._Option4_2.Name = "_Option4_2"
        Me._Option4_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option4_2.Size = New System.Drawing.Size(49, 18)
        Me._Option4_2.TabIndex = 18
        Me._Option4_2.TabStop = True
        Me._Option4_2.Text = "３ch"
        Me._Option4_2.UseVisualStyleBackColor = False
        '
        '_Option4_1
        '
        Me._Option4_1.BackColor = System.Drawing.SystemColors.Control
        Me._Option4_1.Checked = True
        Me._Option4_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option4_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Option4_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option4.SetIndex(Me._Option4_1, CType(1, Short))
        Me._Option4_1.Location = New System.Drawing.Point(8, 56)
        Me._Option4_1.Name = "_Option4_1"
        Me._Option4_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option4_1.Size = New System.Drawing.Size(49, 18)
        Me._Option4_1.TabIndex = 17
        Me._Option4_1.TabStop = True
        Me._Option4_1.Text = "２ch"
        Me._Option4_1.UseVisualStyleBackColor = False
        '
        '_Option4_0
        '
        Me._Option4_0.BackColor = System.Drawing.SystemColors.Control
        Me._Option4_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option4_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Option4_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option4.SetIndex(Me._Option4_0, CType(0, Short))
        Me._Option4_0.Location = New System.Drawing.Point(8, 36)
        Me._Option4_0.Name = "_Option4_0"
        Me._Option4_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option4_0.Size = New System.Drawing.Size(49, 18)
        Me._Option4_0.TabIndex = 16
        Me._Option4_0.TabStop = True
        Me._Option4_0.Text = "１ch"
        Me._Option4_0.UseVisualStyleBackColor = False
        '
        '_Label25_1
        '
        Me._Label25_1.BackColor = System.Drawing.Color.Transparent
        Me._Label25_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label25_1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label25_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.SetIndex(Me._Label25_1, CType(1, Short))
        Me._Label25_1.Location = New System.Drawing.Point(8, 16)
        Me._Label25_1.Name = "_Label25_1"
        Me._Label25_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label25_1.Size = New System.Drawing.Size(53, 13)
        Me._Label25_1.TabIndex = 116
        Me._Label25_1.Text = "(T-S相)"
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me._Option3_3)
        Me.Frame3.Controls.Add(Me._Option3_2)
        Me.Frame3.Controls.Add(Me._Option3_1)
        Me.Frame3.Controls.Add(Me._Option3_0)
        Me.Frame3.Controls.Add(Me._Label25_0)
        Me.Frame3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(192, 16)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(65, 121)
        Me.Frame3.TabIndex = 8
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "電圧１"
        '
        '_Option3_3
        '
        Me._Option3_3.BackColor = System.Drawing.SystemColors.Control
        Me._Option3_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option3_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Option3_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option3.SetIndex(Me._Option3_3, CType(3, Short))
        Me._Option3_3.Location = New System.Drawing.Point(8, 96)
        Me._Option3_3.Name = "_Option3_3"
        Me._Option3_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option3_3.Size = New System.Drawing.Size(49, 18)
        Me._Option3_3.TabIndex = 12
        Me._Option3_3.TabStop = True
        Me._Option3_3.Text = "４ch"
        Me._Option3_3.UseVisualStyleBackColor = False
        '
        '_Option3_2
        '
        Me._Option3_2.BackColor = System.Drawing.SystemColors.Control
        Me._Option3_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option3_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Option3_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option3.SetIndex(Me._Option3_2, CType(2, Short))
        Me._Option3_2.Location = New System.Drawing.Point(8, 76)
        Me._Option3_2.Name = "_Option3_2"
        Me._Option3_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option3_2.Size = New System.Drawing.Size(49, 18)
        Me._Option3_2.TabIndex = 11
        Me._Option3_2.TabStop = True
        Me._Option3_2.Text = "３ch"
        Me._Option3_2.UseVisualStyleBackColor = False
        '
        '_Option3_1
        '
        Me._Option3_1.BackColor = System.Drawing.SystemColors.Control
        Me._Option3_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option3_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Option3_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option3.SetIndex(Me._Option3_1, CType(1, Short))
        Me._Option3_1.Location = New System.Drawing.Point(8, 56)
        Me._Option3_1.Name = "_Option3_1"
        Me._Option3_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option3_1.Size = New System.Drawing.Size(49, 18)
        Me._Option3_1.TabIndex = 10
        Me._Option3_1.TabStop = True
        Me._Option3_1.Text = "２ch"
        Me._Option3_1.UseVisualStyleBackColor = False
        '
        '_Option3_0
        '
        Me._Option3_0.BackColor = System.Drawing.SystemColors.Control
        Me._Option3_0.Checked = True
        Me._Option3_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option3_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Option3_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option3.SetIndex(Me._Option3_0, CType(0, Short))
        Me._Option3_0.Location = New System.Drawing.Point(8, 36)
        Me._Option3_0.Name = "_Option3_0"
        Me._Option3_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option3_0.Size = New System.Drawing.Size(49, 18)
        Me._Option3_0.TabIndex = 9
        Me._Option3_0.TabStop = True
        Me._Option3_0.Text = "１ch"
        Me._Option3_0.UseVisualStyleBackColor = False
        '
        '_Label25_0
        '
        Me._Label25_0.BackColor = System.Drawing.Color.Transparent
        Me._Label25_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label25_0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label25_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.SetIndex(Me._Label25_0, CType(0, Short))
        Me._Label25_0.Location = New System.Drawing.Point(4, 16)
        Me._Label25_0.Name = "_Label25_0"
        Me._Label25_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label25_0.Size = New System.Drawing.Size(53, 13)
        Me._Label25_0.TabIndex = 115
        Me._Label25_0.Text = "(R-S相)"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me._Option2_4)
        Me.Frame2.Controls.Add(Me._Option2_3)
        Me.Frame2.Controls.Add(Me._Option2_2)
        Me.Frame2.Controls.Add(Me._Option2_1)
        Me.Frame2.Controls.Add(Me._Option2_0)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(4, 42)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(97, 111)
        Me.Frame2.TabIndex = 0
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "測定種別"
        '
        '_Option2_1
        '
        Me._Option2_1.BackColor = System.Drawing.SystemColors.Control
        Me._Option2_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option2_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Option2_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option2.SetIndex(Me._Option2_1, CType(1, Short))
        Me._Option2_1.Location = New System.Drawing.Point(8, 36)
        Me._Option2_1.Name = "_Option2_1"
        Me._Option2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option2_1.Size = New System.Drawing.Size(81, 18)
        Me._Option2_1.TabIndex = 2
        Me._Option2_1.TabStop = True
        Me._Option2_1.Text = "単相３線"
        Me._Option2_1.UseVisualStyleBackColor = False
        '
        '_Option2_0
        '
        Me._Option2_0.BackColor = System.Drawing.SystemColors.Control
        Me._Option2_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option2_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Option2_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option2.SetIndex(Me._Option2_0, CType(0, Short))
        Me._Option2_0.Location = New System.Drawing.Point(8, 18)
        Me._Option2_0.Name = "_Option2_0"
        Me._Option2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option2_0.Size = New System.Drawing.Size(81, 18)
        Me._Option2_0.TabIndex = 1
        Me._Option2_0.TabStop = True
        Me._Option2_0.Text = "単相２線"
        Me._Option2_0.UseVisualStyleBackColor = False
        '
        'Frame16
        '
        Me.Frame16.BackColor = System.Drawing.SystemColors.Control
        Me.Frame16.Controls.Add(Me._Text10_8)
        Me.Frame16.Controls.Add(Me._Text11_8)
        Me.Frame16.Controls.Add(Me._Text10_7)
        Me.Frame16.Controls.Add(Me._Text11_7)
        Me.Frame16.Controls.Add(Me._Text11_6)
        Me.Frame16.Controls.Add(Me._Text10_6)
        Me.Frame16.Controls.Add(Me._Text11_5)
        Me.Frame16.Controls.Add(Me._Text10_5)
        Me.Frame16.Controls.Add(Me._Text11_4)
        Me.Frame16.Controls.Add(Me._Text10_4)
        Me.Frame16.Controls.Add(Me._Text11_3)
        Me.Frame16.Controls.Add(Me._Text10_3)
        Me.Frame16.Controls.Add(Me._Text11_2)
        Me.Frame16.Controls.Add(Me._Text10_2)
        Me.Frame16.Controls.Add(Me._Text11_1)
        Me.Frame16.Controls.Add(Me._Text10_1)
        Me.Frame16.Controls.Add(Me._Text11_0)
        Me.Frame16.Controls.Add(Me._Text10_0)
        Me.Frame16.Controls.Add(Me._Text2_1)
        Me.Frame16.Controls.Add(Me._Label27_8)
        Me.Frame16.Controls.Add(Me._Label27_7)
        Me.Frame16.Controls.Add(Me._Label27_6)
        Me.Frame16.Controls.Add(Me._Label27_5)
        Me.Frame16.Controls.Add(Me._Label27_4)
        Me.Frame16.Controls.Add(Me._Label27_3)
        Me.Frame16.Controls.Add(Me._Label27_2)
        Me.Frame16.Controls.Add(Me._Label27_1)
        Me.Frame16.Controls.Add(Me._Label27_0)
        Me.Frame16.Controls.Add(Me._Label26_1)
        Me.Frame16.Controls.Add(Me._Label26_0)
        Me.Frame16.Controls.Add(Me._Label2_1)
        Me.Frame16.Controls.Add(Me._Label18_1)
        Me.Frame16.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame16.Location = New System.Drawing.Point(4, 160)
        Me.Frame16.Name = "Frame16"
        Me.Frame16.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame16.Size = New System.Drawing.Size(161, 191)
        Me.Frame16.TabIndex = 119
        Me.Frame16.TabStop = False
        Me.Frame16.Text = "入力変換値"
        Me.Frame16.Visible = False
        '
        '_Label27_8
        '
        Me._Label27_8.BackColor = System.Drawing.Color.Transparent
        Me._Label27_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label27_8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label27_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.SetIndex(Me._Label27_8, CType(8, Short))
        Me._Label27_8.Location = New System.Drawing.Point(8, 172)
        Me._Label27_8.Name = "_Label27_8"
        Me._Label27_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label27_8.Size = New System.Drawing.Size(45, 13)
        Me._Label27_8.TabIndex = 153
        Me._Label27_8.Text = "ﾌｨｰﾀﾞ9"
        '
        '_Label27_7
        '
        Me._Label27_7.BackColor = System.Drawing.Color.Transparent
        Me._Label27_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label27_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label27_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.SetIndex(Me._Label27_7, CType(7, Short))
        Me._Label27_7.Location = New System.Drawing.Point(8, 156)
        Me._Label27_7.Name = "_Label27_7"
        Me._Label27_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label27_7.Size = New System.Drawing.Size(45, 13)
        Me._Label27_7.TabIndex = 150
        Me._Label27_7.Text = "ﾌｨｰﾀﾞ8"
        '
        '_Label27_6
        '
        Me._Label27_6.BackColor = System.Drawing.Color.Transparent
        Me._Label27_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label27_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label27_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.SetIndex(Me._Label27_6, CType(6, Short))
        Me._Label27_6.Location = New System.Drawing.Point(8, 140)
        Me._Label27_6.Name = "_Label27_6"
        Me._Label27_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label27_6.Size = New System.Drawing.Size(45, 13)
        Me._Label27_6.TabIndex = 143
        Me._Label27_6.Text = "ﾌｨｰﾀﾞ7"
        '
        '_Label27_5
        '
        Me._Label27_5.BackColor = System.Drawing.Color.Transparent
        Me._Label27_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label27_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label27_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.SetIndex(Me._Label27_5, CType(5, Short))
        Me._Label27_5.Location = New System.Drawing.Point(8, 124)
        Me._Label27_5.Name = "_Label27_5"
        Me._Label27_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label27_5.Size = New System.Drawing.Size(45, 13)
        Me._Label27_5.TabIndex = 140
        Me._Label27_5.Text = "ﾌｨｰﾀﾞ6"
        '
        '_Label27_4
        '
        Me._Label27_4.BackColor = System.Drawing.Color.Transparent
        Me._Label27_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label27_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label27_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.SetIndex(Me._Label27_4, CType(4, Short))
        Me._Label27_4.Location = New System.Drawing.Point(8, 108)
        Me._Label27_4.Name = "_Label27_4"
        Me._Label27_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label27_4.Size = New System.Drawing.Size(45, 13)
        Me._Label27_4.TabIndex = 137
        Me._Label27_4.Text = "ﾌｨｰﾀﾞ5"
        '
        '_Label27_3
        '
        Me._Label27_3.BackColor = System.Drawing.Color.Transparent
        Me._Label27_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label27_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label27_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.SetIndex(Me._Label27_3, CType(3, Short))
        Me._Label27_3.Location = New System.Drawing.Point(8, 92)
        Me._Label27_3.Name = "_Label27_3"
        Me._Label27_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label27_3.Size = New System.Drawing.Size(45, 13)
        Me._Label27_3.TabIndex = 134
        Me._Label27_3.Text = "ﾌｨｰﾀﾞ4"
        '
        '_Label27_2
        '
        Me._Label27_2.BackColor = System.Drawing.Color.Transparent
        Me._Label27_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label27_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label27_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.SetIndex(Me._Label27_2, CType(2, Short))
        Me._Label27_2.Location = New System.Drawing.Point(8, 76)
        Me._Label27_2.Name = "_Label27_2"
        Me._Label27_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label27_2.Size = New System.Drawing.Size(45, 13)
        Me._Label27_2.TabIndex = 131
        Me._Label27_2.Text = "ﾌｨｰﾀﾞ3"
        '
        '_Label27_1
        '
        Me._Label27_1.BackColor = System.Drawing.Color.Transparent
        Me._Label27_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label27_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label27_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.SetIndex(Me._Label27_1, CType(1, Short))
        Me._Label27_1.Location = New System.Drawing.Point(8, 60)
        Me._Label27_1.Name = "_Label27_1"
        Me._Label27_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label27_1.Size = New System.Drawing.Size(45, 13)
        Me._Label27_1.TabIndex = 128
        Me._Label27_1.Text = "ﾌｨｰﾀﾞ2"
        '
        '_Label27_0
        '
        Me._Label27_0.BackColor = System.Drawing.Color.Transparent
        Me._Label27_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label27_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label27_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.SetIndex(Me._Label27_0, CType(0, Short))
        Me._Label27_0.Location = New System.Drawing.Point(8, 44)
        Me._Label27_0.Name = "_Label27_0"
        Me._Label27_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label27_0.Size = New System.Drawing.Size(45, 13)
        Me._Label27_0.TabIndex = 125
        Me._Label27_0.Text = "ﾌｨｰﾀﾞ1"
        '
        '_Label26_1
        '
        Me._Label26_1.BackColor = System.Drawing.Color.Transparent
        Me._Label26_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label26_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label26_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.SetIndex(Me._Label26_1, CType(1, Short))
        Me._Label26_1.Location = New System.Drawing.Point(96, 32)
        Me._Label26_1.Name = "_Label26_1"
        Me._Label26_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label26_1.Size = New System.Drawing.Size(61, 17)
        Me._Label26_1.TabIndex = 124
        Me._Label26_1.Text = "ｸﾗﾝﾌﾟﾚﾝｼﾞ"
        '
        '_Label26_0
        '
        Me._Label26_0.BackColor = System.Drawing.Color.Transparent
        Me._Label26_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label26_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label26_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.SetIndex(Me._Label26_0, CType(0, Short))
        Me._Label26_0.Location = New System.Drawing.Point(56, 32)
        Me._Label26_0.Name = "_Label26_0"
        Me._Label26_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label26_0.Size = New System.Drawing.Size(33, 13)
        Me._Label26_0.TabIndex = 123
        Me._Label26_0.Text = "CT比"
        '
        '_Label2_1
        '
        Me._Label2_1.BackColor = System.Drawing.Color.Transparent
        Me._Label2_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label2_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.SetIndex(Me._Label2_1, CType(1, Short))
        Me._Label2_1.Location = New System.Drawing.Point(44, 12)
        Me._Label2_1.Name = "_Label2_1"
        Me._Label2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_1.Size = New System.Drawing.Size(45, 17)
        Me._Label2_1.TabIndex = 122
        Me._Label2_1.Text = "ＰＴ比"
        '
        '_Label18_1
        '
        Me._Label18_1.BackColor = System.Drawing.Color.Transparent
        Me._Label18_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label18_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label18_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label18.SetIndex(Me._Label18_1, CType(1, Short))
        Me._Label18_1.Location = New System.Drawing.Point(136, 12)
        Me._Label18_1.Name = "_Label18_1"
        Me._Label18_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label18_1.Size = New System.Drawing.Size(17, 17)
        Me._Label18_1.TabIndex = 121
        Me._Label18_1.Text = "倍"
        '
        'Frame11
        '
        Me.Frame11.BackColor = System.Drawing.SystemColors.Control
        Me.Frame11.Controls.Add(Me._Text1_1)
        Me.Frame11.Controls.Add(Me._Option12_1)
        Me.Frame11.Controls.Add(Me._Option12_0)
        Me.Frame11.Controls.Add(Me.Text3)
        Me.Frame11.Controls.Add(Me._Text2_0)
        Me.Frame11.Controls.Add(Me._Text1_0)
        Me.Frame11.Controls.Add(Me._Label17_1)
        Me.Frame11.Controls.Add(Me._Label1_1)
        Me.Frame11.Controls.Add(Me.Label19)
        Me.Frame11.Controls.Add(Me.Label3)
        Me.Frame11.Controls.Add(Me._Label18_0)
        Me.Frame11.Controls.Add(Me._Label2_0)
        Me.Frame11.Controls.Add(Me._Label17_0)
        Me.Frame11.Controls.Add(Me._Label1_0)
        Me.Frame11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame11.Location = New System.Drawing.Point(4, 160)
        Me.Frame11.Name = "Frame11"
        Me.Frame11.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame11.Size = New System.Drawing.Size(161, 157)
        Me.Frame11.TabIndex = 55
        Me.Frame11.TabStop = False
        Me.Frame11.Text = "入力変換値"
        '
        '_Option12_1
        '
        Me._Option12_1.BackColor = System.Drawing.SystemColors.Control
        Me._Option12_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option12_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option12.SetIndex(Me._Option12_1, CType(1, Short))
        Me._Option12_1.Location = New System.Drawing.Point(80, 20)
        Me._Option12_1.Name = "_Option12_1"
        Me._Option12_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option12_1.Size = New System.Drawing.Size(65, 17)
        Me._Option12_1.TabIndex = 97
        Me._Option12_1.TabStop = True
        Me._Option12_1.Text = "ｸﾗﾝﾌﾟ"
        Me._Option12_1.UseVisualStyleBackColor = False
        '
        '_Option12_0
        '
        Me._Option12_0.BackColor = System.Drawing.SystemColors.Control
        Me._Option12_0.Checked = True
        Me._Option12_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option12_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option12.SetIndex(Me._Option12_0, CType(0, Short))
        Me._Option12_0.Location = New System.Drawing.Point(8, 20)
        Me._Option12_0.Name = "_Option12_0"
        Me._Option12_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option12_0.Size = New System.Drawing.Size(57, 17)
        Me._Option12_0.TabIndex = 96
        Me._Option12_0.TabStop = True
        Me._Option12_0.Text = "ｼｬﾝﾄ"
        Me._Option12_0.UseVisualStyleBackColor = False
        '
        '_Label17_1
        '
        Me._Label17_1.BackColor = System.Drawing.Color.Transparent
        Me._Label17_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label17_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label17.SetIndex(Me._Label17_1, CType(1, Short))
        Me._Label17_1.Location = New System.Drawing.Point(128, 72)
        Me._Label17_1.Name = "_Label17_1"
        Me._Label17_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label17_1.Size = New System.Drawing.Size(17, 17)
        Me._Label17_1.TabIndex = 100
        Me._Label17_1.Text = "Ａ"
        '
        '_Label1_1
        '
        Me._Label1_1.BackColor = System.Drawing.Color.Transparent
        Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_1.Enabled = False
        Me._Label1_1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.SetIndex(Me._Label1_1, CType(1, Short))
        Me._Label1_1.Location = New System.Drawing.Point(8, 72)
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_1.Size = New System.Drawing.Size(73, 21)
        Me._Label1_1.TabIndex = 98
        Me._Label1_1.Text = "ｸﾗﾝﾌﾟﾚﾝｼﾞ"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label19.Location = New System.Drawing.Point(128, 128)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(17, 21)
        Me.Label19.TabIndex = 64
        Me.Label19.Text = "倍"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(8, 132)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(57, 17)
        Me.Label3.TabIndex = 62
        Me.Label3.Text = "ＣＴ比"
        '
        '_Label18_0
        '
        Me._Label18_0.BackColor = System.Drawing.Color.Transparent
        Me._Label18_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label18_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label18.SetIndex(Me._Label18_0, CType(0, Short))
        Me._Label18_0.Location = New System.Drawing.Point(128, 100)
        Me._Label18_0.Name = "_Label18_0"
        Me._Label18_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label18_0.Size = New System.Drawing.Size(17, 21)
        Me._Label18_0.TabIndex = 61
        Me._Label18_0.Text = "倍"
        '
        '_Label2_0
        '
        Me._Label2_0.BackColor = System.Drawing.Color.Transparent
        Me._Label2_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.SetIndex(Me._Label2_0, CType(0, Short))
        Me._Label2_0.Location = New System.Drawing.Point(8, 104)
        Me._Label2_0.Name = "_Label2_0"
        Me._Label2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_0.Size = New System.Drawing.Size(57, 17)
        Me._Label2_0.TabIndex = 59
        Me._Label2_0.Text = "ＰＴ比"
        '
        '_Label17_0
        '
        Me._Label17_0.BackColor = System.Drawing.Color.Transparent
        Me._Label17_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label17_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label17.SetIndex(Me._Label17_0, CType(0, Short))
        Me._Label17_0.Location = New System.Drawing.Point(128, 44)
        Me._Label17_0.Name = "_Label17_0"
        Me._Label17_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label17_0.Size = New System.Drawing.Size(17, 21)
        Me._Label17_0.TabIndex = 58
        Me._Label17_0.Text = "Ω"
        '
        '_Label1_0
        '
        Me._Label1_0.BackColor = System.Drawing.Color.Transparent
        Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.SetIndex(Me._Label1_0, CType(0, Short))
        Me._Label1_0.Location = New System.Drawing.Point(8, 44)
        Me._Label1_0.Name = "_Label1_0"
        Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_0.Size = New System.Drawing.Size(73, 21)
        Me._Label1_0.TabIndex = 56
        Me._Label1_0.Text = "ｼｬﾝﾄ抵抗"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(144, 376)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(245, 15)
        Me.Label4.TabIndex = 168
        Me.Label4.Text = "ファイル名を指定してください"
        Me.Label4.Visible = False
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(4, 2)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(89, 17)
        Me.Label24.TabIndex = 112
        Me.Label24.Text = "測定ﾌｨｰﾀﾞ数"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(16, 376)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(137, 17)
        Me.Label8.TabIndex = 43
        Me.Label8.Text = "出力ファイル名"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(0, 400)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(603, 25)
        Me.Label7.TabIndex = 42
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label14.Location = New System.Drawing.Point(264, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(121, 17)
        Me.Label14.TabIndex = 51
        Me.Label14.Text = "入力チャンネル"
        '
        'Form01
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(643, 464)
        Me.Controls.Add(Me.Frame15)
        Me.Controls.Add(Me.Check1)
        Me.Controls.Add(Me.Command10)
        Me.Controls.Add(Me.Frame17)
        Me.Controls.Add(Me.Combo1)
        Me.Controls.Add(Me.Command5)
        Me.Controls.Add(Me.Command4)
        Me.Controls.Add(Me.Frame14)
        Me.Controls.Add(Me.Frame12)
        Me.Controls.Add(Me.Frame10)
        Me.Controls.Add(Me.Frame9)
        Me.Controls.Add(Me.Frame8)
        Me.Controls.Add(Me.Frame7)
        Me.Controls.Add(Me.Frame6)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame11)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Frame16)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(13, 27)
        Me.Name = "Form01"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "高調波測定．設定画面(2024/02/07)H88xxRS_Net   XXbit         By.N.Norrodor"
        Me.Frame17.ResumeLayout(False)
        Me.Frame10.ResumeLayout(False)
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.Frame15.ResumeLayout(False)
        Me.Frame15.PerformLayout()
        Me.Frame14.ResumeLayout(False)
        Me.Frame14.PerformLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame12.ResumeLayout(False)
        Me.Frame12.PerformLayout()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame9.ResumeLayout(False)
        Me.Frame8.ResumeLayout(False)
        Me.Frame7.ResumeLayout(False)
        Me.Frame6.ResumeLayout(False)
        Me.Frame5.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame16.ResumeLayout(False)
        Me.Frame16.PerformLayout()
        Me.Frame11.ResumeLayout(False)
        Me.Frame11.PerformLayout()
        CType(Me.Command1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Command2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Command3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Command8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Option1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Option10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Option11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Option12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Option13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Option2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Option3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Option4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Option5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Option6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Option7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Option8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Option9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
