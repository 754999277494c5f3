' Stand-in for the DevExpress WinForms controls (thin subclasses of WinForms controls): the
' DevExpress.XtraBars toolbar items, bars and their settings. BarManager.vb turns the bars into
' real ToolStrips; each item keeps the ToolStripItems made for it and updates them whenever its
' Caption, Enabled, Visibility, Hint, image or Checked / EditValue changes.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository

Namespace XtraBars

    Public Enum BarDockStyle
        Top = 0
        Bottom = 1
    End Enum

    <Flags>
    Public Enum BarCanDockStyle
        Floating = 1
        Left = 2
        Bottom = 16
    End Enum

    Public Enum BarItemLinkAlignment
        [Default] = 0
        Right = 2
    End Enum

    Public Enum BarItemPaintStyle
        Standard = 0
        CaptionGlyph = 3
    End Enum

    Public Enum BarItemVisibility
        Always = 0
        Never = 1
    End Enum

    <Flags>
    Public Enum BarLinkUserDefines
        PaintStyle = 1
        ImageOptions = 2
        Width = 4
    End Enum

    Public Class ItemClickEventArgs
        Inherits EventArgs

        Public Sub New(ByVal item As BarItem)
            Me.Item = item
        End Sub

        ''' <summary>The item that was clicked.</summary>
        Public ReadOnly Property Item As BarItem
    End Class

    Public Delegate Sub ItemClickEventHandler(ByVal sender As Object, ByVal e As ItemClickEventArgs)

    Public Class BarManagerCategory
        Public Sub New(ByVal name As String, ByVal guid As Guid)
            Me.Name = name
            Me.Guid = guid
        End Sub

        Public ReadOnly Property Name As String
        Public ReadOnly Property Guid As Guid
    End Class

    ''' <summary>A bar's behaviour settings; only kept.</summary>
    Public Class BarOptions
        Public Property AllowDelete As Boolean
        Public Property AllowQuickCustomization As Boolean = True
        Public Property DisableClose As Boolean
        Public Property DisableCustomization As Boolean
        Public Property DrawDragBorder As Boolean = True
        Public Property RotateWhenVertical As Boolean = True
        Public Property UseWholeRow As Boolean
    End Class

    ''' <summary>
    ''' One link of a bar or sub-menu to an item. BeginGroup puts a separator before it; a
    ''' PaintStyle given here decides whether the caption shows beside the image.
    ''' </summary>
    Public Class LinkPersistInfo
        Public Sub New(ByVal item As BarItem)
            Me.New(item, False)
        End Sub

        Public Sub New(ByVal item As BarItem, ByVal beginGroup As Boolean)
            Me.Item = item
            Me.BeginGroup = beginGroup
            Visible = True
        End Sub

        Public Sub New(ByVal userDefines As BarLinkUserDefines, ByVal item As BarItem, ByVal paintStyle As BarItemPaintStyle)
            Me.New(item, False)
            Me.UserDefines = userDefines
            Me.PaintStyle = paintStyle
            PaintStyleGiven = True
        End Sub

        Public Sub New(ByVal userDefines As BarLinkUserDefines, ByVal item As BarItem, ByVal keyTip As String,
                       ByVal beginGroup As Boolean, ByVal mostRecentlyUsed As Boolean, ByVal visible As Boolean,
                       ByVal width As Integer, ByVal glyph As Image, ByVal paintStyle As BarItemPaintStyle)
            ' keyTip, mostRecentlyUsed, width and glyph are dropped here, so a link's own width or
            ' image never shows, while DevExpress uses them for the parts named in userDefines.
            Me.New(userDefines, item, paintStyle)
            Me.BeginGroup = beginGroup
            Me.Visible = visible
        End Sub

        Public ReadOnly Property Item As BarItem
        Public ReadOnly Property BeginGroup As Boolean
        Public ReadOnly Property Visible As Boolean
        Public ReadOnly Property UserDefines As BarLinkUserDefines
        Public ReadOnly Property PaintStyle As BarItemPaintStyle
        Friend ReadOnly Property PaintStyleGiven As Boolean
    End Class

    ''' <summary>A toolbar; BarManager.EndInit makes it a ToolStrip on the manager's form.</summary>
    Public Class Bar
        Public Sub New()
            BarAppearance = New StateAppearances(AddressOf ApplyAppearance)
        End Sub

        Public ReadOnly Property BarAppearance As StateAppearances
        Public Property BarName As String = ""
        Public Property Text As String = ""
        Public Property CanDockStyle As BarCanDockStyle
        Public Property DockCol As Integer
        Public Property DockRow As Integer
        Public Property DockStyle As BarDockStyle
        Public Property FloatLocation As Point
        Public ReadOnly Property LinksPersistInfo As New List(Of LinkPersistInfo)
        Public ReadOnly Property OptionsBar As New BarOptions

        ''' <summary>The manager that built this bar (set by BarManager.EndInit).</summary>
        Public Property Manager As BarManager
            Get
                Return mManager
            End Get
            Friend Set(ByVal value As BarManager)
                mManager = value
            End Set
        End Property

        Private mManager As BarManager
        Friend Strip As ToolStrip

        Private Sub ApplyAppearance(ByVal a As AppearanceObject)
            ' Only the font of the normal appearance reaches the ToolStrip here; its colours and
            ' the Disabled appearance are never applied, though DevExpress paints the bar with
            ' them.
            If Strip IsNot Nothing AndAlso a.Font IsNot Nothing Then Strip.Font = a.Font
        End Sub
    End Class

    ''' <summary>One ToolStripItem made for an item, with the link it came from.</summary>
    Friend Class ItemPart
        Public Part As ToolStripItem
        Public Link As LinkPersistInfo
        Public InMenu As Boolean
        Public Separator As ToolStripSeparator
    End Class

    ''' <summary>
    ''' A toolbar item. Caption, Hint (the tool tip), Enabled, Visibility, the image and the font
    ''' go to every ToolStripItem made for it, also after the toolbar is built.
    ''' </summary>
    Public MustInherit Class BarItem
        Inherits Component

        Private mCaption As String = ""
        Private mEnabled As Boolean = True
        Private mHint As String = ""
        Private mVisibility As BarItemVisibility
        Private mPaintStyle As BarItemPaintStyle
        Private mAlignment As BarItemLinkAlignment
        Friend ReadOnly Parts As New List(Of ItemPart)

        Protected Sub New()
            ImageOptions = New ImageOptions(AddressOf UpdateParts)
            ItemAppearance = New StateAppearances(Sub(a) UpdateParts())
        End Sub

        ''' <summary>Raised when a ToolStripItem of this item is clicked (or PerformClick is called).</summary>
        Public Event ItemClick As ItemClickEventHandler

        Public Property Caption As String
            Get
                Return mCaption
            End Get
            Set(ByVal value As String)
                mCaption = If(value, "")
                UpdateParts()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return mEnabled
            End Get
            Set(ByVal value As Boolean)
                mEnabled = value
                UpdateParts()
            End Set
        End Property

        ''' <summary>The tool tip.</summary>
        Public Property Hint As String
            Get
                Return mHint
            End Get
            Set(ByVal value As String)
                mHint = If(value, "")
                UpdateParts()
            End Set
        End Property

        ''' <summary>Never hides the item.</summary>
        Public Property Visibility As BarItemVisibility
            Get
                Return mVisibility
            End Get
            Set(ByVal value As BarItemVisibility)
                mVisibility = value
                UpdateParts()
            End Set
        End Property

        Public Property PaintStyle As BarItemPaintStyle
            Get
                Return mPaintStyle
            End Get
            Set(ByVal value As BarItemPaintStyle)
                mPaintStyle = value
                UpdateParts()
            End Set
        End Property

        ''' <summary>Right puts the item at the right end of its bar.</summary>
        Public Property Alignment As BarItemLinkAlignment
            Get
                Return mAlignment
            End Get
            Set(ByVal value As BarItemLinkAlignment)
                mAlignment = value
                UpdateParts()
            End Set
        End Property

        Public Property CategoryGuid As Guid
        Public Property Id As Integer
        Public ReadOnly Property ImageOptions As ImageOptions
        Public ReadOnly Property ItemAppearance As StateAppearances
        Public Property Name As String = ""
        ''' <summary>
        ''' Kept only: no ToolStripItem gets this text, while DevExpress shows it beside the caption
        ''' in menus.
        ''' </summary>
        Public Property ShortcutKeyDisplayString As String = ""
        Public Property ShowItemShortcut As DefaultBoolean
        Public Property Tag As Object

        Public Sub PerformClick()
            RaiseEvent ItemClick(Me, New ItemClickEventArgs(Me))
        End Sub

        ''' <summary>Makes the ToolStripItem(s) for one link and keeps them for later updates.</summary>
        Friend Function BuildParts(ByVal link As LinkPersistInfo, ByVal inMenu As Boolean, ByVal depth As Integer) As List(Of ToolStripItem)
            Dim made As List(Of ToolStripItem) = CreateParts(inMenu, depth)
            Dim result As New List(Of ToolStripItem)
            Dim sep As ToolStripSeparator = Nothing
            If link IsNot Nothing AndAlso link.BeginGroup Then
                sep = New ToolStripSeparator()
                result.Add(sep)
            End If
            For Each p As ToolStripItem In made
                p.Tag = Me
                If Name <> "" Then p.Name = Name
                Dim ip As New ItemPart With {.Part = p, .Link = link, .InMenu = inMenu, .Separator = sep}
                Parts.Add(ip)
                UpdatePart(ip)
                result.Add(p)
            Next
            Return result
        End Function

        ''' <summary>The ToolStripItem(s) that show this item on a bar or in a drop-down menu.</summary>
        Friend MustOverride Function CreateParts(ByVal inMenu As Boolean, ByVal depth As Integer) As List(Of ToolStripItem)

        Friend Sub UpdateParts()
            For Each ip As ItemPart In Parts
                UpdatePart(ip)
            Next
        End Sub

        Friend Overridable Sub UpdatePart(ByVal ip As ItemPart)
            Dim p As ToolStripItem = ip.Part
            Dim bVisible As Boolean = mVisibility <> BarItemVisibility.Never AndAlso (ip.Link Is Nothing OrElse ip.Link.Visible)
            p.Visible = bVisible
            If ip.Separator IsNot Nothing Then ip.Separator.Visible = bVisible
            p.Enabled = mEnabled
            p.ToolTipText = If(mHint = "", Nothing, mHint)
            p.Alignment = If(mAlignment = BarItemLinkAlignment.Right, ToolStripItemAlignment.Right, ToolStripItemAlignment.Left)
            ' Only the normal font is used; the Disabled appearance and all colours of
            ' ItemAppearance are ignored here, unlike DevExpress, which draws items with them.
            If ItemAppearance.Normal.Font IsNot Nothing Then p.Font = ItemAppearance.Normal.Font
            If TypeOf p Is ToolStripControlHost Then Return
            p.Text = mCaption
            Dim img As Image = ImageOptions.Image
            p.Image = img
            p.ImageScaling = If(ip.InMenu, ToolStripItemImageScaling.SizeToFit, ToolStripItemImageScaling.None)
            Dim style As BarItemPaintStyle = If(ip.Link IsNot Nothing AndAlso ip.Link.PaintStyleGiven, ip.Link.PaintStyle, mPaintStyle)
            If img Is Nothing Then
                p.DisplayStyle = ToolStripItemDisplayStyle.Text
            ElseIf ip.InMenu OrElse style = BarItemPaintStyle.CaptionGlyph OrElse TypeOf Me Is BarStaticItem Then
                p.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            Else
                p.DisplayStyle = ToolStripItemDisplayStyle.Image
            End If
        End Sub

        ''' <summary>A click on a ToolStripItem of this item; a disabled or hidden item does nothing.</summary>
        Protected Sub OnPartClick(ByVal sender As Object, ByVal e As EventArgs)
            If CanClick() Then PerformClick()
        End Sub

        Protected Function CanClick() As Boolean
            Return mEnabled AndAlso mVisibility <> BarItemVisibility.Never
        End Function
    End Class

    ''' <summary>A button: a ToolStripButton (a menu item in a drop-down).</summary>
    Public Class BarButtonItem
        Inherits BarItem

        Public Sub New()
        End Sub

        Friend Overrides Function CreateParts(ByVal inMenu As Boolean, ByVal depth As Integer) As List(Of ToolStripItem)
            Dim p As ToolStripItem = If(inMenu, DirectCast(New ToolStripMenuItem(), ToolStripItem), New ToolStripButton())
            AddHandler p.Click, AddressOf OnPartClick
            Return New List(Of ToolStripItem) From {p}
        End Function
    End Class

    ''' <summary>A toggle button; a click flips Checked, which raises CheckedChanged.</summary>
    Public Class BarCheckItem
        Inherits BarItem

        Private mChecked As Boolean

        Public Sub New()
        End Sub

        Public Event CheckedChanged As ItemClickEventHandler

        Public Property Checked As Boolean
            Get
                Return mChecked
            End Get
            Set(ByVal value As Boolean)
                If value = mChecked Then Return
                mChecked = value
                UpdateParts()
                RaiseEvent CheckedChanged(Me, New ItemClickEventArgs(Me))
            End Set
        End Property

        Friend Overrides Function CreateParts(ByVal inMenu As Boolean, ByVal depth As Integer) As List(Of ToolStripItem)
            Dim p As ToolStripItem = If(inMenu, DirectCast(New ToolStripMenuItem(), ToolStripItem), New ToolStripButton())
            AddHandler p.Click, AddressOf OnCheckPartClick
            Return New List(Of ToolStripItem) From {p}
        End Function

        Private Sub OnCheckPartClick(ByVal sender As Object, ByVal e As EventArgs)
            If Not CanClick() Then Return
            Checked = Not Checked
            PerformClick()
        End Sub

        Friend Overrides Sub UpdatePart(ByVal ip As ItemPart)
            MyBase.UpdatePart(ip)
            Dim btn As ToolStripButton = TryCast(ip.Part, ToolStripButton)
            If btn IsNot Nothing Then btn.Checked = mChecked
            Dim mi As ToolStripMenuItem = TryCast(ip.Part, ToolStripMenuItem)
            If mi IsNot Nothing Then mi.Checked = mChecked
        End Sub
    End Class

    ''' <summary>Text (and image) on a bar: a ToolStripLabel showing Caption.</summary>
    Public Class BarStaticItem
        Inherits BarItem

        Public Sub New()
        End Sub

        Friend Overrides Function CreateParts(ByVal inMenu As Boolean, ByVal depth As Integer) As List(Of ToolStripItem)
            Dim p As New ToolStripLabel()
            AddHandler p.Click, AddressOf OnPartClick
            Return New List(Of ToolStripItem) From {p}
        End Function
    End Class

    ''' <summary>An editor on a bar: a label with Caption and a ToolStripTextBox with EditValue.</summary>
    Public Class BarEditItem
        Inherits BarItem

        Private mEditValue As Object

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Whatever repository item is set, the parts built below are always a label and a plain
        ''' text box, whereas DevExpress shows the editor the repository item describes, such as a
        ''' combo box.
        ''' </summary>
        Public Property Edit As RepositoryItem

        Public Property EditValue As Object
            Get
                Return mEditValue
            End Get
            Set(ByVal value As Object)
                mEditValue = value
                UpdateParts()
            End Set
        End Property

        Friend Overrides Function CreateParts(ByVal inMenu As Boolean, ByVal depth As Integer) As List(Of ToolStripItem)
            Dim tb As New ToolStripTextBox()
            tb.AutoSize = False
            ' The width is fixed at 80 pixels here; DevExpress sizes the editor from the item's
            ' edit width.
            tb.Size = New Size(80, tb.Height)
            AddHandler tb.TextChanged, AddressOf OnTextChanged
            Return New List(Of ToolStripItem) From {New ToolStripLabel(), tb}
        End Function

        Private Sub OnTextChanged(ByVal sender As Object, ByVal e As EventArgs)
            Dim sText As String = DirectCast(sender, ToolStripTextBox).Text
            ' Typing stores the text itself as a String in EditValue and raises no event, while
            ' DevExpress raises EditValueChanged.
            If sText <> ValueText() Then mEditValue = sText
        End Sub

        Private Function ValueText() As String
            Return If(mEditValue Is Nothing, "", mEditValue.ToString())
        End Function

        Friend Overrides Sub UpdatePart(ByVal ip As ItemPart)
            MyBase.UpdatePart(ip)
            Dim tb As ToolStripTextBox = TryCast(ip.Part, ToolStripTextBox)
            If tb IsNot Nothing AndAlso tb.Text <> ValueText() Then tb.Text = ValueText()
        End Sub
    End Class

    ''' <summary>A drop-down button whose menu holds the items of its own LinksPersistInfo.</summary>
    Public Class BarSubItem
        Inherits BarItem

        Public Sub New()
        End Sub

        Public ReadOnly Property LinksPersistInfo As New List(Of LinkPersistInfo)

        Friend Overrides Function CreateParts(ByVal inMenu As Boolean, ByVal depth As Integer) As List(Of ToolStripItem)
            Dim p As ToolStripDropDownItem = If(inMenu, DirectCast(New ToolStripMenuItem(), ToolStripDropDownItem), New ToolStripDropDownButton())
            ' Past eight nested levels the drop-down is left empty here; DevExpress fills a
            ' sub-menu when it opens, so its nesting has no such cutoff.
            If depth < 8 Then
                For Each link As LinkPersistInfo In LinksPersistInfo
                    If link Is Nothing OrElse link.Item Is Nothing Then Continue For
                    For Each child As ToolStripItem In link.Item.BuildParts(link, True, depth + 1)
                        p.DropDownItems.Add(child)
                    Next
                Next
            End If
            Return New List(Of ToolStripItem) From {p}
        End Function
    End Class

    ''' <summary>Where the designer docks a bar. The built ToolStrip takes its place in the form's
    ''' dock order; the dock control itself stays hidden.</summary>
    Public Class BarDockControl
        Inherits Control

        Public Property Manager As BarManager
    End Class

    ''' <summary>Bar appearances and settings shared by managers; only kept.</summary>
    Public Class BarAndDockingController
        Inherits Component
        Implements ISupportInitialize

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property AppearancesBar As New BarAppearances
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public ReadOnly Property PropertiesBar As New BarManagerProperties
        Public ReadOnly Property PropertiesDocking As New DockingProperties

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class BarAppearances
        ''' <summary>
        ''' Only stored: bar items never take this font here, while DevExpress applies it to the
        ''' items of bars that use this controller.
        ''' </summary>
        Public Property ItemsFont As Font
        Public ReadOnly Property MainMenuAppearance As New StateAppearances(Nothing)
        Public ReadOnly Property StatusBarAppearance As New StateAppearances(Nothing)
    End Class

    Public Class BarManagerProperties
        Public Property AllowLinkLighting As Boolean = True
    End Class

    Public Class DockingProperties
        Public Property ViewStyle As Docking2010.Views.DockingViewStyle
    End Class

End Namespace

Namespace XtraBars.Docking2010.Views

    Public Enum DockingViewStyle
        Light = 1
        VS2010 = 2
    End Enum

End Namespace
