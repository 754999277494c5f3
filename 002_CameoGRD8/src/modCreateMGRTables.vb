Option Strict Off
Option Explicit On
Imports System.Data.SqlServerCe

Module modCreateMGRTables
    ''' <summary>
    ''' True when RuleTables holds the table named in udtRuleTable for the current body type and
    ''' udtRuleTable's grade method.
    ''' </summary>
    Friend Function CheckForRuleTableName() As Boolean
        Dim Dt As New DataTable
        Try
            Dim da As New SqlCeDataAdapter("SELECT TableName FROM RuleTables WHERE TableName = @TableName AND BodyType = @BodyType AND GradeMethod = @GradeMethod", New SqlCeConnection(gsGradingData))
            da.SelectCommand.Parameters.AddWithValue("@TableName", If(udtRuleTable.TableName, ""))
            da.SelectCommand.Parameters.AddWithValue("@BodyType", udtGlobal.BodyType)
            da.SelectCommand.Parameters.AddWithValue("@GradeMethod", udtRuleTable.GradeMethod)
            da.Fill(Dt)
            Return Dt.Rows.Count > 0
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
            Return False
        Finally
            Dt.Dispose()
        End Try
    End Function
    Friend Sub AddNewMGRTableToMasterTable()
    End Sub
    Friend Sub CopyMGRTable(ByVal sNewTableName As String)
    End Sub
    Friend Sub DeleteMGRRuleTableInMasterTable()
    End Sub
    Friend Sub LoadMGRRuleTablesListBox()
    End Sub
    Friend Sub LoadMGRRuleTablesComboBox()
    End Sub
    Friend Sub LoadMGRRuleTable()
    End Sub
    Friend Sub LoadBaseMeasurementsComboBox()
    End Sub
End Module
