Option Strict Off
Option Explicit On
Imports System.Data.SqlServerCe

Module modCreateCGRTables

    ''' <summary>
    ''' Creates udtRuleTable's rule table (ID, Description, Rules, XY and one Size_ column per size)
    ''' and adds its row to RuleTables. A new table gets the zero rule (an X and a Y row of zeros); a
    ''' copy (gbCopyTableFlag) gets its rows from CopyCGRTable.
    ''' </summary>
    Friend Sub AddNewCGRTableToMasterTable()
        Dim Conn As New SqlCeConnection(gsGradingData)
        Dim i As Integer
        Try
            Dim sTable As String = "CREATE TABLE " & udtRuleTable.TableName & " (ID INTEGER PRIMARY KEY, Description TEXT, Rules INTEGER, XY TEXT"
            For i = 0 To udtRuleTable.SizeCount - 1
                sTable &= ", [Size_" & udtRuleTable.Sizes(i) & "] FLOAT"
            Next
            sTable &= ")"

            Conn.Open()
            Call New SqlCeCommand(sTable, Conn).ExecuteNonQuery()
            AddRuleTableMasterRow(Conn)
            Conn.Close()

            If gbCopyTableFlag = False Then
                Dim sSizes As String = ""
                Dim sZeros As String = ""
                For i = 0 To udtRuleTable.SizeCount - 1
                    sSizes &= "[Size_" & udtRuleTable.Sizes(i) & "]"
                    sZeros &= "0"
                    If i <> udtRuleTable.SizeCount - 1 Then
                        sSizes &= ", "
                        sZeros &= ", "
                    End If
                Next
                AddNewCGRRow("Zero", sSizes, "0", "X", sZeros)
                AddNewCGRRow("", sSizes, "0", "Y", sZeros)
            End If

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            Conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Adds one row to udtRuleTable's rule table. sSizes lists the Size_ columns ("Size_8, Size_10")
    ''' and sTemp their values in the same order, written with a "." decimal point ("0.25, 0.5").
    ''' </summary>
    Friend Sub AddNewCGRRow(ByVal sDescription As String, ByVal sSizes As String, ByVal sRules As String, ByVal sXY As String, ByVal sTemp As String)
        Dim Conn As New SqlCeConnection(gsGradingData)
        Try
            Dim sParts() As String = sTemp.Split(","c)
            Dim sValues As String = ""
            Dim cmd As New SqlCeCommand
            cmd.Connection = Conn
            cmd.Parameters.AddWithValue("@Description", If(sDescription, ""))
            cmd.Parameters.AddWithValue("@Rules", sRules)
            cmd.Parameters.AddWithValue("@XY", sXY)
            For i As Integer = 0 To sParts.Length - 1
                sValues &= ", @Size" & i
                cmd.Parameters.AddWithValue("@Size" & i, Double.Parse(sParts(i).Trim, Globalization.CultureInfo.InvariantCulture))
            Next
            cmd.CommandText = "INSERT INTO " & udtRuleTable.TableName & " (Description, Rules, XY, " & sSizes & ") VALUES (@Description, @Rules, @XY" & sValues & ")"
            Conn.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            Conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes udtRuleTable's grade units, table type, base chart, notes and dart types back to its
    ''' row of RuleTables. The size range and sizes stay as the table was created, since its Size_
    ''' columns follow them.
    ''' </summary>
    Friend Sub UpdateGradeRuleTable()
        Dim Conn As New SqlCeConnection(gsGradingData)
        Dim i As Integer
        Try
            Dim sSet As String = "GradeUnits = @GradeUnits, TableType = @TableType, BaseChartName = @BaseChartName, Notes = @Notes"
            For i = 0 To 6
                sSet &= ", DartType" & i & " = @DartType" & i
            Next
            Dim cmd As New SqlCeCommand("UPDATE RuleTables SET " & sSet & " WHERE TableName = @TableName AND BodyType = @BodyType AND GradeMethod = @GradeMethod", Conn)
            AddMasterRowParameters(cmd)
            Conn.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            Conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' True when RuleTables holds sTableName for the current body type and udtRuleTable's grade
    ''' method; point grading uses CGR tables.
    ''' </summary>
    Friend Function CheckForRuleTableNameToCopy(ByVal sTableName As String) As Boolean
        Dim Dt As New DataTable
        Try
            Dim da As New SqlCeDataAdapter("SELECT TableName FROM RuleTables WHERE TableName = @TableName AND BodyType = @BodyType AND GradeMethod = @GradeMethod", New SqlCeConnection(gsGradingData))
            da.SelectCommand.Parameters.AddWithValue("@TableName", If(sTableName, ""))
            da.SelectCommand.Parameters.AddWithValue("@BodyType", udtGlobal.BodyType)
            da.SelectCommand.Parameters.AddWithValue("@GradeMethod", If(udtRuleTable.GradeMethod = enGradeMethod.PGR, enGradeMethod.CGR, udtRuleTable.GradeMethod))
            da.Fill(Dt)
            Return Dt.Rows.Count > 0
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
            Return False
        Finally
            Dt.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Adds udtRuleTable's row to RuleTables on the open connection Conn.
    ''' </summary>
    Friend Sub AddRuleTableMasterRow(ByVal Conn As SqlCeConnection)
        Dim sColumns As String = "TableName, GradeMethod, BodyType, SizeRangeName, BaseSize, iBaseSize, SizeCount, GradeUnits, TableType, BaseChartName, Notes"
        Dim sValues As String = "@TableName, @GradeMethod, @BodyType, @SizeRangeName, @BaseSize, @iBaseSize, @SizeCount, @GradeUnits, @TableType, @BaseChartName, @Notes"
        For i As Integer = 0 To 19
            sColumns &= ", Size" & i
            sValues &= ", @Size" & i
        Next
        For i As Integer = 0 To 6
            sColumns &= ", DartType" & i
            sValues &= ", @DartType" & i
        Next
        Dim cmd As New SqlCeCommand("INSERT INTO RuleTables (" & sColumns & ") VALUES (" & sValues & ")", Conn)
        AddMasterRowParameters(cmd)
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' udtRuleTable's master-row fields as the parameters of cmd; sizes past SizeCount and
    ''' missing dart types are written as empty.
    ''' </summary>
    Private Sub AddMasterRowParameters(ByVal cmd As SqlCeCommand)
        With udtRuleTable
            cmd.Parameters.AddWithValue("@TableName", If(.TableName, ""))
            cmd.Parameters.AddWithValue("@GradeMethod", .GradeMethod)
            cmd.Parameters.AddWithValue("@BodyType", udtGlobal.BodyType)
            cmd.Parameters.AddWithValue("@SizeRangeName", If(.SizeRangeName, ""))
            cmd.Parameters.AddWithValue("@BaseSize", If(.BaseSizeName, ""))
            cmd.Parameters.AddWithValue("@iBaseSize", .iBaseSize)
            cmd.Parameters.AddWithValue("@SizeCount", .SizeCount)
            cmd.Parameters.AddWithValue("@GradeUnits", .GradeUnits)
            cmd.Parameters.AddWithValue("@TableType", If(.TableType, ""))
            cmd.Parameters.AddWithValue("@BaseChartName", If(.BaseChartName, ""))
            cmd.Parameters.AddWithValue("@Notes", If(.Notes, ""))
            For i As Integer = 0 To 19
                cmd.Parameters.AddWithValue("@Size" & i, If(i < .SizeCount, .Sizes(i), DBNull.Value))
            Next
            For i As Integer = 0 To 6
                cmd.Parameters.AddWithValue("@DartType" & i, .DartTypes IsNot Nothing AndAlso i <= .DartTypes.GetUpperBound(0) AndAlso .DartTypes(i))
            Next
        End With
    End Sub

End Module
