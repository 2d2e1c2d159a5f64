' Stand-in for DevExpress.XtraNavBar (DevExpress WinForms navigation bar): the group headers as buttons, the
' links of the active group under its header; a header click raises ActiveGroupChanged, a link click LinkClicked.
Imports System.ComponentModel
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraNavBar

    Public Enum NavBarGroupStyle
        [Default]
        LargeIconsText
        SmallIconsText
        LargeIconsList
        SmallIconsList
        ControlContainer
    End Enum

    Public Enum NavBarImage
        [Default]
        Small
        Large
    End Enum

    Public Enum SkinExplorerBarViewScrollStyle
        [Default]
        Buttons
        ScrollBar
    End Enum

    Public Class ComponentCollectionItem
        Inherits Component

        Private _name As String = ""

        Public Property Name As String
            Get
                Return _name
            End Get
            Set(value As String)
                _name = value
            End Set
        End Property
    End Class

    ' What the navigation bar shows of an element: a change asks its bar to show it anew.
    Public MustInherit Class NavElement
        Inherits ComponentCollectionItem

        Private _caption As String = ""
        Private _visible As Boolean = True
        Friend NavBar As NavBarControl

        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property AppearancePressed As New AppearanceObject
        Public Property LargeImageIndex As Integer = -1
        Public Property SmallImageIndex As Integer = -1

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value
                Changed()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                Changed()
            End Set
        End Property

        Protected Sub Changed()
            If NavBar IsNot Nothing Then NavBar.RefreshView()
        End Sub
    End Class

    Public Class NavBarItem
        Inherits NavElement

        Private _enabled As Boolean = True

        Public ReadOnly Property AppearanceDisabled As New AppearanceObject
        Public Property LargeImage As Image
        Public Property SmallImage As Image

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
                Changed()
            End Set
        End Property
    End Class

    Public Class NavBarItemLink
        Public Sub New(item As NavBarItem)
            Me.Item = item
        End Sub

        Public ReadOnly Property Item As NavBarItem

        Public ReadOnly Property ItemName As String
            Get
                Return Item.Name
            End Get
        End Property
    End Class

    Public Class NavBarItemLinkCollection
        Inherits ObjectModel.Collection(Of NavBarItemLink)

        Private ReadOnly _group As NavBarGroup

        Public Sub New(group As NavBarGroup)
            _group = group
        End Sub

        Public Sub AddRange(links As NavBarItemLink())
            For Each l As NavBarItemLink In links
                Add(l)
            Next
            If _group.NavBar IsNot Nothing Then _group.NavBar.RefreshView()
        End Sub
    End Class

    Public Class NavBarGroup
        Inherits NavElement

        Private _selectedLinkIndex As Integer = -1

        Public Sub New()
            ItemLinks = New NavBarItemLinkCollection(Me)
        End Sub

        Public ReadOnly Property ItemLinks As NavBarItemLinkCollection
        Public ReadOnly Property AppearanceBackground As New AppearanceObject
        Public Property Expanded As Boolean
        Public Property GroupCaptionUseImage As NavBarImage
        Public Property GroupClientHeight As Integer
        Public Property GroupStyle As NavBarGroupStyle

        Public Property SelectedLinkIndex As Integer
            Get
                Return _selectedLinkIndex
            End Get
            Set(value As Integer)
                _selectedLinkIndex = value
                Changed()
            End Set
        End Property
    End Class

    Public Class NavBarGroupEventArgs
        Inherits EventArgs

        Public Sub New(group As NavBarGroup)
            Me.Group = group
        End Sub

        Public ReadOnly Property Group As NavBarGroup
    End Class

    Public Class NavBarLinkEventArgs
        Inherits EventArgs

        Public Sub New(link As NavBarItemLink)
            Me.Link = link
        End Sub

        Public ReadOnly Property Link As NavBarItemLink
    End Class

    Public Delegate Sub NavBarGroupEventHandler(sender As Object, e As NavBarGroupEventArgs)
    Public Delegate Sub NavBarLinkEventHandler(sender As Object, e As NavBarLinkEventArgs)

    Public Class NavBarGroupCollection
        Inherits ObjectModel.Collection(Of NavBarGroup)

        Private ReadOnly _bar As NavBarControl

        Public Sub New(bar As NavBarControl)
            _bar = bar
        End Sub

        Public Sub AddRange(groups As NavBarGroup())
            For Each g As NavBarGroup In groups
                g.NavBar = _bar
                Add(g)
            Next
            _bar.RefreshView()
        End Sub
    End Class

    Public Class NavBarItemCollection
        Inherits ObjectModel.Collection(Of NavBarItem)

        Private ReadOnly _bar As NavBarControl

        Public Sub New(bar As NavBarControl)
            _bar = bar
        End Sub

        Public Sub AddRange(items As NavBarItem())
            For Each i As NavBarItem In items
                i.NavBar = _bar
                Add(i)
            Next
            _bar.RefreshView()
        End Sub
    End Class

    Public Class NavBarAppearances
        Public ReadOnly Property GroupHeaderPressed As New AppearanceObject
    End Class

    Public Class OptionsNavPane
        Public Property ExpandedWidth As Integer
        Public Property ShowExpandButton As Boolean = True
        Public Property ShowOverflowPanel As Boolean = True
        Public Property ShowSplitter As Boolean = True
    End Class

    Public Class NavBarControl
        Inherits System.Windows.Forms.Panel
        Implements ISupportInitialize

        Private _activeGroup As NavBarGroup
        Private _initializing As Boolean
        Private _refreshPending As Boolean
        Private _borderStyle As BorderStyles
        Private ReadOnly _headers As New Dictionary(Of NavBarGroup, System.Windows.Forms.Button)
        Private ReadOnly _links As New Dictionary(Of NavBarItemLink, System.Windows.Forms.Button)

        Public Event ActiveGroupChanged As NavBarGroupEventHandler
        Public Event LinkClicked As NavBarLinkEventHandler

        Public Sub New()
            Groups = New NavBarGroupCollection(Me)
            Items = New NavBarItemCollection(Me)
            AutoScroll = True
        End Sub

        Public ReadOnly Property Groups As NavBarGroupCollection
        Public ReadOnly Property Items As NavBarItemCollection
        Public ReadOnly Property Appearance As New NavBarAppearances
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel(Me)
        Public ReadOnly Property OptionsNavPane As New OptionsNavPane
        Public Property AllowSelectedLink As Boolean
        Public Property ContentButtonHint As String
        Public Property PaintStyleName As String
        Public Property SkinExplorerBarViewScrollStyle As SkinExplorerBarViewScrollStyle
        Public Property View As ViewInfo.BaseViewInfoRegistrator

        Public Shadows Property BorderStyle As BorderStyles
            Get
                Return _borderStyle
            End Get
            Set(value As BorderStyles)
                _borderStyle = value
                MyBase.BorderStyle = If(value = BorderStyles.NoBorder, System.Windows.Forms.BorderStyle.None, System.Windows.Forms.BorderStyle.FixedSingle)
            End Set
        End Property

        Public Property ActiveGroup As NavBarGroup
            Get
                Return _activeGroup
            End Get
            Set(value As NavBarGroup)
                If value Is _activeGroup Then Exit Property
                _activeGroup = value
                RefreshView()
                If Not _initializing Then RaiseEvent ActiveGroupChanged(Me, New NavBarGroupEventArgs(value))
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
            RefreshView()
        End Sub

        ' Shows the bar anew once the current changes are done (one refresh for many changes).
        Friend Sub RefreshView()
            If _initializing OrElse _refreshPending Then Exit Sub
            If IsHandleCreated Then
                _refreshPending = True
                BeginInvoke(New MethodInvoker(AddressOf BuildView))
            End If
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            BuildView()
        End Sub

        Private Sub BuildView()
            _refreshPending = False
            SuspendLayout()
            Controls.Clear()
            Dim shown As New List(Of Control)
            For Each g As NavBarGroup In Groups
                If Not g.Visible Then Continue For
                shown.Add(HeaderOf(g))
                If g Is _activeGroup Then
                    For i As Integer = 0 To g.ItemLinks.Count - 1
                        Dim l As NavBarItemLink = g.ItemLinks(i)
                        If Not l.Item.Visible Then Continue For
                        Dim b As System.Windows.Forms.Button = LinkOf(l)
                        b.Text = l.Item.Caption
                        b.Image = l.Item.SmallImage
                        b.Enabled = l.Item.Enabled
                        b.BackColor = If(AllowSelectedLink AndAlso i = g.SelectedLinkIndex, SystemColors.ControlLight, SystemColors.Window)
                        shown.Add(b)
                    Next
                End If
            Next
            For i As Integer = shown.Count - 1 To 0 Step -1
                shown(i).Dock = DockStyle.Top
                Controls.Add(shown(i))
            Next
            ResumeLayout()
        End Sub

        Private Function HeaderOf(g As NavBarGroup) As System.Windows.Forms.Button
            Dim b As System.Windows.Forms.Button = Nothing
            If Not _headers.TryGetValue(g, b) Then
                b = New System.Windows.Forms.Button With {.FlatStyle = FlatStyle.Flat, .Height = 26, .TextAlign = ContentAlignment.MiddleLeft}
                AddHandler b.Click, Sub(s, e) ActiveGroup = g
                _headers(g) = b
            End If
            b.Text = g.Caption
            If g.Appearance.Font IsNot Nothing Then b.Font = g.Appearance.Font
            b.BackColor = If(g.Appearance.BackColor.IsEmpty, SystemColors.ControlDark, g.Appearance.BackColor)
            If Not g.Appearance.ForeColor.IsEmpty Then b.ForeColor = g.Appearance.ForeColor
            Return b
        End Function

        Private Function LinkOf(l As NavBarItemLink) As System.Windows.Forms.Button
            Dim b As System.Windows.Forms.Button = Nothing
            If Not _links.TryGetValue(l, b) Then
                b = New System.Windows.Forms.Button With {.FlatStyle = FlatStyle.Flat, .Height = 24, .TextAlign = ContentAlignment.MiddleLeft,
                    .ImageAlign = ContentAlignment.MiddleLeft, .TextImageRelation = TextImageRelation.ImageBeforeText, .Cursor = Cursors.Hand}
                b.FlatAppearance.BorderSize = 0
                If l.Item.Appearance.Font IsNot Nothing Then b.Font = l.Item.Appearance.Font
                If Not l.Item.Appearance.ForeColor.IsEmpty Then b.ForeColor = l.Item.Appearance.ForeColor
                AddHandler b.Click, Sub(s, e) OnLinkClicked(l)
                _links(l) = b
            End If
            Return b
        End Function

        Private Sub OnLinkClicked(l As NavBarItemLink)
            Dim g As NavBarGroup = _activeGroup
            If g IsNot Nothing AndAlso AllowSelectedLink Then g.SelectedLinkIndex = g.ItemLinks.IndexOf(l)
            RaiseEvent LinkClicked(Me, New NavBarLinkEventArgs(l))
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraNavBar.ViewInfo

    Public Class BaseViewInfoRegistrator
    End Class

    Public Class Office3ViewInfoRegistrator
        Inherits BaseViewInfoRegistrator
    End Class

End Namespace
