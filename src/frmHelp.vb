''' <summary>
''' Its only handler closes the window when cmdAction is clicked.
''' </summary>
Public Class frmHelp

    Private Sub cmdAction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAction.Click
        Me.Close()
    End Sub

End Class
