Imports System.Data.SqlServerCe

''' <summary>
''' The rules of the grade rule table in udtRuleTable, one row per X or Y row of a rule, one
''' column per size. The grid is filled from the table rather than bound to it: Mono's
''' DataGridView ends the program when a user adds a row to a bound grid.
''' </summary>
Public Class frmGridCGR
    Private da As SqlCeDataAdapter
    Private cb As SqlCeCommandBuilder
    Private dtRules As New DataTable
    Private sMsg As String = ""
    Private iResponse As Integer = 0

    Private Sub frmGridCGR_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            gsFormFlag = "frmGridCGR"
            lblScreen.Caption = "Grade Rules: " & udtRuleTable.TableName

            da = New SqlCeDataAdapter("SELECT * FROM " & udtRuleTable.TableName & " ORDER BY ID", New SqlCeConnection(gsGradingData))
            cb = New SqlCeCommandBuilder(da)
            da.Fill(dtRules)
            For Each col As DataColumn In dtRules.Columns
                grdRules.Columns(grdRules.Columns.Add(col.ColumnName, col.ColumnName)).ValueType = col.DataType
            Next
            For Each Dr As DataRow In dtRules.Rows
                grdRules.Rows(grdRules.Rows.Add(Dr.ItemArray)).Tag = Dr
            Next

            For Each col As DataGridViewColumn In grdRules.Columns
                If col.Name.StartsWith("Size_") Then col.HeaderText = col.Name.Substring(5)
            Next
            grdRules.Columns("ID").Visible = False
            grdRules.Columns("Rules").HeaderText = "Rule"
            grdRules.Columns("Rules").DisplayIndex = 0
            grdRules.Columns("XY").HeaderText = "X/Y"
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnSave_ItemClick(sender As Object, e As EventArgs) Handles btnSave.ItemClick
        If gbRetailMode = False Or udtModules.GRD = False Then
            sMsg = "This program is running in evaluation mode.  This feature has been disabled."
            iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
            Exit Sub
        End If

        Try
            grdRules.EndEdit()
            ' Each grid row goes back to its table row. A row the user added becomes a new table
            ' row, numbered after the last.
            For Each Row As DataGridViewRow In grdRules.Rows
                If Row.IsNewRow Then Continue For
                If Row.Tag Is Nothing Then
                    Row.Cells("ID").Value = CLng(dtRules.Compute("MAX(ID)", "")) + 1
                    Row.Tag = dtRules.Rows.Add()
                End If
                Dim Dr As DataRow = Row.Tag
                For Each col As DataColumn In dtRules.Columns
                    Dim oValue As Object = If(Row.Cells(col.ColumnName).Value, DBNull.Value)
                    If Not Equals(Dr(col), oValue) Then Dr(col) = oValue
                Next
            Next
            da.Update(dtRules)
            sMsg = "Grade rule table " & udtRuleTable.TableName & " has been saved."
            iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnBack_ItemClick(sender As Object, e As EventArgs) Handles btnBack.ItemClick
        Me.Dispose()
        gsFormFlag = "frmCreateCGRTable"
        ShowForm()
    End Sub

    Private Sub btnDone_ItemClick(sender As Object, e As EventArgs) Handles btnDone.ItemClick
        Me.Dispose()
        gsFormFlag = "frmWelcome"
        ShowForm()
    End Sub

End Class
