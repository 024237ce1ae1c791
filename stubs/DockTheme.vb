' Stands in for the DockPanelSuite theme packages (ThemeVS2005 and the rest): a theme that draws the
' tool window captions and the tabs in the colours and fonts of the DockPanelSkin the designer builds.
Imports System.Drawing.Drawing2D

Namespace WeifenLuo.WinFormsUI.Docking

    Public Class SkinTheme
        Inherits ThemeBase
        Implements DockPanelExtender.IDockPaneCaptionFactory, DockPanelExtender.IDockPaneStripFactory,
            DockPanelExtender.IAutoHideStripFactory

        Public Sub New(skin As DockPanelSkin)
            Me.Skin = skin
            ' Splitters, dock windows and drag indicators come from the library's default theme.
            Using dp As New DockPanel
                Dim d = dp.Theme.Extender
                Extender.DockWindowFactory = d.DockWindowFactory
                Extender.DockPaneSplitterControlFactory = d.DockPaneSplitterControlFactory
                Extender.WindowSplitterControlFactory = d.WindowSplitterControlFactory
                Extender.AutoHideWindowFactory = d.AutoHideWindowFactory
                Extender.PaneIndicatorFactory = d.PaneIndicatorFactory
                Extender.PanelIndicatorFactory = d.PanelIndicatorFactory
                Extender.DockOutlineFactory = d.DockOutlineFactory
                Extender.DockIndicatorFactory = d.DockIndicatorFactory
            End Using
            Extender.DockPaneCaptionFactory = Me
            Extender.DockPaneStripFactory = Me
            Extender.AutoHideStripFactory = Me
        End Sub

        Public Function CreateDockPaneCaption(pane As DockPane) As DockPaneCaptionBase Implements DockPanelExtender.IDockPaneCaptionFactory.CreateDockPaneCaption
            Return New Caption(pane, Skin.DockPaneStripSkin)
        End Function

        Public Function CreateDockPaneStrip(pane As DockPane) As DockPaneStripBase Implements DockPanelExtender.IDockPaneStripFactory.CreateDockPaneStrip
            Return New TabStrip(pane, Skin.DockPaneStripSkin)
        End Function

        Public Function CreateAutoHideStrip(panel As DockPanel) As AutoHideStripBase Implements DockPanelExtender.IAutoHideStripFactory.CreateAutoHideStrip
            Return New HideStrip(panel)
        End Function

        Private Shared Sub Fill(g As Graphics, r As Rectangle, gradient As DockPanelGradient)
            If r.Width <= 0 OrElse r.Height <= 0 Then Return
            Using b As New LinearGradientBrush(r, gradient.StartColor, gradient.EndColor, gradient.LinearGradientMode)
                g.FillRectangle(b, r)
            End Using
        End Sub

        ' The text colour of a gradient. Mono's system colours mix two Windows palettes, so it can be
        ' close to the gradient; then black or white, whichever stands out, is used instead.
        Private Shared Function Ink(gradient As TabGradient) As Color
            Dim back = (gradient.StartColor.GetBrightness() + gradient.EndColor.GetBrightness()) / 2
            If Math.Abs(gradient.TextColor.GetBrightness() - back) >= 0.3 Then Return gradient.TextColor
            Return If(back > 0.5, Color.Black, Color.White)
        End Function

        Private Shared Sub DrawText(g As Graphics, text As String, font As Font, r As Rectangle, color As Color)
            TextRenderer.DrawText(g, text, font, r, color, TextFormatFlags.VerticalCenter Or
                TextFormatFlags.SingleLine Or TextFormatFlags.EndEllipsis)
        End Sub

        ' A close button: a cross in the middle of the square r.
        Private Shared Sub DrawClose(g As Graphics, r As Rectangle, color As Color)
            r.Inflate(-r.Width \ 3, -r.Height \ 3)
            Using p As New Pen(color, 2)
                g.DrawLine(p, r.Left, r.Top, r.Right, r.Bottom)
                g.DrawLine(p, r.Left, r.Bottom, r.Right, r.Top)
            End Using
        End Sub

        ' The caption of a tool window pane: the active window's text and its close button.
        Private Class Caption
            Inherits DockPaneCaptionBase

            Private ReadOnly m_Skin As DockPaneStripSkin

            Public Sub New(pane As DockPane, skin As DockPaneStripSkin)
                MyBase.New(pane)
                m_Skin = skin
            End Sub

            Protected Overrides Function MeasureHeight() As Integer
                Return m_Skin.TextFont.Height + 6
            End Function

            Private ReadOnly Property CloseRect As Rectangle
                Get
                    Dim c = DockPane.ActiveContent
                    If c Is Nothing OrElse Not c.DockHandler.CloseButtonVisible Then Return Rectangle.Empty
                    Return New Rectangle(Width - Height, 0, Height, Height)
                End Get
            End Property

            Protected Overrides Sub OnPaint(e As PaintEventArgs)
                Dim g = If(DockPane.IsActivated, m_Skin.ToolWindowGradient.ActiveCaptionGradient,
                    m_Skin.ToolWindowGradient.InactiveCaptionGradient)
                Fill(e.Graphics, ClientRectangle, g)
                Dim close = CloseRect
                DrawText(e.Graphics, DockPane.CaptionText, m_Skin.TextFont,
                    New Rectangle(2, 0, Width - 2 - close.Width, Height), Ink(g))
                If Not close.IsEmpty Then DrawClose(e.Graphics, close, Ink(g))
            End Sub

            ' A press on the close button closes the active window on release; elsewhere it drags.
            Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
                If Not CloseRect.Contains(e.Location) Then MyBase.OnMouseDown(e)
            End Sub

            Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
                If e.Button = MouseButtons.Left AndAlso CloseRect.Contains(e.Location) Then
                    DockPane.CloseActiveContent()
                Else
                    MyBase.OnMouseUp(e)
                End If
            End Sub

            Protected Overrides Sub OnRefreshChanges()
                Invalidate()
            End Sub
        End Class

        ' The tabs of a pane: on top of a document pane, with a close button for the active
        ' document, and under a tool window pane that holds more than one window.
        Private Class TabStrip
            Inherits DockPaneStripBase

            Private ReadOnly m_Skin As DockPaneStripSkin

            Public Sub New(pane As DockPane, skin As DockPaneStripSkin)
                MyBase.New(pane)
                m_Skin = skin
                SetStyle(ControlStyles.ResizeRedraw, True)
            End Sub

            Private ReadOnly Property IsDocument As Boolean
                Get
                    Return Appearance = DockPane.AppearanceStyle.Document
                End Get
            End Property

            Private ReadOnly Property Gradient As DockPaneStripGradient
                Get
                    Return If(IsDocument, m_Skin.DocumentGradient, m_Skin.ToolWindowGradient)
                End Get
            End Property

            Private ReadOnly Property CloseRect As Rectangle
                Get
                    Dim c = DockPane.ActiveContent
                    If Not IsDocument OrElse c Is Nothing OrElse Not c.DockHandler.CloseButtonVisible Then Return Rectangle.Empty
                    Return New Rectangle(Width - Height, 0, Height, Height)
                End Get
            End Property

            Protected Overrides Function MeasureHeight() As Integer
                Return m_Skin.TextFont.Height + 8
            End Function

            ' Each tab as wide as its text; all shrunk alike when they do not fit.
            Private Function TabRects() As Rectangle()
                Dim n = Tabs.Count, w(n - 1) As Integer, r(n - 1) As Rectangle, sum = 0
                For i = 0 To n - 1
                    w(i) = TextRenderer.MeasureText(Tabs(i).Content.DockHandler.TabText, m_Skin.TextFont).Width + 12
                    sum += w(i)
                Next
                Dim room = Width - 2 - If(IsDocument, Height, 0), x = 2
                For i = 0 To n - 1
                    If sum > room AndAlso room > 0 Then w(i) = w(i) * room \ sum
                    r(i) = New Rectangle(x, If(IsDocument, 2, 0), w(i), Height - 2)
                    x += w(i)
                Next
                Return r
            End Function

            Protected Overrides Sub OnPaint(e As PaintEventArgs)
                Dim g = Gradient, r = TabRects()
                Fill(e.Graphics, ClientRectangle, g.DockStripGradient)
                For i = 0 To r.Length - 1
                    Dim c = Tabs(i).Content
                    Dim t = If(c Is DockPane.ActiveContent, g.ActiveTabGradient, g.InactiveTabGradient)
                    Fill(e.Graphics, r(i), t)
                    e.Graphics.DrawRectangle(SystemPens.ControlDark, r(i).X, r(i).Y, r(i).Width - 1, r(i).Height - 1)
                    DrawText(e.Graphics, c.DockHandler.TabText, m_Skin.TextFont, r(i), Ink(t))
                Next
                If Not CloseRect.IsEmpty Then DrawClose(e.Graphics, CloseRect, Ink(g.ActiveTabGradient))
            End Sub

            Protected Overrides Function HitTest(point As Point) As Integer
                Dim r = TabRects()
                For i = 0 To r.Length - 1
                    If r(i).Contains(point) Then Return i
                Next
                Return -1
            End Function

            Protected Overrides Function GetTabBounds(tab As Tab) As Rectangle
                Return TabRects()(Tabs.IndexOf(tab))
            End Function

            Public Overrides Function GetOutline(index As Integer) As GraphicsPath
                Dim p As New GraphicsPath
                p.AddRectangle(RectangleToScreen(TabRects()(index)))
                p.AddRectangle(DockPane.RectangleToScreen(DockPane.ClientRectangle))
                Return p
            End Function

            Protected Overrides Sub EnsureTabVisible(content As IDockContent)
                Invalidate()
            End Sub

            Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
                If Not CloseRect.Contains(e.Location) Then MyBase.OnMouseDown(e)
            End Sub

            Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
                If e.Button = MouseButtons.Left AndAlso CloseRect.Contains(e.Location) Then
                    DockPane.CloseActiveContent()
                Else
                    MyBase.OnMouseUp(e)
                End If
            End Sub

            Protected Overrides Sub OnRefreshChanges()
                Invalidate()
            End Sub
        End Class

        ' The strip of auto-hidden windows' tabs. The program hides no window that way, and Mono
        ' does not clip a control to its Region, so a strip over the whole panel (as the panel
        ' lays it out) would cover the docked windows: it takes no room at all.
        Private Class HideStrip
            Inherits AutoHideStripBase

            Public Sub New(panel As DockPanel)
                MyBase.New(panel)
            End Sub

            Protected Overrides Sub SetBoundsCore(x As Integer, y As Integer, width As Integer, height As Integer, specified As BoundsSpecified)
                MyBase.SetBoundsCore(x, y, 0, 0, specified)
            End Sub

            Protected Overrides Function MeasureHeight() As Integer
                Return 0
            End Function

            Protected Overrides Function HitTest(point As Point) As IDockContent
                Return Nothing
            End Function

            Protected Overrides Function GetTabBounds(tab As Tab) As Rectangle
                Return Rectangle.Empty
            End Function
        End Class

    End Class

End Namespace
