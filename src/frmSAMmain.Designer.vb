Partial Public Class frmSAMmain
	Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
	Friend WithEvents MenuItemQuit As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemFile As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemAccount As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemSelectAccount As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemHelp As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemShowHelp As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemAbout As System.Windows.Forms.MenuItem
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSAMmain))
		Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
		Me.MenuItemFile = New System.Windows.Forms.MenuItem
		Me.MenuItemQuit = New System.Windows.Forms.MenuItem
		Me.MenuItemAccount = New System.Windows.Forms.MenuItem
		Me.MenuItemSelectAccount = New System.Windows.Forms.MenuItem
		Me.MenuItemHelp = New System.Windows.Forms.MenuItem
		Me.MenuItemShowHelp = New System.Windows.Forms.MenuItem
		Me.MenuItemAbout = New System.Windows.Forms.MenuItem
		Me.SuspendLayout()
		'
		'MainMenu1
		'
		Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItemFile, Me.MenuItemAccount, Me.MenuItemHelp})
		'
		'MenuItemFile
		'
		Me.MenuItemFile.Index = 0
		Me.MenuItemFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItemQuit})
		Me.MenuItemFile.Text = "File"
		'
		'MenuItemQuit
		'
		Me.MenuItemQuit.Index = 0
		Me.MenuItemQuit.Text = "Quit"
		'
		'MenuItemAccount
		'
		Me.MenuItemAccount.Index = 1
		Me.MenuItemAccount.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItemSelectAccount})
		Me.MenuItemAccount.Text = "Account"
		'
		'MenuItemSelectAccount
		'
		Me.MenuItemSelectAccount.Index = 0
		Me.MenuItemSelectAccount.Text = "Select Account"
		'
		'MenuItemHelp
		'
		Me.MenuItemHelp.Index = 2
		Me.MenuItemHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItemShowHelp, Me.MenuItemAbout})
		Me.MenuItemHelp.Text = "Help"
		'
		'MenuItemShowHelp
		'
		Me.MenuItemShowHelp.Index = 0
		Me.MenuItemShowHelp.Text = "Help"
		'
		'MenuItemAbout
		'
		Me.MenuItemAbout.Index = 1
		Me.MenuItemAbout.Text = "About"
		'
		'frmSAMmain
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(972, 685)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.IsMdiContainer = True
		Me.Menu = Me.MainMenu1
		Me.MinimumSize = New System.Drawing.Size(570, 370)
		Me.Name = "frmSAMmain"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Brightfield Strategic Sales Manager"
		Me.ResumeLayout(False)

	End Sub

End Class
