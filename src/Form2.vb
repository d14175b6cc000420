''' <summary>
''' Preview of the news: Form1 fills WebBrowser1 and colours calnera_panel with the news' colour.
''' </summary>
Public Class Form2

End Class
