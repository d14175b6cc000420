' Stand-in for Zoople's HTMLEditControl, a third-party HTML editor that no package registry serves.
' A tool strip above a box that holds the document's HTML for editing, with only the members that
' Form1 and its designer use. There is no licence service here: no key is taken as valid.
Namespace Zoople
    Public Class HTMLEditControl
        Inherits UserControl

        Private ReadOnly tool_strip As New ToolStrip()
        Private ReadOnly editor As New TextBox With {.Multiline = True, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill}
        Private css_text As String

        Public Sub New()
            tool_strip.Items.Add("Unlicensed")
            Controls.Add(editor)
            Controls.Add(tool_strip)
        End Sub

        Public Property AllowDragInternal As Boolean
        Public Property BaseURL As String
        Public Property CleanMSWordHTMLOnPaste As Boolean
        Public Property FontsList As String
        Public Property HiddenButtons As String
        Public Property ImageStorageLocation As String
        Public Property InCodeView As Boolean
        Public Property LanguageFile As String
        Public Property LicenceKey As String
        Public Property UseParagraphAsDefault As Boolean

        Public ReadOnly Property ToolstripItems As ToolStripItemCollection
            Get
                Return tool_strip.Items
            End Get
        End Property

        Public Property ToolstripImageScalingSize As Size
            Get
                Return tool_strip.ImageScalingSize
            End Get
            Set(value As Size)
                tool_strip.ImageScalingSize = value
            End Set
        End Property

        ' The document keeps one body: body tags in HTML that is set are not kept.
        Public Property DocumentHTML As String
            Get
                Return editor.Text
            End Get
            Set(value As String)
                editor.Text = Regex.Replace(If(value, ""), "</?body[^>]*>", "", RegexOptions.IgnoreCase)
            End Set
        End Property

        Public Property CSSText As String
            Get
                Return css_text
            End Get
            Set(value As String)
                css_text = value
                Dim background As Match = Regex.Match(If(value, ""), "background-color:\s*([^;}]+)")
                If background.Success Then editor.BackColor = ColorTranslator.FromHtml(background.Groups(1).Value.Trim())
            End Set
        End Property

        Public Property EditingDisabled As Boolean
            Get
                Return editor.ReadOnly
            End Get
            Set(value As Boolean)
                editor.ReadOnly = value
            End Set
        End Property

        Public Function InsertHTMLElement(tagName As String) As Element
            Dim position As Integer = editor.SelectionStart
            editor.Text = editor.Text.Insert(position, "<" & tagName & ">")
            Return New Element(editor, position + tagName.Length + 1)
        End Function

        ' An element inserted into the document; its attributes are written into its tag.
        Public Class Element
            Private ReadOnly editor As TextBox
            Private ReadOnly attributes_end As Integer

            Friend Sub New(editor As TextBox, attributesEnd As Integer)
                Me.editor = editor
                attributes_end = attributesEnd
            End Sub

            Public Sub SetAttribute(name As String, value As String)
                editor.Text = editor.Text.Insert(attributes_end, " " & name & "=""" & value & """")
            End Sub
        End Class
    End Class
End Namespace
