' Stand-in for System.Windows.Forms.WebBrowser, which has no browser engine under Mono (its Document
' stays Nothing). In the global namespace, so that Form2's WebBrowser binds to it. It shows the text
' of the HTML that it is given, tags left out.
Public Class WebBrowser
    Inherits TextBox

    Private document_text As String = ""

    Public Sub New()
        Multiline = True
        [ReadOnly] = True
        Document = New BrowserDocument(Me)
    End Sub

    Public ReadOnly Property Document As BrowserDocument

    Public Property DocumentText As String
        Get
            Return document_text
        End Get
        Set(value As String)
            document_text = If(value, "")
            Text = Regex.Replace(document_text, "<[^>]*>", "")
        End Set
    End Property

    Public Class BrowserDocument
        Private ReadOnly browser As WebBrowser

        Friend Sub New(browser As WebBrowser)
            Me.browser = browser
        End Sub

        Public Sub OpenNew(replaceInHistory As Boolean)
            browser.DocumentText = ""
        End Sub
    End Class
End Class
