Partial Class frmPowerChart
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPowerChart))
        Me.mDrawPC = New BTIS.MetaDraw.MetaDraw()
        Me.pctPC = New System.Windows.Forms.PictureBox()
        Me.pctavSmall = New System.Windows.Forms.PictureBox()
        Me.pctafSmall = New System.Windows.Forms.PictureBox()
        Me.pctpbSmall = New System.Windows.Forms.PictureBox()
        Me.pctacSmall = New System.Windows.Forms.PictureBox()
        Me.pctmnSmall = New System.Windows.Forms.PictureBox()
        Me.pctavBig = New System.Windows.Forms.PictureBox()
        Me.pctafBig = New System.Windows.Forms.PictureBox()
        Me.pctpbBig = New System.Windows.Forms.PictureBox()
        Me.pctacBig = New System.Windows.Forms.PictureBox()
        Me.pctmnBig = New System.Windows.Forms.PictureBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToClipboardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblyoffset = New System.Windows.Forms.Label()
        Me.lblxoffset = New System.Windows.Forms.Label()
        Me.lblhitable = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblhotspot = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblhandle = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblobjtag = New System.Windows.Forms.Label()
        Me.lblobjtype = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolStripEditMode = New System.Windows.Forms.ToolStrip()
        Me.ToolStripEditExit = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripEditAddLocBox = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripEditDelLocBox = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripMain = New System.Windows.Forms.ToolStrip()
        Me.ToolStripEditPC = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMainOptimize = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMainSpacer = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripPCFitWindow = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripPCFullSize = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        CType(Me.mDrawPC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctPC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctavSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctafSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctpbSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctacSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctmnSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctavBig, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctafBig, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctpbBig, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctacBig, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctmnBig, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStripEditMode.SuspendLayout()
        Me.ToolStripMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'mDrawPC
        '
        Me.mDrawPC.Location = New System.Drawing.Point(7, 171)
        Me.mDrawPC.Name = "mDrawPC"
        Me.mDrawPC.Size = New System.Drawing.Size(637, 168)
        Me.mDrawPC.TabIndex = 38
        Me.mDrawPC.TextVAlign = BTIS.MetaDraw.TextVAlign.Superscript
        Me.mDrawPC.WarningForUnsupportedOperatingSystem = False
        '
        'pctPC
        '
        Me.pctPC.BackColor = System.Drawing.SystemColors.Control
        Me.pctPC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pctPC.Cursor = System.Windows.Forms.Cursors.Default
        Me.pctPC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pctPC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pctPC.Image = CType(resources.GetObject("pctPC.Image"), System.Drawing.Image)
        Me.pctPC.Location = New System.Drawing.Point(646, 415)
        Me.pctPC.Name = "pctPC"
        Me.pctPC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pctPC.Size = New System.Drawing.Size(72, 72)
        Me.pctPC.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pctPC.TabIndex = 39
        Me.pctPC.TabStop = False
        Me.pctPC.Visible = False
        '
        'pctavSmall
        '
        Me.pctavSmall.Cursor = System.Windows.Forms.Cursors.Default
        Me.pctavSmall.Enabled = False
        Me.pctavSmall.Image = CType(resources.GetObject("pctavSmall.Image"), System.Drawing.Image)
        Me.pctavSmall.Location = New System.Drawing.Point(247, 132)
        Me.pctavSmall.Name = "pctavSmall"
        Me.pctavSmall.Size = New System.Drawing.Size(26, 32)
        Me.pctavSmall.TabIndex = 40
        Me.pctavSmall.TabStop = False
        Me.pctavSmall.Visible = False
        '
        'pctafSmall
        '
        Me.pctafSmall.Cursor = System.Windows.Forms.Cursors.Default
        Me.pctafSmall.Image = CType(resources.GetObject("pctafSmall.Image"), System.Drawing.Image)
        Me.pctafSmall.Location = New System.Drawing.Point(177, 137)
        Me.pctafSmall.Name = "pctafSmall"
        Me.pctafSmall.Size = New System.Drawing.Size(26, 32)
        Me.pctafSmall.TabIndex = 41
        Me.pctafSmall.TabStop = False
        Me.pctafSmall.Visible = False
        '
        'pctpbSmall
        '
        Me.pctpbSmall.Cursor = System.Windows.Forms.Cursors.Default
        Me.pctpbSmall.Image = CType(resources.GetObject("pctpbSmall.Image"), System.Drawing.Image)
        Me.pctpbSmall.Location = New System.Drawing.Point(119, 137)
        Me.pctpbSmall.Name = "pctpbSmall"
        Me.pctpbSmall.Size = New System.Drawing.Size(26, 32)
        Me.pctpbSmall.TabIndex = 42
        Me.pctpbSmall.TabStop = False
        Me.pctpbSmall.Visible = False
        '
        'pctacSmall
        '
        Me.pctacSmall.Cursor = System.Windows.Forms.Cursors.Default
        Me.pctacSmall.Image = CType(resources.GetObject("pctacSmall.Image"), System.Drawing.Image)
        Me.pctacSmall.Location = New System.Drawing.Point(59, 137)
        Me.pctacSmall.Name = "pctacSmall"
        Me.pctacSmall.Size = New System.Drawing.Size(26, 32)
        Me.pctacSmall.TabIndex = 43
        Me.pctacSmall.TabStop = False
        Me.pctacSmall.Visible = False
        '
        'pctmnSmall
        '
        Me.pctmnSmall.Cursor = System.Windows.Forms.Cursors.Default
        Me.pctmnSmall.Image = CType(resources.GetObject("pctmnSmall.Image"), System.Drawing.Image)
        Me.pctmnSmall.Location = New System.Drawing.Point(7, 137)
        Me.pctmnSmall.Name = "pctmnSmall"
        Me.pctmnSmall.Size = New System.Drawing.Size(26, 32)
        Me.pctmnSmall.TabIndex = 44
        Me.pctmnSmall.TabStop = False
        Me.pctmnSmall.Visible = False
        '
        'pctavBig
        '
        Me.pctavBig.Cursor = System.Windows.Forms.Cursors.Default
        Me.pctavBig.Enabled = False
        Me.pctavBig.Image = CType(resources.GetObject("pctavBig.Image"), System.Drawing.Image)
        Me.pctavBig.Location = New System.Drawing.Point(247, 90)
        Me.pctavBig.Name = "pctavBig"
        Me.pctavBig.Size = New System.Drawing.Size(36, 45)
        Me.pctavBig.TabIndex = 45
        Me.pctavBig.TabStop = False
        Me.pctavBig.Visible = False
        '
        'pctafBig
        '
        Me.pctafBig.Cursor = System.Windows.Forms.Cursors.Default
        Me.pctafBig.Image = CType(resources.GetObject("pctafBig.Image"), System.Drawing.Image)
        Me.pctafBig.Location = New System.Drawing.Point(177, 90)
        Me.pctafBig.Name = "pctafBig"
        Me.pctafBig.Size = New System.Drawing.Size(36, 45)
        Me.pctafBig.TabIndex = 46
        Me.pctafBig.TabStop = False
        Me.pctafBig.Visible = False
        '
        'pctpbBig
        '
        Me.pctpbBig.Cursor = System.Windows.Forms.Cursors.Default
        Me.pctpbBig.Image = CType(resources.GetObject("pctpbBig.Image"), System.Drawing.Image)
        Me.pctpbBig.Location = New System.Drawing.Point(119, 90)
        Me.pctpbBig.Name = "pctpbBig"
        Me.pctpbBig.Size = New System.Drawing.Size(36, 45)
        Me.pctpbBig.TabIndex = 47
        Me.pctpbBig.TabStop = False
        Me.pctpbBig.Visible = False
        '
        'pctacBig
        '
        Me.pctacBig.Cursor = System.Windows.Forms.Cursors.Default
        Me.pctacBig.Image = CType(resources.GetObject("pctacBig.Image"), System.Drawing.Image)
        Me.pctacBig.Location = New System.Drawing.Point(59, 92)
        Me.pctacBig.Name = "pctacBig"
        Me.pctacBig.Size = New System.Drawing.Size(36, 45)
        Me.pctacBig.TabIndex = 48
        Me.pctacBig.TabStop = False
        Me.pctacBig.Visible = False
        '
        'pctmnBig
        '
        Me.pctmnBig.Cursor = System.Windows.Forms.Cursors.Default
        Me.pctmnBig.Image = CType(resources.GetObject("pctmnBig.Image"), System.Drawing.Image)
        Me.pctmnBig.Location = New System.Drawing.Point(7, 92)
        Me.pctmnBig.Name = "pctmnBig"
        Me.pctmnBig.Size = New System.Drawing.Size(36, 45)
        Me.pctmnBig.TabIndex = 49
        Me.pctmnBig.TabStop = False
        Me.pctmnBig.Visible = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(746, 24)
        Me.MenuStrip1.TabIndex = 50
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintToolStripMenuItem, Me.CopyToClipboardToolStripMenuItem, Me.CloseToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.PrintToolStripMenuItem.Text = "Print"
        '
        'CopyToClipboardToolStripMenuItem
        '
        Me.CopyToClipboardToolStripMenuItem.Name = "CopyToClipboardToolStripMenuItem"
        Me.CopyToClipboardToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.CopyToClipboardToolStripMenuItem.Text = "Copy to Clipboard"
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.CloseToolStripMenuItem.Text = "Close"
        '
        'lblyoffset
        '
        Me.lblyoffset.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblyoffset.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblyoffset.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblyoffset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblyoffset.Location = New System.Drawing.Point(613, 110)
        Me.lblyoffset.Name = "lblyoffset"
        Me.lblyoffset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblyoffset.Size = New System.Drawing.Size(45, 13)
        Me.lblyoffset.TabIndex = 63
        Me.lblyoffset.Text = "0"
        Me.lblyoffset.Visible = False
        '
        'lblxoffset
        '
        Me.lblxoffset.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblxoffset.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblxoffset.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblxoffset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblxoffset.Location = New System.Drawing.Point(613, 90)
        Me.lblxoffset.Name = "lblxoffset"
        Me.lblxoffset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblxoffset.Size = New System.Drawing.Size(45, 13)
        Me.lblxoffset.TabIndex = 62
        Me.lblxoffset.Text = "0"
        Me.lblxoffset.Visible = False
        '
        'lblhitable
        '
        Me.lblhitable.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblhitable.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblhitable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblhitable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblhitable.Location = New System.Drawing.Point(565, 110)
        Me.lblhitable.Name = "lblhitable"
        Me.lblhitable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblhitable.Size = New System.Drawing.Size(37, 13)
        Me.lblhitable.TabIndex = 61
        Me.lblhitable.Text = "yyy"
        Me.lblhitable.Visible = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(493, 110)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(69, 13)
        Me.Label5.TabIndex = 60
        Me.Label5.Text = "Obj Hitable?"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label5.Visible = False
        '
        'lblhotspot
        '
        Me.lblhotspot.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblhotspot.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblhotspot.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblhotspot.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblhotspot.Location = New System.Drawing.Point(561, 90)
        Me.lblhotspot.Name = "lblhotspot"
        Me.lblhotspot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblhotspot.Size = New System.Drawing.Size(41, 17)
        Me.lblhotspot.TabIndex = 59
        Me.lblhotspot.Text = "xxx"
        Me.lblhotspot.Visible = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(489, 90)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(69, 13)
        Me.Label4.TabIndex = 58
        Me.Label4.Text = "Obj HotSpot:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label4.Visible = False
        '
        'lblhandle
        '
        Me.lblhandle.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblhandle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblhandle.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblhandle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblhandle.Location = New System.Drawing.Point(417, 122)
        Me.lblhandle.Name = "lblhandle"
        Me.lblhandle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblhandle.Size = New System.Drawing.Size(89, 13)
        Me.lblhandle.TabIndex = 57
        Me.lblhandle.Text = "0"
        Me.lblhandle.Visible = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(369, 122)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(49, 13)
        Me.Label3.TabIndex = 56
        Me.Label3.Text = "Obj Hndl:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label3.Visible = False
        '
        'lblobjtag
        '
        Me.lblobjtag.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblobjtag.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblobjtag.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblobjtag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblobjtag.Location = New System.Drawing.Point(421, 94)
        Me.lblobjtag.Name = "lblobjtag"
        Me.lblobjtag.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblobjtag.Size = New System.Drawing.Size(49, 13)
        Me.lblobjtag.TabIndex = 55
        Me.lblobjtag.Visible = False
        '
        'lblobjtype
        '
        Me.lblobjtype.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblobjtype.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblobjtype.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblobjtype.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblobjtype.Location = New System.Drawing.Point(421, 106)
        Me.lblobjtype.Name = "lblobjtype"
        Me.lblobjtype.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblobjtype.Size = New System.Drawing.Size(49, 13)
        Me.lblobjtype.TabIndex = 54
        Me.lblobjtype.Visible = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(369, 94)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(49, 13)
        Me.Label2.TabIndex = 53
        Me.Label2.Text = "Obj. Tag:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label2.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(369, 106)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 52
        Me.Label1.Text = "Obj Type:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label1.Visible = False
        '
        'ToolStripEditMode
        '
        Me.ToolStripEditMode.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripEditExit, Me.ToolStripSeparator3, Me.ToolStripEditAddLocBox, Me.ToolStripSeparator4, Me.ToolStripEditDelLocBox})
        Me.ToolStripEditMode.Location = New System.Drawing.Point(0, 24)
        Me.ToolStripEditMode.Name = "ToolStripEditMode"
        Me.ToolStripEditMode.Size = New System.Drawing.Size(746, 25)
        Me.ToolStripEditMode.TabIndex = 64
        Me.ToolStripEditMode.Text = "ToolStrip1"
        '
        'ToolStripEditExit
        '
        Me.ToolStripEditExit.Name = "ToolStripEditExit"
        Me.ToolStripEditExit.Size = New System.Drawing.Size(75, 22)
        Me.ToolStripEditExit.Text = "Exit Edit Mode"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripEditAddLocBox
        '
        Me.ToolStripEditAddLocBox.Name = "ToolStripEditAddLocBox"
        Me.ToolStripEditAddLocBox.Size = New System.Drawing.Size(90, 22)
        Me.ToolStripEditAddLocBox.Text = "Add Location Box"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripEditDelLocBox
        '
        Me.ToolStripEditDelLocBox.Name = "ToolStripEditDelLocBox"
        Me.ToolStripEditDelLocBox.Size = New System.Drawing.Size(102, 22)
        Me.ToolStripEditDelLocBox.Text = "Delete Location Box"
        '
        'ToolStripMain
        '
        Me.ToolStripMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripEditPC, Me.ToolStripSeparator1, Me.ToolStripMainOptimize, Me.ToolStripSeparator6, Me.ToolStripMainSpacer, Me.ToolStripSeparator7, Me.ToolStripPCFitWindow, Me.ToolStripSeparator2, Me.ToolStripPCFullSize, Me.ToolStripSeparator5})
        Me.ToolStripMain.Location = New System.Drawing.Point(0, 49)
        Me.ToolStripMain.Name = "ToolStripMain"
        Me.ToolStripMain.Size = New System.Drawing.Size(746, 25)
        Me.ToolStripMain.TabIndex = 65
        Me.ToolStripMain.Text = "ToolStrip1"
        '
        'ToolStripEditPC
        '
        Me.ToolStripEditPC.Name = "ToolStripEditPC"
        Me.ToolStripEditPC.Size = New System.Drawing.Size(88, 22)
        Me.ToolStripEditPC.Text = "Edit Power Chart"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripMainOptimize
        '
        Me.ToolStripMainOptimize.Name = "ToolStripMainOptimize"
        Me.ToolStripMainOptimize.Size = New System.Drawing.Size(89, 22)
        Me.ToolStripMainOptimize.Text = "Redraw/Optimize"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripMainSpacer
        '
        Me.ToolStripMainSpacer.Name = "ToolStripMainSpacer"
        Me.ToolStripMainSpacer.Size = New System.Drawing.Size(91, 22)
        Me.ToolStripMainSpacer.Text = "                            "
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripPCFitWindow
        '
        Me.ToolStripPCFitWindow.Name = "ToolStripPCFitWindow"
        Me.ToolStripPCFitWindow.Size = New System.Drawing.Size(71, 22)
        Me.ToolStripPCFitWindow.Text = "Fit to window"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripPCFullSize
        '
        Me.ToolStripPCFullSize.Name = "ToolStripPCFullSize"
        Me.ToolStripPCFullSize.Size = New System.Drawing.Size(45, 22)
        Me.ToolStripPCFullSize.Text = "Full Size"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'frmPowerChart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(746, 512)
        Me.Controls.Add(Me.ToolStripMain)
        Me.Controls.Add(Me.ToolStripEditMode)
        Me.Controls.Add(Me.lblyoffset)
        Me.Controls.Add(Me.lblxoffset)
        Me.Controls.Add(Me.lblhitable)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblhotspot)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblhandle)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblobjtag)
        Me.Controls.Add(Me.lblobjtype)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pctavSmall)
        Me.Controls.Add(Me.pctafSmall)
        Me.Controls.Add(Me.pctpbSmall)
        Me.Controls.Add(Me.pctacSmall)
        Me.Controls.Add(Me.pctmnSmall)
        Me.Controls.Add(Me.pctavBig)
        Me.Controls.Add(Me.pctafBig)
        Me.Controls.Add(Me.pctpbBig)
        Me.Controls.Add(Me.pctacBig)
        Me.Controls.Add(Me.pctmnBig)
        Me.Controls.Add(Me.pctPC)
        Me.Controls.Add(Me.mDrawPC)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPowerChart"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Power Chart"
        CType(Me.mDrawPC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctPC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctavSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctafSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctpbSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctacSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctmnSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctavBig, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctafBig, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctpbBig, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctacBig, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctmnBig, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStripEditMode.ResumeLayout(False)
        Me.ToolStripEditMode.PerformLayout()
        Me.ToolStripMain.ResumeLayout(False)
        Me.ToolStripMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
