' Stand-in for the Infragistics toolbar library (Infragistics.Win.UltraWinToolbars), an outside
' library no package registry serves. The manager keeps the tools by key; its toolbars are shown
' as WinForms ToolStrips in the dock area of their side. A toolbar's tools are instances of the
' manager's tools with the same key and share their SharedProps (caption, tip, enabled state).
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace Infragistics.Win.UltraWinToolbars

    Public Enum ToolDisplayStyle
        [Default]
        ImageAndText
        ImageOnlyOnToolbars
        TextOnlyAlways
    End Enum

    Public Enum StateButtonMenuDisplayStyle
        DisplayToolImage
    End Enum

    Public Enum DockedPosition
        Top
        Bottom
        Left
        Right
    End Enum

    Public Enum ToolbarStyle
        Office2003
        VisualStudio2005
    End Enum

    ''' <summary>
    ''' The properties all instances of a tool share.
    ''' </summary>
    Public Class SharedProps
        Private m_Caption As String = ""
        Private m_ToolTipText As String = ""
        Private m_Enabled As Boolean = True
        Private m_DisplayStyle As ToolDisplayStyle
        Private m_Width As Integer

        Friend Event Changed As EventHandler

        Private Sub Change()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Public Property Caption() As String
            Get
                Return m_Caption
            End Get
            Set(ByVal value As String)
                m_Caption = value
                Change()
            End Set
        End Property

        Public Property ToolTipText() As String
            Get
                Return m_ToolTipText
            End Get
            Set(ByVal value As String)
                m_ToolTipText = value
                Change()
            End Set
        End Property

        Public Property Enabled() As Boolean
            Get
                Return m_Enabled
            End Get
            Set(ByVal value As Boolean)
                m_Enabled = value
                Change()
            End Set
        End Property

        Public Property DisplayStyle() As ToolDisplayStyle
            Get
                Return m_DisplayStyle
            End Get
            Set(ByVal value As ToolDisplayStyle)
                m_DisplayStyle = value
                Change()
            End Set
        End Property

        Public Property Width() As Integer
            Get
                Return m_Width
            End Get
            Set(ByVal value As Integer)
                m_Width = value
                Change()
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The properties of one instance of a tool on a toolbar or menu.
    ''' </summary>
    Public Class InstanceProps
        ''' <summary>
        ''' A separator is drawn before the first tool of a group.
        ''' </summary>
        Public Property IsFirstInGroup As Boolean
    End Class

    Public MustInherit Class ToolBase
        Private ReadOnly m_Key As String
        Private m_SharedProps As New SharedProps
        Private ReadOnly m_InstanceProps As New InstanceProps
        Friend Manager As UltraToolbarsManager

        Protected Sub New(ByVal key As String)
            m_Key = key
        End Sub

        Public ReadOnly Property Key() As String
            Get
                Return m_Key
            End Get
        End Property

        ''' <summary>
        ''' An instance added to a toolbar or menu shares the props of the manager's tool of its key.
        ''' </summary>
        Public ReadOnly Property SharedProps() As SharedProps
            Get
                If Not Manager Is Nothing Then
                    Dim root As ToolBase = Manager.Tools.Find(m_Key)
                    If Not root Is Nothing AndAlso Not root Is Me Then Return root.SharedProps
                End If
                Return m_SharedProps
            End Get
        End Property

        Public ReadOnly Property InstanceProps() As InstanceProps
            Get
                Return m_InstanceProps
            End Get
        End Property

        ''' <summary>
        ''' The manager's tool of this key: the one whose state and props count.
        ''' </summary>
        Friend ReadOnly Property Root() As ToolBase
            Get
                If Manager Is Nothing Then Return Me
                Dim found As ToolBase = Manager.Tools.Find(m_Key)
                Return If(found, Me)
            End Get
        End Property

        ''' <summary>
        ''' The WinForms item that shows this instance.
        ''' </summary>
        Friend MustOverride Function CreateItem() As ToolStripItem

        Friend Sub ApplySharedProps(ByVal item As ToolStripItem)
            Dim props As SharedProps = SharedProps
            item.Text = If(props.Caption = "", m_Key, props.Caption)
            item.ToolTipText = props.ToolTipText
            item.Enabled = props.Enabled
            ' Any display style other than ImageOnlyOnToolbars shows both image and text in this
            ' stub, so TextOnlyAlways still shows an image, unlike Infragistics, where that style
            ' shows only the caption.
            item.DisplayStyle = If(props.DisplayStyle = ToolDisplayStyle.ImageOnlyOnToolbars AndAlso Not item.Image Is Nothing, ToolStripItemDisplayStyle.Image, ToolStripItemDisplayStyle.ImageAndText)
            If props.Width > 0 Then item.Width = props.Width
        End Sub
    End Class

    Public Class ButtonTool
        Inherits ToolBase

        Public Sub New(ByVal key As String)
            MyBase.New(key)
        End Sub

        Friend Overrides Function CreateItem() As ToolStripItem
            Dim item As New ToolStripButton
            ApplySharedProps(item)
            AddHandler item.Click, Sub() If Not Manager Is Nothing Then Manager.OnToolClick(Root)
            Return item
        End Function
    End Class

    ''' <summary>
    ''' A button that stays pressed; in an option set only one of its buttons is pressed at a time.
    ''' </summary>
    Public Class StateButtonTool
        Inherits ToolBase

        Private m_Checked As Boolean

        Friend Event CheckedChanged As EventHandler

        Public Sub New(ByVal key As String)
            MyBase.New(key)
        End Sub

        Public Sub New(ByVal key As String, ByVal optionSetKey As String)
            MyBase.New(key)
            Me.OptionSetKey = optionSetKey
        End Sub

        Public Property OptionSetKey As String
        Public Property MenuDisplayStyle As StateButtonMenuDisplayStyle

        ''' <summary>
        ''' Pressing the button (also from code) raises the manager's ToolClick.
        ''' </summary>
        Public Property Checked() As Boolean
            Get
                Dim root As StateButtonTool = TryCast(Me.Root, StateButtonTool)
                If Not root Is Nothing AndAlso Not root Is Me Then Return root.Checked
                Return m_Checked
            End Get
            Set(ByVal value As Boolean)
                Dim root As StateButtonTool = TryCast(Me.Root, StateButtonTool)
                If Not root Is Nothing AndAlso Not root Is Me Then
                    root.Checked = value
                    Exit Property
                End If
                If value = m_Checked Then Exit Property
                Dim optionSet As OptionSet = Nothing
                If Not Manager Is Nothing Then optionSet = Manager.OptionSets.Find(OptionSetKey)
                If Not value AndAlso Not optionSet Is Nothing AndAlso Not optionSet.AllowAllUp Then Exit Property
                m_Checked = value
                If value AndAlso Not optionSet Is Nothing Then
                    For Each tool As ToolBase In Manager.Tools
                        Dim other As StateButtonTool = TryCast(tool, StateButtonTool)
                        If Not other Is Nothing AndAlso Not other Is Me AndAlso other.OptionSetKey = OptionSetKey AndAlso other.m_Checked Then
                            other.m_Checked = False
                            other.RaiseCheckedChanged()
                        End If
                    Next
                End If
                RaiseCheckedChanged()
                If Not Manager Is Nothing Then Manager.OnToolClick(Me)
            End Set
        End Property

        Private Sub RaiseCheckedChanged()
            RaiseEvent CheckedChanged(Me, EventArgs.Empty)
        End Sub

        Friend Overrides Function CreateItem() As ToolStripItem
            Dim item As New ToolStripButton
            ApplySharedProps(item)
            item.Checked = Checked
            AddHandler item.Click, Sub() Checked = Not Checked
            Dim root As StateButtonTool = DirectCast(Me.Root, StateButtonTool)
            AddHandler root.CheckedChanged, Sub() item.Checked = root.m_Checked
            Return item
        End Function
    End Class

    Public Class PopupMenuTool
        Inherits ToolBase

        Private ReadOnly m_Tools As ToolsCollection

        Public Sub New(ByVal key As String)
            MyBase.New(key)
            m_Tools = New ToolsCollection(Me)
        End Sub

        Public ReadOnly Property Tools() As ToolsCollection
            Get
                Return m_Tools
            End Get
        End Property

        Friend Overrides Function CreateItem() As ToolStripItem
            Dim item As New ToolStripDropDownButton
            ApplySharedProps(item)
            ' The menu's own tools are those of the manager's menu of this key.
            Dim menu As PopupMenuTool = TryCast(Root, PopupMenuTool)
            If menu Is Nothing Then menu = Me
            For Each tool As ToolBase In menu.m_Tools
                tool.Manager = Manager
                If tool.InstanceProps.IsFirstInGroup AndAlso item.DropDownItems.Count > 0 Then item.DropDownItems.Add(New ToolStripSeparator)
                item.DropDownItems.Add(tool.CreateItem())
            Next
            Return item
        End Function
    End Class

    Public Class ComboBoxTool
        Inherits ToolBase

        Private m_Text As String = ""

        Public Sub New(ByVal key As String)
            MyBase.New(key)
        End Sub

        Public Property ValueList As Infragistics.Win.ValueList

        Public Property Text() As String
            Get
                Return m_Text
            End Get
            Set(ByVal value As String)
                m_Text = value
            End Set
        End Property

        Friend Overrides Function CreateItem() As ToolStripItem
            Dim item As New ToolStripComboBox
            item.ToolTipText = SharedProps.ToolTipText
            item.Enabled = SharedProps.Enabled
            If SharedProps.Width > 0 Then item.Width = SharedProps.Width
            ' Only the value list's minimum drop-down width is used, and none of its items are
            ' loaded into the combo box. In Infragistics, a ComboBoxTool's drop-down lists the
            ' items of its ValueList.
            If Not ValueList Is Nothing AndAlso ValueList.DropDownListMinWidth > 0 Then item.DropDownWidth = ValueList.DropDownListMinWidth
            item.Text = m_Text
            AddHandler item.TextChanged, Sub() m_Text = item.Text
            AddHandler item.SelectedIndexChanged, Sub() If Not Manager Is Nothing Then Manager.OnToolClick(Root)
            Return item
        End Function
    End Class

    ''' <summary>
    ''' Tools by key, in the order added; a menu's or toolbar's tools join its manager.
    ''' </summary>
    Public Class ToolsCollection
        Implements IEnumerable(Of ToolBase)

        Private ReadOnly m_Items As New List(Of ToolBase)
        Private ReadOnly m_Owner As Object

        Friend Sub New(ByVal owner As Object)
            m_Owner = owner
        End Sub

        Public Sub AddRange(ByVal tools() As ToolBase)
            m_Items.AddRange(tools)
            Dim manager As UltraToolbarsManager = TryCast(m_Owner, UltraToolbarsManager)
            If Not manager Is Nothing Then
                For Each tool As ToolBase In tools
                    tool.Manager = manager
                Next
                manager.RefreshDockAreas()
            End If
        End Sub

        Friend Function Find(ByVal key As String) As ToolBase
            For Each tool As ToolBase In m_Items
                If tool.Key = key Then Return tool
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' The tool of a key; a missing key throws, as with the original collection.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal key As String) As ToolBase
            Get
                Dim tool As ToolBase = Find(key)
                If tool Is Nothing Then Throw New KeyNotFoundException("Key not found: " & key)
                Return tool
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return m_Items.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of ToolBase) Implements IEnumerable(Of ToolBase).GetEnumerator
            Return m_Items.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_Items.GetEnumerator()
        End Function
    End Class

    Public Class OptionSet
        Private ReadOnly m_Key As String

        Public Sub New(ByVal key As String)
            m_Key = key
        End Sub

        Public ReadOnly Property Key() As String
            Get
                Return m_Key
            End Get
        End Property

        ''' <summary>
        ''' False: one button of the set always stays pressed.
        ''' </summary>
        Public Property AllowAllUp As Boolean = True
    End Class

    Public Class OptionSetsCollection
        Private ReadOnly m_Items As New List(Of OptionSet)

        Public Sub Add(ByVal optionSet As OptionSet)
            m_Items.Add(optionSet)
        End Sub

        Friend Function Find(ByVal key As String) As OptionSet
            If key Is Nothing Then Return Nothing
            For Each optionSet As OptionSet In m_Items
                If optionSet.Key = key Then Return optionSet
            Next
            Return Nothing
        End Function
    End Class

    Public Class UltraToolbar
        Private ReadOnly m_Key As String
        Private ReadOnly m_Tools As ToolsCollection

        Public Sub New(ByVal key As String)
            m_Key = key
            m_Tools = New ToolsCollection(Me)
        End Sub

        Public ReadOnly Property Key() As String
            Get
                Return m_Key
            End Get
        End Property

        ''' <summary>
        ''' DockedColumn and DockedRow are stored but never read. Build stacks a side's toolbars one
        ''' per row, in the order they were added, whereas Infragistics places toolbars by these
        ''' values.
        ''' </summary>
        Public Property DockedColumn As Integer
        Public Property DockedRow As Integer
        Public Property Text As String
        ''' <summary>
        ''' The side the toolbar docks to.
        ''' </summary>
        Public Property DockedPosition As DockedPosition = DockedPosition.Top

        Public ReadOnly Property Tools() As ToolsCollection
            Get
                Return m_Tools
            End Get
        End Property
    End Class

    Public Class UltraToolbarsCollection
        Implements IEnumerable(Of UltraToolbar)

        Private ReadOnly m_Items As New List(Of UltraToolbar)
        Private ReadOnly m_Manager As UltraToolbarsManager

        Friend Sub New(ByVal manager As UltraToolbarsManager)
            m_Manager = manager
        End Sub

        Public Sub AddRange(ByVal toolbars() As UltraToolbar)
            m_Items.AddRange(toolbars)
            m_Manager.RefreshDockAreas()
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of UltraToolbar) Implements IEnumerable(Of UltraToolbar).GetEnumerator
            Return m_Items.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_Items.GetEnumerator()
        End Function
    End Class

    Public Class ToolClickEventArgs
        Inherits EventArgs

        Private ReadOnly m_Tool As ToolBase

        Friend Sub New(ByVal tool As ToolBase)
            m_Tool = tool
        End Sub

        Public ReadOnly Property Tool() As ToolBase
            Get
                Return m_Tool
            End Get
        End Property
    End Class

    Public Delegate Sub ToolClickEventHandler(ByVal sender As Object, ByVal e As ToolClickEventArgs)

    ''' <summary>
    ''' The tools and toolbars of a form.
    ''' </summary>
    Public Class UltraToolbarsManager
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly m_Tools As ToolsCollection
        Private ReadOnly m_Toolbars As UltraToolbarsCollection
        Private ReadOnly m_OptionSets As New OptionSetsCollection
        Private ReadOnly m_DockAreas As New List(Of UltraToolbarsDockArea)
        Private m_Style As ToolbarStyle
        Private m_Initializing As Boolean

        Public Event ToolClick As ToolClickEventHandler

        Public Sub New()
            MyBase.New()
            m_Tools = New ToolsCollection(Me)
            m_Toolbars = New UltraToolbarsCollection(Me)
        End Sub

        Public Sub New(ByVal container As IContainer)
            Me.New()
            container.Add(Me)
        End Sub

        Public ReadOnly Property Tools() As ToolsCollection
            Get
                Return m_Tools
            End Get
        End Property

        Public ReadOnly Property Toolbars() As UltraToolbarsCollection
            Get
                Return m_Toolbars
            End Get
        End Property

        Public ReadOnly Property OptionSets() As OptionSetsCollection
            Get
                Return m_OptionSets
            End Get
        End Property

        Public Property DesignerFlags As Integer
        ''' <summary>
        ''' DockWithinContainer is stored but never read. Here dock areas join a manager only when
        ''' their ToolbarsManager property is set, whereas Infragistics uses this container to hold
        ''' the toolbars it docks.
        ''' </summary>
        Public Property DockWithinContainer As Control
        Public Property ImageTransparentColor As Color
        ''' <summary>
        ''' Milliseconds before a menu shows its rarely used tools too; the stand-in's menus show
        ''' all their tools at once.
        ''' </summary>
        Public Property ShowFullMenusDelay As Integer

        Public Property Style() As ToolbarStyle
            Get
                Return m_Style
            End Get
            Set(ByVal value As ToolbarStyle)
                m_Style = value
                RefreshDockAreas()
            End Set
        End Property

        Friend Sub OnToolClick(ByVal tool As ToolBase)
            RaiseEvent ToolClick(Me, New ToolClickEventArgs(tool))
        End Sub

        Friend Sub AddDockArea(ByVal area As UltraToolbarsDockArea)
            If Not m_DockAreas.Contains(area) Then m_DockAreas.Add(area)
            RefreshDockAreas()
        End Sub

        Friend Sub RemoveDockArea(ByVal area As UltraToolbarsDockArea)
            m_DockAreas.Remove(area)
        End Sub

        ''' <summary>
        ''' Rebuilds the toolbars of every dock area.
        ''' </summary>
        Friend Sub RefreshDockAreas()
            If m_Initializing Then Exit Sub
            For Each area As UltraToolbarsDockArea In m_DockAreas
                area.Build(m_Toolbars)
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            m_Initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            m_Initializing = False
            For Each tool As ToolBase In m_Tools
                ' Prop changes reach the dock areas only for tools already in the manager when
                ' EndInit runs, and only if EndInit is called. Until then, or for tools added
                ' later, a caption or enabled change leaves the built items unchanged. In
                ' Infragistics, changed props show at any time.
                AddHandler tool.SharedProps.Changed, Sub() RefreshDockAreas()
            Next
            RefreshDockAreas()
        End Sub
    End Class

    ''' <summary>
    ''' The strip along one side of the form where that side's toolbars are shown.
    ''' </summary>
    Public Class UltraToolbarsDockArea
        Inherits Panel

        Private m_ToolbarsManager As UltraToolbarsManager
        Private m_DockedPosition As DockedPosition

        Public Property DockedPosition() As DockedPosition
            Get
                Return m_DockedPosition
            End Get
            Set(ByVal value As DockedPosition)
                m_DockedPosition = value
                Select Case value
                    Case DockedPosition.Top : Dock = DockStyle.Top
                    Case DockedPosition.Bottom : Dock = DockStyle.Bottom
                    Case DockedPosition.Left : Dock = DockStyle.Left
                    Case DockedPosition.Right : Dock = DockStyle.Right
                End Select
            End Set
        End Property

        Public Property ToolbarsManager() As UltraToolbarsManager
            Get
                Return m_ToolbarsManager
            End Get
            Set(ByVal value As UltraToolbarsManager)
                If Not m_ToolbarsManager Is Nothing Then m_ToolbarsManager.RemoveDockArea(Me)
                m_ToolbarsManager = value
                If Not value Is Nothing Then value.AddDockArea(Me)
            End Set
        End Property

        Friend Sub Build(ByVal toolbars As IEnumerable(Of UltraToolbar))
            Controls.Clear()
            Dim extent As Integer = 0
            For Each toolbar As UltraToolbar In toolbars
                If toolbar.DockedPosition <> m_DockedPosition Then Continue For
                Dim strip As New ToolStrip
                ' The grip is hidden and a strip is a fixed child of its dock area, so a toolbar
                ' cannot be dragged, floated or moved to another side. Infragistics toolbars can
                ' be moved this way by the user.
                strip.GripStyle = ToolStripGripStyle.Hidden
                strip.Text = toolbar.Text
                If m_DockedPosition = DockedPosition.Left OrElse m_DockedPosition = DockedPosition.Right Then
                    strip.LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow
                    strip.Dock = DockStyle.Left
                Else
                    strip.Dock = DockStyle.Top
                End If
                If m_ToolbarsManager.Style = ToolbarStyle.VisualStudio2005 Then strip.RenderMode = ToolStripRenderMode.System
                For Each tool As ToolBase In toolbar.Tools
                    tool.Manager = m_ToolbarsManager
                    If tool.InstanceProps.IsFirstInGroup AndAlso strip.Items.Count > 0 Then strip.Items.Add(New ToolStripSeparator)
                    strip.Items.Add(tool.CreateItem())
                Next
                Controls.Add(strip)
                extent += If(strip.Dock = DockStyle.Left, strip.PreferredSize.Width, strip.PreferredSize.Height)
            Next
            If m_DockedPosition = DockedPosition.Left OrElse m_DockedPosition = DockedPosition.Right Then
                Width = extent
            Else
                Height = extent
            End If
        End Sub
    End Class

End Namespace
