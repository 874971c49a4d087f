''' <summary>
''' The designers' group box: 001's CoolPanel under the designer's names. The caption is Text.
''' </summary>
Public Class MyGroupBox
    Inherits ShowNetworkActivity.CoolPanel

    ''' <summary>
    ''' Each designer property here only forwards to a member of the CoolPanel base. It keeps no
    ''' value of its own, so the getter returns whatever the base currently holds.
    ''' </summary>
    Public Property FillColor() As Color
        Get
            Return Color1
        End Get
        Set(ByVal value As Color)
            Color1 = value
        End Set
    End Property

    Public Property FillColor2() As Color
        Get
            Return Color2
        End Get
        Set(ByVal value As Color)
            Color2 = value
        End Set
    End Property

    Public Property BorderColor() As Color
        Get
            Return ColorBorder
        End Get
        Set(ByVal value As Color)
            ColorBorder = value
        End Set
    End Property

    Public Property ShadowColor() As Color
        Get
            Return ColorTextShadow
        End Get
        Set(ByVal value As Color)
            ColorTextShadow = value
        End Set
    End Property

    Public Property TitleHeight() As Integer
        Get
            Return SetHeaderHeight
        End Get
        Set(ByVal value As Integer)
            SetHeaderHeight = value
        End Set
    End Property

    ''' <summary>
    ''' Text reads and writes the base's SetText, which is also the store behind MyPanel.Title.
    ''' Setting either one changes the other.
    ''' </summary>
    Public Overrides Property Text() As String
        Get
            Return SetText
        End Get
        Set(ByVal value As String)
            SetText = value
        End Set
    End Property
End Class

''' <summary>
''' The designers' caption panel: the same CoolPanel, with its caption set as Title.
''' </summary>
Public Class MyPanel
    Inherits MyGroupBox

    ''' <summary>
    ''' This is the same SetText as Text, so Title and Text are two names for one caption.
    ''' </summary>
    Public Property Title() As String
        Get
            Return SetText
        End Get
        Set(ByVal value As String)
            SetText = value
        End Set
    End Property
End Class

''' <summary>
''' A button painted as a vertical FillColor to FillColor2 gradient in a BorderColor frame, its text
''' over a ShadowColor shadow. While Flashing, the gradient turns over every half second.
''' </summary>
Public Class MyButton
    Inherits Button

    ''' <summary>
    ''' These colours are public fields, not properties. Assigning one does not repaint the button,
    ''' so Invalidate must be called, or a later repaint awaited, before the change shows.
    ''' </summary>
    Public BorderColor As Color = Color.Blue
    Public FillColor As Color = Color.CornflowerBlue
    Public FillColor2 As Color = Color.Black
    Public ShadowColor As Color = Color.Black
    ''' <summary>
    ''' When enabled, the timer ticks every 500 ms. WithEvents lets flashTimer_Tick bind to it with
    ''' Handles.
    ''' </summary>
    Private WithEvents flashTimer As New Timer With {.Interval = 500}
    Private flashOn As Boolean

    Public Property Flashing() As Boolean
        Get
            Return flashTimer.Enabled
        End Get
        Set(ByVal value As Boolean)
            flashTimer.Enabled = value
            ' Both starting and stopping reset flashOn, so the gradient always starts, or settles,
            ' with FillColor at the top.
            flashOn = False
            Invalidate()
        End Set
    End Property

    Private Sub flashTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles flashTimer.Tick
        ' Each tick swaps the two colours, so one full flash cycle takes two ticks, or 1 second.
        flashOn = Not flashOn
        Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        ' One pixel is subtracted so the frame's right and bottom edges land inside the control. A
        ' 100x30 button gives 0,0,99,29.
        Dim r As New Rectangle(0, 0, Width - 1, Height - 1)
        ' flashOn only swaps the gradient's start and end colours. The frame is unaffected.
        Using b As New Drawing2D.LinearGradientBrush(r, If(flashOn, FillColor2, FillColor), If(flashOn, FillColor, FillColor2), Drawing2D.LinearGradientMode.Vertical), p As New Pen(BorderColor)
            e.Graphics.FillRectangle(b, r)
            e.Graphics.DrawRectangle(p, r)
        End Using
        Dim textLeft As Integer = 0
        ' The image sits 4 px from the left and is centred vertically. With a 16 px image,
        ' textLeft is 20 and the shadow starts at x = 21.
        If Image IsNot Nothing Then
            e.Graphics.DrawImage(Image, 4, (Height - Image.Height) \ 2, Image.Width, Image.Height)
            textLeft = Image.Width + 4
        End If
        Dim area As New Rectangle(textLeft + 1, 1, Width - textLeft, Height)
        ' The shadow is drawn first, one pixel right and down. The offset rectangle then draws the
        ' ForeColor text at textLeft, 0, on top of it. Swapping the two calls would hide the text
        ' under its shadow.
        TextRenderer.DrawText(e.Graphics, Text, Font, area, ShadowColor)
        area.Offset(-1, -1)
        TextRenderer.DrawText(e.Graphics, Text, Font, area, ForeColor)
    End Sub
End Class

''' <summary>
''' A level graph: the lower MaxValue / MaxVisibleValue of its height filled with a FillColor1 to
''' FillColor2 gradient, under a GridColor grid and inside a ShadowColor frame.
''' </summary>
Public Class scGraph
    Inherits Control

    Public FillColor1 As Color = Color.CornflowerBlue
    Public FillColor2 As Color = Color.Black
    Public GridColor As Color = Color.Black
    Public ShadowColor As Color = Color.Black
    ''' <summary>
    ''' With both defaults at 1, the ratio is 1 and the graph starts fully filled.
    ''' </summary>
    Public MaxValue As Integer = 1
    Public MaxVisibleValue As Integer = 1

    Public Sub New()
        ' Double buffering draws each paint off screen first, so the fill, grid and frame appear
        ' together without flicker.
        DoubleBuffered = True
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        ' The ratio is computed in floating point and capped at 1. A MaxVisibleValue below 1
        ' counts as 1. Example: Height 100, MaxValue 30, MaxVisibleValue 120 gives 0.25, so 25 px.
        ' A negative MaxValue gives a negative fill, which the check below skips.
        Dim fill As Integer = CInt(Height * Math.Min(1.0, MaxValue / Math.Max(1, MaxVisibleValue)))
        If fill > 0 Then
            ' The brush spans the whole control height. A given row therefore always gets the same
            ' colour, and a higher level only uncovers more of the gradient.
            Using b As New Drawing2D.LinearGradientBrush(New Rectangle(0, 0, Width, Height), FillColor1, FillColor2, Drawing2D.LinearGradientMode.Vertical)
                e.Graphics.FillRectangle(b, 0, Height - fill, Width, fill)
            End Using
        End If
        Using p As New Pen(GridColor)
            ' Grid lines start at 10 and stop before Width. With Width 100 they fall at 10 to 90,
            ' with none at 0.
            For x As Integer = 10 To Width - 1 Step 10
                e.Graphics.DrawLine(p, x, 0, x, Height)
            Next
            For y As Integer = 10 To Height - 1 Step 10
                e.Graphics.DrawLine(p, 0, y, Width, y)
            Next
        End Using
        ' The frame is drawn last so it lies over both the fill and the grid.
        Using p As New Pen(ShadowColor)
            e.Graphics.DrawRectangle(p, 0, 0, Width - 1, Height - 1)
        End Using
    End Sub
