Public Class frmNewBlock

    ' The values come back trimmed, so a last name of only spaces counts as empty; the caller
    ' (frmOrgChart.NewBlock) refuses an empty last name itself.
    Public ReadOnly Property firstName() As String
        Get
            Return Trim(txtFirstName.Text)
        End Get
    End Property

    Public ReadOnly Property lastName() As String
        Get
            Return Trim(txtLastName.Text)
        End Get
    End Property

    Public ReadOnly Property title() As String
        Get
            Return Trim(txtTitle.Text)
        End Get
    End Property

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

End Class
