' Stand-in for the DevComponents DotNetBar library (not served by any registry): the ribbon,
' its panels and bars, panels, buttons, labels, the navigation pane and the tab control, built
' on plain Windows Forms controls.
Imports System.ComponentModel

Namespace DevComponents.DotNetBar

    ''' <summary>A group of items, in columns from the top, with its caption below them; it is as wide as its columns.</summary>
    Public Class RibbonBar
        Inherits Panel
        Implements IItemOwner

        Private ReadOnly m_Flow As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .FlowDirection = FlowDirection.TopDown}
        Private ReadOnly m_Caption As New Label With {.Dock = DockStyle.Bottom, .Height = 16, .TextAlign = ContentAlignment.MiddleCenter}
        Private ReadOnly m_Items As SubItemsCollection

        Public Event ItemClick As EventHandler

        Public Sub New()
            m_Items = New SubItemsCollection(Me)
            Controls.Add(m_Flow)
            Controls.Add(m_Caption)
            BorderStyle = BorderStyle.FixedSingle
            Width = 60
            AddHandler m_Flow.Layout, Sub(s, e)
                                          Dim Right As Integer = m_Flow.Controls.Cast(Of Control)().Where(Function(c) c.Visible).Select(Function(c) c.Right + c.Margin.Right).DefaultIfEmpty(0).Max()
                                          Width = Math.Max(Right, TextRenderer.MeasureText(m_Caption.Text, m_Caption.Font).Width) + 8
                                      End Sub
        End Sub

        Public ReadOnly Property Items As SubItemsCollection
            Get
                Return m_Items
            End Get
        End Property

        Public Overrides Property Text As String
            Get
                Return m_Caption.Text
            End Get
            Set(ByVal value As String)
                m_Caption.Text = value
            End Set
        End Property

        Private Sub ItemAdded(ByVal item As BaseItem) Implements IItemOwner.ItemAdded
            m_Flow.Controls.Add(item.HostControl)
        End Sub

        Private Sub ItemClicked(ByVal item As BaseItem) Implements IItemOwner.ItemClicked
            RaiseEvent ItemClick(item, EventArgs.Empty)
        End Sub
    End Class

    Public Class RibbonPanel
        Inherits Panel
        Public Property ColorSchemeStyle As eDotNetBarStyle
    End Class

    ''' <summary>
    ''' The ribbon: a strip with its items (start button and tab headers) above the panel of the
    ''' selected tab. MouseDown anywhere on it is raised as the ribbon's own MouseDown.
    ''' </summary>
    Public Class RibbonControl
        Inherits Panel
        Implements IItemOwner

        Private ReadOnly m_Strip As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 30, .WrapContents = False}
        Private ReadOnly m_Items As SubItemsCollection
        Private m_Selected As RibbonTabItem
        Private m_ColorTable As Rendering.eOffice2007ColorScheme

        Public Sub New()
            m_Items = New SubItemsCollection(Me)
            Controls.Add(m_Strip)
            AddHandler m_Strip.MouseDown, AddressOf ChildMouseDown
        End Sub

        Public ReadOnly Property Items As SubItemsCollection
            Get
                Return m_Items
            End Get
        End Property

        Public Property Office2007ColorTable As Rendering.eOffice2007ColorScheme
            Get
                Return m_ColorTable
            End Get
            Set(ByVal value As Rendering.eOffice2007ColorScheme)
                m_ColorTable = value
                ' Only BackColor follows the scheme here, one fixed color per value in the enum's
                ' order. DotNetBar's RibbonControl instead draws the ribbon, its tabs and its bars
                ' with the whole Office 2007 color table of the chosen scheme.
                BackColor = {Color.LightSteelBlue, Color.DimGray, Color.Silver, Color.LightCyan}(CInt(value))
            End Set
        End Property

        Public Property SelectedRibbonTabItem As RibbonTabItem
            Get
                Return m_Selected
            End Get
            Set(ByVal value As RibbonTabItem)
                m_Selected = value
                For Each item As BaseItem In m_Items
                    Dim tab As RibbonTabItem = TryCast(item, RibbonTabItem)
                    If tab IsNot Nothing Then
                        tab.Checked = tab Is value
                        If tab.Panel IsNot Nothing Then tab.Panel.Visible = tab Is value
                    End If
                Next
            End Set
        End Property

        Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If TypeOf e.Control Is RibbonPanel Then
                e.Control.Dock = DockStyle.Fill
                e.Control.BringToFront()
                AddHandler e.Control.MouseDown, AddressOf ChildMouseDown
            End If
        End Sub

        Private Sub ChildMouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
            Dim p As Point = PointToClient(CType(sender, Control).PointToScreen(e.Location))
            OnMouseDown(New MouseEventArgs(e.Button, e.Clicks, p.X, p.Y, e.Delta))
        End Sub

        Private Sub ItemAdded(ByVal item As BaseItem) Implements IItemOwner.ItemAdded
            m_Strip.Controls.Add(item.HostControl)
        End Sub

        Private Sub ItemClicked(ByVal item As BaseItem) Implements IItemOwner.ItemClicked
            If TypeOf item Is RibbonTabItem Then SelectedRibbonTabItem = CType(item, RibbonTabItem)
        End Sub
    End Class

    Public Class PanelEx
        Inherits Panel

        Private m_Text As String = ""

        ''' <summary>
        ''' Style, CanvasColor and ColorSchemeStyle are only stored, and nothing here reads them, so
        ''' the panel looks like a plain Panel with centered text. DotNetBar's PanelEx paints its
        ''' background, border and text from Style.
        ''' </summary>
        Public ReadOnly Property Style As New ItemStyle
        Public Property CanvasColor As Color
        Public Property ColorSchemeStyle As eDotNetBarStyle

        Public Overrides Property Text As String
            Get
                Return m_Text
            End Get
            Set(ByVal value As String)
                m_Text = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If m_Text <> "" Then
                TextRenderer.DrawText(e.Graphics, m_Text, Font, ClientRectangle, ForeColor,
                                      TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            End If
        End Sub
    End Class

    ''' <summary>A button; one with sub items opens them as a menu when clicked.</summary>
    Public Class ButtonX
        Inherits Button
        Implements IItemOwner

        Private ReadOnly m_SubItems As SubItemsCollection
        Private m_Menu As ContextMenuStrip

        Public Sub New()
            m_SubItems = New SubItemsCollection(Me)
        End Sub

        ''' <summary>
        ''' ColorTable, ImageFixedSize, ImagePosition and Shape are only stored here and do not
        ''' change how the button is drawn. DotNetBar's ButtonX takes its colors, its shape and its
        ''' image layout from them.
        ''' </summary>
        Public Property ColorTable As eButtonColor
        Public Property ImageFixedSize As Size
        Public Property ImagePosition As eImagePosition
        Public Property Shape As ShapeDescriptor

        Public ReadOnly Property SubItems As SubItemsCollection
            Get
                Return m_SubItems
            End Get
        End Property

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            If m_SubItems.Count > 0 Then
                ' The menu is built on the first click only, so sub items added later never appear
                ' in it. DotNetBar's ButtonX shows its current sub items each time its popup
                ' opens.
                If m_Menu Is Nothing Then
                    m_Menu = New ContextMenuStrip
                    For Each item As BaseItem In m_SubItems
                        Dim it As BaseItem = item
                        Dim mi As New ToolStripMenuItem(item.Text)
                        AddHandler mi.Click, Sub(s, a) it.RaiseClick()
                        m_Menu.Items.Add(mi)
                    Next
                End If
                m_Menu.Show(Me, New Point(0, Height))
            End If
            MyBase.OnClick(e)
        End Sub

        Private Sub ItemAdded(ByVal item As BaseItem) Implements IItemOwner.ItemAdded
        End Sub

        Private Sub ItemClicked(ByVal item As BaseItem) Implements IItemOwner.ItemClicked
        End Sub
    End Class

    Public Class LabelX
        Inherits Label
        Public ReadOnly Property BackgroundStyle As New ElementStyle
    End Class

    ''' <summary>A panel of the navigation pane, shown while its ParentItem is selected.</summary>
    Public Class NavigationPanePanel
        Inherits PanelEx
        Public Property ParentItem As ButtonItem
    End Class

    ''' <summary>
    ''' Buttons stacked at the bottom, each selecting the panel whose ParentItem it is; the selected
    ''' panel fills the rest.
    ''' </summary>
    Public Class NavigationPane
        Inherits Panel
        Implements IItemOwner

        Private ReadOnly m_Items As SubItemsCollection

        Public Event Load As EventHandler

        Public Sub New()
            m_Items = New SubItemsCollection(Me)
        End Sub

        Public ReadOnly Property Items As SubItemsCollection
            Get
                Return m_Items
            End Get
        End Property

        Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If TypeOf e.Control Is NavigationPanePanel Then
                e.Control.Dock = DockStyle.Fill
                e.Control.BringToFront()
            End If
        End Sub

        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            RaiseEvent Load(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Shows the panel of the given button and hides the others.</summary>
        Public Sub SelectItem(ByVal item As ButtonItem)
            For Each c As Control In Controls
                Dim p As NavigationPanePanel = TryCast(c, NavigationPanePanel)
                If p IsNot Nothing Then p.Visible = p.ParentItem Is item
            Next
            For Each b As BaseItem In m_Items
                If TypeOf b Is ButtonItem Then CType(b, ButtonItem).Checked = b Is item
            Next
        End Sub

        Private Sub ItemAdded(ByVal item As BaseItem) Implements IItemOwner.ItemAdded
            item.HostControl.AutoSize = False
            item.HostControl.Height = 24
            item.HostControl.Dock = DockStyle.Bottom
            Controls.Add(item.HostControl)
        End Sub

        Private Sub ItemClicked(ByVal item As BaseItem) Implements IItemOwner.ItemClicked
            If TypeOf item Is ButtonItem Then SelectItem(CType(item, ButtonItem))
        End Sub
    End Class

    Public Class TabItem
        Inherits Component

        Private m_Text As String = ""
        Private m_Visible As Boolean = True
        Friend Owner As TabControl
        Friend ReadOnly Header As New Button With {.AutoSize = True, .Margin = New Padding(0), .Padding = New Padding(0)}

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Property Name As String
        Public Property AttachedControl As Control

        Public Property Text As String
            Get
                Return m_Text
            End Get
            Set(ByVal value As String)
                m_Text = value
                Header.Text = value
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return m_Visible
            End Get
            Set(ByVal value As Boolean)
                m_Visible = value
                Header.Visible = value
                ShowPage()
            End Set
        End Property

        ''' <summary>Shows the page of the selected tab of its tab control; a hidden tab's page does not show.</summary>
        Friend Sub ShowPage()
            If AttachedControl IsNot Nothing AndAlso Owner IsNot Nothing Then AttachedControl.Visible = m_Visible AndAlso Owner.SelectedTab Is Me
        End Sub
    End Class

    Public Class TabsCollection
        Inherits System.Collections.ObjectModel.Collection(Of TabItem)
        Private ReadOnly m_Owner As TabControl

        Friend Sub New(ByVal owner As TabControl)
            m_Owner = owner
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As TabItem)
            MyBase.InsertItem(index, item)
            m_Owner.TabAdded(item)
        End Sub
    End Class

    Public Class TabControlPanel
        Inherits Panel
        Public ReadOnly Property Style As New ItemStyle
        Public Property TabItem As TabItem
    End Class

    ''' <summary>A header button per visible tab; the selected tab's panel fills the rest.</summary>
    Public Class TabControl
        Inherits Panel
        Implements ISupportInitialize

        Private ReadOnly m_Strip As New FlowLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True, .WrapContents = True}
        Private ReadOnly m_Tabs As TabsCollection
        Private m_Selected As TabItem

        Public Event SelectedTabChanged As EventHandler

        Public Sub New()
            m_Tabs = New TabsCollection(Me)
            Controls.Add(m_Strip)
        End Sub

        Public ReadOnly Property Tabs As TabsCollection
            Get
                Return m_Tabs
            End Get
        End Property

        Public ReadOnly Property ColorScheme As New TabColorScheme
        ''' <summary>
        ''' CanReorderTabs, SelectedTabFont, Style, TabLayoutType and ThemeAware are only stored, so
        ''' headers cannot be dragged and all keep one font and look. DotNetBar's TabControl lets
        ''' the user drag tabs to reorder them when CanReorderTabs is True, and it draws the
        ''' selected tab with SelectedTabFont.
        ''' </summary>
        Public Property CanReorderTabs As Boolean
        Public Property SelectedTabFont As Font
        Public Property Style As eTabStripStyle
        Public Property TabLayoutType As eTabLayoutType
        Public Property ThemeAware As Boolean

        Public Property SelectedTab As TabItem
            Get
                Return m_Selected
            End Get
            Set(ByVal value As TabItem)
                Dim changed As Boolean = value IsNot m_Selected
                m_Selected = value
                For Each tab As TabItem In m_Tabs
                    tab.Header.BackColor = If(tab Is value, SystemColors.Highlight, SystemColors.Control)
                    tab.Header.ForeColor = If(tab Is value, SystemColors.HighlightText, SystemColors.ControlText)
                    tab.ShowPage()
                Next
                If changed Then RaiseEvent SelectedTabChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property SelectedTabIndex As Integer
            Get
                Return m_Tabs.IndexOf(m_Selected)
            End Get
            Set(ByVal value As Integer)
                If value >= 0 AndAlso value < m_Tabs.Count Then SelectedTab = m_Tabs(value)
            End Set
        End Property

        Friend Sub TabAdded(ByVal tab As TabItem)
            tab.Owner = Me
            m_Strip.Controls.Add(tab.Header)
            AddHandler tab.Header.Click, Sub(s, e) SelectedTab = tab
            tab.ShowPage()
        End Sub

        Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If TypeOf e.Control Is TabControlPanel Then
                e.Control.Dock = DockStyle.Fill
                e.Control.BringToFront()
            End If
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If m_Selected Is Nothing AndAlso m_Tabs.Count > 0 Then SelectedTab = m_Tabs(0)
        End Sub
    End Class

End Namespace
