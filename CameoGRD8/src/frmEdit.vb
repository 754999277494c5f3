' Holds the fields and lifetime code for the `frmEdit` editing form, an `XtraForm` whose fields
' cover a CAD drawing control, bar buttons, a pattern tree, a size list and a set of editing-state
' flags and buffers. The constructor runs `InitializeComponent` before any other code in the form
' can reach these controls. `Dispose` releases the designer's component container and then hands
' off to the base form. The private fields keep state shared across the form's methods for the
' life of one form instance.
Option Explicit On
Imports CADEngine
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports System.Math
Imports System.Drawing.Drawing2D
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmEdit
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are declared `WithEvents`, any `Handles` clause on them is bound to
    ''' whatever object the field currently holds, so assigning a different control to one of them
    ''' moves its handlers to the new object.
    ''' </summary>
    Friend WithEvents lblCmd As System.Windows.Forms.Label
    Friend WithEvents BarAndDockingController1 As DevExpress.XtraBars.BarAndDockingController
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents btnLine As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnArc As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnText As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnCopy As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnIntersect As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnRotate As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnNotches As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnZoomAll As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnZoomWindow As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnConstPts As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnMovePt As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnUndo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDone As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Bar3 As DevExpress.XtraBars.Bar
    Friend WithEvents sbStyleNum As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents riTextHeight As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents tvPatterns As TreeView
    Friend WithEvents Label1 As Label
    Friend WithEvents chkShowDetails As CheckEdit
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents CAD1 As CADEngine.NET.CADControl
    Friend WithEvents btnSymbols As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnReset As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents lstSizes As DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents btnOI As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents btnNest As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents chkShowBase As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents BarStaticItem2 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents sbPattern As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents btnLabels As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnBack As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem1 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnMirror As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnFlipH As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnFlipV As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem2 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnZoomIn As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnZoomOut As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnScale As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDelete As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem3 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnDXF As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnStyleText As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnGroup As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnUngroup As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents imgSizes As System.Windows.Forms.ImageList
    Friend WithEvents btnTM As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents btnEscape As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSelect As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents btnPan As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents btnSpace As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnEnter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents txtCopyLength As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents btnASTM As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl

    ''' <summary>
    ''' The private fields below are filled by their initializers after the base `XtraForm`
    ''' constructor has run but before `InitializeComponent` in `New`, so any event raised while the
    ''' controls are being set up already sees these starting values.
    ''' </summary>
    Private sMsg As String = ""
    Private iResponse As Integer = 0
    ''' <summary>
    ''' Starts `True` and stays so through `InitializeComponent`, since nothing in the shown code
    ''' clears it; any handler that tests it during construction sees the form as still loading.
    ''' </summary>
    Private bIsLoading As Boolean = True
    Private bConstPoints As Boolean = True
    Private bSavePatternFlag As Boolean = False
    Private bShowBaseSize As Boolean = False
    Private bReset As Boolean = False
    Private sSizeName As String = ""
    Private sPieceName As String = ""
    Private bRegroupFlag As Boolean = False
    ''' <summary>
    ''' VB array bounds are inclusive, so this holds 101 by 21 elements, with indices 0 to 100 in
    ''' the first dimension and 0 to 20 in the second (2121 points in all). Each element starts as
    ''' the default value of the `Point2d` structure.
    ''' </summary>
    Private dpPatternPt(100, 20) As modStructures.Point2d
    Private bSelectAllFlag As Boolean = False
    ''' <summary>
    ''' Both tree-node fields start as `Nothing` and hold no node until some code assigns one, so
    ''' they must be assigned before any member of a node is read through them.
    ''' </summary>
    Private Nodx As TreeNode
    Private RootNode As TreeNode
    Private sBodySide As String = ""

    ''' <summary>
    ''' `InitializeComponent` must run first, because every `WithEvents` control field above is
    ''' `Nothing` until it does.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit dispose (`disposing` is `True`), not from
        ' finalization. The null check covers a form to which no component was ever added.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call always runs, on both the disposing and finalizing paths, so the `XtraForm`
        ' base can release its own resources and those of its child controls.
        MyBase.Dispose(disposing)
    End Sub

End Class
