' Stand-in for the Infragistics WinForms controls: UltraExplorerBar, a side bar of groups,
' each a header button over a column of item buttons.
Imports System.ComponentModel
Imports Infragistics.Win

Namespace Infragistics.Win.UltraWinExplorerBar

    Public Enum UltraExplorerBarStyle
        [Default]
        ExplorerBar
        Listbar
        OutlookExplorerBar
    End Enum

    Public Enum GroupStyle
        [Default]
        SmallImagesWithText
        LargeImages
        LargeImagesWithText
        LargeImagesWithTextBelow
        ControlContainer
        Tab
    End Enum

    Public Class GroupSettings
        Public Property Style As GroupStyle
    End Class

    Public Class ItemAppearances
        Public Property Appearance As New Appearance
    End Class

    Public Class ItemSettings
        Public ReadOnly Property AppearancesLarge As New ItemAppearances
    End Class

    Public Class ItemEventArgs
        Inherits EventArgs
        Public Sub New(ByVal item As UltraExplorerBarItem)
            Me.Item = item
        End Sub
        Public ReadOnly Property Item As UltraExplorerBarItem
    End Class

    ''' <summary>Base of groups and items: key, text and visibility; a change redraws the bar.</summary>
    Public MustInherit Class ExplorerBarPart
        Friend Bar As UltraExplorerBar
        Private m_text As String = ""
        Private m_visible As Boolean = True

        Public Property Key As String = ""
        Public Property Text As String
            Get
                Return m_text
            End Get
            Set(ByVal value As String)
                m_text = value
                Changed()
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return m_visible
            End Get
            Set(ByVal value As Boolean)
                m_visible = value
                Changed()
            End Set
        End Property
        Protected Sub Changed()
            If Bar IsNot Nothing Then Bar.Rebuild()
        End Sub
    End Class

    Public Class UltraExplorerBarItem
        Inherits ExplorerBarPart
        Public ReadOnly Property Settings As New ItemSettings
    End Class

    Public Class UltraExplorerBarGroup
        Inherits ExplorerBarPart
        Private m_enabled As Boolean = True

        Public Sub New()
            Items = New ItemsCollection(Me)
        End Sub
        Public ReadOnly Property Items As ItemsCollection
        Public Property Enabled As Boolean
            Get
                Return m_enabled
            End Get
            Set(ByVal value As Boolean)
                m_enabled = value
                Changed()
            End Set
        End Property
        ''' <summary>In the Listbar style only the selected group shows its items.</summary>
        Public Property Selected As Boolean
            Get
                Return Bar IsNot Nothing AndAlso Bar.SelectedGroup Is Me
            End Get
            Set(ByVal value As Boolean)
                If value AndAlso Bar IsNot Nothing Then Bar.SelectedGroup = Me
            End Set
        End Property
    End Class

    Public Class ItemsCollection
        Inherits List(Of UltraExplorerBarItem)
        Private ReadOnly m_group As UltraExplorerBarGroup
        Friend Sub New(ByVal group As UltraExplorerBarGroup)
            m_group = group
        End Sub
        Default Public Overloads ReadOnly Property Item(ByVal key As String) As UltraExplorerBarItem
            Get
                For Each i In Me
                    If String.Equals(i.Key, key, StringComparison.OrdinalIgnoreCase) Then Return i
                Next
                Throw New ArgumentException("Key not found: " & key, "key")
            End Get
        End Property
        Public Overloads Sub AddRange(ByVal items As UltraExplorerBarItem())
            For Each i In items
                i.Bar = m_group.Bar
                Add(i)
            Next
            If m_group.Bar IsNot Nothing Then m_group.Bar.Rebuild()
        End Sub
    End Class

    Public Class GroupsCollection
        Inherits List(Of UltraExplorerBarGroup)
        Private ReadOnly m_bar As UltraExplorerBar
        Friend Sub New(ByVal bar As UltraExplorerBar)
            m_bar = bar
        End Sub
        Public Overloads Sub AddRange(ByVal groups As UltraExplorerBarGroup())
            For Each g In groups
                g.Bar = m_bar
                For Each i In g.Items
                    i.Bar = m_bar
                Next
                Add(g)
            Next
            If m_bar.SelectedGroup Is Nothing AndAlso Count > 0 Then m_bar.SelectedGroup = Me(0)
            m_bar.Rebuild()
        End Sub
    End Class

    ''' <summary>
    ''' Built on a Panel that holds one WinForms Button per visible group header and item and
    ''' recreates them all on every change, whereas the real UltraExplorerBar draws its groups and
    ''' items itself.
    ''' </summary>
    Public Class UltraExplorerBar
        Inherits Panel
        Implements ISupportInitialize

        Private m_selected As UltraExplorerBarGroup
        Private m_style As UltraExplorerBarStyle
        Private m_initializing As Boolean
        Private m_pending As Boolean

        Public Event ItemClick As EventHandler(Of ItemEventArgs)

        Public Sub New()
            Groups = New GroupsCollection(Me)
            AutoScroll = True
            BackColor = SystemColors.ControlLight
        End Sub

        Public ReadOnly Property Groups As GroupsCollection
        Public ReadOnly Property GroupSettings As New GroupSettings
        Public Property ImageSizeLarge As New Size(32, 32)
        Public Property Style As UltraExplorerBarStyle
            Get
                Return m_style
            End Get
            Set(ByVal value As UltraExplorerBarStyle)
                m_style = value
                Rebuild()
            End Set
        End Property

        Friend Property SelectedGroup As UltraExplorerBarGroup
            Get
                Return m_selected
            End Get
            Set(ByVal value As UltraExplorerBarGroup)
                m_selected = value
                Rebuild()
            End Set
        End Property

        ''' <summary>Recreates the buttons (after the current event when shown, so a button
        ''' is never disposed inside its own Click).</summary>
        Friend Sub Rebuild()
            If m_initializing OrElse m_pending Then Return
            If IsHandleCreated Then
                m_pending = True
                BeginInvoke(New MethodInvoker(AddressOf Build))
            Else
                Build()
            End If
        End Sub

        ''' <summary>Group header buttons, each followed by its item buttons if expanded.</summary>
        Private Sub Build()
            m_pending = False
            SuspendLayout()
            For i = Controls.Count - 1 To 0 Step -1
                Controls(i).Dispose()
            Next
            Dim y = AutoScrollPosition.Y
            Dim w = ClientSize.Width
            Dim large = GroupSettings.Style <> GroupStyle.SmallImagesWithText
            For Each g In Groups
                If Not g.Visible Then Continue For
                Dim head As New Button With {.Text = g.Text, .Enabled = g.Enabled, .Bounds = New Rectangle(0, y, w, 28),
                    .Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right, .FlatStyle = FlatStyle.Flat,
                    .BackColor = If(g.Enabled, SystemColors.ActiveCaption, SystemColors.InactiveCaption), .ForeColor = SystemColors.ActiveCaptionText,
                    .Font = New Font(Font, FontStyle.Bold), .TextAlign = ContentAlignment.MiddleLeft}
                Dim grp = g
                AddHandler head.Click, Sub() SelectedGroup = grp
                Controls.Add(head)
                y += head.Height
                ' Outside the Listbar style every visible group always shows its items here, and
                ' clicking a header only selects the group; this stub has no collapsing of groups,
                ' which the real control's ExplorerBar style offers.
                If m_style = UltraExplorerBarStyle.Listbar AndAlso g IsNot m_selected Then Continue For
                For Each it In g.Items
                    If Not it.Visible Then Continue For
                    Dim b As New Button With {.Text = it.Text, .Enabled = g.Enabled, .FlatStyle = FlatStyle.Flat,
                        .Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right, .BackColor = BackColor}
                    b.FlatAppearance.BorderSize = 0
                    ' Only the image of the large appearance is read, scaled to 16×16 for the
                    ' small-image style, while the real control takes small images from a separate
                    ' small appearance.
                    Dim img = it.Settings.AppearancesLarge.Appearance.ImageValue
                    Dim h = 30
                    If img IsNot Nothing Then
                        Dim sz = If(large, ImageSizeLarge, New Size(16, 16))
                        b.Image = New Bitmap(img, sz)
                        b.TextImageRelation = If(GroupSettings.Style = GroupStyle.LargeImagesWithText, TextImageRelation.ImageBeforeText, TextImageRelation.ImageAboveText)
                        h = If(b.TextImageRelation = TextImageRelation.ImageAboveText, sz.Height + Font.Height + 12, Math.Max(h, sz.Height + 8))
                    End If
                    b.TextAlign = If(b.TextImageRelation = TextImageRelation.ImageAboveText, ContentAlignment.MiddleCenter, ContentAlignment.MiddleLeft)
                    b.ImageAlign = b.TextAlign
                    b.Bounds = New Rectangle(0, y, w, h)
                    Dim item = it
                    AddHandler b.Click, Sub() RaiseEvent ItemClick(Me, New ItemEventArgs(item))
                    Controls.Add(b)
                    y += h
                Next
            Next
            ResumeLayout()
        End Sub

        Protected Overrides Sub OnSizeChanged(ByVal e As EventArgs)
            MyBase.OnSizeChanged(e)
            Rebuild()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            m_initializing = True
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            m_initializing = False
            Rebuild()
        End Sub
    End Class

End Namespace
