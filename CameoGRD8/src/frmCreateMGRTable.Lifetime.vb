' Creates the frmCreateMGRTable form, releases its designer components on disposal, and declares
' form-level fields for loading state, message text, a response code and two flags.
Imports System.Windows.Forms
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System.ComponentModel
Imports System.ComponentModel.Design
Partial Public Class frmCreateMGRTable
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer

    Dim bIsLoading As Boolean = True
    Dim sMsg As String = ""
    Dim iResponse As Integer = 0
    Dim bBodyTypeClickedFlag As Boolean = False
    Dim bTableLoadedFlag As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit dispose and only if a container exists; the
        ' base dispose runs in every case.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
