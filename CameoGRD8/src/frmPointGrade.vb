' Designer half of a DevExpress XtraForm: controls are WithEvents fields so Handles clauses can
' wire their events, and the private fields hold the form's state between calls.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPointGrade
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Reassigning a WithEvents field moves its Handles-bound handlers to the new control instance
    ''' and detaches them from the old one.
    ''' </summary>
    Friend WithEvents BarDockControl2 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl4 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents mnuTools As DevExpress.XtraBars.BarSubItem
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraScrollableControl14 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage

    ''' <summary>
    ''' Unlike the Friend controls above, these are Private, so only code inside frmPointGrade can
    ''' read or set them.
    ''' </summary>
    Private srcChkEdit As DevExpress.XtraEditors.CheckEdit
    Private sMsg As String
    Private iResponse As Integer
    Private bIsLoading As Boolean
    Private bConstPoints As Boolean
    Private iPieceEntityCount As Integer
    Private bSavedFlag As Boolean
    Private iRotateDirection As Integer
    Private bGradeRuleAdded As Boolean
    Private bGradeRefLineSet As Boolean
    Private GradeP0 As modStructures.Point2d
    Private GradeP1 As modStructures.Point2d
    Private GrainP0 As modStructures.Point2d
    Private GrainP1 As modStructures.Point2d
    Private iClickCount As Integer


    ''' <summary>
    ''' Class-level TreeNode fields start as Nothing, so reading Nodx or RootNode before assignment
    ''' yields Nothing.
    ''' </summary>
    Private Nodx As TreeNode
    Private RootNode As TreeNode
    Private sBodySide As String


End Class
