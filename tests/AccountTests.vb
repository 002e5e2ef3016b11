''' <summary>
''' The account selector (frmSelectorNew) inside the main window, with frmAccountSetup answered.
''' </summary>
Public Class AccountTests

    ''' <summary>
    ''' Main window started by OpenSelector; tests find their charts and selectors among its MDI
    ''' children, and each test closes it at the end.
    ''' </summary>
    Private window As frmSAMmain

    ''' <summary>
    ''' Answer for the frmAccountSetup dialog: it fills newAccount and com1 and closes with OK, so
    ''' cmdAdd or cmdEdit go on as if the user confirmed; a name of one space is used to reach the
    ''' empty-name refusal.
    ''' </summary>
    Private Function Setup(ByVal name As String, Optional ByVal com1 As String = "") As Action(Of Form)
        Return Sub(f)
                   Dim s As frmAccountSetup = DirectCast(f, frmAccountSetup)
                   s.newAccount = name
                   s.com1 = com1
                   f.DialogResult = DialogResult.OK
               End Sub
    End Function

    ''' <summary>
    ''' Makes a fresh data folder holding the given accounts, stores the registration with password
    ''' pw, then starts the program while the first modal form is answered with Login("pw"); Single
    ''' throws unless the selector is the only MDI child after start-up.
    ''' </summary>
    Private Function OpenSelector(ByVal ParamArray names() As String) As frmSelectorNew
        NewDataFolder()
        For Each n As String In names
            AddAccount(n)
        Next
        globals.reg.password = "pw"
        main.saveRegistration()
        Using d As New Dialogs(Login("pw"))
            window = StartProgram()
        End Using
        Dim sel As frmSelectorNew = DirectCast(window.MdiChildren.Single(), frmSelectorNew)
        Return sel
    End Function

    ''' <summary>
    ''' Entry texts in display order, for comparing with array literals.
    ''' </summary>
    Private Function Names(ByVal sel As frmSelectorNew) As String()
        Return sel.lstAccounts.Items.Cast(Of Object).Select(Function(i) i.ToString()).ToArray()
    End Function

    <Fact>
    Public Sub NewAccountOpensItsChart()
        Dim sel As frmSelectorNew = OpenSelector("Acme")
        Using d As New Dialogs(Setup("Beta", "Board"))
            sel.cmdAdd.PerformClick()
        End Using
        ' The test expects exactly one chart, titled with the new name, and the active account's
        ' com1 taken from the dialog.
        Dim chart As frmOrgChart = window.MdiChildren.OfType(Of frmOrgChart).Single()
        Assert.Equal("Organization Chart: Beta", chart.Text)
        Assert.Equal("Board", globals.accountsX(globals.accountsIndex).com1)
        ' Reloading from the database shows Beta was stored second, at index 1, after Acme.
        main.loadAccounts()
        Assert.Equal("Beta", globals.accountsX(1).accountName)
        ' A selector opened again from the menu has the active account chosen.
        chart.Close()
        ' The chart must be closed first: with a chart open the menu only warns, as
        ' SelectOpensChartAndMenuBringsSelectorBack shows.
        window.MenuItemSelectAccount.PerformClick()
        Assert.Equal("Beta", window.MdiChildren.OfType(Of frmSelectorNew).Single().lstAccounts.SelectedItem.ToString())
        window.Close()
    End Sub

    <Fact>
    Public Sub NewAccountRefusesEmptyDuplicateAndTwentySixth()
        ' A1 to A25 fill the limit of 25, so each add is refused, and the message shows which
        ' check comes first: a blank name gives the empty error, "a7" the duplicate error even
        ' though only A7 exists, and only a new name reaches the limit.
        Dim sel As frmSelectorNew = OpenSelector(Enumerable.Range(1, 25).Select(Function(i) "A" & i).ToArray())
        Using d As New Dialogs(Setup(" "), Dialogs.Press(DialogResult.OK), Setup("a7"), Dialogs.Press(DialogResult.OK),
                               Setup("New"), Dialogs.Press(DialogResult.OK))
            sel.cmdAdd.PerformClick()
            sel.cmdAdd.PerformClick()
            sel.cmdAdd.PerformClick()
            ' Each refused add shows two modal forms, the setup dialog and then the error box, so
            ' the errors sit at Shown indexes 1, 3 and 5, each box closed by the OK press queued
            ' after its setup.
            Assert.Equal({"Create Account Error: Account name is empty.  Please enter an account name to create a new account.",
                          "Create Account Error: This account name already exists. Can't create a new account with this name.",
                          "Create Account Error: The account limit of 25 has been reached.  Can't add anymore."},
                         {d.Shown(1), d.Shown(3), d.Shown(5)})
        End Using
        ' Still 25 stored after the three refusals.
        Assert.Equal(25, main.loadAccounts())
        window.Close()
    End Sub

    <Fact>
    Public Sub EditRenamesAccountInListAndDatabase()
        Dim sel As frmSelectorNew = OpenSelector("Acme", "Beta")
        ' Index 1 is Beta; the rename is expected in place, with the selection kept on index 1.
        sel.lstAccounts.SelectedIndex = 1
        Using d As New Dialogs(Setup("Gamma", "Board"))
            sel.cmdEdit.PerformClick()
        End Using
        Assert.Equal({"Acme", "Gamma"}, Names(sel))
        Assert.Equal(1, sel.lstAccounts.SelectedIndex)
        main.loadAccounts()
        Assert.Equal("Board", globals.accountsX(1).com1)
        window.Close()
    End Sub

    <Fact>
    Public Sub DeleteRemovesAccountWithItsRecords()
        Dim sel As frmSelectorNew = OpenSelector("Acme", "Beta")
        Dim c As New contactRecType
        ' One contact record stored for Beta lets the test check that deleting the account removes
        ' its records too.
        c.accountID = CInt(globals.accountsX(1).accountID)
        main.saveAccountRecord(-1, c)
        sel.lstAccounts.SelectedIndex = 1
        ' The first confirmation is answered No and must leave both entries; only the second,
        ' answered Yes, deletes.
        Using d As New Dialogs(Dialogs.Press(DialogResult.No), Dialogs.Press(DialogResult.Yes))
            sel.cmdDelete.PerformClick()
            Assert.Equal(2, sel.lstAccounts.Items.Count)
            sel.cmdDelete.PerformClick()
        End Using
        Assert.Equal({"Acme"}, Names(sel))
        Assert.Equal(0L, CountRows("SELECT COUNT(*) FROM accountRecords"))
        Assert.Equal(1L, CountRows("SELECT COUNT(*) FROM accounts"))
        window.Close()
    End Sub

    <Fact>
    Public Sub SelectOpensChartAndMenuBringsSelectorBack()
        Dim sel As frmSelectorNew = OpenSelector("Acme", "Beta")
        sel.lstAccounts.SelectedIndex = 1
        sel.cmdSelect.PerformClick()
        Assert.Equal("Organization Chart: Beta", window.MdiChildren.OfType(Of frmOrgChart).Single().Text)
        Assert.Equal(globals.accountsX(1).accountID, CLng(globals.activeAccountID))
        ' With the chart still open, the menu shows only a warning and the selector stays hidden.
        Using d As New Dialogs(Dialogs.Press(DialogResult.OK))
            window.MenuItemSelectAccount.PerformClick()
            Assert.Equal("Account Selector: Please close and save all open charts before selecting another account.", d.Shown.Single())
        End Using
        Assert.False(sel.Visible)
        window.MdiChildren.OfType(Of frmOrgChart).Single().Close()
        ' Once the chart is closed, the same hidden selector is shown again rather than a second
        ' one, so one MDI child remains.
        window.MenuItemSelectAccount.PerformClick()
        Assert.True(sel.Visible)
        Assert.Single(window.MdiChildren)
        window.Close()
    End Sub

End Class
