' Shows a contact's stored decision styles beside the primary and backup styles offered from
' questionnaire results, then closes and records the user's choice in globals.updateflag.
Option Strict Off
Option Explicit On
Friend Class frmdsresults
	Inherits System.Windows.Forms.Form
	
	Private Shared m_vb6FormDefInstance As frmdsresults
	Private Shared m_InitializingDefInstance As Boolean
	
	''' <summary>
	''' Builds a new form whenever none exists or the last one was disposed, so reopening after
	''' Close gives a fresh instance.
	''' </summary>
	Public Shared Property DefInstance() As frmdsresults
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmdsresults()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set
			m_vb6FormDefInstance = Value
		End Set
	End Property
	
	Private Sub cmdAction_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAction.Click
        ' Index 0 sets updateflag True and index 1 sets it False; any other index leaves the flag
        ' unchanged, but the form still closes.
        Select Case cmdAction.GetIndex(eventSender)
            Case 0
                globals.updateflag = True
            Case 1
                globals.updateflag = False
        End Select
        Me.Close()
	End Sub
	
	Private Sub frmdsresults_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        'the frame drawn round the offered styles lies under their labels
        Shape1.SendToBack()
        lblIntro.Text = "Based on questionnaire results, " & "the following Decision Style determination is offered:"
        lblContact.Text = "Contact Name: " & Trim(contactRec.firstname) & " " & Trim(contactRec.lastname)
        lblcurpri.Text = Trim(contactRec.dSPri)
        lblcurbu.Text = Trim(contactRec.dSBU)
        ' Prefixes appear only when a backup is stored, so an empty primary with a backup shows
        ' "Primary: " rather than "No Entry".
        If Len(lblcurbu.Text) > 0 Then
            lblcurpri.Text = "Primary: " & lblcurpri.Text
            lblcurbu.Text = "Backup: " & lblcurbu.Text
        End If
        If Len(lblcurpri.Text) = 0 Then
            lblcurpri.Text = "No Entry"
        End If
        ' Offered styles follow the same rule, e.g. styleP "A" with empty styleS shows just "A".
        If Len(styleS) > 0 Then
            lbldspri.Text = "Primary: " & styleP
            lbldsbu.Text = "Backup: " & styleS
        Else
            lbldspri.Text = styleP
            lbldsbu.Text = styleS
        End If
	End Sub
End Class
