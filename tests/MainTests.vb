''' <summary>
''' The database functions of module main against a new data folder, and the chart rules that
''' the org and power charts rest on.
''' </summary>
Public Class MainTests

    <Fact>
    Public Sub RegistrationIsSavedAsSecondRow()
        NewDataFolder()
        Assert.True(main.loadregistration())
        Assert.False(globals.reg.registered)

        globals.reg.fname = "Ann"
        ' The apostrophe checks that a quote inside a name survives the save and the reload
        ' unchanged.
        globals.reg.lname = "O'Hara"
        globals.reg.organization = "Acme"
        globals.reg.password = "pw"
        globals.reg.lastupdate = "2026-12-15"
        Assert.True(main.saveRegistration())

        ' Replacing reg with a new instance clears every field in memory, so the asserts that
        ' follow pass only if the values were read back from the database.
        globals.reg = New registrationtype
        Assert.True(main.loadregistration())
        Assert.True(globals.reg.registered)
        Assert.Equal("O'Hara", globals.reg.lname)
        ' The padded entry " pw " still matches the saved "pw", so checkPassword ignores
        ' surrounding spaces in what it is given.
        Assert.True(main.checkPassword(" pw "))
    End Sub

    <Fact>
    Public Sub AccountsAreAddedEditedAndDeleted()
        NewDataFolder()
        Dim acc As New accountstype
        acc.accountName = "Acme"
        acc.com1 = "Board"
        acc.com2 = ""
        acc.com3 = ""
        ' addNewAccount returns the new row's ID. The same structure is then sent again with only
        ' the name changed, and the count of 2 below shows that the second call inserts a separate
        ' row.
        Dim id As Long = main.addNewAccount(acc)
        Assert.True(id > 0)
        acc.accountName = "Beta"
        main.addNewAccount(acc)

        ' loadAccounts returns the number of rows it put into accountsX, and here Acme, added
        ' first, is at index 0.
        Assert.Equal(2, main.loadAccounts())
        Assert.Equal("Acme", globals.accountsX(0).accountName)
        Assert.Equal("Board", globals.accountsX(0).com1)

        ' updateAccounts acts on each entry's status: EDIT writes the new name back under the same
        ' ID, and DEL removes the row. The reload to one account that keeps the original id shows
        ' both.
        globals.accountsX(0).accountName = "Acme Corp"
        globals.accountsX(0).status = "EDIT"
        globals.accountsX(1).status = "DEL"
        Assert.True(main.updateAccounts())

        Assert.Equal(1, main.loadAccounts())
        Assert.Equal("Acme Corp", globals.accountsX(0).accountName)
        Assert.Equal(id, globals.accountsX(0).accountID)
    End Sub

    <Fact>
    Public Sub DsTextRenamesDecisionStyles()
        NewDataFolder()
        ' appPath is pointed at the data folder so that loadAccounts finds the ds.txt written
        ' there.
        globals.appPath = globals.dataPath
        ' Each line is CODE=name and the value is trimmed, so "  Boss " becomes "Boss". An unknown
        ' code such as XX is ignored, and codes that are not listed keep their defaults, as cAC
        ' still being Achiever shows.
        File.WriteAllLines(Path.Combine(globals.appPath, "ds.txt"), {"PB=  Boss ", "XX=ignored"})
        main.loadAccounts()
        Assert.Equal("Boss", globals.cPB)
        Assert.Equal("Achiever", globals.cAC)
    End Sub

    <Fact>
    Public Sub ContactRecordIsInsertedThenUpdated()
        NewDataFolder()
        Dim c As New contactRecType
        c.accountID = 3
        c.blockID = 7
        c.firstname = "Bo"
        c.lastname = "Lee"
        c.title = "CEO"
        c.com2 = 1
        ' An id of -1 makes saveAccountRecord insert and return the new ID. Passing that ID back
        ' updates the same row, which is why the count below stays at 1.
        Dim id As Long = main.saveAccountRecord(-1, c)
        Assert.True(id > 0)

        c.lastname = "Li"
        c.dSPri = "Achiever"
        Assert.Equal(id, main.saveAccountRecord(id, c))

        Assert.True(main.getAccountRecord(id))
        Assert.Equal("Li", globals.contactRec.lastname)
        Assert.Equal("Achiever", globals.contactRec.dSPri)
        ' Fields left unchanged between the two saves, com2 and blockID, read back next to the
        ' edited lastname and dSPri.
        Assert.Equal(1, globals.contactRec.com2)
        Assert.Equal(7, globals.contactRec.blockID)
        Assert.Equal(1L, CountRows("SELECT COUNT(*) FROM accountRecords"))
    End Sub

    <Fact>
    Public Sub NoteCardsAreReplacedPerContact()
        NewDataFolder()
        ReDim globals.noteCards(50)
        For i As Integer = 0 To 2
            globals.noteCards(i).arecID = 4
            globals.noteCards(i).accountID = 2
            globals.noteCards(i).accountName = "Acme"
            globals.noteCards(i).title = "Card " & i
            globals.noteCards(i).content = "Note " & i
            globals.noteCards(i).delflag = "0"
        Next
        ' Card 1 is flagged 9 and is left out, so cards 0 and 2 come back in that order. Saving
        ' twice and still reading two cards shows that a save replaces the contact's cards rather
        ' than adding to them.
        globals.noteCards(1).delflag = "9"
        globals.ncRecs = 3
        Assert.True(main.saveNoteCards(4, 2))
        Assert.True(main.saveNoteCards(4, 2))

        globals.ncRecs = 0
        Assert.True(main.getNoteCards(4, 2))
        Assert.Equal(2, globals.ncRecs)
        Assert.Equal("Card 2", globals.noteCards(1).title)
        Assert.Equal("Note 0", globals.noteCards(0).content)

        globals.ncRecs = 0
        ' Cards are looked up by both numbers: contact 4 with account 9 has none, although contact
        ' 4 with account 2 has two.
        Assert.True(main.getNoteCards(4, 9))
        Assert.Equal(0, globals.ncRecs)
    End Sub

    <Fact>
    Public Sub ChartIsSavedAndLoadedWithItsContacts()
        NewDataFolder()
        globals.activeAccountID = 5
        globals.activeAccountName = "Acme"
        ReDim globals.orec(3)
        globals.orec(0) = ChartObject("block", 1)
        globals.orec(0).firstname = "Ann"
        globals.orec(0).lastname = "Lee"
        globals.orec(0).title = "CFO"
        globals.orec(1) = ChartObject("oline", 0)
        globals.orec(2) = ChartObject("block", 2)
        ' Block 2 is flagged 9, so saveDBS skips it. Only block 1 gets an arecID and an
        ' accountRecords row, and the reload returns two objects out of three.
        globals.orec(2).delflag = "9"
        globals.objrecs = 3
        Assert.True(main.saveDBS())
        Assert.True(globals.orec(0).arecID > 0)
        Assert.Equal(1L, CountRows("SELECT COUNT(*) FROM accountRecords"))

        ' orec is enlarged before getDBS fills it. The order of the loaded objects is not assumed,
        ' which is why the block is taken from index 0 or index 1.
        ReDim globals.orec(300)
        Assert.True(main.getDBS())
        Assert.Equal(2, globals.objrecs)
        Dim block As chartobjecttype = If(globals.orec(0).objtype = "block", globals.orec(0), globals.orec(1))
        Assert.Equal("Lee", block.lastname)
        Assert.Equal(120, block.r_xf)

        ' One call removes the account's chart objects and its contact rows together.
        Assert.True(main.deleteAccountRecords(5))
        Assert.Equal(0L, CountRows("SELECT COUNT(*) FROM chartObjects"))
        Assert.Equal(0L, CountRows("SELECT COUNT(*) FROM accountRecords"))
    End Sub

    ''' <summary>
    ''' Builds an unsaved chart object for the active account. arecID -1 marks it as new, blocks get
    ''' newflag 9, the bounds are fixed at 20,30 to 120,90, and every style and label string is set
    ''' to empty rather than left Nothing.
    ''' </summary>
    Private Function ChartObject(ByVal kind As String, ByVal blockID As Integer) As chartobjecttype
        Dim o As New chartobjecttype
        o.objtype = kind
        o.blockID = blockID
        o.accountID = globals.activeAccountID
        o.arecID = -1
        o.l_xs = 20
        o.t_ys = 30
        o.r_xf = 120
        o.b_yf = 90
        o.newflag = If(kind = "block", "9", "0")
        o.delflag = "0"
        o.dsPri = ""
        o.dsBU = ""
        o.dsPtype = ""
        o.dsStype = ""
        o.label = ""
        Return o
    End Function

    <Fact>
    Public Sub CheckDBCopiesTheDefaultDatabase()
        Dim folder As String = NewDataFolder(False)
        ' With no database checkDB fails. Once the default database exists it succeeds and leaves
        ' a copy named accman2.db3 in the same folder.
        Assert.False(main.checkDB())
        MakeDatabase(Path.Combine(folder, "accman2default.db3"))
        Assert.True(main.checkDB())
        Assert.True(File.Exists(Path.Combine(folder, "accman2.db3")))
    End Sub

    <Fact>
    Public Sub MissingDatabaseIsReported()
        NewDataFolder(False)
        Assert.False(main.loadregistration())
        Assert.Equal("Database was not Found. Contact Support.", globals.commonMsg)
        ' Each database call fails in the same way when the file is missing: the Boolean ones
        ' return False, and loadAccounts and addNewAccount return -1.
        Assert.False(main.getAccountRecord(1))
        Assert.False(main.getDBS())
        Assert.False(main.getNoteCards(1, 1))
        Assert.Equal(-1, main.loadAccounts())
        Assert.Equal(-1L, main.addNewAccount(New accountstype))
        Assert.False(main.updateAccounts())
        Assert.False(main.saveRegistration())
    End Sub

    <Fact>
    Public Sub GetobjnumTakesTheSmallestFreeBlockNumber()
        ' Blocks 1, 2 and 4 are in use, so 3 is the smallest free number. The oline with blockID 3
        ' does not take it, because only objects of type block count.
        ReDim globals.orec(4)
        globals.orec(0).objtype = "block" : globals.orec(0).blockID = 1
        globals.orec(1).objtype = "oline" : globals.orec(1).blockID = 3
        globals.orec(2).objtype = "block" : globals.orec(2).blockID = 2
        globals.orec(3).objtype = "block" : globals.orec(3).blockID = 4
        globals.objrecs = 4
        Assert.Equal(3S, main.getobjnum())
    End Sub

    <Fact>
    Public Sub ConnectsortPutsMostConnectedFirst()
        ' connectsort orders connectcount by connections from highest to lowest and moves each
        ' blockID with its count. The 5 at index 4, which has blockID 14, ends up first.
        Dim counts() As Short = {1, 3, 0, 2, 5}
        globals.crecs = counts.Length
        ReDim globals.connectcount(counts.Length - 1)
        For i As Integer = 0 To counts.Length - 1
            globals.connectcount(i).connections = counts(i)
            globals.connectcount(i).blockID = i + 10
        Next
        main.connectsort()
        Assert.Equal(New Short() {5, 3, 2, 1, 0}, Array.ConvertAll(globals.connectcount, Function(c) c.connections))
        Assert.Equal(14, globals.connectcount(0).blockID)
    End Sub

    <Fact>
    Public Sub OptimizeVGroupPutsDecisionMakerNextToItsHub()
        ' Chain A, H, B, M with hub H listing M: M moves into the free slot above H.
        OneHub(2, 4)
        ' cg is used from index 1. The test fills and checks only slots 1 to the count it passes,
        ' leaving slot 0 unset.
        ReDim globals.cg(10)
        globals.cg(1) = 1 : globals.cg(2) = 2 : globals.cg(3) = 3 : globals.cg(4) = 4
        main.OptimizeVGroup(4)
        Assert.Equal(New Short() {4, 2, 3, 1}, {globals.cg(1), globals.cg(2), globals.cg(3), globals.cg(4)})

        ' With the hub first, the chain shifts down so the hub's item stands above it.
        globals.cg(1) = 2 : globals.cg(2) = 1 : globals.cg(3) = 4
        main.OptimizeVGroup(3)
        Assert.Equal(New Short() {4, 2, 1}, {globals.cg(1), globals.cg(2), globals.cg(3)})
    End Sub

    <Fact>
    Public Sub CountNextColCountsOnlyNewHubMembers()
        ' Hub block 2 lists 5, 2 and 6. Block 2 is already in BUList, so only 5 and 6 count as
        ' new, which gives 2.
        OneHub(2, 5, 2, 6)
        ReDim globals.BUList(32)
        globals.BUList(1) = 2
        globals.BUcount = 1
        Dim list() As Short = {0, 2, 7}
        Assert.Equal(2S, main.CountNextCol(list, 2S))
    End Sub

    ''' <summary>
    ''' Sets up a single hub at index 1 whose dC holds the members from index 1. hub(0) and dC(0)
    ''' are left unused, matching the 1-based arrays that getobjnum's neighbours read.
    ''' </summary>
    Private Sub OneHub(ByVal hubBlock As Short, ByVal ParamArray members() As Short)
        globals.hubs = 1
        ReDim globals.hub(1)
        globals.hub(1).hubBlockID = hubBlock
        globals.hub(1).items = members.Length
        ReDim globals.hub(1).dC(members.Length)
        For i As Integer = 0 To members.Length - 1
            globals.hub(1).dC(i + 1) = members(i)
        Next
    End Sub

    <Fact>
    Public Sub TrimzTurnsNulsIntoSpacesAndTrims()
        ' Each NUL becomes a space and then the ends are trimmed, so NUL a NUL "b " NUL gives "a
        ' b".
        Dim s As String = Chr(0) & "a" & Chr(0) & "b " & Chr(0)
        Assert.Equal("a b", main.trimz(s))
    End Sub

End Class
