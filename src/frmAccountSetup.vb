Public Class frmAccountSetup

    ' The properties read and write the text boxes, so values set before ShowDialog (Edit) show
    ' in the form, and after OK they hold what was typed. The caller trims them and refuses an
    ' empty or duplicate name.
    Public Property newAccount() As String
        Get
            Return txtAccount.Text
        End Get
        Set(ByVal value As String)
            txtAccount.Text = value
        End Set
    End Property

    Public Property com1() As String
        Get
            Return txtCom1.Text
        End Get
        Set(ByVal value As String)
            txtCom1.Text = value
        End Set
    End Property

    Public Property com2() As String
        Get
            Return txtCom2.Text
        End Get
        Set(ByVal value As String)
            txtCom2.Text = value
        End Set
    End Property

    Public Property com3() As String
        Get
            Return txtCom3.Text
        End Get
        Set(ByVal value As String)
            txtCom3.Text = value
        End Set
    End Property

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

End Class
