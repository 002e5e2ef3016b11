' Lets a user answer a multi-page questionnaire about a contact and turns the answers into a
' primary and a secondary style. The calling form passes in a semicolon-separated answer string
' through dsDataLoad and the current styles through primaryDS and secondaryDS. The Load handler
' parses that string into dsData and sets each radio button and check box from it. While the user
' pages through the tabs, click handlers keep paired Yes/No boxes and single-choice groups
' consistent. collector copies the controls back into dsData and rebuilds the string, then
' dsDetermine scores dsData against dsStyles to set styleP and styleS, so collector must run
' before dsDetermine.
Option Explicit On
Partial Public Class frmdsQuestions
    Inherits System.Windows.Forms.Form

    Public WithEvents optfr1A0 As System.Windows.Forms.RadioButton
    Public WithEvents optfr1A1 As System.Windows.Forms.RadioButton
    Public WithEvents optfr1B0 As System.Windows.Forms.RadioButton
    Public WithEvents optfr1B1 As System.Windows.Forms.RadioButton


    ''' <summary>
    ''' Holds the raw answer string. It must be set before the form loads, because the Load handler
    ''' parses it; after collector runs, it returns the rebuilt string.
    ''' </summary>
    Public Property dsDataLoad() As String  'receives data from calling form
        Get
            dsDataLoad = dsDataStr
        End Get
        Set(ByVal value As String)
            dsDataStr = value
        End Set
    End Property


    WriteOnly Property contactName() As String  'sends the contact's name
        Set(ByVal value As String)
            lblname.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Setting shows the current style and clears newPDS, so the getter returns an empty string
    ''' unless a result was accepted in cmdt9Update_Click.
    ''' </summary>
    Public Property primaryDS() As String  'sends primary and secondary DS to ds Determine
        Set(ByVal value As String)
            lblpds.Text = value
            newPDS = ""
        End Set
        Get
            primaryDS = newPDS
        End Get
    End Property

    ''' <summary>
    ''' Follows the same pattern for the secondary style: the setter clears newSDS, and only an
    ''' accepted result in cmdt9Update_Click makes the getter return a non-empty value.
    ''' </summary>
    Public Property secondaryDS() As String
        Set(ByVal value As String)
            lblsds.Text = value
            newSDS = ""
        End Set
        Get
            secondaryDS = newSDS
        End Get
    End Property

    Private Sub Label4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label4.Click, Label7.Click, TabPage9.Click

    End Sub

    Private Sub frmdsQuestions_Load( _
     ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles MyBase.Load

        Dim N, x1 As Short

        checkblock = False
        ' The text built here is shown in the help panel that cmdHelp_Click opens.
        helpt = "Decision Style Questionnaire"
        helpt += vbCrLf & vbCrLf
        helpt += "Unless otherwise indicated, you may check one item for each question.  "
        helpt += "If you have not observed what is asked, do not check anything.  "
        helpt += "You may change answers or check new answers at a future date.  "
        helpt += "These changes or additions may change the Decision Style indication for the person."
        helpt += vbCrLf & vbCrLf
        helpt += "When you click the Finished button, a decision style will be determined based on your responses.  "
        helpt += "You can choose to insert this determination into the contact data at this time.  "
        helpt += vbCrLf & vbCrLf
        helpt += "You can override these calculated determinations at any time by "
        helpt += "manually updating the appropriate list box in the contact window."
        helpt += vbCrLf & vbCrLf
        txthelp.Text = helpt


        lblNewPDS.Visible = False
        lblNewSDS.Visible = False
        'get current data
        For N = 1 To 100
            ' Clearing all 100 slots first means any position the string does not reach stays 0,
            ' so a short or empty string loads as an unanswered questionnaire.
            dsData(N) = 0
        Next
        Dim dscol As String 'dscoll has the ds column
        dscol = dsDataStr
        N = 0


        ' Each pass takes the text before the next semicolon as one value and drops it from the
        ' front. For " 1; 0;" the first pass stores Val(" 1") = 1 in dsData(1) and leaves " 0;";
        ' the second stores 0 in dsData(2) and empties the string. Text after the last semicolon
        ' is ignored, and an empty value gives 0.
        Do While Len(dscol) > 0
            x1 = InStr(dscol, ";")
            If x1 > 0 Then
                N = N + 1
                dsData(N) = Val(Mid(dscol, 1, x1 - 1))
                ' Parsing stops after the 91st value, which keeps N inside the 100 slots cleared
                ' above.
                If N > 90 Then
                    dscol = ""
                End If
                If Len(dscol) > x1 Then
                    dscol = Mid(dscol, x1 + 1)
                Else
                    dscol = ""
                End If
            Else
                dscol = ""
            End If
        Loop

        ' Any non-zero value checks a radio button, and check boxes take the stored number as
        ' their CheckState. The position numbering here must match collector and dsStyles exactly,
        ' because all three share it.
        optfr1A0.Checked = dsData(1)
        optfr1A1.Checked = dsData(2)
        optfr1B0.Checked = dsData(3)
        optfr1B1.Checked = dsData(4)
        'Data Frame 2
        chkfr2Yes0.CheckState = dsData(5)
        chkfr2Yes1.CheckState = dsData(6)
        chkfr2Yes2.CheckState = dsData(7)
        chkfr2Yes3.CheckState = dsData(8)
        chkfr2Yes4.CheckState = dsData(9)
        chkfr2Yes5.CheckState = dsData(10)
        chkfr2No0.CheckState = dsData(11)
        chkfr2No1.CheckState = dsData(12)
        chkfr2No2.CheckState = dsData(13)
        chkfr2No3.CheckState = dsData(14)
        chkfr2No4.CheckState = dsData(15)
        chkfr2No5.CheckState = dsData(16)
        'data frame 3
        chkfr3Yes0.CheckState = dsData(17)
        chkfr3Yes1.CheckState = dsData(18)
        chkfr3Yes2.CheckState = dsData(19)
        chkfr3Yes3.CheckState = dsData(20)
        chkfr3Yes4.CheckState = dsData(21)
        chkfr3No0.CheckState = dsData(22)
        chkfr3No1.CheckState = dsData(23)
        chkfr3No2.CheckState = dsData(24)
        chkfr3No3.CheckState = dsData(25)
        chkfr3No4.CheckState = dsData(26)
        'data frame 4
        chkfr40.CheckState = dsData(27)
        chkfr41.CheckState = dsData(28)
        chkfr42.CheckState = dsData(29)
        chkfr43.CheckState = dsData(30)
        chkfr44.CheckState = dsData(31)
        chkfr45.CheckState = dsData(32)
        chkfr46.CheckState = dsData(33)
        'data frame 5
        chkfr50.CheckState = dsData(34)
        chkfr51.CheckState = dsData(35)
        chkfr52.CheckState = dsData(36)
        chkfr53.CheckState = dsData(37)
        chkfr54.CheckState = dsData(38)
        chkfr55.CheckState = dsData(39)
        chkfr56.CheckState = dsData(40)
        chkfr57.CheckState = dsData(41)
        chkfr58.CheckState = dsData(42)
        chkfr59.CheckState = dsData(43)
        chkfr510.CheckState = dsData(44)
        chkfr511.CheckState = dsData(45)
        chkfr512.CheckState = dsData(46)
        chkfr513.CheckState = dsData(47)
        'data frame 6
        chkfr60.CheckState = dsData(48)
        chkfr61.CheckState = dsData(49)
        chkfr62.CheckState = dsData(50)
        chkfr63.CheckState = dsData(51)
        chkfr64.CheckState = dsData(52)
        chkfr65.CheckState = dsData(53)
        chkfr66.CheckState = dsData(54)
        chkfr67.CheckState = dsData(55)
        chkfr68.CheckState = dsData(56)
        chkfr69.CheckState = dsData(57)
        'data frame 7
        chkfr70.CheckState = dsData(58)
        chkfr71.CheckState = dsData(59)
        chkfr72.CheckState = dsData(60)
        chkfr73.CheckState = dsData(61)
        chkfr74.CheckState = dsData(62)
        'data frame 8
        chkfr80.CheckState = dsData(63)
        chkfr81.CheckState = dsData(64)
        chkfr82.CheckState = dsData(65)
        chkfr83.CheckState = dsData(66)
        chkfr84.CheckState = dsData(67)
        chkfr85.CheckState = dsData(68)
        chkfr86.CheckState = dsData(69)
        chkfr87.CheckState = dsData(70)
        chkfr88.CheckState = dsData(71)
        chkfr89.CheckState = dsData(72)
        chkfr810.CheckState = dsData(73)
        chkfr811.CheckState = dsData(74)

    End Sub

    Private Sub cmdCloseHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCloseHelp.Click
        PanelHelp.Visible = False
    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click

        ' Places the help panel against the right edge of the client area with a 15-pixel margin,
        ' so it follows the current form width.
        PanelHelp.Left = Me.ClientRectangle.Width - PanelHelp.Width - 15
        PanelHelp.Top = 5

        PanelHelp.Visible = True

    End Sub

    Sub collector()

        ' Radio buttons store their Checked value and check boxes their CheckState. Positions 1 to
        ' 74 are filled in the same order the Load handler reads them.
        dsData(1) = optfr1A0.Checked
        dsData(2) = optfr1A1.Checked
        dsData(3) = optfr1B0.Checked
        dsData(4) = optfr1B1.Checked
        'Data Frame 2
        dsData(5) = chkfr2Yes0.CheckState
        dsData(6) = chkfr2Yes1.CheckState
        dsData(7) = chkfr2Yes2.CheckState
        dsData(8) = chkfr2Yes3.CheckState
        dsData(9) = chkfr2Yes4.CheckState
        dsData(10) = chkfr2Yes5.CheckState
        dsData(11) = chkfr2No0.CheckState
        dsData(12) = chkfr2No1.CheckState
        dsData(13) = chkfr2No2.CheckState
        dsData(14) = chkfr2No3.CheckState
        dsData(15) = chkfr2No4.CheckState
        dsData(16) = chkfr2No5.CheckState
        'data frame 3
        dsData(17) = chkfr3Yes0.CheckState
        dsData(18) = chkfr3Yes1.CheckState
        dsData(19) = chkfr3Yes2.CheckState
        dsData(20) = chkfr3Yes3.CheckState
        dsData(21) = chkfr3Yes4.CheckState
        dsData(22) = chkfr3No0.CheckState
        dsData(23) = chkfr3No1.CheckState
        dsData(24) = chkfr3No2.CheckState
        dsData(25) = chkfr3No3.CheckState
        dsData(26) = chkfr3No4.CheckState
        'data frame 4
        dsData(27) = chkfr40.CheckState
        dsData(28) = chkfr41.CheckState
        dsData(29) = chkfr42.CheckState
        dsData(30) = chkfr43.CheckState
        dsData(31) = chkfr44.CheckState
        dsData(32) = chkfr45.CheckState
        dsData(33) = chkfr46.CheckState
        'data frame 5
        dsData(34) = chkfr50.CheckState
        dsData(35) = chkfr51.CheckState
        dsData(36) = chkfr52.CheckState
        dsData(37) = chkfr53.CheckState
        dsData(38) = chkfr54.CheckState
        dsData(39) = chkfr55.CheckState
        dsData(40) = chkfr56.CheckState
        dsData(41) = chkfr57.CheckState
        dsData(42) = chkfr58.CheckState
        dsData(43) = chkfr59.CheckState
        dsData(44) = chkfr510.CheckState
        dsData(45) = chkfr511.CheckState
        dsData(46) = chkfr512.CheckState
        dsData(47) = chkfr513.CheckState
        'data frame 6
        dsData(48) = chkfr60.CheckState
        dsData(49) = chkfr61.CheckState
        dsData(50) = chkfr62.CheckState
        dsData(51) = chkfr63.CheckState
        dsData(52) = chkfr64.CheckState
        dsData(53) = chkfr65.CheckState
        dsData(54) = chkfr66.CheckState
        dsData(55) = chkfr67.CheckState
        dsData(56) = chkfr68.CheckState
        dsData(57) = chkfr69.CheckState
        'data frame 7
        dsData(58) = chkfr70.CheckState
        dsData(59) = chkfr71.CheckState
        dsData(60) = chkfr72.CheckState
        dsData(61) = chkfr73.CheckState
        dsData(62) = chkfr74.CheckState
        'data frame 8
        dsData(63) = chkfr80.CheckState
        dsData(64) = chkfr81.CheckState
        dsData(65) = chkfr82.CheckState
        dsData(66) = chkfr83.CheckState
        dsData(67) = chkfr84.CheckState
        dsData(68) = chkfr85.CheckState
        dsData(69) = chkfr86.CheckState
        dsData(70) = chkfr87.CheckState
        dsData(71) = chkfr88.CheckState
        dsData(72) = chkfr89.CheckState
        dsData(73) = chkfr810.CheckState
        dsData(74) = chkfr811.CheckState

        'collect data into the ds string
        Dim x1 As Short
        ' The string is rebuilt from scratch on every call. Str puts a leading space before a
        ' non-negative number, so a checked box followed by an unchecked one gives " 1; 0;". Val
        ' in the Load handler skips that space when the string comes back.
        dsDataStr = ""
        For x1 = 1 To 74
            dsDataStr = dsDataStr & Str(dsData(x1)) & ";"
        Next


    End Sub

    Private Sub cmdtNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
     cmdt1Next.Click, cmdt2Next.Click, cmdt3Next.Click, cmdt4Next.Click, _
     cmdt5Next.Click, cmdt6Next.Click, cmdt7Next.Click, cmdt8Next.Click
        ' Only tabs one to eight have a Next button and only tabs two to nine a Prev button, so
        ' each click moves the index one step without passing either end.
        tc1.SelectedIndex = tc1.SelectedIndex + 1
    End Sub

    Private Sub cmdtPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
     cmdt2Prev.Click, cmdt3Prev.Click, cmdt4Prev.Click, cmdt5Prev.Click, _
     cmdt6Prev.Click, cmdt7Prev.Click, cmdt8Prev.Click, cmdt9Prev.Click
        tc1.SelectedIndex = tc1.SelectedIndex - 1
    End Sub

    Private Sub chkfrYesNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
     chkfr2Yes0.Click, chkfr2Yes1.Click, chkfr2Yes2.Click, chkfr2Yes3.Click, chkfr2Yes4.Click, chkfr2Yes5.Click, _
     chkfr2No0.Click, chkfr2No1.Click, chkfr2No2.Click, chkfr2No3.Click, chkfr2No4.Click, chkfr2No5.Click, _
     chkfr3Yes0.Click, chkfr3Yes1.Click, chkfr3Yes2.Click, chkfr3Yes3.Click, chkfr3Yes4.Click, _
     chkfr3No0.Click, chkfr3No1.Click, chkfr3No2.Click, chkfr3No3.Click, chkfr3No4.Click
        'a Yes and its No exclude each other: clear the other box of the pair
        Dim chk As CheckBox = sender
        ' The partner is found by swapping Yes and No in the control name; for example, chkfr2Yes3
        ' pairs with chkfr2No3. The partner must sit in the same container, since it is looked up
        ' in chk.Parent.Controls. Unchecking a box leaves its partner as it is.
        Dim other As String = Replace(chk.Name, "Yes", "No")
        If other = chk.Name Then other = Replace(chk.Name, "No", "Yes")
        If chk.Checked Then CType(chk.Parent.Controls(other), CheckBox).Checked = False
    End Sub

    Private Sub chkfrOne_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
     chkfr40.Click, chkfr41.Click, chkfr42.Click, chkfr43.Click, chkfr44.Click, chkfr45.Click, chkfr46.Click, _
     chkfr50.Click, chkfr51.Click, chkfr52.Click, chkfr53.Click, chkfr54.Click, chkfr55.Click, chkfr56.Click, _
     chkfr57.Click, chkfr58.Click, chkfr59.Click, chkfr510.Click, chkfr511.Click, chkfr512.Click, chkfr513.Click, _
     chkfr70.Click, chkfr71.Click, chkfr72.Click, chkfr73.Click, chkfr74.Click
        'one box per group: clothing, desk, work material, walls and car
        For Each grp As CheckBox() In { _
         New CheckBox() {chkfr40, chkfr41, chkfr42, chkfr43, chkfr44, chkfr45, chkfr46}, _
         New CheckBox() {chkfr50, chkfr51, chkfr52, chkfr53}, _
         New CheckBox() {chkfr54, chkfr55, chkfr56, chkfr57, chkfr58}, _
         New CheckBox() {chkfr59, chkfr510, chkfr511, chkfr512, chkfr513}, _
         New CheckBox() {chkfr70, chkfr71, chkfr72, chkfr73, chkfr74}}
            ' Only the group holding the clicked box is cleared, and the clicked box keeps the
            ' state the user gave it, so a second click can still leave the whole group empty.
            ' Frames 6 and 8 are not handled here and allow several checks.
            If Array.IndexOf(grp, sender) >= 0 Then
                For Each chk As CheckBox In grp
                    If chk IsNot sender Then chk.Checked = False
                Next
            End If
        Next
    End Sub

    Private Sub cmdt9Update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdt9Update.Click
        ' collector must run first so that dsDetermine scores the boxes as they are now rather
        ' than as they were loaded.
        collector()
        dsDetermine()
        'offer the result; on Update show it as the new classifications
        Dim frmres As New frmdsresults
        ' updateflag is cleared before the results dialog opens and read after it closes. The new
        ' styles are kept and shown only when the flag is True at that point.
        updateflag = False
        frmres.ShowDialog()
        frmres.Dispose()
        If updateflag Then
            newPDS = styleP
            newSDS = styleS
            lblNewPDS.Text = styleP
            lblNewSDS.Text = styleS
            lblNewPDS.Visible = True
            lblNewSDS.Visible = True
        End If
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        ' Rebuilds dsDataStr before closing with OK, so dsDataLoad then returns the edited
        ' answers.
        collector()
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdQuit.Click
        ' Closes without calling collector, so answers changed since the last collector call are
        ' not written back to dsDataStr.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' The styles each answer counts toward, by its dsData position as collector fills it
    ''' (PB Power Boss, AC Achiever, AF Affiliator, MN Manipulator, AV Avoider). An empty entry
    ''' counts toward none.
    ''' </summary>
    Dim dsStyles() As String = {"",
        "PB AC", "AF AV", "AF MN", "AC AV",                     'Q1 line, staff; Q2 people, things
        "AF AC", "AF", "AV PB", "AF", "MN", "AF AC",            'Q3 Yes: calls, appointments, delegates, listens, questions, shares
        "AV", "AV", "", "PB", "", "MN AV",                      'Q3 No
        "PB", "AF", "AC", "MN", "AV PB",                        'Q4 Yes: wait, warm, business like, inquisitive, sent someone
        "", "", "", "", "",                                     'Q4 No
        "AV", "PB", "AF", "AV", "AC", "AC", "MN",               'Q5 clothing
        "AF", "AV", "PB", "MN",                                 'Q6 desk
        "AC", "AF", "PB", "AV", "MN",                           'Q6 work material
        "AV", "AF", "MN", "AC", "PB",                           'Q6 walls
        "MN AV", "AV", "MN", "MN", "AC", "AC PB", "AF", "PB", "PB", "PB", 'Q7 approach
        "AV", "AF", "PB", "AC", "MN",                           'Q8 car
        "AF", "AC", "AF", "MN", "MN", "AV", "PB AC", "AF", "AV", "AC", "AF", "AV"} 'Q9 leisure

    ''' <summary>
    ''' Counts the checked answers in dsData toward the five styles and sets styleP and styleS to
    ''' the highest and next highest. Only a style with a count above zero is named, so no answers
    ''' give empty strings; equal counts go to the style earlier in the contact's list order.
    ''' </summary>
    Sub dsDetermine()
        ' codes and names share the same index order, so score(s) counts the style codes(s) and a
        ' win by s yields names(s).
        Dim codes() As String = {"PB", "AC", "AF", "MN", "AV"}
        Dim names() As String = {cPB, cAC, cAF, cMN, cAV}
        Dim score(4) As Short
        Dim x, s As Short
        Dim p As Short = -1
        Dim b As Short = -1
        For x = 1 To 74
            For s = 0 To 4
                ' A position counts when its value is non-zero and its dsStyles entry contains the
                ' code. An entry of "PB AC" adds one to both PB and AC, and an empty entry adds
                ' nothing.
                If dsData(x) <> 0 And InStr(dsStyles(x), codes(s)) > 0 Then score(s) += 1
            Next
        Next
        For s = 0 To 4
            ' A new leader pushes the old leader down to second place; otherwise, a count that
            ' beats the current second takes that place. With PB 2, AC 3 and AF 3, PB leads first,
            ' then AC passes it and PB becomes second. AF only ties AC, but it beats PB and
            ' becomes second, giving AC then AF.
            If score(s) > 0 And (p < 0 OrElse score(s) > score(p)) Then
                b = p
                p = s
            ElseIf score(s) > 0 And (b < 0 OrElse score(s) > score(b)) Then
                b = s
            End If
        Next
        ' With no checked answers, both indexes stay -1 and both styles become empty strings. With
        ' only one scoring style, the secondary style is empty.
        styleP = If(p < 0, "", names(p))
        styleS = If(b < 0, "", names(b))
    End Sub

End Class
