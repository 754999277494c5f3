Imports System.IO
Imports System.Windows.Forms
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program once for all tests as its own start does: a fresh data folder with the
''' shipped schema, the licence check (which refuses, so evaluation mode), the main window.
''' </summary>
Friend Module TestSupport
    Friend sDataFolder As String
    Friend sLastMessage As String

    ''' <summary>
    ''' The program's screens (its default form instances).
    ''' </summary>
    Friend ReadOnly Property Screens As CameoGRD8.My.MyProject.MyForms
        Get
            Return CameoGRD8.My.MyProject.Forms
        End Get
    End Property

    Friend Sub StartProgramForTest()
        If sDataFolder IsNot Nothing Then
            ' Every test starts from the welcome screen, as a user does after each screen's Done.
            For Each frm As Form In Screens.frmMain.MdiChildren
                If frm IsNot Screens.frmWelcome Then frm.Dispose()
            Next
            CameoGRD8.modGlobals.gsFormFlag = "frmWelcome"
            CameoGRD8.modStart.ShowForm()
            Return
        End If
        sDataFolder = Path.Combine(Path.GetTempPath(), "grading" & Guid.NewGuid.ToString("N"))
        ' Mono's file dialog starts in the folder it last closed in, kept in this file; the import
        ' test types a full path, which it refuses from its Desktop view.
        File.Delete(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), ".mono", "mwf_config"))
        Directory.CreateDirectory(Path.Combine(sDataFolder, "Data"))
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data", "Schema.sql"), Path.Combine(sDataFolder, "Data", "Schema.sql"))
        CameoGRD8.modStart.StartSettings(sDataFolder)
        CameoGRD8.modLicense.StartProgram()
        tmrWatchdog.Start()
    End Sub

    Private WithEvents tmrWatchdog As New Timer With {.Interval = 5000}
    Private frmSeen As Form

    ''' <summary>
    ''' Closes a dialog that no test answers (an error message, say), so the run fails instead of
    ''' hanging.
    ''' </summary>
    Private Sub tmrWatchdog_Tick(sender As Object, e As EventArgs) Handles tmrWatchdog.Tick
        Dim frmDialog As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal)
        If frmDialog IsNot Nothing AndAlso frmDialog Is frmSeen Then frmDialog.Close()
        frmSeen = frmDialog
    End Sub

    ''' <summary>
    ''' Clicks the button captioned sButton on the next modal dialog and keeps its message in
    ''' sLastMessage.
    ''' </summary>
    Friend Sub AnswerNextDialog(ByVal sButton As String)
        Dim tmr As New Timer With {.Interval = 20}
        AddHandler tmr.Tick, Sub()
                                 For Each frm As Form In Application.OpenForms
                                     Dim btn As Button = frm.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text = sButton)
                                     If frm.Modal AndAlso btn IsNot Nothing Then
                                         tmr.Stop()
                                         sLastMessage = String.Join(" ", frm.Controls.OfType(Of Label).Select(Function(l) l.Text))
                                         btn.PerformClick()
                                         Exit For
                                     End If
                                 Next
                             End Sub
        tmr.Start()
    End Sub

    ''' <summary>
    ''' Runs sSQL on the program's database (tests insert the styles and charts that the
    ''' pattern-design part writes), with oValues as @p0, @p1, ...
    ''' </summary>
    Friend Sub ExecuteSQL(ByVal sSQL As String, ByVal ParamArray oValues() As Object)
        Dim Conn As New System.Data.SqlServerCe.SqlCeConnection(CameoGRD8.modGlobals.gsGradingData)
        Dim Cmd As New System.Data.SqlServerCe.SqlCeCommand(sSQL, Conn)
        For i As Integer = 0 To oValues.Length - 1
            Cmd.Parameters.AddWithValue("@p" & i, oValues(i))
        Next
        Conn.Open()
        Cmd.ExecuteNonQuery()
        Conn.Close()
    End Sub

    ''' <summary>
    ''' The rows sSQL reads from the program's database.
    ''' </summary>
    Friend Function ReadTable(ByVal sSQL As String) As DataTable
        Dim Dt As New DataTable
        Call New System.Data.SqlServerCe.SqlCeDataAdapter(sSQL, New System.Data.SqlServerCe.SqlCeConnection(CameoGRD8.modGlobals.gsGradingData)).Fill(Dt)
        Return Dt
    End Function

    ''' <summary>
    ''' Saves a size range of the current body type through the program's own record code.
    ''' </summary>
    Friend Sub InsertSizeRange(ByVal sName As String, ByVal sBaseSize As String, ByVal ParamArray sSizes() As String)
        With CameoGRD8.modStructures.udtSizeRange
            .SizeRangeName = sName
            .BaseSizeName = sBaseSize
            .SizeCount = sSizes.Length
            .iBaseSize = Array.IndexOf(sSizes, sBaseSize)
            .Sizes = sSizes
            .Colors = sSizes.Select(Function(x, i) Drawing.Color.FromArgb(255, 40 * i, 0, 255 - 40 * i)).ToArray
        End With
        CameoGRD8.modSizeRangesDBRecords.SaveSizeRangeRecord()
    End Sub

    ''' <summary>
    ''' Adds an active style of the current body type with its pieces, as the pattern-design part
    ''' writes it.
    ''' </summary>
    Friend Sub InsertStyle(ByVal sStyleNum As String, ByVal sGarmentType As String, ByVal sSeason As String, ByVal sDateCreated As String, ByVal ParamArray sPieces() As String)
        ExecuteSQL("INSERT INTO Styles (StyleNum, StyleName, sGarmentType, Season, DateCreated, StyleActive, BodyType, CGRGradeMethod, MGRGradeMethod, CGRGradingDone, MGRGradingDone) VALUES (@p0, @p0, @p1, @p2, @p3, 1, @p4, 1, 1, 0, 0)",
                   sStyleNum, sGarmentType, sSeason, sDateCreated, CameoGRD8.modStructures.udtGlobal.BodyType)
        For i As Integer = 0 To sPieces.Length - 1
            ExecuteSQL("INSERT INTO Patterns (StyleNum, PieceNum, PieceName, PieceType, BodySide, NumDarts) VALUES (@p0, @p1, @p2, @p2, 0, 0)", sStyleNum, i, sPieces(i))
        Next
    End Sub

    ''' <summary>
    ''' Adds a CGR rule table (master row and rule table with the zero rule) in the fixed layout:
    ''' ID, Description, Rules, XY and one Size_ column per size.
    ''' </summary>
    Friend Sub InsertCGRTable(ByVal sTableName As String, ByVal sSizeRangeName As String, ByVal iBaseSize As Integer, ByVal iGradeUnits As Integer, ByVal ParamArray sSizes() As String)
        Dim sColumns As String = "TableName, GradeMethod, BodyType, SizeRangeName, BaseSize, iBaseSize, SizeCount, GradeUnits"
        Dim sValues As String = "@p0, 2, @p1, @p2, @p3, @p4, @p5, @p6"
        Dim oValues As New List(Of Object) From {sTableName, CameoGRD8.modStructures.udtGlobal.BodyType, sSizeRangeName, sSizes(iBaseSize), iBaseSize, sSizes.Length, iGradeUnits}
        For i As Integer = 0 To sSizes.Length - 1
            sColumns &= ", Size" & i
            sValues &= ", @p" & oValues.Count
            oValues.Add(sSizes(i))
        Next
        ExecuteSQL("INSERT INTO RuleTables (" & sColumns & ") VALUES (" & sValues & ")", oValues.ToArray)
        ExecuteSQL("CREATE TABLE " & sTableName & " (ID INTEGER PRIMARY KEY, Description TEXT, Rules INTEGER, XY TEXT" & String.Concat(sSizes.Select(Function(x) ", Size_" & x & " FLOAT")) & ")")
        InsertCGRRule(sTableName, 0, "Zero", sSizes.Select(Function(x) 0.0).ToArray, sSizes.Select(Function(x) 0.0).ToArray)
    End Sub

    ''' <summary>
    ''' Adds rule iRule (an X row and a Y row, one value per size in order) to a CGR rule table.
    ''' </summary>
    Friend Sub InsertCGRRule(ByVal sTableName As String, ByVal iRule As Integer, ByVal sDescription As String, ByVal dX() As Double, ByVal dY() As Double)
        For Each sXY As String In {"X", "Y"}
            Dim dValues() As Double = If(sXY = "X", dX, dY)
            Dim oValues As New List(Of Object) From {sDescription, iRule, sXY}
            oValues.AddRange(dValues.Cast(Of Object))
            ExecuteSQL("INSERT INTO " & sTableName & " VALUES (NULL, @p0, @p1, @p2" & String.Concat(dValues.Select(Function(d, i) ", @p" & (i + 3))) & ")", oValues.ToArray)
        Next
    End Sub

    ''' <summary>
    ''' The handles of a drawing's entities, walked with First/Next as the program walks them.
    ''' </summary>
    Friend Function AllHandles(ByVal cad As CADEngine.NET.CADControl) As List(Of Long)
        Dim lHandle As Long
        Dim lHandles As New List(Of Long)
        Dim bOk As Boolean = cad.First(lHandle)
        While bOk
            lHandles.Add(lHandle)
            bOk = cad.Next(lHandle)
        End While
        Return lHandles
    End Function
End Module
