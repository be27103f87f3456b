Imports System.Reflection

' Drives the real forms as a user would: fills a dialog when it shows, and answers the message boxes
' (their texts are kept in Messages so that a test can read what the program said).
Public Module UI
    Public ReadOnly Messages As New List(Of String)
    Public Answer As DialogResult = DialogResult.Yes
    Private ReadOnly pending As New List(Of KeyValuePair(Of Form, Action))
    Private timer As Timer

    ' Runs action once, the first time form is visible (e.g. inside its ShowDialog).
    Public Sub WhenShown(ByVal form As Form, ByVal action As Action)
        pending.Add(New KeyValuePair(Of Form, Action)(form, action))
        Hook()
    End Sub

    ' A WinForms timer also ticks inside the modal loops of ShowDialog and MsgBox.
    Public Sub Hook()
        If timer Is Nothing Then
            timer = New Timer With {.Interval = 50}
            AddHandler timer.Tick, AddressOf OnIdle
            timer.Start()
        End If
    End Sub

    Public Sub Pump(Optional ByVal times As Integer = 20)
        Hook()
        For i As Integer = 1 To times
            Application.DoEvents()
            Threading.Thread.Sleep(20)
            OnIdle(Nothing, EventArgs.Empty)
        Next
    End Sub

    Private Sub OnIdle(ByVal sender As Object, ByVal e As EventArgs)
        For Each p In pending.ToArray()
            If p.Key.Visible Then
                pending.Remove(p)
                p.Key.BeginInvoke(p.Value)
            End If
        Next
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                Dim text = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                Messages.Add(CStr(text.GetValue(f)).Trim())
                f.DialogResult = Answer
            End If
        Next
    End Sub

    Public Function LastMessage() As String
        Return If(Messages.Count = 0, "", Messages(Messages.Count - 1))
    End Function

    ' Raises a control's protected On... method as the user's mouse does (e.g. "OnDoubleClick").
    Public Sub Raise(ByVal control As Control, ByVal method As String, ByVal args As EventArgs)
        control.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {args})
    End Sub

    ' Clicks a row's column 1 as a user does (the current cell moves there, then CellClick).
    Public Sub ClickCell(ByVal grid As DataGridView, ByVal row As Integer)
        grid.CurrentCell = grid.Rows(row).Cells(1)
        Raise(grid, "OnCellClick", New DataGridViewCellEventArgs(1, row))
    End Sub

    ' Runs action on the first open form named formName (forms made with New have no default instance).
    Public Sub WhenOpen(ByVal formName As String, ByVal action As Action(Of Form))
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                   If f.Name = formName AndAlso f.Visible Then
                                       t.Stop()
                                       f.BeginInvoke(Sub() Closing(f, Sub() action(f)))
                                       Return
                                   End If
                               Next
                           End Sub
        t.Start()
    End Sub

    ' Runs action, then closes the dialog it runs in, so a failed step never leaves a modal open; a
    ' fault is kept in Messages.
    Public Sub Closing(ByVal f As Form, ByVal action As Action)
        Try
            action()
        Catch ex As Exception
            Messages.Add(ex.ToString())
        Finally
            f.Close()
        End Try
    End Sub
End Module
