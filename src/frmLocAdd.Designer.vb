Partial Class frmLocAdd
#Region "Windows Form Designer generated code "
	Public Sub New()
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
	Public WithEvents txtLocation As System.Windows.Forms.TextBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmLocAdd))
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.ToolTip1.Active = True
		Me._cmdAction_1 = New System.Windows.Forms.Button
		Me._cmdAction_0 = New System.Windows.Forms.Button
		Me.txtLocation = New System.Windows.Forms.TextBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.cmdAction = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(components)
		CType(Me.cmdAction, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Text = "Location Box"
		Me.ClientSize = New System.Drawing.Size(366, 128)
		Me.Location = New System.Drawing.Point(129, 141)
		Me.ControlBox = False
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.ShowInTaskbar = False
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.Enabled = True
		Me.KeyPreview = False
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.HelpButton = False
		Me.WindowState = System.Windows.Forms.FormWindowState.Normal
		Me.Name = "frmLocAdd"
		Me._cmdAction_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me._cmdAction_1.Text = "Cancel"
		Me._cmdAction_1.Size = New System.Drawing.Size(81, 21)
		Me._cmdAction_1.Location = New System.Drawing.Point(192, 88)
		Me._cmdAction_1.TabIndex = 4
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
		Me._cmdAction_0.Text = "Ok"
		Me._cmdAction_0.Size = New System.Drawing.Size(81, 21)
		Me._cmdAction_0.Location = New System.Drawing.Point(96, 88)
		Me._cmdAction_0.TabIndex = 3
		Me._cmdAction_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmdAction_0.BackColor = System.Drawing.SystemColors.Control
		Me._cmdAction_0.CausesValidation = True
		Me._cmdAction_0.Enabled = True
		Me._cmdAction_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._cmdAction_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdAction_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmdAction_0.TabStop = True
		Me._cmdAction_0.Name = "_cmdAction_0"
		Me.txtLocation.AutoSize = False
		Me.txtLocation.Size = New System.Drawing.Size(177, 19)
		Me.txtLocation.Location = New System.Drawing.Point(164, 48)
		Me.txtLocation.MaxLength = 30
		Me.txtLocation.TabIndex = 1
		Me.txtLocation.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLocation.AcceptsReturn = True
		Me.txtLocation.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtLocation.BackColor = System.Drawing.SystemColors.Window
		Me.txtLocation.CausesValidation = True
		Me.txtLocation.Enabled = True
		Me.txtLocation.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLocation.HideSelection = True
		Me.txtLocation.ReadOnly = False
		Me.txtLocation.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLocation.MultiLine = False
		Me.txtLocation.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLocation.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtLocation.TabStop = True
		Me.txtLocation.Visible = True
		Me.txtLocation.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtLocation.Name = "txtLocation"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.Label2.Text = "Enter Location Here:"
		Me.Label2.Size = New System.Drawing.Size(105, 17)
		Me.Label2.Location = New System.Drawing.Point(56, 52)
		Me.Label2.TabIndex = 2
		Me.Label2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Enabled = True
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.UseMnemonic = True
		Me.Label2.Visible = True
		Me.Label2.AutoSize = False
		Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label2.Name = "Label2"
		Me.Label1.Text = "This function let's you add a location box to your power chart.  By enclosing a c" & _
"ontact within a location box you can indicate an offsite location."
		Me.Label1.Size = New System.Drawing.Size(357, 33)
		Me.Label1.Location = New System.Drawing.Point(4, 4)
		Me.Label1.TabIndex = 0
		Me.Label1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopLeft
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
		Me.Controls.Add(txtLocation)
		Me.Controls.Add(Label2)
		Me.Controls.Add(Label1)
		Me.cmdAction.SetIndex(_cmdAction_1, CType(1, Short))
		Me.cmdAction.SetIndex(_cmdAction_0, CType(0, Short))
		CType(Me.cmdAction, System.ComponentModel.ISupportInitialize).EndInit()
	End Sub
	Public WithEvents cmdAction As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
#End Region
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmLocAdd
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmLocAdd
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmLocAdd
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmLocAdd)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
End Class
