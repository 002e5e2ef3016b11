' Note editor dialog where callers set the title and content properties to fill the text boxes,
' then read them back afterwards. The getters return only the trimmed values captured by Save, and
' otherwise return empty strings.
Imports Microsoft.VisualBasic.Compatibility
Imports System.Convert

Public Class frmNoteCard
    Dim myNotetitle As String
    Dim myNoteContent As String
    Dim saveflag As Boolean

    Public Property noteTitle() As String
        Get
            Return myNotetitle
        End Get
        Set(ByVal Value As String)
            ' Clears the stored title, so the getter stays empty until Save copies the edited
            ' text.
            myNotetitle = ""
            Me.txtTitle.Text = Value
        End Set
    End Property
    Public Property noteContent() As String
        Get
            Return myNoteContent
        End Get
        Set(ByVal Value As String)
            Me.txtNote.Text = Value
            myNoteContent = ""
        End Set
    End Property
    Private Sub frmNoteCard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Clears both stored values, so the getters report empty until Save is clicked.
        myNoteContent = ""
        myNotetitle = ""
        Me.cmdSave.Focus()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        myNoteContent = Trim(Me.txtNote.Text)
        myNotetitle = Trim(Me.txtTitle.Text)
        ' On a modal dialog, this closes the form and reports OK.
        Me.DialogResult = DialogResult.OK
    End Sub
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub
    Private Sub cmdCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCopy.Click
        ' copy the content of the note to the clipboard
        Dim str As String

        str = Me.txtNote.Text()
        ' Clipboard.SetText rejects an empty string.
        If Len(str) > 0 Then
            Clipboard.SetText(str)
        End If
    End Sub
End Class
