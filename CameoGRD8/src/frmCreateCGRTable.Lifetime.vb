' Declares the form's private flag and counter fields, builds its controls on construction, and
' releases its component container on disposal.
Imports DevExpress.XtraEditors
Imports CADEngine.NET
Imports System.Data.SqlServerCe
Imports IsmGeneral
Imports System.Windows.Forms

Partial Public Class frmCreateCGRTable
    Inherits DevExpress.XtraEditors.XtraForm

    Private bIsLoading As Boolean = True
    Private sMsg As String = ""
    Private iResponse As Integer = 0
    Private bBodyTypeClickedFlag As Boolean = False
    Private iUnitsFlag As Integer = 0

    Private bTableLoadedFlag As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit dispose call that has a container; the base
        ' dispose below runs in every case.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
