<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAccountSetup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblAccount = New System.Windows.Forms.Label
        Me.txtAccount = New System.Windows.Forms.TextBox
        Me.lblCom1 = New System.Windows.Forms.Label
        Me.txtCom1 = New System.Windows.Forms.TextBox
        Me.lblCom2 = New System.Windows.Forms.Label
        Me.txtCom2 = New System.Windows.Forms.TextBox
        Me.lblCom3 = New System.Windows.Forms.Label
        Me.txtCom3 = New System.Windows.Forms.TextBox
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblAccount
        '
        Me.lblAccount.Location = New System.Drawing.Point(12, 18)
        Me.lblAccount.Name = "lblAccount"
        Me.lblAccount.Size = New System.Drawing.Size(120, 17)
        Me.lblAccount.TabIndex = 0
        Me.lblAccount.Text = "Account Name:"
        Me.lblAccount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAccount
        '
        Me.txtAccount.Location = New System.Drawing.Point(138, 16)
        Me.txtAccount.MaxLength = 50
        Me.txtAccount.Name = "txtAccount"
        Me.txtAccount.Size = New System.Drawing.Size(220, 20)
        Me.txtAccount.TabIndex = 1
        '
        'lblCom1
        '
        Me.lblCom1.Location = New System.Drawing.Point(12, 56)
        Me.lblCom1.Name = "lblCom1"
        Me.lblCom1.Size = New System.Drawing.Size(120, 17)
        Me.lblCom1.TabIndex = 2
        Me.lblCom1.Text = "Committee 1 Name:"
        Me.lblCom1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCom1
        '
        Me.txtCom1.Location = New System.Drawing.Point(138, 54)
        Me.txtCom1.MaxLength = 50
        Me.txtCom1.Name = "txtCom1"
        Me.txtCom1.Size = New System.Drawing.Size(220, 20)
        Me.txtCom1.TabIndex = 3
        '
        'lblCom2
        '
        Me.lblCom2.Location = New System.Drawing.Point(12, 84)
        Me.lblCom2.Name = "lblCom2"
        Me.lblCom2.Size = New System.Drawing.Size(120, 17)
        Me.lblCom2.TabIndex = 4
        Me.lblCom2.Text = "Committee 2 Name:"
        Me.lblCom2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCom2
        '
        Me.txtCom2.Location = New System.Drawing.Point(138, 82)
        Me.txtCom2.MaxLength = 50
        Me.txtCom2.Name = "txtCom2"
        Me.txtCom2.Size = New System.Drawing.Size(220, 20)
        Me.txtCom2.TabIndex = 5
        '
        'lblCom3
        '
        Me.lblCom3.Location = New System.Drawing.Point(12, 112)
        Me.lblCom3.Name = "lblCom3"
        Me.lblCom3.Size = New System.Drawing.Size(120, 17)
        Me.lblCom3.TabIndex = 6
        Me.lblCom3.Text = "Committee 3 Name:"
        Me.lblCom3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCom3
        '
        Me.txtCom3.Location = New System.Drawing.Point(138, 110)
        Me.txtCom3.MaxLength = 50
        Me.txtCom3.Name = "txtCom3"
        Me.txtCom3.Size = New System.Drawing.Size(220, 20)
        Me.txtCom3.TabIndex = 7
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(192, 148)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(80, 26)
        Me.cmdOK.TabIndex = 8
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(278, 148)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(80, 26)
        Me.cmdCancel.TabIndex = 9
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'frmAccountSetup
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(374, 188)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.txtCom3)
        Me.Controls.Add(Me.lblCom3)
        Me.Controls.Add(Me.txtCom2)
        Me.Controls.Add(Me.lblCom2)
        Me.Controls.Add(Me.txtCom1)
        Me.Controls.Add(Me.lblCom1)
        Me.Controls.Add(Me.txtAccount)
        Me.Controls.Add(Me.lblAccount)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAccountSetup"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Account Setup"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblAccount As System.Windows.Forms.Label
    Friend WithEvents txtAccount As System.Windows.Forms.TextBox
    Friend WithEvents lblCom1 As System.Windows.Forms.Label
    Friend WithEvents txtCom1 As System.Windows.Forms.TextBox
    Friend WithEvents lblCom2 As System.Windows.Forms.Label
    Friend WithEvents txtCom2 As System.Windows.Forms.TextBox
    Friend WithEvents lblCom3 As System.Windows.Forms.Label
    Friend WithEvents txtCom3 As System.Windows.Forms.TextBox
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
End Class
