''' <summary>
''' Start-up as frmSAMmain.frmSAMmain_Load runs it, and the Help and About jobs of the main menu.
''' </summary>
Public Class StartupTests

    ''' <summary>
    ''' Builds the answer to the registration dialog: it fills in the name fields and the given
    ''' password, then clicks OK, so the program stores that password as the one later logins must
    ''' match.
    ''' </summary>
    Private Function Register(ByVal password As String) As Action(Of Form)
        Return Sub(f)
                   Dim r As frmRegistration = DirectCast(f, frmRegistration)
                   r.txtFirstName.Text = "Ann"
                   r.txtLastName.Text = "Lee"
                   r.txtOrganization.Text = "Acme"
                   r.txtPassword.Text = password
                   r.cmdOK.PerformClick()
               End Sub
    End Function

    <Fact>
    Public Sub FirstStartCopiesDefaultRegistersAndOpensSelector()
        ' Passing False leaves the folder without accman2.db3. Start-up must then create it from
        ' the accman2default.db3 made next, which the check after the Using block confirms.
        Dim folder As String = NewDataFolder(False)
        MakeDatabase(Path.Combine(folder, "accman2default.db3"))
        ' Dialogs answers the start-up dialogs in order: registration, a failed login, OK on the
        ' error message, then a good login. The error text is therefore Shown(2), the third
        ' dialog.
        Using d As New Dialogs(Register("pw"), Login("wrong"), Dialogs.Press(DialogResult.OK), Login("pw"))
            Dim window As frmSAMmain = StartProgram()
            Assert.Equal("Password Error: Password does not match stored value.", d.Shown(2))
            Assert.IsType(Of frmSelectorNew)(window.MdiChildren.Single())
            window.Close()
        End Using
        Assert.True(File.Exists(Path.Combine(folder, "accman2.db3")))
        ' Clearing reg before loadregistration makes the checks see values read back from the
        ' database, not ones left in memory.
        globals.reg = New registrationtype
        main.loadregistration()
        Assert.True(globals.reg.registered)
        Assert.Equal("pw", globals.reg.password)
    End Sub

    <Fact>
    Public Sub BootAccountOpensItsChartDirectly()
        NewDataFolder()
        globals.reg.password = "pw"
        main.saveRegistration()
        ' This setup row names account 7 as the boot account, so start-up opens its chart instead
        ' of the selector.
        Execute("INSERT INTO environmentSetup VALUES (7, 'Acme', 0, 0, 0, 0)")
        Using d As New Dialogs(Login("pw"))
            Dim window As frmSAMmain = StartProgram()
            Assert.Equal("Organization Chart: Acme", window.MdiChildren.Single().Text)
            Assert.Equal(7, globals.activeAccountID)
            window.Close()
        End Using
    End Sub

    <Fact>
    Public Sub HelpShowsHelpTextFromProgramFolder()
        NewDataFolder()
        Dim window As New frmSAMmain
        globals.SAMmain = window
        window.IsMdiContainer = True
        window.MenuItemShowHelp.PerformClick()
        Dim help As frmHelp = DirectCast(window.MdiChildren.Single(), frmHelp)
        Assert.Equal("Help file not found", help.txtHelp.Text)
        Assert.True(help.txtHelp.ReadOnly)

        ' Pointing appPath at the data folder lets the test put help.txt where Help reads it.
        globals.appPath = globals.dataPath
        File.WriteAllText(Path.Combine(globals.appPath, "help.txt"), "How to plan")
        window.MenuItemShowHelp.PerformClick()
        ' A second Help click while the help window is open still leaves only one child window.
        Assert.Single(window.MdiChildren)
        help.Close()
        window.MenuItemShowHelp.PerformClick()
        Assert.Equal("How to plan", DirectCast(window.MdiChildren.Single(), frmHelp).txtHelp.Text)
        window.Dispose()
    End Sub

    <Fact>
    Public Sub ResetRestoresDefaultDatabaseAfterTwoConfirmations()
        Dim folder As String = NewDataFolder()
        MakeDatabase(Path.Combine(folder, "accman2default.db3"))
        globals.reg.password = "pw"
        main.saveRegistration()
        ' Answering No to the first confirmation ends the reset, which returns False and leaves
        ' both registration rows.
        Using d As New Dialogs(Dialogs.Press(DialogResult.No))
            Assert.False(main.restoreDefaultDB())
        End Using
        Assert.Equal(2L, CountRows("SELECT COUNT(*) FROM registration"))
        ' Two Yes answers confirm the reset and OK closes the final message. The restored default
        ' then holds one registration row.
        Using d As New Dialogs(Dialogs.Press(DialogResult.Yes), Dialogs.Press(DialogResult.Yes), Dialogs.Press(DialogResult.OK))
            Assert.True(main.restoreDefaultDB())
        End Using
        Assert.Equal(1L, CountRows("SELECT COUNT(*) FROM registration"))
    End Sub

End Class
