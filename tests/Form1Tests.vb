Imports CalneRa.My

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The jobs of the News and Order Supplies tabs, through Form1 as the program opens it.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' Every test changes this one shared settings instance, which is why the assembly runs its
    ''' tests one at a time.
    ''' </summary>
    Private ReadOnly settings As MySettings = MySettings.Default
    Private form As Form1

    Public Sub New()
        ' As on a first start: nothing saved, each setting at its default.
        For Each setting As Configuration.SettingsProperty In settings.Properties
            ' Both the value and its serialized text are cleared, so nothing that an earlier test
            ' set or saved carries over.
            settings(setting.Name) = Nothing
            settings.PropertyValues(setting.Name).SerializedValue = Nothing
        Next
    End Sub

    ''' <summary>
    ''' Tests set the settings they need before calling this, because the form reads them while it
    ''' opens.
    ''' </summary>
    Private Sub Start()
        form = New Form1()
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The open forms are copied first because disposing a form removes it from OpenForms
        ' during the loop. This also closes previews and dialogs.
        For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
            open.Dispose()
        Next
    End Sub

    <Fact>
    Public Sub Start_ShowsSavedNewsAndOrderItemsAndAddsAddImageButton()
        ' The editor shows this news without its body tag. The CSS takes White, from
        ' background_color at its default, not the colour in the tag.
        settings.news_content_html = "<body style='background-color:#123456'><p>Saved news</p>"
        settings.order_items.AddRange({"Paper", "Toner"})

        Start()

        Assert.Equal("NorlaTo Suite Admin", form.Text)
        Assert.Equal("<p>Saved news</p>", form.HtmlEditControl1.DocumentHTML)
        Assert.Equal("body {background-color: White}", form.HtmlEditControl1.CSSText)
        ' The trailing empty entry means the box's text ends with a line break after the last
        ' item.
        Assert.Equal({"Paper", "Toner", ""}, form.order_items.Lines)
        Assert.Contains(form.HtmlEditControl1.ToolstripItems.Cast(Of ToolStripItem)(), Function(item) item.ToolTipText = "Add Image" AndAlso item.Image IsNot Nothing)
    End Sub

    <Fact>
    Public Sub Closing_SavesEditedNewsAndOrderLinesForTheNextStart()
        Start()
        ' The text goes straight into the editor's inner text box, as typing would.
        form.HtmlEditControl1.Controls.OfType(Of TextBox)().Single().Text = "<p>Typed news</p>"
        ' The empty middle line is not saved: the saved list is just Paper and Toner.
        form.order_items.Text = "Paper" & vbLf & vbLf & "Toner"

        form.Close()
        ' Reload reads back what closing wrote, so the asserts check saved values rather than
        ' values in memory.
        settings.Reload()

        Assert.Equal("<body style='background-color:White'><p>Typed news</p>", settings.news_content_html)
        Assert.Equal(Color.White.ToArgb(), settings.background_color.ToArgb())
        Assert.Equal({"Paper", "Toner"}, settings.order_items.Cast(Of String)())
        ' A second start shows that the saved news and lines load again.
        Start()
        Assert.Equal("<p>Typed news</p>", form.HtmlEditControl1.DocumentHTML)
        Assert.Equal({"Paper", "Toner", ""}, form.order_items.Lines)
    End Sub

    <Fact>
    Public Sub AddImage_InsertsTheChosenImageAsDataUri()
        Dim image As String = Path.Combine(Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "calnera_images")).FullName, "test.png")
        Dim bytes As Byte() = {137, 80, 78, 71, 1, 2, 3}
        ' The expected tag embeds these same bytes, in base64.
        File.WriteAllBytes(image, bytes)
        Start()
        form.OpenFileDialog1.FileName = image

        ' The click blocks in the open dialog's modal loop, and the DialogAnswers timer ticks
        ' inside that loop to press Open.
        Using New DialogAnswers("Open")
            form.HtmlEditControl1.ToolstripItems.Cast(Of ToolStripItem)().Single(Function(item) item.ToolTipText = "Add Image").PerformClick()
        End Using

        Assert.Equal("<img src=""data:image/png;base64," & Convert.ToBase64String(bytes) & """>", form.HtmlEditControl1.DocumentHTML)
    End Sub

    <Fact>
    Public Sub ClearNews_YesEmptiesTheEditorAndNoKeepsTheNews()
        ' The colour is set before start. Emptying CSSText afterwards shows that Yes rebuilds the
        ' CSS from this setting, giving Red.
        settings.background_color = Color.Red
        Start()
        form.HtmlEditControl1.DocumentHTML = "<p>News</p>"
        form.HtmlEditControl1.CSSText = ""

        Using New DialogAnswers("No")
            form.clear_html_news.PerformClick()
        End Using
        Assert.Equal("<p>News</p>", form.HtmlEditControl1.DocumentHTML)

        Using New DialogAnswers("Yes")
            form.clear_html_news.PerformClick()
        End Using
        Assert.Equal("", form.HtmlEditControl1.DocumentHTML)
        Assert.Equal("body {background-color: Red}", form.HtmlEditControl1.CSSText)
    End Sub

    <Fact>
    Public Sub BackgroundColor_ChosenColourReachesSettingsAndCss()
        Start()
        ' The preset colour is the one the dialog returns when OK is pressed.
        form.ColorDialog1.Color = Color.Red

        Using New DialogAnswers("OK")
            form.background_color.PerformClick()
        End Using

        Assert.Equal(Color.Red.ToArgb(), form.background_color.BackColor.ToArgb())
        Assert.Equal(Color.Red.ToArgb(), settings.background_color.ToArgb())
        Assert.Equal("body {background-color: Red}", form.HtmlEditControl1.CSSText)
    End Sub

    <Fact>
    Public Sub PreviewNews_ShowsTheNewsInForm2FramedInItsColour()
        settings.background_color = Color.FromArgb(&H12, &H34, &H56)
        Start()
        form.HtmlEditControl1.DocumentHTML = "<p>News</p>"

        ' The click returns with the preview still open, so the preview is found among the open
        ' forms.
        form.Button2.PerformClick()

        Dim preview As Form2 = Application.OpenForms.OfType(Of Form2)().Single()
        ' The preview receives the same body-tagged HTML that an upload writes to the server.
        Assert.Equal("<body style='background-color:#123456'><p>News</p>", preview.WebBrowser1.DocumentText)
        Assert.Equal(settings.background_color.ToArgb(), preview.calnera_panel._FillColor.ToArgb())
    End Sub

    ' The folder that README's command serves through stubs/ftp-server as ftp.quizhost.example.
    Private ReadOnly server As String = Path.Combine(Path.GetTempPath(), "quizhost")

    <Fact>
    Public Sub UploadNews_PutsTheNewsWithItsBodyTagOnTheServer()
        settings.background_color = Color.FromArgb(&H12, &H34, &H56)
        Start()
        form.HtmlEditControl1.DocumentHTML = "<p>News</p>"
        ' The old file is deleted, so only this upload can make the assertion pass.
        File.Delete(Path.Combine(server, "gsg_news2.html"))

        ' Yes confirms the transfer, and OK dismisses the message that follows it.
        Using New DialogAnswers("Yes", "OK")
            form.upload_html_news.PerformClick()
        End Using

        Assert.Equal("<body style='background-color:#123456'><p>News</p>", File.ReadAllText(Path.Combine(server, "gsg_news2.html")))
        AssertRefusedTransferShowsTheError(form.upload_html_news, "gsg_news2.html")
    End Sub

    <Fact>
    Public Sub DownloadNews_FillsTheEditorAndTakesTheNewsColour()
        ' After the download, the editor drops the body tag. The colour goes into the setting and
        ' into the CSS as hex, #654321, rather than a name.
        File.WriteAllText(Path.Combine(server, "gsg_news2.html"), "<body style='background-color:#654321'><p>Server news</p>")
        Start()

        Using New DialogAnswers("Yes", "OK")
            form.download_html_news.PerformClick()
        End Using

        Assert.Equal("<p>Server news</p>", form.HtmlEditControl1.DocumentHTML)
        Assert.Equal(Color.FromArgb(&H65, &H43, &H21).ToArgb(), settings.background_color.ToArgb())
        Assert.Equal("body {background-color: #654321}", form.HtmlEditControl1.CSSText)
    End Sub

    <Fact>
    Public Sub DownloadNews_FailedDownloadShowsTheErrorAndKeepsTheNews()
        Start()
        form.HtmlEditControl1.DocumentHTML = "<p>Local news</p>"

        ' After a refused download, the local news stays in the editor.
        AssertRefusedTransferShowsTheError(form.download_html_news, "gsg_news2.html")

        Assert.Equal("<p>Local news</p>", form.HtmlEditControl1.DocumentHTML)
    End Sub

    <Fact>
    Public Sub UploadOrderSupplyItems_PutsTheListOnTheServer()
        Start()
        form.TabControl1.SelectedTab = form.TabPage2
        form.order_items.Text = "Paper" & vbLf & "Toner"
        File.Delete(Path.Combine(server, "gsg_order_supplies_items.txt"))

        Using New DialogAnswers("Yes", "OK")
            form.Button1.PerformClick()
        End Using

        ' The file must match the box's text exactly, line break included.
        Assert.Equal(form.order_items.Text, File.ReadAllText(Path.Combine(server, "gsg_order_supplies_items.txt")))
        AssertRefusedTransferShowsTheError(form.Button1, "gsg_order_supplies_items.txt")
    End Sub

    ' The server refuses the transfer when a folder stands where the file would be.
    Private Sub AssertRefusedTransferShowsTheError(transfer As Button, name As String)
        ' Any file already at that path is deleted first, so the folder can be created in its
        ' place.
        Dim folder As String = Path.Combine(server, name)
        File.Delete(folder)
        Directory.CreateDirectory(folder)
        Try
            Using answers As New DialogAnswers("Yes", "OK")
                transfer.PerformClick()
                ' The last dialog answered, after Yes, must be the one captioned Error.
                Assert.Equal("Error", answers.Captions.Last())
            End Using
        Finally
            ' The folder is removed even when an assertion fails, so later tests can write the
            ' file again.
            Directory.Delete(folder)
        End Try
        ' After the failure, the form's cursor must be back to the default one.
        Assert.Equal(Cursors.Default, form.Cursor)
    End Sub
End Class
