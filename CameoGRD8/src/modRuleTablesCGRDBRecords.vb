' Reads and changes the CGR rule tables kept in a SQL Server CE database: the master RuleTables
' table lists each table's size range, base size, size count and grade units, and each rule table
' holds an X row and a Y row per rule, with one Size_ column per size. The listing methods filter
' master rows by the current body type, unit system and the CGR grade method, then fill the
' tvTables tree or cboRuleTables. Most methods act on the table named in udtRuleTable.TableName,
' so that name must be set first, and LoadCGRRuleTable must run before CopyCGRTable, which needs
' its Sizes and SizeCount. One module connection serves the reads and deletes, while rule
' renumbering opens a connection per update.
Imports DevExpress.XtraEditors.Repository

Imports System.Data.SqlServerCe
Imports System.Reflection
Imports System.Windows.Forms
Imports System.Environment

Module modRuleTablesCGRDBRecords


    ''' <summary>
    ''' Shared by the reads, the master-row delete and ExecuteSQLStmt. The data adapters open and
    ''' close it themselves when it is closed, so it is left closed between calls.
    ''' </summary>
    Private ReadOnly Conn As SqlCeConnection = New SqlCeConnection(gsGradingData)
    Private cmd As SqlCeCommand = New SqlCeCommand
    Private Nodx As TreeNode = Nothing
    Private RootNode As TreeNode = Nothing

    ''' <summary>
    ''' Index 0 to 20 gives 21 slots, one value per size of the rule row being copied; YRule is the
    ''' same for Y rows.
    ''' </summary>
    Private ReadOnly XRule(20) As Double
    Private ReadOnly YRule(20) As Double
    ''' <summary>
    ''' Module-level working strings: sDesc and sSizes carry the current row into AddNewCGRRow
    ''' during a copy, and sMsg holds the renumbering notice.
    ''' </summary>
    Private sDesc As String = ""
    Private sSizes As String = ""
    Private sMsg As String = ""
    ''' <summary>
    ''' Fills the Rule Tables ListBox with names of Rule Tables
    ''' </summary>
    Friend Sub LoadCGRRuleTablesListBox()

        Dim sSql As String
        Dim Dt As New DataTable
        Dim Dr As DataRow
        Dim i As Integer

        Try
            ' The tree is rebuilt from scratch, so deleting a table and calling this again removes
            ' its node.
            tvTables.Nodes.Clear()

            sSql = "SELECT * FROM RuleTables ORDER BY TableName"
            Dim da As New SqlCeDataAdapter(sSql, Conn)

            da.Fill(Dt)

            For Each Dr In Dt.Rows
                Dr = Dt.Rows(i)
                ' Grade units of 16, 32 or 64 mark an inch table and 1 marks a metric one; a table
                ' shows only when this matches udtGlobal.iUnits, and rows with any other unit
                ' value are never shown.
                Select Case CInt(Dr("GradeUnits"))
                    Case 16, 32, 64
                        If udtGlobal.iUnits = Units.Inches Then
                            ' And evaluates both sides, so a null BodyType or GradeMethod throws
                            ' in CInt; the catch then ends the whole load, keeping the nodes
                            ' already added.
                            If CInt(Dr("BodyType")) = udtGlobal.BodyType And CInt(Dr("GradeMethod")) = enGradeMethod.CGR Then
                                ' The row values are converted to String and Integer on the call,
                                ' so a null in any of these columns also ends the load through the
                                ' catch.
                                SetCGRRuleTableTree(Dr("TableName"), Dr("SizeRangeName"), Dr("BaseSize"), Dr("SizeCount"),
                                                    Dr("GradeUnits"))
                            End If
                        End If
                    Case 1
                        If udtGlobal.iUnits = Units.Metric Then
                            If CInt(Dr("BodyType")) = udtGlobal.BodyType And CInt(Dr("GradeMethod")) = enGradeMethod.CGR Then
                                SetCGRRuleTableTree(Dr("TableName"), Dr("SizeRangeName"), Dr("BaseSize"), Dr("SizeCount"),
                                                    Dr("GradeUnits"))
                            End If
                        End If
                End Select

                i = i + 1
            Next

        Catch ex As Exception
            GeneralErrorNoDialog(MethodBase.GetCurrentMethod().Name, ex)
        Finally
            Dt.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Load Rules in SizeCount records in listbox
    ''' </summary>
    Friend Sub LoadRuleListBox()

        Dim Dt As New DataTable
        Dim Dr As DataRow
        Dim sRule As String
        Dim sRuleNum As String
        Dim i As Integer

        Try
            ' Table names cannot be passed as parameters, so the name from udtRuleTable is joined
            ' into the text; ordering by ID keeps the list in stored order.
            Dim sSql As String = "SELECT * FROM " & udtRuleTable.TableName & " ORDER BY ID"
            Dim da As New SqlCeDataAdapter(sSql, Conn)

            da.Fill(Dt)
            lstRules.Items.Clear()

            For Each Dr In Dt.Rows
                Dr = Dt.Rows(i)
                ' Only X rows with a non-empty description are listed, as "rule number, space,
                ' description", for example "3 Front Neck"; Y rows never appear.
                If CStr(Dr("XY")) = "X" Then
                    If Not DBNull.Value.Equals(Dr("Description")) AndAlso CStr(Dr("Description")) <> "" Then
                        sRule = Dr("Description")
                        sRuleNum = Dr("Rules")

                        lstRules.Items.Add(sRuleNum & " " & sRule)

                    End If
                End If

                i += 1
            Next

        Catch ex As Exception
            GeneralError(MethodBase.GetCurrentMethod().Name, ex)
        Finally
            Dt.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Loads Custom Rules table names into the cboRuleTables
    ''' </summary>
    Friend Sub LoadCGRRuleTablesComboBox()
        Dim Dt As New DataTable
        Dim Dr As DataRow
        Dim i As Integer
        Try
            ' Uses the same unit, body type and CGR filter as the tree, so the combo box and
            ' tvTables list the same tables.
            cboRuleTables.Properties.Items.Clear()
            Dim sSql As String = "SELECT * FROM RuleTables ORDER BY TableName"
            Dim da As New SqlCeDataAdapter(sSql, Conn)
            da.Fill(Dt)

            For Each Dr In Dt.Rows
                Dr = Dt.Rows(i)
                Select Case CInt(Dr("GradeUnits"))
                    Case 16, 32, 64
                        If udtGlobal.iUnits = Units.Inches Then
                            If CInt(Dr("BodyType")) = udtGlobal.BodyType And CInt(Dr("GradeMethod")) = enGradeMethod.CGR Then
                                cboRuleTables.Properties.Items.Add(CStr(Dr("TableName")))
                            End If
                        End If
                    Case 1
                        If udtGlobal.iUnits = Units.Metric Then
                            If CInt(Dr("BodyType")) = udtGlobal.BodyType And CInt(Dr("GradeMethod")) = enGradeMethod.CGR Then
                                cboRuleTables.Properties.Items.Add(CStr(Dr("TableName")))
                            End If
                        End If
                End Select

                i = i + 1
            Next

        Catch ex As Exception
            GeneralError(MethodBase.GetCurrentMethod().Name, ex)
        Finally
            Dt.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Load the CGR Rule Table from the RuleTables table
    ''' </summary>
    ''' <remarks>
    ''' Rule Table values are loaded into udtRuleTable
    ''' </remarks>
    Friend Sub LoadCGRRuleTable()

        Dim sSql As String
        Dim Dt As New DataTable
        Dim Dr As DataRow
        Dim i As Integer

        Try
            ' The name goes in as a parameter, while body type and grade method are joined in as
            ' numbers. Only the first matching row is read.
            sSql = "SELECT * FROM RuleTables WHERE TableName = @TableName AND BodyType = " & udtGlobal.BodyType & " AND GradeMethod = " & udtRuleTable.GradeMethod
            Dim da As New SqlCeDataAdapter(sSql, Conn)
            da.SelectCommand.Parameters.AddWithValue("@TableName", If(udtRuleTable.TableName, ""))
            da.Fill(Dt)

            If Dt.Rows.Count <> 0 Then
                Dr = Dt.Rows(0)

                ' A null column leaves the previous udtRuleTable value in place, and when no row
                ' matches, nothing in udtRuleTable changes.
                If Not DBNull.Value.Equals(Dr("SizeCount")) Then udtRuleTable.SizeCount = Dr("SizeCount")
                If Not DBNull.Value.Equals(Dr("iBaseSize")) Then udtRuleTable.iBaseSize = Dr("iBaseSize")
                If Not DBNull.Value.Equals(Dr("BaseSize")) Then udtRuleTable.BaseSizeName = Dr("BaseSize")
                If Not DBNull.Value.Equals(Dr("SizeRangeName")) Then udtRuleTable.SizeRangeName = Dr("SizeRangeName")
                If Not DBNull.Value.Equals(Dr("GradeUnits")) Then udtRuleTable.GradeUnits = Dr("GradeUnits")
                If Not DBNull.Value.Equals(Dr("TableType")) Then udtRuleTable.TableType = Dr("TableType")
                If Not DBNull.Value.Equals(Dr("Notes")) Then udtRuleTable.Notes = Dr("Notes")

                ' ReDim without Preserve clears any earlier sizes and makes SizeCount + 1 slots,
                ' the last left unset; with SizeCount 3, Sizes(0) to Sizes(2) are filled.
                ReDim udtRuleTable.Sizes(udtRuleTable.SizeCount)
                For i = 0 To udtRuleTable.SizeCount - 1
                    ' Size names are read by position, from the ninth column on, so the RuleTables
                    ' column order must keep them after the eight fixed columns; with SizeCount 3
                    ' they come from columns 8, 9 and 10.
                    If Not DBNull.Value.Equals(Dr(i + 8)) Then udtRuleTable.Sizes(i) = Dr(i + 8).ToString
                Next
                udtSizeRange.SizeRangeName = udtRuleTable.SizeRangeName
            End If

        Catch ex As Exception
            GeneralError(MethodBase.GetCurrentMethod().Name, ex)
        Finally
            Dt.Dispose()
        End Try

    End Sub


    ''' <summary>
    ''' Removes only the table's master row and then rebuilds the tree; the rule table itself is
    ''' dropped by DeleteRuleTable.
    ''' </summary>
    Friend Sub DeleteCGRRuleTableInMasterTable()

        Dim cmdDeleteTable As New SqlCeCommand
        Dim sql As String
        Try
            'DELETES row from RuleTables table
            cmdDeleteTable.Connection = Conn
            ' Open on the shared connection throws if it is already open; the error goes to the
            ' catch and nothing is deleted.
            Conn.Open()
            sql = "DELETE FROM RuleTables WHERE TableName = @TableName AND BodyType = " & udtGlobal.BodyType & " AND GradeMethod = " & udtRuleTable.GradeMethod
            cmdDeleteTable.CommandText = sql
            cmdDeleteTable.Parameters.AddWithValue("@TableName", If(udtRuleTable.TableName, ""))

            cmdDeleteTable.ExecuteNonQuery()
            ' Closed before the tree reload so the adapter there finds the connection closed; the
            ' second Close in Finally does nothing when it is already closed.
            Conn.Close()

            LoadCGRRuleTablesListBox()

        Catch ex As Exception
            GeneralError(MethodBase.GetCurrentMethod().Name, ex)
        Finally
            Conn.Close()
        End Try
    End Sub

    Friend Sub DeleteRuleTable()

        ' Drops the table named in udtRuleTable.TableName, so the name must be set before the
        ' call.
        Dim sSql As String = "DROP TABLE " & udtRuleTable.TableName
        ExecuteSQLStmt(sSql)

    End Sub

    ''' <summary>
    ''' Copy to a new Rule Table
    ''' </summary>
    ''' <param name="sOldTableName"></param>
    ''' <remarks>
    '''IDs are renumbered by the AddNewCGRRow method.
    ''' </remarks>
    Friend Sub CopyCGRTable(sOldTableName As String)

        Dim sSql As String
        Dim Dt As New DataTable
        Dim Dr As DataRow
        Dim i As Integer
        Dim sTemp As String
        Dim sRules As String
        Dim iRule As Integer = 0

        Try
            ' Builds the column list from the current size names; for sizes S, M and L it becomes
            ' "Size_S, Size_M, Size_L".
            sSizes = ""
            For i = 0 To udtRuleTable.SizeCount - 1
                sSizes += "Size_" & udtRuleTable.Sizes(i).ToString
                If i <> udtRuleTable.SizeCount - 1 Then
                    sSizes += ", "
                End If
            Next i


            'reads old Rule Table into datatable
            sSql = "SELECT * FROM " & sOldTableName

            Dim da As New SqlCeDataAdapter(sSql, Conn)

            da.Fill(Dt)

            'read each Rule and write to new Rule Table
            For Each Dr In Dt.Rows
                'reads Rules from datatable
                Dr = Dt.Rows(iRule)
                sDesc = ""
                sRules = Dr("Rules")
                '*******X************************
                If CStr(Dr("XY")) = "X" Then
                    sTemp = ""
                    If Not DBNull.Value.Equals(Dr("Description")) Then sDesc = Dr("Description")
                    ' XRule and YRule hold 21 values, so SizeCount above 21 fails here. A null
                    ' cell is written as 0.
                    For i = 0 To udtRuleTable.SizeCount - 1
                        ' Columns are looked up in the old table by the current size names, so a
                        ' size it lacks throws, and the copy stops with the rows already added
                        ' kept.
                        If Not DBNull.Value.Equals(Dr("Size_" & udtRuleTable.Sizes(i))) Then
                            XRule(i) = (Dr("Size_" & udtRuleTable.Sizes(i)))
                        Else
                            XRule(i) = 0
                        End If
                        ' The invariant culture writes 0.25 with a point, so a decimal comma
                        ' cannot mix with the ", " separators; an X row with 0.25 for S and null
                        ' for M gives "0.25, 0".
                        sTemp += XRule(i).ToString(Globalization.CultureInfo.InvariantCulture)
                        If i <> udtRuleTable.SizeCount - 1 Then
                            sTemp += ", "
                        End If
                    Next
                    AddNewCGRRow(sDesc, sSizes, sRules, "X", sTemp)
                End If

                '**********Y**************************
                If CStr(Dr("XY")) = "Y" Then
                    sTemp = ""
                    sDesc = ""

                    For i = 0 To udtRuleTable.SizeCount - 1
                        If Not DBNull.Value.Equals(Dr("Size_" & udtRuleTable.Sizes(i))) Then
                            YRule(i) = (Dr("Size_" & udtRuleTable.Sizes(i)))
                        Else
                            YRule(i) = 0
                        End If
                        sTemp += YRule(i).ToString(Globalization.CultureInfo.InvariantCulture)
                        If i <> udtRuleTable.SizeCount - 1 Then
                            sTemp += ", "
                        End If
                    Next
                    AddNewCGRRow(sDesc, sSizes, sRules, "Y", sTemp)
                End If

                iRule = iRule + 1
            Next

        Catch ex As Exception
            GeneralError(MethodBase.GetCurrentMethod().Name, ex)
        Finally
            Dt.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Renumber Rules in a RuleTable from 0
    ''' </summary>
    Friend Sub RenumberRules()

        Dim sSql As String
        Dim Dt As New DataTable
        Dim Dr As DataRow
        Dim sRuleNum As String
        Dim iRule = 0
        Dim sRule As String = ""
        Dim i As Integer

        Try
            'Read Rule Table into datatable
            sSql = "SELECT * FROM " & udtRuleTable.TableName & " ORDER BY Rules, XY"
            ' Sorting by Rules then XY lets the counter i advance once per rule.
            Dim da As New SqlCeDataAdapter(sSql, Conn)

            da.Fill(Dt)

            'Read RuleTable
            For Each Dr In Dt.Rows
                'reads Rules from datatable
                Dr = Dt.Rows(iRule)

                If CStr(Dr("XY")) = "X" Then
                    ' The rows are sorted by rule, so each rule's X row comes just before its Y row.
                    sRule = Dr("Rules")
                    ' The X row gets the current count and its Y row gets the same count before i
                    ' advances, so rules stored as 3, 7 and 12 become 0, 1 and 2.
                    sRuleNum = i
                    UpdateRuleNumbers(sRuleNum, Dr("ID"))

                End If

                If CStr(Dr("XY")) = "Y" Then
                    sRuleNum = i
                    UpdateRuleNumbers(sRuleNum, Dr("ID"))

                    i = i + 1
                End If

                iRule = iRule + 1
            Next

            sMsg = "Table " & udtRuleTable.TableName & " has been renumbered."
            ' Shown only when every row was read without an exception, since any error jumps to
            ' the catch first.
            CustomBox(sMsg, eMsgType.eOkayOnly)

        Catch ex As Exception
            GeneralErrorNoDialog(MethodBase.GetCurrentMethod().Name, ex)
        Finally
            Dt.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Update "X" Rule recordset with a new number
    ''' </summary>
    ''' <param name="sRuleNum"></param>
    ''' <param name="oID"></param>
    ''' <remarks>oID is used as the search key in the SQL string</remarks>
    Private Sub UpdateRuleNumbers(ByVal sRuleNum As String, ByVal oID As Object)

        ' A fresh connection per update, separate from the shared Conn, so renumbering does not
        ' depend on that connection's state.
        Dim cn As New SqlCeConnection(gsGradingData)
        Dim cmdUpdate As New SqlCeCommand
        Dim sql As String

        Try
            cmdUpdate.Connection = cn
            cn.Open()
            ' Only the row with this ID is updated, so the X and the Y row of a rule take one call
            ' each.
            sql = "UPDATE " & udtRuleTable.TableName & " SET Rules = @RuleNum WHERE ID = @ID"
            cmdUpdate.CommandText = sql
            cmdUpdate.Parameters.AddWithValue("@RuleNum", If(sRuleNum, ""))
            ' The ID is passed as an Object, so the parameter type follows the value read from the
            ' ID column.
            cmdUpdate.Parameters.AddWithValue("@ID", oID)
            cmdUpdate.ExecuteNonQuery()


        Catch ex As Exception
            GeneralError(MethodBase.GetCurrentMethod().Name, ex)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Executes the SQL strings
    ''' </summary>
    ''' <param name="sql"></param>
    ''' <remarks></remarks>
    Private Sub ExecuteSQLStmt(ByVal sql As String)

        ' ConnectionString can be set only while the connection is closed, so an open connection
        ' is closed first.
        If Conn.State = ConnectionState.Open Then Conn.Close()
        Conn.ConnectionString = gsGradingData
        ' Open runs before the Try, so a failure to open goes back to the caller; inside the Try
        ' only SqlCeException is handled.
        Conn.Open()

        ' Replaces the module-level command on each call.
        cmd = New SqlCeCommand(sql, Conn)
        Try
            cmd.ExecuteNonQuery()
        Catch exp As SqlCeException
            GeneralError(MethodBase.GetCurrentMethod().Name, exp)
        Finally
            Conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Set up the Rule Tables tree
    ''' </summary>
    ''' <param name="sTableName"></param>
    ''' <param name="sSizeRangeName"></param>
    ''' <param name="sBaseSize"></param>
    ''' <param name="iSizeCount"></param>
    ''' <remarks></remarks>
    Private Sub SetCGRRuleTableTree(ByVal sTableName As String,
                                    ByVal sSizeRangeName As String, ByVal sBaseSize As String,
                                   ByVal iSizeCount As Integer, ByVal iGradeUnits As Integer)
        'Loads Sizes into tree
        RootNode = tvTables.Nodes.Add(sTableName.ToUpper)
        RootNode.Tag = sTableName.ToUpper
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0

        Nodx = RootNode.Nodes.Add("Size Count: " & iSizeCount)
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        ' Every child carries the same tag as the root, so a selection on any node of a table
        ' gives back its name.
        Nodx.Tag = sTableName.ToUpper

        Nodx = RootNode.Nodes.Add("Size Range: " & sSizeRangeName)
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2
        Nodx.Tag = sTableName.ToUpper

        Nodx = RootNode.Nodes.Add("Base Size: " & sBaseSize)
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = sTableName.ToUpper

        ' Only inch tables show grade units, since a metric table's unit value is always 1 by the
        ' filter in LoadCGRRuleTablesListBox.
        If udtGlobal.iUnits = Units.Inches Then
            Nodx = RootNode.Nodes.Add("Grade Units: " & iGradeUnits)
            Nodx.ImageIndex = 4
            Nodx.SelectedImageIndex = 4
            Nodx.Tag = sTableName.ToUpper
        End If
        ' Each new table's branch is opened and scrolled into view as it is added.
        RootNode.ExpandAll()
        RootNode.EnsureVisible()
    End Sub

End Module
