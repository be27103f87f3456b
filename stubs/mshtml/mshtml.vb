' Stand-in for the mshtml interop assembly (the Internet Explorer page model), written for this program.
' It declares only the page interfaces and members that the Upload_* forms call. As in the real assembly,
' each HTMLX interface inherits DispHTMLX. Nothing here builds a page: the browser control hands one in.
Namespace mshtml

    Public Interface IHTMLElementCollection
        ReadOnly Property length As Integer
        Function item(Optional ByVal name As Object = Nothing, Optional ByVal index As Object = Nothing) As Object
    End Interface

    Public Interface IHTMLWindow2
        Function execScript(ByVal code As String, Optional ByVal language As String = "JScript") As Object
    End Interface

    Public Interface DispHTMLDocument
        ReadOnly Property forms As IHTMLElementCollection
        ReadOnly Property parentWindow As IHTMLWindow2
    End Interface

    Public Interface HTMLDocument
        Inherits DispHTMLDocument
    End Interface

    Public Interface DispHTMLFormElement
        Function item(Optional ByVal name As Object = Nothing, Optional ByVal index As Object = Nothing) As Object
    End Interface

    Public Interface HTMLFormElement
        Inherits DispHTMLFormElement
    End Interface

    Public Interface DispHTMLInputElement
        Property value As String
        Sub click()
    End Interface

    Public Interface HTMLInputElement
        Inherits DispHTMLInputElement
    End Interface

End Namespace
