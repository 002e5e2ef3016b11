''' <summary>
''' The contact window (frmContactNew) opened from a block of the sample chart, with its note
''' cards.
''' </summary>
Public Class ContactTests

    ''' <summary>Clicks the block of Bo Ng, on the sample chart unless another is given.</summary>
    Private Function OpenContact(Optional ByVal chart As frmOrgChart = Nothing) As frmContactNew
        If chart Is Nothing Then chart = OpenChart()
        ' The point is in mDraw's coordinates; Single fails if the click opened no contact window
        ' or more than one.
        ClickAt(chart.mDraw, New Point(2000, 3100))
        Return globals.SAMmain.MdiChildren.OfType(Of frmContactNew).Single()
    End Function

    <Fact>
    Public Sub SaveStoresContactAndRenamesBlock()
        Dim contact As frmContactNew = OpenContact()
        ' Expected state of a fresh contact: six primary styles, the secondary list off until a
        ' primary is picked, and only the first com box shown.
        Assert.Equal(6, contact.cmbdspri.Items.Count)
        Assert.False(contact.cmbdssec.Enabled)
        Assert.True(contact.chkc1.Visible)
        Assert.False(contact.chkc2.Visible)

        contact.txtlname.Text = "Ngu"
        ' Choosing a primary turns the secondary list on; indexes 1 and 0 are stored as Achiever
        ' and Power Boss, as the query below checks.
        contact.cmbdspri.SelectedIndex = 1
        Assert.True(contact.cmbdssec.Enabled)
        contact.cmbdssec.SelectedIndex = 0
        contact.chkc1.Checked = True
        ' Save disposes the window; the ticked box is stored as 1 in com1.
        contact.cmdSave.PerformClick()
        Assert.True(contact.IsDisposed)
        Assert.Equal("Achiever|Power Boss|1", Execute("SELECT dsPrimary || '|' || dsBackup || '|' || com1 FROM accountRecords WHERE lastName = 'Ngu'"))
        Dim chart As frmOrgChart = globals.SAMmain.MdiChildren.OfType(Of frmOrgChart).Single()
        ' Making the block of orec(1) current lets ObjTag read its tag; the in-memory record must
        ' carry the new last name too.
        chart.mDraw.Current = globals.orec(1).monumber
        Assert.Equal("1", chart.mDraw.ObjTag)
        Assert.Equal("Ngu", globals.orec(1).lastname)

        ' Reopened from the same chart and closed without saving, the changed name must reach no
        ' row.
        contact = OpenContact(chart)
        contact.txtlname.Text = "Other"
        contact.cmdClose.PerformClick()
        Assert.Equal(0L, CountRows("SELECT COUNT(*) FROM accountRecords WHERE lastName = 'Other'"))
        globals.SAMmain.Close()
    End Sub

    ''' <summary>
    ''' Answer for frmNoteCard: the title is set only when given, so a new card keeps its default
    ''' title and a reopened one keeps its loaded title; Copy before Save puts the note text on the
    ''' clipboard.
    ''' </summary>
    Private Function Card(ByVal title As String, ByVal note As String) As Action(Of Form)
        Return Sub(f)
                   Dim c As frmNoteCard = DirectCast(f, frmNoteCard)
                   If title IsNot Nothing Then c.txtTitle.Text = title
                   c.txtNote.Text = note
                   c.cmdCopy.PerformClick()
                   c.cmdSave.PerformClick()
               End Sub
    End Function

    <Fact>
    Public Sub NoteCardsAreAddedEditedCopiedAndDeleted()
        Dim contact As frmContactNew = OpenContact()
        ' Answers go to the modal forms in order: new card, the opened card edited to Golf, the
        ' first delete refused with No, the second accepted with Yes, then the final new card.
        Using d As New Dialogs(Card(Nothing, "Likes golf"), Card("Golf", "Plays on Fridays"),
                               Dialogs.Press(DialogResult.No), Dialogs.Press(DialogResult.Yes), Card(Nothing, "Again"))
            contact.cmdNew.PerformClick()
            ' The default title has two spaces before the number.
            Assert.Equal("Note Card  1", contact.lstnotes.Items(0).ToString())
            contact.cmdOpen.PerformClick()
            ' The clipboard holds the note last copied, that of the edited card.
            Assert.Equal("Plays on Fridays", Clipboard.GetText())
            Assert.Equal("Golf", Execute("SELECT cardTitle FROM noteCards"))
            contact.cmddelete.PerformClick()
            Assert.Equal(1, contact.lstnotes.Items.Count)
            contact.cmddelete.PerformClick()
            Assert.Equal(0, contact.lstnotes.Items.Count)
            Assert.Equal(0L, CountRows("SELECT COUNT(*) FROM noteCards"))
            ' With the last card deleted, a new card is numbered as the first again.
            contact.cmdNew.PerformClick()
        End Using
        Assert.Equal("Note Card  1", contact.lstnotes.Items(0).ToString())
        globals.SAMmain.Close()
    End Sub

    <Fact>
    Public Sub EditedNoteCardKeepsApostrophesAsTyped()
        Dim contact As frmContactNew = OpenContact()
        Dim reopened As String = ""
        ' Create, then open three times: the first reopen sets a title and note with apostrophes,
        ' the second saves the loaded title unchanged, and the last reads what the form shows and
        ' cancels, so apostrophes must survive two saves.
        Using d As New Dialogs(Card(Nothing, "New"), Card("O'Neil referral", "Met via Pat O'Neil"), Card(Nothing, "Met via Pat O'Neil"),
                               Sub(f)
                                   reopened = DirectCast(f, frmNoteCard).txtTitle.Text & "|" & DirectCast(f, frmNoteCard).txtNote.Text
                                   f.DialogResult = DialogResult.Cancel
                               End Sub)
            contact.cmdNew.PerformClick()
            For i As Integer = 1 To 3
                ' There is only one card, so each open works on index 0.
                contact.lstnotes.SelectedIndex = 0
                contact.cmdOpen.PerformClick()
            Next
        End Using
        Assert.Equal("O'Neil referral", contact.lstnotes.Items(0).ToString())
        Assert.Equal("O'Neil referral|Met via Pat O'Neil", reopened)
        ' Reading the cards back checks the stored text, not only the list; arecID comes from the
        ' single card row.
        main.getNoteCards(CInt(Execute("SELECT arecID FROM noteCards")), globals.activeAccountID)
        Assert.Equal("O'Neil referral|Met via Pat O'Neil", globals.noteCards(0).title & "|" & globals.noteCards(0).content)
        globals.SAMmain.Close()
    End Sub

    <Fact>
    Public Sub NewNoteCardIsRefusedWhenStackIsFull()
        Dim chart As frmOrgChart = OpenChart()
        Dim contact As frmContactNew = OpenContact(chart)
        ' Twenty-five rows written straight to noteCards fill the stack without the window
        ' knowing, so it is closed and reopened to load them.
        For i As Integer = 1 To 25
            Execute("INSERT INTO noteCards VALUES (" & globals.orec(1).arecID & ", " & globals.activeAccountID & ", 'Acme', 'T', 'N')")
        Next
        contact.Close()
        contact = OpenContact(chart)
        Using d As New Dialogs(Dialogs.Press(DialogResult.OK))
            ' With the stack full, one message box is expected and no card dialog.
            contact.cmdNew.PerformClick()
            Assert.Equal("Note Card Add: Note Card Stack is Full.  You must Delete a card before creating a new one.", d.Shown.Single())
        End Using
        globals.SAMmain.Close()
    End Sub

End Class
