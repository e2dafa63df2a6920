''' <summary>
''' Runs a form's own Private event handler by its name, as the form's events would.
''' </summary>
Friend Module FormHandlers

    Friend Sub RunHandler(ByVal Form As Object, ByVal Name As String)
        Dim Handler As Reflection.MethodInfo = Form.GetType().GetMethod(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Try
            Handler.Invoke(Form, New Object() {Form, EventArgs.Empty})
        Catch ex As Reflection.TargetInvocationException
            Throw ex.InnerException
        End Try
    End Sub

End Module

''' <summary>
''' Answers the next modal form of type T (and that title, where one is given) that a handler
''' opens: once the form is open, the
''' action sets its controls and ends it, as a user would. A check that fails in the action
''' closes the form and is thrown again when the answer is disposed.
''' </summary>
Friend Class DialogAnswer(Of T As Form)
    Implements IDisposable

    Private WithEvents Poll As New Timer With {.Interval = 50}
    Private ReadOnly Answer As Action(Of T)
    Private ReadOnly Title As String
    Private Failure As Exception

    Friend Sub New(ByVal Answer As Action(Of T), Optional ByVal Title As String = Nothing)
        Me.Answer = Answer
        Me.Title = Title
        Poll.Start()
    End Sub

    Private Sub Poll_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Poll.Tick
        ' the newest first; a message box is not among the open forms, but it is the active one
        Dim Forms As New List(Of Form)(Application.OpenForms.Cast(Of Form)().Reverse())
        If Form.ActiveForm IsNot Nothing Then Forms.Insert(0, Form.ActiveForm)
        For Each Open As Form In Forms
            If TypeOf Open Is T AndAlso Open.Visible AndAlso (Title Is Nothing OrElse Open.Text = Title) Then
                Poll.Stop()
                Try
                    Answer(DirectCast(Open, T))
                Catch ex As Exception
                    ' a failed check ends the dialog, and the test fails when the answer ends
                    Failure = ex
                    Open.Close()
                End Try
                Exit For
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Poll.Dispose()
        If Failure IsNot Nothing Then Throw Failure
    End Sub

End Class
