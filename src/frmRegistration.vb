Public Class frmRegistration

    Private isAdmin As Boolean

    ''' <summary>
    ''' True when OK was pressed with the admin password. frmSAMmain then fills in the admin
    ''' identity itself and saves nothing.
    ''' </summary>
    Public ReadOnly Property adminlogin() As Boolean
        Get
            Return isAdmin
        End Get
    End Property

    ''' <summary>
    ''' Fills globals.reg from the boxes and closes with OK. lastupdate is the registration date
    ''' as yyyy-MM-dd text.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        isAdmin = (txtPassword.Text = "ADMIN_PASSWORD_PLACEHOLDER")
        globals.reg.fname = Trim(txtFirstName.Text)
        globals.reg.lname = Trim(txtLastName.Text)
        globals.reg.organization = Trim(txtOrganization.Text)
        globals.reg.password = Trim(txtPassword.Text)
        globals.reg.lastupdate = Format(Today, "yyyy-MM-dd")
        globals.reg.registered = True
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        isAdmin = False
        Me.DialogResult = DialogResult.Cancel
    End Sub

End Class
