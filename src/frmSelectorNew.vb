''' <summary>
''' Lets the user pick, create, rename or delete an account, and opens an organization chart window
''' for the chosen one. loadAccounts fills the shared accountsX array and returns its count. The
''' list is then rebuilt from that array, and each entry keeps its accountsX index as item data.
''' Every handler maps the selection back to an account through that index, so the list must be
''' rebuilt after every reload. Selecting or adding an account sets the shared activeAccountID,
''' activeAccountName and accountsIndex before the chart form opens under SAMmain. Edit and delete
''' close windows whose captions contain the account name, save through updateAccounts using a
''' status flag, and reload the list.
''' </summary>
Public Class frmSelectorNew

    Private Sub frmSelectorNew_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Item data holds the position in accountsX, not the account ID, so it is only valid until
        ' the next loadAccounts call.
        Dim cnt As Integer = loadAccounts()
        For i As Short = 0 To cnt - 1
            lstAccounts.Items.Add(New myList(accountsX(i).accountName, CLng(i)))
        Next i

        ' Starting at -1 means that if reading the count fails, the loop from 1 to xcnt below runs
        ' zero times.
        Dim xcnt As Integer = -1
        Try
            xcnt = lstAccounts.Items.Count
        Catch ex As Exception

        End Try

        ' A remembered ID above zero selects the matching entry, and no entry is selected if none
        ' matches. Otherwise the first entry is preselected when the list is not empty.
        If activeAccountID > 0 Then


            For i As Short = 1 To xcnt
                ' The loop is one-based, so i - 1 is the list position: with three entries and the
                ' active account second, i = 2 selects index 1.
                If activeAccountID = accountsX(lstAccounts.Items(i - 1).itemdata).accountID Then
                    lstAccounts.SelectedIndex = i - 1
                    Exit For
                End If
            Next i

        Else
            If lstAccounts.Items.Count > 0 Then
                lstAccounts.SelectedIndex = 0
            End If

        End If

    End Sub


    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        ' Without a selection the user is told and the form stays open.
        If lstAccounts.SelectedIndex < 0 Then
            Dim message As String
            Dim msgstyle As Short
            Dim caption As String
            message = "Please Select An Account From the List or Click New."
            msgstyle = MsgBoxStyle.Information
            caption = "Account Selector"
            Dim response As Short
            response = MsgBox(message, msgstyle, caption)
            Exit Sub
        End If
        ' The shared active-account values are set before any chart window is activated or
        ' created.
        activeAccountName = Trim(lstAccounts.Items(lstAccounts.SelectedIndex).ToString)
        Dim indx As Integer = lstAccounts.Items(lstAccounts.SelectedIndex).ItemData
        activeAccountID = accountsX(indx).accountID
        accountsIndex = indx
        Dim t As String = accountsX(indx).accountName
        ' A window whose caption contains the account name is brought forward instead of opening a
        ' second chart. This is a substring match, so a name that appears inside another window's
        ' caption also matches.
        For Each openForm As Form In Application.OpenForms
            If InStr(openForm.Text, t) > 0 Then
                openForm.Activate()
                Me.Close()
                Exit Sub
            End If
        Next openForm

        ' The chart is shown before it is positioned, so its Width and Height are final when they
        ' are used for centring.
        Dim ff As New frmOrgChart
        ff.MdiParent = SAMmain
        ff.Show()
        Dim x1, y1 As Integer
        ' The chart is centred and then shifted 25 up and left: a parent 1000 wide and a chart 600
        ' wide give x1 = 500 - 300 - 25 = 175. Both coordinates are then held at 20 or more.
        x1 = ((MdiParent.Width / 2) - (ff.Width / 2)) - 25
        y1 = ((MdiParent.Height / 2) - (ff.Height / 2)) - 25

        If x1 < 20 Then
            x1 = 20
        End If

        If y1 < 20 Then
            y1 = 20
        End If

        ff.Location = New Point(x1, y1)
        ' On this path the selector is hidden, while the path that activates an existing window
        ' closes it.
        Me.Hide()


    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        Dim f2 As New frmAccountSetup
        If f2.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            f2.Dispose()
            Exit Sub
        End If
        ' The entered values are copied out before the dialog is disposed.
        Dim acct As String = Trim(f2.newAccount)
        Dim com1, com2, com3 As String
        com1 = Trim(f2.com1)
        com2 = Trim(f2.com2)
        com3 = Trim(f2.com3)

        f2.Dispose()
        ' A name that is empty after trimming is refused.
        If Len(Trim(acct)) = 0 Then
            Dim message As String
            Dim msgstyle As Short
            Dim caption As String
            caption = "Create Account Error"
            msgstyle = MsgBoxStyle.Information
            message = "Account name is empty.  Please enter an account name to create a new account."
            Dim response As Short

            response = MsgBox(message, msgstyle, caption)
            Exit Sub

        End If
        ' The duplicate check ignores case, so "Acme" is refused when "ACME" is listed.
        For i As Integer = 0 To lstAccounts.Items.Count - 1
            If LCase(acct) = LCase(lstAccounts.Items(i).ToString) Then
                Dim message As String
                Dim msgstyle As Short
                Dim caption As String

                caption = "Create Account Error"
                msgstyle = MsgBoxStyle.Information

                message = "This account name already exists. Can't create a new account with this name."
                Dim response As Short

                response = MsgBox(message, msgstyle, caption)
                Exit Sub
            End If
        Next i

        ' Entries are counted before the add, so at 25 the 26th account is refused.
        If lstAccounts.Items.Count >= 25 Then
            Dim message As String
            Dim msgstyle As Short
            Dim caption As String
            caption = "Create Account Error"
            msgstyle = MsgBoxStyle.Information

            message = "The account limit of 25 has been reached.  Can't add anymore."
            Dim response As Short

            response = MsgBox(message, msgstyle, caption)
            Exit Sub
        End If

        Dim acct1 As accountstype
        acct1 = New accountstype
        ' The ID starts at 0; addNewAccount returns the stored ID, and a negative value means
        ' failure.
        acct1.accountID = 0
        acct1.accountName = acct
        acct1.com1 = com1
        acct1.com2 = com2
        acct1.com3 = com3

        Dim n As Long
        n = addNewAccount(acct1)
        ' A failed save stops here, before accountsX or the active-account values change.
        If n < 0 Then
            Dim message As String
            Dim msgstyle As Short
            Dim caption As String


            caption = "Create Account Error"
            msgstyle = MsgBoxStyle.Critical
            message = "Critical Database error.  Can't continue."
            Dim response As Short

            response = MsgBox(message, msgstyle, caption)
            Exit Sub
        End If


        ' If accountsX is Nothing, reading Length throws and indx2 stays 0, so ReDim creates a
        ' one-element array. Otherwise, with Length 3, indx2 is 3 and the array grows to indices 0
        ' to 3.
        Dim indx2 As Integer
        Try
            indx2 = accountsX.Length
        Catch ex As Exception
        End Try
        ReDim Preserve accountsX(indx2)
        accountsX(indx2).accountID = n
        accountsX(indx2).accountName = acct
        accountsX(indx2).com1 = com1
        accountsX(indx2).com2 = com2
        accountsX(indx2).com3 = com3
        ' An empty status marks the slot as already saved.
        accountsX(indx2).status = ""

        ' Open chart windows for the current account are closed before the new account's chart
        ' opens. Exit For follows each Close because closing a form changes Application.OpenForms
        ' during the loop; only one window of each kind is open.
        For Each oForm As Form In Application.OpenForms
            If InStr(oForm.Text, "Organization Chart") > 0 Then
                oForm.Close()
                Exit For
            End If
        Next oForm
        For Each oForm As Form In Application.OpenForms
            If InStr(oForm.Text, "Power Chart") > 0 Then
                oForm.Close()
                Exit For
            End If
        Next oForm

        ' The new account becomes active. The list is not rebuilt because this form closes.
        Dim f As New frmOrgChart
        f.MdiParent = SAMmain
        activeAccountID = n
        activeAccountName = acct
        accountsIndex = indx2
        f.Show()
        Me.Close()

    End Sub

    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        If lstAccounts.SelectedIndex < 0 Then
            Dim message As String
            Dim msgstyle As Short
            Dim caption As String
            message = "No Account is currently Selected"
            msgstyle = MsgBoxStyle.Exclamation
            caption = "Edit Account"
            Dim response As Short
            response = MsgBox(message, msgstyle, caption)
            Exit Sub
        End If

        ' This is the accountsX index stored when the list was built, not the list position.
        Dim indx As Integer = lstAccounts.Items(lstAccounts.SelectedIndex).itemdata
        Dim f2 As New frmAccountSetup
        f2.newAccount = accountsX(indx).accountName
        f2.com1 = accountsX(indx).com1
        f2.com2 = accountsX(indx).com2
        f2.com3 = accountsX(indx).com3

        ' The old name is kept because open windows still carry it in their captions after the
        ' rename.
        Dim oldName As String = accountsX(indx).accountName

        If f2.ShowDialog = Windows.Forms.DialogResult.Cancel Then f2.Dispose() : Exit Sub
        accountsX(indx).accountName = Trim(f2.newAccount)
        accountsX(indx).com1 = Trim(f2.com1)
        accountsX(indx).com2 = Trim(f2.com2)
        accountsX(indx).com3 = Trim(f2.com3)
        ' "EDIT" marks the record for updateAccounts. The flag is cleared only when the save
        ' reports success, so after a failure it stays set.
        accountsX(indx).status = "EDIT"
        f2.Dispose()
        Dim ok As Boolean
        ok = updateAccounts()
        If ok Then
            accountsX(indx).status = ""
        End If

        Dim t As String = oldName
        ' There are two passes, and each closes at most one window whose caption contains the old
        ' name, so up to two windows close.
        For Each oForm As Form In Application.OpenForms
            If InStr(oForm.Text, t) > 0 Then
                oForm.Close()
                Exit For
            End If
        Next oForm
        For Each oForm As Form In Application.OpenForms
            If InStr(oForm.Text, t) > 0 Then
                oForm.Close()
                Exit For
            End If
        Next oForm

        t = accountsX(indx).accountName
        ' The list is rebuilt from a fresh loadAccounts so item data matches the reloaded array.
        ' The edited account is then reselected by its new name.
        lstAccounts.Items.Clear()
        Dim cnt As Integer = loadAccounts()
        For i As Integer = 0 To cnt - 1
            lstAccounts.Items.Add(New myList(accountsX(i).accountName, CLng(i)))
        Next i

        For i As Integer = 0 To cnt - 1
            ' This comparison is exact and case-sensitive.
            If lstAccounts.Items(i).name = t Then
                lstAccounts.SelectedIndex = i
                Exit For
            End If
        Next i


    End Sub


    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Dim message As String
        Dim msgstyle As Short
        Dim caption As String
        Dim response As Short
        ' Without a selection the user is warned and nothing is deleted.
        If lstAccounts.SelectedIndex < 0 Then


            message = "No Account is currently Selected"
            msgstyle = MsgBoxStyle.Exclamation
            caption = "Delete Account"

            response = MsgBox(message, msgstyle, caption)
            Exit Sub
        End If

        message = lstAccounts.Items(lstAccounts.SelectedIndex).ToString

        message = "This remove all contacts and notecards associated with with account.  Delete Account:  " & message & "?"
        msgstyle = MsgBoxStyle.YesNo + MsgBoxStyle.Question
        caption = "Delete Account"

        response = MsgBox(message, msgstyle, caption)

        ' Only Yes continues.
        If response = MsgBoxResult.No Then
            Exit Sub
        End If

        ' The wait cursor is put back on both the failure path and the success path.
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Dim indx As Short
        Dim indx2 As Integer
        activeAccountName = Trim(lstAccounts.Items(lstAccounts.SelectedIndex).ToString)
        indx2 = lstAccounts.Items(lstAccounts.SelectedIndex).ItemData
        Dim t As String = accountsX(indx2).accountName
        ' The same two-pass close used in editing runs here, so windows showing the account are
        ' closed before its records are deleted.
        For Each openForm As Form In Application.OpenForms
            If InStr(openForm.Text, t) > 0 Then
                openForm.Close()
                Exit For
            End If


        Next openForm

        For Each openForm As Form In Application.OpenForms
            If InStr(openForm.Text, t) > 0 Then
                openForm.Close()
                Exit For
            End If
        Next openForm


        Dim ok As Boolean

        ' Dependent records are removed by account ID. On failure the account itself stays listed
        ' and nothing is reloaded.
        ok = deleteAccountRecords(accountsX(indx2).accountID)
        If Not ok Then
            message = "Account records were not deleted.  Contact Publisher if this continues."
            msgstyle = MsgBoxStyle.Information + MsgBoxStyle.OkOnly
            caption = "Delete Account Process"
            response = MsgBox(message, msgstyle, caption)
            System.Windows.Forms.Cursor.Current = Cursors.Default
            Exit Sub
        End If


        ' "DEL" tells updateAccounts to remove the account. Its result is not checked, and the
        ' list is reloaded either way.
        indx = lstAccounts.Items(lstAccounts.SelectedIndex).itemdata
        accountsX(indx).status = "DEL"
        ok = updateAccounts()

        Dim cnt As Integer = loadAccounts()
        lstAccounts.Items.Clear()
        For i As Short = 0 To cnt - 1
            lstAccounts.Items.Add(New myList(accountsX(i).accountName, CLng(i)))
        Next i

        ' After the reload the first remaining account is selected, if there is one.
        If lstAccounts.Items.Count > 0 Then
            lstAccounts.SelectedIndex = 0
        End If
        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' End stops the whole application at once, not just this form.
    ''' </summary>
    Private Sub cmdQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdQuit.Click
        End
    End Sub


    Private Sub lstAccounts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstAccounts.SelectedIndexChanged

    End Sub


End Class
