Imports System.Data.SQLite

''' <summary>
''' Gives each test a new, empty data folder holding accman2.db3 made from the shipped schema, as
''' the program's data folder would after its first start.
''' </summary>
Public Module TestData

    ''' <summary>The tests' build folder, which holds SAM.exe and the files it ships.</summary>
    Public ReadOnly BuildFolder As String = Path.GetDirectoryName(GetType(TestData).Assembly.Location)

    Public Function NewDataFolder(Optional ByVal withDatabase As Boolean = True) As String
        ' Windows an earlier test left open would answer to this test's captions.
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        Dim folder As String = Path.Combine(Path.GetTempPath(), "samtest-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        globals.dataPath = folder
        globals.appPath = BuildFolder
        globals.commonMsg = ""
        If withDatabase Then MakeDatabase(Path.Combine(folder, "accman2.db3"))
        Return folder
    End Function

    Public Sub MakeDatabase(ByVal dbFile As String)
        Dim schema As String = File.ReadAllText(Path.Combine(BuildFolder, "accman2default.sql"))
        Using con As New SQLiteConnection("Data Source=" & dbFile & ";")
            con.Open()
            Using cmd As SQLiteCommand = con.CreateCommand()
                cmd.CommandText = schema
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Reads the set-up and opens the main window as Sub Main does; its Load runs the start-up
    ''' dialogs, which the caller's Dialogs answer.
    ''' </summary>
    Public Function StartProgram() As frmSAMmain
        globals.SAMmain = New frmSAMmain
        globals.registrationform = New frmRegistration
        globals.bootaccountID = -1
        main.getSetupData()
        globals.SAMmain.Show()
        Return globals.SAMmain
    End Function

    ''' <summary>An answer to the password prompt.</summary>
    Public Function Login(ByVal password As String) As Action(Of Form)
        Return Sub(f)
                   DirectCast(f, frmSAMIntro).password = password
                   f.DialogResult = DialogResult.OK
               End Sub
    End Function

    ''' <summary>Adds an account through the program's addNewAccount and returns its ID.</summary>
    Public Function AddAccount(ByVal name As String, Optional ByVal com1 As String = "") As Long
        Dim acc As New accountstype
        acc.accountName = name
        acc.com1 = com1
        Return main.addNewAccount(acc)
    End Function

    ''' <summary>
    ''' Walks the drawing from the Current object on, into groups, collecting each text and
    ''' counting the pictures.
    ''' </summary>
    Public Function Walk(ByVal md As BTIS.MetaDraw.MetaDraw, ByVal texts As List(Of String)) As Integer
        Dim pictures As Integer = 0
        Dim last As Integer
        Do
            If md.ObjType = BTIS.MetaDraw.ObjectTypes.Text Then texts.Add(md.Text)
            If md.ObjType = BTIS.MetaDraw.ObjectTypes.Picture Then pictures += 1
            If md.ObjType = BTIS.MetaDraw.ObjectTypes.Group Then
                last = md.Current
                md.ObjOpened = True
                md.ObjMove(5)
                If md.Current <> last Then pictures += Walk(md, texts)
                md.Current = last
                md.ObjOpened = False
            End If
            last = md.Current
            md.ObjMove(0)
        Loop Until md.Current = last
        Return pictures
    End Function

    Public Function CountRows(ByVal sql As String) As Long
        Return CLng(Execute(sql))
    End Function

    Public Function Execute(ByVal sql As String) As Object
        Using con As New SQLiteConnection("Data Source=" & Path.Combine(globals.dataPath, "accman2.db3") & ";")
            con.Open()
            Using cmd As SQLiteCommand = con.CreateCommand()
                cmd.CommandText = sql
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Saves a chart of two blocks, Ann Lee over Bo Ng, joined by an org line and a one-way
    ''' influence line, then opens it as a user does: start-up, selector, Select.
    ''' </summary>
    Public Function OpenChart() As frmOrgChart
        NewDataFolder()
        globals.reg.password = "pw"
        main.saveRegistration()
        globals.activeAccountID = CInt(AddAccount("Acme", "Board"))
        ReDim globals.orec(10)
        globals.orec(0) = Record("block", 1000, 1000, 2510, 1450)
        globals.orec(0).blockID = 1
        globals.orec(0).lastname = "Lee"
        globals.orec(0).firstname = "Ann"
        globals.orec(0).title = "CEO"
        globals.orec(1) = Record("block", 1000, 3000, 2510, 3450)
        globals.orec(1).blockID = 2
        globals.orec(1).lastname = "Ng"
        globals.orec(2) = Record("oline", 1700, 1450, 1700, 3000)
        globals.orec(3) = Record("iline", 1200, 1200, 1200, 3200)
        globals.orec(3).startOrgBlk = 1
        globals.orec(3).endOrgBlk = 2
        globals.orec(3).ilinetype = 1
        globals.objrecs = 4
        main.saveDBS()

        Using d As New Dialogs(Login("pw"))
            StartProgram()
        End Using
        DirectCast(globals.SAMmain.MdiChildren.Single(), frmSelectorNew).cmdSelect.PerformClick()
        Return globals.SAMmain.MdiChildren.OfType(Of frmOrgChart).Single()
    End Function

    Private Function Record(ByVal kind As String, ByVal l As Integer, ByVal t As Integer, ByVal r As Integer, ByVal b As Integer) As chartobjecttype
        Dim o As New chartobjecttype
        o.objtype = kind
        o.accountID = globals.activeAccountID
        o.arecID = -1
        o.l_xs = l
        o.t_ys = t
        o.r_xf = r
        o.b_yf = b
        o.newflag = If(kind = "block", "9", "0")
        o.delflag = "0"
        Return o
    End Function

End Module
