Public Class frmabout
    Private Sub frmabout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim s As String
        s = "Strategic Sales Manager(tm)   "
        lblTitle.Text = s

        s = "Current Version: 1.03   November 8, 2011"
        lblVersion.Text = s

        ' The paths are read once, at load, so the labels show whatever appPath and dataPath hold
        ' when the form opens.
        lblProgramPath.Text = "Program Install Path: " & appPath
        lblUserDataPath.Text = "Database Install Path: " & dataPath

        s = "Strategic Sales Manager(tm) (c)RaldeLio 2011" & vbCrLf
        s = s & "All rights reserved. " & vbCrLf
        s = s & "Strategic Sales Manager is provided for use under License Grant " & vbCrLf
        lblCopyright.Text = s

    End Sub

    Private Sub lblCopyright_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCopyright.Click
    End Sub


    Private Sub lblVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblVersion.Click
    End Sub

    Private Sub lblProgramPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblProgramPath.Click
    End Sub

    Private Sub lblUserDataPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblUserDataPath.Click

    End Sub

    Private Sub cmdReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReset.Click
        ' On False the dialog simply stays open; End halts the process at once, without normal
        ' form-closing events.
        Dim reset As Boolean = restoreDefaultDB()
        If reset = True Then
            End
        End If

    End Sub

End Class
