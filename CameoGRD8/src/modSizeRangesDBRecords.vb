Option Strict Off
Option Explicit On
Imports System.Data.SqlServerCe

''' <summary>
''' Size range records: one row of SizeRanges per range and body type, sizes and colours in order.
''' </summary>
Module modSizeRangesDBRecords

    ''' <summary>
    ''' Loads the range named in udtSizeRange for the current body type into udtSizeRange.
    ''' </summary>
    Friend Sub LoadSizeRangeRecord()
        Dim Dt As New DataTable
        Try
            Dim da As New SqlCeDataAdapter("SELECT * FROM SizeRanges WHERE SizeRangeName = @Name AND BodyType = @BodyType", New SqlCeConnection(gsGradingData))
            da.SelectCommand.Parameters.AddWithValue("@Name", If(udtSizeRange.SizeRangeName, ""))
            da.SelectCommand.Parameters.AddWithValue("@BodyType", udtGlobal.BodyType)
            da.Fill(Dt)
            If Dt.Rows.Count = 0 Then Exit Sub
            Dim Dr As DataRow = Dt.Rows(0)
            With udtSizeRange
                .BaseSizeName = Dr("BaseSizeName")
                .iBaseSize = Dr("iBaseSize")
                .SizeCount = Dr("SizeCount")
                ReDim .Sizes(.SizeCount)
                ReDim .Colors(.SizeCount)
                For i As Integer = 0 To .SizeCount - 1
                    .Sizes(i) = Dr("Size" & i)
                    .Colors(i) = Color.FromArgb(Dr("Color" & i))
                Next
            End With
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            Dt.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Adds udtSizeRange as a new range of the current body type.
    ''' </summary>
    Friend Sub SaveSizeRangeRecord()
        Dim sColumns As String = "SizeRangeName, BodyType, BaseSizeName, iBaseSize, SizeCount"
        Dim sValues As String = "@Name, @BodyType, @BaseSizeName, @iBaseSize, @SizeCount"
        For i As Integer = 0 To udtSizeRange.SizeCount - 1
            sColumns &= ", Size" & i & ", Color" & i
            sValues &= ", @Size" & i & ", @Color" & i
        Next
        ExecuteSizeRangeCommand("INSERT INTO SizeRanges (" & sColumns & ") VALUES (" & sValues & ")")
    End Sub

    ''' <summary>
    ''' Writes udtSizeRange over the stored range of the same name and body type.
    ''' </summary>
    Friend Sub UpdateSizeRangeRecord()
        Dim sSet As String = "BaseSizeName = @BaseSizeName, iBaseSize = @iBaseSize, SizeCount = @SizeCount"
        For i As Integer = 0 To 19
            sSet &= ", Size" & i & " = @Size" & i & ", Color" & i & " = @Color" & i
        Next
        ExecuteSizeRangeCommand("UPDATE SizeRanges SET " & sSet & " WHERE SizeRangeName = @Name AND BodyType = @BodyType")
    End Sub

    ''' <summary>
    ''' Removes the range named in udtSizeRange from the current body type and from frmSizeRanges' list.
    ''' </summary>
    Friend Sub DeleteSizeRange()
        ExecuteSizeRangeCommand("DELETE FROM SizeRanges WHERE SizeRangeName = @Name AND BodyType = @BodyType")
        LoadSizeRangesListBox()
    End Sub

    ''' <summary>
    ''' Runs sSQL with udtSizeRange's fields as its parameters.
    ''' </summary>
    Private Sub ExecuteSizeRangeCommand(ByVal sSQL As String)
        Dim Conn As New SqlCeConnection(gsGradingData)
        Try
            Dim Cmd As New SqlCeCommand(sSQL, Conn)
            With udtSizeRange
                Cmd.Parameters.AddWithValue("@Name", If(.SizeRangeName, ""))
                Cmd.Parameters.AddWithValue("@BodyType", udtGlobal.BodyType)
                Cmd.Parameters.AddWithValue("@BaseSizeName", If(.BaseSizeName, ""))
                Cmd.Parameters.AddWithValue("@iBaseSize", .iBaseSize)
                Cmd.Parameters.AddWithValue("@SizeCount", .SizeCount)
                For i As Integer = 0 To 19
                    Dim bInRange As Boolean = i < .SizeCount
                    Cmd.Parameters.AddWithValue("@Size" & i, If(bInRange, .Sizes(i), DBNull.Value))
                    Cmd.Parameters.AddWithValue("@Color" & i, If(bInRange, .Colors(i).ToArgb, DBNull.Value))
                Next
            End With
            Conn.Open()
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            Conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' True when the range named in udtSizeRange exists for the current body type.
    ''' </summary>
    Friend Function CheckForSizeRangeName() As Boolean
        Return GetSizeRangeNames().Contains(udtSizeRange.SizeRangeName)
    End Function

    ''' <summary>
    ''' Names of the current body type's ranges, in name order.
    ''' </summary>
    Private Function GetSizeRangeNames() As List(Of String)
        Dim sNames As New List(Of String)
        Dim Dt As New DataTable
        Try
            Dim da As New SqlCeDataAdapter("SELECT SizeRangeName FROM SizeRanges WHERE BodyType = @BodyType ORDER BY SizeRangeName", New SqlCeConnection(gsGradingData))
            da.SelectCommand.Parameters.AddWithValue("@BodyType", udtGlobal.BodyType)
            da.Fill(Dt)
            For Each Dr As DataRow In Dt.Rows
                sNames.Add(Dr("SizeRangeName"))
            Next
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            Dt.Dispose()
        End Try
        Return sNames
    End Function

    Friend Sub LoadSizeRangesListBox()
        frmSizeRanges.lstSizeRanges.Items.Clear()
        For Each sName As String In GetSizeRangeNames()
            frmSizeRanges.lstSizeRanges.Items.Add(sName)
        Next
    End Sub

    ''' <summary>
    ''' Fills the size range combo of the rule table screen named by gsFormFlag.
    ''' </summary>
    Friend Sub LoadSizeRangesComboBox()
        Dim cboSizeRange As DevExpress.XtraEditors.ComboBoxEdit
        If gsFormFlag = "frmCreateMGRTable" Then
            cboSizeRange = frmCreateMGRTable.cboSizeRange
        Else
            cboSizeRange = frmCreateCGRTable.cboSizeRange
        End If
        cboSizeRange.Properties.Items.Clear()
        For Each sName As String In GetSizeRangeNames()
            cboSizeRange.Properties.Items.Add(sName)
        Next
    End Sub

End Module
