''' <summary>
''' Opens the EPFO employer portal, where the employer registers the digital signature (DSC) by hand.
''' </summary>
Public Class Upload_digital_sign

    Public Sub New()
        InitializeComponent()
        set_theme_in_forms(Me)
    End Sub

    Private Sub Upload_digital_sign_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Maximized
        WebBrowser1.Navigate("https://unifiedportal-emp.epfindia.gov.in/epfo/")
    End Sub

End Class
