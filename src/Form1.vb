Imports System.Drawing.Text
Imports System.IO
Imports System.Net
Imports Zoople.HTMLEditControl
Imports System.Drawing.Imaging

Public Class Form1
    Dim web_color As String = ""
    ''' <summary>
    ''' Runs on close and persists both editors. The news HTML is stored with a body tag prefix
    ''' carrying the current background colour, which is the same shape the upload writes and the
    ''' download and preview parse back.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        web_color = ColorTranslator.ToHtml(My.Settings.background_color)
        My.Settings.news_content_html = "<body style='background-color:" & web_color & "'>" + HtmlEditControl1.DocumentHTML
        My.Settings.order_items.Clear()
        ' Only non-empty lines are kept, so blank lines typed between items are dropped and do not
        ' come back on the next load.
        For Each line As String In order_items.Lines
            If line.Length > 0 Then
                My.Settings.order_items.Add(line)
            End If
        Next
        My.Settings.Save()
    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Makes sure the fixed image folder exists before it is handed to the editor as its image
        ' storage location and used by the image picker as its starting folder.
        Dim folderPath As String = "C:\NorlaTo\images"
        If Not Directory.Exists(folderPath) Then
            Directory.CreateDirectory(folderPath)
        End If

        HtmlEditControl1.ImageStorageLocation = folderPath
        ' Semicolon-separated toolbar item names to hide; the built-in image button is among them
        ' and is replaced by the custom button added below.
        HtmlEditControl1.HiddenButtons = "InsertImageToolStripButton;tsbPrint;tsbSuperscript;tsbSubscript;tsbRemoveFormatting;tsbOrderedList;tsbUnorderedList;tsbInsertLink;tsbRemoveLink;TableOptionsToolStripMenuItem;tsbBackColor;FormatSelectionCombo;tsbElementProperties;ShowCode;ShowEditor"
        ' Loads the saved HTML, which may already start with a coloured body tag; the CSS rule set
        ' next also applies the saved colour while editing.
        HtmlEditControl1.DocumentHTML = My.Settings.news_content_html
        web_color = ColorTranslator.ToHtml(My.Settings.background_color)
        HtmlEditControl1.CSSText = "body {background-color: " & web_color & "}"
        HtmlEditControl1.LicenceKey = "YOUR_LICENCE_KEY"

        ' Adds a custom toolbar button whose image comes from the resource named icon2; its click
        ' is wired to the picker that embeds images inline.
        Dim addImageButton As ToolStripItem = HtmlEditControl1.ToolstripItems.Add(My.Resources.ResourceManager.GetObject("icon2"))
        addImageButton.Width = 150
        addImageButton.AutoSize = True
        addImageButton.ToolTipText = "Add Image"
        AddHandler addImageButton.Click, AddressOf addImageButton_Click

        ' Rebuilds the text box from the saved items, one per line. Each item is followed by CRLF,
        ' so the text ends with an empty line that the closing handler skips.
        order_items.Clear()
        For Each item As String In My.Settings.order_items
            order_items.Text = order_items.Text & item & vbCrLf
        Next
    End Sub

    Private Sub addImageButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim imagePath As String = ""
        OpenFileDialog1.InitialDirectory = "C:\NorlaTo\images\"
        OpenFileDialog1.Filter = "Image Files|*.jpg;*.png;*.gif"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.RestoreDirectory = True
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            imagePath = OpenFileDialog1.FileName
            ' Embeds the whole file as a data URI, so the image does not depend on the storage
            ' folder. For "photo.png" the extension ".png" loses its dot, giving
            ' "data:image/png;base64,..." followed by the file bytes.
            HtmlEditControl1.InsertHTMLElement("img").SetAttribute("src", "data:image/" + New System.IO.FileInfo(imagePath).Extension.Remove(0, 1) + ";base64," & Base64fromImage(imagePath))

        End If

    End Sub
    ''' <summary>
    ''' Reads the entire file into memory and returns it as Base64, with no size limit.
    ''' </summary>
    Private Function Base64fromImage(ImagePath As String) As String
        Dim buffer() As Byte = System.IO.File.ReadAllBytes(ImagePath)
        Return Convert.ToBase64String(buffer)
    End Function
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim response As Integer
        response = MessageBox.Show("Upload Order Supplies Items to server?", "NorlaTo Order Supplies", MessageBoxButtons.YesNo)
        If response = DialogResult.No Then
            Return
        ElseIf response = DialogResult.Yes Then
            Try
                ' A failed ping stops the upload before any credentials are used. Any exception
                ' raised in this block, including from the ping, is shown in full by the Catch
                ' below, and the success message is skipped.
                If My.Computer.Network.Ping("ftp.quizhost.example") = False Then
                    Me.Cursor = Cursors.Default
                    MsgBox("Unable to establish a connection to quizhost server!")
                    Return
                End If
                Me.Cursor = Cursors.WaitCursor

                Dim client As System.Net.WebClient = New System.Net.WebClient
                client.Credentials = New System.Net.NetworkCredential("user@quizhost.example", My.Settings.ftp_password)
                ' Overwrites the remote text file with the text box contents exactly as shown,
                ' blank lines included, unlike the filtered copy saved on close.
                client.UploadString("ftp://ftp.quizhost.example/gsg_order_supplies_items.txt", order_items.Text)
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                MsgBox(ex.ToString(), vbInformation, "Error")
                Return
            End Try
            Me.Cursor = Cursors.Default
            MsgBox("Order Supplies items uploaded successfully!")
        End If

    End Sub
    Private Sub upload_html_news_Click(sender As System.Object, e As System.EventArgs) Handles upload_html_news.Click
        Dim response As Integer
        response = MessageBox.Show("Upload news file to server?", "NorlaTo News", MessageBoxButtons.YesNo)
        If response = DialogResult.No Then
            Return
        ElseIf response = DialogResult.Yes Then
            Try
                If My.Computer.Network.Ping("ftp.quizhost.example") = False Then
                    Me.Cursor = Cursors.Default
                    MsgBox("Unable to establish a connection to quizhost server!")
                    Return
                End If
                Me.Cursor = Cursors.WaitCursor

                Dim client As System.Net.WebClient = New System.Net.WebClient
                client.Credentials = New System.Net.NetworkCredential("user@quizhost.example", My.Settings.ftp_password)
                ' Re-reads the saved colour rather than the editor CSS, then prepends the same
                ' body tag used on close, so the download below can recover the colour from the
                ' file.
                web_color = ColorTranslator.ToHtml(My.Settings.background_color)
                client.UploadString("ftp://ftp.quizhost.example/gsg_news2.html", "<body style='background-color:" & web_color & "'>" + HtmlEditControl1.DocumentHTML)
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                MsgBox(ex.ToString(), vbInformation, "Error")
                Return
            End Try
            Me.Cursor = Cursors.Default
            MsgBox("News file uploaded successfully!")
        End If

    End Sub
    Private Sub download_html_news_Click(sender As Object, e As System.EventArgs) Handles download_html_news.Click
        Dim response As DialogResult
        response = MessageBox.Show("Download news from the server and overwrite the local news?", "NorlaTo Suite News", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If response = DialogResult.No Then
            Return
        ElseIf response = DialogResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            Dim content As String = ""
            Try
                Dim client As WebClient = New WebClient()
                client.Credentials = New NetworkCredential("user@quizhost.example", My.Settings.ftp_password)
                content = client.DownloadString("ftp://ftp.quizhost.example/gsg_news2.html")
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                MsgBox(ex.ToString(), vbInformation, "Error")
                Return
            End Try

            ' Content of six characters or fewer is ignored, and the local editor keeps its
            ' current document.
            If content.Length > 6 Then

                HtmlEditControl1.DocumentHTML = content
                'get background-color from content and set the backcolor of the button and of the editor's html
                If content.Contains("background-color:") Then
                    Dim wcolor As String = ""
                    Dim firstString As String = "background-color:"
                    Dim secondString As String = "'>"
                    Dim firstPos As Integer = content.IndexOf(firstString)
                    ' The colour is taken only when it is followed by the "'>" that closes the
                    ' body prefix this program writes. For "<body
                    ' style='background-color:#FF0000'>", firstPos is 13 and secondPos is 37. Mid
                    ' then starts at 1-based position 31 and reads 7 characters, which gives
                    ' "#FF0000".
                    Dim secondPos As Integer = content.IndexOf(secondString, firstPos + firstString.Length)
                    If firstPos > -1 AndAlso secondPos > -1 Then
                        wcolor = Strings.Mid(content, firstPos + firstString.Length + 1, secondPos - firstPos - firstString.Length)
                        ' A value FromHtml cannot parse is silently ignored: the document is still
                        ' replaced, but the saved colour and the CSS stay as they were.
                        Try
                            Dim newsColor As Color = ColorTranslator.FromHtml(wcolor)

                            My.Settings.background_color = newsColor
                            My.Settings.Save()
                            HtmlEditControl1.CSSText = "body {background-color: " & wcolor & "}"


                        Catch ex As Exception

                        End Try

                    End If

                End If
            End If



            Me.Cursor = Cursors.Default
            MsgBox("News file download successfully!")
        End If
    End Sub

    Private Sub clear_html_news_Click(sender As System.Object, e As System.EventArgs) Handles clear_html_news.Click
        Dim response As DialogResult
        response = MessageBox.Show("Clear the local news?", "NorlaTo News", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If response = DialogResult.No Then
            Return
        Else
            ' Only the editor is cleared. The saved news HTML is overwritten by the next close or
            ' preview.
            HtmlEditControl1.DocumentHTML = ""
            web_color = ColorTranslator.ToHtml(My.Settings.background_color)
            HtmlEditControl1.CSSText = "body {background-color: " & web_color & "}"
        End If
    End Sub
    Private Sub background_color_Click(sender As System.Object, e As System.EventArgs) Handles background_color.Click
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            background_color.BackColor = ColorDialog1.Color
            ' The editor CSS uses the dialog colour directly, whereas upload, close and preview
            ' build their body tag from My.Settings.background_color.
            web_color = ColorTranslator.ToHtml(ColorDialog1.Color)
            HtmlEditControl1.CSSText = "body {background-color: " & web_color & "}"
            My.Settings.Save()
        End If
    End Sub


    ''' <summary>
    ''' Saves the current news the same way the closing handler does, shows it in Form2's browser
    ''' and then colours the panel behind it. The colour is parsed from the saved HTML, so it
    ''' matches what was just written.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        web_color = ColorTranslator.ToHtml(My.Settings.background_color)
        My.Settings.news_content_html = "<body style='background-color:" & web_color & "'>" + HtmlEditControl1.DocumentHTML
        My.Settings.Save()
        Form2.Show()
        Form2.WebBrowser1.Document.OpenNew(True)
        Form2.WebBrowser1.DocumentText = My.Settings.news_content_html
        Form2.calnera_panel.Refresh()
        do_news_back_container_color()
    End Sub
    ''' <summary>
    ''' Uses the same extraction as the download handler: the text between "background-color:" and
    ''' the next "'&gt;" is parsed as a colour. An unparsable value leaves the panel fill unchanged.
    ''' </summary>
    Private Sub do_news_back_container_color()
        If My.Settings.news_content_html.Contains("background-color:") Then
            Dim wcolor As String = ""
            Dim content As String = My.Settings.news_content_html
            Dim firstString As String = "background-color:"
            Dim secondString As String = "'>"
            Dim firstPos As Integer = content.IndexOf(firstString)
            Dim secondPos As Integer = content.IndexOf(secondString, firstPos + firstString.Length)
            If firstPos > -1 AndAlso secondPos > -1 Then
                wcolor = Strings.Mid(content, firstPos + firstString.Length + 1, secondPos - firstPos - firstString.Length)

                Try
                    Dim newsColor As Color = ColorTranslator.FromHtml(wcolor)


                    ' The panel is repainted after its fill is set so that the new colour appears
                    ' immediately.
                    Form2.calnera_panel._FillColor = newsColor
                    Form2.calnera_panel.Refresh()

                Catch ex As Exception

                End Try

            End If
        End If
    End Sub

End Class
