' Holds the MDI parent form's shared MySQL command, adapter and dataset fields, two public date
' pickers and a text-file path, plus its construction and disposal.
Imports MySqlBackup
Imports MySql.Data.MySqlClient
Partial Public Class MDIParent1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim cmd As New MySqlCommand
    Dim ds As New DataSet
    Dim adp As New MySqlDataAdapter
    ''' <summary>
    ''' The path is built from Application.StartupPath, so it follows the executable's folder.
    ''' </summary>
    Dim FILE_NAME As String = Application.StartupPath & "\ESI.txt"
    Dim rich As New RichTextBox
    Public d1 As New DateTimePicker
    Public d2 As New DateTimePicker

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
