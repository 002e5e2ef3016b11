Imports System.Reflection

''' <summary>
''' Answers the modal dialogs and message boxes that the program's code opens while a test runs:
''' each new modal form is handed to the next answer in turn, which fills it in and closes it;
''' one with no answer left is cancelled.
''' Shown keeps "caption: text" of each one (text as a message box holds it).
''' </summary>
Public Class Dialogs
    Implements IDisposable

    Public ReadOnly Shown As New List(Of String)
    Private ReadOnly answers As New Queue(Of Action(Of Form))
    Private ReadOnly seen As New HashSet(Of Form)
    Private WithEvents ticker As New Timer With {.Interval = 30}

    Public Sub New(ByVal ParamArray answer() As Action(Of Form))
        For Each a As Action(Of Form) In answer
            answers.Enqueue(a)
        Next
        ticker.Start()
    End Sub

    ''' <summary>An answer that closes the dialog with this result.</summary>
    Public Shared Function Press(ByVal result As DialogResult) As Action(Of Form)
        Return Sub(f) f.DialogResult = result
    End Function

    Private Sub ticker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles ticker.Tick
        ' A dialog that was closed may be shown again, and then needs another answer.
        seen.RemoveWhere(Function(f) Not f.Visible)
        For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form)())
            If f.Modal AndAlso seen.Add(f) Then
                Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                Shown.Add(f.Text & ": " & If(text Is Nothing, "", CStr(text.GetValue(f))))
                If answers.Count = 0 Then
                    f.DialogResult = DialogResult.Cancel
                Else
                    answers.Dequeue()(f)
                End If
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ticker.Dispose()
    End Sub

End Class
