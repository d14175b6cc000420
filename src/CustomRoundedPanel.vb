' Paints the panel's background as a filled rounded rectangle, either one solid colour or a
' vertical gradient, inset from the edges by the border size. Each appearance property keeps its
' value in a private field, and most of the setters invalidate the panel. OnPaintBackground reads
' those fields on every paint. A resize triggers a full refresh, because the shape and the
' gradient depend on the panel's width and height.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Public Class CustomRoundedPanel
    Inherits Panel

    ''' <summary>
    ''' Painting passes one less than this value, so the default of 30 draws with a radius of 29.
    ''' </summary>
    Private corner_radius As Integer = 30
    ''' <summary>
    ''' Insets the filled shape by this many pixels on every side; zero fills the whole client area.
    ''' </summary>
    Private border_size As Integer = 0
    Private border_color As Color = Color.Silver
    Private panel_inner_fill_color As Color = Color.DarkGray
    Private gradient_start_color As Color = Color.LightBlue
    Private gradient_end_color As Color = Color.DarkBlue
    Private use_gradient As Boolean = False

    Public Sub New()
        ' Double buffering draws to an off-screen buffer, so the repaints after each resize don't
        ' flicker.
        Me.DoubleBuffered = True
    End Sub

    <Description("True to use gradient, False to use Solid colour. See _FillColor")> _
    Public Property _UseGradientFillColor As Boolean
        Get
            Return use_gradient
        End Get
        Set(value As Boolean)
            use_gradient = value
            ' Invalidating queues a repaint so the next OnPaintBackground uses the new value.
            Me.Invalidate()
        End Set
    End Property

    <Description("Gradient fill start colour.")> _
    Public Property _GradientStartFillColor As Color
        Get
            Return gradient_start_color
        End Get
        Set(value As Color)
            gradient_start_color = value
            Me.Invalidate()
        End Set
    End Property

    <Description("Gradient fill end colour.")> _
    Public Property _GradientEndFillColor As Color
        Get
            Return gradient_end_color
        End Get
        Set(value As Color)
            gradient_end_color = value
            Me.Invalidate()
        End Set
    End Property

    <Description("Internal fill colour.")> _
    Public Property _FillColor As Color
        Get
            Return panel_inner_fill_color
        End Get
        Set(value As Color)
            panel_inner_fill_color = value
            Me.Invalidate()
        End Set
    End Property

    <Description("The size of the corner radius.")> _
    Public Property _CornerRadius As Integer
        Get
            Return corner_radius
        End Get
        Set(value As Integer)
            corner_radius = value
            Me.Invalidate()
        End Set
    End Property

    <Description("Border thickness.")> _
    Public Property _BorderSize As Integer
        Get
            Return border_size
        End Get
        Set(value As Integer)
            border_size = value
            Me.Invalidate()
        End Set
    End Property

    <Description("Border colour.")> _
    Public Property _BorderColor As Color
        Get
            Return border_color
        End Get
        Set(value As Color)
            border_color = value
        End Set
    End Property

    ''' <summary>
    ''' The corner shape and the gradient follow the size, so a resize repaints the whole panel.
    ''' </summary>
    Private Sub CustomRoundedPanel_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Refresh repaints immediately, where Invalidate only queues a repaint.
        Me.Refresh()
    End Sub

    Protected Overrides Sub OnPaintBackground(e As System.Windows.Forms.PaintEventArgs)
        ' The base call paints BackColor first, and that colour stays visible in the corners
        ' outside the rounded shape.
        MyBase.OnPaintBackground(e)

        Dim graphics As Graphics = e.Graphics

        graphics.SmoothingMode = SmoothingMode.HighQuality
        graphics.InterpolationMode = InterpolationMode.HighQualityBicubic

        ' The brush runs along the vertical centre line, so the start colour sits at the top edge
        ' and the end colour at the bottom.
        If use_gradient Then
            'use a gradient fill
            Using gradientBrush As LinearGradientBrush = New LinearGradientBrush( _
            New Point(CInt(Width / 2), 0), New Point(CInt(Width / 2), Height), _
            gradient_start_color, gradient_end_color)

                ' For a 200x100 panel with border_size 2, this fills a shape at (2,2) measuring
                ' 196x96 with radius 29.
                RoundedRectangle.FillRoundedRectangle(graphics, gradientBrush, _
                border_size, border_size, Me.Width - (border_size * 2), _
                Me.Height - (border_size * 2), corner_radius - 1)
            End Using
        Else
            'use a solid fill
            Using solidBrush As New SolidBrush(panel_inner_fill_color)
                RoundedRectangle.FillRoundedRectangle(graphics, solidBrush, _
                border_size, border_size, Me.Width - (border_size * 2), _
                Me.Height - (border_size * 2), corner_radius - 1)
            End Using
        End If


    End Sub
End Class
