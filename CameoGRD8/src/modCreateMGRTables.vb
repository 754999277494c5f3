Option Strict Off
Option Explicit On
Imports System.Data.SqlServerCe

Module modCreateMGRTables
    ''' <summary>
    ''' True when RuleTables holds the table named in udtRuleTable for the current body type and
    ''' udtRuleTable's grade method.
    ''' </summary>
    Friend Function CheckForRuleTableName() As Boolean
        Return CheckForRuleTableNameToCopy(udtRuleTable.TableName)
    End Function
    ''' <summary>
    ''' The measurements of a size table, in the names GetSizeData and GetBaseSizeData read, and the
    ''' MeasurementCharts column each one takes its base value from. The graders read the Bra Cup Size
    ''' row as the under bust (the chart's cup size itself is a letter).
    ''' </summary>
    Private ReadOnly sMeasurements() As String = {"Chest Circumference", "Center Back Length", "Back Shoulder Width",
        "Neck Circumference", "Waist Circumference", "Hip Circumference", "Crotch Length", "Shoulder to Wrist",
        "Bicep Circumference", "Height", "Bra Cup Size", "Bust Depth", "Bust Point", "Bra Bust Circumference",
        "Bra Bust Point", "Bust Mound", "Bust Curve", "Bust Radius"}
    Private ReadOnly sChartFields() As String = {"ChestCir", "Cb", "BWidth", "NeckCir", "WaistCir", "HipCir",
        "CrotchLength", "ShWrist", "Bicep", "Height", "UnderBust", "BustDepth", "BustPoint", "BraBustCir",
        "BraBustPt", "BustMound", "BustCurve", "BustRadius"}
    Private Nodx As TreeNode = Nothing
    Private RootNode As TreeNode = Nothing

    ''' <summary>
    ''' Adds udtRuleTable to RuleTables as an MGR table (GradeMethod 1) and creates its size table:
    ''' ID, Measurement and one Size_ column per size. The base size takes the base chart's values and
    ''' every other size the base value plus the increments from the base size to it (minus going
    ''' down). When gbCopyTableFlag is set the table is left empty for CopyMGRTable.
    ''' </summary>
    Friend Sub AddNewMGRTableToMasterTable()
        Dim Conn As New SqlCeConnection(gsGradingData)
        Dim Dt As New DataTable
        Dim i As Integer
        Dim k As Integer
        Try
            ' GradeUnits 1: the measurements are not divided into grade units.
            udtRuleTable.GradeMethod = GradeMethod.eMGR
            udtRuleTable.GradeUnits = 1
            udtRuleTable.Notes = frmCreateMGRTable.txtNotes.Text
            Dim sSizeColumns As String = ""
            Dim sSizeValues As String = ""
            Dim sSizeDefinitions As String = ""
            For i = 0 To udtRuleTable.SizeCount - 1
                sSizeColumns &= ", [Size_" & udtRuleTable.Sizes(i) & "]"
                sSizeValues &= ", @Size" & i
                sSizeDefinitions &= ", [Size_" & udtRuleTable.Sizes(i) & "] FLOAT"
            Next i

            Conn.Open()
            Dim Cmd As New SqlCeCommand("CREATE TABLE " & udtRuleTable.TableName & " (ID INTEGER PRIMARY KEY, Measurement TEXT" & sSizeDefinitions & ")", Conn)
            Cmd.ExecuteNonQuery()
            AddRuleTableMasterRow(Conn)

            If gbCopyTableFlag Then Return

            Dim da As New SqlCeDataAdapter("SELECT * FROM MeasurementCharts WHERE ChartName = @ChartName AND ChartType IN (@ChartType, @ChartType2)", Conn)
            da.SelectCommand.Parameters.AddWithValue("@ChartName", If(udtRuleTable.BaseChartName, ""))
            AddChartTypeParameters(da)
            da.Fill(Dt)

            For i = 0 To sMeasurements.Length - 1
                Dim dBase As Double = 0
                If Dt.Rows.Count > 0 AndAlso Not IsDBNull(Dt.Rows(0)(sChartFields(i))) Then dBase = Dt.Rows(0)(sChartFields(i))
                Cmd = New SqlCeCommand("INSERT INTO " & udtRuleTable.TableName & " (Measurement" & sSizeColumns & ") VALUES (@Measurement" & sSizeValues & ")", Conn)
                Cmd.Parameters.AddWithValue("@Measurement", sMeasurements(i))
                For k = 0 To udtRuleTable.SizeCount - 1
                    Cmd.Parameters.AddWithValue("@Size" & k, dBase + GetIncrementFromBaseSize(k))
                Next k
                Cmd.ExecuteNonQuery()
            Next i

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            Conn.Close()
            Dt.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' The sum of gdSizeIncrements from the base size up to size iSize, negative below the base size.
    ''' </summary>
    Private Function GetIncrementFromBaseSize(ByVal iSize As Integer) As Double
        Dim dSum As Double = 0
        Dim x As Integer
        For x = udtRuleTable.iBaseSize To iSize - 1
            dSum += gdSizeIncrements(x)
        Next x
        For x = iSize To udtRuleTable.iBaseSize - 1
            dSum -= gdSizeIncrements(x)
        Next x
        Return dSum
    End Function

    ''' <summary>
    ''' Copies the measurements of size table sOldTableName into the new table udtRuleTable.TableName,
    ''' which AddNewMGRTableToMasterTable has created with the same sizes.
    ''' </summary>
    Friend Sub CopyMGRTable(ByVal sOldTableName As String)
        Dim Conn As New SqlCeConnection(gsGradingData)
        Try
            Dim sColumns As String = "Measurement"
            For i As Integer = 0 To udtRuleTable.SizeCount - 1
                sColumns &= ", [Size_" & udtRuleTable.Sizes(i) & "]"
            Next i
            Dim Cmd As New SqlCeCommand("INSERT INTO " & udtRuleTable.TableName & " (" & sColumns & ") SELECT " & sColumns & " FROM " & sOldTableName & " ORDER BY ID", Conn)
            Conn.Open()
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            Conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Removes the MGR table udtRuleTable.TableName of the current body type from RuleTables;
    ''' DeleteRuleTable drops the size table itself.
    ''' </summary>
    Friend Sub DeleteMGRRuleTableInMasterTable()
        Dim Conn As New SqlCeConnection(gsGradingData)
        Try
            Dim Cmd As New SqlCeCommand("DELETE FROM RuleTables WHERE TableName = @TableName AND BodyType = @BodyType AND GradeMethod = 1", Conn)
            Cmd.Parameters.AddWithValue("@TableName", If(udtRuleTable.TableName, ""))
            Cmd.Parameters.AddWithValue("@BodyType", udtGlobal.BodyType)
            Conn.Open()
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            Conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The MGR tables of the current body type, in name order.
    ''' </summary>
    Private Function GetMGRRuleTables() As DataTable
        Dim Dt As New DataTable
        Dim da As New SqlCeDataAdapter("SELECT * FROM RuleTables WHERE GradeMethod = 1 AND BodyType = @BodyType ORDER BY TableName", New SqlCeConnection(gsGradingData))
        da.SelectCommand.Parameters.AddWithValue("@BodyType", udtGlobal.BodyType)
        da.Fill(Dt)
        Return Dt
    End Function

    ''' <summary>
    ''' Fills the tvTables tree with the MGR tables of the current body type.
    ''' </summary>
    Friend Sub LoadMGRRuleTablesListBox()
        Dim Dt As DataTable = Nothing
        Try
            tvTables.Nodes.Clear()
            Dt = GetMGRRuleTables()
            For Each Dr As DataRow In Dt.Rows
                SetMGRRuleTableTree(Dr("TableName"), Dr("SizeRangeName").ToString, Dr("BaseSize").ToString, Dr("SizeCount"), Dr("BaseChartName").ToString)
            Next
        Catch ex As Exception
            GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            If Dt IsNot Nothing Then Dt.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Adds a table to the tree: its name, tagged with the stored name on every node, and its size
    ''' count, size range, base size and base chart.
    ''' </summary>
    Private Sub SetMGRRuleTableTree(ByVal sTableName As String, ByVal sSizeRangeName As String, ByVal sBaseSize As String,
                                    ByVal iSizeCount As Integer, ByVal sBaseChartName As String)
        RootNode = tvTables.Nodes.Add(sTableName.ToUpper)
        RootNode.Tag = sTableName
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0

        Dim sItems() As String = {"Size Count: " & iSizeCount, "Size Range: " & sSizeRangeName, "Base Size: " & sBaseSize, "Base Chart: " & sBaseChartName}
        For i As Integer = 0 To sItems.Length - 1
            Nodx = RootNode.Nodes.Add(sItems(i))
            Nodx.ImageIndex = i + 1
            Nodx.SelectedImageIndex = i + 1
            Nodx.Tag = sTableName
        Next i
        RootNode.ExpandAll()
        RootNode.EnsureVisible()
    End Sub

    ''' <summary>
    ''' Loads the names of the current body type's MGR tables into cboRuleTables.
    ''' </summary>
    Friend Sub LoadMGRRuleTablesComboBox()
        Dim Dt As DataTable = Nothing
        Try
            cboRuleTables.Properties.Items.Clear()
            Dt = GetMGRRuleTables()
            For Each Dr As DataRow In Dt.Rows
                cboRuleTables.Properties.Items.Add(CStr(Dr("TableName")))
            Next
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            If Dt IsNot Nothing Then Dt.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the MGR table udtRuleTable.TableName of the current body type into udtRuleTable, the
    ''' sizes from column 8 of RuleTables on.
    ''' </summary>
    Friend Sub LoadMGRRuleTable()
        Dim Dt As New DataTable
        Try
            Dim da As New SqlCeDataAdapter("SELECT * FROM RuleTables WHERE TableName = @TableName AND BodyType = @BodyType AND GradeMethod = 1", New SqlCeConnection(gsGradingData))
            da.SelectCommand.Parameters.AddWithValue("@TableName", If(udtRuleTable.TableName, ""))
            da.SelectCommand.Parameters.AddWithValue("@BodyType", udtGlobal.BodyType)
            da.Fill(Dt)
            If Dt.Rows.Count = 0 Then Exit Sub

            Dim Dr As DataRow = Dt.Rows(0)
            With udtRuleTable
                .SizeCount = Dr("SizeCount")
                .iBaseSize = Dr("iBaseSize")
                .BaseSizeName = Dr("BaseSize").ToString
                .SizeRangeName = Dr("SizeRangeName").ToString
                .GradeUnits = Dr("GradeUnits")
                .BaseChartName = Dr("BaseChartName").ToString
                .Notes = Dr("Notes").ToString
                ReDim .Sizes(.SizeCount)
                For i As Integer = 0 To .SizeCount - 1
                    .Sizes(i) = Dr(i + 8).ToString
                Next i
            End With
            udtSizeRange.SizeRangeName = udtRuleTable.SizeRangeName
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            Dt.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Fills cboBaseChart with the measurement charts of the current body type.
    ''' </summary>
    Friend Sub LoadBaseMeasurementsComboBox()
        Dim Dt As New DataTable
        Try
            frmCreateMGRTable.cboBaseChart.Properties.Items.Clear()
            Dim da As New SqlCeDataAdapter("SELECT ChartName FROM MeasurementCharts WHERE ChartType IN (@ChartType, @ChartType2) ORDER BY ChartName", New SqlCeConnection(gsGradingData))
            AddChartTypeParameters(da)
            da.Fill(Dt)
            For Each Dr As DataRow In Dt.Rows
                frmCreateMGRTable.cboBaseChart.Properties.Items.Add(CStr(Dr("ChartName")))
            Next
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            Dt.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' The chart types of the current body type (ChartType 1 woman, 2 man, 3 girl, 4 boy): Women 1,
    ''' Men 2, Children 3 and 4.
    ''' </summary>
    Private Sub AddChartTypeParameters(ByVal da As SqlCeDataAdapter)
        da.SelectCommand.Parameters.AddWithValue("@ChartType", udtGlobal.BodyType + 1)
        da.SelectCommand.Parameters.AddWithValue("@ChartType2", If(udtGlobal.BodyType = 2, 4, udtGlobal.BodyType + 1))
    End Sub
End Module
