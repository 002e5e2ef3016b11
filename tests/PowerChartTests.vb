''' <summary>
''' The power chart built, drawn, edited and optimized through frmPowerChart's own code, and the
''' rules it rests on: connection counts, hubs and nodes, the page layout and the line types.
''' </summary>
Public Class PowerChartTests

    ' Styles of blocks 1 to 6: technical, political, power, none, technical, political.
    Private ReadOnly styles() As String = {"Achiever", "Manipulator", "Power Boss", "", "Avoider", "Affiliator"}

    ''' <summary>
    ''' Lays out orec as getDBS leaves it for blocks 1 to n, one org line that joins no blocks,
    ''' and a one-way influence line for each pair of block numbers in ends.
    ''' </summary>
    Private Sub Chart(ByVal blocks As Integer, ByVal ParamArray ends() As Integer)
        ' orec holds the blocks first, then the single org line, then one iline for each pair. For
        ' example, Chart(5, 1,2, 1,3, 2,4, 5,1) gives 5 + 1 + 4 = 10 records.
        globals.objrecs = blocks + 1 + ends.Length \ 2
        ReDim globals.orec(globals.objrecs)
        For i As Integer = 0 To globals.objrecs - 1
            globals.orec(i).objtype = If(i < blocks, "block", If(i = blocks, "oline", "iline"))
            globals.orec(i).accountID = globals.activeAccountID
            globals.orec(i).delflag = "0"
            globals.orec(i).newflag = "0"
            globals.orec(i).label = ""
            globals.orec(i).dsPtype = ""
            globals.orec(i).dsStype = ""
            globals.orec(i).dsPri = ""
            globals.orec(i).dsBU = ""
        Next
        ' Blocks are numbered from 1 with arecID equal to blockID, and their styles cycle through
        ' styles, so block 1 is Achiever and block 4 has none.
        For i As Integer = 0 To blocks - 1
            globals.orec(i).blockID = i + 1
            globals.orec(i).arecID = i + 1
            globals.orec(i).firstname = "Ann"
            globals.orec(i).lastname = "Lee" & (i + 1)
            globals.orec(i).title = "Title " & (i + 1)
            globals.orec(i).dsPri = styles(i Mod styles.Length)
        Next
        For i As Integer = 0 To ends.Length \ 2 - 1
            ' Influence lines fill the slots after the org line, each running one way, as type 1,
            ' from the first number of its pair to the second.
            globals.orec(blocks + 1 + i).startOrgBlk = ends(2 * i)
            globals.orec(blocks + 1 + i).endOrgBlk = ends(2 * i + 1)
            globals.orec(blocks + 1 + i).ilinetype = 1
        Next
    End Sub

    ''' <summary>
    ''' A data folder with one account selected, as the org chart leaves it, and a power chart
    ''' form for it.
    ''' </summary>
    Private Function NewForm() As frmPowerChart
        ' Saves the account Acme with com1 Board and makes it active, then sets radius before
        ' building the form.
        NewDataFolder()
        AddAccount("Acme", "Board")
        main.loadAccounts()
        globals.accountsIndex = 0
        globals.activeAccountID = CInt(globals.accountsX(0).accountID)
        globals.activeAccountName = "Acme"
        globals.reg.fname = "Bo"
        globals.reg.lname = "Li"
        globals.reg.organization = "Acme"
        globals.radius = 550
        Return New frmPowerChart
    End Function

    ''' <summary>
    ''' Collects the block numbers placed on the 7 by 5 page grid and sorts them, so a test can
    ''' check that each linked block holds exactly one cell.
    ''' </summary>
    Private Function PageCells() As List(Of Short)
        Dim cells As New List(Of Short)
        For rx As Integer = 1 To 7
            For cx As Integer = 1 To 5
                If globals.PageChart(rx, cx) > 0 Then cells.Add(globals.PageChart(rx, cx))
            Next
        Next
        cells.Sort()
        Return cells
    End Function

    ''' <summary>
    ''' Returns the prec index of the node for blockID, or -1 when that block has no node.
    ''' </summary>
    Private Function NodeOf(ByVal blockID As Integer) As Integer
        For i As Integer = 0 To globals.precs - 1
            If globals.prec(i).objtype = "node" And globals.prec(i).blockID = blockID Then Return i
        Next
        Return -1
    End Function


    <Fact>
    Public Sub NewpcBuildsAndSavesAChartOfEveryLinkedContact()
        Dim frm As frmPowerChart = NewForm()
        Chart(5, 1, 2, 1, 3, 2, 4, 5, 1)
        Assert.True(frm.prepPowerChart())
        ' PCMade is False before newpc and True after it, once all five blocks are saved with
        ' positive pcmidX and pcmidY.
        Assert.False(main.PCMade())
        frm.newpc()

        Assert.Equal(1, globals.connectcount(0).blockID)
        Assert.Equal(3S, globals.connectcount(0).connections)
        Assert.Equal(2S, globals.hubs)
        Assert.Equal(3S, globals.nodes)
        Assert.Equal(New Short() {1, 2, 3, 4, 5}, PageCells())
        Assert.True(main.PCMade())
        Assert.Equal(5L, CountRows("SELECT COUNT(*) FROM chartObjects WHERE objtype = 'block' AND pcmidX > 0 AND pcmidY > 0"))
    End Sub

    ''' <summary>The line types drawn from a to b, each line with its own object.</summary>
    Private Function LineTypes(ByVal a As Integer, ByVal b As Integer) As Integer()
        Dim types As New List(Of Integer)
        For i As Integer = 0 To globals.precs - 1
            If globals.prec(i).startOrgBlk = a And globals.prec(i).endOrgBlk = b Then
                Assert.True(globals.prec(i).monumber > 0)
                types.Add(globals.prec(i).ilinetype)
            End If
        Next
        Return types.ToArray()
    End Function

    <Fact>
    Public Sub NewpcDrawsNodesLinesByStyleAndTheLegend()
        Dim frm As frmPowerChart = NewForm()
        ' Block 1 is technical with power as backup. Its two-way line to 2 (political) splits into
        ' technical and power forward and political reversed, its one-way line to 3 into power and
        ' technical forward.
        Chart(3, 1, 2, 1, 3)
        ' orec(4) is the 1-2 line, which comes after three blocks and the org line. Type 2 makes
        ' it two-way.
        globals.orec(0).dsBU = "Power Boss"
        globals.orec(4).ilinetype = 2
        frm.prepPowerChart()
        frm.newpc()

        ' Each style line is a separate drawn object with its own type. The 1-2 line splits in the
        ' order 1, 7, 5.
        Assert.Equal(New Integer() {1, 7, 5}, LineTypes(1, 2))
        Assert.Equal(New Integer() {7, 1}, LineTypes(1, 3))
        ' A forward power line has its arrowhead at the end only.
        Dim power As Integer = Array.FindIndex(globals.prec, Function(p) p.endOrgBlk = 3 And p.ilinetype = 7)
        Assert.True(globals.prec(power).aobjnum1 > 0)
        Assert.Equal(0, globals.prec(power).aobjnum3)

        Dim texts As New List(Of String)
        frm.mDrawPC.ObjMove(13)
        frm.mDrawPC.ObjMove(5)
        ' Three nodes, each with its style's big picture, and block 1's small one.
        Assert.Equal(4, Walk(frm.mDrawPC, texts))
        ' Node labels join the initial and the last name, and the legend lists the influences and
        ' the account's com1.
        Assert.Contains("A. Lee2", texts)
        Assert.Contains("Title 3", texts)
        Assert.Contains(" Influences:", texts)
        Assert.Contains("-- Board", texts)
    End Sub

    <Fact>
    Public Sub EditedChartIsRedrawnTheSameAfterSaving()
        Dim frm As frmPowerChart = NewForm()
        Chart(3, 1, 2, 1, 3)
        frm.prepPowerChart()
        frm.newpc()
        Dim n As Integer = NodeOf(2)
        Dim x As Integer = globals.prec(n).pcmidX
        Dim y As Integer = globals.prec(n).pcmidY

        frm.mDrawPC.Current = globals.prec(n).monumber
        ' The node's drawn object is moved by 300 across and 200 down, and MovePCObject then
        ' copies the new position into prec.
        frm.mDrawPC.MoveObjects(300, 200, 0)
        frm.MovePCObject(frm.mDrawPC.Current)
        Assert.Equal(x + 300, globals.prec(n).pcmidX)

        ' A drawn rectangle followed by newLocRec becomes a lorec record carrying the current
        ' label HQ. saveDBS stores it together with the moved node.
        frm.mDrawPC.AddObject(BTIS.MetaDraw.ObjectTypes.Rectangle, 100, 100, 1500, 900)
        globals.label = "HQ"
        frm.newLocRec()
        Assert.True(main.saveDBS())

        ' Reloading and drawing the existing chart, rather than building a new one, restores the
        ' moved node and the box with its label.
        Assert.True(main.getDBS())
        Assert.True(frm.prepPowerChart())
        Assert.True(main.PCMade())
        frm.drawExistingPchart()
        n = NodeOf(2)
        Assert.Equal(x + 300, globals.prec(n).pcmidX)
        Assert.Equal(y + 200, globals.prec(n).pcmidY)
        Dim box As Integer = Array.FindIndex(globals.orec, Function(o) o.objtype = "lorec")
        Assert.Equal("HQ", globals.orec(box).label)
        ' removeObj returns -1 here and flags the box with 9 instead of taking it out of orec.
        Assert.Equal(-1S, frm.removeObj(globals.orec(box).monumber))
        Assert.Equal("9", globals.orec(box).delflag)
    End Sub

    <Fact>
    Public Sub OptimizeLaysTheChartOutAgainAndSaveCopiesIt()
        Dim frm As frmPowerChart = NewForm()
        Chart(3, 1, 2, 1, 3)
        frm.prepPowerChart()
        frm.newpc()
        Dim x As Integer = globals.prec(NodeOf(2)).pcmidX
        ' orec(1) is block 2, and its saved place is pushed 500 to the right. Building again with
        ' newpc lays it out at the same x as before, in both prec and orec.
        globals.orec(1).pcmidX += 500

        frm.prepPowerChart()
        frm.newpc()
        Assert.Equal(x, globals.prec(NodeOf(2)).pcmidX)
        Assert.Equal(x, globals.orec(1).pcmidX)

        frm.ToolStripPCFullSize.PerformClick()
        ' Full size sets the zoom to exactly 1.1, and copy puts an image on the clipboard.
        Assert.Equal(1.1, frm.mDrawPC.ZoomFactor)
        Clipboard.Clear()
        frm.CopyToClipboardToolStripMenuItem.PerformClick()
        Assert.True(Clipboard.ContainsImage())
    End Sub

    <Fact>
    Public Sub OptimizeWithTooFewContactsOnlyTellsTheUser()
        Dim frm As frmPowerChart = NewForm()
        ' With no blocks, optimize shows three messages, the third about too few contacts, and
        ' leaves the form open.
        Chart(0)
        Using d As New Dialogs(Dialogs.Press(DialogResult.OK), Dialogs.Press(DialogResult.Yes), Dialogs.Press(DialogResult.OK))
            frm.Show()
            frm.ToolStripMainOptimize.PerformClick()
            Assert.Equal(3, d.Shown.Count)
            Assert.Equal("Power Chart Information: Not enough contacts exists to build a Power Chart", d.Shown(2))
        End Using
        Assert.True(frm.Visible)
        frm.Close()
    End Sub

    <Fact>
    Public Sub LegendRectangleStaysAndLocationBoxMovesInEditMode()
        Dim frm As frmPowerChart = NewForm()
        globals.accountsX(0).com3 = "Legal"
        Chart(3, 1, 2, 1, 3)
        frm.prepPowerChart()
        frm.newpc()
        frm.ToolStripEditPC.PerformClick()
        ' 7400,5480 lies in the legend rectangle. After the drag ObjTag is empty and the left edge
        ' is still 7400, so the rectangle did not move.
        Drag(frm.mDrawPC, New Point(7400, 5480), New Point(5000, 3000))
        Assert.Equal("", frm.mDrawPC.ObjTag)
        Assert.Equal(7400, frm.mDrawPC.ObjLeft)

        frm.mDrawPC.AddObject(BTIS.MetaDraw.ObjectTypes.Rectangle, 1000, 1000, 2000, 2000)
        frm.newLocRec()
        Dim box As Integer = Array.FindIndex(globals.orec, Function(o) o.objtype = "lorec")
        ' A location box, unlike the legend, does move: a drag of 500 to the right takes its left
        ' edge from 1000 to 1500.
        Drag(frm.mDrawPC, New Point(1000, 1500), New Point(1500, 1500))
        Assert.Equal(1500, globals.orec(box).l_xs)
    End Sub

    <Fact>
    Public Sub DeleteWithNothingSelectedOnlyWarns()
        Dim frm As frmPowerChart = NewForm()
        Chart(3, 1, 2, 1, 3)
        frm.prepPowerChart()
        frm.newpc()
        frm.ToolStripEditPC.PerformClick()
        frm.mDrawPC.AddObject(BTIS.MetaDraw.ObjectTypes.Rectangle, 1000, 1000, 2000, 2000)
        frm.newLocRec()
        Dim box As Integer = Array.FindIndex(globals.orec, Function(o) o.objtype = "lorec")
        ' The box is current but not selected, so delete shows only the warning and leaves delflag
        ' unchanged.
        frm.mDrawPC.Current = globals.orec(box).monumber
        frm.mDrawPC.ObjSelected = False
        Using d As New Dialogs(Dialogs.Press(DialogResult.OK))
            frm.ToolStripEditDelLocBox.PerformClick()
            Assert.Equal({"Delete Chart Object: No objects are currently selected"}, d.Shown)
        End Using
        Assert.NotEqual("9", globals.orec(box).delflag)
    End Sub

    <Fact>
    Public Sub DeletedInfluenceLineIsNeitherRedrawnNorOptimized()
        Dim frm As frmPowerChart = NewForm()
        Chart(3, 1, 2, 1, 3)
        frm.prepPowerChart()
        frm.newpc()
        ' orec(5) is the 1-3 line. Once it is flagged 9, neither drawExistingPchart nor newpc
        ' draws it, while the 1-2 line still appears.
        globals.orec(5).delflag = "9"
        frm.prepPowerChart()
        frm.drawExistingPchart()
        Assert.Empty(LineTypes(1, 3))
        frm.prepPowerChart()
        frm.newpc()
        Assert.Empty(LineTypes(1, 3))
        Assert.NotEmpty(LineTypes(1, 2))
    End Sub

    <Fact>
    Public Sub NodecheckCountsLinesAtEitherEnd()
        Dim frm As frmPowerChart = NewForm()
        Chart(4, 1, 2, 3, 1, 1, 2)
        frm.prepPowerChart()
        frm.nodecheck()
        Assert.Equal(New Short() {3, 2, 1, 0}, Array.ConvertAll(globals.connectcount, Function(c) c.connections))
        ' Linked blocks without a place get one; block 4 links nothing.
        Assert.True(globals.orec(2).pcmidX > 0)
        Assert.Equal(0, globals.orec(3).pcmidX)
    End Sub

    <Fact>
    Public Sub TwoContactsAreSortedAndBothPlaced()
        ' Block 2 has a line to itself as well, so it leads.
        Dim frm As frmPowerChart = NewForm()
        Chart(2, 1, 2, 2, 2)
        frm.prepPowerChart()
        frm.newpc()
        Assert.Equal(2, globals.connectcount(0).blockID)
        Assert.Equal(New Short() {1, 2}, PageCells())
    End Sub

    <Fact>
    Public Sub MakehubnodelistListsHubNeighboursAndNodeHubs()
        Dim frm As frmPowerChart = NewForm()
        Chart(5, 1, 2, 1, 3, 2, 4, 2, 1)
        frm.prepPowerChart()
        frm.nodecheck()
        main.connectsort()
        ' The test sizes hub and each dC before makehubnodelist fills them.
        ReDim globals.hub(5)
        For i As Integer = 1 To 5
            ReDim globals.hub(i).dC(10)
        Next
        frm.makehubnodelist()
        Assert.Equal(2S, globals.hubs)
        Assert.Equal(2S, globals.hub(1).items)
        Assert.Equal(New Short() {2, 2}, {globals.hub(1).dC(1), globals.hub(1).dC(2)})
        Assert.Equal(2S, globals.nodes)
        Assert.Equal(3S, globals.node(1).dC)
        Assert.Equal(1S, globals.node(1).hubBlockID)
        Assert.Equal(2S, globals.node(2).hubBlockID)
    End Sub

    <Fact>
    Public Sub LayoutKeepsEveryHubWhenTwoLinesJoinTheSameHubs()
        ' Root 1 has the most lines; hub 2 reaches hub 3 by two lines and hub 4 by one.
        Dim frm As frmPowerChart = NewForm()
        ' Block 1 has five lines, the most of any block. Blocks 2 and 3 are joined by two lines,
        ' and all nine blocks must still get a cell.
        Chart(9, 1, 2, 1, 6, 1, 7, 1, 8, 1, 9, 2, 3, 3, 2, 2, 4, 4, 5)
        frm.prepPowerChart()
        frm.newpc()
        Assert.Equal(New Short() {1, 2, 3, 4, 5, 6, 7, 8, 9}, PageCells())
    End Sub

End Class
