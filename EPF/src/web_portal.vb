''' <summary>
''' Sign-in shared by the Upload_* forms that drive an EPFO portal page in their browser control.
''' </summary>
Module web_portal

    ''' <summary>
    ''' Puts the user name into the first text box of the page's form and the password into its
    ''' password box, then sends the form. Returns False, sending nothing, when there is no form or
    ''' it has no password box.
    ''' </summary>
    Public Function portal_login(ByVal form As Object, ByVal user As String, ByVal pass As String) As Boolean
        If form Is Nothing Then Return False
        Try
            Dim user_box As Object = Nothing
            For i As Integer = 0 To form.length - 1
                Dim box As Object = form.item(i)
                If box.type = "text" And user_box Is Nothing Then user_box = box
                If box.type = "password" And user_box IsNot Nothing Then
                    user_box.value = user
                    box.value = pass
                    form.submit()
                    Return True
                End If
            Next
        Catch ex As Exception
        End Try
        Return False
    End Function

End Module
