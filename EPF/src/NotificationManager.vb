''' <summary>
''' A short notice shown at the bottom right of a form. It does not take the focus and closes
''' itself after delayMs milliseconds.
''' </summary>
Public Class NotificationManager

    Public Shared Sub Show(ByVal owner As Form, ByVal text As String, ByVal colour As Color, ByVal delayMs As Integer)
        Dim f As New NoticeForm
        Dim lbl As New Label
        lbl.Text = text
        lbl.Dock = DockStyle.Fill
        lbl.TextAlign = ContentAlignment.MiddleCenter
        lbl.Font = New Font("Calibri", 11.25!, FontStyle.Bold)
        f.Controls.Add(lbl)
        f.FormBorderStyle = FormBorderStyle.None
        f.ShowInTaskbar = False
        f.StartPosition = FormStartPosition.Manual
        f.BackColor = colour
        f.Size = New Size(300, 50)
        Dim r As Rectangle = owner.RectangleToScreen(owner.ClientRectangle)
        f.Location = New Point(r.Right - f.Width - 10, r.Bottom - f.Height - 10)
        Dim t As New System.Windows.Forms.Timer
        ' A Timer refuses an interval of 0.
        t.Interval = Math.Max(1, delayMs)
        AddHandler t.Tick, Sub()
                               t.Dispose()
                               f.Close()
                           End Sub
        ' An MDI child cannot own a window, so its MDI parent does.
        f.Show(If(owner.MdiParent, owner))
        t.Start()
    End Sub

    Private Class NoticeForm
        Inherits Form

        Protected Overrides ReadOnly Property ShowWithoutActivation As Boolean
            Get
                Return True
            End Get
        End Property
    End Class

End Class
