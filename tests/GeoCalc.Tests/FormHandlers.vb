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
