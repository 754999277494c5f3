' Reads and writes point-grade rules in a SQL Server Compact table named by
' udtRuleTable.TableName, where each rule is a pair of rows sharing one Rules number, marked "X"
' or "Y" in the XY column, with one Size_ column per entry in udtRuleTable.Sizes. Loading copies
' the two rows into the txtXCoor and txtYCoor text box arrays by index, and saving and updating
' copy those arrays back the same way. Every method uses the single module-level connection Conn.
' After inserting, SaveNewPGRGradeRule rebuilds the rule combo box.
Option Explicit On
Imports System.Data.SqlServerCe

Module modRuleTablesPGRDBRecords


    ''' <summary>
    ''' Data adapters open and close this connection themselves when it is closed;
    ''' SaveNewPGRGradeRule opens it explicitly and closes it in its Finally block.
    ''' </summary>
    Private ReadOnly Conn As New SqlCeConnection(gsGradingData)

    Friend Sub LoadPointGradeGrid(iRuleNum As Integer)

        Dim DT As New DataTable
        Dim dRec As DataRow
        Dim ndx As Integer
        Dim iIndex As Integer
        Const ThisMethod As String = NameOf(LoadPointGradeGrid)
        Try
            ' Both the X and the Y row of the rule are returned, and each is routed to its own
            ' text box array by the XY checks below.
            Dim sSQL As String = "SELECT * FROM " & udtRuleTable.TableName & " WHERE Rules = " & iRuleNum
            Dim da As New SqlCeDataAdapter(sSQL, Conn)
            da.Fill(DT)
            Dim nRowCount As Integer = DT.Rows.Count

            For Each dRec In DT.Rows
                ' iIndex advances once per pass, so this is the same row For Each supplied.
                dRec = DT.Rows(iIndex)
                If CStr(dRec("XY")) = "X" Then
                    ' Text box ndx pairs with Sizes(ndx). For example, if Sizes(0) were "10",
                    ' column Size_10 would fill txtXCoor(0). A null size makes CDbl throw, and the
                    ' Catch then stops loading any later rows.
                    For ndx = 0 To modStructures.udtRuleTable.SizeCount - 1
                        txtXCoor(ndx).Text = CDbl(dRec("Size_" & modStructures.udtRuleTable.Sizes(ndx))).ToString
                    Next
                End If
                If CStr(dRec("XY")) = "Y" Then
                    For ndx = 0 To modStructures.udtRuleTable.SizeCount - 1
                        txtYCoor(ndx).Text = CDbl(dRec("Size_" & modStructures.udtRuleTable.Sizes(ndx))).ToString
                    Next
                End If
                iIndex += 1
            Next
        Catch ex As Exception
            GeneralError(ThisMethod, ex)
        Finally
            DT.Dispose()
        End Try

    End Sub


    ''' <summary>
    ''' Only X rows are listed, so each rule appears once, as "Rules Description".
    ''' </summary>
    Friend Sub LoadPGRRuleComboBox()

        Const ThisMethod As String = NameOf(LoadPGRRuleComboBox)
        Dim td As New DataTable
        Try
            Dim strGradeRules As String = "SELECT * FROM " & udtRuleTable.TableName

            Dim da As New SqlCeDataAdapter(strGradeRules, Conn)
            da.Fill(td)

            Dim CaseDesc As String = ""
            Dim CaseNum As String = ""
            Dim dRec As DataRow
            Dim iIndex As Integer = 0

            modControlArrays.cboPGRRules.Properties.Items.Clear()
            For Each dRec In td.Rows
                dRec = td.Rows(iIndex)
                If CStr(dRec("XY")) = "X" Then
                    ' Rows with a null or empty Description are skipped. CaseNum keeps its last
                    ' value across rows, so a null Rules reuses the number from the previous
                    ' listed row.
                    If Not DBNull.Value.Equals(dRec("Description")) AndAlso CStr(dRec("Description")) <> "" Then
                        If Not DBNull.Value.Equals(dRec("Description")) Then
                            CaseDesc = CStr(dRec("Description"))
                        End If
                        If Not DBNull.Value.Equals(dRec("Rules")) Then
                            CaseNum = CInt(dRec("Rules")).ToString
                        End If
                        modControlArrays.cboPGRRules.Properties.Items.Add(CaseNum & " " & CaseDesc)
                    End If

                End If
                iIndex += 1
            Next
        Catch ex As Exception
            GeneralError(ThisMethod, ex)
        Finally
            td.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Returns the Rules value of whichever row the unordered query returns last. It returns 0 when
    ''' the table is empty, when that value is null, or when an exception ends the function before
    ''' Return.
    ''' </summary>
    Friend Function GetLastRuleNum() As Integer

        Dim iCount As Integer
        Dim iPrevCaseNum As Integer = 0
        Const ThisMethod As String = NameOf(GetLastRuleNum)
        Dim td As New DataTable
        Try
            Dim strGradeRules As String = "SELECT * FROM " & udtRuleTable.TableName

            Dim da As New SqlCeDataAdapter(strGradeRules, Conn)
            da.Fill(td)
            iCount = td.Rows.Count

            Dim dRec As DataRow
            If iCount > 0 Then
                dRec = td.Rows(iCount - 1)
                If Not DBNull.Value.Equals(dRec("Rules")) Then
                    iPrevCaseNum = CInt(dRec("Rules"))
                End If
            End If

            Return iPrevCaseNum

        Catch ex As Exception
            GeneralError(ThisMethod, ex)
        Finally
            td.Dispose()
        End Try

    End Function

    Friend Sub SaveNewPGRGradeRule(sDescription As String, iRuleNum As Integer)
        Dim sCommand As New SqlCeCommand

        Dim sSizes As String = ""
        Dim sValues As String = ""

        Const ThisMethod As String = NameOf(SaveNewPGRGradeRule)
        Try
            sCommand.Connection = Conn
            Conn.Open()
            For ndx As Integer = 0 To modStructures.udtRuleTable.SizeCount - 1
                sSizes &= "Size_" & modStructures.udtRuleTable.Sizes(ndx)
                If ndx <> modStructures.udtRuleTable.SizeCount - 1 Then
                    sSizes &= ", "
                End If

            Next
            ' Clearing before each insert lets the second command reuse the @Size names with Y
            ' values.
            sCommand.Parameters.Clear()
            sCommand.Parameters.AddWithValue("@Description", sDescription)
            sCommand.Parameters.AddWithValue("@Rules", iRuleNum.ToString)
            For ndx As Integer = 0 To modStructures.udtRuleTable.SizeCount - 1
                sValues &= "@Size" & ndx
                sCommand.Parameters.AddWithValue("@Size" & ndx, txtXCoor(ndx).Text)
                If ndx <> modStructures.udtRuleTable.SizeCount - 1 Then
                    sValues &= ", "
                End If
            Next

            sCommand.CommandText = "INSERT INTO " & udtRuleTable.TableName & "(Description, Rules, XY, " & sSizes & ") VALUES (@Description, @Rules, 'X', " & sValues & ")"
            sCommand.ExecuteNonQuery()

            ' sValues is built by appending, so it must be emptied before the Y list is built.
            sValues = ""
            sCommand.Parameters.Clear()
            sCommand.Parameters.AddWithValue("@Description", sDescription)
            sCommand.Parameters.AddWithValue("@Rules", iRuleNum.ToString)
            For ndx As Integer = 0 To modStructures.udtRuleTable.SizeCount - 1
                sValues &= "@Size" & ndx
                sCommand.Parameters.AddWithValue("@Size" & ndx, txtYCoor(ndx).Text)
                If ndx <> modStructures.udtRuleTable.SizeCount - 1 Then
                    sValues &= ", "
                End If
            Next

            sCommand.CommandText = "INSERT INTO " & udtRuleTable.TableName & "(Description, Rules, XY, " & sSizes & ") VALUES (@Description, @Rules, 'Y', " & sValues & ")"
            sCommand.ExecuteNonQuery()
        Catch ex As Exception
            GeneralError(ThisMethod, ex)
        Finally
            Conn.Close()
            sCommand.Dispose()
        End Try

        ' This runs even after a failed insert, so the combo box shows whatever was actually
        ' stored.
        LoadPGRRuleComboBox()

    End Sub

    ''' <summary>
    ''' Loads the whole table and edits the first X row, then the first Y row, whose Rules equals
    ''' iRuleNum. The command builder derives the UPDATE from the SELECT, which requires the table
    ''' to return a primary key.
    ''' </summary>
    Friend Sub UpdatePGRGradeRule(iRuleNum As Integer)
        Dim nIndex As Integer
        Dim dRec As DataRow
        Dim ndx As Integer
        Dim bHit As Boolean = False

        Dim GR As New DataTable
        Const ThisMethod As String = NameOf(UpdatePGRGradeRule)
        Try
            Dim sSQL As String = "SELECT * FROM " & udtRuleTable.TableName
            Dim da As New SqlCeDataAdapter(sSQL, Conn)
            Dim cb As New SqlCeCommandBuilder(da)
            da.Fill(GR)

            nIndex = 0
            For Each dRec In GR.Rows
                dRec = GR.Rows(nIndex)
                ' A null Rules makes CInt throw, and the Catch abandons the whole update.
                If CInt(dRec("Rules")) = iRuleNum Then
                    If CStr(dRec("XY")) = "X" Then
                        For ndx = 0 To modStructures.udtRuleTable.SizeCount - 1
                            dRec("Size_" & modStructures.udtRuleTable.Sizes(ndx)) = txtXCoor(ndx).Text
                            ' bHit is set only inside the size loop, so with SizeCount 0 the scan
                            ' never stops early.
                            bHit = True
                        Next
                    End If
                End If
                If bHit = True Then
                    Exit For
                End If
                nIndex += 1
            Next
            ' Update sends only modified rows and then accepts them, so the second Update below
            ' writes just the Y row.
            da.Update(GR)

            'update y rule

            nIndex = 0
            ndx = 0
            ' Without this reset, the Y scan would exit after its first row.
            bHit = False
            For Each dRec In GR.Rows
                dRec = GR.Rows(nIndex)
                If CInt(dRec("Rules")) = iRuleNum Then
                    If CStr(dRec("XY")) = "Y" Then
                        For ndx = 0 To modStructures.udtRuleTable.SizeCount - 1
                            dRec("Size_" & modStructures.udtRuleTable.Sizes(ndx)) = txtYCoor(ndx).Text
                            bHit = True
                        Next
                    End If
                End If
                If bHit = True Then
                    Exit For
                End If
                nIndex += 1
            Next
            da.Update(GR)

        Catch ex As Exception
            GeneralError(ThisMethod, ex)
        Finally
            GR.Dispose()
        End Try

    End Sub

End Module
