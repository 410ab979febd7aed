' Stand-in for mshtml.HTMLDocumentClass, the document of Internet Explorer's web-browser control,
' which can't be had here. It holds no page: focus gives the focus to the browser it belongs to.
Namespace Global.mshtml

    Public Class HTMLDocumentClass

        Private mobjBrowser As Control

        Friend Sub New(ByVal objBrowser As Control)
            mobjBrowser = objBrowser
        End Sub

        Public Sub focus()
            mobjBrowser.Focus()
        End Sub

    End Class

End Namespace
