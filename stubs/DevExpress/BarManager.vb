' Stand-in for the DevExpress WinForms controls (thin subclasses of WinForms controls): the
' DevExpress.XtraBars.BarManager. In EndInit (every designer calls it) each Bar becomes a real
' ToolStrip on the manager's form, with one ToolStripItem per link; clicks raise the items' events.
Imports System.ComponentModel
Imports System.Windows.Forms
Imports DevExpress.XtraEditors.Repository

Namespace XtraBars

    ''' <summary>
    ''' Holds a form's bars and items. EndInit builds a ToolStrip for each bar (docked top, or
    ''' bottom for BarDockStyle.Bottom) and puts it where the matching BarDockControl stands in the
    ''' form's Controls, so it docks outside the form's other docked controls. Bars of one side are
    ''' ordered by DockRow (row 0 outermost). Items lists every item of the manager, e.g. for a
    ''' help screen: Caption, Hint, Name, Visibility.
    ''' </summary>
    Public Class BarManager
        Inherits Component
        Implements ISupportInitialize

        Private mBuilt As Boolean

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property Bars As New List(Of Bar)
        Public ReadOnly Property Categories As New List(Of BarManagerCategory)
        Public ReadOnly Property DockControls As New List(Of BarDockControl)
        ''' <summary>Every item of this manager, in the designer's order.</summary>
        Public ReadOnly Property Items As New List(Of BarItem)
        Public ReadOnly Property RepositoryItems As New List(Of RepositoryItem)
        Public Property Controller As BarAndDockingController
        ''' <summary>The form (or other control) the bars go on.</summary>
        Public Property Form As Control
        Public Property MaxItemId As Integer
        Public Property StatusBar As Bar
        Public Property ToolTipController As Utils.ToolTipController

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        ''' <summary>Builds the toolbars (once).</summary>
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If mBuilt OrElse Form Is Nothing Then Return
            mBuilt = True
            ' Later-placed strips dock further out, so place the inner rows first.
            Dim ordered As List(Of Bar) = Bars.OrderByDescending(Function(b) b.DockRow).ThenByDescending(Function(b) b.DockCol).ToList()
            For Each b As Bar In ordered
                BuildBar(b)
            Next
            For Each d As BarDockControl In DockControls
                d.Visible = False
            Next
        End Sub

        Private Sub BuildBar(ByVal b As Bar)
            Dim ts As New ToolStrip()
            ts.SuspendLayout()
            ts.GripStyle = ToolStripGripStyle.Hidden
            ts.Dock = If(b.DockStyle = BarDockStyle.Bottom OrElse b Is StatusBar, DockStyle.Bottom, DockStyle.Top)
            ts.Name = b.BarName
            ts.Text = b.Text
            ts.Tag = b
            ts.ShowItemToolTips = True
            ' Tool bars wrap onto more rows rather than hiding items; the status bar stays one row
            ' so that right-aligned items go to its right end.
            If ts.Dock = DockStyle.Top Then ts.LayoutStyle = ToolStripLayoutStyle.Flow
            If b.BarAppearance.Normal.Font IsNot Nothing Then ts.Font = b.BarAppearance.Normal.Font
            For Each link As LinkPersistInfo In b.LinksPersistInfo
                If link Is Nothing OrElse link.Item Is Nothing Then Continue For
                For Each p As ToolStripItem In link.Item.BuildParts(link, False, 0)
                    If TypeOf p Is ToolStripSeparator AndAlso ts.Items.Count = 0 Then Continue For
                    ts.Items.Add(p)
                Next
            Next
            b.Strip = ts
            b.Manager = Me

            Dim host As Control = Form
            Dim dockCtl As BarDockControl = DockControls.FirstOrDefault(Function(d) d IsNot Nothing AndAlso d.Dock = ts.Dock AndAlso d.Parent IsNot Nothing)
            If dockCtl IsNot Nothing Then host = dockCtl.Parent
            host.Controls.Add(ts)
            If dockCtl IsNot Nothing Then host.Controls.SetChildIndex(ts, host.Controls.GetChildIndex(dockCtl))
            ts.ResumeLayout(False)
            ts.PerformLayout()
        End Sub

        ''' <summary>
        ''' The bar managers whose toolbars are on frm (found through its ToolStrips and
        ''' BarDockControls), e.g. to list a screen's toolbar items.
        ''' </summary>
        Public Shared Function GetBarManagers(ByVal frm As Control) As List(Of BarManager)
            Dim found As New List(Of BarManager)
            If frm IsNot Nothing Then Collect(frm, found)
            Return found
        End Function

        Private Shared Sub Collect(ByVal parent As Control, ByVal found As List(Of BarManager))
            For Each c As Control In parent.Controls
                Dim mgr As BarManager = Nothing
                If TypeOf c Is BarDockControl Then
                    mgr = DirectCast(c, BarDockControl).Manager
                ElseIf TypeOf c Is ToolStrip AndAlso TypeOf c.Tag Is Bar Then
                    mgr = DirectCast(c.Tag, Bar).Manager
                End If
                If mgr IsNot Nothing AndAlso Not found.Contains(mgr) Then found.Add(mgr)
                Collect(c, found)
            Next
        End Sub
    End Class

End Namespace
