Public Class frmabout
    ''' <summary>
    ''' Replaces every designer placeholder text at load; the version shown is fixed here, not read
    ''' from the assembly.
    ''' </summary>
    Private Sub frmabout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim s As String
        s = "Strategic Sales Manager(tm)   "
        lbli.Text = s

        s = "Current Version: 1.03   November 8, 2011"
        lblv.Text = s

        lbldp.Text = "Program Install Path: " & appPath
        lblUserDataPath.Text = "Database Install Path: " & dataPath

        s = "Strategic Sales Manager(tm) (c)RaldeLio 2011" & vbCrLf
        s = s & "All rights reserved. " & vbCrLf
        s = s & "Strategic Sales Manager is provided for use under License Grant " & vbCrLf
        lbll.Text = s

    End Sub

    Private Sub lbll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbll.Click
    End Sub


    Private Sub lblv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblv.Click
    End Sub

    Private Sub lbldp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbldp.Click
    End Sub

    Private Sub lblUserInstallPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblUserDataPath.Click

    End Sub

    Private Sub cmdReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReset.Click
        ' Only a True result exits; otherwise the window stays open. End stops the process at
        ' once, skipping FormClosing handlers and other cleanup.
        Dim reset As Boolean = restoreDefaultDB()
        If reset = True Then
            End
        End If

    End Sub

End Class
