' A password prompt: callers can preset or read the entered text through password and set the
' shown message through greeting. After the form closes, DialogResult tells whether the user
' confirmed (OK) or quit (Cancel). Pressing Enter in the text box acts like the confirm button.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Friend Class frmSAMIntro
	Inherits System.Windows.Forms.Form
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmSAMIntro
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Creates the shared instance on first use, and again whenever the previous one has been
	''' disposed.
	''' </summary>
	Public Shared Property DefInstance() As frmSAMIntro
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmSAMIntro()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmSAMIntro)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
	Private messtemp As String
    Private msg As String
    Public Property password() As String
        Get
            Return txtPass.Text
        End Get
        Set(ByVal value As String)
            txtPass.Text = value
        End Set
    End Property

    Public WriteOnly Property greeting() As String
        Set(ByVal value As String)
            lblMessage.Text = value
        End Set
    End Property

    Private Sub cmdPassReady_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPassReady.Click
        ' Setting DialogResult on a form shown with ShowDialog closes it and returns this value to
        ' the caller.
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdQuit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdQuit.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub frmSAMIntro_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        CenterForm(Me)
        ' The form is shown and messages are pumped first because Focus has no effect until the
        ' text box is visible.
        Me.Show()
        System.Windows.Forms.Application.DoEvents()
        System.Windows.Forms.Application.DoEvents()

        txtPass.Focus()

    End Sub
    'UPGRADE_WARNING: Event Label1.Click may fire when Form is initialized.
    Private Sub Label1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub txtPass_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPass.KeyPress
        ' The Enter key gives character 13, which equals Keys.Return, so Enter confirms exactly
        ' like clicking the button.
        If (Asc(e.KeyChar) = System.Windows.Forms.Keys.Return) Then
            cmdPassReady_Click(sender, e)
        End If
    End Sub

    'UPGRADE_WARNING: Event txtPass.TextChanged may fire when Form is initialized.
    Private Sub txtPass_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPass.TextChanged

    End Sub
End Class
