' Stand-in for the DevExpress WinForms controls (thin subclasses of WinForms controls): the
' DevExpress.XtraTab tab control, a TabControl whose pages are TabPages.
Imports System.ComponentModel
Imports System.Windows.Forms
Imports DevExpress.Utils

Namespace XtraTab

    ''' <summary>Appearance of the page headers.</summary>
    Public Class PageAppearance
        Friend Sub New(ByVal apply As Action(Of AppearanceObject))
            Header = New AppearanceObject(apply)
        End Sub

        Public ReadOnly Property Header As AppearanceObject
    End Class

    Public Class XtraTabPage
        Inherits TabPage
    End Class

    ''' <summary>A TabControl; SelectedTabPage is its selected tab.</summary>
    Public Class XtraTabControl
        Inherits TabControl
        Implements ISupportInitialize

        Private mPendingPage As XtraTabPage

        Public Sub New()
            Appearance = New AppearanceObject(AddressOf ApplyAppearance)
            AppearancePage = New PageAppearance(AddressOf ApplyAppearance)
        End Sub

        ''' <summary>Its font is the control's font until AppearancePage.Header sets the header font.</summary>
        Public Shadows ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property AppearancePage As PageAppearance

        ''' <summary>The selected page. A page set before it is added is selected once it is there.</summary>
        Public Property SelectedTabPage As XtraTabPage
            Get
                Return TryCast(SelectedTab, XtraTabPage)
            End Get
            Set(ByVal value As XtraTabPage)
                If value IsNot Nothing AndAlso Not TabPages.Contains(value) Then
                    mPendingPage = value
                Else
                    mPendingPage = Nothing
                    SelectedTab = value
                End If
            End Set
        End Property

        Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If mPendingPage IsNot Nothing AndAlso TabPages.Contains(mPendingPage) Then SelectedTabPage = mPendingPage
        End Sub

        Private Sub ApplyAppearance(ByVal a As AppearanceObject)
            a.ApplyTo(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
