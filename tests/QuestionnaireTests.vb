''' <summary>
''' The decision style questionnaire (frmdsQuestions) and its results form, driven by clicks as a
''' user makes them. Update Analysis shows frmdsresults modally, so its scoring is run directly.
''' </summary>
Public Class QuestionnaireTests

    ''' <summary>
    ''' Calls the protected OnClick by reflection. That toggles a check box and runs its click
    ''' handlers just as a user click does.
    ''' </summary>
    Private Shared Sub Click(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Clicks each answer in turn. collector then gathers the boxes, and dsDetermine sets styleP
    ''' and styleS, which are returned as "primary/secondary".
    ''' </summary>
    Private Shared Function Scored(ByVal f As frmdsQuestions, ByVal ParamArray answers() As CheckBox) As String
        For Each chk As CheckBox In answers
            Click(chk)
        Next
        f.collector()
        f.dsDetermine()
        Return globals.styleP & "/" & globals.styleS
    End Function

    Public Sub New()
        ' The default style names are set again here because other tests, such as the ds.txt one,
        ' change these shared globals.
        globals.cPB = "Power Boss" : globals.cAC = "Achiever" : globals.cAF = "Affiliator"
        globals.cMN = "Manipulator" : globals.cAV = "Avoider"
    End Sub

    <Fact>
    Public Sub NextAndPrevMoveBetweenTabs()
        Using f As New frmdsQuestions
            Click(f.cmdt1Next)
            Click(f.cmdt2Next)
            Assert.Equal(2, f.tc1.SelectedIndex)
            Click(f.cmdt3Prev)
            Assert.Equal(1, f.tc1.SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub YesAndItsNoExcludeEachOther()
        Using f As New frmdsQuestions
            ' A Yes clears only its own No, and the reverse. Yes3 then No3 leaves No3, Yes4 stays
            ' checked, and No0 then Yes0 leaves Yes0.
            For Each chk As CheckBox In {f.chkfr2Yes3, f.chkfr2Yes4, f.chkfr2No3, f.chkfr3No0, f.chkfr3Yes0}
                Click(chk)
            Next
            Assert.Equal({False, True, True, False, True}, {f.chkfr2Yes3.Checked, f.chkfr2No3.Checked, f.chkfr2Yes4.Checked, f.chkfr3No0.Checked, f.chkfr3Yes0.Checked})
        End Using
    End Sub

    <Fact>
    Public Sub OneBoxGroupsKeepOneBoxEach()
        Using f As New frmdsQuestions
            ' In a one-box group a later click clears the earlier box, so chkfr40 gives way to
            ' chkfr46 and chkfr70 to chkfr74.
            For Each chk As CheckBox In {f.chkfr40, f.chkfr46, f.chkfr50, f.chkfr53, f.chkfr54, f.chkfr59, f.chkfr513, f.chkfr70, f.chkfr74, f.chkfr60, f.chkfr61}
                Click(chk)
            Next
            ' Question 7 takes as many boxes as apply.
            Dim checkedBoxes = From t In {f.TabPage5, f.TabPage6, f.TabPage7, f.TabPage8}, c In t.Controls.OfType(Of CheckBox)() Where c.Checked Select c.Name Order By Name
            Assert.Equal({"chkfr46", "chkfr513", "chkfr53", "chkfr54", "chkfr60", "chkfr61", "chkfr74"}, checkedBoxes.ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub AnswersGiveTheTwoLeadingStyles()
        Using f As New frmdsQuestions
            ' Three answers for Affiliator, two for Achiever, one for Manipulator.
            Assert.Equal("Affiliator/Achiever", Scored(f, f.chkfr64, f.chkfr66, f.chkfr73, f.chkfr80, f.chkfr83, f.chkfr87))
        End Using
    End Sub

    <Fact>
    Public Sub EmptyQuestionnaireGivesNoStyleAndTiesGoByListOrder()
        Using f As New frmdsQuestions
            ' With no answers, both the primary and the secondary are empty.
            Assert.Equal("/", Scored(f))
            ' One answer each for Affiliator and Achiever: the contact's list has Achiever first.
            Assert.Equal("Achiever/Affiliator", Scored(f, f.chkfr80, f.chkfr81))
            ' Unchecking both leaves Manipulator alone, with no secondary.
            Assert.Equal("Manipulator/", Scored(f, f.chkfr80, f.chkfr81, f.chkfr83))
        End Using
    End Sub

    <Fact>
    Public Sub SavedAnswersComeBackWhenReopened()
        Dim saved As String
        Using f As New frmdsQuestions
            ' Checking A1 clears A0 as a radio group. cmdUpdate then closes with OK, and
            ' dsDataLoad holds the answers.
            f.optfr1A1.Checked = True
            Click(f.chkfr2No5)
            Click(f.chkfr512)
            Click(f.cmdUpdate)
            Assert.Equal(DialogResult.OK, f.DialogResult)
            saved = f.dsDataLoad
        End Using
        Using f As New frmdsQuestions
            ' Setting dsDataLoad before Show restores the answers when the form loads, and Quit
            ' closes with Cancel.
            f.dsDataLoad = saved
            f.Show()
            Assert.True(f.optfr1A1.Checked And f.chkfr2No5.Checked And f.chkfr512.Checked)
            Assert.False(f.optfr1A0.Checked Or f.chkfr2Yes5.Checked)
            Click(f.cmdQuit)
            Assert.Equal(DialogResult.Cancel, f.DialogResult)
        End Using
        ' Text after the last semicolon, here a space, is not read and ends the loading.
        Using f As New frmdsQuestions
            f.dsDataLoad = saved & " "
            f.Show()
            Assert.True(f.optfr1A1.Checked And f.chkfr2No5.Checked And f.chkfr512.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub ResultsShowTheContactAndSetUpdateflag()
        globals.contactRec = New contactRecType
        ' With firstname "Ann " the label reads "Ann Lee" with a single space. The current style
        ' shows dSPri and the result shows styleP.
        globals.contactRec.firstname = "Ann "
        globals.contactRec.lastname = "Lee"
        globals.contactRec.dSPri = "Avoider"
        globals.styleP = "Achiever"
        globals.styleS = ""
        Using r As New frmdsresults
            r.Show()
            Assert.Equal("Contact Name: Ann Lee", r.lblContact.Text)
            Assert.Equal("Avoider", r.lblcurpri.Text)
            Assert.Equal("Achiever", r.lbldspri.Text)
            ' The first action button sets updateflag, and the second clears it.
            Click(r._cmdAction_0)
            Assert.True(globals.updateflag)
        End Using
        Using r As New frmdsresults
            r.Show()
            Click(r._cmdAction_1)
            Assert.False(globals.updateflag)
        End Using
    End Sub

End Class
