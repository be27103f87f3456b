' Shows a web page inside a maximized form, with the browser filling the window. The constructor
' applies the shared theme and wires the page-load handler before the Load event starts
' navigating. Two helpers read the loaded page back, returning Nothing instead of throwing.
Imports System.Data
Imports MySql.Data.MySqlClient
Imports Microsoft.Office.Interop
Imports mshtml

Partial Public Class upload_fund_transfer

    Dim cmd As New MySqlCommand
    Dim cmd1 As New MySqlCommand
    Dim ds As New DataSet
    Dim adp As New MySqlDataAdapter
    Dim reader As MySqlDataReader

    Private Sub upload_fund_transfer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
         Me.WindowState = FormWindowState.Maximized
        WebBrowser1.Navigate("http://memberclaims.epfoservices.in/check_eligibility.php")
        ' Adding the browser and docking it to fill lets the page cover the whole maximized
        ' window.
        Me.Controls.Add(WebBrowser1)
        WebBrowser1.Dock = DockStyle.Fill
    End Sub

    Public Sub New()
        InitializeComponent()
        set_theme_in_forms(Me)
        ' Attached here, before Load navigates, so the first page's completion is not missed.
        AddHandler WebBrowser1.DocumentComplete, AddressOf WebBrowser1_DocumentComplete
    End Sub

    ''' <summary>
    ''' Runs once a page has loaded. The page fills the window and the member works it by hand, so
    ''' nothing is filled in here.
    ''' </summary>
    Private Sub WebBrowser1_DocumentComplete(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_DocumentCompleteEvent)
    End Sub

    Private Function GetCurrentWebForm() As HTMLFormElement
        Try
            ' Only the first form is used; no forms, or no document, yields Nothing.
            If DirectCast(GetCurrentWebDoc(), HTMLDocument).forms.length > 0 Then
                Return DirectCast(DirectCast(GetCurrentWebDoc(), HTMLDocument).forms.item(0), HTMLFormElement)
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Private Function GetCurrentWebDoc() As HTMLDocument
        Try
            ' A document that is not an HTMLDocument makes DirectCast throw, which becomes Nothing
            ' here.
            Return DirectCast(WebBrowser1.Document, HTMLDocument)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
End Class
