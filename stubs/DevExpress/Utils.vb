' Stand-in for the DevExpress WinForms controls (thin subclasses of WinForms controls): the
' DevExpress.Utils part. Appearance, image options and look-and-feel objects only hold the values
' the designers set; a control that owns one applies Font / BackColor / ForeColor to itself.
' Skins are rendering and do nothing here.
Imports System.ComponentModel
Imports System.Drawing

Namespace Utils

    Public Enum DefaultBoolean
        [True] = 0
        [False] = 1
    End Enum

    ''' <summary>Which appearance values are in use (set by the designers after each value).</summary>
    Public Class AppearanceOptions
        Public Property UseFont As Boolean
        Public Property UseBackColor As Boolean
        Public Property UseForeColor As Boolean
    End Class

    ''' <summary>
    ''' A font and colours. Setting a value hands the object to the owner's apply routine, if the
    ''' owner gave one, so the owning control takes the value at once.
    ''' </summary>
    Public Class AppearanceObject
        Private ReadOnly mApply As Action(Of AppearanceObject)
        Private mFont As Font
        Private mBackColor As Color = Color.Empty
        Private mForeColor As Color = Color.Empty

        Public Sub New()
        End Sub

        Friend Sub New(ByVal apply As Action(Of AppearanceObject))
            mApply = apply
        End Sub

        Public ReadOnly Property Options As New AppearanceOptions

        Public Property Font As Font
            Get
                Return mFont
            End Get
            Set(ByVal value As Font)
                mFont = value
                Changed()
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return mBackColor
            End Get
            Set(ByVal value As Color)
                mBackColor = value
                Changed()
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return mForeColor
            End Get
            Set(ByVal value As Color)
                mForeColor = value
                Changed()
            End Set
        End Property

        Private Sub Changed()
            If mApply IsNot Nothing Then mApply(Me)
        End Sub

        ''' <summary>Puts the values that are set on a control.</summary>
        Friend Sub ApplyTo(ByVal ctl As System.Windows.Forms.Control)
            If mFont IsNot Nothing Then ctl.Font = mFont
            If Not mBackColor.IsEmpty Then ctl.BackColor = mBackColor
            If Not mForeColor.IsEmpty Then ctl.ForeColor = mForeColor
        End Sub
    End Class

    ''' <summary>Appearance of an item or bar in its normal and disabled state.</summary>
    Public Class StateAppearances
        Friend Sub New(ByVal apply As Action(Of AppearanceObject))
            Normal = New AppearanceObject(apply)
            Disabled = New AppearanceObject()
        End Sub

        Public ReadOnly Property Normal As AppearanceObject
        Public ReadOnly Property Disabled As AppearanceObject
    End Class

    ''' <summary>The image of a button or bar item and where it sits.</summary>
    Public Class ImageOptions
        Private ReadOnly mApply As Action
        Private mImage As Image
        Private mLocation As XtraEditors.ImageLocation

        Friend Sub New(ByVal apply As Action)
            mApply = apply
        End Sub

        Public Property Image As Image
            Get
                Return mImage
            End Get
            Set(ByVal value As Image)
                mImage = value
                If mApply IsNot Nothing Then mApply()
            End Set
        End Property

        Public Property Location As XtraEditors.ImageLocation
            Get
                Return mLocation
            End Get
            Set(ByVal value As XtraEditors.ImageLocation)
                mLocation = value
                If mApply IsNot Nothing Then mApply()
            End Set
        End Property
    End Class

    ''' <summary>Skin settings. Skins are rendering only: nothing here changes the look.</summary>
    Public Class UserLookAndFeel
        Public Property SkinName As String = ""
        Public Property UseDefaultLookAndFeel As Boolean = True

        Public Sub SetSkinStyle(ByVal skinName As String)
            Me.SkinName = skinName
        End Sub
    End Class

    ''' <summary>Tool tip settings the designers set; the bar items show their Hint as a tool tip.</summary>
    Public Class ToolTipController
        Inherits Component

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property AppearanceTitle As New AppearanceObject
        Public Property AllowHtmlText As Boolean
        Public Property AutoPopDelay As Integer = 5000
        Public Property CloseOnClick As DefaultBoolean
        Public Property InitialDelay As Integer = 500
        Public Property KeepWhileHovered As Boolean
        Public Property ReshowDelay As Integer = 100
        Public Property RoundRadius As Integer
        Public Property ShowBeak As Boolean
    End Class

End Namespace
