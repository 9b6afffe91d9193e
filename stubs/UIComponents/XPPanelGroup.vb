' A stand-in for the UIComponents panel group (XPPanelGroup), written from what the program's designers
' set on it: a scrolling area that stacks its XPPanels top to bottom and closes up the stack whenever
' a panel opens, shuts or changes height.
Imports System.ComponentModel

Public Class XPPanelGroup
    Inherits Panel
    Implements ISupportInitialize

    ''' <summary>
    ''' The space around and between the panels (the designers save the panels 8 pixels apart).
    ''' </summary>
    Private Const Spacing As Integer = 8

    Private Initializing As Boolean

    ''' <summary>
    ''' The background gradient of the group, top to bottom; Nothing leaves the plain background.
    ''' </summary>
    Public Property PanelGradient As GradientColor

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        Initializing = True
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
        Initializing = False
        PerformLayout()
    End Sub

    ''' <summary>
    ''' The panel added last is at the top (the designers add the panels bottom first); each panel
    ''' spans the width of the group.
    ''' </summary>
    Protected Overrides Sub OnLayout(ByVal levent As LayoutEventArgs)
        If Not Initializing Then
            Dim top As Integer = Spacing
            For index As Integer = Controls.Count - 1 To 0 Step -1
                Dim panel As Control = Controls(index)
                panel.SetBounds(Spacing + AutoScrollPosition.X, top + AutoScrollPosition.Y, ClientSize.Width - 2 * Spacing, 0, BoundsSpecified.Location Or BoundsSpecified.Width)
                top += panel.Height + Spacing
            Next
        End If
        MyBase.OnLayout(levent)
    End Sub

    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        MyBase.OnPaintBackground(e)
        If PanelGradient IsNot Nothing AndAlso ClientSize.Width > 0 AndAlso ClientSize.Height > 0 Then
            Using brush As New LinearGradientBrush(ClientRectangle, PanelGradient.Start, PanelGradient.End, LinearGradientMode.Vertical)
                e.Graphics.FillRectangle(brush, ClientRectangle)
            End Using
        End If
    End Sub

End Class
