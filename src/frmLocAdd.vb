' Prompts for a location name; the button clicked sets cancelflag and, on accept, the trimmed
' label before the form closes.
Partial Friend Class frmLocAdd
	Inherits System.Windows.Forms.Form
	
	
	Private Sub cmdAction_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAction.Click
		Select Case cmdAction.GetIndex(eventSender)
			Case 0
				cancelflag = False
				label = Trim(txtLocation.Text)
			Case 1
				' Cancel leaves label unchanged.
				cancelflag = True
		End Select
		Me.Close()
	End Sub
	
	Private Sub frmLocAdd_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		CenterForm(Me)
	End Sub
End Class
