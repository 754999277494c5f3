' Stand-in for the DevExpress WinForms controls (thin subclasses of WinForms controls): the
' DevExpress.XtraEditors editors and containers the grading screens use. Each one is the plain
' WinForms control it looks like, plus the DevExpress members the designers and code set.
Option Strict On
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.Utils
Imports DXControls = DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace XtraEditors

    Public Enum ImageLocation
        [Default] = 0
        MiddleCenter = 5
    End Enum

    ''' <summary>A Form with DevExpress appearance and skin settings (skins do nothing).</summary>
    Public Class XtraForm
        Inherits Form

        Public Sub New()
            Appearance = New AppearanceObject(AddressOf ApplyAppearance)
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel

        Private Sub ApplyAppearance(ByVal a As AppearanceObject)
            a.ApplyTo(Me)
        End Sub

        ''' <summary>
        ''' A dialog that disposes itself while shown modally is closed first, so its modal loop
        ''' ends and enables the other forms again (Mono leaves them disabled otherwise).
        ''' </summary>
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso Modal AndAlso Visible Then Close()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>
    ''' The text editor. It is the base of ComboBoxEdit (the code casts ComboBoxEdit elements to
    ''' TextEdit to read and write Text), so it is a ComboBox; on its own it shows no list.
    ''' </summary>
    Public Class TextEdit
        Inherits ComboBox

        Public Sub New()
            DropDownStyle = ComboBoxStyle.Simple
        End Sub

        ''' <summary>The edited value; for a text editor that is its text.</summary>
        Public Overridable Property EditValue As Object
            Get
                Return Text
            End Get
            Set(ByVal value As Object)
                Text = If(value Is Nothing, "", value.ToString())
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A drop-down list. Properties.Items is the ComboBox's own Items, so adding to it fills the
    ''' visible list. TextEditStyles.DisableTextEditor stops typing; the code may still set Text.
    ''' </summary>
    Public Class ComboBoxEdit
        Inherits TextEdit

        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDown
            Properties = New RepositoryItemComboBox(Me)
        End Sub

        Public ReadOnly Property Properties As RepositoryItemComboBox

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            If Properties.TextEditStyle = DXControls.TextEditStyles.DisableTextEditor Then e.Handled = True
            MyBase.OnKeyPress(e)
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            If Properties.TextEditStyle = DXControls.TextEditStyles.DisableTextEditor AndAlso
                (e.KeyCode = Keys.Delete OrElse (e.Control AndAlso (e.KeyCode = Keys.V OrElse e.KeyCode = Keys.X))) Then
                e.SuppressKeyPress = True
                e.Handled = True
            End If
            MyBase.OnKeyDown(e)
        End Sub
    End Class

    ''' <summary>
    ''' A CheckBox. With Properties.RadioGroupIndex set (not -1) it acts as a radio button:
    ''' checking it clears the other CheckEdits of the same group under the same parent, and a
    ''' click on a checked one leaves it checked.
    ''' </summary>
    Public Class CheckEdit
        Inherits CheckBox

        Public Sub New()
            Properties = New RepositoryItemCheckEdit(Me)
        End Sub

        Public ReadOnly Property Properties As RepositoryItemCheckEdit

        ''' <summary>The check state as a Boolean.</summary>
        Public Property EditValue As Object
            Get
                Return Checked
            End Get
            Set(ByVal value As Object)
                Checked = value IsNot Nothing AndAlso Convert.ToBoolean(value)
            End Set
        End Property

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            If Properties.RadioGroupIndex <> -1 Then Checked = True
            MyBase.OnClick(e)
        End Sub

        Protected Overrides Sub OnCheckedChanged(ByVal e As EventArgs)
            If Checked AndAlso Properties.RadioGroupIndex <> -1 AndAlso Parent IsNot Nothing Then
                For Each c As Control In Parent.Controls
                    Dim other As CheckEdit = TryCast(c, CheckEdit)
                    If other IsNot Nothing AndAlso other IsNot Me AndAlso
                        other.Properties.RadioGroupIndex = Properties.RadioGroupIndex Then other.Checked = False
                Next
            End If
            MyBase.OnCheckedChanged(e)
        End Sub
    End Class

    ''' <summary>
    ''' A toggle button (a CheckBox drawn as a button). Buttons with the same GroupIndex (not -1)
    ''' under one parent act as one group: only one is down at a time.
    ''' </summary>
    Public Class CheckButton
        Inherits CheckBox

        Private mGroupIndex As Integer = -1

        Public Sub New()
            MyBase.Appearance = System.Windows.Forms.Appearance.Button
            Appearance = New AppearanceObject(AddressOf ApplyAppearance)
            ImageOptions = New ImageOptions(AddressOf ApplyImage)
        End Sub

        Public Shadows ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property ImageOptions As ImageOptions
        Public Property ButtonStyle As DXControls.BorderStyles

        Public Property GroupIndex As Integer
            Get
                Return mGroupIndex
            End Get
            Set(ByVal value As Integer)
                mGroupIndex = value
                AutoCheck = (value = -1)
            End Set
        End Property

        Private Sub ApplyAppearance(ByVal a As AppearanceObject)
            a.ApplyTo(Me)
        End Sub

        Private Sub ApplyImage()
            Image = ImageOptions.Image
            If ImageOptions.Location = ImageLocation.MiddleCenter Then ImageAlign = ContentAlignment.MiddleCenter
        End Sub

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            If mGroupIndex <> -1 Then Checked = True
            MyBase.OnClick(e)
        End Sub

        Protected Overrides Sub OnCheckedChanged(ByVal e As EventArgs)
            If Checked AndAlso mGroupIndex <> -1 AndAlso Parent IsNot Nothing Then
                For Each c As Control In Parent.Controls
                    Dim other As CheckButton = TryCast(c, CheckButton)
                    If other IsNot Nothing AndAlso other IsNot Me AndAlso other.GroupIndex = mGroupIndex Then other.Checked = False
                Next
            End If
            MyBase.OnCheckedChanged(e)
        End Sub
    End Class

    ''' <summary>
    ''' A colour picker: a button that shows its colour; a click opens a ColorDialog. EditValue is
    ''' a System.Drawing.Color.
    ''' </summary>
    Public Class ColorEdit
        Inherits Button

        Private mColor As Color = Color.Empty

        Public Sub New()
            Properties = New RepositoryItemColorEdit(Me)
            FlatStyle = FlatStyle.Flat
        End Sub

        Public ReadOnly Property Properties As RepositoryItemColorEdit

        Public Property EditValue As Object
            Get
                Return mColor
            End Get
            Set(ByVal value As Object)
                If TypeOf value Is Color Then
                    mColor = DirectCast(value, Color)
                Else
                    mColor = Properties.NullColor
                End If
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Not mColor.IsEmpty Then
                Dim r As New Rectangle(3, 3, Math.Max(0, Width - 7), Math.Max(0, Height - 7))
                Using b As New SolidBrush(mColor)
                    e.Graphics.FillRectangle(b, r)
                End Using
                e.Graphics.DrawRectangle(SystemPens.ControlDark, r)
            End If
        End Sub

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            MyBase.OnClick(e)
            Using dlg As New ColorDialog()
                dlg.Color = If(mColor.IsEmpty, Color.Black, mColor)
                dlg.FullOpen = Properties.ShowCustomColors
                If dlg.ShowDialog(FindForm()) = DialogResult.OK Then EditValue = dlg.Color
            End Using
        End Sub
    End Class

    ''' <summary>A GroupBox with DevExpress appearance settings.</summary>
    Public Class GroupControl
        Inherits GroupBox
        Implements ISupportInitialize

        Public Sub New()
            Appearance = New AppearanceObject(AddressOf ApplyAppearance)
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property AppearanceCaption As New AppearanceObject

        Private Sub ApplyAppearance(ByVal a As AppearanceObject)
            a.ApplyTo(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A Panel with a thin border unless BorderStyle is NoBorder.</summary>
    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize

        Private mBorderStyle As DXControls.BorderStyles

        Public Sub New()
            Appearance = New AppearanceObject(AddressOf ApplyAppearance)
            MyBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject

        Public Shadows Property BorderStyle As DXControls.BorderStyles
            Get
                Return mBorderStyle
            End Get
            Set(ByVal value As DXControls.BorderStyles)
                mBorderStyle = value
                MyBase.BorderStyle = If(value = DXControls.BorderStyles.NoBorder,
                    System.Windows.Forms.BorderStyle.None, System.Windows.Forms.BorderStyle.FixedSingle)
            End Set
        End Property

        Private Sub ApplyAppearance(ByVal a As AppearanceObject)
            a.ApplyTo(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A Panel that scrolls its contents.</summary>
    Public Class XtraScrollableControl
        Inherits Panel

        Public Sub New()
            AutoScroll = True
            Appearance = New AppearanceObject(AddressOf ApplyAppearance)
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel

        Private Sub ApplyAppearance(ByVal a As AppearanceObject)
            a.ApplyTo(Me)
        End Sub
    End Class

    ''' <summary>A Button showing ImageOptions.Image.</summary>
    Public Class SimpleButton
        Inherits Button

        Public Sub New()
            Appearance = New AppearanceObject(AddressOf ApplyAppearance)
            ImageOptions = New ImageOptions(AddressOf ApplyImage)
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property AppearanceHovered As New AppearanceObject
        Public ReadOnly Property AppearancePressed As New AppearanceObject
        Public ReadOnly Property ImageOptions As ImageOptions
        Public Property ButtonStyle As DXControls.BorderStyles

        Private Sub ApplyAppearance(ByVal a As AppearanceObject)
            a.ApplyTo(Me)
        End Sub

        Private Sub ApplyImage()
            Image = ImageOptions.Image
            If ImageOptions.Location = ImageLocation.MiddleCenter Then ImageAlign = ContentAlignment.MiddleCenter
        End Sub
    End Class

    ''' <summary>The common part of the two list boxes: a ListBox with an appearance.</summary>
    Public Class BaseListBoxControl
        Inherits ListBox
        Implements ISupportInitialize

        Public Sub New()
            Appearance = New AppearanceObject(AddressOf ApplyAppearance)
            IntegralHeight = False
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject

        Private Sub ApplyAppearance(ByVal a As AppearanceObject)
            a.ApplyTo(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A ListBox.</summary>
    Public Class ListBoxControl
        Inherits BaseListBoxControl
    End Class

    ''' <summary>One entry of an ImageListBoxControl: a value and the index of its image.</summary>
    Public Class ImageListBoxItem
        Public Sub New(ByVal value As Object, ByVal imageIndex As Integer)
            Me.Value = value
            Me.ImageIndex = imageIndex
        End Sub

        Public ReadOnly Property Value As Object
        Public ReadOnly Property ImageIndex As Integer

        Public Overrides Function ToString() As String
            Return If(Value Is Nothing, "", Value.ToString())
        End Function
    End Class

    ''' <summary>The entries of an ImageListBoxControl (the list box's own Items).</summary>
    Public Class ImageListBoxItemCollection
        Private ReadOnly mOwner As ImageListBoxControl

        Friend Sub New(ByVal owner As ImageListBoxControl)
            mOwner = owner
        End Sub

        Public Function Add(ByVal value As Object, ByVal imageIndex As Integer) As Integer
            Return mOwner.BaseItems.Add(New ImageListBoxItem(value, imageIndex))
        End Function
    End Class

    ''' <summary>A ListBox that draws each entry's image from ImageList before its text.</summary>
    Public Class ImageListBoxControl
        Inherits BaseListBoxControl

        Private mImageList As ImageList

        Public Sub New()
            Items = New ImageListBoxItemCollection(Me)
            DrawMode = DrawMode.OwnerDrawFixed
        End Sub

        Public Shadows ReadOnly Property Items As ImageListBoxItemCollection

        Friend ReadOnly Property BaseItems As ListBox.ObjectCollection
            Get
                Return MyBase.Items
            End Get
        End Property

        Public Property ImageList As ImageList
            Get
                Return mImageList
            End Get
            Set(ByVal value As ImageList)
                mImageList = value
                SetItemHeight()
            End Set
        End Property

        Protected Overrides Sub OnFontChanged(ByVal e As EventArgs)
            MyBase.OnFontChanged(e)
            SetItemHeight()
        End Sub

        Private Sub SetItemHeight()
            Dim h As Integer = Font.Height + 2
            If mImageList IsNot Nothing Then h = Math.Max(h, mImageList.ImageSize.Height + 2)
            ItemHeight = Math.Min(255, h)
        End Sub

        Protected Overrides Sub OnDrawItem(ByVal e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index >= 0 AndAlso e.Index < MyBase.Items.Count Then
                Dim x As Integer = e.Bounds.Left + 1
                Dim entry As ImageListBoxItem = TryCast(MyBase.Items(e.Index), ImageListBoxItem)
                If entry IsNot Nothing AndAlso mImageList IsNot Nothing AndAlso
                    entry.ImageIndex >= 0 AndAlso entry.ImageIndex < mImageList.Images.Count Then
                    mImageList.Draw(e.Graphics, x, e.Bounds.Top + 1, entry.ImageIndex)
                    x += mImageList.ImageSize.Width + 4
                End If
                TextRenderer.DrawText(e.Graphics, GetItemText(MyBase.Items(e.Index)), e.Font,
                    New Rectangle(x, e.Bounds.Top, Math.Max(0, e.Bounds.Right - x), e.Bounds.Height),
                    e.ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
            End If
            e.DrawFocusRectangle()
            MyBase.OnDrawItem(e)
        End Sub
    End Class

End Namespace

Namespace XtraEditors.Controls

    Public Enum BorderStyles
        [Default] = 0
        NoBorder = 1
        HotFlat = 4
        UltraFlat = 5
    End Enum

    Public Enum ButtonPredefines
        Combo = 1
    End Enum

    Public Enum CheckStyles
        Standard = 0
        Radio = 1
    End Enum

    Public Enum TextEditStyles
        Standard = 0
        DisableTextEditor = 1
    End Enum

    ''' <summary>A button of an editor (the drop-down arrow); only kept.</summary>
    Public Class EditorButton
        Public Sub New(ByVal kind As ButtonPredefines)
            Me.Kind = kind
        End Sub

        Public ReadOnly Property Kind As ButtonPredefines
    End Class

End Namespace

Namespace XtraEditors.Repository

    ''' <summary>
    ''' Editor settings. As a control's Properties it applies Appearance.Font to that control;
    ''' in a BarManager's RepositoryItems it only holds the values.
    ''' </summary>
    Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly mOwner As Control

        Public Sub New()
            Me.New(Nothing)
        End Sub

        Friend Sub New(ByVal owner As Control)
            mOwner = owner
            Appearance = New AppearanceObject(AddressOf ApplyAppearance)
        End Sub

        Friend ReadOnly Property OwnerControl As Control
            Get
                Return mOwner
            End Get
        End Property

        Public Property Name As String = ""
        Public Property AutoHeight As Boolean = True
        Public ReadOnly Property Appearance As AppearanceObject

        Private Sub ApplyAppearance(ByVal a As AppearanceObject)
            If mOwner IsNot Nothing AndAlso a.Font IsNot Nothing Then mOwner.Font = a.Font
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem

        Public ReadOnly Property AppearanceDisabled As New AppearanceObject
    End Class

    Public Class RepositoryItemCalcEdit
        Inherits RepositoryItem

        Public ReadOnly Property Buttons As New List(Of DXControls.EditorButton)
    End Class

    ''' <summary>
    ''' Combo box settings. For a ComboBoxEdit, Items is the ComboBox's own Items collection.
    ''' </summary>
    Public Class RepositoryItemComboBox
        Inherits RepositoryItem

        Private mItemsHolder As ComboBox
        Private mDropDownRows As Integer = 7

        Public Sub New()
        End Sub

        Friend Sub New(ByVal owner As ComboBox)
            MyBase.New(owner)
        End Sub

        Public ReadOnly Property Buttons As New List(Of DXControls.EditorButton)
        Public ReadOnly Property AppearanceDropDown As New AppearanceObject

        Public ReadOnly Property Items As ComboBox.ObjectCollection
            Get
                Dim cbo As ComboBox = TryCast(OwnerControl, ComboBox)
                If cbo Is Nothing Then
                    If mItemsHolder Is Nothing Then mItemsHolder = New ComboBox()
                    cbo = mItemsHolder
                End If
                Return cbo.Items
            End Get
        End Property

        Public Property TextEditStyle As DXControls.TextEditStyles

        Public Property DropDownRows As Integer
            Get
                Return mDropDownRows
            End Get
            Set(ByVal value As Integer)
                mDropDownRows = value
                Dim cbo As ComboBox = TryCast(OwnerControl, ComboBox)
                If cbo IsNot Nothing AndAlso value >= 1 AndAlso value <= 100 Then cbo.MaxDropDownItems = value
            End Set
        End Property
    End Class

    ''' <summary>CheckEdit settings: Caption is the CheckBox's text.</summary>
    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem

        Private mRadioGroupIndex As Integer = -1

        Friend Sub New(ByVal owner As CheckBox)
            MyBase.New(owner)
        End Sub

        Public Property Caption As String
            Get
                Return OwnerControl.Text
            End Get
            Set(ByVal value As String)
                OwnerControl.Text = value
            End Set
        End Property

        Public Property CheckStyle As DXControls.CheckStyles

        Public Property RadioGroupIndex As Integer
            Get
                Return mRadioGroupIndex
            End Get
            Set(ByVal value As Integer)
                mRadioGroupIndex = value
                DirectCast(OwnerControl, CheckBox).AutoCheck = (value = -1)
            End Set
        End Property
    End Class

    Public Class RepositoryItemColorEdit
        Inherits RepositoryItem

        Friend Sub New(ByVal owner As Control)
            MyBase.New(owner)
        End Sub

        Public ReadOnly Property Buttons As New List(Of DXControls.EditorButton)
        Public Property NullColor As Color = Color.Empty
        Public Property ShowCustomColors As Boolean = True
        Public Property ShowSystemColors As Boolean = True
    End Class

End Namespace
