' Stand-in for the ButtonArray of Microsoft.VisualBasic.Compatibility.VB6 (not to be had here):
' it numbers the buttons given to SetIndex and raises one Click event for all of them, with the
' clicked button as sender, so that GetIndex tells which one it was.
Imports System.ComponentModel

Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Class ButtonArray
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly indexes As New Dictionary(Of Button, Short)

        Public Event Click As EventHandler

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Sub SetIndex(ByVal button As Button, ByVal index As Short)
            If Not indexes.ContainsKey(button) Then AddHandler button.Click, AddressOf OnButtonClick
            indexes(button) = index
        End Sub

        Public Function GetIndex(ByVal button As Object) As Short
            Return indexes(CType(button, Button))
        End Function

        Private Sub OnButtonClick(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent Click(sender, e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
