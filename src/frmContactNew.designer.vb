<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmContactNew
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
        Me.txtTitle = New System.Windows.Forms.TextBox
        Me.txtemail = New System.Windows.Forms.TextBox
        Me.txtaddress = New System.Windows.Forms.TextBox
        Me.txtfax = New System.Windows.Forms.TextBox
        Me.txtphone2 = New System.Windows.Forms.TextBox
        Me.txtlname = New System.Windows.Forms.TextBox
        Me.txtphone1 = New System.Windows.Forms.TextBox
        Me.txtfname = New System.Windows.Forms.TextBox
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.gbDS = New System.Windows.Forms.GroupBox
        Me.cmdInterface = New System.Windows.Forms.Button
        Me.cmdQuestionnaire = New System.Windows.Forms.Button
        Me.cmdInfo = New System.Windows.Forms.Button
        Me.cmbdssec = New System.Windows.Forms.ComboBox
        Me.cmbdspri = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblcommitteehelp = New System.Windows.Forms.Label
        Me.chkc3 = New System.Windows.Forms.CheckBox
        Me.chkc2 = New System.Windows.Forms.CheckBox
        Me.chkc1 = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cmddelete = New System.Windows.Forms.Button
        Me.cmdNew = New System.Windows.Forms.Button
        Me.cmdOpen = New System.Windows.Forms.Button
        Me.lstnotes = New System.Windows.Forms.ListBox
        Me.OvalShape1 = New Microsoft.VisualBasic.PowerPacks.OvalShape
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.gbDS.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtTitle
        '
        Me.txtTitle.AcceptsReturn = True
        Me.txtTitle.BackColor = System.Drawing.SystemColors.Window
        Me.txtTitle.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTitle.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitle.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTitle.Location = New System.Drawing.Point(94, 41)
        Me.txtTitle.MaxLength = 22
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTitle.Size = New System.Drawing.Size(178, 20)
        Me.txtTitle.TabIndex = 3
        '
        'txtemail
        '
        Me.txtemail.AcceptsReturn = True
        Me.txtemail.BackColor = System.Drawing.SystemColors.Window
        Me.txtemail.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtemail.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtemail.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtemail.Location = New System.Drawing.Point(94, 193)
        Me.txtemail.MaxLength = 50
        Me.txtemail.Name = "txtemail"
        Me.txtemail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtemail.Size = New System.Drawing.Size(296, 20)
        Me.txtemail.TabIndex = 8
        '
        'txtaddress
        '
        Me.txtaddress.AcceptsReturn = True
        Me.txtaddress.BackColor = System.Drawing.SystemColors.Window
        Me.txtaddress.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtaddress.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtaddress.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtaddress.Location = New System.Drawing.Point(94, 113)
        Me.txtaddress.MaxLength = 142
        Me.txtaddress.Multiline = True
        Me.txtaddress.Name = "txtaddress"
        Me.txtaddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtaddress.Size = New System.Drawing.Size(221, 73)
        Me.txtaddress.TabIndex = 7
        Me.txtaddress.Text = "Text5" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'txtfax
        '
        Me.txtfax.AcceptsReturn = True
        Me.txtfax.BackColor = System.Drawing.SystemColors.Window
        Me.txtfax.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtfax.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtfax.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtfax.Location = New System.Drawing.Point(94, 89)
        Me.txtfax.MaxLength = 20
        Me.txtfax.Name = "txtfax"
        Me.txtfax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtfax.Size = New System.Drawing.Size(129, 20)
        Me.txtfax.TabIndex = 6
        Me.txtfax.Text = "Text4"
        '
        'txtphone2
        '
        Me.txtphone2.AcceptsReturn = True
        Me.txtphone2.BackColor = System.Drawing.SystemColors.Window
        Me.txtphone2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtphone2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtphone2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtphone2.Location = New System.Drawing.Point(246, 65)
        Me.txtphone2.MaxLength = 25
        Me.txtphone2.Name = "txtphone2"
        Me.txtphone2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtphone2.Size = New System.Drawing.Size(145, 20)
        Me.txtphone2.TabIndex = 5
        Me.txtphone2.Text = "Text3"
        '
        'txtlname
        '
        Me.txtlname.AcceptsReturn = True
        Me.txtlname.BackColor = System.Drawing.SystemColors.Window
        Me.txtlname.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtlname.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlname.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtlname.Location = New System.Drawing.Point(246, 17)
        Me.txtlname.MaxLength = 23
        Me.txtlname.Name = "txtlname"
        Me.txtlname.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtlname.Size = New System.Drawing.Size(154, 20)
        Me.txtlname.TabIndex = 2
        Me.txtlname.Text = "Text2"
        '
        'txtphone1
        '
        Me.txtphone1.AcceptsReturn = True
        Me.txtphone1.BackColor = System.Drawing.SystemColors.Window
        Me.txtphone1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtphone1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtphone1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtphone1.Location = New System.Drawing.Point(94, 65)
        Me.txtphone1.MaxLength = 25
        Me.txtphone1.Name = "txtphone1"
        Me.txtphone1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtphone1.Size = New System.Drawing.Size(145, 20)
        Me.txtphone1.TabIndex = 4
        Me.txtphone1.Text = "Text1"
        '
        'txtfname
        '
        Me.txtfname.AcceptsReturn = True
        Me.txtfname.BackColor = System.Drawing.SystemColors.Window
        Me.txtfname.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtfname.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtfname.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtfname.Location = New System.Drawing.Point(94, 17)
        Me.txtfname.MaxLength = 15
        Me.txtfname.Name = "txtfname"
        Me.txtfname.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtfname.Size = New System.Drawing.Size(145, 20)
        Me.txtfname.TabIndex = 1
        Me.txtfname.Text = "Text1"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(441, 27)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(135, 27)
        Me.cmdSave.TabIndex = 21
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(441, 80)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(135, 29)
        Me.cmdClose.TabIndex = 22
        Me.cmdClose.Text = "Close without Saving"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(48, 41)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(41, 13)
        Me.Label9.TabIndex = 36
        Me.Label9.Text = "Title:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(45, 193)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(41, 13)
        Me.Label7.TabIndex = 35
        Me.Label7.Text = "Email:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(19, 109)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(69, 13)
        Me.Label6.TabIndex = 34
        Me.Label6.Text = "Address:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(48, 89)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(41, 13)
        Me.Label5.TabIndex = 33
        Me.Label5.Text = "FAX:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(36, 65)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(53, 13)
        Me.Label4.TabIndex = 32
        Me.Label4.Text = "Phones:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(44, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(45, 13)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "Name:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'gbDS
        '
        Me.gbDS.Controls.Add(Me.cmdInterface)
        Me.gbDS.Controls.Add(Me.cmdQuestionnaire)
        Me.gbDS.Controls.Add(Me.cmdInfo)
        Me.gbDS.Controls.Add(Me.cmbdssec)
        Me.gbDS.Controls.Add(Me.cmbdspri)
        Me.gbDS.Controls.Add(Me.Label2)
        Me.gbDS.Controls.Add(Me.Label1)
        Me.gbDS.Location = New System.Drawing.Point(447, 225)
        Me.gbDS.Name = "gbDS"
        Me.gbDS.Size = New System.Drawing.Size(135, 228)
        Me.gbDS.TabIndex = 37
        Me.gbDS.TabStop = False
        Me.gbDS.Text = "Decision Style"
        '
        'cmdInterface
        '
        Me.cmdInterface.Location = New System.Drawing.Point(15, 184)
        Me.cmdInterface.Name = "cmdInterface"
        Me.cmdInterface.Size = New System.Drawing.Size(102, 23)
        Me.cmdInterface.TabIndex = 20
        Me.cmdInterface.Text = "Interface"
        Me.cmdInterface.UseVisualStyleBackColor = True
        Me.cmdInterface.Visible = False
        '
        'cmdQuestionnaire
        '
        Me.cmdQuestionnaire.Location = New System.Drawing.Point(15, 154)
        Me.cmdQuestionnaire.Name = "cmdQuestionnaire"
        Me.cmdQuestionnaire.Size = New System.Drawing.Size(102, 32)
        Me.cmdQuestionnaire.TabIndex = 19
        Me.cmdQuestionnaire.Text = "Questionnaire"
        Me.cmdQuestionnaire.UseVisualStyleBackColor = True
        '
        'cmdInfo
        '
        Me.cmdInfo.Location = New System.Drawing.Point(15, 125)
        Me.cmdInfo.Name = "cmdInfo"
        Me.cmdInfo.Size = New System.Drawing.Size(102, 23)
        Me.cmdInfo.TabIndex = 18
        Me.cmdInfo.Text = "Information"
        Me.cmdInfo.UseVisualStyleBackColor = True
        Me.cmdInfo.Visible = False
        '
        'cmbdssec
        '
        Me.cmbdssec.BackColor = System.Drawing.SystemColors.Window
        Me.cmbdssec.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbdssec.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbdssec.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbdssec.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbdssec.Location = New System.Drawing.Point(20, 88)
        Me.cmbdssec.Name = "cmbdssec"
        Me.cmbdssec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbdssec.Size = New System.Drawing.Size(97, 22)
        Me.cmbdssec.TabIndex = 17
        '
        'cmbdspri
        '
        Me.cmbdspri.BackColor = System.Drawing.SystemColors.Window
        Me.cmbdspri.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbdspri.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbdspri.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbdspri.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbdspri.Location = New System.Drawing.Point(20, 40)
        Me.cmbdspri.Name = "cmbdspri"
        Me.cmbdspri.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbdspri.Size = New System.Drawing.Size(97, 22)
        Me.cmbdspri.TabIndex = 16
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(10, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(74, 21)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "Secondary:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(10, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(74, 21)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "Primary:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblcommitteehelp)
        Me.GroupBox1.Controls.Add(Me.chkc3)
        Me.GroupBox1.Controls.Add(Me.chkc2)
        Me.GroupBox1.Controls.Add(Me.chkc1)
        Me.GroupBox1.Location = New System.Drawing.Point(90, 225)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(300, 112)
        Me.GroupBox1.TabIndex = 38
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Designators"
        '
        'lblcommitteehelp
        '
        Me.lblcommitteehelp.AutoSize = True
        Me.lblcommitteehelp.Location = New System.Drawing.Point(18, 18)
        Me.lblcommitteehelp.Name = "lblcommitteehelp"
        Me.lblcommitteehelp.Size = New System.Drawing.Size(257, 13)
        Me.lblcommitteehelp.TabIndex = 3
        Me.lblcommitteehelp.Text = "Setup Designator names in the account selector form"
        '
        'chkc3
        '
        Me.chkc3.AutoSize = True
        Me.chkc3.Location = New System.Drawing.Point(23, 86)
        Me.chkc3.Name = "chkc3"
        Me.chkc3.Size = New System.Drawing.Size(133, 17)
        Me.chkc3.TabIndex = 11
        Me.chkc3.Text = "Designator 3 - (not set)"
        Me.chkc3.UseVisualStyleBackColor = True
        '
        'chkc2
        '
        Me.chkc2.AutoSize = True
        Me.chkc2.Location = New System.Drawing.Point(23, 63)
        Me.chkc2.Name = "chkc2"
        Me.chkc2.Size = New System.Drawing.Size(133, 17)
        Me.chkc2.TabIndex = 10
        Me.chkc2.Text = "Designator 2 - (not set)"
        Me.chkc2.UseVisualStyleBackColor = True
        '
        'chkc1
        '
        Me.chkc1.AutoSize = True
        Me.chkc1.Location = New System.Drawing.Point(23, 40)
        Me.chkc1.Name = "chkc1"
        Me.chkc1.Size = New System.Drawing.Size(136, 17)
        Me.chkc1.TabIndex = 9
        Me.chkc1.Text = "Designator 1 -  (not set)"
        Me.chkc1.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmddelete)
        Me.GroupBox2.Controls.Add(Me.cmdNew)
        Me.GroupBox2.Controls.Add(Me.cmdOpen)
        Me.GroupBox2.Controls.Add(Me.lstnotes)
        Me.GroupBox2.Location = New System.Drawing.Point(91, 349)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(299, 136)
        Me.GroupBox2.TabIndex = 39
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Notecards"
        '
        'cmddelete
        '
        Me.cmddelete.Location = New System.Drawing.Point(198, 100)
        Me.cmddelete.Name = "cmddelete"
        Me.cmddelete.Size = New System.Drawing.Size(82, 21)
        Me.cmddelete.TabIndex = 15
        Me.cmddelete.Text = "Delete"
        Me.cmddelete.UseVisualStyleBackColor = True
        '
        'cmdNew
        '
        Me.cmdNew.Location = New System.Drawing.Point(110, 100)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(82, 22)
        Me.cmdNew.TabIndex = 14
        Me.cmdNew.Text = "New"
        Me.cmdNew.UseVisualStyleBackColor = True
        '
        'cmdOpen
        '
        Me.cmdOpen.Location = New System.Drawing.Point(20, 100)
        Me.cmdOpen.Name = "cmdOpen"
        Me.cmdOpen.Size = New System.Drawing.Size(84, 21)
        Me.cmdOpen.TabIndex = 13
        Me.cmdOpen.Text = "Open"
        Me.cmdOpen.UseVisualStyleBackColor = True
        '
        'lstnotes
        '
        Me.lstnotes.FormattingEnabled = True
        Me.lstnotes.Location = New System.Drawing.Point(20, 21)
        Me.lstnotes.Name = "lstnotes"
        Me.lstnotes.Size = New System.Drawing.Size(260, 69)
        Me.lstnotes.TabIndex = 12
        '
        'OvalShape1
        '
        Me.OvalShape1.BorderStyle = System.Drawing.Drawing2D.DashStyle.Custom
        Me.OvalShape1.FillColor = System.Drawing.SystemColors.Control
        Me.OvalShape1.FillGradientColor = System.Drawing.Color.Snow
        Me.OvalShape1.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.OvalShape1.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.OvalShape1.Location = New System.Drawing.Point(-139, 220)
        Me.OvalShape1.Name = "OvalShape1"
        Me.OvalShape1.Size = New System.Drawing.Size(773, 515)
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.OvalShape1})
        Me.ShapeContainer2.Size = New System.Drawing.Size(598, 497)
        Me.ShapeContainer2.TabIndex = 40
        Me.ShapeContainer2.TabStop = False
        '
        'frmContactNew
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(598, 497)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.txtTitle)
        Me.Controls.Add(Me.txtemail)
        Me.Controls.Add(Me.txtaddress)
        Me.Controls.Add(Me.txtfax)
        Me.Controls.Add(Me.txtphone2)
        Me.Controls.Add(Me.txtlname)
        Me.Controls.Add(Me.txtphone1)
        Me.Controls.Add(Me.txtfname)
        Me.Controls.Add(Me.gbDS)
        Me.Controls.Add(Me.ShapeContainer2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmContactNew"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Contact Record"
        Me.gbDS.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents txtTitle As System.Windows.Forms.TextBox
    Public WithEvents txtemail As System.Windows.Forms.TextBox
    Public WithEvents txtaddress As System.Windows.Forms.TextBox
    Public WithEvents txtfax As System.Windows.Forms.TextBox
    Public WithEvents txtphone2 As System.Windows.Forms.TextBox
    Public WithEvents txtlname As System.Windows.Forms.TextBox
    Public WithEvents txtphone1 As System.Windows.Forms.TextBox
    Public WithEvents txtfname As System.Windows.Forms.TextBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents gbDS As System.Windows.Forms.GroupBox
    Public WithEvents cmbdssec As System.Windows.Forms.ComboBox
    Public WithEvents cmbdspri As System.Windows.Forms.ComboBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdInfo As System.Windows.Forms.Button
    Friend WithEvents cmdQuestionnaire As System.Windows.Forms.Button
    Friend WithEvents cmdInterface As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkc1 As System.Windows.Forms.CheckBox
    Friend WithEvents lblcommitteehelp As System.Windows.Forms.Label
    Friend WithEvents chkc3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkc2 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lstnotes As System.Windows.Forms.ListBox
    Friend WithEvents cmddelete As System.Windows.Forms.Button
    Friend WithEvents cmdNew As System.Windows.Forms.Button
    Friend WithEvents cmdOpen As System.Windows.Forms.Button
    Friend WithEvents OvalShape1 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
End Class
