Partial Class frmdsQuestions
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.tc1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.optfr1A0 = New System.Windows.Forms.RadioButton
        Me.optfr1A1 = New System.Windows.Forms.RadioButton
        Me.cmdt1Next = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.cmdt2Prev = New System.Windows.Forms.Button
        Me.optfr1B0 = New System.Windows.Forms.RadioButton
        Me.optfr1B1 = New System.Windows.Forms.RadioButton
        Me.cmdt2Next = New System.Windows.Forms.Button
        Me.lbl2 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.cmdt3Prev = New System.Windows.Forms.Button
        Me.cmdt3Next = New System.Windows.Forms.Button
        Me.chkfr2No5 = New System.Windows.Forms.CheckBox
        Me.chkfr2No4 = New System.Windows.Forms.CheckBox
        Me.chkfr2No3 = New System.Windows.Forms.CheckBox
        Me.chkfr2No2 = New System.Windows.Forms.CheckBox
        Me.chkfr2No1 = New System.Windows.Forms.CheckBox
        Me.chkfr2No0 = New System.Windows.Forms.CheckBox
        Me.chkfr2Yes5 = New System.Windows.Forms.CheckBox
        Me.chkfr2Yes4 = New System.Windows.Forms.CheckBox
        Me.chkfr2Yes3 = New System.Windows.Forms.CheckBox
        Me.chkfr2Yes2 = New System.Windows.Forms.CheckBox
        Me.chkfr2Yes1 = New System.Windows.Forms.CheckBox
        Me.chkfr2Yes0 = New System.Windows.Forms.CheckBox
        Me._Label4_4 = New System.Windows.Forms.Label
        Me._lblfr3_5 = New System.Windows.Forms.Label
        Me._lblfr3_4 = New System.Windows.Forms.Label
        Me._lblfr3_3 = New System.Windows.Forms.Label
        Me._lblfr3_2 = New System.Windows.Forms.Label
        Me._lblfr3_1 = New System.Windows.Forms.Label
        Me._lblfr3_0 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.cmdt4Prev = New System.Windows.Forms.Button
        Me.cmdt4Next = New System.Windows.Forms.Button
        Me.chkfr3No4 = New System.Windows.Forms.CheckBox
        Me.chkfr3No3 = New System.Windows.Forms.CheckBox
        Me.chkfr3No2 = New System.Windows.Forms.CheckBox
        Me.chkfr3No1 = New System.Windows.Forms.CheckBox
        Me.chkfr3No0 = New System.Windows.Forms.CheckBox
        Me.chkfr3Yes4 = New System.Windows.Forms.CheckBox
        Me.chkfr3Yes3 = New System.Windows.Forms.CheckBox
        Me.chkfr3Yes2 = New System.Windows.Forms.CheckBox
        Me.chkfr3Yes1 = New System.Windows.Forms.CheckBox
        Me.chkfr3Yes0 = New System.Windows.Forms.CheckBox
        Me._Label4_3 = New System.Windows.Forms.Label
        Me._lblfr4_4 = New System.Windows.Forms.Label
        Me._lblfr4_3 = New System.Windows.Forms.Label
        Me._lblfr4_2 = New System.Windows.Forms.Label
        Me._lblfr4_1 = New System.Windows.Forms.Label
        Me._lblfr4_0 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.cmdt5Prev = New System.Windows.Forms.Button
        Me.cmdt5Next = New System.Windows.Forms.Button
        Me.chkfr46 = New System.Windows.Forms.CheckBox
        Me.chkfr45 = New System.Windows.Forms.CheckBox
        Me.chkfr44 = New System.Windows.Forms.CheckBox
        Me.chkfr43 = New System.Windows.Forms.CheckBox
        Me.chkfr42 = New System.Windows.Forms.CheckBox
        Me.chkfr41 = New System.Windows.Forms.CheckBox
        Me.chkfr40 = New System.Windows.Forms.CheckBox
        Me._Label4_0 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.cmdt6Prev = New System.Windows.Forms.Button
        Me.cmdt6Next = New System.Windows.Forms.Button
        Me.chkfr511 = New System.Windows.Forms.CheckBox
        Me.chkfr513 = New System.Windows.Forms.CheckBox
        Me.chkfr512 = New System.Windows.Forms.CheckBox
        Me.chkfr510 = New System.Windows.Forms.CheckBox
        Me.chkfr59 = New System.Windows.Forms.CheckBox
        Me.chkfr58 = New System.Windows.Forms.CheckBox
        Me.chkfr57 = New System.Windows.Forms.CheckBox
        Me.chkfr56 = New System.Windows.Forms.CheckBox
        Me.chkfr55 = New System.Windows.Forms.CheckBox
        Me.chkfr54 = New System.Windows.Forms.CheckBox
        Me.chkfr53 = New System.Windows.Forms.CheckBox
        Me.chkfr52 = New System.Windows.Forms.CheckBox
        Me.chkfr51 = New System.Windows.Forms.CheckBox
        Me.chkfr50 = New System.Windows.Forms.CheckBox
        Me.Label12 = New System.Windows.Forms.Label
        Me._lblques6_2 = New System.Windows.Forms.Label
        Me._lblques6_1 = New System.Windows.Forms.Label
        Me._lblques6_0 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.cmdt7Prev = New System.Windows.Forms.Button
        Me.cmdt7Next = New System.Windows.Forms.Button
        Me.chkfr69 = New System.Windows.Forms.CheckBox
        Me.chkfr68 = New System.Windows.Forms.CheckBox
        Me.chkfr67 = New System.Windows.Forms.CheckBox
        Me.chkfr66 = New System.Windows.Forms.CheckBox
        Me.chkfr65 = New System.Windows.Forms.CheckBox
        Me.chkfr64 = New System.Windows.Forms.CheckBox
        Me.chkfr63 = New System.Windows.Forms.CheckBox
        Me.chkfr62 = New System.Windows.Forms.CheckBox
        Me.chkfr61 = New System.Windows.Forms.CheckBox
        Me.chkfr60 = New System.Windows.Forms.CheckBox
        Me._Label4_1 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.cmdt8Prev = New System.Windows.Forms.Button
        Me.cmdt8Next = New System.Windows.Forms.Button
        Me.chkfr74 = New System.Windows.Forms.CheckBox
        Me.chkfr73 = New System.Windows.Forms.CheckBox
        Me.chkfr72 = New System.Windows.Forms.CheckBox
        Me.chkfr71 = New System.Windows.Forms.CheckBox
        Me.chkfr70 = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TabPage9 = New System.Windows.Forms.TabPage
        Me.cmdt9Prev = New System.Windows.Forms.Button
        Me.cmdt9Update = New System.Windows.Forms.Button
        Me.chkfr811 = New System.Windows.Forms.CheckBox
        Me.chkfr810 = New System.Windows.Forms.CheckBox
        Me.chkfr89 = New System.Windows.Forms.CheckBox
        Me.chkfr88 = New System.Windows.Forms.CheckBox
        Me.chkfr87 = New System.Windows.Forms.CheckBox
        Me.chkfr86 = New System.Windows.Forms.CheckBox
        Me.chkfr85 = New System.Windows.Forms.CheckBox
        Me.chkfr84 = New System.Windows.Forms.CheckBox
        Me.chkfr83 = New System.Windows.Forms.CheckBox
        Me.chkfr82 = New System.Windows.Forms.CheckBox
        Me.chkfr81 = New System.Windows.Forms.CheckBox
        Me.chkfr80 = New System.Windows.Forms.CheckBox
        Me._Label4_2 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblNewSDS = New System.Windows.Forms.Label
        Me.lblNewPDS = New System.Windows.Forms.Label
        Me.lblname = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.cmdQuit = New System.Windows.Forms.Button
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.lblsds = New System.Windows.Forms.Label
        Me.lblpds = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmdHelp = New System.Windows.Forms.Button
        Me.PanelHelp = New System.Windows.Forms.Panel
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.txthelp = New System.Windows.Forms.TextBox
        Me.cmdCloseHelp = New System.Windows.Forms.Button
        Me.tc1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.PanelHelp.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'tc1
        '
        Me.tc1.Controls.Add(Me.TabPage1)
        Me.tc1.Controls.Add(Me.TabPage2)
        Me.tc1.Controls.Add(Me.TabPage3)
        Me.tc1.Controls.Add(Me.TabPage4)
        Me.tc1.Controls.Add(Me.TabPage5)
        Me.tc1.Controls.Add(Me.TabPage6)
        Me.tc1.Controls.Add(Me.TabPage7)
        Me.tc1.Controls.Add(Me.TabPage8)
        Me.tc1.Controls.Add(Me.TabPage9)
        Me.tc1.Location = New System.Drawing.Point(12, 24)
        Me.tc1.Name = "tc1"
        Me.tc1.SelectedIndex = 0
        Me.tc1.Size = New System.Drawing.Size(553, 376)
        Me.tc1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.optfr1A0)
        Me.TabPage1.Controls.Add(Me.optfr1A1)
        Me.TabPage1.Controls.Add(Me.cmdt1Next)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(545, 350)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Q 1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'optfr1A0
        '
        Me.optfr1A0.BackColor = System.Drawing.Color.Transparent
        Me.optfr1A0.Cursor = System.Windows.Forms.Cursors.Default
        Me.optfr1A0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optfr1A0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optfr1A0.Location = New System.Drawing.Point(40, 47)
        Me.optfr1A0.Name = "optfr1A0"
        Me.optfr1A0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optfr1A0.Size = New System.Drawing.Size(361, 22)
        Me.optfr1A0.TabIndex = 131
        Me.optfr1A0.TabStop = True
        Me.optfr1A0.Text = "Line (e.g. engineering, manufacturing, sales, marketing, etc.)"
        Me.optfr1A0.UseVisualStyleBackColor = False
        '
        'optfr1A1
        '
        Me.optfr1A1.BackColor = System.Drawing.Color.Transparent
        Me.optfr1A1.Cursor = System.Windows.Forms.Cursors.Default
        Me.optfr1A1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optfr1A1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optfr1A1.Location = New System.Drawing.Point(40, 75)
        Me.optfr1A1.Name = "optfr1A1"
        Me.optfr1A1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optfr1A1.Size = New System.Drawing.Size(361, 17)
        Me.optfr1A1.TabIndex = 130
        Me.optfr1A1.TabStop = True
        Me.optfr1A1.Text = "Staff (e.g. human resources, MIS, administrative assistant, etc.)"
        Me.optfr1A1.UseVisualStyleBackColor = False
        '
        'cmdt1Next
        '
        Me.cmdt1Next.Location = New System.Drawing.Point(476, 322)
        Me.cmdt1Next.Name = "cmdt1Next"
        Me.cmdt1Next.Size = New System.Drawing.Size(56, 22)
        Me.cmdt1Next.TabIndex = 129
        Me.cmdt1Next.Text = "Next >"
        Me.cmdt1Next.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(37, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(203, 16)
        Me.Label4.TabIndex = 123
        Me.Label4.Text = "1.  Is this Person's job function:"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.cmdt2Prev)
        Me.TabPage2.Controls.Add(Me.optfr1B0)
        Me.TabPage2.Controls.Add(Me.optfr1B1)
        Me.TabPage2.Controls.Add(Me.cmdt2Next)
        Me.TabPage2.Controls.Add(Me.lbl2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(545, 350)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Q 2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'cmdt2Prev
        '
        Me.cmdt2Prev.Location = New System.Drawing.Point(30, 322)
        Me.cmdt2Prev.Name = "cmdt2Prev"
        Me.cmdt2Prev.Size = New System.Drawing.Size(56, 22)
        Me.cmdt2Prev.TabIndex = 135
        Me.cmdt2Prev.Text = "< Prev"
        Me.cmdt2Prev.UseVisualStyleBackColor = True
        '
        'optfr1B0
        '
        Me.optfr1B0.BackColor = System.Drawing.Color.Transparent
        Me.optfr1B0.Cursor = System.Windows.Forms.Cursors.Default
        Me.optfr1B0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optfr1B0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optfr1B0.Location = New System.Drawing.Point(40, 49)
        Me.optfr1B0.Name = "optfr1B0"
        Me.optfr1B0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optfr1B0.Size = New System.Drawing.Size(349, 17)
        Me.optfr1B0.TabIndex = 134
        Me.optfr1B0.TabStop = True
        Me.optfr1B0.Text = "People Oriented (e.g. management, sales, customer support, etc.)"
        Me.optfr1B0.UseVisualStyleBackColor = False
        '
        'optfr1B1
        '
        Me.optfr1B1.BackColor = System.Drawing.Color.Transparent
        Me.optfr1B1.Cursor = System.Windows.Forms.Cursors.Default
        Me.optfr1B1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optfr1B1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optfr1B1.Location = New System.Drawing.Point(40, 73)
        Me.optfr1B1.Name = "optfr1B1"
        Me.optfr1B1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optfr1B1.Size = New System.Drawing.Size(349, 17)
        Me.optfr1B1.TabIndex = 133
        Me.optfr1B1.TabStop = True
        Me.optfr1B1.Text = "Things Oriented (e.g. engineering, programming, R&&D, etc.)"
        Me.optfr1B1.UseVisualStyleBackColor = False
        '
        'cmdt2Next
        '
        Me.cmdt2Next.Location = New System.Drawing.Point(476, 322)
        Me.cmdt2Next.Name = "cmdt2Next"
        Me.cmdt2Next.Size = New System.Drawing.Size(56, 22)
        Me.cmdt2Next.TabIndex = 132
        Me.cmdt2Next.Text = "Next >"
        Me.cmdt2Next.UseVisualStyleBackColor = True
        '
        'lbl2
        '
        Me.lbl2.BackColor = System.Drawing.Color.Transparent
        Me.lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl2.Location = New System.Drawing.Point(37, 20)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl2.Size = New System.Drawing.Size(245, 17)
        Me.lbl2.TabIndex = 130
        Me.lbl2.Text = "2.  Is this Person's job function:"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.cmdt3Prev)
        Me.TabPage3.Controls.Add(Me.cmdt3Next)
        Me.TabPage3.Controls.Add(Me.chkfr2No5)
        Me.TabPage3.Controls.Add(Me.chkfr2No4)
        Me.TabPage3.Controls.Add(Me.chkfr2No3)
        Me.TabPage3.Controls.Add(Me.chkfr2No2)
        Me.TabPage3.Controls.Add(Me.chkfr2No1)
        Me.TabPage3.Controls.Add(Me.chkfr2No0)
        Me.TabPage3.Controls.Add(Me.chkfr2Yes5)
        Me.TabPage3.Controls.Add(Me.chkfr2Yes4)
        Me.TabPage3.Controls.Add(Me.chkfr2Yes3)
        Me.TabPage3.Controls.Add(Me.chkfr2Yes2)
        Me.TabPage3.Controls.Add(Me.chkfr2Yes1)
        Me.TabPage3.Controls.Add(Me.chkfr2Yes0)
        Me.TabPage3.Controls.Add(Me._Label4_4)
        Me.TabPage3.Controls.Add(Me._lblfr3_5)
        Me.TabPage3.Controls.Add(Me._lblfr3_4)
        Me.TabPage3.Controls.Add(Me._lblfr3_3)
        Me.TabPage3.Controls.Add(Me._lblfr3_2)
        Me.TabPage3.Controls.Add(Me._lblfr3_1)
        Me.TabPage3.Controls.Add(Me._lblfr3_0)
        Me.TabPage3.Controls.Add(Me.Label11)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(545, 350)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Q 3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'cmdt3Prev
        '
        Me.cmdt3Prev.Location = New System.Drawing.Point(29, 322)
        Me.cmdt3Prev.Name = "cmdt3Prev"
        Me.cmdt3Prev.Size = New System.Drawing.Size(56, 22)
        Me.cmdt3Prev.TabIndex = 136
        Me.cmdt3Prev.Text = "< Prev"
        Me.cmdt3Prev.UseVisualStyleBackColor = True
        '
        'cmdt3Next
        '
        Me.cmdt3Next.Location = New System.Drawing.Point(476, 322)
        Me.cmdt3Next.Name = "cmdt3Next"
        Me.cmdt3Next.Size = New System.Drawing.Size(56, 22)
        Me.cmdt3Next.TabIndex = 134
        Me.cmdt3Next.Text = "Next >"
        Me.cmdt3Next.UseVisualStyleBackColor = True
        '
        'chkfr2No5
        '
        Me.chkfr2No5.BackColor = System.Drawing.Color.Transparent
        Me.chkfr2No5.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr2No5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr2No5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr2No5.Location = New System.Drawing.Point(265, 177)
        Me.chkfr2No5.Name = "chkfr2No5"
        Me.chkfr2No5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr2No5.Size = New System.Drawing.Size(49, 25)
        Me.chkfr2No5.TabIndex = 126
        Me.chkfr2No5.Text = "No"
        Me.chkfr2No5.UseVisualStyleBackColor = False
        '
        'chkfr2No4
        '
        Me.chkfr2No4.BackColor = System.Drawing.Color.Transparent
        Me.chkfr2No4.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr2No4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr2No4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr2No4.Location = New System.Drawing.Point(265, 153)
        Me.chkfr2No4.Name = "chkfr2No4"
        Me.chkfr2No4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr2No4.Size = New System.Drawing.Size(49, 25)
        Me.chkfr2No4.TabIndex = 125
        Me.chkfr2No4.Text = "No"
        Me.chkfr2No4.UseVisualStyleBackColor = False
        '
        'chkfr2No3
        '
        Me.chkfr2No3.BackColor = System.Drawing.Color.Transparent
        Me.chkfr2No3.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr2No3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr2No3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr2No3.Location = New System.Drawing.Point(265, 129)
        Me.chkfr2No3.Name = "chkfr2No3"
        Me.chkfr2No3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr2No3.Size = New System.Drawing.Size(49, 25)
        Me.chkfr2No3.TabIndex = 124
        Me.chkfr2No3.Text = "No"
        Me.chkfr2No3.UseVisualStyleBackColor = False
        '
        'chkfr2No2
        '
        Me.chkfr2No2.BackColor = System.Drawing.Color.Transparent
        Me.chkfr2No2.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr2No2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr2No2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr2No2.Location = New System.Drawing.Point(265, 105)
        Me.chkfr2No2.Name = "chkfr2No2"
        Me.chkfr2No2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr2No2.Size = New System.Drawing.Size(49, 25)
        Me.chkfr2No2.TabIndex = 123
        Me.chkfr2No2.Text = "No"
        Me.chkfr2No2.UseVisualStyleBackColor = False
        '
        'chkfr2No1
        '
        Me.chkfr2No1.BackColor = System.Drawing.Color.Transparent
        Me.chkfr2No1.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr2No1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr2No1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr2No1.Location = New System.Drawing.Point(265, 81)
        Me.chkfr2No1.Name = "chkfr2No1"
        Me.chkfr2No1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr2No1.Size = New System.Drawing.Size(49, 25)
        Me.chkfr2No1.TabIndex = 122
        Me.chkfr2No1.Text = "No"
        Me.chkfr2No1.UseVisualStyleBackColor = False
        '
        'chkfr2No0
        '
        Me.chkfr2No0.BackColor = System.Drawing.Color.Transparent
        Me.chkfr2No0.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr2No0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr2No0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr2No0.Location = New System.Drawing.Point(265, 57)
        Me.chkfr2No0.Name = "chkfr2No0"
        Me.chkfr2No0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr2No0.Size = New System.Drawing.Size(49, 25)
        Me.chkfr2No0.TabIndex = 121
        Me.chkfr2No0.Text = "No"
        Me.chkfr2No0.UseVisualStyleBackColor = False
        '
        'chkfr2Yes5
        '
        Me.chkfr2Yes5.BackColor = System.Drawing.Color.Transparent
        Me.chkfr2Yes5.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr2Yes5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr2Yes5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr2Yes5.Location = New System.Drawing.Point(209, 177)
        Me.chkfr2Yes5.Name = "chkfr2Yes5"
        Me.chkfr2Yes5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr2Yes5.Size = New System.Drawing.Size(49, 25)
        Me.chkfr2Yes5.TabIndex = 120
        Me.chkfr2Yes5.Text = "Yes "
        Me.chkfr2Yes5.UseVisualStyleBackColor = False
        '
        'chkfr2Yes4
        '
        Me.chkfr2Yes4.BackColor = System.Drawing.Color.Transparent
        Me.chkfr2Yes4.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr2Yes4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr2Yes4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr2Yes4.Location = New System.Drawing.Point(209, 153)
        Me.chkfr2Yes4.Name = "chkfr2Yes4"
        Me.chkfr2Yes4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr2Yes4.Size = New System.Drawing.Size(49, 25)
        Me.chkfr2Yes4.TabIndex = 119
        Me.chkfr2Yes4.Text = "Yes "
        Me.chkfr2Yes4.UseVisualStyleBackColor = False
        '
        'chkfr2Yes3
        '
        Me.chkfr2Yes3.BackColor = System.Drawing.Color.Transparent
        Me.chkfr2Yes3.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr2Yes3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr2Yes3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr2Yes3.Location = New System.Drawing.Point(209, 129)
        Me.chkfr2Yes3.Name = "chkfr2Yes3"
        Me.chkfr2Yes3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr2Yes3.Size = New System.Drawing.Size(49, 25)
        Me.chkfr2Yes3.TabIndex = 118
        Me.chkfr2Yes3.Text = "Yes "
        Me.chkfr2Yes3.UseVisualStyleBackColor = False
        '
        'chkfr2Yes2
        '
        Me.chkfr2Yes2.BackColor = System.Drawing.Color.Transparent
        Me.chkfr2Yes2.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr2Yes2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr2Yes2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr2Yes2.Location = New System.Drawing.Point(209, 105)
        Me.chkfr2Yes2.Name = "chkfr2Yes2"
        Me.chkfr2Yes2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr2Yes2.Size = New System.Drawing.Size(49, 25)
        Me.chkfr2Yes2.TabIndex = 117
        Me.chkfr2Yes2.Text = "Yes "
        Me.chkfr2Yes2.UseVisualStyleBackColor = False
        '
        'chkfr2Yes1
        '
        Me.chkfr2Yes1.BackColor = System.Drawing.Color.Transparent
        Me.chkfr2Yes1.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr2Yes1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr2Yes1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr2Yes1.Location = New System.Drawing.Point(209, 81)
        Me.chkfr2Yes1.Name = "chkfr2Yes1"
        Me.chkfr2Yes1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr2Yes1.Size = New System.Drawing.Size(49, 25)
        Me.chkfr2Yes1.TabIndex = 116
        Me.chkfr2Yes1.Text = "Yes "
        Me.chkfr2Yes1.UseVisualStyleBackColor = False
        '
        'chkfr2Yes0
        '
        Me.chkfr2Yes0.BackColor = System.Drawing.Color.Transparent
        Me.chkfr2Yes0.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr2Yes0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr2Yes0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr2Yes0.Location = New System.Drawing.Point(209, 57)
        Me.chkfr2Yes0.Name = "chkfr2Yes0"
        Me.chkfr2Yes0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr2Yes0.Size = New System.Drawing.Size(49, 25)
        Me.chkfr2Yes0.TabIndex = 115
        Me.chkfr2Yes0.Text = "Yes "
        Me.chkfr2Yes0.UseVisualStyleBackColor = False
        '
        '_Label4_4
        '
        Me._Label4_4.BackColor = System.Drawing.Color.Transparent
        Me._Label4_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label4_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label4_4.Location = New System.Drawing.Point(168, 33)
        Me._Label4_4.Name = "_Label4_4"
        Me._Label4_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label4_4.Size = New System.Drawing.Size(253, 18)
        Me._Label4_4.TabIndex = 133
        Me._Label4_4.Text = "(check as many categories as you know)"
        '
        '_lblfr3_5
        '
        Me._lblfr3_5.BackColor = System.Drawing.Color.Transparent
        Me._lblfr3_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblfr3_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblfr3_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblfr3_5.Location = New System.Drawing.Point(49, 181)
        Me._lblfr3_5.Name = "_lblfr3_5"
        Me._lblfr3_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblfr3_5.Size = New System.Drawing.Size(153, 25)
        Me._lblfr3_5.TabIndex = 132
        Me._lblfr3_5.Text = "Readily shares information:"
        Me._lblfr3_5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblfr3_4
        '
        Me._lblfr3_4.BackColor = System.Drawing.Color.Transparent
        Me._lblfr3_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblfr3_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblfr3_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblfr3_4.Location = New System.Drawing.Point(49, 157)
        Me._lblfr3_4.Name = "_lblfr3_4"
        Me._lblfr3_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblfr3_4.Size = New System.Drawing.Size(153, 25)
        Me._lblfr3_4.TabIndex = 131
        Me._lblfr3_4.Text = "Asks you lots of questions:"
        Me._lblfr3_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblfr3_3
        '
        Me._lblfr3_3.BackColor = System.Drawing.Color.Transparent
        Me._lblfr3_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblfr3_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblfr3_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblfr3_3.Location = New System.Drawing.Point(40, 133)
        Me._lblfr3_3.Name = "_lblfr3_3"
        Me._lblfr3_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblfr3_3.Size = New System.Drawing.Size(162, 25)
        Me._lblfr3_3.TabIndex = 130
        Me._lblfr3_3.Text = "Patient and listens to you:"
        Me._lblfr3_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblfr3_2
        '
        Me._lblfr3_2.BackColor = System.Drawing.Color.Transparent
        Me._lblfr3_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblfr3_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblfr3_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblfr3_2.Location = New System.Drawing.Point(40, 109)
        Me._lblfr3_2.Name = "_lblfr3_2"
        Me._lblfr3_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblfr3_2.Size = New System.Drawing.Size(162, 25)
        Me._lblfr3_2.TabIndex = 129
        Me._lblfr3_2.Text = "Delegates you to someone else:"
        Me._lblfr3_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblfr3_1
        '
        Me._lblfr3_1.BackColor = System.Drawing.Color.Transparent
        Me._lblfr3_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblfr3_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblfr3_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblfr3_1.Location = New System.Drawing.Point(45, 85)
        Me._lblfr3_1.Name = "_lblfr3_1"
        Me._lblfr3_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblfr3_1.Size = New System.Drawing.Size(157, 25)
        Me._lblfr3_1.TabIndex = 128
        Me._lblfr3_1.Text = "Makes appointments readily:"
        Me._lblfr3_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblfr3_0
        '
        Me._lblfr3_0.BackColor = System.Drawing.Color.Transparent
        Me._lblfr3_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblfr3_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblfr3_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblfr3_0.Location = New System.Drawing.Point(49, 61)
        Me._lblfr3_0.Name = "_lblfr3_0"
        Me._lblfr3_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblfr3_0.Size = New System.Drawing.Size(153, 25)
        Me._lblfr3_0.TabIndex = 127
        Me._lblfr3_0.Text = "Returns Telephone Calls:"
        Me._lblfr3_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(37, 14)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(442, 37)
        Me.Label11.TabIndex = 114
        Me.Label11.Text = "3.  On your initial, or early, telephone contacts how did this person respond to y" & _
            "ou?"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.cmdt4Prev)
        Me.TabPage4.Controls.Add(Me.cmdt4Next)
        Me.TabPage4.Controls.Add(Me.chkfr3No4)
        Me.TabPage4.Controls.Add(Me.chkfr3No3)
        Me.TabPage4.Controls.Add(Me.chkfr3No2)
        Me.TabPage4.Controls.Add(Me.chkfr3No1)
        Me.TabPage4.Controls.Add(Me.chkfr3No0)
        Me.TabPage4.Controls.Add(Me.chkfr3Yes4)
        Me.TabPage4.Controls.Add(Me.chkfr3Yes3)
        Me.TabPage4.Controls.Add(Me.chkfr3Yes2)
        Me.TabPage4.Controls.Add(Me.chkfr3Yes1)
        Me.TabPage4.Controls.Add(Me.chkfr3Yes0)
        Me.TabPage4.Controls.Add(Me._Label4_3)
        Me.TabPage4.Controls.Add(Me._lblfr4_4)
        Me.TabPage4.Controls.Add(Me._lblfr4_3)
        Me.TabPage4.Controls.Add(Me._lblfr4_2)
        Me.TabPage4.Controls.Add(Me._lblfr4_1)
        Me.TabPage4.Controls.Add(Me._lblfr4_0)
        Me.TabPage4.Controls.Add(Me.Label10)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(545, 350)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Q 4"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'cmdt4Prev
        '
        Me.cmdt4Prev.Location = New System.Drawing.Point(29, 322)
        Me.cmdt4Prev.Name = "cmdt4Prev"
        Me.cmdt4Prev.Size = New System.Drawing.Size(56, 22)
        Me.cmdt4Prev.TabIndex = 136
        Me.cmdt4Prev.Text = "< Prev"
        Me.cmdt4Prev.UseVisualStyleBackColor = True
        '
        'cmdt4Next
        '
        Me.cmdt4Next.Location = New System.Drawing.Point(476, 322)
        Me.cmdt4Next.Name = "cmdt4Next"
        Me.cmdt4Next.Size = New System.Drawing.Size(56, 22)
        Me.cmdt4Next.TabIndex = 133
        Me.cmdt4Next.Text = "Next >"
        Me.cmdt4Next.UseVisualStyleBackColor = True
        '
        'chkfr3No4
        '
        Me.chkfr3No4.BackColor = System.Drawing.Color.Transparent
        Me.chkfr3No4.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr3No4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr3No4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr3No4.Location = New System.Drawing.Point(251, 157)
        Me.chkfr3No4.Name = "chkfr3No4"
        Me.chkfr3No4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr3No4.Size = New System.Drawing.Size(49, 25)
        Me.chkfr3No4.TabIndex = 123
        Me.chkfr3No4.Text = "No"
        Me.chkfr3No4.UseVisualStyleBackColor = False
        '
        'chkfr3No3
        '
        Me.chkfr3No3.BackColor = System.Drawing.Color.Transparent
        Me.chkfr3No3.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr3No3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr3No3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr3No3.Location = New System.Drawing.Point(251, 133)
        Me.chkfr3No3.Name = "chkfr3No3"
        Me.chkfr3No3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr3No3.Size = New System.Drawing.Size(49, 25)
        Me.chkfr3No3.TabIndex = 122
        Me.chkfr3No3.Text = "No"
        Me.chkfr3No3.UseVisualStyleBackColor = False
        '
        'chkfr3No2
        '
        Me.chkfr3No2.BackColor = System.Drawing.Color.Transparent
        Me.chkfr3No2.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr3No2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr3No2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr3No2.Location = New System.Drawing.Point(251, 109)
        Me.chkfr3No2.Name = "chkfr3No2"
        Me.chkfr3No2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr3No2.Size = New System.Drawing.Size(49, 25)
        Me.chkfr3No2.TabIndex = 121
        Me.chkfr3No2.Text = "No"
        Me.chkfr3No2.UseVisualStyleBackColor = False
        '
        'chkfr3No1
        '
        Me.chkfr3No1.BackColor = System.Drawing.Color.Transparent
        Me.chkfr3No1.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr3No1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr3No1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr3No1.Location = New System.Drawing.Point(251, 85)
        Me.chkfr3No1.Name = "chkfr3No1"
        Me.chkfr3No1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr3No1.Size = New System.Drawing.Size(49, 25)
        Me.chkfr3No1.TabIndex = 120
        Me.chkfr3No1.Text = "No"
        Me.chkfr3No1.UseVisualStyleBackColor = False
        '
        'chkfr3No0
        '
        Me.chkfr3No0.BackColor = System.Drawing.Color.Transparent
        Me.chkfr3No0.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr3No0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr3No0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr3No0.Location = New System.Drawing.Point(251, 61)
        Me.chkfr3No0.Name = "chkfr3No0"
        Me.chkfr3No0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr3No0.Size = New System.Drawing.Size(49, 25)
        Me.chkfr3No0.TabIndex = 119
        Me.chkfr3No0.Text = "No"
        Me.chkfr3No0.UseVisualStyleBackColor = False
        '
        'chkfr3Yes4
        '
        Me.chkfr3Yes4.BackColor = System.Drawing.Color.Transparent
        Me.chkfr3Yes4.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr3Yes4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr3Yes4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr3Yes4.Location = New System.Drawing.Point(180, 157)
        Me.chkfr3Yes4.Name = "chkfr3Yes4"
        Me.chkfr3Yes4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr3Yes4.Size = New System.Drawing.Size(56, 25)
        Me.chkfr3Yes4.TabIndex = 118
        Me.chkfr3Yes4.Text = "Yes "
        Me.chkfr3Yes4.UseVisualStyleBackColor = False
        '
        'chkfr3Yes3
        '
        Me.chkfr3Yes3.BackColor = System.Drawing.Color.Transparent
        Me.chkfr3Yes3.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr3Yes3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr3Yes3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr3Yes3.Location = New System.Drawing.Point(180, 133)
        Me.chkfr3Yes3.Name = "chkfr3Yes3"
        Me.chkfr3Yes3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr3Yes3.Size = New System.Drawing.Size(56, 25)
        Me.chkfr3Yes3.TabIndex = 117
        Me.chkfr3Yes3.Text = "Yes "
        Me.chkfr3Yes3.UseVisualStyleBackColor = False
        '
        'chkfr3Yes2
        '
        Me.chkfr3Yes2.BackColor = System.Drawing.Color.Transparent
        Me.chkfr3Yes2.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr3Yes2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr3Yes2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr3Yes2.Location = New System.Drawing.Point(180, 109)
        Me.chkfr3Yes2.Name = "chkfr3Yes2"
        Me.chkfr3Yes2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr3Yes2.Size = New System.Drawing.Size(56, 25)
        Me.chkfr3Yes2.TabIndex = 116
        Me.chkfr3Yes2.Text = "Yes "
        Me.chkfr3Yes2.UseVisualStyleBackColor = False
        '
        'chkfr3Yes1
        '
        Me.chkfr3Yes1.BackColor = System.Drawing.Color.Transparent
        Me.chkfr3Yes1.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr3Yes1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr3Yes1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr3Yes1.Location = New System.Drawing.Point(180, 85)
        Me.chkfr3Yes1.Name = "chkfr3Yes1"
        Me.chkfr3Yes1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr3Yes1.Size = New System.Drawing.Size(56, 25)
        Me.chkfr3Yes1.TabIndex = 115
        Me.chkfr3Yes1.Text = "Yes "
        Me.chkfr3Yes1.UseVisualStyleBackColor = False
        '
        'chkfr3Yes0
        '
        Me.chkfr3Yes0.BackColor = System.Drawing.Color.Transparent
        Me.chkfr3Yes0.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr3Yes0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr3Yes0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr3Yes0.Location = New System.Drawing.Point(180, 61)
        Me.chkfr3Yes0.Name = "chkfr3Yes0"
        Me.chkfr3Yes0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr3Yes0.Size = New System.Drawing.Size(56, 25)
        Me.chkfr3Yes0.TabIndex = 114
        Me.chkfr3Yes0.Text = "Yes "
        Me.chkfr3Yes0.UseVisualStyleBackColor = False
        '
        '_Label4_3
        '
        Me._Label4_3.BackColor = System.Drawing.Color.Transparent
        Me._Label4_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label4_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label4_3.Location = New System.Drawing.Point(243, 31)
        Me._Label4_3.Name = "_Label4_3"
        Me._Label4_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label4_3.Size = New System.Drawing.Size(264, 16)
        Me._Label4_3.TabIndex = 129
        Me._Label4_3.Text = "(check as many categories as you know)"
        '
        '_lblfr4_4
        '
        Me._lblfr4_4.BackColor = System.Drawing.Color.Transparent
        Me._lblfr4_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblfr4_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblfr4_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblfr4_4.Location = New System.Drawing.Point(61, 161)
        Me._lblfr4_4.Name = "_lblfr4_4"
        Me._lblfr4_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblfr4_4.Size = New System.Drawing.Size(105, 17)
        Me._lblfr4_4.TabIndex = 128
        Me._lblfr4_4.Text = "Sent someone else:"
        Me._lblfr4_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblfr4_3
        '
        Me._lblfr4_3.BackColor = System.Drawing.Color.Transparent
        Me._lblfr4_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblfr4_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblfr4_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblfr4_3.Location = New System.Drawing.Point(97, 137)
        Me._lblfr4_3.Name = "_lblfr4_3"
        Me._lblfr4_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblfr4_3.Size = New System.Drawing.Size(73, 17)
        Me._lblfr4_3.TabIndex = 127
        Me._lblfr4_3.Text = "Inquisitive:"
        Me._lblfr4_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblfr4_2
        '
        Me._lblfr4_2.BackColor = System.Drawing.Color.Transparent
        Me._lblfr4_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblfr4_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblfr4_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblfr4_2.Location = New System.Drawing.Point(41, 113)
        Me._lblfr4_2.Name = "_lblfr4_2"
        Me._lblfr4_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblfr4_2.Size = New System.Drawing.Size(129, 17)
        Me._lblfr4_2.TabIndex = 126
        Me._lblfr4_2.Text = "Business like demeanor:"
        Me._lblfr4_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblfr4_1
        '
        Me._lblfr4_1.BackColor = System.Drawing.Color.Transparent
        Me._lblfr4_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblfr4_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblfr4_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblfr4_1.Location = New System.Drawing.Point(41, 89)
        Me._lblfr4_1.Name = "_lblfr4_1"
        Me._lblfr4_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblfr4_1.Size = New System.Drawing.Size(129, 17)
        Me._lblfr4_1.TabIndex = 125
        Me._lblfr4_1.Text = "Warm greeting:"
        Me._lblfr4_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblfr4_0
        '
        Me._lblfr4_0.BackColor = System.Drawing.Color.Transparent
        Me._lblfr4_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblfr4_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblfr4_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblfr4_0.Location = New System.Drawing.Point(41, 65)
        Me._lblfr4_0.Name = "_lblfr4_0"
        Me._lblfr4_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblfr4_0.Size = New System.Drawing.Size(129, 17)
        Me._lblfr4_0.TabIndex = 124
        Me._lblfr4_0.Text = "Made you wait:"
        Me._lblfr4_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(37, 14)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(456, 37)
        Me.Label10.TabIndex = 113
        Me.Label10.Text = "4.  When you had your first appointment with this person, how did he or she greet" & _
            " you in the lobby?"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.cmdt5Prev)
        Me.TabPage5.Controls.Add(Me.cmdt5Next)
        Me.TabPage5.Controls.Add(Me.chkfr46)
        Me.TabPage5.Controls.Add(Me.chkfr45)
        Me.TabPage5.Controls.Add(Me.chkfr44)
        Me.TabPage5.Controls.Add(Me.chkfr43)
        Me.TabPage5.Controls.Add(Me.chkfr42)
        Me.TabPage5.Controls.Add(Me.chkfr41)
        Me.TabPage5.Controls.Add(Me.chkfr40)
        Me.TabPage5.Controls.Add(Me._Label4_0)
        Me.TabPage5.Controls.Add(Me.Label9)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(545, 350)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Q 5"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'cmdt5Prev
        '
        Me.cmdt5Prev.Location = New System.Drawing.Point(29, 322)
        Me.cmdt5Prev.Name = "cmdt5Prev"
        Me.cmdt5Prev.Size = New System.Drawing.Size(56, 22)
        Me.cmdt5Prev.TabIndex = 136
        Me.cmdt5Prev.Text = "< Prev"
        Me.cmdt5Prev.UseVisualStyleBackColor = True
        '
        'cmdt5Next
        '
        Me.cmdt5Next.Location = New System.Drawing.Point(476, 322)
        Me.cmdt5Next.Name = "cmdt5Next"
        Me.cmdt5Next.Size = New System.Drawing.Size(56, 22)
        Me.cmdt5Next.TabIndex = 133
        Me.cmdt5Next.Text = "Next >"
        Me.cmdt5Next.UseVisualStyleBackColor = True
        '
        'chkfr46
        '
        Me.chkfr46.BackColor = System.Drawing.Color.Transparent
        Me.chkfr46.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr46.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr46.Location = New System.Drawing.Point(129, 164)
        Me.chkfr46.Name = "chkfr46"
        Me.chkfr46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr46.Size = New System.Drawing.Size(109, 21)
        Me.chkfr46.TabIndex = 63
        Me.chkfr46.Text = "Attention getting"
        Me.chkfr46.UseVisualStyleBackColor = False
        '
        'chkfr45
        '
        Me.chkfr45.BackColor = System.Drawing.Color.Transparent
        Me.chkfr45.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr45.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr45.Location = New System.Drawing.Point(245, 132)
        Me.chkfr45.Name = "chkfr45"
        Me.chkfr45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr45.Size = New System.Drawing.Size(109, 21)
        Me.chkfr45.TabIndex = 62
        Me.chkfr45.Text = "Casual/functional"
        Me.chkfr45.UseVisualStyleBackColor = False
        '
        'chkfr44
        '
        Me.chkfr44.BackColor = System.Drawing.Color.Transparent
        Me.chkfr44.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr44.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr44.Location = New System.Drawing.Point(129, 132)
        Me.chkfr44.Name = "chkfr44"
        Me.chkfr44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr44.Size = New System.Drawing.Size(109, 21)
        Me.chkfr44.TabIndex = 61
        Me.chkfr44.Text = "Professional"
        Me.chkfr44.UseVisualStyleBackColor = False
        '
        'chkfr43
        '
        Me.chkfr43.BackColor = System.Drawing.Color.Transparent
        Me.chkfr43.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr43.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr43.Location = New System.Drawing.Point(245, 100)
        Me.chkfr43.Name = "chkfr43"
        Me.chkfr43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr43.Size = New System.Drawing.Size(109, 21)
        Me.chkfr43.TabIndex = 60
        Me.chkfr43.Text = "Out-of-date"
        Me.chkfr43.UseVisualStyleBackColor = False
        '
        'chkfr42
        '
        Me.chkfr42.BackColor = System.Drawing.Color.Transparent
        Me.chkfr42.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr42.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr42.Location = New System.Drawing.Point(129, 100)
        Me.chkfr42.Name = "chkfr42"
        Me.chkfr42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr42.Size = New System.Drawing.Size(109, 21)
        Me.chkfr42.TabIndex = 59
        Me.chkfr42.Text = "Fashionable"
        Me.chkfr42.UseVisualStyleBackColor = False
        '
        'chkfr41
        '
        Me.chkfr41.BackColor = System.Drawing.Color.Transparent
        Me.chkfr41.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr41.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr41.Location = New System.Drawing.Point(245, 68)
        Me.chkfr41.Name = "chkfr41"
        Me.chkfr41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr41.Size = New System.Drawing.Size(109, 21)
        Me.chkfr41.TabIndex = 58
        Me.chkfr41.Text = "Expensive"
        Me.chkfr41.UseVisualStyleBackColor = False
        '
        'chkfr40
        '
        Me.chkfr40.BackColor = System.Drawing.Color.Transparent
        Me.chkfr40.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr40.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr40.Location = New System.Drawing.Point(129, 68)
        Me.chkfr40.Name = "chkfr40"
        Me.chkfr40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr40.Size = New System.Drawing.Size(109, 21)
        Me.chkfr40.TabIndex = 57
        Me.chkfr40.Text = "Inexpensive"
        Me.chkfr40.UseVisualStyleBackColor = False
        '
        '_Label4_0
        '
        Me._Label4_0.BackColor = System.Drawing.Color.Transparent
        Me._Label4_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label4_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label4_0.Location = New System.Drawing.Point(57, 36)
        Me._Label4_0.Name = "_Label4_0"
        Me._Label4_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label4_0.Size = New System.Drawing.Size(279, 18)
        Me._Label4_0.TabIndex = 56
        Me._Label4_0.Text = "(check only one box)"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(37, 13)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(439, 25)
        Me.Label9.TabIndex = 55
        Me.Label9.Text = "5.  Which of the following best describe this person's clothing?"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.cmdt6Prev)
        Me.TabPage6.Controls.Add(Me.cmdt6Next)
        Me.TabPage6.Controls.Add(Me.chkfr511)
        Me.TabPage6.Controls.Add(Me.chkfr513)
        Me.TabPage6.Controls.Add(Me.chkfr512)
        Me.TabPage6.Controls.Add(Me.chkfr510)
        Me.TabPage6.Controls.Add(Me.chkfr59)
        Me.TabPage6.Controls.Add(Me.chkfr58)
        Me.TabPage6.Controls.Add(Me.chkfr57)
        Me.TabPage6.Controls.Add(Me.chkfr56)
        Me.TabPage6.Controls.Add(Me.chkfr55)
        Me.TabPage6.Controls.Add(Me.chkfr54)
        Me.TabPage6.Controls.Add(Me.chkfr53)
        Me.TabPage6.Controls.Add(Me.chkfr52)
        Me.TabPage6.Controls.Add(Me.chkfr51)
        Me.TabPage6.Controls.Add(Me.chkfr50)
        Me.TabPage6.Controls.Add(Me.Label12)
        Me.TabPage6.Controls.Add(Me._lblques6_2)
        Me.TabPage6.Controls.Add(Me._lblques6_1)
        Me.TabPage6.Controls.Add(Me._lblques6_0)
        Me.TabPage6.Controls.Add(Me.Label8)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(545, 350)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Q 6"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'cmdt6Prev
        '
        Me.cmdt6Prev.Location = New System.Drawing.Point(29, 321)
        Me.cmdt6Prev.Name = "cmdt6Prev"
        Me.cmdt6Prev.Size = New System.Drawing.Size(56, 22)
        Me.cmdt6Prev.TabIndex = 136
        Me.cmdt6Prev.Text = "< Prev"
        Me.cmdt6Prev.UseVisualStyleBackColor = True
        '
        'cmdt6Next
        '
        Me.cmdt6Next.Location = New System.Drawing.Point(476, 321)
        Me.cmdt6Next.Name = "cmdt6Next"
        Me.cmdt6Next.Size = New System.Drawing.Size(56, 22)
        Me.cmdt6Next.TabIndex = 133
        Me.cmdt6Next.Text = "Next >"
        Me.cmdt6Next.UseVisualStyleBackColor = True
        '
        'chkfr511
        '
        Me.chkfr511.BackColor = System.Drawing.Color.Transparent
        Me.chkfr511.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr511.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr511.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr511.Location = New System.Drawing.Point(109, 296)
        Me.chkfr511.Name = "chkfr511"
        Me.chkfr511.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr511.Size = New System.Drawing.Size(345, 17)
        Me.chkfr511.TabIndex = 129
        Me.chkfr511.Text = "Professional (art work, e.g. paintings, professional photos)"
        Me.chkfr511.UseVisualStyleBackColor = False
        '
        'chkfr513
        '
        Me.chkfr513.BackColor = System.Drawing.Color.Transparent
        Me.chkfr513.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr513.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr513.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr513.Location = New System.Drawing.Point(109, 328)
        Me.chkfr513.Name = "chkfr513"
        Me.chkfr513.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr513.Size = New System.Drawing.Size(345, 17)
        Me.chkfr513.TabIndex = 125
        Me.chkfr513.Text = "One-upsman (objects showing power or importance of this person)"
        Me.chkfr513.UseVisualStyleBackColor = False
        '
        'chkfr512
        '
        Me.chkfr512.BackColor = System.Drawing.Color.Transparent
        Me.chkfr512.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr512.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr512.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr512.Location = New System.Drawing.Point(109, 312)
        Me.chkfr512.Name = "chkfr512"
        Me.chkfr512.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr512.Size = New System.Drawing.Size(345, 17)
        Me.chkfr512.TabIndex = 124
        Me.chkfr512.Text = "Functional (pert charts, work diagrams, schedules, possibly awards)"
        Me.chkfr512.UseVisualStyleBackColor = False
        '
        'chkfr510
        '
        Me.chkfr510.BackColor = System.Drawing.Color.Transparent
        Me.chkfr510.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr510.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr510.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr510.Location = New System.Drawing.Point(109, 280)
        Me.chkfr510.Name = "chkfr510"
        Me.chkfr510.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr510.Size = New System.Drawing.Size(345, 17)
        Me.chkfr510.TabIndex = 123
        Me.chkfr510.Text = "Shrine (diplomas, org. charts, pictures containing this person"
        Me.chkfr510.UseVisualStyleBackColor = False
        '
        'chkfr59
        '
        Me.chkfr59.BackColor = System.Drawing.Color.Transparent
        Me.chkfr59.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr59.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr59.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr59.Location = New System.Drawing.Point(109, 264)
        Me.chkfr59.Name = "chkfr59"
        Me.chkfr59.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr59.Size = New System.Drawing.Size(345, 17)
        Me.chkfr59.TabIndex = 122
        Me.chkfr59.Text = "Austere (very little)"
        Me.chkfr59.UseVisualStyleBackColor = False
        '
        'chkfr58
        '
        Me.chkfr58.BackColor = System.Drawing.Color.Transparent
        Me.chkfr58.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr58.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr58.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr58.Location = New System.Drawing.Point(113, 224)
        Me.chkfr58.Name = "chkfr58"
        Me.chkfr58.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr58.Size = New System.Drawing.Size(345, 17)
        Me.chkfr58.TabIndex = 121
        Me.chkfr58.Text = "Skimmer (small to moderate amount, randomly placed)"
        Me.chkfr58.UseVisualStyleBackColor = False
        '
        'chkfr57
        '
        Me.chkfr57.BackColor = System.Drawing.Color.Transparent
        Me.chkfr57.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr57.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr57.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr57.Location = New System.Drawing.Point(113, 208)
        Me.chkfr57.Name = "chkfr57"
        Me.chkfr57.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr57.Size = New System.Drawing.Size(345, 17)
        Me.chkfr57.TabIndex = 120
        Me.chkfr57.Text = "Aloof (very little on the desk)"
        Me.chkfr57.UseVisualStyleBackColor = False
        '
        'chkfr56
        '
        Me.chkfr56.BackColor = System.Drawing.Color.Transparent
        Me.chkfr56.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr56.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr56.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr56.Location = New System.Drawing.Point(113, 192)
        Me.chkfr56.Name = "chkfr56"
        Me.chkfr56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr56.Size = New System.Drawing.Size(345, 17)
        Me.chkfr56.TabIndex = 119
        Me.chkfr56.Text = "Professional (only the immediate work visible)"
        Me.chkfr56.UseVisualStyleBackColor = False
        '
        'chkfr55
        '
        Me.chkfr55.BackColor = System.Drawing.Color.Transparent
        Me.chkfr55.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr55.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr55.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr55.Location = New System.Drawing.Point(113, 176)
        Me.chkfr55.Name = "chkfr55"
        Me.chkfr55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr55.Size = New System.Drawing.Size(345, 17)
        Me.chkfr55.TabIndex = 118
        Me.chkfr55.Text = "Busy (large quantities NOT so neatly stacked)"
        Me.chkfr55.UseVisualStyleBackColor = False
        '
        'chkfr54
        '
        Me.chkfr54.BackColor = System.Drawing.Color.Transparent
        Me.chkfr54.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr54.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr54.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr54.Location = New System.Drawing.Point(113, 160)
        Me.chkfr54.Name = "chkfr54"
        Me.chkfr54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr54.Size = New System.Drawing.Size(345, 17)
        Me.chkfr54.TabIndex = 117
        Me.chkfr54.Text = "Ordered (large quantities, neatly stacked)"
        Me.chkfr54.UseVisualStyleBackColor = False
        '
        'chkfr53
        '
        Me.chkfr53.BackColor = System.Drawing.Color.Transparent
        Me.chkfr53.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr53.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr53.Location = New System.Drawing.Point(113, 112)
        Me.chkfr53.Name = "chkfr53"
        Me.chkfr53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr53.Size = New System.Drawing.Size(345, 17)
        Me.chkfr53.TabIndex = 116
        Me.chkfr53.Text = "Different (e.g. angled away from walls, conversation corner)"
        Me.chkfr53.UseVisualStyleBackColor = False
        '
        'chkfr52
        '
        Me.chkfr52.BackColor = System.Drawing.Color.Transparent
        Me.chkfr52.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr52.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr52.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr52.Location = New System.Drawing.Point(113, 96)
        Me.chkfr52.Name = "chkfr52"
        Me.chkfr52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr52.Size = New System.Drawing.Size(345, 17)
        Me.chkfr52.TabIndex = 115
        Me.chkfr52.Text = "Power (in the middle of room, square with the wall, and large chair)"
        Me.chkfr52.UseVisualStyleBackColor = False
        '
        'chkfr51
        '
        Me.chkfr51.BackColor = System.Drawing.Color.Transparent
        Me.chkfr51.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr51.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr51.Location = New System.Drawing.Point(113, 80)
        Me.chkfr51.Name = "chkfr51"
        Me.chkfr51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr51.Size = New System.Drawing.Size(355, 17)
        Me.chkfr51.TabIndex = 114
        Me.chkfr51.Text = "Hidden (on the wall, but cannot be seen from outside the office)"
        Me.chkfr51.UseVisualStyleBackColor = False
        '
        'chkfr50
        '
        Me.chkfr50.BackColor = System.Drawing.Color.Transparent
        Me.chkfr50.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr50.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr50.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr50.Location = New System.Drawing.Point(113, 64)
        Me.chkfr50.Name = "chkfr50"
        Me.chkfr50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr50.Size = New System.Drawing.Size(277, 17)
        Me.chkfr50.TabIndex = 113
        Me.chkfr50.Text = "Interactive (facing the door and against the wall)"
        Me.chkfr50.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(325, 14)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(179, 13)
        Me.Label12.TabIndex = 130
        Me.Label12.Text = "(check one item in each category)"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblques6_2
        '
        Me._lblques6_2.BackColor = System.Drawing.Color.Transparent
        Me._lblques6_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblques6_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblques6_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._lblques6_2.Location = New System.Drawing.Point(53, 248)
        Me._lblques6_2.Name = "_lblques6_2"
        Me._lblques6_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblques6_2.Size = New System.Drawing.Size(409, 21)
        Me._lblques6_2.TabIndex = 128
        Me._lblques6_2.Text = "On the walls - which of the following best desribes the situation?"
        '
        '_lblques6_1
        '
        Me._lblques6_1.BackColor = System.Drawing.Color.Transparent
        Me._lblques6_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblques6_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblques6_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._lblques6_1.Location = New System.Drawing.Point(57, 132)
        Me._lblques6_1.Name = "_lblques6_1"
        Me._lblques6_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblques6_1.Size = New System.Drawing.Size(389, 29)
        Me._lblques6_1.TabIndex = 127
        Me._lblques6_1.Text = "Work material - which of the following best describes the volume and arrangement?"
        '
        '_lblques6_0
        '
        Me._lblques6_0.BackColor = System.Drawing.Color.Transparent
        Me._lblques6_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblques6_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblques6_0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._lblques6_0.Location = New System.Drawing.Point(57, 32)
        Me._lblques6_0.Name = "_lblques6_0"
        Me._lblques6_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblques6_0.Size = New System.Drawing.Size(409, 33)
        Me._lblques6_0.TabIndex = 126
        Me._lblques6_0.Text = "Desk - if there is some choice over where it is placed (non-modular), which of th" & _
            "e following is closest to that placement?"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(37, 12)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(384, 21)
        Me.Label8.TabIndex = 112
        Me.Label8.Text = "6.  If you have been in this person's office:"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.cmdt7Prev)
        Me.TabPage7.Controls.Add(Me.cmdt7Next)
        Me.TabPage7.Controls.Add(Me.chkfr69)
        Me.TabPage7.Controls.Add(Me.chkfr68)
        Me.TabPage7.Controls.Add(Me.chkfr67)
        Me.TabPage7.Controls.Add(Me.chkfr66)
        Me.TabPage7.Controls.Add(Me.chkfr65)
        Me.TabPage7.Controls.Add(Me.chkfr64)
        Me.TabPage7.Controls.Add(Me.chkfr63)
        Me.TabPage7.Controls.Add(Me.chkfr62)
        Me.TabPage7.Controls.Add(Me.chkfr61)
        Me.TabPage7.Controls.Add(Me.chkfr60)
        Me.TabPage7.Controls.Add(Me._Label4_1)
        Me.TabPage7.Controls.Add(Me.Label7)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(545, 350)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Q 7"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'cmdt7Prev
        '
        Me.cmdt7Prev.Location = New System.Drawing.Point(30, 322)
        Me.cmdt7Prev.Name = "cmdt7Prev"
        Me.cmdt7Prev.Size = New System.Drawing.Size(56, 22)
        Me.cmdt7Prev.TabIndex = 136
        Me.cmdt7Prev.Text = "< Prev"
        Me.cmdt7Prev.UseVisualStyleBackColor = True
        '
        'cmdt7Next
        '
        Me.cmdt7Next.Location = New System.Drawing.Point(476, 322)
        Me.cmdt7Next.Name = "cmdt7Next"
        Me.cmdt7Next.Size = New System.Drawing.Size(56, 22)
        Me.cmdt7Next.TabIndex = 133
        Me.cmdt7Next.Text = "Next >"
        Me.cmdt7Next.UseVisualStyleBackColor = True
        '
        'chkfr69
        '
        Me.chkfr69.BackColor = System.Drawing.Color.Transparent
        Me.chkfr69.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr69.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr69.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr69.Location = New System.Drawing.Point(213, 174)
        Me.chkfr69.Name = "chkfr69"
        Me.chkfr69.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr69.Size = New System.Drawing.Size(149, 21)
        Me.chkfr69.TabIndex = 94
        Me.chkfr69.Text = "Controls and directs"
        Me.chkfr69.UseVisualStyleBackColor = False
        '
        'chkfr68
        '
        Me.chkfr68.BackColor = System.Drawing.Color.Transparent
        Me.chkfr68.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr68.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr68.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr68.Location = New System.Drawing.Point(69, 174)
        Me.chkfr68.Name = "chkfr68"
        Me.chkfr68.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr68.Size = New System.Drawing.Size(129, 21)
        Me.chkfr68.TabIndex = 93
        Me.chkfr68.Text = "One-upsmanship"
        Me.chkfr68.UseVisualStyleBackColor = False
        '
        'chkfr67
        '
        Me.chkfr67.BackColor = System.Drawing.Color.Transparent
        Me.chkfr67.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr67.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr67.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr67.Location = New System.Drawing.Point(213, 146)
        Me.chkfr67.Name = "chkfr67"
        Me.chkfr67.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr67.Size = New System.Drawing.Size(161, 21)
        Me.chkfr67.TabIndex = 92
        Me.chkfr67.Text = "Focuses on self-importance"
        Me.chkfr67.UseVisualStyleBackColor = False
        '
        'chkfr66
        '
        Me.chkfr66.BackColor = System.Drawing.Color.Transparent
        Me.chkfr66.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr66.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr66.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr66.Location = New System.Drawing.Point(69, 146)
        Me.chkfr66.Name = "chkfr66"
        Me.chkfr66.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr66.Size = New System.Drawing.Size(129, 21)
        Me.chkfr66.TabIndex = 91
        Me.chkfr66.Text = "Starts with small-talk"
        Me.chkfr66.UseVisualStyleBackColor = False
        '
        'chkfr65
        '
        Me.chkfr65.BackColor = System.Drawing.Color.Transparent
        Me.chkfr65.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr65.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr65.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr65.Location = New System.Drawing.Point(213, 118)
        Me.chkfr65.Name = "chkfr65"
        Me.chkfr65.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr65.Size = New System.Drawing.Size(129, 21)
        Me.chkfr65.TabIndex = 90
        Me.chkfr65.Text = "Busy and impatient"
        Me.chkfr65.UseVisualStyleBackColor = False
        '
        'chkfr64
        '
        Me.chkfr64.BackColor = System.Drawing.Color.Transparent
        Me.chkfr64.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr64.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr64.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr64.Location = New System.Drawing.Point(69, 118)
        Me.chkfr64.Name = "chkfr64"
        Me.chkfr64.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr64.Size = New System.Drawing.Size(121, 21)
        Me.chkfr64.TabIndex = 89
        Me.chkfr64.Text = "Open and direct"
        Me.chkfr64.UseVisualStyleBackColor = False
        '
        'chkfr63
        '
        Me.chkfr63.BackColor = System.Drawing.Color.Transparent
        Me.chkfr63.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr63.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr63.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr63.Location = New System.Drawing.Point(213, 90)
        Me.chkfr63.Name = "chkfr63"
        Me.chkfr63.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr63.Size = New System.Drawing.Size(129, 21)
        Me.chkfr63.TabIndex = 88
        Me.chkfr63.Text = "Skilled communicator"
        Me.chkfr63.UseVisualStyleBackColor = False
        '
        'chkfr62
        '
        Me.chkfr62.BackColor = System.Drawing.Color.Transparent
        Me.chkfr62.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr62.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr62.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr62.Location = New System.Drawing.Point(69, 90)
        Me.chkfr62.Name = "chkfr62"
        Me.chkfr62.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr62.Size = New System.Drawing.Size(121, 21)
        Me.chkfr62.TabIndex = 87
        Me.chkfr62.Text = "Inquisitive"
        Me.chkfr62.UseVisualStyleBackColor = False
        '
        'chkfr61
        '
        Me.chkfr61.BackColor = System.Drawing.Color.Transparent
        Me.chkfr61.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr61.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr61.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr61.Location = New System.Drawing.Point(213, 62)
        Me.chkfr61.Name = "chkfr61"
        Me.chkfr61.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr61.Size = New System.Drawing.Size(133, 21)
        Me.chkfr61.TabIndex = 86
        Me.chkfr61.Text = "Closed body language"
        Me.chkfr61.UseVisualStyleBackColor = False
        '
        'chkfr60
        '
        Me.chkfr60.BackColor = System.Drawing.Color.Transparent
        Me.chkfr60.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr60.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr60.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr60.Location = New System.Drawing.Point(69, 62)
        Me.chkfr60.Name = "chkfr60"
        Me.chkfr60.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr60.Size = New System.Drawing.Size(129, 21)
        Me.chkfr60.TabIndex = 85
        Me.chkfr60.Text = "Withholds information"
        Me.chkfr60.UseVisualStyleBackColor = False
        '
        '_Label4_1
        '
        Me._Label4_1.BackColor = System.Drawing.Color.Transparent
        Me._Label4_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label4_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label4_1.Location = New System.Drawing.Point(196, 33)
        Me._Label4_1.Name = "_Label4_1"
        Me._Label4_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label4_1.Size = New System.Drawing.Size(225, 17)
        Me._Label4_1.TabIndex = 84
        Me._Label4_1.Text = "(check as many categories as you know)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(37, 15)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(453, 32)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "7.  Which of the following best describe this person's approach during " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "a meeting with you?"
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.cmdt8Prev)
        Me.TabPage8.Controls.Add(Me.cmdt8Next)
        Me.TabPage8.Controls.Add(Me.chkfr74)
        Me.TabPage8.Controls.Add(Me.chkfr73)
        Me.TabPage8.Controls.Add(Me.chkfr72)
        Me.TabPage8.Controls.Add(Me.chkfr71)
        Me.TabPage8.Controls.Add(Me.chkfr70)
        Me.TabPage8.Controls.Add(Me.Label6)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(545, 350)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Q 8"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'cmdt8Prev
        '
        Me.cmdt8Prev.Location = New System.Drawing.Point(29, 322)
        Me.cmdt8Prev.Name = "cmdt8Prev"
        Me.cmdt8Prev.Size = New System.Drawing.Size(56, 22)
        Me.cmdt8Prev.TabIndex = 136
        Me.cmdt8Prev.Text = "< Prev"
        Me.cmdt8Prev.UseVisualStyleBackColor = True
        '
        'cmdt8Next
        '
        Me.cmdt8Next.Location = New System.Drawing.Point(476, 322)
        Me.cmdt8Next.Name = "cmdt8Next"
        Me.cmdt8Next.Size = New System.Drawing.Size(56, 22)
        Me.cmdt8Next.TabIndex = 133
        Me.cmdt8Next.Text = "Next >"
        Me.cmdt8Next.UseVisualStyleBackColor = True
        '
        'chkfr74
        '
        Me.chkfr74.BackColor = System.Drawing.Color.Transparent
        Me.chkfr74.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr74.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr74.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr74.Location = New System.Drawing.Point(59, 170)
        Me.chkfr74.Name = "chkfr74"
        Me.chkfr74.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr74.Size = New System.Drawing.Size(385, 21)
        Me.chkfr74.TabIndex = 94
        Me.chkfr74.Text = "Sporty (sports styling and performance, usually neat)"
        Me.chkfr74.UseVisualStyleBackColor = False
        '
        'chkfr73
        '
        Me.chkfr73.BackColor = System.Drawing.Color.Transparent
        Me.chkfr73.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr73.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr73.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr73.Location = New System.Drawing.Point(59, 142)
        Me.chkfr73.Name = "chkfr73"
        Me.chkfr73.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr73.Size = New System.Drawing.Size(415, 21)
        Me.chkfr73.TabIndex = 93
        Me.chkfr73.Text = "Engineered (known as well-put together automobile, often messy)"
        Me.chkfr73.UseVisualStyleBackColor = False
        '
        'chkfr72
        '
        Me.chkfr72.BackColor = System.Drawing.Color.Transparent
        Me.chkfr72.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr72.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr72.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr72.Location = New System.Drawing.Point(59, 114)
        Me.chkfr72.Name = "chkfr72"
        Me.chkfr72.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr72.Size = New System.Drawing.Size(415, 21)
        Me.chkfr72.TabIndex = 92
        Me.chkfr72.Text = "Important (large and expensive, or above this person's socio-economic class)"
        Me.chkfr72.UseVisualStyleBackColor = False
        '
        'chkfr71
        '
        Me.chkfr71.BackColor = System.Drawing.Color.Transparent
        Me.chkfr71.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr71.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr71.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr71.Location = New System.Drawing.Point(59, 86)
        Me.chkfr71.Name = "chkfr71"
        Me.chkfr71.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr71.Size = New System.Drawing.Size(415, 21)
        Me.chkfr71.TabIndex = 91
        Me.chkfr71.Text = "Popular (common for this person's geographic and socio-economic class)"
        Me.chkfr71.UseVisualStyleBackColor = False
        '
        'chkfr70
        '
        Me.chkfr70.BackColor = System.Drawing.Color.Transparent
        Me.chkfr70.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr70.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr70.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr70.Location = New System.Drawing.Point(59, 58)
        Me.chkfr70.Name = "chkfr70"
        Me.chkfr70.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr70.Size = New System.Drawing.Size(385, 21)
        Me.chkfr70.TabIndex = 90
        Me.chkfr70.Text = "Austere (inexpensive, well maintained, may be older)"
        Me.chkfr70.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(37, 13)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(464, 32)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "8.  If you have seen the personal car driven by this person, which of the " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "following best describes it?"
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.cmdt9Prev)
        Me.TabPage9.Controls.Add(Me.cmdt9Update)
        Me.TabPage9.Controls.Add(Me.chkfr811)
        Me.TabPage9.Controls.Add(Me.chkfr810)
        Me.TabPage9.Controls.Add(Me.chkfr89)
        Me.TabPage9.Controls.Add(Me.chkfr88)
        Me.TabPage9.Controls.Add(Me.chkfr87)
        Me.TabPage9.Controls.Add(Me.chkfr86)
        Me.TabPage9.Controls.Add(Me.chkfr85)
        Me.TabPage9.Controls.Add(Me.chkfr84)
        Me.TabPage9.Controls.Add(Me.chkfr83)
        Me.TabPage9.Controls.Add(Me.chkfr82)
        Me.TabPage9.Controls.Add(Me.chkfr81)
        Me.TabPage9.Controls.Add(Me.chkfr80)
        Me.TabPage9.Controls.Add(Me._Label4_2)
        Me.TabPage9.Controls.Add(Me.Label5)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.Size = New System.Drawing.Size(545, 350)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "Q 9"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'cmdt9Prev
        '
        Me.cmdt9Prev.Location = New System.Drawing.Point(30, 322)
        Me.cmdt9Prev.Name = "cmdt9Prev"
        Me.cmdt9Prev.Size = New System.Drawing.Size(56, 22)
        Me.cmdt9Prev.TabIndex = 136
        Me.cmdt9Prev.Text = "< Prev"
        Me.cmdt9Prev.UseVisualStyleBackColor = True
        '
        'cmdt9Update
        '
        Me.cmdt9Update.Location = New System.Drawing.Point(358, 300)
        Me.cmdt9Update.Name = "cmdt9Update"
        Me.cmdt9Update.Size = New System.Drawing.Size(164, 44)
        Me.cmdt9Update.TabIndex = 133
        Me.cmdt9Update.Text = "Update Analysis"
        Me.cmdt9Update.UseVisualStyleBackColor = True
        '
        'chkfr811
        '
        Me.chkfr811.BackColor = System.Drawing.Color.Transparent
        Me.chkfr811.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr811.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr811.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr811.Location = New System.Drawing.Point(227, 195)
        Me.chkfr811.Name = "chkfr811"
        Me.chkfr811.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr811.Size = New System.Drawing.Size(121, 29)
        Me.chkfr811.TabIndex = 116
        Me.chkfr811.Text = "Art work"
        Me.chkfr811.UseVisualStyleBackColor = False
        '
        'chkfr810
        '
        Me.chkfr810.BackColor = System.Drawing.Color.Transparent
        Me.chkfr810.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr810.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr810.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr810.Location = New System.Drawing.Point(59, 195)
        Me.chkfr810.Name = "chkfr810"
        Me.chkfr810.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr810.Size = New System.Drawing.Size(117, 29)
        Me.chkfr810.TabIndex = 115
        Me.chkfr810.Text = "Entertaining"
        Me.chkfr810.UseVisualStyleBackColor = False
        '
        'chkfr89
        '
        Me.chkfr89.BackColor = System.Drawing.Color.Transparent
        Me.chkfr89.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr89.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr89.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr89.Location = New System.Drawing.Point(227, 167)
        Me.chkfr89.Name = "chkfr89"
        Me.chkfr89.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr89.Size = New System.Drawing.Size(125, 29)
        Me.chkfr89.TabIndex = 114
        Me.chkfr89.Text = "Wood-working, etc."
        Me.chkfr89.UseVisualStyleBackColor = False
        '
        'chkfr88
        '
        Me.chkfr88.BackColor = System.Drawing.Color.Transparent
        Me.chkfr88.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr88.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr88.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr88.Location = New System.Drawing.Point(59, 167)
        Me.chkfr88.Name = "chkfr88"
        Me.chkfr88.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr88.Size = New System.Drawing.Size(89, 29)
        Me.chkfr88.TabIndex = 113
        Me.chkfr88.Text = "Gardening"
        Me.chkfr88.UseVisualStyleBackColor = False
        '
        'chkfr87
        '
        Me.chkfr87.BackColor = System.Drawing.Color.Transparent
        Me.chkfr87.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr87.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr87.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr87.Location = New System.Drawing.Point(227, 139)
        Me.chkfr87.Name = "chkfr87"
        Me.chkfr87.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr87.Size = New System.Drawing.Size(153, 29)
        Me.chkfr87.TabIndex = 112
        Me.chkfr87.Text = "Camping/hiking with group"
        Me.chkfr87.UseVisualStyleBackColor = False
        '
        'chkfr86
        '
        Me.chkfr86.BackColor = System.Drawing.Color.Transparent
        Me.chkfr86.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr86.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr86.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr86.Location = New System.Drawing.Point(59, 139)
        Me.chkfr86.Name = "chkfr86"
        Me.chkfr86.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr86.Size = New System.Drawing.Size(153, 29)
        Me.chkfr86.TabIndex = 111
        Me.chkfr86.Text = "Flying/hang-gliding, skiing , parachuting, scuba diving"
        Me.chkfr86.UseVisualStyleBackColor = False
        '
        'chkfr85
        '
        Me.chkfr85.BackColor = System.Drawing.Color.Transparent
        Me.chkfr85.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr85.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr85.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr85.Location = New System.Drawing.Point(227, 111)
        Me.chkfr85.Name = "chkfr85"
        Me.chkfr85.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr85.Size = New System.Drawing.Size(133, 29)
        Me.chkfr85.TabIndex = 110
        Me.chkfr85.Text = "Hiking alone"
        Me.chkfr85.UseVisualStyleBackColor = False
        '
        'chkfr84
        '
        Me.chkfr84.BackColor = System.Drawing.Color.Transparent
        Me.chkfr84.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr84.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr84.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr84.Location = New System.Drawing.Point(59, 111)
        Me.chkfr84.Name = "chkfr84"
        Me.chkfr84.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr84.Size = New System.Drawing.Size(85, 29)
        Me.chkfr84.TabIndex = 109
        Me.chkfr84.Text = "Chess"
        Me.chkfr84.UseVisualStyleBackColor = False
        '
        'chkfr83
        '
        Me.chkfr83.BackColor = System.Drawing.Color.Transparent
        Me.chkfr83.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr83.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr83.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr83.Location = New System.Drawing.Point(227, 83)
        Me.chkfr83.Name = "chkfr83"
        Me.chkfr83.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr83.Size = New System.Drawing.Size(113, 29)
        Me.chkfr83.TabIndex = 108
        Me.chkfr83.Text = "Poker"
        Me.chkfr83.UseVisualStyleBackColor = False
        '
        'chkfr82
        '
        Me.chkfr82.BackColor = System.Drawing.Color.Transparent
        Me.chkfr82.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr82.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr82.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr82.Location = New System.Drawing.Point(59, 83)
        Me.chkfr82.Name = "chkfr82"
        Me.chkfr82.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr82.Size = New System.Drawing.Size(149, 29)
        Me.chkfr82.TabIndex = 107
        Me.chkfr82.Text = "Couples card games, etc."
        Me.chkfr82.UseVisualStyleBackColor = False
        '
        'chkfr81
        '
        Me.chkfr81.BackColor = System.Drawing.Color.Transparent
        Me.chkfr81.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr81.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr81.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr81.Location = New System.Drawing.Point(227, 55)
        Me.chkfr81.Name = "chkfr81"
        Me.chkfr81.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr81.Size = New System.Drawing.Size(113, 29)
        Me.chkfr81.TabIndex = 106
        Me.chkfr81.Text = "Individual Sports"
        Me.chkfr81.UseVisualStyleBackColor = False
        '
        'chkfr80
        '
        Me.chkfr80.BackColor = System.Drawing.Color.Transparent
        Me.chkfr80.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfr80.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfr80.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfr80.Location = New System.Drawing.Point(59, 55)
        Me.chkfr80.Name = "chkfr80"
        Me.chkfr80.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfr80.Size = New System.Drawing.Size(89, 29)
        Me.chkfr80.TabIndex = 105
        Me.chkfr80.Text = "Team Sports"
        Me.chkfr80.UseVisualStyleBackColor = False
        '
        '_Label4_2
        '
        Me._Label4_2.BackColor = System.Drawing.Color.Transparent
        Me._Label4_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label4_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label4_2.Location = New System.Drawing.Point(161, 32)
        Me._Label4_2.Name = "_Label4_2"
        Me._Label4_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label4_2.Size = New System.Drawing.Size(141, 17)
        Me._Label4_2.TabIndex = 104
        Me._Label4_2.Text = "(check as many as apply)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(37, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(423, 32)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "9.  If you are aware of this person's leisure time activities, identify" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " them below."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(285, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Determine decision styles by completing this questionnaire. "
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblNewSDS)
        Me.GroupBox1.Controls.Add(Me.lblNewPDS)
        Me.GroupBox1.Controls.Add(Me.lblname)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.cmdQuit)
        Me.GroupBox1.Controls.Add(Me.cmdUpdate)
        Me.GroupBox1.Controls.Add(Me.lblsds)
        Me.GroupBox1.Controls.Add(Me.lblpds)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(17, 402)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(548, 135)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        '
        'lblNewSDS
        '
        Me.lblNewSDS.AutoSize = True
        Me.lblNewSDS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewSDS.Location = New System.Drawing.Point(416, 65)
        Me.lblNewSDS.Name = "lblNewSDS"
        Me.lblNewSDS.Size = New System.Drawing.Size(92, 13)
        Me.lblNewSDS.TabIndex = 17
        Me.lblNewSDS.Text = "Secondary  DS"
        '
        'lblNewPDS
        '
        Me.lblNewPDS.AutoSize = True
        Me.lblNewPDS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewPDS.Location = New System.Drawing.Point(218, 65)
        Me.lblNewPDS.Name = "lblNewPDS"
        Me.lblNewPDS.Size = New System.Drawing.Size(69, 13)
        Me.lblNewPDS.TabIndex = 16
        Me.lblNewPDS.Text = "Primary DS"
        '
        'lblname
        '
        Me.lblname.AutoSize = True
        Me.lblname.Location = New System.Drawing.Point(160, 16)
        Me.lblname.Name = "lblname"
        Me.lblname.Size = New System.Drawing.Size(80, 13)
        Me.lblname.TabIndex = 15
        Me.lblname.Text = "First Last Name"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label17.Location = New System.Drawing.Point(26, 16)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(128, 13)
        Me.Label17.TabIndex = 14
        Me.Label17.Text = "Decision Style Analyis for:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label14.Location = New System.Drawing.Point(25, 65)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(127, 13)
        Me.Label14.TabIndex = 13
        Me.Label14.Text = "New Classisfications:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label15.Location = New System.Drawing.Point(349, 65)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(61, 13)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = "Secondary:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label16.Location = New System.Drawing.Point(168, 65)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(44, 13)
        Me.Label16.TabIndex = 11
        Me.Label16.Text = "Primary:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label13.Location = New System.Drawing.Point(25, 42)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(113, 13)
        Me.Label13.TabIndex = 10
        Me.Label13.Text = "Current Classifications:"
        '
        'cmdQuit
        '
        Me.cmdQuit.Location = New System.Drawing.Point(297, 96)
        Me.cmdQuit.Name = "cmdQuit"
        Me.cmdQuit.Size = New System.Drawing.Size(224, 25)
        Me.cmdQuit.TabIndex = 9
        Me.cmdQuit.Text = "Quit without saving new classifications"
        Me.cmdQuit.UseVisualStyleBackColor = True
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Location = New System.Drawing.Point(29, 96)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(246, 25)
        Me.cmdUpdate.TabIndex = 8
        Me.cmdUpdate.Text = "Save New Classifications"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        '
        'lblsds
        '
        Me.lblsds.AutoSize = True
        Me.lblsds.Location = New System.Drawing.Point(416, 42)
        Me.lblsds.Name = "lblsds"
        Me.lblsds.Size = New System.Drawing.Size(79, 13)
        Me.lblsds.TabIndex = 7
        Me.lblsds.Text = "Secondary  DS"
        '
        'lblpds
        '
        Me.lblpds.AutoSize = True
        Me.lblpds.Location = New System.Drawing.Point(218, 42)
        Me.lblpds.Name = "lblpds"
        Me.lblpds.Size = New System.Drawing.Size(59, 13)
        Me.lblpds.TabIndex = 6
        Me.lblpds.Text = "Primary DS"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label3.Location = New System.Drawing.Point(349, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Secondary:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label2.Location = New System.Drawing.Point(168, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Primary:"
        '
        'cmdHelp
        '
        Me.cmdHelp.Location = New System.Drawing.Point(488, 5)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(70, 20)
        Me.cmdHelp.TabIndex = 4
        Me.cmdHelp.Text = "Help"
        Me.cmdHelp.UseVisualStyleBackColor = True
        '
        'PanelHelp
        '
        Me.PanelHelp.BackColor = System.Drawing.Color.Khaki
        Me.PanelHelp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelHelp.Controls.Add(Me.GroupBox4)
        Me.PanelHelp.ForeColor = System.Drawing.Color.DarkGray
        Me.PanelHelp.Location = New System.Drawing.Point(564, 5)
        Me.PanelHelp.Name = "PanelHelp"
        Me.PanelHelp.Size = New System.Drawing.Size(345, 265)
        Me.PanelHelp.TabIndex = 6
        Me.PanelHelp.Visible = False
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Beige
        Me.GroupBox4.Controls.Add(Me.txthelp)
        Me.GroupBox4.Controls.Add(Me.cmdCloseHelp)
        Me.GroupBox4.ForeColor = System.Drawing.Color.CornflowerBlue
        Me.GroupBox4.Location = New System.Drawing.Point(5, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(335, 254)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Decision Styles Help"
        '
        'txthelp
        '
        Me.txthelp.BackColor = System.Drawing.Color.Beige
        Me.txthelp.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txthelp.Location = New System.Drawing.Point(15, 22)
        Me.txthelp.Multiline = True
        Me.txthelp.Name = "txthelp"
        Me.txthelp.ReadOnly = True
        Me.txthelp.Size = New System.Drawing.Size(311, 199)
        Me.txthelp.TabIndex = 2
        '
        'cmdCloseHelp
        '
        Me.cmdCloseHelp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCloseHelp.Location = New System.Drawing.Point(118, 227)
        Me.cmdCloseHelp.Name = "cmdCloseHelp"
        Me.cmdCloseHelp.Size = New System.Drawing.Size(124, 21)
        Me.cmdCloseHelp.TabIndex = 1
        Me.cmdCloseHelp.Text = "Close Help"
        Me.cmdCloseHelp.UseVisualStyleBackColor = True
        '
        'frmdsQuestions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(578, 551)
        Me.Controls.Add(Me.PanelHelp)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tc1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmdsQuestions"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Decision Style Analysis"
        Me.tc1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.PanelHelp.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

	End Sub
#End Region 
End Class
