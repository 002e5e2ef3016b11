''' <summary>
''' Shows one contact for editing and writes it back, together with that contact's note cards and
''' decision styles. Load reads the record chosen by the shared crecIndex and contactRec, fills the
''' controls, and lists the cards held in the shared noteCards array and ncRecs count. Each card
''' handler changes that array, calls saveNoteCards, and rebuilds the list box. Each list entry
''' carries its array index, so handlers can find the right card. Save writes the record, copies the
''' chart fields into orec(orecIndex), and calls the parent's refreshOchart, so myParent must be set
''' before the form is used.
''' </summary>
Public Class frmContactNew
    ''' <summary>
    ''' Position of the record as returned in crecIndex; saveAccountRecord writes back to this
    ''' position.
    ''' </summary>
    Dim myContactIndex As Long
    ''' <summary>
    ''' Working copy that the whole form reads and edits; nothing in it is written to storage until
    ''' cmdSave_Click succeeds.
    ''' </summary>
    Dim myContactRecord As contactRecType
    Private myParentForm As frmOrgChart

    ''' <summary>
    ''' The organisation chart form that is redrawn after a successful save; cmdSave_Click calls it
    ''' without a null check.
    ''' </summary>
    Property myParent() As frmOrgChart
        Get
            Return myParentForm
        End Get
        Set(ByVal Value As frmOrgChart)
            myParentForm = Value
        End Set
    End Property

    ''' <summary>
    ''' Expects crecIndex, accountsIndex and orecIndex to point at the same contact before the form
    ''' opens.
    ''' </summary>
    Private Sub frmContactNew_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'initialize cmbdspri and cmbdssec
        cmbdspri.Items.Add(cPB)
        cmbdspri.Items.Add(cAC)
        cmbdspri.Items.Add(cAF)
        cmbdspri.Items.Add(cMN)
        cmbdspri.Items.Add(cAV)
        ' Both lists get the same six entries in the same order, so "Not Determined" is always
        ' index 5, which the tests against 5 in this form depend on.
        cmbdspri.Items.Add("Not Determined")
        cmbdssec.Items.Add(cPB)
        cmbdssec.Items.Add(cAC)
        cmbdssec.Items.Add(cAF)
        cmbdssec.Items.Add(cMN)
        cmbdssec.Items.Add(cAV)
        cmbdssec.Items.Add("Not Determined")

        'load contact information
        Dim resp As Boolean
        ' On failure the form stays open with empty fields and no note cards loaded.
        resp = getAccountRecord(crecIndex)
        If resp = False Then
            Dim msg As String
            msg = "Contact Record could not be retrieved.  Database error."
            MsgBox(msg, MsgBoxStyle.Critical, "Database Error")
            Exit Sub
        Else
            myContactIndex = crecIndex
            myContactRecord = contactRec
        End If
        txtfname.Text = Trim(myContactRecord.firstname)
        txtlname.Text = Trim(myContactRecord.lastname)
        txtphone1.Text = Trim(myContactRecord.phone1)
        txtphone2.Text = Trim(myContactRecord.phone2)
        txtfax.Text = Trim(myContactRecord.fax)
        txtaddress.Text = Trim(myContactRecord.addr)
        txtemail.Text = Trim(myContactRecord.email)
        txtTitle.Text = Trim(myContactRecord.title)
        chkc1.CheckState = myContactRecord.com1
        chkc2.CheckState = myContactRecord.com2
        chkc3.CheckState = myContactRecord.com3
        ' Slots 0 to 50 are more than the 25 cards that cmdNew_Click allows.
        ReDim noteCards(50)
        ncRecs = 0

        resp = getNoteCards(myContactRecord.arecID, myContactRecord.accountID)
        lstnotes.Items.Clear()
        Dim i As Short
        For i = 0 To ncRecs - 1
            ' Cards flagged "9" are deleted and are skipped, so a list position can differ from
            ' the array index; myList keeps the array index for ItemData.
            If noteCards(i).delflag <> "9" Then lstnotes.Items.Add(New myList(noteCards(i).title, i))
        Next i
        If lstnotes.Items.Count > 0 Then lstnotes.SelectedIndex = 0
        'load the decision styles
        Dim indx As Short
        cmbdspri.SelectedIndex = -1
        ' FindString matches by prefix and returns -1 when nothing matches, so an unknown stored
        ' style leaves no selection; a blank stored style is never applied.
        indx = cmbdspri.FindString(Trim(myContactRecord.dSPri))
        If Len(Trim(myContactRecord.dSPri)) > 0 Then cmbdspri.SelectedIndex = indx
        cmbdssec.SelectedIndex = -1
        indx = cmbdssec.FindString(Trim(myContactRecord.dSBU))
        If Len(Trim(myContactRecord.dSBU)) > 0 Then cmbdssec.SelectedIndex = indx
        If cmbdspri.SelectedIndex = -1 Or cmbdspri.SelectedIndex = 5 Then
            cmbdssec.SelectedIndex = (cmbdspri.SelectedIndex)
            cmbdssec.Enabled = False
        Else
            cmbdssec.Enabled = True
        End If

        'Set the designator labels
        If Len(Trim(accountsX(accountsIndex).com1)) > 0 Then
            ' The account names up to three designators; a blank name hides its check box, but the
            ' contact's stored state for it is still saved back unchanged.
            chkc1.Text = Trim(accountsX(accountsIndex).com1)
            chkc1.Visible = True
        Else
            chkc1.Visible = False
        End If
        If Len(Trim(accountsX(accountsIndex).com2)) > 0 Then
            chkc2.Text = Trim(accountsX(accountsIndex).com2)
            chkc2.Visible = True
        Else
            chkc2.Visible = False
        End If
        If Len(Trim(accountsX(accountsIndex).com3)) > 0 Then
            chkc3.Text = Trim(accountsX(accountsIndex).com3)
            chkc3.Visible = True
        Else
            chkc3.Visible = False
        End If

    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim resp As Long
        ' Set when the first name, last name or title differs from the stored value compared with
        ' trimz; other field changes leave it False.
        drawflag = False
        If Trim(txtfname.Text) <> trimz(myContactRecord.firstname) Then       'first name changes
            drawflag = True
        End If
        If Trim(txtlname.Text) <> trimz(myContactRecord.lastname) Then        'last name changes
            drawflag = True
        End If
        If Trim(txtTitle.Text) <> trimz(myContactRecord.title) Then   'title names may have changed
            drawflag = True
        End If
        ' Text is stored as typed, untrimmed; only the comparisons above trim.
        myContactRecord.firstname = txtfname.Text
        myContactRecord.lastname = txtlname.Text
        myContactRecord.phone1 = txtphone1.Text
        myContactRecord.phone2 = txtphone2.Text
        myContactRecord.fax = txtfax.Text
        myContactRecord.addr = txtaddress.Text
        myContactRecord.email = txtemail.Text
        myContactRecord.title = txtTitle.Text
        myContactRecord.com1 = chkc1.CheckState
        myContactRecord.com2 = chkc2.CheckState
        myContactRecord.com3 = chkc3.CheckState

        'decision styles
        If cmbdssec.SelectedIndex > -1 Then
            ' No selection in either list is stored as "Not Determined", the same text as index 5,
            ' so a later load selects that entry.
            myContactRecord.dSBU = cmbdssec.SelectedItem.ToString()
        Else
            myContactRecord.dSBU = "Not Determined"
        End If
        If cmbdspri.SelectedIndex > -1 Then
            myContactRecord.dSPri = cmbdspri.SelectedItem.ToString()
        Else
            myContactRecord.dSPri = "Not Determined"
        End If
        ' A negative result means the save failed; the form then stays open, and the edits remain
        ' only in myContactRecord.
        resp = saveAccountRecord(myContactIndex, myContactRecord)
        If resp < 0 Then
            Dim msg As String
            Dim response As Short
            msg = "Error occured saving record.  Record not saved."
            response = MsgBox(msg, MsgBoxStyle.Critical, "Contact Record Save Error")

        Else
            ' Only the fields the chart displays are mirrored into the chart entry; phone, fax,
            ' address and email are not.
            orec(orecIndex).firstname = myContactRecord.firstname
            orec(orecIndex).lastname = myContactRecord.lastname
            orec(orecIndex).title = myContactRecord.title
            orec(orecIndex).dsPri = myContactRecord.dSPri
            orec(orecIndex).dsBU = myContactRecord.dSBU
            orec(orecIndex).com1 = myContactRecord.com1
            orec(orecIndex).com2 = myContactRecord.com2
            orec(orecIndex).com3 = myContactRecord.com3
            ' The shared data is saved before the parent redraws from orec, and the form closes
            ' last.
            saveDBS()
            myParentForm.refreshOchart()
            Me.Close()
        End If

    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        'Check to see that the list box is not full (> 24 entries).  Otherwise, alert the 
        'user and do nothing
        If ncRecs > 24 Then
            ' The test is strictly greater than 24: at 24 the new card fills slot 24 and the count
            ' reaches 25, and at 25 the add is refused.
            Dim msg As String
            Dim resp As Short
            msg = "Note Card Stack is Full.  You must Delete a card before creating a new one."
            resp = MsgBox(msg, MsgBoxStyle.Information, "Note Card Add")
            Exit Sub
        End If

        'otherwise, do an open with a blank note card and create a new note card.  
        'Note that the new note card becomes the value
        'of noteCardSelected.
        Dim noteCard As New frmNoteCard
        ' Str puts a leading space before positive numbers, so with two cards the default title is
        ' "Note Card  3", with two spaces.
        noteCard.noteTitle = "Note Card " & Str(ncRecs + 1)
        noteCard.noteContent = ""
        If noteCard.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim i As Integer
            Dim ti As String
            Cursor.Current = Cursors.WaitCursor
            ' The new card goes into the first unused slot, which is the current count.
            i = ncRecs
            noteCards(i).title = noteCard.noteTitle
            noteCards(i).content = noteCard.noteContent
            noteCards(i).arecID = myContactRecord.arecID
            noteCards(i).accountID = myContactRecord.accountID
            noteCards(i).accountName = activeAccountName
            noteCards(i).delflag = "0"
            noteCards(i).newflag = "0"
            ti = Trim(noteCard.noteTitle)
            ncRecs = ncRecs + 1
            ' Cards are saved and then reloaded, so the list is rebuilt from what getNoteCards
            ' returns rather than from this edit alone.
            saveNoteCards(myContactRecord.arecID, myContactRecord.accountID)
            getNoteCards(myContactRecord.arecID, myContactRecord.accountID)
            lstnotes.Items.Clear()
            For i = 0 To ncRecs - 1
                If noteCards(i).delflag <> "9" Then lstnotes.Items.Add(New myList(noteCards(i).title, i))
            Next i
            Dim k As Short
            For k = 0 To lstnotes.Items.Count - 1
                ' The selection moves to the first entry whose name equals the trimmed title; with
                ' duplicate titles, the earlier card is selected.
                If ti = lstnotes.Items(k).name Then
                    lstnotes.SelectedIndex = k
                    Exit For
                End If
            Next
            Cursor.Current = Cursors.Default
        End If
        noteCard.Dispose()

    End Sub

    Private Sub cmddelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmddelete.Click
        If lstnotes.SelectedIndex < 0 Then
            Dim msg As String
            Dim response As Short
            msg = "Please Select a Notecard Title from the Notecard list box."
            response = MsgBox(msg, MsgBoxStyle.Exclamation, "Notecard Selection Alert")
        Else
            Dim indx As Integer
            ' ItemData is the card's index in noteCards, not its position in the list.
            indx = lstnotes.Items.Item(lstnotes.SelectedIndex).ItemData
            If indx >= 0 Then
                Dim response As Object
                Dim msg As String
                Dim i As Short
                msg = "Are You sure you want to delete this Notecard?"
                ' The default is the second button, No; Cancel and No both leave the card
                ' untouched.
                response = MsgBox(msg, MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton2, "Power Chart Update")
                If response = MsgBoxResult.Yes Then
                    ' A flag of "9" marks the card as deleted in the array; it is then saved with
                    ' saveNoteCards and hidden from every list rebuild.
                    noteCards(indx).delflag = "9"
                    saveNoteCards(myContactRecord.arecID, myContactRecord.accountID)
                    ' getNoteCards leaves the count as it was when no card is left, so it is reset
                    ' first, as Load does.
                    ncRecs = 0
                    getNoteCards(myContactRecord.arecID, myContactRecord.accountID)
                    lstnotes.Items.Clear()
                    ' After a delete, no list entry is selected again.
                    For i = 0 To ncRecs - 1
                        If noteCards(i).delflag <> "9" Then lstnotes.Items.Add(New myList(noteCards(i).title, i))
                    Next i
                End If
            End If
        End If

    End Sub

    Private Sub cmdOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpen.Click
        If lstnotes.SelectedIndex < 0 Then
            Dim msg As String
            Dim response As Short
            msg = "Please Select a Notecard Title from the Notecard list box."
            response = MsgBox(msg, MsgBoxStyle.Exclamation, "Notecard Selection Alert")
            Exit Sub
        End If
        Dim i As Integer
        ' The list entry's ItemData gives the array slot that is edited in place.
        Dim indx As Integer = lstnotes.Items.Item(lstnotes.SelectedIndex).ItemData
        Dim noteCard As New frmNoteCard
        noteCard.noteTitle = noteCards(indx).title
        noteCard.noteContent = noteCards(indx).content
        If noteCard.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim ti As String
            Cursor.Current = Cursors.WaitCursor
            ' Title and content are kept as typed; saveNoteCards passes them as parameters.
            noteCards(indx).title = noteCard.noteTitle
            noteCards(indx).content = noteCard.noteContent
            noteCards(indx).delflag = "0"
            noteCards(indx).newflag = "0"
            ti = Trim(noteCard.noteTitle)
            ' Unlike cmdNew_Click, the cards are not reloaded here; the list is rebuilt from the
            ' array already in memory.
            saveNoteCards(myContactRecord.arecID, myContactRecord.accountID)
            lstnotes.Items.Clear()
            For i = 0 To ncRecs - 1
                If noteCards(i).delflag <> "9" Then lstnotes.Items.Add(New myList(noteCards(i).title, i))
            Next i
            Dim k As Integer
            For k = 0 To lstnotes.Items.Count - 1
                If ti = lstnotes.Items(k).name Then
                    lstnotes.SelectedIndex = k
                    Exit For
                End If
            Next
            Cursor.Current = Cursors.Default
        End If
        noteCard.Dispose()
        ' Also resets the cursor when the dialog is cancelled, since that path skips the reset
        ' inside the If.
        Cursor.Current = Cursors.Default

    End Sub
    ''' <summary>
    ''' Closes without saving; text edits and any questionnaire result held in myContactRecord are
    ''' dropped.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdQuestionnaire_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdQuestionnaire.Click
        Dim frmds As New frmdsQuestions
        Dim indx As Short

        'set up to call the decision styles questionnaire and save the decision styles
        'to the current contact record
        frmds.dsDataLoad = myContactRecord.dSData
        ' The name comes from the loaded record, so unsaved edits to the name boxes are not shown
        ' to the questionnaire.
        frmds.contactName = myContactRecord.firstname & " " & myContactRecord.lastname
        'determine and load the decision styles
        If cmbdspri.SelectedIndex >= 0 Then
            frmds.primaryDS = cmbdspri.SelectedItem.ToString
        Else
            frmds.primaryDS = "No current Selection"
        End If
        If cmbdssec.SelectedIndex >= 0 Then
            frmds.secondaryDS = cmbdssec.SelectedItem.ToString
        Else
            frmds.secondaryDS = "No current Selection"
        End If

        ' frmdsresults shows the contact from contactRec.
        contactRec = myContactRecord
        If frmds.ShowDialog() = Windows.Forms.DialogResult.OK Then

            ' Results go only into myContactRecord; they are stored when Save succeeds and lost on
            ' Close.
            myContactRecord.dSData = frmds.dsDataLoad
            myContactRecord.dSPri = frmds.primaryDS
            myContactRecord.dSBU = frmds.secondaryDS

            'reset the form with the calculated values
            indx = cmbdspri.FindString(Trim(myContactRecord.dSPri))
            If Len(Trim(myContactRecord.dSPri)) > 0 Then
                cmbdspri.SelectedIndex = indx
            Else
                cmbdspri.SelectedIndex = -1
            End If
            cmbdssec.SelectedIndex = -1
            indx = cmbdssec.FindString(Trim(myContactRecord.dSBU))
            If Len(Trim(myContactRecord.dSBU)) > 0 Then
                cmbdssec.SelectedIndex = indx
            Else
                cmbdssec.SelectedIndex = -1
            End If
        End If
        frmds.Dispose()
    End Sub

    Private Sub cmdInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInfo.Click

    End Sub

    Private Sub cmbdspri_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbdspri.SelectedIndexChanged

        ' Indices 0 to 4 are actual styles and enable the secondary choice. For no selection (-1)
        ' or "Not Determined" (5), the secondary list copies the primary's index and is locked.
        If cmbdspri.SelectedIndex > -1 And cmbdspri.SelectedIndex < 5 Then
            If Not cmbdssec.Enabled Then cmbdssec.Enabled = True
        End If
        If cmbdspri.SelectedIndex = -1 Or cmbdspri.SelectedIndex = 5 Then
            cmbdssec.SelectedIndex = (cmbdspri.SelectedIndex)
            cmbdssec.Enabled = False
        End If
    End Sub


    Private Sub cmdInterface_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInterface.Click

    End Sub

    Private Function editNoteCard(ByVal nci As Integer) As Boolean

    End Function


End Class
