Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Data.SqlServerCe

''' <summary>
''' Style, pattern piece and company records. The pattern-design part writes them; this program
''' reads them and marks a style's grading done.
''' </summary>
Module modStyleRecords

    ''' <summary>
    ''' Fills a table with the rows sSQL selects; @StyleNum is udtStyle.StyleNum.
    ''' </summary>
    Friend Function GetStyleTable(ByVal sSQL As String) As DataTable
        Dim Dt As New DataTable
        Dim da As New SqlCeDataAdapter(sSQL, New SqlCeConnection(gsGradingData))
        da.SelectCommand.Parameters.AddWithValue("@StyleNum", If(udtStyle.StyleNum, ""))
        da.Fill(Dt)
        Return Dt
    End Function

    ''' <summary>
    ''' Copies the columns of Dr into the fields of the same name of a record. The record is passed
    ''' as ValueType so that its one box is filled (Visual Basic copies a boxed structure passed on
    ''' as Object).
    ''' </summary>
    Friend Function RowToRecord(ByVal Dr As DataRow, ByVal oRecord As ValueType) As Object
        For Each fField As Reflection.FieldInfo In oRecord.GetType.GetFields
            If Dr.Table.Columns.Contains(fField.Name) AndAlso Not DBNull.Value.Equals(Dr(fField.Name)) Then
                fField.SetValue(oRecord, Convert.ChangeType(Dr(fField.Name), fField.FieldType))
            End If
        Next
        Return oRecord
    End Function

    ''' <summary>
    ''' Loads the style udtStyle.StyleNum names into udtStyle.
    ''' </summary>
    Friend Sub LoadStyleRecord()
        Try
            Dim Dt As DataTable = GetStyleTable("SELECT * FROM Styles WHERE StyleNum = @StyleNum")
            If Dt.Rows.Count > 0 Then
                udtStyle = RowToRecord(Dt.Rows(0), udtStyle)
                udtPatterns.TagsDone = If(IsDBNull(Dt.Rows(0)("TagsDone")), 0, Dt.Rows(0)("TagsDone"))
                udtPatterns.RulesDone = If(IsDBNull(Dt.Rows(0)("RulesDone")), 0, Dt.Rows(0)("RulesDone"))
            End If
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the pieces of udtStyle into udtPatterns, one array entry per piece in piece order.
    ''' </summary>
    Friend Sub LoadPatternRecord()
        Try
            Dim Dt As DataTable = GetStyleTable("SELECT * FROM Patterns WHERE StyleNum = @StyleNum ORDER BY PieceNum")
            With udtPatterns
                .NumPieces = Dt.Rows.Count
                ReDim .PieceNames(.NumPieces), .PieceTypes(.NumPieces), .BodySide(.NumPieces)
                For i As Integer = 0 To .NumPieces - 1
                    .PieceNames(i) = Dt.Rows(i)("PieceName")
                    .PieceTypes(i) = If(IsDBNull(Dt.Rows(i)("PieceType")), "", Dt.Rows(i)("PieceType"))
                    .BodySide(i) = If(IsDBNull(Dt.Rows(i)("BodySide")), 0, Dt.Rows(i)("BodySide"))
                Next
            End With
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes udtStyle's CGR and MGR grading-done flags.
    ''' </summary>
    Friend Sub UpdateStyleGradingDone()
        Dim Conn As New SqlCeConnection(gsGradingData)
        Try
            Dim Cmd As New SqlCeCommand("UPDATE Styles SET CGRGradingDone = @CGR, MGRGradingDone = @MGR WHERE StyleNum = @StyleNum", Conn)
            Cmd.Parameters.AddWithValue("@CGR", udtStyle.CGRGradingDone)
            Cmd.Parameters.AddWithValue("@MGR", udtStyle.MGRGradingDone)
            Cmd.Parameters.AddWithValue("@StyleNum", If(udtStyle.StyleNum, ""))
            Conn.Open()
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            Conn.Close()
        End Try
    End Sub

    Friend Sub LoadCompanyInfo()
        Try
            Dim Dt As DataTable = GetStyleTable("SELECT * FROM CompanyInfo")
            If Dt.Rows.Count > 0 Then udtCompany = RowToRecord(Dt.Rows(0), udtCompany)
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Points gsFilePath at the drawing folder of udtGlobal.PatternType: the base patterns
    ''' (1) or the graded nests (4).
    ''' </summary>
    Friend Sub GetPatternFilePath()
        Try
            If udtGlobal.PatternType = 4 Then
                gsFilePath = gsSystemPath & "\Styles\Graded\"
            Else
                gsFilePath = gsSystemPath & "\Styles\Patterns\"
            End If
            gsFileExt = ".las"
            Directory.CreateDirectory(gsFilePath)
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Friend Sub LoadDartTypesRecord()
    End Sub
    Friend Sub LoadCGRStylesToGrade()
    End Sub
    Friend Sub LoadMGRStylesToGrade()
    End Sub
    Friend Sub LoadPGRStylesToGrade()
    End Sub
    Friend Sub LoadShowGarmentTypeCombo()
    End Sub
    Friend Sub LoadShowSeasonCombo()
    End Sub
    Friend Sub GetGarmentType()
    End Sub

End Module
