Imports System.Data.SQLite

''' <summary>
''' Gives each test a new, empty data folder holding accman2.db3 made from the shipped schema, as
''' the program's data folder would after its first start.
''' </summary>
Public Module TestData

    ''' <summary>The tests' build folder, which holds SAM.exe and the files it ships.</summary>
    Public ReadOnly BuildFolder As String = Path.GetDirectoryName(GetType(TestData).Assembly.Location)

    Public Function NewDataFolder(Optional ByVal withDatabase As Boolean = True) As String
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

End Module
