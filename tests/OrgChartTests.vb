''' <summary>
''' The org chart (frmOrgChart) of an account chosen in the selector, drawn on the MetaDraw
''' stand-in and used with its toolbars and the mouse.
''' </summary>
Public Class OrgChartTests

    ''' <summary>The texts of a block group and of what is drawn after it.</summary>
    Private Function BlockTexts(ByVal draw As BTIS.MetaDraw.MetaDraw, ByVal handle As Integer) As List(Of String)
        Dim texts As New List(Of String)
        draw.Current = handle
        ' Walk starts at the current object, so setting Current first makes the block the starting
        ' point.
        Walk(draw, texts)
        Return texts
    End Function

    <Fact>
    Public Sub OpeningDrawsSavedBlocksAndLines()
        Dim chart As frmOrgChart = OpenChart()
        Dim draw As BTIS.MetaDraw.MetaDraw = chart.mDraw
        Assert.Equal("Organization Chart: Acme", chart.Text)
        ' Each of the first four loaded objects carries its orec index as its drawing tag, which
        ' links a drawn object back to its record.
        For i As Integer = 0 To 3
            draw.Current = globals.orec(i).monumber
            Assert.Equal(CStr(i), draw.ObjTag)
        Next
        ' Block 0's label joins the first initial and the last name.
        Assert.Contains("A. Lee", BlockTexts(draw, globals.orec(0).monumber))
        draw.Current = globals.orec(2).monumber
        Assert.Equal(Color.Black.ToArgb(), draw.LineColor.ToArgb())
        ' orec(3) is drawn hidden but still gets a second drawn object. The ShowInvisible toolbar
        ' button reveals hidden objects.
        draw.Current = globals.orec(3).monumber
        Assert.False(draw.ObjVisible)
        Assert.True(globals.orec(3).aobjnum2 > 0)
        Assert.False(draw.ShowInvisible)
        chart.ToolStripShowIL.PerformClick()
        Assert.True(draw.ShowInvisible)
        globals.SAMmain.Close()
    End Sub

    ''' <summary>
    ''' Returns a handler for the add-block dialog that fills in first name Cy, title VP and the
    ''' given last name, then presses OK.
    ''' </summary>
    Private Function NewBlock(ByVal lastName As String) As Action(Of Form)
        Return Sub(f)
                   Dim b As frmNewBlock = DirectCast(f, frmNewBlock)
                   b.txtFirstName.Text = "Cy"
                   b.txtLastName.Text = lastName
                   b.txtTitle.Text = "VP"
                   b.cmdOK.PerformClick()
               End Sub
    End Function

    <Fact>
    Public Sub AddOrgBlockRefusesEmptyLastName()
        Dim chart As frmOrgChart = OpenChart()
        chart.ToolStripEditchart.PerformClick()
        ' The handlers answer in order: the first add with an empty last name, the warning that
        ' follows it, and the second add for Ray.
        Using d As New Dialogs(NewBlock(""), Dialogs.Press(DialogResult.OK), NewBlock("Ray"))
            chart.ToolStripOrgBlock.PerformClick()
            ' The refused add leaves objrecs at 4.
            Assert.Equal(4, globals.objrecs)
            Assert.Equal("Org Block Add: You Must Enter a Last Name to Add an Org Block.", d.Shown(1))
            chart.ToolStripOrgBlock.PerformClick()
        End Using
        ' The added block goes into index 4, takes block number 3 and becomes the current drawn
        ' object.
        Dim added As chartobjecttype = globals.orec(4)
        Assert.Equal("block", added.objtype)
        Assert.Equal(3, added.blockID)
        Assert.Equal("Ray", added.lastname)
        Assert.Equal(added.monumber, chart.mDraw.Current)
        Assert.Contains("C. Ray", BlockTexts(chart.mDraw, added.monumber))
        globals.SAMmain.Close()
    End Sub

    <Fact>
    Public Sub DrawnLinesAreRecordedBetweenBlocks()
        Dim chart As frmOrgChart = OpenChart()
        Dim draw As BTIS.MetaDraw.MetaDraw = chart.mDraw
        chart.ToolStripEditchart.PerformClick()
        chart.ToolStripOrgLine.PerformClick()
        ' An org line records its page start and end exactly as dragged: from 4000,1000 to
        ' 4000,3000.
        Drag(draw, New Point(4000, 1000), New Point(4000, 3000))
        Assert.Equal({"oline", "4000", "1000", "4000", "3000"},
                     {globals.orec(4).objtype, CStr(globals.orec(4).l_xs), CStr(globals.orec(4).t_ys), CStr(globals.orec(4).r_xf), CStr(globals.orec(4).b_yf)})

        chart.ToolStripILIne2.PerformClick()
        ' The drag from 2000,3200 up to 2000,1200 runs from block 2 to block 1. The influence line
        ' records both blocks and type 2, and gets two more drawn objects.
        Drag(draw, New Point(2000, 3200), New Point(2000, 1200))
        Dim iline As chartobjecttype = globals.orec(5)
        Assert.Equal({2, 1, 2}, {iline.startOrgBlk, iline.endOrgBlk, iline.ilinetype})
        Assert.True(iline.aobjnum3 > 0 And iline.aobjnum4 > 0)

        Using d As New Dialogs(Dialogs.Press(DialogResult.OK))
            chart.ToolStripIline1.PerformClick()
            ' A drag that starts outside any block is refused with a message and adds no record,
            ' so objrecs stays at 6.
            Drag(draw, New Point(6000, 5000), New Point(2000, 1200))
            Assert.Equal("OrgChart New Line: Influence Lines must begin in one Org Block and end in Another.", d.Shown.Single())
        End Using
        Assert.Equal(6, globals.objrecs)
        globals.SAMmain.Close()
    End Sub

    <Fact>
    Public Sub MovingBlockMovesItsLineAndDeleteTakesBoth()
        Dim chart As frmOrgChart = OpenChart()
        Dim draw As BTIS.MetaDraw.MetaDraw = chart.mDraw
        chart.ToolStripEditchart.PerformClick()
        ' Dragging block 0 by 500 page units moves its left edge to 1500 and takes orec(3) along
        ' with it to 1700.
        Drag(draw, New Point(2000, 1100), New Point(2500, 1100))
        Assert.Equal(1500, globals.orec(0).l_xs)
        Assert.Equal(1700, globals.orec(3).l_xs)

        ' The click selects the block at orec(1). Deleting it also flags orec(3) with 9, while
        ' orec(2) keeps 0.
        ClickAt(draw, New Point(2000, 3100))
        chart.ToolStripDelete.PerformClick()
        Assert.Equal({"9", "0", "9"}, {globals.orec(1).delflag, globals.orec(2).delflag, globals.orec(3).delflag})
        globals.SAMmain.Close()
    End Sub

    <Fact>
    Public Sub DraggingTheLegendInEditModeMovesNothing()
        Dim chart As frmOrgChart = OpenChart()
        ' 300,5760 lies inside the legend. Dragging it in edit mode leaves it untagged and in
        ' place, and the form stays open.
        Dim legend As New Point(300, 5760)
        chart.ToolStripEditchart.PerformClick()
        Drag(chart.mDraw, legend, New Point(3000, 2000))
        Assert.Equal("", chart.mDraw.ObjTag)
        Assert.True(chart.mDraw.ObjGetBounds().Contains(legend))
        Assert.False(chart.IsDisposed)
        globals.SAMmain.Close()
    End Sub

    <Fact>
    Public Sub BlockMovedAfterCancelledAddIsSaved()
        Dim chart As frmOrgChart = OpenChart()
        chart.ToolStripEditchart.PerformClick()
        ' Cancel closes the add dialog with nothing added, and Yes answers the save prompt on
        ' leaving edit mode. The drag made after the cancelled add is still stored, with left edge
        ' 1500.
        Using d As New Dialogs(Dialogs.Press(DialogResult.Cancel), Dialogs.Press(DialogResult.Yes))
            chart.ToolStripOrgBlock.PerformClick()
            Drag(chart.mDraw, New Point(2000, 1100), New Point(2500, 1100))
            chart.ToolStripexitedit.PerformClick()
        End Using
        Assert.Equal(1500L, CountRows("SELECT lxs FROM chartObjects WHERE blockID = 1"))
        globals.SAMmain.Close()
    End Sub

    <Fact>
    Public Sub ExitEditSavesDiscardsOrStays()
        Dim chart As frmOrgChart = OpenChart()
        chart.ToolStripEditchart.PerformClick()
        ' The answers in order: add Ray, then Cancel at the exit prompt keeps editing. No discards
        ' Ray and leaves edit mode with 4 objects. Then Kim is added and Yes saves it.
        Using d As New Dialogs(NewBlock("Ray"), Dialogs.Press(DialogResult.Cancel), Dialogs.Press(DialogResult.No),
                               NewBlock("Kim"), Dialogs.Press(DialogResult.Yes))
            chart.ToolStripOrgBlock.PerformClick()
            chart.ToolStripexitedit.PerformClick()
            Assert.True(chart.ToolStripEdit.Visible)
            chart.ToolStripexitedit.PerformClick()
            Assert.False(chart.ToolStripEdit.Visible)
            Assert.Equal(4, globals.objrecs)
            chart.ToolStripEditchart.PerformClick()
            chart.ToolStripOrgBlock.PerformClick()
            chart.ToolStripexitedit.PerformClick()
        End Using
        ' Five saved objects and one Kim row show that only the second add reached the database.
        Assert.Equal(5L, CountRows("SELECT COUNT(*) FROM chartObjects"))
        Assert.Equal(1L, CountRows("SELECT COUNT(*) FROM accountRecords WHERE lastName = 'Kim'"))
        globals.SAMmain.Close()
    End Sub

    <Fact>
    Public Sub ViewZoomCopyPrintAndClose()
        Dim chart As frmOrgChart = OpenChart()
        chart.ToolStripFull.PerformClick()
        ' Full size sets the zoom to 1.1 and fit sets it to 0.9 for this chart, both compared to
        ' three decimals.
        Assert.Equal(1.1, chart.mDraw.ZoomFactor, 3)
        chart.ToolStripfit.PerformClick()
        Assert.Equal(0.9, chart.mDraw.ZoomFactor, 3)

        Clipboard.Clear()
        chart.CopyToClipboardToolStripMenuItem.PerformClick()
        Assert.True(Clipboard.ContainsImage())

        ' Printing is counted by new PNG files in the temp folder: one more after pressing OK.
        Dim before As Integer = Directory.GetFiles(Path.GetTempPath(), "*.png").Length
        Using d As New Dialogs(Dialogs.Press(DialogResult.OK))
            chart.PrintToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal(before + 1, Directory.GetFiles(Path.GetTempPath(), "*.png").Length)

        chart.ToolStripEditchart.PerformClick()
        ' Closing while editing asks first. No keeps the form open, and Yes lets the second close
        ' dispose it.
        Using d As New Dialogs(Dialogs.Press(DialogResult.No), Dialogs.Press(DialogResult.Yes))
            chart.CloseToolStripMenuItem.PerformClick()
            Assert.False(chart.IsDisposed)
            chart.CloseToolStripMenuItem.PerformClick()
        End Using
        Assert.True(chart.IsDisposed)
        globals.SAMmain.Close()
    End Sub

    <Fact>
    Public Sub ClickOnBlockOpensItsContact()
        Dim chart As frmOrgChart = OpenChart()
        ' Outside edit mode a click on a block opens that contact's form, filled with its last
        ' name and the account's Board label.
        ClickAt(chart.mDraw, New Point(2000, 3100))
        Dim contact As frmContactNew = globals.SAMmain.MdiChildren.OfType(Of frmContactNew).Single()
        Assert.Equal("Ng", contact.txtlname.Text)
        Assert.Equal("Board", contact.chkc1.Text)
        globals.SAMmain.Close()
    End Sub

End Class
