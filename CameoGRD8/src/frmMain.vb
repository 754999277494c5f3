''' <summary>
''' Shows the program title from udtGlobal as the main window's caption.
''' </summary>
Public Class frmMain

    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = udtGlobal.ProgramTitle
    End Sub

End Class
