<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.background_color = New System.Windows.Forms.Button()
        Me.download_html_news = New System.Windows.Forms.Button()
        Me.clear_html_news = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.HtmlEditControl1 = New Zoople.HTMLEditControl()
        Me.upload_html_news = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.order_items = New System.Windows.Forms.RichTextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.TabControl1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1014, 501)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.TableLayoutPanel3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1006, 473)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "News"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 6
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.8!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.8!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.8!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 6.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.8!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.8!))
        Me.TableLayoutPanel3.Controls.Add(Me.background_color, 3, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.download_html_news, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.clear_html_news, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label2, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.HtmlEditControl1, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.upload_html_news, 5, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Button2, 4, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(1006, 473)
        Me.TableLayoutPanel3.TabIndex = 3
        '
        'background_color
        '
        Me.background_color.BackColor = My.MySettings.Default.background_color
        Me.background_color.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "background_color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.background_color.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.background_color.Location = New System.Drawing.Point(570, 3)
        Me.background_color.Name = "background_color"
        Me.background_color.Size = New System.Drawing.Size(30, 24)
        Me.background_color.TabIndex = 128
        Me.background_color.UseVisualStyleBackColor = False
        '
        'download_html_news
        '
        Me.download_html_news.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.download_html_news.AutoSize = True
        Me.download_html_news.Location = New System.Drawing.Point(10, 2)
        Me.download_html_news.Margin = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.download_html_news.Name = "download_html_news"
        Me.download_html_news.Size = New System.Drawing.Size(120, 25)
        Me.download_html_news.TabIndex = 2
        Me.download_html_news.Text = "Download News"
        Me.download_html_news.UseVisualStyleBackColor = True
        '
        'clear_html_news
        '
        Me.clear_html_news.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.clear_html_news.AutoSize = True
        Me.clear_html_news.Location = New System.Drawing.Point(238, 2)
        Me.clear_html_news.Margin = New System.Windows.Forms.Padding(0)
        Me.clear_html_news.Name = "clear_html_news"
        Me.clear_html_news.Size = New System.Drawing.Size(90, 25)
        Me.clear_html_news.TabIndex = 3
        Me.clear_html_news.Text = "Clear News"
        Me.clear_html_news.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(443, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(121, 15)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Background Color"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'HtmlEditControl1
        '
        Me.HtmlEditControl1.AllowDragInternal = True
        Me.HtmlEditControl1.BaseURL = Nothing
        Me.HtmlEditControl1.CleanMSWordHTMLOnPaste = True
        Me.TableLayoutPanel3.SetColumnSpan(Me.HtmlEditControl1, 6)
        Me.HtmlEditControl1.CSSText = Nothing
        Me.HtmlEditControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HtmlEditControl1.DocumentHTML = Nothing
        Me.HtmlEditControl1.EditingDisabled = False
        Me.HtmlEditControl1.FontsList = Nothing
        Me.HtmlEditControl1.HiddenButtons = Nothing
        Me.HtmlEditControl1.ImageStorageLocation = Nothing
        Me.HtmlEditControl1.InCodeView = False
        Me.HtmlEditControl1.LanguageFile = Nothing
        Me.HtmlEditControl1.LicenceKey = Nothing
        Me.HtmlEditControl1.Location = New System.Drawing.Point(4, 33)
        Me.HtmlEditControl1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.HtmlEditControl1.Name = "HtmlEditControl1"
        Me.HtmlEditControl1.Size = New System.Drawing.Size(998, 437)
        Me.HtmlEditControl1.TabIndex = 129
        Me.HtmlEditControl1.ToolstripImageScalingSize = New System.Drawing.Size(16, 16)
        Me.HtmlEditControl1.UseParagraphAsDefault = True
        '
        'upload_html_news
        '
        Me.upload_html_news.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.upload_html_news.AutoSize = True
        Me.upload_html_news.Location = New System.Drawing.Point(894, 2)
        Me.upload_html_news.Margin = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.upload_html_news.Name = "upload_html_news"
        Me.upload_html_news.Size = New System.Drawing.Size(102, 25)
        Me.upload_html_news.TabIndex = 1
        Me.upload_html_news.Text = "Upload News"
        Me.upload_html_news.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button2.AutoSize = True
        Me.Button2.Location = New System.Drawing.Point(668, 2)
        Me.Button2.Margin = New System.Windows.Forms.Padding(0)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(106, 25)
        Me.Button2.TabIndex = 131
        Me.Button2.Text = "Preview News"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.TableLayoutPanel2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1006, 473)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Order Supplies"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 4
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.order_items, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Button1, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label1, 1, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 3
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(1000, 467)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'order_items
        '
        Me.order_items.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.order_items.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.order_items.Dock = System.Windows.Forms.DockStyle.Fill
        Me.order_items.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.order_items.ForeColor = System.Drawing.Color.Black
        Me.order_items.Location = New System.Drawing.Point(20, 30)
        Me.order_items.Margin = New System.Windows.Forms.Padding(0)
        Me.order_items.Name = "order_items"
        Me.order_items.Size = New System.Drawing.Size(480, 417)
        Me.order_items.TabIndex = 11
        Me.order_items.Text = ""
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(510, 40)
        Me.Button1.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(214, 44)
        Me.Button1.TabIndex = 12
        Me.Button1.Text = "Upload Order Supply items"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(23, 12)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3, 0, 0, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(172, 15)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "List of Order Supply items"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1014, 501)
        Me.Controls.Add(Me.TabControl1)
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.Text = "NorlaTo Suite Admin"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents order_items As System.Windows.Forms.RichTextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents upload_html_news As System.Windows.Forms.Button
    Friend WithEvents download_html_news As System.Windows.Forms.Button
    Friend WithEvents clear_html_news As System.Windows.Forms.Button
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents background_color As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents HtmlEditControl1 As Zoople.HTMLEditControl
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
