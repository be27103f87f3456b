' Stand-in for the Internet Explorer browser control AxSHDocVw.AxWebBrowser, written for this program.
' It is a plain stand-in for a renderer: it loads and shows no page. Navigate records the address and then,
' after the caller's code has run on, raises ProgressChange and DocumentComplete as a browser does when a
' page has loaded. Document stays Nothing because no page is made up.
Namespace AxSHDocVw

    Public Class DWebBrowserEvents2_ProgressChangeEvent
        Public progress As Integer
        Public progressMax As Integer

        Public Sub New(ByVal progress As Integer, ByVal progressMax As Integer)
            Me.progress = progress
            Me.progressMax = progressMax
        End Sub
    End Class

    Public Class DWebBrowserEvents2_DocumentCompleteEvent
        Public pDisp As Object
        Public uRL As Object

        Public Sub New(ByVal pDisp As Object, ByVal uRL As Object)
            Me.pDisp = pDisp
            Me.uRL = uRL
        End Sub
    End Class

    Public Delegate Sub DWebBrowserEvents2_ProgressChangeEventHandler(ByVal sender As Object, ByVal e As DWebBrowserEvents2_ProgressChangeEvent)
    Public Delegate Sub DWebBrowserEvents2_DocumentCompleteEventHandler(ByVal sender As Object, ByVal e As DWebBrowserEvents2_DocumentCompleteEvent)

    Public Class AxWebBrowser
        Inherits System.Windows.Forms.Control
        Implements System.ComponentModel.ISupportInitialize

        Public Event ProgressChange As DWebBrowserEvents2_ProgressChangeEventHandler
        Public Event DocumentComplete As DWebBrowserEvents2_DocumentCompleteEventHandler

        Private ReadOnly loadTimer As New System.Windows.Forms.Timer With {.Interval = 1}
        Private currentUrl As String = ""

        Public Sub New()
            AddHandler loadTimer.Tick, AddressOf PageLoaded
        End Sub

        Public Property OcxState As System.Windows.Forms.AxHost.State

        Public ReadOnly Property LocationURL As String
            Get
                Return currentUrl
            End Get
        End Property

        Public ReadOnly Property Document As Object
            Get
                Return Nothing
            End Get
        End Property

        ''' <summary>True while a navigation has not yet completed.</summary>
        Public ReadOnly Property Busy As Boolean
            Get
                Return loadTimer.Enabled
            End Get
        End Property

        ' A later Navigate replaces one that has not finished, so only the last address completes.
        Public Sub Navigate(ByVal URL As String)
            currentUrl = URL
            loadTimer.Stop()
            loadTimer.Start()
        End Sub

        Private Sub PageLoaded(ByVal sender As Object, ByVal e As EventArgs)
            loadTimer.Stop()
            If IsDisposed Then Exit Sub
            RaiseEvent ProgressChange(Me, New DWebBrowserEvents2_ProgressChangeEvent(100, 100))
            RaiseEvent DocumentComplete(Me, New DWebBrowserEvents2_DocumentCompleteEvent(Me, currentUrl))
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then loadTimer.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
