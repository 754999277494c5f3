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
        If sDataFolder IsNot Nothing Then Return
        sDataFolder = Path.Combine(Path.GetTempPath(), "grading" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Path.Combine(sDataFolder, "Data"))
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data", "Schema.sql"), Path.Combine(sDataFolder, "Data", "Schema.sql"))
        CameoGRD8.modStart.StartSettings(sDataFolder)
        CameoGRD8.modLicense.StartProgram()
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
End Module
