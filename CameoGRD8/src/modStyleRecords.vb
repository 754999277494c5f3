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
    ''' Copies the columns of Dr into the fields of the same name of a record. The record is held
    ''' as a ValueType: passed on as an Object, Visual Basic would hand SetValue a copy of it. A NULL
    ''' column gives its field the empty value ("", 0, False).
    ''' </summary>
    Friend Function RowToRecord(ByVal Dr As DataRow, ByVal oRecord As Object) As Object
        Dim vRecord As ValueType = oRecord
        For Each fField As Reflection.FieldInfo In vRecord.GetType.GetFields
            If Not Dr.Table.Columns.Contains(fField.Name) Then Continue For
            If DBNull.Value.Equals(Dr(fField.Name)) Then
                fField.SetValue(vRecord, If(fField.FieldType Is GetType(String), "", Activator.CreateInstance(fField.FieldType)))
            Else
                fField.SetValue(vRecord, Convert.ChangeType(Dr(fField.Name), fField.FieldType))
            End If
        Next
        Return vRecord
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

    ''' <summary>
    ''' Loads the dart counts of udtStyle's pieces into udtPatterns' dart arrays, in piece order.
    ''' </summary>
    Friend Sub LoadDartTypesRecord()
        Try
            Dim Dt As DataTable = GetStyleTable("SELECT * FROM Patterns WHERE StyleNum = @StyleNum ORDER BY PieceNum")
            Dim iCount As Integer = Dt.Rows.Count
            With udtPatterns
                ReDim .NumDarts(iCount), .CenterDart(iCount), .NeckDart(iCount), .ShoulderDart(iCount), .ArmscyeDart(iCount)
                ReDim .SideDart(iCount), .AboveWaistDart(iCount), .BelowWaistDart(iCount)
                For i As Integer = 0 To iCount - 1
                    Dim Dr As DataRow = Dt.Rows(i)
                    .NumDarts(i) = GetDartCount(Dr, "NumDarts")
                    .CenterDart(i) = GetDartCount(Dr, "CenterDart")
                    .NeckDart(i) = GetDartCount(Dr, "NeckDart")
                    .ShoulderDart(i) = GetDartCount(Dr, "ShoulderDart")
                    .ArmscyeDart(i) = GetDartCount(Dr, "ArmscyeDart")
                    .SideDart(i) = GetDartCount(Dr, "SideDart")
                    .AboveWaistDart(i) = GetDartCount(Dr, "AboveWaistDart")
                    .BelowWaistDart(i) = GetDartCount(Dr, "BelowWaistDart")
                Next
            End With
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Function GetDartCount(ByVal Dr As DataRow, ByVal sColumn As String) As Integer
        If IsDBNull(Dr(sColumn)) Then Return 0
        Return CInt(Dr(sColumn))
    End Function

    Friend Sub LoadCGRStylesToGrade()
        LoadStylesToGrade("CGRGradeMethod")
    End Sub

    Friend Sub LoadMGRStylesToGrade()
        LoadStylesToGrade("MGRGradeMethod")
    End Sub

    ''' <summary>
    ''' Point grading grades with a CGR table, so it lists the CGR styles.
    ''' </summary>
    Friend Sub LoadPGRStylesToGrade()
        LoadStylesToGrade("CGRGradeMethod")
    End Sub

    ''' <summary>
    ''' Fills frmGradeSetup's style tree with the active styles whose grade method flag sMethodFlag
    ''' is set and that pass udtShow's body type, garment type, season and, in the date-range
    ''' view, its dates. One root node per garment type (Tag ""), one node per style (Tag StyleNum).
    ''' </summary>
    Private Sub LoadStylesToGrade(ByVal sMethodFlag As String)
        Dim Dt As New DataTable
        Try
            Dim sSQL As String = "SELECT * FROM Styles WHERE StyleActive = 1 AND " & sMethodFlag & " = 1 AND BodyType = @BodyType"
            Dim da As New SqlCeDataAdapter("", New SqlCeConnection(gsGradingData))
            da.SelectCommand.Parameters.AddWithValue("@BodyType", udtShow.ShowBodyType)
            If udtShow.ShowGarmentType <> "All" Then
                sSQL = sSQL & " AND sGarmentType = @GarmentType"
                da.SelectCommand.Parameters.AddWithValue("@GarmentType", udtShow.ShowGarmentType)
            End If
            If udtShow.ShowSeason <> "All" Then
                sSQL = sSQL & " AND Season = @Season"
                da.SelectCommand.Parameters.AddWithValue("@Season", udtShow.ShowSeason)
            End If
            If udtShow.ShowView = 1 Then
                sSQL = sSQL & " AND DateCreated >= @ShowFrom AND DateCreated <= @ShowTo"
                da.SelectCommand.Parameters.AddWithValue("@ShowFrom", udtShow.ShowFrom.ToString("yyyy-MM-dd"))
                da.SelectCommand.Parameters.AddWithValue("@ShowTo", udtShow.ShowTo.ToString("yyyy-MM-dd"))
            End If
            da.SelectCommand.CommandText = sSQL & " ORDER BY sGarmentType, StyleNum"
            da.Fill(Dt)

            Dim tvStyles As TreeView = frmGradeSetup.tvStyles
            Dim RootNode As TreeNode = Nothing
            tvStyles.Nodes.Clear()
            For Each Dr As DataRow In Dt.Rows
                Dim sGarmentType As String = If(IsDBNull(Dr("sGarmentType")), "", Dr("sGarmentType"))
                If RootNode Is Nothing OrElse RootNode.Text <> sGarmentType Then
                    RootNode = tvStyles.Nodes.Add(sGarmentType)
                    RootNode.Tag = ""
                End If
                Dim Nodx As TreeNode = RootNode.Nodes.Add(Dr("StyleNum"))
                If Not IsDBNull(Dr("StyleName")) AndAlso Dr("StyleName") <> Dr("StyleNum") Then Nodx.Text = Dr("StyleNum") & " - " & Dr("StyleName")
                Nodx.Tag = Dr("StyleNum")
            Next
            If udtShow.ShowAllStyles Then tvStyles.ExpandAll()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            Dt.Dispose()
        End Try
    End Sub

    Friend Sub LoadShowGarmentTypeCombo()
        LoadShowCombo(frmGradeSetup.cboShowGarment, "sGarmentType")
    End Sub

    Friend Sub LoadShowSeasonCombo()
        LoadShowCombo(frmGradeSetup.cboShowSeason, "Season")
    End Sub

    ''' <summary>
    ''' Fills a show combo with "All" and the values the styles hold in sColumn.
    ''' </summary>
    Private Sub LoadShowCombo(ByVal cboShow As DevExpress.XtraEditors.ComboBoxEdit, ByVal sColumn As String)
        Try
            Dim Dt As DataTable = GetStyleTable("SELECT DISTINCT " & sColumn & " FROM Styles WHERE " & sColumn & " <> '' ORDER BY " & sColumn)
            cboShow.Properties.Items.Clear()
            cboShow.Properties.Items.Add("All")
            For Each Dr As DataRow In Dt.Rows
                cboShow.Properties.Items.Add(Dr(0).ToString)
            Next
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets XCoor/YCoor, the grade offsets of the block points for the size in giSizeCounter:
    ''' each point's place drawn from ClientValues less its place drawn from BaseValues, with the
    ''' body type's block dimensions and the style's garment type deciding the hem length. An
    ''' entity's XData slots 1-3 hold these point numbers; point 0 is the fixed point (the centre
    ''' waist), so an entity without point numbers does not move.
    ''' </summary>
    Friend Sub GetGarmentType()
        Try
            Dim BasePts() As Point2d = GetBlockPoints(True)
            Dim SizePts() As Point2d = GetBlockPoints(False)
            For i As Integer = 0 To 19
                XCoor(i) = SizePts(i).X - BasePts(i).X
                YCoor(i) = SizePts(i).Y - BasePts(i).Y
            Next
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The block points of the base size (bBase) or of the current size, from the centre waist:
    ''' front 1-6, back 7-11, side hip and hem 12-14, crotch 15, sleeve (from the cap top) 16-18.
    ''' </summary>
    Private Function GetBlockPoints(ByVal bBase As Boolean) As Point2d()
        Dim Cf, FWidth, FSlope, ShLth, ChestCir, Underbust, BustDepth, BustApex, Cb, BWidth, BSlope, NeckCir, WaistCir, Outseam As Double
        Dim HipCir, HipDepth, KneeDepth, Crotch, ShWrist, BicepCir, WristCir, FShHt, BShHt, Ff, FSw, FShRise, Depth, CbWaist, CrotchLength As Double
        Dim Pts(19) As Point2d
        Dim dHem As Double

        Select Case udtGlobal.BodyType
            Case 1
                If bBase Then
                    GetMenBaseValues(Cf, FWidth, FSlope, ShLth, ChestCir, Underbust, BustDepth, BustApex, Cb, BWidth, BSlope, NeckCir, WaistCir, Outseam, HipCir, HipDepth, KneeDepth, Crotch, ShWrist, BicepCir, WristCir, FShHt, BShHt, Ff, FSw, FShRise, Depth, CbWaist, CrotchLength)
                Else
                    GetMenClientValues(Cf, FWidth, FSlope, ShLth, ChestCir, Underbust, BustDepth, BustApex, Cb, BWidth, BSlope, NeckCir, WaistCir, Outseam, HipCir, HipDepth, KneeDepth, Crotch, ShWrist, BicepCir, WristCir, FShHt, BShHt, Ff, FSw, FShRise, Depth, CbWaist, CrotchLength)
                End If
            Case 2
                If bBase Then
                    GetChildrenBaseValues(Cf, FWidth, FSlope, ShLth, ChestCir, Underbust, BustDepth, BustApex, Cb, BWidth, BSlope, NeckCir, WaistCir, Outseam, HipCir, HipDepth, KneeDepth, Crotch, ShWrist, BicepCir, WristCir, FShHt, BShHt, Ff, FSw, FShRise, Depth, CbWaist, CrotchLength)
                Else
                    GetChildrenClientValues(Cf, FWidth, FSlope, ShLth, ChestCir, Underbust, BustDepth, BustApex, Cb, BWidth, BSlope, NeckCir, WaistCir, Outseam, HipCir, HipDepth, KneeDepth, Crotch, ShWrist, BicepCir, WristCir, FShHt, BShHt, Ff, FSw, FShRise, Depth, CbWaist, CrotchLength)
                End If
            Case Else
                If bBase Then
                    GetWomenBaseValues(Cf, FWidth, FSlope, ShLth, ChestCir, Underbust, BustDepth, BustApex, Cb, BWidth, BSlope, NeckCir, WaistCir, Outseam, HipCir, HipDepth, KneeDepth, Crotch, ShWrist, BicepCir, WristCir, FShHt, BShHt, Ff, FSw, FShRise, Depth, CbWaist, CrotchLength)
                Else
                    GetWomenClientValues(Cf, FWidth, FSlope, ShLth, ChestCir, Underbust, BustDepth, BustApex, Cb, BWidth, BSlope, NeckCir, WaistCir, Outseam, HipCir, HipDepth, KneeDepth, Crotch, ShWrist, BicepCir, WristCir, FShHt, BShHt, Ff, FSw, FShRise, Depth, CbWaist, CrotchLength)
                End If
        End Select

        '*** The hem is at the hip for tops, the knee for dresses and skirts, the floor for pants ***
        Select Case udtStyle.sGarmentType
            Case "Dress", "Skirt"
                dHem = KneeDepth
            Case "Pants", "Jumpsuit", "Coverall"
                dHem = Outseam
            Case Else
                dHem = HipDepth
        End Select

        Pts(1) = NewPoint(0, Cf)
        Pts(2) = NewPoint(FShRise, Ff)
        Pts(3) = NewPoint(FSw, FShHt)
        Pts(4) = NewPoint(ChestCir / 4, Depth)
        Pts(5) = NewPoint(WaistCir / 4, 0)
        Pts(6) = NewPoint(BustApex / 2, Ff - BustDepth)
        Pts(7) = NewPoint(0, Cb)
        Pts(8) = NewPoint(FShRise, Cb)
        Pts(9) = NewPoint(BWidth / 2, BShHt)
        Pts(10) = NewPoint(ChestCir / 4, Depth)
        Pts(11) = NewPoint(WaistCir / 4, 0)
        Pts(12) = NewPoint(HipCir / 4, -HipDepth)
        Pts(13) = NewPoint(0, -dHem)
        Pts(14) = NewPoint(HipCir / 4, -dHem)
        Pts(15) = NewPoint(-HipCir * 0.125, -Crotch)
        Pts(16) = NewPoint(BicepCir / 2, 0)
        Pts(17) = NewPoint(0, -ShWrist)
        Pts(18) = NewPoint(WristCir / 2, -ShWrist)
        Return Pts
    End Function

    Private Function NewPoint(ByVal X As Double, ByVal Y As Double) As Point2d
        Dim P As Point2d
        P.X = X
        P.Y = Y
        Return P
    End Function

End Module
