' Stand-in for the Infragistics WinForms controls: UltraTabControl, a strip of tabs over the
' page (UltraTabPageControl) of the active tab.
Imports System.ComponentModel

Namespace Infragistics.Win.UltraWinTabControl

    ''' <summary>
    ''' The tab control paints its own strip, 22 pixels high, with each tab as wide as its text plus
    ''' 16. The active tab's page fills the area below the strip and the other pages are hidden.
    ''' Clicking an enabled tab sets ActiveTab, which lays out the pages again, repaints and raises
    ''' ActiveTabChanged. The shared controls page covers the same area, sits behind the pages and
    ''' is visible only while it holds controls.
    ''' </summary>
    Public Class UltraTabPageControl
        Inherits Panel
    End Class

    Public Class UltraTabSharedControlsPage
        Inherits Panel
    End Class

    Public Class UltraTab
        Friend Owner As UltraTabControl
        Private m_text As String = ""
        Private m_enabled As Boolean = True

        Public Property Key As String = ""
        Public Property TabPage As UltraTabPageControl
        Public Property Text As String
            Get
                Return m_text
            End Get
            Set(ByVal value As String)
                m_text = value
                If Owner IsNot Nothing Then Owner.Invalidate()
            End Set
        End Property
        Public Property Enabled As Boolean
            Get
                Return m_enabled
            End Get
            Set(ByVal value As Boolean)
                m_enabled = value
                If Owner IsNot Nothing Then Owner.Invalidate()
            End Set
        End Property
    End Class

    Public Class TabsCollection
        Inherits List(Of UltraTab)
        Private ReadOnly m_owner As UltraTabControl
        Friend Sub New(ByVal owner As UltraTabControl)
            m_owner = owner
        End Sub
        ''' <summary>
        ''' Only AddRange gives tabs their Owner and makes the first tab active. Tabs put in with
        ''' the inherited Add or Insert get neither, so changes to their text do not repaint. In
        ''' Infragistics, any tab added to the collection belongs to the control.
        ''' </summary>
        Public Overloads Sub AddRange(ByVal tabs As UltraTab())
            For Each t In tabs
                t.Owner = m_owner
                Add(t)
            Next
            m_owner.TabsAdded()
        End Sub
    End Class

    Public Class ActiveTabChangedEventArgs
        Inherits EventArgs
    End Class

    Public Class UltraTabControl
        Inherits Control
        Implements ISupportInitialize

        Private Const StripHeight As Integer = 22
        Private m_active As UltraTab

        Public Event ActiveTabChanged As EventHandler(Of ActiveTabChangedEventArgs)

        Public Sub New()
            Tabs = New TabsCollection(Me)
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        End Sub

        Public ReadOnly Property Tabs As TabsCollection
        Public Property SharedControlsPage As UltraTabSharedControlsPage

        ''' <summary>The tab whose page is shown; setting it raises ActiveTabChanged.</summary>
        Public Property ActiveTab As UltraTab
            Get
                Return m_active
            End Get
            Set(ByVal value As UltraTab)
                If value Is m_active Then Return
                m_active = value
                ArrangePages()
                Invalidate()
                RaiseEvent ActiveTabChanged(Me, New ActiveTabChangedEventArgs())
            End Set
        End Property

        Friend Sub TabsAdded()
            If m_active Is Nothing AndAlso Tabs.Count > 0 Then m_active = Tabs(0)
            ArrangePages()
            Invalidate()
        End Sub

        ''' <summary>The active tab's page fills the area under the strip; the others are hidden.</summary>
        Private Sub ArrangePages()
            Dim area As New Rectangle(1, StripHeight + 1, Math.Max(0, Width - 4), Math.Max(0, Height - StripHeight - 4))
            For Each t In Tabs
                If t.TabPage Is Nothing Then Continue For
                If t Is m_active Then
                    t.TabPage.Bounds = area
                    t.TabPage.Visible = True
                    If Controls.Contains(t.TabPage) AndAlso Controls.GetChildIndex(t.TabPage) <> 0 Then Controls.SetChildIndex(t.TabPage, 0)
                Else
                    t.TabPage.Visible = False
                End If
            Next
            If SharedControlsPage IsNot Nothing Then
                SharedControlsPage.Bounds = area
                SharedControlsPage.Visible = SharedControlsPage.Controls.Count > 0
                If Controls.Contains(SharedControlsPage) AndAlso Controls.GetChildIndex(SharedControlsPage) <> Controls.Count - 1 Then
                    Controls.SetChildIndex(SharedControlsPage, Controls.Count - 1)
                End If
            End If
        End Sub

        Private Function TabRects(ByVal g As Graphics) As List(Of Rectangle)
            Dim list As New List(Of Rectangle)
            Dim x = 2
            For Each t In Tabs
                Dim w = CInt(g.MeasureString(t.Text, Font).Width) + 16
                list.Add(New Rectangle(x, 2, w, StripHeight - 2))
                x += w
            Next
            Return list
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            g.Clear(If(Parent IsNot Nothing, Parent.BackColor, SystemColors.Control))
            g.DrawRectangle(SystemPens.ControlDark, 0, StripHeight, Width - 1, Height - StripHeight - 1)
            Dim rects = TabRects(g)
            For i = 0 To Tabs.Count - 1
                Dim t = Tabs(i)
                Dim r = rects(i)
                Dim active = t Is m_active
                If active Then r = New Rectangle(r.X, r.Y - 2, r.Width, r.Height + 3)
                g.FillRectangle(If(active, SystemBrushes.Window, SystemBrushes.Control), r)
                g.DrawRectangle(SystemPens.ControlDark, r.X, r.Y, r.Width, r.Height - If(active, 1, 0))
                TextRenderer.DrawText(g, t.Text, Font, r, If(t.Enabled, ForeColor, SystemColors.GrayText),
                                      TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            Next
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Using g = CreateGraphics()
                Dim rects = TabRects(g)
                For i = 0 To Tabs.Count - 1
                    If rects(i).Contains(e.Location) AndAlso Tabs(i).Enabled Then ActiveTab = Tabs(i)
                Next
            End Using
        End Sub

        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            ArrangePages()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ArrangePages()
        End Sub
    End Class

End Namespace
