<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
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
        Me.calnera_panel = New CalneRa.CustomRoundedPanel()
        Me.WebBrowser1 = New WebBrowser()
        Me.calnera_panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'calnera_panel
        '
        Me.calnera_panel.Controls.Add(Me.WebBrowser1)
        Me.calnera_panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.calnera_panel.Location = New System.Drawing.Point(0, 0)
        Me.calnera_panel.Name = "calnera_panel"
        Me.calnera_panel.Padding = New System.Windows.Forms.Padding(20)
        Me.calnera_panel.Size = New System.Drawing.Size(800, 600)
        Me.calnera_panel.TabIndex = 0
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(760, 560)
        Me.WebBrowser1.TabIndex = 0
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.calnera_panel)
        Me.Name = "Form2"
        Me.Text = "News Preview"
        Me.calnera_panel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents calnera_panel As CalneRa.CustomRoundedPanel
    Friend WithEvents WebBrowser1 As WebBrowser
End Class
