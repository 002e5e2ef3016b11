<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmdsresults
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					'For the start-up form, the first instance created is the default instance.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents _cmdAction_1 As System.Windows.Forms.Button
	Public WithEvents _cmdAction_0 As System.Windows.Forms.Button
	Public WithEvents Shape1 As System.Windows.Forms.Label
	Public WithEvents lbldsbu As System.Windows.Forms.Label
	Public WithEvents lbldspri As System.Windows.Forms.Label
	Public WithEvents lblcurbu As System.Windows.Forms.Label
	Public WithEvents lblcurpri As System.Windows.Forms.Label
	Public WithEvents lblContact As System.Windows.Forms.Label
	Public WithEvents lblIntro As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents cmdAction As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmdsresults))
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.ToolTip1.Active = True
		Me._cmdAction_1 = New System.Windows.Forms.Button
		Me._cmdAction_0 = New System.Windows.Forms.Button
		Me.Shape1 = New System.Windows.Forms.Label
		Me.lbldsbu = New System.Windows.Forms.Label
		Me.lbldspri = New System.Windows.Forms.Label
		Me.lblcurbu = New System.Windows.Forms.Label
		Me.lblcurpri = New System.Windows.Forms.Label
		Me.lblContact = New System.Windows.Forms.Label
		Me.lblIntro = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.cmdAction = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(components)
		CType(Me.cmdAction, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Decision Style Questionnaire Results"
		Me.ClientSize = New System.Drawing.Size(446, 276)
		Me.Location = New System.Drawing.Point(76, 101)
		Me.ControlBox = False
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
		Me.Enabled = True
		Me.KeyPreview = False
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = True
		Me.HelpButton = False
		Me.WindowState = System.Windows.Forms.FormWindowState.Normal
		Me.Name = "frmdsresults"
		Me._cmdAction_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me._cmdAction_1.Text = "Don't Update"
		Me._cmdAction_1.Size = New System.Drawing.Size(89, 25)
		Me._cmdAction_1.Location = New System.Drawing.Point(244, 212)
		Me._cmdAction_1.TabIndex = 1
		Me._cmdAction_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmdAction_1.BackColor = System.Drawing.SystemColors.Control
		Me._cmdAction_1.CausesValidation = True
		Me._cmdAction_1.Enabled = True
		Me._cmdAction_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._cmdAction_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdAction_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmdAction_1.TabStop = True
		Me._cmdAction_1.Name = "_cmdAction_1"
		Me._cmdAction_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me._cmdAction_0.Text = "Update"
		Me._cmdAction_0.Size = New System.Drawing.Size(89, 25)
		Me._cmdAction_0.Location = New System.Drawing.Point(132, 212)
		Me._cmdAction_0.TabIndex = 0
		Me._cmdAction_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmdAction_0.BackColor = System.Drawing.SystemColors.Control
		Me._cmdAction_0.CausesValidation = True
		Me._cmdAction_0.Enabled = True
		Me._cmdAction_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._cmdAction_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdAction_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmdAction_0.TabStop = True
		Me._cmdAction_0.Name = "_cmdAction_0"
		Me.Shape1.Size = New System.Drawing.Size(345, 157)
		Me.Shape1.Location = New System.Drawing.Point(52, 96)
		Me.Shape1.BackColor = System.Drawing.Color.Transparent
		Me.Shape1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Shape1.Visible = True
		Me.Shape1.Name = "Shape1"
		Me.lbldsbu.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lbldsbu.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbldsbu.Size = New System.Drawing.Size(205, 21)
		Me.lbldsbu.Location = New System.Drawing.Point(128, 180)
		Me.lbldsbu.TabIndex = 8
		Me.lbldsbu.BackColor = System.Drawing.SystemColors.Control
		Me.lbldsbu.Enabled = True
		Me.lbldsbu.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbldsbu.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbldsbu.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbldsbu.UseMnemonic = True
		Me.lbldsbu.Visible = True
		Me.lbldsbu.AutoSize = False
		Me.lbldsbu.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.lbldsbu.Name = "lbldsbu"
		Me.lbldspri.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lbldspri.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbldspri.Size = New System.Drawing.Size(205, 21)
		Me.lbldspri.Location = New System.Drawing.Point(128, 152)
		Me.lbldspri.TabIndex = 7
		Me.lbldspri.BackColor = System.Drawing.SystemColors.Control
		Me.lbldspri.Enabled = True
		Me.lbldspri.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbldspri.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbldspri.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbldspri.UseMnemonic = True
		Me.lbldspri.Visible = True
		Me.lbldspri.AutoSize = False
		Me.lbldspri.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.lbldspri.Name = "lbldspri"
		Me.lblcurbu.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblcurbu.Size = New System.Drawing.Size(185, 17)
		Me.lblcurbu.Location = New System.Drawing.Point(260, 68)
		Me.lblcurbu.TabIndex = 6
		Me.lblcurbu.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.lblcurbu.BackColor = System.Drawing.SystemColors.Control
		Me.lblcurbu.Enabled = True
		Me.lblcurbu.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblcurbu.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblcurbu.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblcurbu.UseMnemonic = True
		Me.lblcurbu.Visible = True
		Me.lblcurbu.AutoSize = False
		Me.lblcurbu.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.lblcurbu.Name = "lblcurbu"
		Me.lblcurpri.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblcurpri.Size = New System.Drawing.Size(181, 17)
		Me.lblcurpri.Location = New System.Drawing.Point(260, 44)
		Me.lblcurpri.TabIndex = 5
		Me.lblcurpri.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.lblcurpri.BackColor = System.Drawing.SystemColors.Control
		Me.lblcurpri.Enabled = True
		Me.lblcurpri.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblcurpri.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblcurpri.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblcurpri.UseMnemonic = True
		Me.lblcurpri.Visible = True
		Me.lblcurpri.AutoSize = False
		Me.lblcurpri.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.lblcurpri.Name = "lblcurpri"
		Me.lblContact.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblContact.Text = "Contact Name:"
		Me.lblContact.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblContact.Size = New System.Drawing.Size(293, 21)
		Me.lblContact.Location = New System.Drawing.Point(80, 8)
		Me.lblContact.TabIndex = 4
		Me.lblContact.BackColor = System.Drawing.SystemColors.Control
		Me.lblContact.Enabled = True
		Me.lblContact.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblContact.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblContact.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblContact.UseMnemonic = True
		Me.lblContact.Visible = True
		Me.lblContact.AutoSize = False
		Me.lblContact.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.lblContact.Name = "lblContact"
		Me.lblIntro.Text = "A"
		Me.lblIntro.Size = New System.Drawing.Size(265, 29)
		Me.lblIntro.Location = New System.Drawing.Point(92, 112)
		Me.lblIntro.TabIndex = 3
		Me.lblIntro.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblIntro.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.lblIntro.BackColor = System.Drawing.SystemColors.Control
		Me.lblIntro.Enabled = True
		Me.lblIntro.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblIntro.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblIntro.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblIntro.UseMnemonic = True
		Me.lblIntro.Visible = True
		Me.lblIntro.AutoSize = False
		Me.lblIntro.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.lblIntro.Name = "lblIntro"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.Label1.Text = "Current Decision Style determination:"
		Me.Label1.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.Size = New System.Drawing.Size(237, 17)
		Me.Label1.Location = New System.Drawing.Point(12, 44)
		Me.Label1.TabIndex = 2
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Enabled = True
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.UseMnemonic = True
		Me.Label1.Visible = True
		Me.Label1.AutoSize = False
		Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label1.Name = "Label1"
		Me.Controls.Add(_cmdAction_1)
		Me.Controls.Add(_cmdAction_0)
		Me.Controls.Add(Shape1)
		Me.Controls.Add(lbldsbu)
		Me.Controls.Add(lbldspri)
		Me.Controls.Add(lblcurbu)
		Me.Controls.Add(lblcurpri)
		Me.Controls.Add(lblContact)
		Me.Controls.Add(lblIntro)
		Me.Controls.Add(Label1)
		Me.cmdAction.SetIndex(_cmdAction_1, CType(1, Short))
		Me.cmdAction.SetIndex(_cmdAction_0, CType(0, Short))
		CType(Me.cmdAction, System.ComponentModel.ISupportInitialize).EndInit()
	End Sub
#End Region 
End Class
