' Stand-in for the DevComponents DotNetBar library (not served by any registry): the ribbon
' items. Each item shows itself through a plain Windows Forms control that it creates on
' first use, and raises its events from that control.
Imports System.ComponentModel

Namespace DevComponents.DotNetBar

    ''' <summary>The sub items of an item or the items of a bar; adding one shows it in its owner.</summary>
    Public Class SubItemsCollection
        Inherits System.Collections.ObjectModel.Collection(Of BaseItem)
        Private ReadOnly m_Owner As IItemOwner

        Public Sub New(ByVal owner As IItemOwner)
            m_Owner = owner
        End Sub

        Public Sub AddRange(ByVal items() As BaseItem)
            For Each item As BaseItem In items
                Add(item)
            Next
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As BaseItem)
            MyBase.InsertItem(index, item)
            item.Owner = m_Owner
            If m_Owner IsNot Nothing Then m_Owner.ItemAdded(item)
        End Sub
    End Class

    Public Interface IItemOwner
        Sub ItemAdded(ByVal item As BaseItem)
        Sub ItemClicked(ByVal item As BaseItem)
    End Interface

    Public Class BaseItem
        Inherits Component
        Implements IItemOwner

        Private m_Text As String = ""
        Private m_Visible As Boolean = True
        Private m_Enabled As Boolean = True
        Private m_Host As Control
        Private ReadOnly m_SubItems As SubItemsCollection

        Public Event Click As EventHandler
        Public Event MouseDown As MouseEventHandler
        Public Event VisibleChanged As EventHandler

        Public Sub New()
            m_SubItems = New SubItemsCollection(Me)
        End Sub

        Public Property Name As String
        Public Property Tag As Object
        Public Property Image As Image
        Friend Property Owner As IItemOwner

        Public ReadOnly Property SubItems As SubItemsCollection
            Get
                Return m_SubItems
            End Get
        End Property

        Public Overridable Property Text As String
            Get
                Return m_Text
            End Get
            Set(ByVal value As String)
                m_Text = value
                If m_Host IsNot Nothing Then m_Host.Text = value
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return m_Visible
            End Get
            Set(ByVal value As Boolean)
                If value = m_Visible Then Return
                m_Visible = value
                If m_Host IsNot Nothing Then m_Host.Visible = value
                RaiseEvent VisibleChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return m_Enabled
            End Get
            Set(ByVal value As Boolean)
                m_Enabled = value
                If m_Host IsNot Nothing Then m_Host.Enabled = value
            End Set
        End Property

        ''' <summary>The control that shows this item, created on first use.</summary>
        Public ReadOnly Property HostControl As Control
            Get
                If m_Host Is Nothing Then
                    m_Host = CreateHost()
                    m_Host.Text = m_Text
                    m_Host.Visible = m_Visible
                    m_Host.Enabled = m_Enabled
                    AddHandler m_Host.MouseDown, Sub(s, e) RaiseEvent MouseDown(Me, e)
                    For Each item As BaseItem In m_SubItems
                        ItemAdded(item)
                    Next
                End If
                Return m_Host
            End Get
        End Property

        Protected Overridable Function CreateHost() As Control
            Dim host As New Button With {.AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink, .Margin = New Padding(1)}
            AddHandler host.Click, Sub(s, e) RaiseClick()
            Return host
        End Function

        Protected ReadOnly Property HostCreated As Boolean
            Get
                Return m_Host IsNot Nothing
            End Get
        End Property

        ''' <summary>Raises Click as a mouse click on the item does, and tells the bar that holds it.</summary>
        Public Overridable Sub RaiseClick()
            RaiseEvent Click(Me, EventArgs.Empty)
            If Owner IsNot Nothing Then Owner.ItemClicked(Me)
        End Sub

        Public Sub Refresh()
            If m_Host IsNot Nothing Then m_Host.Refresh()
        End Sub

        Protected Overridable Sub ItemAdded(ByVal item As BaseItem) Implements IItemOwner.ItemAdded
        End Sub

        Protected Overridable Sub ItemClicked(ByVal item As BaseItem) Implements IItemOwner.ItemClicked
            If Owner IsNot Nothing Then Owner.ItemClicked(item)
        End Sub
    End Class

    Public Class ButtonItem
        Inherits BaseItem

        Private m_Checked As Boolean
        Private m_Menu As ContextMenuStrip

        Public Event CheckedChanged As EventHandler

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String, ByVal text As String)
            Me.Name = name
            Me.Text = text
        End Sub

        ''' <summary>
        ''' ImagePosition is only stored, and the host button keeps the Windows Forms default image
        ''' placement. DotNetBar places the image on the side this names.
        ''' </summary>
        Public Property ImagePosition As eImagePosition
        ''' <summary>When True a click turns Checked over before Click is raised.</summary>
        Public Property AutoCheckOnClick As Boolean

        Public Property Checked As Boolean
            Get
                Return m_Checked
            End Get
            Set(ByVal value As Boolean)
                If value = m_Checked Then Return
                m_Checked = value
                If HostCreated Then ShowChecked()
                RaiseEvent CheckedChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Protected Overrides Function CreateHost() As Control
            Dim host As Control = MyBase.CreateHost()
            ' Image is copied to the button only when the host is created, so an Image set
            ' afterwards does not show. In DotNetBar the item redraws with the new Image.
            If Image IsNot Nothing Then CType(host, Button).Image = Image
            Return host
        End Function

        Private Sub ShowChecked()
            HostControl.BackColor = If(m_Checked, SystemColors.Highlight, SystemColors.Control)
            HostControl.ForeColor = If(m_Checked, SystemColors.HighlightText, SystemColors.ControlText)
        End Sub

        ''' <summary>A button with sub items opens them as a menu; a plain button raises Click.</summary>
        Public Overrides Sub RaiseClick()
            If AutoCheckOnClick Then Checked = Not Checked
            If SubItems.Count > 0 AndAlso HostCreated Then
                ' The menu is built on the first click with a host only, so sub items added later
                ' never appear in it. DotNetBar's ButtonItem shows its current sub items each time
                ' its popup opens.
                If m_Menu Is Nothing Then
                    m_Menu = New ContextMenuStrip
                    AddMenuItems(m_Menu.Items, SubItems)
                End If
                m_Menu.Show(HostControl, New Point(0, HostControl.Height))
            End If
            MyBase.RaiseClick()
        End Sub

        Private Shared Sub AddMenuItems(ByVal menu As ToolStripItemCollection, ByVal items As SubItemsCollection)
            For Each item As BaseItem In items
                If TypeOf item Is ButtonItem Then
                    Dim it As BaseItem = item
                    Dim mi As New ToolStripMenuItem(item.Text)
                    AddHandler mi.Click, Sub(s, e) it.RaiseClick()
                    menu.Add(mi)
                Else
                    AddMenuItems(menu, item.SubItems)
                End If
            Next
        End Sub
    End Class

    Public Class Office2007StartButton
        Inherits ButtonItem
    End Class

    Public Class CheckBoxChangeEventArgs
        Inherits EventArgs
        Public ReadOnly Property NewChecked As Boolean
        Public Sub New(ByVal newChecked As Boolean)
            Me.NewChecked = newChecked
        End Sub
    End Class

    Public Delegate Sub CheckBoxChangeEventHandler(ByVal sender As Object, ByVal e As CheckBoxChangeEventArgs)

    Public Class CheckBoxItem
        Inherits BaseItem

        Private m_Checked As Boolean

        Public Event CheckedChanged As CheckBoxChangeEventHandler

        Public Property Checked As Boolean
            Get
                Return m_Checked
            End Get
            Set(ByVal value As Boolean)
                If value = m_Checked Then Return
                m_Checked = value
                If HostCreated Then CType(HostControl, CheckBox).Checked = value
                RaiseEvent CheckedChanged(Me, New CheckBoxChangeEventArgs(value))
            End Set
        End Property

        Protected Overrides Function CreateHost() As Control
            Dim host As New CheckBox With {.AutoSize = True, .Checked = m_Checked}
            AddHandler host.CheckedChanged, Sub(s, e) Checked = host.Checked
            AddHandler host.Click, Sub(s, e) RaiseClick()
            Return host
        End Function
    End Class

    Public Class LabelItem
        Inherits BaseItem
        Protected Overrides Function CreateHost() As Control
            Return New Label With {.AutoSize = True, .TextAlign = ContentAlignment.MiddleLeft}
        End Function
    End Class

    Public Class ComboBoxItem
        Inherits BaseItem

        Private ReadOnly m_Combo As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
        Private m_Expanded As Boolean

        Public Event SelectedIndexChanged As EventHandler
        Public Event ExpandChange As EventHandler

        Public Sub New()
            AddHandler m_Combo.SelectedIndexChanged, Sub(s, e) RaiseEvent SelectedIndexChanged(Me, e)
            AddHandler m_Combo.DropDown, Sub(s, e)
                                             m_Expanded = True
                                             RaiseEvent ExpandChange(Me, e)
                                         End Sub
            AddHandler m_Combo.DropDownClosed, Sub(s, e)
                                                   m_Expanded = False
                                                   RaiseEvent ExpandChange(Me, e)
                                               End Sub
            AddHandler m_Combo.Click, Sub(s, e) RaiseClick()
        End Sub

        Public Property ComboWidth As Integer
            Get
                Return m_Combo.Width
            End Get
            Set(ByVal value As Integer)
                m_Combo.Width = value
            End Set
        End Property

        Public ReadOnly Property Items As ComboBox.ObjectCollection
            Get
                Return m_Combo.Items
            End Get
        End Property

        Public Property SelectedIndex As Integer
            Get
                Return m_Combo.SelectedIndex
            End Get
            Set(ByVal value As Integer)
                m_Combo.SelectedIndex = value
            End Set
        End Property

        ''' <summary>
        ''' True while the list is dropped down, already when ExpandChange is raised for its opening;
        ''' setting it opens or closes the list.
        ''' </summary>
        Public Property Expanded As Boolean
            Get
                Return m_Expanded
            End Get
            Set(ByVal value As Boolean)
                m_Combo.DroppedDown = value
            End Set
        End Property

        Protected Overrides Function CreateHost() As Control
            Return m_Combo
        End Function
    End Class

    ''' <summary>Lays its sub items out in a row or a column.</summary>
    Public Class ItemContainer
        Inherits BaseItem

        Public Property LayoutOrientation As eOrientation = eOrientation.Horizontal

        Protected Overrides Function CreateHost() As Control
            ' LayoutOrientation is read only when the host panel is created, so a later change
            ' keeps the old flow direction. DotNetBar's ItemContainer lays its items out again
            ' when the orientation changes.
            Return New FlowLayoutPanel With {.AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink, .WrapContents = False,
                .FlowDirection = If(LayoutOrientation = eOrientation.Vertical, FlowDirection.TopDown, FlowDirection.LeftToRight),
                .Margin = New Padding(0)}
        End Function

        Protected Overrides Sub ItemAdded(ByVal item As BaseItem)
            If HostCreated Then HostControl.Controls.Add(item.HostControl)
        End Sub
    End Class

    ''' <summary>A ribbon tab: its header selects it in the ribbon, which then shows its Panel.</summary>
    Public Class RibbonTabItem
        Inherits ButtonItem

        Public Property Panel As RibbonPanel
    End Class

End Namespace
