''' <summary>
''' Small progress window for long jobs that run on the UI thread (imports, restore, backup, mail).
''' ShowProgress opens it without blocking over the owner; UpdateProgress paints at once.
''' </summary>
Public Class ProgressWaitForm

    Public Shared Function ShowProgress(ByVal owner As Form) As ProgressWaitForm
        Dim f As New ProgressWaitForm
        ' An MDI child cannot own a window, so the window goes over the child's top-level form.
        f.Show(owner.TopLevelControl)
        Application.DoEvents()
        Return f
    End Function

    Public Sub UpdateProgress(ByVal percent As Integer, ByVal message As String)
        ProgressBar1.Value = percent
        Label1.Text = message
        ' The caller keeps the UI thread busy, so the window is painted here.
        Application.DoEvents()
    End Sub

End Class
