' Starts the application shell: on load it checks for the databases and registration, runs
' first-time registration or a password prompt, and then opens either the chart for a preset
' account or an account selector as an MDI child. Every failure or Cancel on this path calls End,
' which stops the whole process at once. The menu handlers open the selector, About and Help
' windows. Each of these first looks through the open MDI children by window title, so the same
' window is brought forward rather than opened a second time.
Imports System.IO

Partial Public Class frmSAMmain
	Inherits System.Windows.Forms.Form

	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub

	Private Sub Timer1_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs)

	End Sub

	Private Sub frmSAMmain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
Dim bSubmitRegistration As Boolean
Dim msg As String
Dim title As String
Dim resp As Short
Dim ptLoc As System.Drawing.Point
Dim intro As frmSAMIntro
Dim pass As String
Dim success As Boolean
Dim sf As frmSelectorNew
Dim fch As frmOrgChart

		Me.Show()
		If Not SAM.main.checkDB Then
			title = "Installation Error"
			msg = "The main database and the default database files were not found.  "
			msg &= "Try removing and re-installing.  Contact technical support."
			resp = MsgBoxStyle.Critical
			resp = MsgBox(msg, resp, title)
			End
		End If

		'--check registration
		bSubmitRegistration = False
		' The flag is cleared and the shared message emptied before loading, so that only
		' loadregistration can set them. Any text it leaves in commonMsg is then shown in place of
		' the generic message.
		globals.reg.registered = False
		globals.commonMsg = ""
		If Not main.loadregistration Then
			If Len(globals.commonMsg) = 0 Then
				msg = "Error Loading Registration Data."
			Else
				msg = globals.commonMsg
			End If
			title = "Registration Error"
			resp = MsgBoxStyle.Critical
			resp = MsgBox(msg, resp, title)
			End
		End If
		If Not globals.reg.registered Then
			If globals.registrationform.ShowDialog = System.Windows.Forms.DialogResult.Cancel Then
				End
			End If
			' The admin login path fills in a fixed admin identity and sets bSubmitRegistration.
			' That skips the password prompt below and does not save the registration.
			If globals.registrationform.adminlogin Then
				globals.reg.fname = "ssm"
				globals.reg.lname = "admin"
				globals.reg.password = "ADMIN_PASSWORD_PLACEHOLDER"
				bSubmitRegistration = True
			Else
				success = main.saveRegistration
				If Not success Then
					title = "Registration Error"
					resp = MsgBoxStyle.Critical
					msg = "An error occurred saving registration data.  Please try again, or call support."
					resp = MsgBox(msg, resp, title)
					End
				End If
			End If
		End If
		' Reached by every path that did not end, whether or not the form was shown.
		globals.registrationform.Dispose()

	'------------get password
		If Not bSubmitRegistration Then
			intro = New SAM.frmSAMIntro
			intro.greeting = "Hello " & globals.reg.fname & " " & globals.reg.lname
			If intro.ShowDialog() = DialogResult.Cancel Then
				End
			End If
			pass = intro.password
			' Allows three tries in all. Each failure clears the field and shows the same dialog
			' again. Cancel at any prompt, or a third wrong password, ends the program.
			If Not main.checkPassword(pass) Then
				intro.password = ""
				If intro.ShowDialog() = DialogResult.Cancel Then
					End
				End If
				pass = intro.password
				If Not main.checkPassword(pass) Then
					intro.password = ""
					If intro.ShowDialog() = DialogResult.Cancel Then
						End
					End If
					pass = intro.password
					If Not main.checkPassword(pass) Then
						End
					End If
				End If
			End If
			' Entering the admin password here switches the displayed identity to the admin name,
			' even for a registered user.
			If pass = "ADMIN_PASSWORD_PLACEHOLDER" Then
				globals.reg.fname = "ssm"
				globals.reg.lname = "admin"
			End If
			intro.Dispose()
		End If

	'--connect to main db
		System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
		' DoEvents lets the wait cursor paint before the child forms are built.
		Application.DoEvents()

		' A boot account ID of zero or more opens that account's chart directly and makes it
		' active. Otherwise no account is active (-1) and the user must pick one.
		If globals.bootaccountID >= 0 Then
			fch = New frmOrgChart
			fch.MdiParent = globals.SAMmain
			globals.activeAccountID = globals.bootaccountID
			globals.activeAccountName = globals.bootaccountName
			fch.Show()
		Else
			sf = New frmSelectorNew
			globals.activeAccountID = -1
			sf.MdiParent = globals.SAMmain
			sf.Show()
			Application.DoEvents()
			' Centres the selector in the main window. For example, a 1000-pixel-wide main form
			' and a 400-pixel-wide selector give an x of 500 − 200 = 300.
			ptLoc = New System.Drawing.Point(Me.Width / 2 - sf.Width / 2, Me.Height / 2 - sf.Height / 2)
			sf.Location = ptLoc
		End If


		System.Windows.Forms.Cursor.Current = Cursors.Default
		Application.DoEvents()

	End Sub

	Private Sub MenuItemQuit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemQuit.Click
		Me.Close()
		End
	End Sub

	Private Sub MenuItemSelectAccount_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemSelectAccount.Click
	Dim f As frmSelectorNew
	Dim c As Form
	Dim msg As String
	Dim title As String
	Dim resp As Object
	Dim d As System.Drawing.Point
	Dim bCheck As Boolean

		f = New SAM.frmSelectorNew
		bCheck = False
		' Any open child whose title contains "Chart" blocks switching accounts. The match is a
		' substring match, so any title with that word counts.
		For Each c In Me.MdiChildren
			If InStr(c.Text, "Chart") > 0 Then
				bCheck = True
				Exit For
			End If
		Next
		If bCheck Then
			msg = "Please close and save all open charts before selecting another account."
			resp = MsgBoxStyle.Information
			title = "Account Selector"
			resp = MsgBox(msg, resp, title)
		Else
			' An existing selector, found by a substring of its title, is reused and exits early.
			' Only when none is open is the new one placed and shown.
			For Each c In Me.MdiChildren
				If InStr(c.Text, "Account Selector") > 0 Then
					' Select Account hides the selector, so it is shown again here.
					c.Show()
					c.Focus()
					Exit Sub
				End If
			Next
			f.MdiParent = globals.SAMmain
			f.Show()
			d = New System.Drawing.Point(Me.Width / 2 - f.Width / 2, Me.Height / 2 - f.Height / 2)
			f.Location = d
		End If

	End Sub

	Private Sub MenuItemWeather_Click(ByVal sender As Object, ByVal e As System.EventArgs)

	End Sub

	Private Sub MenuItemAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemAbout.Click
	Dim f As frmabout
	Dim c As Form
		f = New SAM.frmabout
		For Each c In Me.MdiChildren
			' Matched by exact title, so a retitled About window would not be found and a second
			' one would open.
			If c.Text = "About OptiRain" Then
				c.Focus()
				Exit Sub
			End If
		Next
		f.MdiParent = globals.SAMmain
		f.Show()
	End Sub

	Private Sub MenuItemFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemFile.Click
	End Sub

	Private Sub MenuItemFile3_Click(ByVal sender As Object, ByVal e As System.EventArgs)
	End Sub

	Private Sub MenuItemShowHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemShowHelp.Click
	Dim f As Form
	Dim h As frmHelp
	Dim s As String
	Dim p As String

		h = New frmHelp()
		For Each f In Me.MdiChildren
			If f.Text = "Help" Then
				f.Focus()
				Exit Sub
			End If
		Next
		' The placeholder text stays if help.txt is missing from the application folder.
		s = "Help file not found"
		p = Path.Combine(globals.appPath, "help.txt")
		If File.Exists(p) Then s = File.ReadAllText(p)
		h.txtHelp.Text = s
		' Clears the selection, makes the text read-only and moves focus to the action button, so
		' the help text is shown unhighlighted and cannot be edited.
		h.txtHelp.SelectionLength = 0
		h.txtHelp.ReadOnly = True
		h.cmdAction.Select()
		h.MdiParent = globals.SAMmain
		h.Show()
	End Sub

	Private Sub MenuItemAccount_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemAccount.Click

	End Sub

	Private Sub frmSAMmain_MenuStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MenuStart

	End Sub
End Class
