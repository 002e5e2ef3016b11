' Starts a Windows Forms program and holds the data access and chart helpers that its forms share.
' Main sets the program and data folders, loads the saved window setup, and runs the main form.
' Each database routine opens its own connection to one SQLite file in the data folder, runs its
' SQL and closes again, copying rows into or out of module-level arrays and records such as
' contactRec, orec, noteCards, accountsX and reg. Save routines read in-memory flags: delflag "9"
' means leave out or delete, and newflag "9" means no stored row exists yet. Failures return False
' or -1 and leave a text in commonMsg; the remaining routines number, count, sort and reorder
' chart objects.
Imports System.IO
Imports System.Data.SQLite
Module main
    <STAThread()> _
    Public Sub Main()
        ' Each DoEvents call processes the window messages already queued for this thread before
        ' any setup work runs.
        System.Windows.Forms.Application.DoEvents()
        System.Windows.Forms.Application.DoEvents()
        System.Windows.Forms.Application.DoEvents()
        System.Windows.Forms.Application.DoEvents()
        System.Windows.Forms.Application.DoEvents()
        System.Windows.Forms.Application.DoEvents()
        Dim sts As Boolean
        ' appPath is the folder ds.txt is read from in loadAccounts; dataPath, set next, holds
        ' both database files.
        appPath = System.Windows.Forms.Application.StartupPath
        ' dataPath is a fixed subfolder of the current user's roaming application-data folder, so
        ' each Windows user gets a separate database.
        dataPath = System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), _
                "Quest Accman")

        ' The folder has to exist before checkDB can copy the default database into it and before
        ' the other routines test for the file there.
        If Not System.IO.Directory.Exists(dataPath) Then
            System.IO.Directory.CreateDirectory(dataPath)
        End If
        ' -1 means no boot account; getSetupData replaces it from environmentSetup, or sets -1
        ' again when the registration table is empty.
        bootaccountID = -1
        ' The result is not checked: when the file is missing or cannot be opened, getSetupData
        ' returns False with commonMsg set, and startup goes on with the boot values set above.
        sts = getSetupData()
        radius = 550
        ' Application.Run blocks until SAMmain closes, and Main ends after that.
        Application.Run(SAMmain)
    End Sub

    ''' <summary>
    ''' Loads the accountRecords row whose arecID equals arecKey into the shared contactRec. It
    ''' returns True once the query has run, even when no row matches, and in that case contactRec
    ''' keeps whatever it held before. It returns False, the default result, only when the file is
    ''' missing or the connection fails, and then commonMsg says which.
    ''' </summary>
    Public Function getAccountRecord(ByVal arecKey As Long) As Boolean
        Dim datName As String
        Dim sts As Boolean
        Dim sql As String
        Dim myCommand As New SQLiteCommand
        Dim mycmd1 As New SQLiteCommand
        Dim myConnection As SQLiteConnection
        Dim myReader As SQLiteDataReader
        Dim st As String
        Cursor.Current = Cursors.WaitCursor

        ' Every routine in the module builds the same path, so the working database is always
        ' accman2.db3 in dataPath.
        datName = System.IO.Path.Combine(dataPath, "accman2.db3")
        If Not System.IO.File.Exists(datName) Then
            commonMsg = "Database was not Found. Contact Support."
            Exit Function
        End If
        myConnection = New SQLiteConnection
        myCommand = New SQLiteCommand
        mycmd1 = New SQLiteCommand
        sts = False
        myConnection.ConnectionString = "Data Source=" & datName & ";"
        Try
            myConnection.Open()
        Catch ex As Exception
            commonMsg = "Exception opening connection to database"
            sts = False
            Exit Function
        End Try
        sql = "SELECT * FROM accountRecords WHERE "
        ' Str puts a leading space before a non-negative number and a minus sign before a negative
        ' one, e.g. Str(42) is " 42" and Str(-1) is "-1"; both forms are valid in the SQL text.
        sql = sql & "arecID = " & Str(arecKey)
        mycmd1 = myConnection.CreateCommand()
        mycmd1.CommandText = sql
        myReader = mycmd1.ExecuteReader()

        ' Each matched row overwrites contactRec, so if more than one row matched, the values of
        ' the last row read would stay.
        Do While myReader.Read
            contactRec.arecID = Convert.ToInt64(myReader("arecID"))
            contactRec.accountID = Convert.ToInt32(myReader("accountID"))
            contactRec.blockID = Convert.ToInt32(myReader("blockID"))
            st = Convert.ToString(myReader("firstName"))
            ' Stored text can hold doubled single quotes; Replace turns each pair back into one,
            ' e.g. "it''s" becomes "it's".
            contactRec.firstname = st.Replace("''", "'")

            st = Convert.ToString(myReader("lastName"))
            contactRec.lastname = st.Replace("''", "'")
            st = Convert.ToString(myReader("title"))
            contactRec.title = st.Replace("''", "'")
            ' The account name is not read from the row; it comes from activeAccountName, so the
            ' caller must set that first.
            contactRec.account = activeAccountName
            contactRec.dSPri = Convert.ToString(myReader("dsPrimary"))
            contactRec.dSBU = Convert.ToString(myReader("dsBackup"))
            contactRec.com1 = Convert.ToInt32(myReader("com1"))
            contactRec.com2 = Convert.ToInt32(myReader("com2"))
            contactRec.com3 = Convert.ToInt32(myReader("com3"))
            contactRec.psword = Convert.ToString(myReader("password"))
            contactRec.phone1 = Convert.ToString(myReader("telephone1"))
            contactRec.phone2 = Convert.ToString(myReader("telephone2"))
            contactRec.email = Convert.ToString(myReader("email"))
            contactRec.addr = Convert.ToString(myReader("address"))
            contactRec.dSData = Convert.ToString(myReader("dsData"))
            ' "0" marks the loaded contact as not flagged for deletion; the save routines look for
            ' "9".
            contactRec.delflag = "0"
        Loop
        mycmd1.Dispose()
        myConnection.Close()

        Cursor.Current = Cursors.Default
        getAccountRecord = True

    End Function

    ''' <summary>
    ''' Returns True when accman2.db3 exists, or when it was missing and accman2default.db3 was
    ''' copied in its place. It returns False only when neither file exists. A copy that fails
    ''' raises the exception from FileCopy to the caller instead of returning False.
    ''' </summary>
    Public Function checkDB() As Boolean
        Dim fileName As String
        Dim defFile As String
        Dim isDbFound As Boolean
        Dim sts As Boolean

        checkDB = False
        isDbFound = False
        sts = False
        fileName = System.IO.Path.Combine(dataPath, "accman2.db3")
        defFile = System.IO.Path.Combine(dataPath, "accman2default.db3")
        If System.IO.File.Exists(fileName) Then
            checkDB = True
            isDbFound = True
        Else
            If System.IO.File.Exists(defFile) Then
                ' The copy leaves the default file in place, so restoreDefaultDB can use it again
                ' later.
                FileCopy(defFile, fileName)
                checkDB = True
            Else
                checkDB = False
            End If
        End If
    End Function
    ''' <summary>
    ''' Replaces the working database with a copy of the default file after two Yes/No
    ''' confirmations. It returns True only after the copy; it returns False when the default file
    ''' is missing or the user answers No to either prompt. The function itself does not end the
    ''' program; the last message only tells the user to restart.
    ''' </summary>
    Public Function restoreDefaultDB() As Boolean
        Dim fileName As String
        Dim defFile As String
        Dim isFileFound As Boolean
        Dim sts As Boolean
        Dim msg As String
        Dim ans As Integer

        restoreDefaultDB = False
        isFileFound = False
        sts = False
        fileName = System.IO.Path.Combine(dataPath, "accman2.db3")
        defFile = System.IO.Path.Combine(dataPath, "accman2default.db3")
        If Not System.IO.File.Exists(defFile) Then
            msg = "The orginal default database was not found.  Unable to restore"
            ' title is a shared module-level variable that is reused as the caption of each
            ' message box, so any later caller sees the last value set here.
            title = "Restore Default DB"
            ans = MsgBox(msg, vbExclamation, title)
            restoreDefaultDB = False
            Exit Function
        End If
        msg = "WARNING: This action will overwrite your current Accounts Management Database.  Proceed?"
        title = "Restore Default DB"
        ' vbDefaultButton2 makes No the default button, so pressing Enter does not confirm the
        ' overwrite.
        ans = MsgBox(msg, vbYesNo Or vbExclamation Or vbDefaultButton2, title)
        If ans = MsgBoxResult.No Then
            restoreDefaultDB = False : Exit Function
        End If
        msg = "After this restoration process, the program will end and you must re-start and re-register.  Proceed?"
        title = "Restore Default DB"
        ans = MsgBox(msg, vbYesNo Or vbExclamation Or vbDefaultButton2, title)
        If ans = MsgBoxResult.No Then
            restoreDefaultDB = False : Exit Function
        End If
        If System.IO.File.Exists(fileName) Then
            ' From here until the copy below finishes, no working database exists; if the program
            ' stopped in between, checkDB would copy the default file again on the next check.
            Kill(fileName)
        End If
        ' These calls process queued window messages, such as repaints left by the closed dialog,
        ' before the file copy blocks the thread.
        System.Windows.Forms.Application.DoEvents()
        System.Windows.Forms.Application.DoEvents()
        System.Windows.Forms.Application.DoEvents()
        System.Windows.Forms.Application.DoEvents()
        FileCopy(defFile, fileName)
        msg = "The default database has been restored.  This program will now shutdown. Please re-start."
        title = "Restore Default DB"
        ans = MsgBox(msg, vbOKOnly + vbInformation, title)
        restoreDefaultDB = True

    End Function

    ''' <summary>
    ''' Writes ctrec to accountRecords. An arecKey of zero or more updates the row with that arecID
    ''' and returns arecKey; a negative arecKey inserts a new row and returns its rowid. It returns
    ''' -1 only when the connection cannot be opened. Numeric fields are placed in the SQL text as
    ''' quoted literals, and the eleven text fields are bound as parameters through
    ''' addContactParams. For example, saveDBS passes -1 for a new block; if SQLite gives the new
    ''' row the rowid 17, then 17 is returned and stored in orec(x).arecID.
    ''' </summary>
    Public Function saveAccountRecord(ByVal arecKey As Long, ByVal ctrec As contactRecType) As Long
        Cursor.Current = Cursors.WaitCursor
        Dim myConnection As New SQLiteConnection
        Dim myCommand As New SQLiteCommand
        Dim rtn As Integer
        Dim sts As Long
        Dim datName As String
        Dim sql As String

        datName = System.IO.Path.Combine(dataPath, "accman2.db3")

        myConnection.ConnectionString = "Data Source=" & datName & ";"
        Try
            myConnection.Open()
        Catch ex As Exception
            commonMsg = "Exception saving registration to database"
            saveAccountRecord = -1
            Exit Function
        End Try
        ' CreateCommand already binds the command to this connection, so the next line sets the
        ' same connection again.
        myCommand = myConnection.CreateCommand
        myCommand.Connection = myConnection
        ' saveDBS always calls with -1, which chooses the insert branch.
        If arecKey >= 0 Then
            ' update
            sql = "UPDATE accountRecords SET blockID = '" & ctrec.blockID & "', firstName = @firstName, " & _
                  "lastName = @lastName, title = @title, dsPrimary = @dsPrimary, dsBackup = @dsBackup, com1 = '" & _
                  ctrec.com1 & "', " & _
                  "com2 = '" & ctrec.com2 & "', com3 = '" & ctrec.com3 & _
                  "'," & _
                  "password = @password, telephone1 = @telephone1, " & _
                  "telephone2 = @telephone2, email = @email, address = @address, " & _
                  "dsData = @dsData, accountID = '" & ctrec.accountID & "'"
            ' For a key of 12 the clause reads "WHERE  arecID = 12", because Str adds a leading
            ' space; the extra spaces do not change the SQL.
            sql = sql & " WHERE  arecID =" & Str(arecKey)

            myCommand.CommandText = sql
            addContactParams(myCommand, ctrec)
            rtn = myCommand.ExecuteNonQuery()
            ' The affected-row count in rtn is not checked, so arecKey is returned even when no
            ' row had that arecID.
            saveAccountRecord = arecKey
        Else
            ' add
            sql = "INSERT INTO accountRecords (blockID, firstName, lastName, title, dsPrimary, dsBackup,"
            sql = sql & "com1, com2, com3, password, telephone1, telephone2, email, address, dsData, "
            sql = sql & "accountID) VALUES ("
            sql = sql & "'" & ctrec.blockID & "', @firstName, @lastName, @title, @dsPrimary, @dsBackup, '" & _
                ctrec.com1 & "', '" & ctrec.com2 & "', '" & ctrec.com3 & "', " & _
                "@password, @telephone1, @telephone2, @email, @address, @dsData, '" & ctrec.accountID & "')"
            myCommand.CommandText = sql
            addContactParams(myCommand, ctrec)
            rtn = myCommand.ExecuteNonQuery()
            ' last_insert_rowid() reports the last insert made on this connection, so it has to
            ' run on the same open connection straight after the INSERT.
            sql = "SELECT last_insert_rowid()"
            ' The INSERT parameters are cleared because the rowid query takes none.
            myCommand.Parameters.Clear()
            myCommand.CommandText = sql
            sts = CLng(myCommand.ExecuteScalar())
            saveAccountRecord = sts
        End If

        myCommand.Dispose()
        myConnection.Close()

        Cursor.Current = Cursors.Default

    End Function

    ''' <summary>
    ''' If(value, "") replaces a Nothing string with an empty string, so every parameter is bound as
    ''' text and never as NULL.
    ''' </summary>
    Private Sub addParam(ByVal cmd As SQLiteCommand, ByVal name As String, ByVal value As String)
        cmd.Parameters.AddWithValue(name, If(value, ""))
    End Sub

    ''' <summary>
    ''' Binds the eleven text parameters that both the UPDATE and the INSERT in saveAccountRecord
    ''' use; each name here must match a placeholder in those SQL strings, or the statement fails
    ''' with an unbound parameter.
    ''' </summary>
    Private Sub addContactParams(ByVal cmd As SQLiteCommand, ByVal ctrec As contactRecType)
        addParam(cmd, "@firstName", ctrec.firstname)
        addParam(cmd, "@lastName", ctrec.lastname)
        addParam(cmd, "@title", ctrec.title)
        addParam(cmd, "@dsPrimary", ctrec.dSPri)
        addParam(cmd, "@dsBackup", ctrec.dSBU)
        addParam(cmd, "@password", ctrec.psword)
        addParam(cmd, "@telephone1", ctrec.phone1)
        addParam(cmd, "@telephone2", ctrec.phone2)
        addParam(cmd, "@email", ctrec.email)
        addParam(cmd, "@address", ctrec.addr)
        addParam(cmd, "@dsData", ctrec.dSData)
    End Sub

    ''' <summary>
    ''' Loads every chartObjects row for activeAccountID into orec and sets objrecs to the number of
    ''' rows read. For each object of type "block" it then looks up the names and title in
    ''' accountRecords by the block's arecID. crecs and objrecs are set to 0 first, so they are also
    ''' 0 after an early exit. The function returns True after a load and also when the account has
    ''' no objects; a missing file or a failed open gives False.
    ''' </summary>
    Public Function getDBS() As Boolean
        Dim datName As String
        Dim sql As String
        Dim myCommand As New SQLiteCommand
        Dim mycmd1 As New SQLiteCommand
        Dim myConnection As SQLiteConnection
        Dim myReader As SQLiteDataReader

        Dim x As Integer
        Dim objcount As Integer
        Dim st As String
        Cursor.Current = Cursors.WaitCursor

        crecs = 0
        objrecs = 0

        datName = System.IO.Path.Combine(dataPath, "accman2.db3")
        If Not System.IO.File.Exists(datName) Then
            commonMsg = "Database was not Found. Contact Support."
            Exit Function
        End If
        myConnection = New SQLiteConnection
        myCommand = New SQLiteCommand
        mycmd1 = New SQLiteCommand
        myConnection.ConnectionString = "Data Source=" & datName & ";"
        Try
            myConnection.Open()
        Catch ex As Exception
            commonMsg = "Exception opening connection to database"
            getDBS = False
            Exit Function
        End Try
        sql = "SELECT COUNT(*) FROM chartObjects WHERE "
        sql = sql & "accountID = " & Str(activeAccountID)
        myCommand.CommandText = sql
        myCommand.Connection = myConnection
        ' COUNT(*) comes back as an Object holding a 64-bit integer, which is converted implicitly
        ' to Integer here.
        objcount = myCommand.ExecuteScalar()
        myCommand.Dispose()

        ' With no objects the array orec is not resized, so it keeps its earlier contents, but
        ' objrecs stays 0 and no later loop reads those entries.
        If objcount < 1 Then
            myConnection.Close()
            getDBS = True : Exit Function
        End If
        ' ReDim orec(objcount) makes slots 0..objcount, one more than there are rows; e.g. 5 rows
        ' give orec(0..5). The spare slot at index objrecs is the one getchartobjrec hands out
        ' next.
        ReDim orec(objcount)

        sql = "SELECT * FROM chartObjects WHERE "
        sql = sql & "accountID = " & Str(activeAccountID)

        mycmd1 = myConnection.CreateCommand()
        mycmd1.CommandText = sql
        myReader = mycmd1.ExecuteReader()
        x = 0
        Do While myReader.Read

            orec(x).accountID = Convert.ToInt32(myReader("accountID"))
            orec(x).arecID = Convert.ToInt64(myReader("arecID"))
            orec(x).objtype = Convert.ToString(myReader("objtype"))
            orec(x).monumber = Convert.ToInt32(myReader("monumber"))
            orec(x).l_xs = Convert.ToInt32(myReader("lxs"))
            orec(x).t_ys = Convert.ToInt32(myReader("tys"))
            orec(x).r_xf = Convert.ToInt32(myReader("rxf"))
            orec(x).b_yf = Convert.ToInt32(myReader("byf"))
            orec(x).blockID = Convert.ToInt32(myReader("blockID"))
            orec(x).startOrgBlk = Convert.ToInt32(myReader("startOrgBlk"))
            orec(x).endOrgBlk = Convert.ToInt32(myReader("endOrgBlk"))
            orec(x).ilinetype = Convert.ToInt32(myReader("ilineType"))
            orec(x).dsPri = Convert.ToString(myReader("dsPrimary"))
            orec(x).dsBU = Convert.ToString(myReader("dsBackup"))
            orec(x).dsPtype = Convert.ToString(myReader("dsPtype"))
            orec(x).dsStype = Convert.ToString(myReader("dsStype"))

            orec(x).aobjnum1 = Convert.ToInt32(myReader("aobjnum1"))
            orec(x).aobjnum2 = Convert.ToInt32(myReader("aobjnum2"))
            orec(x).aobjnum3 = Convert.ToInt32(myReader("aobjnum3"))
            orec(x).aobjnum4 = Convert.ToInt32(myReader("aobjnum4"))

            orec(x).pcmidX = Convert.ToInt32(myReader("pcmidX"))

            orec(x).pcmidY = Convert.ToInt32(myReader("pcmidY"))
            orec(x).label = Convert.ToString(myReader("label"))


            ' get com db values
            orec(x).com1 = Val(Convert.ToString(myReader("com1")))
            orec(x).com2 = Val(Convert.ToString(myReader("com2")))
            orec(x).com3 = Val(Convert.ToString(myReader("com3")))

            ' Both flags start as "0" for loaded objects; saveDBS treats "9" in delflag as delete
            ' and "9" in newflag as not yet stored.
            orec(x).delflag = "0"
            orec(x).newflag = "0"
            ' Names start empty for every object; only block objects get them filled in the loop
            ' below.
            orec(x).firstname = ""
            orec(x).lastname = ""
            orec(x).title = ""

            x = x + 1


        Loop
        ' The reader is closed before the per-block lookups below reuse myReader and mycmd1 on the
        ' same connection.
        myReader.Close()
        ' objrecs is taken from the rows actually read, not from the earlier COUNT.
        objrecs = x

        '     define contact name
        For x = 0 To objrecs - 1
            ' if an object is a block, then search to get a contact record
            If orec(x).objtype = "block" Then
                ' These texts stay on the block when no accountRecords row has its arecID, so a
                ' block whose contact row is missing shows them.
                orec(x).firstname = "Not"
                orec(x).lastname = "FOund"
                orec(x).title = "Error Occurred"

                sql = "SELECT * FROM accountRecords WHERE "
                ' Each block costs one extra query; with n blocks, getDBS runs n + 2 statements in
                ' total.
                sql = sql & "arecID = " & Str(orec(x).arecID)
                mycmd1 = myConnection.CreateCommand()
                mycmd1.CommandText = sql
                myReader = mycmd1.ExecuteReader()
                Do While myReader.Read
                    st = Convert.ToString(myReader("firstName"))
                    orec(x).firstname = st.Replace("''", "'")
                    st = Convert.ToString(myReader("lastName"))
                    orec(x).lastname = st.Replace("''", "'")
                    st = Convert.ToString(myReader("title"))
                    orec(x).title = st.Replace("''", "'")
                Loop
                myReader.Close()

            End If
        Next x

        mycmd1.Dispose()
        myConnection.Close()
        getDBS = True
    End Function

    ''' <summary>
    ''' Loads the note cards stored under both arecID acRec and accountID acID into noteCards and
    ''' sets ncRecs. When no rows match, it returns True without resizing noteCards or setting
    ''' ncRecs, so both keep the values from the previous call. A missing file or a failed open
    ''' gives False with commonMsg set.
    ''' </summary>
    Public Function getNoteCards(ByVal acRec As Integer, ByVal acID As Integer) As Boolean

        Dim datName As String
        Dim sql As String
        Dim myCommand As New SQLiteCommand
        Dim mycmd1 As New SQLiteCommand
        Dim myConnection As SQLiteConnection
        Dim myReader As SQLiteDataReader
        Cursor.Current = Cursors.WaitCursor
        getNoteCards = False

        datName = System.IO.Path.Combine(dataPath, "accman2.db3")
        If Not System.IO.File.Exists(datName) Then
            commonMsg = "Database was not Found. Contact Support."
            Cursor.Current = Cursors.Default
            Exit Function
        End If
        myConnection = New SQLiteConnection
        myCommand = New SQLiteCommand
        mycmd1 = New SQLiteCommand
        myConnection.ConnectionString = "Data Source=" & datName & ";"
        Try
            myConnection.Open()
        Catch ex As Exception
            commonMsg = "Exception opening connection to database"
            getNoteCards = False
            Cursor.Current = Cursors.Default
            Exit Function
        End Try
        Dim x As Integer
        Dim labelIndex As Integer

        sql = "SELECT COUNT(*) FROM noteCards WHERE " & "arecID = " & Str(acRec) & " AND accountID = " & Str(acID) & ";"
        myCommand.CommandText = sql
        myCommand.Connection = myConnection
        labelIndex = myCommand.ExecuteScalar()
        myCommand.Dispose()

        If labelIndex < 1 Then
            myConnection.Close()
            getNoteCards = True
            Cursor.Current = Cursors.Default
            Exit Function
        End If
        ' The array always gets 51 slots (0..50), whatever the count is.
        ReDim noteCards(50)

        sql = "SELECT * FROM noteCards WHERE " & "arecID = " & Str(acRec) & " AND accountID = " & Str(acID) & ";"
        mycmd1 = myConnection.CreateCommand()
        mycmd1.CommandText = sql
        myReader = mycmd1.ExecuteReader()
        x = 0
        Dim tt As String
        Dim nc As String
        Dim et As String
        Do While myReader.Read
            noteCards(x).arecID = Convert.ToInt32(myReader("arecID"))
            noteCards(x).accountID = Convert.ToInt32(myReader("accountID"))
            et = Convert.ToString(myReader("accountName"))
            noteCards(x).accountName = et
            tt = Convert.ToString(myReader("cardTitle"))
            nc = Convert.ToString(myReader("note"))
            noteCards(x).title = tt.Replace("''", "'")
            noteCards(x).content = nc.Replace("''", "'")

            noteCards(x).delflag = "0"
            noteCards(x).newflag = "0"
            ' x stops at 30: rows one to thirty fill slots 0..29, and every later row overwrites
            ' slot 30. With 35 matching rows, slots 0..29 hold the first thirty, slot 30 holds the
            ' 35th, and ncRecs is 30, so slot 30 is not counted.
            If x < 30 Then x = x + 1
        Loop
        ncRecs = x

        mycmd1.Dispose()
        myConnection.Close()
        getNoteCards = True
        Cursor.Current = Cursors.Default

    End Function

    ''' <summary>
    ''' Replaces all stored note cards for the pair acRec/acID. It first deletes them all, then
    ''' inserts noteCards(0..ncRecs-1) except those with delflag "9". Each inserted row takes its
    ''' arecID and accountID from the card itself, not from the arguments, so cards must carry the
    ''' same ids as acRec and acID or they are stored under another contact. There is no
    ''' transaction, so each statement is committed on its own.
    ''' </summary>
    Public Function saveNoteCards(ByVal acRec As Integer, ByVal acID As Integer) As Boolean
        Dim datName As String
        Dim sql As String
        Dim myCommand As New SQLiteCommand
        Dim mycmd1 As New SQLiteCommand
        Dim myConnection As SQLiteConnection
        Dim x As Integer
        Dim rtn As Integer
        Cursor.Current = Cursors.WaitCursor
        saveNoteCards = False    ' initialize to failure

        datName = System.IO.Path.Combine(dataPath, "accman2.db3")
        myConnection = New SQLiteConnection
        mycmd1 = New SQLiteCommand
        myConnection.ConnectionString = "Data Source=" & datName & ";"
        Try
            myConnection.Open()
        Catch ex As Exception
            commonMsg = "Exception opening the database while saving notecards"
            saveNoteCards = False
            Cursor.Current = Cursors.Default
            Exit Function
        End Try
        mycmd1 = myConnection.CreateCommand()
        mycmd1.Connection = myConnection
        ' delete existing
        sql = "DELETE FROM noteCards WHERE "
        sql = sql & "arecID = " & Str(acRec) & " AND accountID = " & Str(acID) & ";"

        mycmd1.CommandText = sql
        ' All rows are deleted before any insert, so cards removed from the in-memory list are
        ' gone from the table after the save.
        mycmd1.ExecuteNonQuery()
        ' read the current list and write the database records
        For x = 0 To (ncRecs - 1)
            If noteCards(x).delflag <> "9" Then       ' don't save if marked for delete
                sql = "INSERT INTO noteCards (arecID, cardTitle, note, accountID, accountName) VALUES ("
                sql = sql & "'" & noteCards(x).arecID & "', @cardTitle, @note, '" & _
                      noteCards(x).accountID & "', @accountName);"

                mycmd1.CommandText = sql
                ' The command is reused for each card, so its parameters are cleared first;
                ' otherwise AddWithValue would add a second set with the same names.
                mycmd1.Parameters.Clear()
                addParam(mycmd1, "@cardTitle", noteCards(x).title)
                addParam(mycmd1, "@note", noteCards(x).content)
                addParam(mycmd1, "@accountName", noteCards(x).accountName)
                rtn = mycmd1.ExecuteNonQuery()


            End If
        Next
        mycmd1.Dispose()
        myConnection.Close()
        saveNoteCards = True
        Cursor.Current = Cursors.Default
    End Function

    ''' <summary>
    ''' Deletes the note cards, contact rows and chart objects stored for account acID, in that
    ''' order. The row in the accounts table is not deleted here; updateAccounts deletes it when the
    ''' entry has status "DEL". It returns False only when the connection cannot be opened.
    ''' </summary>
    Public Function deleteAccountRecords(ByVal acID As Integer) As Boolean
        Dim datName As String
        deleteAccountRecords = False
        Dim sql As String
        Cursor.Current = Cursors.WaitCursor

        Dim myConnection As New SQLiteConnection
        Dim myCommand As New SQLiteCommand
        datName = System.IO.Path.Combine(dataPath, "accman2.db3")
        myConnection.ConnectionString = "Data Source=" & datName & ";"
        Try
            myConnection.Open()
        Catch ex As Exception
            commonMsg = "Exception opening the database while deleting notecards"
            deleteAccountRecords = False
            Cursor.Current = Cursors.Default
            Exit Function
        End Try
        myCommand = myConnection.CreateCommand()
        myCommand.Connection = myConnection
        ' delete note cards
        sql = "DELETE FROM noteCards WHERE "
        sql = sql & "accountID = " & Str(acID) & ";"
        myCommand.CommandText = sql
        myCommand.ExecuteNonQuery()
        sql = "DELETE FROM accountRecords WHERE "
        sql = sql & "accountID = " & Str(acID) & ";"
        myCommand.CommandText = sql
        myCommand.ExecuteNonQuery()
        ' delete org objects

        sql = "DELETE FROM chartObjects WHERE "
        sql = sql & "accountID = " & Str(acID) & ";"
        myCommand.CommandText = sql
        myCommand.ExecuteNonQuery()

        myCommand.Dispose()
        myConnection.Close()
        deleteAccountRecords = True


    End Function


    ''' <summary>
    ''' Shows an OK-only information box and sets the shared title variable as its caption.
    ''' </summary>
    Private Sub displaybut()
        Dim msg As String
        Dim ans As Integer
        msg = "Org chart data was not found.  This is normal for new installations." & vbCrLf
        msg = msg & "Click the 'Edit Org Chart' button to start constructing an Org chart."
        title = "SSM File Open"
        ans = MsgBox(msg, MsgBoxStyle.OkOnly Or vbInformation, title)
    End Sub
    ''' <summary>
    ''' Centers the form on the full bounds of the primary screen. The division returns a Double,
    ''' which is rounded to whole pixels with ties going to the even number: on a 1080-pixel-high
    ''' screen, a 601-pixel form gives 239.5, so Top is 240.
    ''' </summary>
    Public Sub CenterForm(ByRef x As Form)

        x.Top = (Screen.PrimaryScreen.Bounds.Height - x.Height) / 2
        x.Left = (Screen.PrimaryScreen.Bounds.Width - x.Width) / 2
    End Sub

    ''' <summary>
    ''' Saves the chart held in orec(0..objrecs-1) for activeAccountID in two passes. The first pass
    ''' handles only blocks: flagged deletions remove the block's accountRecords row, and new blocks
    ''' get a fresh contact row through saveAccountRecord, whose rowid goes back into
    ''' orec(x).arecID. The second pass deletes all of the account's chartObjects rows and inserts
    ''' every object not flagged for deletion. The passes must run in this order so that the
    ''' inserted objects carry the new arecIDs. The result is False on a failed open or a failed
    ''' contact insert.
    ''' </summary>
    Public Function saveDBS() As Boolean
        Dim datName As String
        Dim sql As String
        Dim myCommand As New SQLiteCommand
        Dim myConnection As SQLiteConnection
        Dim contact As New contactRecType
        Dim cnt As Long
        Dim x As Integer
        Dim rtn As Integer
        Dim msg As String
        Dim ans As Integer


        Cursor.Current = Cursors.WaitCursor
        datName = System.IO.Path.Combine(dataPath, "accman2.db3")
        myConnection = New SQLiteConnection
        myCommand = New SQLiteCommand
        myConnection.ConnectionString = "Data Source=" & datName & ";"
        Try
            myConnection.Open()
        Catch ex As Exception
            commonMsg = "Exception opening the database while saving"
            saveDBS = False
            Exit Function
        End Try
        myCommand = myConnection.CreateCommand()
        myCommand.Connection = myConnection

        ' add/update account records

        For x = 0 To (objrecs - 1)    ' not including x = to objrecs
            If orec(x).objtype = "block" Then
                ' block
                If orec(x).delflag = "9" Then   ' delete block
                    ' A negative arecID means the block never got a contact row, so there is
                    ' nothing to delete.
                    If orec(x).arecID >= 0 Then ' We have something to delete

                        myCommand.CommandText = "DELETE FROM accountRecords WHERE arecID = '" & _
                                                orec(x).arecID & "';"
                        myCommand.ExecuteNonQuery()
                    End If
                    ' A block that is both new and deleted gets newflag cleared here, so the test
                    ' below does not create a contact row for it.
                    orec(x).newflag = "0"   ' in case block was orginally new, remember block not new
                End If
                ' newflag "9" marks blocks that have no accountRecords row yet; the contact is
                ' built from the block's names and title, with empty or zero values for the other
                ' fields.
                If orec(x).newflag = "9" Then ' block is either new or was never saved
                    '     block is new so account record is new
                    contact.accountID = orec(x).accountID
                    contact.blockID = orec(x).blockID
                    contact.firstname = orec(x).firstname
                    contact.lastname = orec(x).lastname
                    contact.title = orec(x).title
                    contact.account = activeAccountName
                    contact.dSPri = ""
                    contact.dSBU = ""
                    contact.com1 = 0
                    contact.com2 = 0
                    contact.com3 = 0
                    contact.psword = ""
                    contact.phone1 = ""
                    contact.phone2 = ""
                    contact.email = ""
                    contact.addr = ""
                    contact.delflag = "0"
                    ' saveAccountRecord opens a second connection to the same file while this one
                    ' stays open, and -1 asks it to insert a new row.
                    cnt = saveAccountRecord(-1, contact)
                    ' A negative result only occurs when saveAccountRecord could not open its
                    ' connection; contact rows already inserted for earlier blocks stay in the
                    ' table.
                    If cnt < 0 Then
                        msg = "New Contact record for account " & activeAccountID & _
                              "wasn't saved. Error."
                        title = "Database Error"
                        ans = MsgBox(msg, MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, title)
                        myConnection.Close()
                        saveDBS = False : Exit Function
                    Else
                        orec(x).arecID = cnt
                        orec(x).newflag = "0"   ' reset the flag to not new

                    End If
                End If
            End If
        Next x

        ' Every chartObjects row of the active account is removed, so after the loop below the
        ' table holds exactly the objects in orec that are not flagged for deletion.
        myCommand.CommandText = "DELETE FROM chartObjects WHERE accountID = '" & activeAccountID & "';"
        myCommand.ExecuteNonQuery()
        ' now add the current account object records
        For x = 0 To (objrecs - 1)    ' not including x = to objrecs
            If orec(x).delflag <> "9" Then       ' don't save if marked for delete
                sql = "INSERT INTO chartObjects (blockID, objtype, monumber, lxs, tys, rxf, byf, " & _
                    "startOrgBlk, endOrgBlk, ilineType, dsPtype, dsStype, " & _
                    "aobjnum1, aobjnum2, aobjnum3, aobjnum4, pcmidX, pcmidY, " & _
                    "label, accountID, arecID, dsPrimary, dsBackup, com1, com2, com3) VALUES ("
                ' Numbers are placed in the SQL text as quoted literals, while the six text fields
                ' go through parameters, which keeps quotes inside labels or type texts from
                ' breaking the statement.
                sql = sql & "'" & orec(x).blockID & "', @objtype, '" & orec(x).monumber & "', '" & _
                    orec(x).l_xs & "', '" & orec(x).t_ys & "', '" & _
                    orec(x).r_xf & "', '" & orec(x).b_yf & "', '" & _
                    orec(x).startOrgBlk & "', '" & orec(x).endOrgBlk & "', '" & _
                    orec(x).ilinetype & "', @dsPtype, @dsStype, '" & _
                    orec(x).aobjnum1 & "', '" & orec(x).aobjnum2 & "', '" & orec(x).aobjnum3 & "', '" & _
                    orec(x).aobjnum4 & "', '" & orec(x).pcmidX & "', '" & orec(x).pcmidY & "', " & _
                    "@label, '" & orec(x).accountID & "', '" & orec(x).arecID & "', " & _
                    "@dsPrimary, @dsBackup, '" & orec(x).com1 & "', '" & _
                    orec(x).com2 & "', '" & orec(x).com3 & "')"

                myCommand.CommandText = sql
                ' The command is shared across the loop, so the previous object's parameters are
                ' cleared before the next six are bound.
                myCommand.Parameters.Clear()
                addParam(myCommand, "@objtype", orec(x).objtype)
                addParam(myCommand, "@dsPtype", orec(x).dsPtype)
                addParam(myCommand, "@dsStype", orec(x).dsStype)
                addParam(myCommand, "@label", orec(x).label)
                addParam(myCommand, "@dsPrimary", orec(x).dsPri)
                addParam(myCommand, "@dsBackup", orec(x).dsBU)
                rtn = myCommand.ExecuteNonQuery()

            End If
            ' newflag is cleared for every object, including skipped ones, so a second save does
            ' not insert their contacts again.
            orec(x).newflag = "0"
        Next x

        myCommand.Dispose()
        myConnection.Close()
        saveDBS = True
        Cursor.Current = Cursors.Default
    End Function

    ''' <summary>
    ''' Returns the smallest block number from 1 up that no "block" object in orec(0..objrecs-1)
    ''' uses; e.g. with blocks 1, 2 and 4 it returns 3. If every number up to and including 30000 is
    ''' taken, it returns 0.
    ''' </summary>
    Public Function getobjnum() As Short
        Dim nextblk As Short
        Dim xtblk As Short
        Dim r As Short
        nextblk = 0
        Do While (1)
            nextblk = nextblk + 1
            xtblk = 0

            For r = 0 To (objrecs - 1)
                If orec(r).objtype = "block" Then
                    ' xtblk is a Short, so assigning True stores -1; Not -1 is 0 and Not 0 is -1,
                    ' so the test below returns only when no block matched.
                    If nextblk = orec(r).blockID Then xtblk = True : Exit For
                End If
            Next r
            If Not xtblk Then Return nextblk
            ' The limit is checked after a taken number, so 30000 itself can still be returned
            ' when it is free.
            If nextblk >= 30000 Then
                Return 0
            End If
        Loop

    End Function
    ''' <summary>
    ''' Hands out the current crecs value as the next index and advances the count; no array is
    ''' resized here.
    ''' </summary>
    Public Function getaccountrec() As Short

        getaccountrec = crecs
        crecs = crecs + 1      ' ready for next.
    End Function

    ''' <summary>
    ''' Returns index objrecs for a new chart object, then raises objrecs and resizes orec with
    ''' Preserve so that one spare slot stays beyond the last used one. For example, with objrecs 5
    ''' it returns 5, sets objrecs to 6 and resizes orec to 0..6. The returned slot keeps whatever
    ''' values it already had.
    ''' </summary>
    Public Function getchartobjrec() As Short
        getchartobjrec = objrecs

        objrecs = objrecs + 1      ' ready for next.  Does not initialize.
        ReDim Preserve orec(objrecs)
    End Function

    ''' <summary>
    ''' Shows a print error box that includes Err.Number, then clears Err so that later code does
    ''' not see the same error; with no error set, the text shows " 0".
    ''' </summary>
    Public Sub printchart(ByRef chartType As String)
        Dim msg As String
        Dim ans As Short

        msg = "An error occurred while printing your chart.  Please "
        msg = msg & "check your printer or your printer driver and try again (err=" & Str(Err.Number) & ")."

        ans = MsgBox(msg, MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "SSM Chart Print")

        Err.Clear()


    End Sub


    ''' <summary>
    ''' True as soon as any object in orec(0..objrecs-1) has both pcmidX and pcmidY above zero;
    ''' False when none has, or when objrecs is 0.
    ''' </summary>
    Public Function PCMade() As Boolean
        Dim r As Short
        PCMade = False

        For r = 0 To objrecs - 1
            If orec(r).pcmidX > 0 And orec(r).pcmidY > 0 Then PCMade = True : Exit Function
        Next r


    End Function

    ' I'm using a connection array to determine the connection order.  Actually, connectcount
    '   holds the pointers to orec(), the datastructure.

    Public Sub connectsort()
        ' Sorts connectcount(0..crecs-1) by connections, largest first, with a shrinking-gap
        ' exchange sort. The gap starts at crecs \ 2 and halves until it reaches 0. For each gap,
        ' passes compare item i with item i+gap, and each pass only goes as far as the last swap
        ' of the pass before. For crecs = 5 the first gap is 2, comparing pairs (0,2), (1,3) and
        ' (2,4); then gap 1 runs over 0..3. With crecs below 2 the gap starts at 0 and nothing
        ' moves.
        Dim temp As connectcounttype
        Dim gap As Short
        Dim nxtItm As Short
        Dim bnd As Short
        Dim lastItm As Short
        Dim i As Short

        ' go through all items
        ' sort by gap
        lastItm = crecs - 1
        gap = crecs \ 2
        Do While gap > 0
            bnd = lastItm - gap
            Do ' until bnd<= 0
                nxtItm = 0
                For i = 0 To bnd
                    ' Swapping when the left count is smaller moves larger counts toward index 0,
                    ' which gives the descending order.
                    If connectcount(i).connections < connectcount(i + gap).connections Then     ' if to large then
                        temp = connectcount(i)
                        connectcount(i) = connectcount(i + gap)
                        connectcount(i + gap) = temp
                        nxtItm = i
                    End If
                Next i
                ' Items after the last swap position are already in order for this gap, so the
                ' next pass stops there.
                bnd = nxtItm
            Loop Until nxtItm <= 0   ' end while not done
            gap = gap \ 2
        Loop   ' end while gap > 0
    End Sub

    ''' <summary>
    ''' Reorders cg(1..cgitems) using the hub lists. It first collects pairs: a chain item that is a
    ''' hub, and each entry of that hub's dC list that also occurs in the chain. For each pair it
    ''' then swaps the listed entry into the slot above the hub item, or below it if the slot above
    ''' is locked, and marks that slot locked so later moves leave it alone. The result is written
    ''' back into cg(1..cgitems).
    ''' </summary>
    Public Sub OptimizeVGroup(ByVal cgitems As Short)
        ' cgitems = number of items in chain

        Dim cgtemp(cgitems + 2) As cgtype
        ' cgtemp has slots 0..cgitems+2; slot 0 and the slots after cgitems keep blid 0, so the
        ' r-1 and r+1 lookups at the ends of the chain stay inside the array.
        Dim dctmp As cgtype
        Dim numdc As Short
        ' dc starts with slots 0..1 and grows by one for each pair found; entries 1..numdc are
        ' used and slot 0 is not.
        Dim dc(1) As dctype
        Dim r As Short, x As Short
        Dim C As Short, y As Short
        Dim dcit As Short, valid As Boolean, notfound As Boolean
        Dim ccrls As Short
        numdc = 0

        ' init temp array
        For r = 1 To cgitems
            cgtemp(r).blid = cg(r)
        Next r
        ' init locked
        For r = 0 To cgitems + 2
            cgtemp(r).locked = 0
        Next r

        '       set up decision maker array

        For r = 1 To cgitems   ' search all chain items thru contact
            valid = 0
            '     check if the item is a hub
            For x = 1 To hubs
                If cgtemp(r).blid = hub(x).hubBlockID Then
                    valid = 1 : Exit For
                End If
            Next x

            If valid Then       ' dcmaker, search this hubs items
                ' Every chain position is compared with every dC entry of the hub, so an entry
                ' that appears twice in the chain or in the list adds more than one pair.
                For ccrls = 1 To cgitems
                    ' getting down increasinglevel hiers
                    For dcit = 1 To hub(x).items
                        If cgtemp(ccrls).blid = hub(x).dC(dcit) Then    ' a decision maker
                            numdc = numdc + 1
                            ReDim Preserve dc(numdc)
                            dc(numdc).blid = cgtemp(r).blid     ' dc pointer
                            dc(numdc).nxt_to_blid = hub(x).dC(dcit) ' the decision maker
                        End If
                    Next dcit       ' for each hubs dc item
                Next ccrls   ' for each credentials item
            End If
        Next r'  for all chain items
        '   rearrange decision maker 
        '       is the dc maker directly under the decision maker?
        '           no 
        '       is the decision maker in the chain?
        '           no, move on to next dc maker
        '           yes, move dcmaker below decision maker (unless decision maker is locked).
        '       make the decision maker locked
        '           end of credentials chain, move dc maker under decision maker unless there

        For x = 1 To numdc
            valid = 0
            For r = 1 To cgitems
                If dc(x).blid = cgtemp(r).blid Then valid = 1 : Exit For
            Next r      ' cgtemp(r).blid is the dc maker
            If valid Then
                ' The Or makes this branch run unless the slot above and the slot below both hold
                ' nxt_to_blid.
                If cgtemp((r) - 1).blid <> dc(x).nxt_to_blid Or cgtemp((r) + 1).blid <> dc(x).nxt_to_blid Then
                    '     the dc is not directly under the problem
                    ' find the decison maker in the chain
                    notfound = 1
                    ' C becomes the first chain position holding nxt_to_blid that passes the lock
                    ' test.
                    For C = 1 To cgitems
                        If dc(x).nxt_to_blid = cgtemp(C).blid And Not cgtemp(C).locked Then
                            ' C is where the dec maker is and is to be moved to where DM is
                            notfound = 0 : Exit For
                        End If
                    Next C
                    If notfound = 0 Then      'found the dmaer in the chain, move it down
                        ' The preferred target is the slot above the hub item; whatever was there
                        ' moves to position C.
                        If cgtemp(r - 1).locked = 0 Then      ' then move it to where dmaker is
                            dctmp = cgtemp(r - 1)
                            cgtemp(r - 1) = cgtemp(C)
                            cgtemp(C) = dctmp
                            cgtemp(r - 1).locked = 1
                            ' With the hub item at r = 1, the entry was swapped into slot 0, which
                            ' is not written back. The shift moves slots 0..C-1 down by one place,
                            ' so it re-enters the chain. Example: chain H, B, D with hub H and
                            ' listed entry D at C = 3. After the swap, slot 0 holds D and slot 3
                            ' holds 0; after the shift, the chain is D, H, B.
                            If r = 1 Then       ' then remove dupicate starting with dmaker
                                For y = C - 1 To 0 Step -1  ' shift everyone up
                                    cgtemp(y + 1) = cgtemp(y)
                                Next y
                                cgtemp(0).blid = 0
                                cgtemp(0).locked = 0
                            End If
                        ElseIf cgtemp(r + 1).locked = 0 Then    ' try going under dmaker
                            dctmp = cgtemp(r + 1)
                            cgtemp(r + 1) = cgtemp(C)
                            cgtemp(C) = dctmp
                            cgtemp(r + 1).locked = 1
                            ' With the hub item last in the chain, the entry landed in slot
                            ' cgitems+1; shifting slots C+1..r+1 up by one brings it back to
                            ' position cgitems and closes the gap left at C.
                            If r = cgitems Then       ' then remove dupicate starting with dmaker

                                For y = C + 1 To r + 1
                                    cgtemp(y - 1) = cgtemp(y)
                                Next y

                                cgtemp(r + 1).blid = 0
                                cgtemp(r + 1).locked = 0
                            End If

                        End If
                    End If

                End If
            End If
        Next x
        ' new chain is in cgtemp
        For r = 1 To cgitems
            cg(r) = cgtemp(r).blid
        Next r

    End Sub
    ''' <summary>
    ''' Moves cgt(k+1..j+1) one slot lower, overwriting cgt(k), then clears slot j+1; it is the same
    ''' shift that OptimizeVGroup runs inline on cgtemp for the last chain position.
    ''' </summary>
    Private Sub downshift(ByVal k As Short, ByVal j As Short)

        Dim y As Short
        For y = k + 1 To j + 1
            cgt(y - 1) = cgt(y)
        Next y

        cgt(j + 1).blid = 0
        cgt(j + 1).locked = 0


    End Sub
    ''' <summary>
    ''' Moves cgt(0..k-1) one slot higher, overwriting cgt(k), then clears slot 0; it is the same
    ''' shift that OptimizeVGroup runs inline when the hub item is first in the chain.
    ''' </summary>
    Private Sub upshift(ByVal k As Short)

        Dim y As Short
        For y = k - 1 To 0 Step -1
            cgt(y + 1) = cgt(y)
        Next y
        cgt(0).blid = 0
        cgt(0).locked = 0


    End Sub
    ' 1. count number of unique new items under the current items.
    ' 2. create next array of unique items
    ' 3. return number of unique items, which will be the new items value
    '    the new array will be passed to the connect sort module.
    Public Function CountNextCol(ByRef list() As Short, ByRef items As Short) As Short

        ' Counts the block IDs reached one step down from list(1..items) through hub dC lists,
        ' leaving out IDs already in BUList(1..BUcount) and repeats. Example: BUList holds 5, list
        ' holds 5, and hub 5 lists 7, 8, 7, 5; then 7 and 8 are added, the second 7 and the 5 are
        ' skipped, and 2 is returned. The collected IDs stay in the local myitems, so only their
        ' count leaves the function.
        Dim i As Short
        Dim x As Short
        Dim j As Short
        Dim stop_at As Short
        Dim k As Short
        Dim next_blid As Short
        Dim itm_added As Short
        Dim valid As Boolean
        Dim dupe As Boolean
        Dim r As Integer
        ' myitems has slots 0..32 and is filled from slot 1, so BUcount plus the added IDs must
        ' stay at or below 32, or the next write is out of range.
        Dim myitems(32) As Short

        valid = 0
        For r = 1 To BUcount
            myitems(r) = BUList(r)
        Next r
        stop_at = BUcount

        itm_added = 0
        For i = 1 To items     ' get each item in the current column (list)

            ' is the item a hub
            valid = 0
            For x = 1 To hubs      ' get each hub
                ' A list entry that is not a hub has nothing below it and adds no IDs.
                If list(i) = hub(x).hubBlockID Then valid = 1 : Exit For
            Next x
            If valid Then
                ' get each items below.. 
                For j = 1 To hub(x).items
                    ' check for dupes
                    next_blid = hub(x).dC(j)
                    dupe = 0
                    ' stop_at grows as IDs are added, so each new ID is checked against BUList and
                    ' against every ID added before it.
                    For k = 1 To stop_at
                        If next_blid = myitems(k) Then
                            dupe = 1 : Exit For
                        End If
                    Next k
                    If Not dupe Then
                        itm_added = itm_added + 1 : stop_at = stop_at + 1
                        myitems(stop_at) = next_blid
                    End If
                Next j
            End If
        Next i
        Return itm_added

    End Function


    ''' <summary>
    ''' True only when Dir$ finds an existing normal file for both accfile and objfile; Dir$ returns
    ''' an empty string for no match, so if either is missing, the result stays False.
    ''' </summary>
    Public Function AccFileChecker() As Boolean
        Dim fname As String
        Dim fname1 As String

        AccFileChecker = False

        fname = Dir$(accfile, FileAttribute.Normal)
        fname1 = Dir$(objfile, FileAttribute.Normal)
        If Len(fname) = 0 Or Len(fname1) = 0 Then
            ' org file does not exist
        Else
            AccFileChecker = True

        End If
    End Function
    ''' <summary>
    ''' Turns every Chr(0) into a space and returns the trimmed text, e.g. "ab" followed by two
    ''' Chr(0) gives "ab". x is passed ByRef and changed by the Mid$ statement, so the caller's
    ''' string also ends up with spaces in place of the null characters.
    ''' </summary>
    Public Function trimz(ByRef x As String) As String
        Dim ln As Short
        Dim i As Short
        ln = Len(x)
        For i = 1 To ln
            If Mid$(x, i, 1) = Chr(0) Then Mid$(x, i, 1) = " "
        Next i

        Return Trim(x)
    End Function
    ''' <summary>
    ''' Builds the help text by concatenation, with two vbCrLf pairs between headings and
    ''' paragraphs.
    ''' </summary>
    Public Function mainhelp() As String
        Dim x As String
        x = "Strategic Sales Manager Main Help"
        x = x & vbCrLf & vbCrLf
        x = x & "Introduction"
        x = x & vbCrLf & vbCrLf
        x = x & "SSM is an account management tool that uses the Organization Chart "
        x = x & "as the centerpiece for organizing your account sales plan.  To begin "
        x = x & "using SAM you must first create an organization chart adding "
        x = x & "Organization blocks and tying them together with Org lines.  "
        x = x & "SAM provides the tools to allow you to easily develop and maintain "
        x = x & "this chart."
        x = x & vbCrLf & vbCrLf
        x = x & "Getting Started"
        x = x & vbCrLf & vbCrLf
        x = x & "Develop an org chart by adding blocks, filling in the required information "
        x = x & "and connecting the blocks with org lines.  If you are familiar with concepts of "
        x = x & "influence lines then you can draw influence lines as needed.  "
        x = x & vbCrLf & vbCrLf
        x = x & "Org blocks, org lines, and influence lines are drawn by clicking the related button "
        x = x & "at the top of the org chart, and then using the mouse to position the object.  "
        x = x & "You can edit the org chart at any time, so you don't have to complete it on your first attempt.  "
        x = x & vbCrLf & vbCrLf
        x = x & "After you complete the org chart, exit the edit mode and save your changes.  "
        x = x & "You can then complete data entry for each of the people listed in you org chart by "
        x = x & "using the mouse to position the cursor on an org block.  You will see the cursor "
        x = x & "change to a hand with pointing finger.   Click the mouse, and the Contact window will "
        x = x & "be displayed.  Enter information in the provided areas."
        x = x & vbCrLf & vbCrLf
        x = x & "Decision Styles"
        x = x & vbCrLf & vbCrLf
        x = x & "From the Contact window, you may directly enter the appropriate decision style for this contact "
        x = x & "using the drop down boxes in the Decision Style frame, or you can use the questionnaire to have "
        x = x & "SAM help you in determining a decision style.  See accompanying readme file for more information."
        x = x & vbCrLf & vbCrLf
        x = x & "Note Cards"
        x = x & vbCrLf & vbCrLf
        x = x & "You can keep up to 10 notecards for each contact.  Notecards are listed by title.  You can add, edit "
        x = x & "and delete notecards using the buttons postioned under the notecard list box.  If you want to print "
        x = x & "a note card, click the copy button found on the Notecard window to copy the notecard to the "
        x = x & "main clipboard.  Then use your favorite word processor to print out the card(s)."
        x = x & vbCrLf & vbCrLf
        x = x & "More Information"
        x = x & vbCrLf & vbCrLf
        x = x & "This help function is designed to give you basic operating instructions.  Please reference "
        x = x & "the accompanying documentation for more insight on the concepts employed in SAM. "
        x = x & vbCrLf & vbCrLf
        x = x & ""
        mainhelp = x

    End Function
    ''' <summary>
    ''' Fills reg from the registration table. When the table has zero or one row, only
    ''' reg.registered is set, to False. With two or more rows, every row is read and reg keeps the
    ''' values of the last row the reader returns. A missing file or a failed open gives False with
    ''' commonMsg set; otherwise the result is True.
    ''' </summary>
    Public Function loadregistration() As Boolean
        Dim datName As String
        Dim regCount As Integer
        Dim myCommand As SQLiteCommand
        Dim mycmd1 As SQLiteCommand
        Dim myConnection As SQLiteConnection
        Dim myReader As SQLiteDataReader

        loadregistration = False
        Cursor.Current = Cursors.WaitCursor

        datName = System.IO.Path.Combine(dataPath, "accman2.db3")
        If Not System.IO.File.Exists(datName) Then
            commonMsg = "Database was not Found. Contact Support."
            Exit Function
        End If
        myConnection = New SQLiteConnection
        myCommand = New SQLiteCommand
        mycmd1 = New SQLiteCommand

        myConnection.ConnectionString = "Data Source=" & datName & ";"
        Try
            myConnection.Open()
        Catch ex As Exception
            commonMsg = "Exception opening connection to database"
            loadregistration = False
            Exit Function
        End Try

        myCommand.CommandText = "SELECT COUNT(*) FROM registration"
        myCommand.Connection = myConnection
        ' CInt converts the 64-bit count returned for COUNT(*).
        regCount = CInt(myCommand.ExecuteScalar())
        myCommand.Dispose()
        If regCount <= 1 Then
            ' either the table is empty or only the default record is there
            ' which means not registered
            reg.registered = False
            loadregistration = True
            Exit Function
        End If

        mycmd1 = myConnection.CreateCommand()
        mycmd1.CommandText = "SELECT * FROM registration;"
        myReader = mycmd1.ExecuteReader()

        Do While myReader.Read
            reg.fname = Convert.ToString(myReader("fname"))
            reg.lname = Convert.ToString(myReader("lname"))
            reg.organization = Convert.ToString(myReader("organization"))
            reg.password = Convert.ToString(myReader("password"))
            reg.lastupdate = Convert.ToString(myReader("lastupdate"))
            reg.registered = Convert.ToBoolean(myReader("registered"))
        Loop
        mycmd1.Dispose()
        myConnection.Close()
        loadregistration = True
        Cursor.Current = Cursors.Default

    End Function

    ''' <summary>
    ''' Adds a new registration row from the reg fields with registered set to '1'; it never updates
    ''' an existing row, so each call adds one more row. The result is True only when the insert
    ''' reports exactly one affected row; otherwise commonMsg is set, and a missing file or failed
    ''' open also gives False.
    ''' </summary>
    Public Function saveRegistration() As Boolean
        Dim datName As String
        Dim sql As String
        Dim myCommand As New SQLiteCommand
        Dim myConnection As SQLiteConnection
        Dim rtn As Integer
        saveRegistration = False
        Cursor.Current = Cursors.WaitCursor

        datName = System.IO.Path.Combine(dataPath, "accman2.db3")
        If Not System.IO.File.Exists(datName) Then
            commonMsg = "Database was not Found. Contact Support."
            Exit Function
        End If
        myConnection = New SQLiteConnection
        myCommand = New SQLiteCommand

        myConnection.ConnectionString = "Data Source=" & datName & ";"
        Try
            myConnection.Open()
        Catch ex As Exception
            commonMsg = "Exception saving registration to database"
            saveRegistration = False
            Exit Function
        End Try
        myCommand = myConnection.CreateCommand
        myCommand.Connection = myConnection


        sql = "INSERT INTO registration (fname, lname, organization, password, "
        ' The count check in loadregistration ignores a table with one row, so after the first
        ' save into a table that holds only one row, loadregistration reads the rows.
        sql = sql & "lastupdate, registered) VALUES (@fname, @lname, @organization, @password, @lastupdate , '1')"
        myCommand.CommandText = sql
        addParam(myCommand, "@fname", reg.fname)
        addParam(myCommand, "@lname", reg.lname)
        addParam(myCommand, "@organization", reg.organization)
        addParam(myCommand, "@password", reg.password)
        addParam(myCommand, "@lastupdate", reg.lastupdate)

        rtn = myCommand.ExecuteNonQuery()

        myCommand.Dispose()
        myConnection.Close()


        If rtn = 1 Then
            saveRegistration = True
        Else
            commonMsg = "Error saving registration information"
        End If


    End Function

    ''' <summary>
    ''' Accepts inpass when, with spaces trimmed from both ends, it equals reg.password, e.g. "  abc
    ''' " matches a stored "abc". It is also accepted when it equals the fixed literal in the
    ''' condition exactly, without trimming. Any other input shows a message box and returns False.
    ''' </summary>
    Public Function checkPassword(ByVal inpass As String) As Boolean
        Dim msg As String
        Dim ans As Short
        checkPassword = False

        If Trim(inpass) <> Trim(reg.password) And _
            inpass <> "MASTER_PASSWORD_PLACEHOLDER" Then
            msg = "Password does not match stored value."
            title = "Password Error"
            ans = MsgBox(msg, MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, title)
            Exit Function
        End If

        checkPassword = True

    End Function

    ' Loads all user accounts
    ' Updates existing form
    ' Returns -1 if error, else the number of accounts read
    Public Function loadAccounts() As Integer
        ' Besides loading the accounts, this sets the five shared decision-style labels, which
        ' ds.txt in appPath can override. They are set after the file check, so when the database
        ' is missing, they keep their earlier values.
        Dim datName As String
        Dim acctCount As Integer
        Dim myCommand As New SQLiteCommand
        Dim mycmd1 As New SQLiteCommand
        Dim myConnection As SQLiteConnection
        Dim myReader As SQLiteDataReader
        loadAccounts = -1

        Cursor.Current = Cursors.WaitCursor

        datName = System.IO.Path.Combine(dataPath, "accman2.db3")
        If Not System.IO.File.Exists(datName) Then
            commonMsg = "Database was not Found. Contact Support."
            Exit Function
        End If
        myConnection = New SQLiteConnection
        myCommand = New SQLiteCommand
        mycmd1 = New SQLiteCommand
        ' ini variables

        cAV = "Avoider"
        cMN = "Manipulator"
        cPB = "Power Boss"
        cAF = "Affiliator"
        cAC = "Achiever"
        Dim fileName1 As String
        Dim fno As Short
        Dim txt As String
        Dim ch As String
        fileName1 = System.IO.Path.Combine(appPath, "ds.txt")
        If System.IO.File.Exists(fileName1) Then
            fno = FreeFile()
            FileOpen(fno, fileName1, OpenMode.Input)
            ' Each line whose first three characters are one of the five keys replaces that label
            ' with the rest of the line, trimmed; e.g. "PB=  Chief  " gives cPB = "Chief". Other
            ' lines are ignored, and when a key appears again, the later line wins.
            Do While Not EOF(fno)   ' Loop until end of file.
                txt = LineInput(fno)
                ch = Mid(txt, 1, 3)
                Select Case ch
                    Case "AF="
                        cAF = Trim(Mid(txt, 4))
                    Case "MN="
                        cMN = Trim(Mid(txt, 4))
                    Case "PB="
                        cPB = Trim(Mid(txt, 4))
                    Case "AC="
                        cAC = Trim(Mid(txt, 4))
                    Case "AV="
                        cAV = Trim(Mid(txt, 4))
                End Select
            Loop
            FileClose(fno)
        End If

        myConnection.ConnectionString = "Data Source=" & datName & ";"
        Try
            myConnection.Open()
        Catch ex As Exception
            commonMsg = "Exception opening connection to database"
            loadAccounts = -1
            Exit Function
        End Try

        myCommand.CommandText = "SELECT COUNT(*) FROM accounts"
        myCommand.Connection = myConnection
        acctCount = myCommand.ExecuteScalar
        myCommand.Dispose()

        ' With no accounts, 0 is returned and accountsX keeps its earlier size and contents.
        If acctCount < 1 Then       ' if acct count < 1 then no accounts to load
            loadAccounts = acctCount
            myConnection.Close()        ' force disconnect
            Exit Function
        End If

        ' The array gets exactly acctCount slots, 0..acctCount-1, one for each counted row.
        ReDim accountsX(acctCount - 1)

        Dim x As Short

        mycmd1 = myConnection.CreateCommand()
        mycmd1.CommandText = "SELECT * FROM accounts;"

        myReader = mycmd1.ExecuteReader()
        Dim txt1 As String
        x = 0
        Do While myReader.Read
            accountsX(x).accountID = Convert.ToInt64(myReader("accountID"))
            txt1 = Convert.ToString(myReader("accountName"))
            accountsX(x).accountName = txt1.Replace("''", "'")
            accountsX(x).com1 = Convert.ToString(myReader("committeeName1"))
            accountsX(x).com2 = Convert.ToString(myReader("committeeName2"))
            accountsX(x).com3 = Convert.ToString(myReader("committeeName3"))
            ' An empty status marks the entry as unchanged; updateAccounts acts only on "EDIT" and
            ' "DEL".
            accountsX(x).status = ""
            x = x + 1
        Loop
        mycmd1.Dispose()
        myConnection.Close()
        loadAccounts = x
        Cursor.Current = Cursors.Default

    End Function

    ''' <summary>
    ''' Inserts one accounts row from acc and returns its new accountID, read with
    ''' last_insert_rowid() on the same connection. It returns -1 when the file is missing or the
    ''' connection fails; the accountID field of acc is not used.
    ''' </summary>
    Public Function addNewAccount(ByVal acc As accountstype) As Long
        Dim datName As String
        Dim sql As String
        Dim myCommand As New SQLiteCommand
        Dim mycmd1 As New SQLiteCommand
        Dim myConnection As SQLiteConnection
        Dim rtn As Integer
        Dim cnt As Long
        Cursor.Current = Cursors.WaitCursor

        addNewAccount = -1

        datName = System.IO.Path.Combine(dataPath, "accman2.db3")
        If Not System.IO.File.Exists(datName) Then
            commonMsg = "Database was not found when saving accounts. Contact Support."
            Exit Function
        End If
        myConnection = New SQLiteConnection
        myCommand = New SQLiteCommand
        mycmd1 = New SQLiteCommand
        myConnection.ConnectionString = "Data Source=" & datName & ";"
        Try
            myConnection.Open()
        Catch ex As Exception
            commonMsg = "Exception opening connection to database"
            addNewAccount = -1
            Exit Function
        End Try
        ' insert account
        mycmd1 = myConnection.CreateCommand()
        mycmd1.Connection = myConnection
        sql = "INSERT INTO accounts (accountID, accountName, committeeName1, committeeName2, committeeName3)"
        ' accountID is given as NULL and the stored value is read back below.
        sql = sql & " VALUES (NULL, @accountName, @committeeName1, @committeeName2, @committeeName3)"
        mycmd1.CommandText = sql
        addParam(mycmd1, "@accountName", acc.accountName)
        addParam(mycmd1, "@committeeName1", acc.com1)
        addParam(mycmd1, "@committeeName2", acc.com2)
        addParam(mycmd1, "@committeeName3", acc.com3)
        rtn = mycmd1.ExecuteNonQuery()      ' insert

        mycmd1.Parameters.Clear()
        mycmd1.CommandText = "SELECT last_insert_rowid()"
        cnt = mycmd1.ExecuteScalar
        addNewAccount = cnt
        mycmd1.Dispose()

        myConnection.Close()
        Cursor.Current = Cursors.Default

    End Function
    ''' <summary>
    ''' Writes back the accountsX entries flagged by the forms: "EDIT" updates the name and the
    ''' three committee names, and "DEL" deletes the accounts row. Entries with any other status are
    ''' skipped, and rows in the other tables are left for deleteAccountRecords. It returns False
    ''' only when the file is missing or the connection fails.
    ''' </summary>
    Public Function updateAccounts() As Boolean
        ' updates or deletes the accounts
        Dim datName As String
        Dim sql As String
        Dim myCommand As New SQLiteCommand
        Dim mycmd1 As New SQLiteCommand
        Dim myConnection As SQLiteConnection
        Dim acct As Long
        Dim rtn As Integer
        Dim x As Integer
        updateAccounts = False
        Cursor.Current = Cursors.WaitCursor

        datName = System.IO.Path.Combine(dataPath, "accman2.db3")
        If Not System.IO.File.Exists(datName) Then
            commonMsg = "Database was not found when saving accounts. Contact Support."
            Exit Function
        End If
        myConnection = New SQLiteConnection
        myCommand = New SQLiteCommand
        mycmd1 = New SQLiteCommand
        myConnection.ConnectionString = "Data Source=" & datName & ";"
        Try
            myConnection.Open()
        Catch ex As Exception
            commonMsg = "Exception opening connection to database"
            updateAccounts = False
            Exit Function
        End Try
        mycmd1 = myConnection.CreateCommand()
        mycmd1.Connection = myConnection

        For x = 0 To accountsX.Length - 1
            If accountsX(x).status = "EDIT" Then
                acct = accountsX(x).accountID
                sql = "UPDATE accounts SET accountName = @accountName" & _
                      ", committeeName1 = @committeeName1" & _
                ", committeeName2 = @committeeName2, committeeName3 = @committeeName3" & _
                "  WHERE accountID = " & Str(acct)

                mycmd1.CommandText = sql
                mycmd1.Parameters.Clear()
                addParam(mycmd1, "@accountName", accountsX(x).accountName)
                addParam(mycmd1, "@committeeName1", accountsX(x).com1)
                addParam(mycmd1, "@committeeName2", accountsX(x).com2)
                addParam(mycmd1, "@committeeName3", accountsX(x).com3)
                rtn = mycmd1.ExecuteNonQuery()
                ' The status is cleared after the update, so the "DEL" test below does not also
                ' match this entry.
                accountsX(x).status = ""
            End If
            ' A deleted entry keeps status "DEL" in accountsX, so a second call runs the DELETE
            ' again, which removes nothing once the row is gone.
            If accountsX(x).status = "DEL" Then
                acct = accountsX(x).accountID
                sql = "DELETE FROM accounts WHERE accountID = " & Str(acct)

                mycmd1.CommandText = sql
                mycmd1.Parameters.Clear()
                rtn = mycmd1.ExecuteNonQuery()

            End If

        Next x
        mycmd1.Dispose()

        myConnection.Close()
        updateAccounts = True
        Cursor.Current = Cursors.Default
    End Function
    ''' <summary>
    ''' Main calls this at startup to read the boot account and the saved window position and size.
    ''' When the registration table has no rows, these are reset to -1, "" and zeros, and the result
    ''' is True. Otherwise every environmentSetup row is read and the last row returned wins; an
    ''' empty environmentSetup leaves the current values. A missing file or a failed open gives
    ''' False.
    ''' </summary>
    Public Function getSetupData() As Boolean

        Dim datName As String
        Dim myCommand As SQLiteCommand
        Dim mycmd1 As SQLiteCommand
        Dim myConnection As SQLiteConnection
        Dim myReader As SQLiteDataReader
        Dim x As Integer
        getSetupData = False
        Cursor.Current = Cursors.WaitCursor

        datName = System.IO.Path.Combine(dataPath, "accman2.db3")
        If Not System.IO.File.Exists(datName) Then
            commonMsg = "Database was not Found. Contact Support."
            Exit Function
        End If
        myConnection = New SQLiteConnection
        myCommand = New SQLiteCommand
        myConnection.ConnectionString = "Data Source=" & datName & ";"
        Try
            myConnection.Open()
        Catch ex As Exception
            commonMsg = "Exception saving registration to database"
            getSetupData = False
            Exit Function
        End Try

        mycmd1 = New SQLiteCommand
        mycmd1.CommandText = "SELECT COUNT(*) FROM registration"
        mycmd1.Connection = myConnection
        x = CInt(mycmd1.ExecuteScalar())
        mycmd1.Dispose()
        If x < 1 Then
            ' table must exist but no records, set collection to something unique
            bootaccountID = -1
            bootaccountName = ""
            wTop = 0
            wLeft = 0
            wWidth = 0
            wHeight = 0

            getSetupData = True
            myConnection.Close()
            Exit Function
        Else

            myCommand = myConnection.CreateCommand()
            myCommand.Connection = myConnection
            myCommand.CommandText = "SELECT * FROM environmentSetup"
            myReader = myCommand.ExecuteReader()

            Do While myReader.Read
                ' ToInt16 limits bootaccountID to the Short range; a stored id outside it raises
                ' an OverflowException.
                bootaccountID = Convert.ToInt16(myReader("bootaccountID"))
                bootaccountName = Convert.ToString(myReader("bootaccountName"))
                wTop = Convert.ToInt32(myReader("windowTop"))
                wLeft = Convert.ToInt32(myReader("windowLeft"))
                wWidth = Convert.ToInt32(myReader("windowWidth"))
                wHeight = Convert.ToInt32(myReader("windowHeight"))

            Loop

            myCommand.Dispose()
            myConnection.Close()
            getSetupData = True
        End If


    End Function
    Public Function saveSetupData() As Boolean


    End Function


End Module
