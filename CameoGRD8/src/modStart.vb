Option Strict Off
Option Explicit On
Imports System.IO

Module modStart

    ''' <summary>
    ''' StartSettings must run first because it sets gsSystemPath and gsGradingData, which the
    ''' licence and database code read; Application.Run then keeps the program alive until frmMain
    ''' closes.
    ''' </summary>
    Friend Sub Main()
        Application.EnableVisualStyles()
        StartSettings(Application.StartupPath)
        StartProgram()
        Application.Run(frmMain)
    End Sub

    ''' <summary>
    ''' Sets the data folder, the connection string and the default settings, and creates the
    ''' database from the shipped schema when the file is missing.
    ''' </summary>
    Friend Sub StartSettings(ByVal sSystemPath As String)
        Try
            gsSystemPath = sSystemPath
            Dim sDataFile As String = Path.Combine(gsSystemPath, "Data", "Grading.db")
            gsGradingData = "Data Source=" & sDataFile
            With udtGlobal
                .ProgramTitle = "Grading"
                .SkinName = "Office 2019 Colorful"
                .iUnits = 0
                .dUnits = 1
                .sUnits = "Inches"
                .sUnitsAbr = "in"
                .RoundUnits = 3
                .BodyType = 0
            End With
            ' A culture that writes one and a half as 1,5 sets this True; it is read once here at
            ' start.
            gbCommaSep = (Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator = ",")
            KillTempFiles()
            ' The database is built only when Grading.db is missing; an existing file is opened as
            ' it is, without comparing it to Schema.sql.
            If Not File.Exists(sDataFile) Then
                Directory.CreateDirectory(Path.GetDirectoryName(sDataFile))
                Dim Conn As New System.Data.SqlServerCe.SqlCeConnection(gsGradingData)
                Conn.Open()
                ' Each semicolon-separated piece of Schema.sql runs as its own command; the Trim
                ' test skips the empty piece after the final semicolon and any blank pieces
                ' between statements.
                For Each sSQL As String In File.ReadAllText(Path.Combine(gsSystemPath, "Data", "Schema.sql")).Split(";"c)
                    If sSQL.Trim <> "" Then Call New System.Data.SqlServerCe.SqlCeCommand(sSQL, Conn).ExecuteNonQuery()
                Next
                Conn.Close()
            End If
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the screen that gsFormFlag names as a child of the main window.
    ''' </summary>
    Friend Sub ShowForm()
        Try
            ' CallByName reads the My.Forms property whose name is gsFormFlag, so "frmGradeSetup"
            ' returns that form's default instance; a name with no matching form throws and
            ' reaches GeneralError.
            Dim frmScreen As Form = CallByName(My.Forms, gsFormFlag, CallType.Get)
            frmScreen.MdiParent = frmMain
            frmScreen.WindowState = FormWindowState.Maximized
            frmScreen.Show()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

End Module
