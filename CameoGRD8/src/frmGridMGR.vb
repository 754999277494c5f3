Imports System.Data.SqlServerCe

''' <summary>
''' The measurements of the size table udtRuleTable.TableName by size, edited in a grid and saved
''' back to the table.
''' </summary>
Public Class frmGridMGR
    ''' <summary>
    ''' sMsg and iResponse hold the last message text and CustomBox result for the handlers below.
    ''' </summary>
    Dim sMsg As String = ""
    Dim iResponse As Integer = 0
    ''' <summary>
    ''' Kept as a field so btnSave updates through the same adapter and command builder that Load
    ''' set up.
    ''' </summary>
    Dim daSizes As SqlCeDataAdapter
    Dim DtSizes As New DataTable

    Private Sub frmGridMGR_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            lblScreen.Caption = "Size Table: " & udtRuleTable.TableName

            ' The table name is joined into the SQL as it stands, and the grid setup below needs
            ' the table to have ID and Measurement columns.
            daSizes = New SqlCeDataAdapter("SELECT * FROM " & udtRuleTable.TableName & " ORDER BY ID", New SqlCeConnection(gsGradingData))
            ' Builds the UPDATE from the SELECT on the ID key.
            Dim cb As New SqlCeCommandBuilder(daSizes)
            daSizes.Fill(DtSizes)
            grdSizes.DataSource = DtSizes

            grdSizes.Columns("ID").Visible = False
            grdSizes.Columns("Measurement").ReadOnly = True
            For Each col As DataGridViewColumn In grdSizes.Columns
                ' Only the header text changes, so a column named Size_10 shows as 10 while Update
                ' still maps it by its real name.
                If col.Name.StartsWith("Size_") Then col.HeaderText = col.Name.Substring(5)
            Next
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnSave_ItemClick(sender As Object, e As EventArgs) Handles btnSave.ItemClick
        ' Saving needs both retail mode and the GRD module; failing either one blocks it.
        If Not gbRetailMode Or Not udtModules.GRD Then
            sMsg = "This program is running in evaluation mode.  This feature has been disabled."
            iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
            Return
        End If
        Try
            ' The edited row is committed to the table before the update.
            grdSizes.EndEdit()
            BindingContext(DtSizes).EndCurrentEdit()
            ' Update sends only the rows whose state changed since Fill.
            daSizes.Update(DtSizes)
            sMsg = "Size table " & udtRuleTable.TableName & " has been saved."
            iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnBack_ItemClick(sender As Object, e As EventArgs) Handles btnBack.ItemClick
        ' Edits not yet saved are dropped without a prompt; Back returns to frmCreateMGRTable.
        Me.Dispose()
        gsFormFlag = "frmCreateMGRTable"
        ShowForm()
    End Sub

    Private Sub btnDone_ItemClick(sender As Object, e As EventArgs) Handles btnDone.ItemClick
        Me.Dispose()
        gsFormFlag = "frmWelcome"
        ShowForm()
    End Sub

End Class
