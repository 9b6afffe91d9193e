' A stand-in for the UIComponents captioned panel (XPPanel), written from what the program's designers
' set on it: a panel under a caption bar, drawn with the given colours, gradients, corners and text
' alignment, that shuts to its caption or opens to its full height when the caption is clicked.
Public Class XPPanel
    Inherits Panel

    ''' <summary>
    ''' The height of the caption bar, all that a shut panel shows (the designers save shut panels
    ''' at this height).
    ''' </summary>
    Friend Const CaptionHeight As Integer = 33

    Private ExpandedHeight As Integer
    Private StateValue As XPPanelState = XPPanelState.Expanded
    Private MouseOverCaption As Boolean

    Public Property Caption As String = ""
    Public Property CaptionCornerType As CornerType
    Public ReadOnly Property CaptionGradient As New GradientColor
    Public Property CaptionGradientMode As LinearGradientMode
    Public Property CaptionUnderline As Color
    Public Property HorzAlignment As StringAlignment
    Public Property VertAlignment As StringAlignment

    ''' <summary>
    ''' The caption text colour, and the one it takes while the mouse is over the caption.
    ''' </summary>
    Public ReadOnly Property TextColors As New CaptionTextColors
    Public ReadOnly Property TextHighlightColors As New CaptionTextColors

    ''' <summary>
    ''' The gradient of the panel body under the caption.
    ''' </summary>
    Public ReadOnly Property PanelGradient As New GradientColor
    Public Property PanelGradientMode As LinearGradientMode

    ''' <summary>
    ''' Images for the caption; the designers set none.
    ''' </summary>
    Public ReadOnly Property ImageItems As New CaptionImageItems

    ''' <summary>
    ''' Kept as set: this panel opens and shuts at once (no animation), always to the height it was
    ''' given (it is never sized to its contents), and draws the colours set on it whatever the style.
    ''' </summary>
    Public Property AnimationRate As Integer
    Public Property IsFixedHeight As Boolean
    Public Property XPPanelStyle As XPPanelStyle

    ''' <summary>
    ''' A panel open to expandedHeight, the height it returns to whenever it is opened.
    ''' </summary>
    Public Sub New(ByVal expandedHeight As Integer)
        Me.ExpandedHeight = expandedHeight
        SetStyle(ControlStyles.ResizeRedraw, True)
    End Sub

    ''' <summary>
    ''' Expanded shows the whole panel; Collapsed and Closed shut it to its caption.
    ''' </summary>
    Public Property PanelState As XPPanelState
        Get
            Return StateValue
        End Get
        Set(ByVal value As XPPanelState)
            StateValue = value
            If value = XPPanelState.Expanded Then
                Height = ExpandedHeight
            Else
                Height = CaptionHeight
            End If
        End Set
    End Property

    ''' <summary>
    ''' A height set on the panel is the one it opens to from then on (except the caption height set
    ''' on a shut panel, which is how the designers save one); a shut panel keeps the caption height.
    ''' </summary>
    Protected Overrides Sub SetBoundsCore(ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer, ByVal specified As BoundsSpecified)
        If (specified And BoundsSpecified.Height) <> 0 AndAlso (StateValue = XPPanelState.Expanded OrElse height <> CaptionHeight) Then
            ExpandedHeight = height
        End If
        If StateValue <> XPPanelState.Expanded Then height = CaptionHeight
        MyBase.SetBoundsCore(x, y, width, height, specified)
    End Sub

    ''' <summary>
    ''' When the form scales its controls, the height to open to scales with them; the caption keeps
    ''' its height.
    ''' </summary>
    Protected Overrides Sub ScaleControl(ByVal factor As SizeF, ByVal specified As BoundsSpecified)
        Dim scaledHeight As Integer = CInt(Math.Round(ExpandedHeight * factor.Height))
        MyBase.ScaleControl(factor, specified)
        ExpandedHeight = scaledHeight
    End Sub

    Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
        If e.Button = MouseButtons.Left AndAlso e.Y < CaptionHeight Then
            If StateValue = XPPanelState.Expanded Then
                PanelState = XPPanelState.Collapsed
            Else
                PanelState = XPPanelState.Expanded
            End If
        End If
        MyBase.OnMouseClick(e)
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
        If (e.Y < CaptionHeight) <> MouseOverCaption Then
            MouseOverCaption = (e.Y < CaptionHeight)
            Invalidate(New Rectangle(0, 0, Width, CaptionHeight))
        End If
        MyBase.OnMouseMove(e)
    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
        If MouseOverCaption Then
            MouseOverCaption = False
            Invalidate(New Rectangle(0, 0, Width, CaptionHeight))
        End If
        MyBase.OnMouseLeave(e)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        If Width > 0 Then
            Dim graphics As Graphics = e.Graphics
            graphics.SmoothingMode = SmoothingMode.AntiAlias
            If Height > CaptionHeight Then
                Dim body As New Rectangle(0, CaptionHeight, Width, Height - CaptionHeight)
                Using brush As New LinearGradientBrush(body, PanelGradient.Start, PanelGradient.End, PanelGradientMode)
                    graphics.FillRectangle(brush, body)
                End Using
            End If
            Dim bar As New Rectangle(0, 0, Width, CaptionHeight)
            Using outline As GraphicsPath = CaptionOutline(bar), brush As New LinearGradientBrush(bar, CaptionGradient.Start, CaptionGradient.End, CaptionGradientMode)
                graphics.FillPath(brush, outline)
            End Using
            Using pen As New Pen(CaptionUnderline)
                graphics.DrawLine(pen, 0, CaptionHeight - 1, Width, CaptionHeight - 1)
            End Using
            Using layout As New StringFormat(StringFormatFlags.NoWrap), brush As New SolidBrush(If(MouseOverCaption, TextHighlightColors.Foreground, TextColors.Foreground))
                layout.Alignment = HorzAlignment
                layout.LineAlignment = VertAlignment
                layout.Trimming = StringTrimming.EllipsisCharacter
                graphics.DrawString(Caption, Font, brush, New RectangleF(8, 0, Math.Max(Width - 16, 1), CaptionHeight), layout)
            End Using
        End If
        MyBase.OnPaint(e)
    End Sub

    ''' <summary>
    ''' The caption's outline: Normal a plain bar, Top with its upper corners rounded, Rounded with
    ''' all four corners rounded, Trapizoid with its right end slanting in towards the top.
    ''' </summary>
    Private Function CaptionOutline(ByVal bar As Rectangle) As GraphicsPath
        Const Radius As Integer = 6
        Dim outline As New GraphicsPath
        Dim right As Integer = bar.Right - 1
        Dim bottom As Integer = bar.Bottom - 1
        Select Case CaptionCornerType
            Case CornerType.Top, CornerType.Rounded
                outline.AddArc(bar.Left, bar.Top, 2 * Radius, 2 * Radius, 180, 90)
                outline.AddArc(right - 2 * Radius, bar.Top, 2 * Radius, 2 * Radius, 270, 90)
                If CaptionCornerType = CornerType.Rounded Then
                    outline.AddArc(right - 2 * Radius, bottom - 2 * Radius, 2 * Radius, 2 * Radius, 0, 90)
                    outline.AddArc(bar.Left, bottom - 2 * Radius, 2 * Radius, 2 * Radius, 90, 90)
                Else
                    outline.AddLine(right, bottom, bar.Left, bottom)
                End If
            Case CornerType.Trapizoid
                outline.AddPolygon(New Point() {New Point(bar.Left, bar.Top), New Point(right - bar.Height \ 2, bar.Top), New Point(right, bottom), New Point(bar.Left, bottom)})
            Case Else
                outline.AddRectangle(bar)
        End Select
        outline.CloseFigure()
        Return outline
    End Function

End Class
