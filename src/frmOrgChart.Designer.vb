<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOrgChart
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOrgChart))
        Me.pctOrgblock = New System.Windows.Forms.PictureBox()
        Me.mDraw = New BTIS.MetaDraw.MetaDraw
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToClipboardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChartsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowPowerChartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mDrawPC = New BTIS.MetaDraw.MetaDraw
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
        Me.ToolStripEdit = New System.Windows.Forms.ToolStrip()
        Me.ToolStripexitedit = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripOrgBlock = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripOrgLine = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripIline1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripILIne2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDelete = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripeditfit = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripeditfull = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripInfluenceLines = New System.Windows.Forms.ToolStrip()
        Me.ToolStripEditchart = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripShowIL = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripHideIL = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripfit = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripFull = New System.Windows.Forms.ToolStripLabel()
        CType(Me.pctOrgblock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mDraw, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.mDrawPC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStripEdit.SuspendLayout()
        Me.ToolStripInfluenceLines.SuspendLayout()
        Me.SuspendLayout()
        '
        'pctOrgblock
        '
        Me.pctOrgblock.BackColor = System.Drawing.SystemColors.Control
        Me.pctOrgblock.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pctOrgblock.Cursor = System.Windows.Forms.Cursors.Default
        Me.pctOrgblock.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pctOrgblock.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pctOrgblock.Image = CType(resources.GetObject("pctOrgblock.Image"), System.Drawing.Image)
        Me.pctOrgblock.InitialImage = CType(resources.GetObject("pctOrgblock.InitialImage"), System.Drawing.Image)
        Me.pctOrgblock.Location = New System.Drawing.Point(12, 78)
        Me.pctOrgblock.Name = "pctOrgblock"
        Me.pctOrgblock.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pctOrgblock.Size = New System.Drawing.Size(137, 46)
        Me.pctOrgblock.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pctOrgblock.TabIndex = 12
        Me.pctOrgblock.TabStop = False
        Me.pctOrgblock.Visible = False
        '
        'mDraw
        '
        Me.mDraw.Location = New System.Drawing.Point(0, 246)
        Me.mDraw.Name = "mDraw"
        Me.mDraw.Size = New System.Drawing.Size(627, 213)
        Me.mDraw.TabIndex = 39
        Me.mDraw.WarningForUnsupportedOperatingSystem = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ChartsToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(692, 24)
        Me.MenuStrip1.TabIndex = 40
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
        'ChartsToolStripMenuItem
        '
        Me.ChartsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowPowerChartToolStripMenuItem})
        Me.ChartsToolStripMenuItem.Name = "ChartsToolStripMenuItem"
        Me.ChartsToolStripMenuItem.Size = New System.Drawing.Size(51, 20)
        Me.ChartsToolStripMenuItem.Text = "Charts"
        '
        'ShowPowerChartToolStripMenuItem
        '
        Me.ShowPowerChartToolStripMenuItem.Name = "ShowPowerChartToolStripMenuItem"
        Me.ShowPowerChartToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.ShowPowerChartToolStripMenuItem.Text = "Show Power Chart"
        '
        'mDrawPC
        '
        Me.mDrawPC.Location = New System.Drawing.Point(479, 197)
        Me.mDrawPC.Name = "mDrawPC"
        Me.mDrawPC.Size = New System.Drawing.Size(138, 43)
        Me.mDrawPC.TabIndex = 41
        Me.mDrawPC.WarningForUnsupportedOperatingSystem = False
        '
        'lblyoffset
        '
        Me.lblyoffset.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblyoffset.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblyoffset.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblyoffset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblyoffset.Location = New System.Drawing.Point(600, 125)
        Me.lblyoffset.Name = "lblyoffset"
        Me.lblyoffset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblyoffset.Size = New System.Drawing.Size(45, 13)
        Me.lblyoffset.TabIndex = 53
        Me.lblyoffset.Text = "0"
        Me.lblyoffset.Visible = False
        '
        'lblxoffset
        '
        Me.lblxoffset.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblxoffset.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblxoffset.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblxoffset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblxoffset.Location = New System.Drawing.Point(600, 105)
        Me.lblxoffset.Name = "lblxoffset"
        Me.lblxoffset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblxoffset.Size = New System.Drawing.Size(45, 13)
        Me.lblxoffset.TabIndex = 52
        Me.lblxoffset.Text = "0"
        Me.lblxoffset.Visible = False
        '
        'lblhitable
        '
        Me.lblhitable.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblhitable.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblhitable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblhitable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblhitable.Location = New System.Drawing.Point(552, 125)
        Me.lblhitable.Name = "lblhitable"
        Me.lblhitable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblhitable.Size = New System.Drawing.Size(37, 13)
        Me.lblhitable.TabIndex = 51
        Me.lblhitable.Text = "yyy"
        Me.lblhitable.Visible = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(480, 125)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(69, 13)
        Me.Label5.TabIndex = 50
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
        Me.lblhotspot.Location = New System.Drawing.Point(548, 105)
        Me.lblhotspot.Name = "lblhotspot"
        Me.lblhotspot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblhotspot.Size = New System.Drawing.Size(41, 17)
        Me.lblhotspot.TabIndex = 49
        Me.lblhotspot.Text = "xxx"
        Me.lblhotspot.Visible = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(476, 105)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(69, 13)
        Me.Label4.TabIndex = 48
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
        Me.lblhandle.Location = New System.Drawing.Point(408, 149)
        Me.lblhandle.Name = "lblhandle"
        Me.lblhandle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblhandle.Size = New System.Drawing.Size(89, 13)
        Me.lblhandle.TabIndex = 47
        Me.lblhandle.Text = "0"
        Me.lblhandle.Visible = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(329, 149)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(76, 13)
        Me.Label3.TabIndex = 46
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
        Me.lblobjtag.Location = New System.Drawing.Point(408, 105)
        Me.lblobjtag.Name = "lblobjtag"
        Me.lblobjtag.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblobjtag.Size = New System.Drawing.Size(49, 17)
        Me.lblobjtag.TabIndex = 45
        Me.lblobjtag.Text = "0"
        Me.lblobjtag.Visible = False
        '
        'lblobjtype
        '
        Me.lblobjtype.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblobjtype.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblobjtype.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblobjtype.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblobjtype.Location = New System.Drawing.Point(408, 122)
        Me.lblobjtype.Name = "lblobjtype"
        Me.lblobjtype.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblobjtype.Size = New System.Drawing.Size(49, 13)
        Me.lblobjtype.TabIndex = 44
        Me.lblobjtype.Text = "0"
        Me.lblobjtype.Visible = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(326, 105)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(79, 17)
        Me.Label2.TabIndex = 43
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
        Me.Label1.Location = New System.Drawing.Point(318, 122)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(87, 18)
        Me.Label1.TabIndex = 42
        Me.Label1.Text = "Obj Type:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label1.Visible = False
        '
        'ToolStripEdit
        '
        Me.ToolStripEdit.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripexitedit, Me.ToolStripSeparator9, Me.ToolStripOrgBlock, Me.ToolStripSeparator1, Me.ToolStripOrgLine, Me.ToolStripSeparator2, Me.ToolStripIline1, Me.ToolStripSeparator3, Me.ToolStripILIne2, Me.ToolStripSeparator4, Me.ToolStripDelete, Me.ToolStripSeparator5, Me.ToolStripSeparator12, Me.ToolStripeditfit, Me.ToolStripSeparator13, Me.ToolStripeditfull})
        Me.ToolStripEdit.Location = New System.Drawing.Point(0, 24)
        Me.ToolStripEdit.Name = "ToolStripEdit"
        Me.ToolStripEdit.Size = New System.Drawing.Size(692, 25)
        Me.ToolStripEdit.TabIndex = 54
        Me.ToolStripEdit.Text = "ToolStrip1"
        '
        'ToolStripexitedit
        '
        Me.ToolStripexitedit.Name = "ToolStripexitedit"
        Me.ToolStripexitedit.Size = New System.Drawing.Size(75, 22)
        Me.ToolStripexitedit.Text = "Exit Edit Mode"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripOrgBlock
        '
        Me.ToolStripOrgBlock.Name = "ToolStripOrgBlock"
        Me.ToolStripOrgBlock.Size = New System.Drawing.Size(74, 22)
        Me.ToolStripOrgBlock.Text = "Add Org Block"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripOrgLine
        '
        Me.ToolStripOrgLine.Name = "ToolStripOrgLine"
        Me.ToolStripOrgLine.Size = New System.Drawing.Size(69, 22)
        Me.ToolStripOrgLine.Text = "Add Org Line"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripIline1
        '
        Me.ToolStripIline1.Name = "ToolStripIline1"
        Me.ToolStripIline1.Size = New System.Drawing.Size(92, 22)
        Me.ToolStripIline1.Text = "Add 1-Way I LIne"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripILIne2
        '
        Me.ToolStripILIne2.Name = "ToolStripILIne2"
        Me.ToolStripILIne2.Size = New System.Drawing.Size(91, 22)
        Me.ToolStripILIne2.Text = "Add 2-Way I-Line"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripDelete
        '
        Me.ToolStripDelete.Name = "ToolStripDelete"
        Me.ToolStripDelete.Size = New System.Drawing.Size(117, 22)
        Me.ToolStripDelete.Text = "Delete Selected Object"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripeditfit
        '
        Me.ToolStripeditfit.Name = "ToolStripeditfit"
        Me.ToolStripeditfit.Size = New System.Drawing.Size(19, 22)
        Me.ToolStripeditfit.Text = "Fit"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripeditfull
        '
        Me.ToolStripeditfull.Name = "ToolStripeditfull"
        Me.ToolStripeditfull.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripeditfull.Text = "Full"
        '
        'ToolStripInfluenceLines
        '
        Me.ToolStripInfluenceLines.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripEditchart, Me.ToolStripSeparator8, Me.ToolStripShowIL, Me.ToolStripSeparator6, Me.ToolStripHideIL, Me.ToolStripSeparator7, Me.ToolStripSeparator10, Me.ToolStripfit, Me.ToolStripSeparator11, Me.ToolStripFull})
        Me.ToolStripInfluenceLines.Location = New System.Drawing.Point(0, 49)
        Me.ToolStripInfluenceLines.Name = "ToolStripInfluenceLines"
        Me.ToolStripInfluenceLines.Size = New System.Drawing.Size(692, 25)
        Me.ToolStripInfluenceLines.TabIndex = 55
        Me.ToolStripInfluenceLines.Text = " "
        '
        'ToolStripEditchart
        '
        Me.ToolStripEditchart.Name = "ToolStripEditchart"
        Me.ToolStripEditchart.Size = New System.Drawing.Size(76, 22)
        Me.ToolStripEditchart.Text = "Edit Org Chart"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripShowIL
        '
        Me.ToolStripShowIL.Name = "ToolStripShowIL"
        Me.ToolStripShowIL.Size = New System.Drawing.Size(108, 22)
        Me.ToolStripShowIL.Text = "Show Influence Lines"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripHideIL
        '
        Me.ToolStripHideIL.Name = "ToolStripHideIL"
        Me.ToolStripHideIL.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripHideIL.Text = "Hide Influence Lines"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripfit
        '
        Me.ToolStripfit.Name = "ToolStripfit"
        Me.ToolStripfit.Size = New System.Drawing.Size(60, 22)
        Me.ToolStripfit.Text = "Fit Window"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripFull
        '
        Me.ToolStripFull.Name = "ToolStripFull"
        Me.ToolStripFull.Size = New System.Drawing.Size(45, 22)
        Me.ToolStripFull.Text = "Full Size"
        '
        'frmOrgChart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(692, 503)
        Me.Controls.Add(Me.ToolStripInfluenceLines)
        Me.Controls.Add(Me.ToolStripEdit)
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
        Me.Controls.Add(Me.mDrawPC)
        Me.Controls.Add(Me.mDraw)
        Me.Controls.Add(Me.pctOrgblock)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOrgChart"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Organization Chart"
        CType(Me.pctOrgblock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mDraw, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.mDrawPC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStripEdit.ResumeLayout(False)
        Me.ToolStripEdit.PerformLayout()
        Me.ToolStripInfluenceLines.ResumeLayout(False)
        Me.ToolStripInfluenceLines.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents pctOrgblock As System.Windows.Forms.PictureBox
    Friend WithEvents mDraw As BTIS.MetaDraw.MetaDraw
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChartsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowPowerChartToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mDrawPC As BTIS.MetaDraw.MetaDraw
    Public WithEvents lblyoffset As System.Windows.Forms.Label
    Public WithEvents lblxoffset As System.Windows.Forms.Label
    Public WithEvents lblhitable As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents lblhotspot As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents lblhandle As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents lblobjtag As System.Windows.Forms.Label
    Public WithEvents lblobjtype As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolStripEdit As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripOrgBlock As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripOrgLine As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripIline1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripILIne2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripDelete As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripInfluenceLines As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripShowIL As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripHideIL As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripEditchart As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripexitedit As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripfit As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripFull As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripeditfit As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripeditfull As System.Windows.Forms.ToolStripLabel
    Friend WithEvents CopyToClipboardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
