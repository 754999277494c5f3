' Imports a text grade-rule file into the shared udtASTMTable, udtRuleTable and udtSizeRange
' structures, then puts those values on the table setup form and registers the table.
' ImportGradeRuleTable reads header lines in a fixed order and splits the size list with the
' separator that GetSeparator picks. It saves the size range when its name is new, fills the form
' through LoadRuleTableSetupForm and calls AddTable. It then hands the same path to GetGradeRules,
' which reopens the file and scans it for lines containing DELTA. Each header value is taken by
' its position in the file, not by its label, so the line order matters.
Imports CameoGRD8.modStructures
Imports CameoGRD8.modGlobals
Imports CameoGRD8.modErrorCodes
Imports CameoGRD8.modRuleTablesCGRDBRecords
Imports CameoGRD8.modSizeRangesDBRecords
Imports CameoGRD8.modCreateCGRTables
Imports CameoGRD8.modUtilities
Imports CameoGRD8.modControlArrays

Module modImportRuleTables

    ''' <summary>
    ''' Shared by AddTable's confirmation prompt: the message text and the dialog result.
    ''' </summary>
    Private sMsg As String = ""
    Private iResponse As Integer = 0

    Friend Sub ImportGradeRuleTable(ByVal sFileName As String)

        Try

            ' Header lines are read in this sequence: version, author, creation date, creation
            ' time, units, grade units (only when units are not METRIC), table name, base size
            ' name, size count and size list.
            Using clsStreamReader As New IO.StreamReader(sFileName)
                Dim sRecord As String = ""
                sRecord = clsStreamReader.ReadLine()

                Dim iStart As Integer
                Dim iLength As Integer

                ' The value is everything from two characters past the first colon. For "Units:
                ' METRIC" the colon is at 6, the length is 13-6+2=9, and Mid(s, 8, 9) returns
                ' "METRIC" because Mid stops at the end of the line. A line without a colon leaves
                ' the field at its previous value.
                iStart = InStr(1, sRecord, ":", CompareMethod.Text)
                If iStart > 0 Then
                    iLength = Len(sRecord) - iStart + 2
                    udtASTMTable.version = Mid(sRecord, iStart + 2, iLength)
                End If

                sRecord = clsStreamReader.ReadLine()
                iStart = InStr(1, sRecord, ":", CompareMethod.Text)
                If iStart > 0 Then
                    iLength = Len(sRecord) - iStart + 2
                    udtASTMTable.Author = Mid(sRecord, iStart + 2, iLength)
                End If

                sRecord = clsStreamReader.ReadLine()
                iStart = InStr(1, sRecord, ":", CompareMethod.Text)
                If iStart > 0 Then
                    iLength = Len(sRecord) - iStart + 2
                    udtASTMTable.CreationDate = Mid(sRecord, iStart + 2, iLength)
                End If

                sRecord = clsStreamReader.ReadLine()
                iStart = InStr(1, sRecord, ":", CompareMethod.Text)
                If iStart > 0 Then
                    iLength = Len(sRecord) - iStart + 2
                    udtASTMTable.CreationTime = Mid(sRecord, iStart + 2, iLength)
                End If

                sRecord = clsStreamReader.ReadLine()
                iStart = InStr(1, sRecord, ":", CompareMethod.Text)
                If iStart > 0 Then
                    iLength = Len(sRecord) - iStart + 2
                    udtASTMTable.Units = Mid(sRecord, iStart + 2, iLength)
                End If

                ' A METRIC file has no grade-units line, so the next line read is the table name.
                If udtASTMTable.Units <> "METRIC" Then
                    sRecord = clsStreamReader.ReadLine()
                    iStart = InStr(1, sRecord, ":", CompareMethod.Text)
                    If iStart > 0 Then
                        iLength = Len(sRecord) - iStart + 2
                        ' CInt throws on a non-numeric value, and that exception lands in the
                        ' Catch below.
                        udtRuleTable.GradeUnits = CInt(Mid(sRecord, iStart + 2, iLength))
                    End If
                End If


                sRecord = clsStreamReader.ReadLine()
                iStart = InStr(1, sRecord, ":", CompareMethod.Text)
                If iStart > 0 Then
                    iLength = Len(sRecord) - iStart + 2
                    udtRuleTable.TableName = Mid(sRecord, iStart + 2, iLength)
                End If


                sRecord = clsStreamReader.ReadLine()
                iStart = InStr(1, sRecord, ":", CompareMethod.Text)
                If iStart > 0 Then
                    iLength = Len(sRecord) - iStart + 2
                    udtRuleTable.BaseSizeName = Mid(sRecord, iStart + 2, iLength)
                    ' Copied so that the rule table and the size range name the same base size.
                    udtSizeRange.BaseSizeName = udtRuleTable.BaseSizeName
                End If

                sRecord = clsStreamReader.ReadLine()
                iStart = InStr(1, sRecord, ":", CompareMethod.Text)
                If iStart > 0 Then
                    iLength = Len(sRecord) - iStart + 2
                    udtRuleTable.SizeCount = CInt(Mid(sRecord, iStart + 2, iLength))
                End If
                ' This assignment sits outside the If, so a count line without a colon still
                ' copies whatever udtRuleTable.SizeCount already held.
                udtSizeRange.SizeCount = udtRuleTable.SizeCount

                sRecord = clsStreamReader.ReadLine()
                iStart = InStr(1, sRecord, ":", CompareMethod.Text)
                If iStart > 0 Then
                    iLength = Len(sRecord) - iStart + 2
                    udtASTMTable.SizeList = Mid(sRecord, iStart + 2, iLength)
                End If

                ' ReDim with an upper bound of SizeCount gives SizeCount+1 slots, but only indexes
                ' 0 to SizeCount-1 are filled below.
                ReDim udtRuleTable.Sizes(udtRuleTable.SizeCount)
                ReDim udtSizeRange.Sizes(udtSizeRange.SizeCount)
                ReDim udtSizeRange.Colors(udtSizeRange.SizeCount)

                Dim iStartPos As Integer = 0
                Dim iEndPos As Integer = 0
                Dim sSearchString As String = ""
                Dim sSeparator As String = ""


                Dim sSizeName As String = ""

                ' A separator is appended so the last size also ends with one. For "6,8,10" the
                ' search string is "6,8,10," and the loop yields "6" (positions 1 to 2), "8" (3 to
                ' 4) and "10" (5 to 7).
                sSeparator = GetSeparator(udtASTMTable.SizeList)
                sSearchString = udtASTMTable.SizeList & sSeparator
                sSearchString = LTrim(sSearchString)
                Dim i As Integer
                For i = 0 To udtRuleTable.SizeCount - 1

                    ' iStartPos is 0 only on the first pass; each later token begins one past the
                    ' previous separator.
                    If iStartPos = 0 Then
                        iStartPos = 1
                    Else
                        iStartPos = iEndPos + 1
                    End If
                    iEndPos = InStr(iStartPos, sSearchString, sSeparator, CompareMethod.Binary)
                    sSizeName = Mid(sSearchString, iStartPos, iEndPos - iStartPos)
                    udtRuleTable.Sizes(i) = sSizeName
                    udtSizeRange.Sizes(i) = sSizeName
                    udtSizeRange.Colors(i) = Color.Black
                    ' If the base size name matches no size, iBaseSize keeps its previous value.
                    If udtRuleTable.Sizes(i) = udtRuleTable.BaseSizeName Then
                        udtRuleTable.iBaseSize = i
                        udtSizeRange.iBaseSize = udtRuleTable.iBaseSize
                    End If
                Next
                ' The range is named from the first and last sizes, for example "ASTM Import
                ' 6-10". It is saved only when CheckForSizeRangeName reports no existing range
                ' with that name.
                udtRuleTable.SizeRangeName = "ASTM Import " & udtRuleTable.Sizes(0) & "-" & udtRuleTable.Sizes(udtRuleTable.SizeCount - 1)
                udtSizeRange.SizeRangeName = udtRuleTable.SizeRangeName
                If Not CheckForSizeRangeName() Then
                    SaveSizeRangeRecord()
                End If
                ' The form is filled before AddTable, so the imported name and sizes are already
                ' visible when the user may be prompted.
                LoadRuleTableSetupForm()

                AddTable()
                ' GetGradeRules opens its own reader on the same path while this reader is still
                ' open.
                GetGradeRules(sFileName)
                clsStreamReader.Close()
            End Using
        Catch ex As Exception
            ' Any parsing or saving failure is reported through GeneralError under this method's
            ' name, and nothing is rethrown.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub


    Friend Sub LoadRuleTableSetupForm()

        frmCreateCGRTable.txtTableName.Text = udtRuleTable.TableName
        ' A fraction option is set only for ENGLISH units with grade units of 16, 32 or 64; any
        ' other value leaves the options as they were.
        If udtASTMTable.Units = "ENGLISH" Then
            Select Case udtRuleTable.GradeUnits
                Case 16
                    frmCreateCGRTable.optFraction0.Checked = True
                Case 32
                    frmCreateCGRTable.optFraction1.Checked = True
                Case 64
                    frmCreateCGRTable.optFraction2.Checked = True
            End Select
        End If
        frmCreateCGRTable.cboSizeRange.Text = udtSizeRange.SizeRangeName
        frmCreateCGRTable.lblBaseSize.Text = udtRuleTable.BaseSizeName

        Dim i As Integer
        ' Writes into the txtSize control array, which must hold at least SizeCount entries.
        For i = 0 To udtRuleTable.SizeCount - 1
            txtSize(i).Text = udtRuleTable.Sizes(i).ToString
        Next

        ' The type and template choices are disabled while the imported table is shown.
        frmCreateCGRTable.cboTableType.Enabled = False
        frmCreateCGRTable.optTemplate1.Enabled = False

    End Sub

    ''' <summary>
    ''' Reads the file from the start, including the header lines. For each line containing DELTA
    ''' (case-insensitive), it walks the separator positions across SizeCount+1 fields. The
    ''' positions are reset after each such line so the next one starts at column 1.
    ''' </summary>
    Friend Sub GetGradeRules(ByVal sFileName As String)

        Dim i As Integer
        Dim sSeparator As String
        Dim sRecord As String

        Dim iStartPos As Integer = 0
        Dim iEndPos As Integer = 0
        Dim iLocation As Integer


        Dim clsStreamReader As New IO.StreamReader(sFileName)
        ' ReadLine returns Nothing at end of file, and that final pass is skipped by the <> ""
        ' test because VB compares Nothing as equal to an empty string.
        Do
            sRecord = clsStreamReader.ReadLine()
            If sRecord <> "" Then
                iLocation = InStr(1, sRecord, "DELTA", CompareMethod.Text)
                sSeparator = GetSeparator(sRecord)
                If iLocation > 0 Then
                    For i = 0 To udtRuleTable.SizeCount
                        If iStartPos = 0 Then
                            iStartPos = 1
                        Else
                            iStartPos = iEndPos + 1
                        End If
                        iEndPos = InStr(iStartPos, sRecord, sSeparator, CompareMethod.Binary)
                        If sRecord <> "" Then
                        End If
                    Next i
                    iStartPos = 0
                    iEndPos = 0
                End If
            End If
        Loop While sRecord IsNot Nothing
        clsStreamReader.Close()

    End Sub

    ''' <summary>
    ''' Marks the table as a CGR table with an empty type, then looks up udtRuleTable.TableName in
    ''' the master list. A new table is added and the list box reloaded only when no table of that
    ''' name exists. When the name exists, the user is asked, and a response of 1 returns at once.
    ''' </summary>
    Private Sub AddTable()

        Dim bFound As Boolean = False
        Try
            udtRuleTable.TableType = ""
            udtRuleTable.GradeMethod = enGradeMethod.CGR
            If modCreateMGRTables.CheckForRuleTableName() Then
                bFound = True
                sMsg = "Add Grade Rule Table " & udtRuleTable.TableName & "?"
                iResponse = CustomBox(sMsg, eMsgType.eYesNo)
                If iResponse = 1 Then Return
            End If

            If bFound = False Then
                udtRuleTable.Notes = " "
                AddNewCGRTableToMasterTable()
                LoadCGRRuleTablesListBox()

            End If


        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Tries comma, space, tab, line feed, then carriage return plus line feed, and returns the
    ''' first of these found anywhere in the string. It returns an empty string when none appears. A
    ''' comma wins wherever it is, so "6, 8, 10" yields ",".
    ''' </summary>
    Function GetSeparator(ByVal sSearchString As String) As String
        '****************************************************
        'Purpose: This only gets the first separator
        'Inputs: sSearchString
        'Outputs: sSeparator
        'Assumptions: Only one type of separator in the string
        '****************************************************
        Dim sSeparator As String = ""
        Dim iLocation As Integer
        Dim iStart As Integer = 1

        iLocation = InStr(iStart, sSearchString, ",", CompareMethod.Binary)
        If iLocation > 0 Then
            sSeparator = ","
        Else
            iLocation = InStr(iStart, sSearchString, " ", CompareMethod.Binary)
            If iLocation > 0 Then
                sSeparator = " "
            Else
                iLocation = InStr(iStart, sSearchString, vbTab, CompareMethod.Binary)
                If iLocation > 0 Then
                    sSeparator = vbTab
                Else
                    iLocation = InStr(iStart, sSearchString, vbLf, CompareMethod.Binary)
                    If iLocation > 0 Then
                        sSeparator = vbLf
                    Else
                        iLocation = InStr(iStart, sSearchString, vbCrLf, CompareMethod.Binary)
                        If iLocation > 0 Then
                            sSeparator = vbCrLf
                        Else

                        End If
                    End If
                End If
            End If
        End If

        Return sSeparator

    End Function

End Module