End Class

''' <summary>
''' A progress bar: Value percent of its width filled with a FillColor1 to FillColor2 gradient.
''' </summary>
Public Class scProgressBar
    Inherits Control

    Public FillColor1 As Color = Color.LimeGreen
    Public FillColor2 As Color = Color.DarkGreen
    Private _value As Integer

    Public Sub New()
        DoubleBuffered = True
    End Sub

    Public Property Value() As Integer
        Get
            Return _value
        End Get
        Set(ByVal value As Integer)
            ' Values are clamped to 0 to 100, so 150 becomes 100 and -5 becomes 0. Every set
            ' repaints.
            _value = Math.Max(0, Math.Min(100, value))
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        ' Two pixels are left for the frame, and integer division drops any remainder. Width 202
        ' at 50 gives 200 * 50 \ 100 = 100.
        Dim fill As Integer = (Width - 2) * _value \ 100
        If fill > 0 Then
            Using b As New Drawing2D.LinearGradientBrush(New Rectangle(0, 0, Width, Height), FillColor1, FillColor2, Drawing2D.LinearGradientMode.Vertical)
                ' The fill starts at 1,1, inside the gray frame drawn below.
                e.Graphics.FillRectangle(b, 1, 1, fill, Height - 2)
            End Using
        End If
        e.Graphics.DrawRectangle(Pens.Gray, 0, 0, Width - 1, Height - 1)
    End Sub
End Class

Namespace sclib
    ''' <summary>
    ''' A rounded glass button: a white sheen over its upper half at OpacityNormal, or OpacityPressed
    ''' while pressed (0 to 255), an OuterBorderColor frame with an InnerBorderColor line inside it,
    ''' its image on the left and its text beside it.
    ''' </summary>
    Public Class GlassButton
        Inherits Button

        Public InnerBorderColor As Color = Color.White
        Public OuterBorderColor As Color = Color.Black
        ''' <summary>
        ''' These are alpha values passed to Color.FromArgb, which throws for anything outside 0 to
        ''' 255.
        ''' </summary>
        Public OpacityNormal As Integer = 127
        Public OpacityPressed As Integer = 204
        Public RadiusButton As Integer = 3
        Private pressed As Boolean

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            ' pressed is set before the base call, so any repaint during that call already sees
            ' the new state.
            pressed = True
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            pressed = False
            MyBase.OnMouseUp(e)
        End Sub

        Private Function RoundRect(ByVal r As Rectangle) As Drawing2D.GraphicsPath
            ' The corner diameter is twice the radius, with a minimum of 1 so a radius of 0 still
            ' gives valid arcs. A radius of 3 gives 6.
            Dim d As Integer = Math.Max(1, 2 * RadiusButton)
            Dim path As New Drawing2D.GraphicsPath
            ' The corners are added clockwise from the top left. CloseFigure then joins the last
            ' arc back to the first.
            path.AddArc(r.X, r.Y, d, d, 180, 90)
            path.AddArc(r.Right - d, r.Y, d, d, 270, 90)
            path.AddArc(r.Right - d, r.Bottom - d, d, d, 0, 90)
            path.AddArc(r.X, r.Bottom - d, d, d, 90, 90)
            path.CloseFigure()
            Return path
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            ' Clearing to the parent's colour makes the area outside the rounded corners blend
            ' with what is behind the button.
            g.Clear(If(Parent IsNot Nothing, Parent.BackColor, BackColor))
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            Dim outer As New Rectangle(0, 0, Width - 1, Height - 1)
            Dim sheen As Color = Color.FromArgb(If(pressed, OpacityPressed, OpacityNormal), Color.White)
            Using path As Drawing2D.GraphicsPath = RoundRect(outer), inner As Drawing2D.GraphicsPath = RoundRect(Rectangle.Inflate(outer, -1, -1))
                Using b As New SolidBrush(If(Enabled, Color.SteelBlue, Color.Gray)), s As New SolidBrush(sheen)
                    g.FillPath(b, path)
                    ' Clipping to the top half limits the sheen to the upper half of the shape.
                    ' ResetClip comes before the borders so they are drawn all the way round.
                    g.SetClip(New Rectangle(0, 0, Width, Height \ 2))
                    g.FillPath(s, path)
                    g.ResetClip()
                End Using
                Using po As New Pen(OuterBorderColor), pi As New Pen(InnerBorderColor)
                    ' The inner line is drawn one pixel inside the outer frame, and the outer
                    ' frame is drawn after it.
                    g.DrawPath(pi, inner)
                    g.DrawPath(po, path)
                End Using
            End Using
            Dim textLeft As Integer = 0
            If Image IsNot Nothing Then
                ' The image is placed 5 px from the left. The text then always starts right after
                ' it, in white, whatever the ForeColor.
                g.DrawImage(Image, 5, (Height - Image.Height) \ 2, Image.Width, Image.Height)
                textLeft = Image.Width + 5
            End If
            TextRenderer.DrawText(g, Text, Font, New Rectangle(textLeft, 0, Width - textLeft, Height), Color.White)
        End Sub
    End Class
End Namespace
