Option Strict Off
Option Explicit On

Module modUtilities

    ''' <summary>
    ''' Shows a message with the buttons of iStyle and returns the answer: 1 OK only (OK = 1),
    ''' 2 Yes/No (Yes = 2, No = 1), 3 Yes/No/Cancel (Yes = 2, No = 1, Cancel = 3),
    ''' gOKCancel OK/Cancel (OK = 1, Cancel = gCancel).
    ''' </summary>
    Friend Function CustomBox(ByVal sMsg As String, ByVal iStyle As Integer) As Integer
        Dim sButtons() As String
        Dim iCodes() As Integer
        Select Case iStyle
            Case 2
                sButtons = {"Yes", "No"} : iCodes = {2, 1}
            Case 3
                sButtons = {"Yes", "No", "Cancel"} : iCodes = {2, 1, 3}
            Case gOKCancel
                sButtons = {"OK", "Cancel"} : iCodes = {1, gCancel}
            Case Else
                sButtons = {"OK"} : iCodes = {1}
        End Select

        Dim iResult As Integer = iCodes(iCodes.Length - 1)
        Using frmBox As New DevExpress.XtraEditors.XtraForm
            frmBox.Text = udtGlobal.ProgramTitle
            frmBox.FormBorderStyle = FormBorderStyle.FixedDialog
            frmBox.StartPosition = FormStartPosition.CenterScreen
            frmBox.MinimizeBox = False
            frmBox.MaximizeBox = False
            ' The box grows with the message, so every line of it shows.
            Dim lblMsg As New Label With {.Text = sMsg, .Location = New Point(12, 12), .Font = New Font("Verdana", 10.0!)}
            lblMsg.Size = New Size(396, Math.Max(100, MessageHeight(sMsg, lblMsg.Font, 396)))
            frmBox.ClientSize = New Size(420, lblMsg.Bottom + 58)
            frmBox.Controls.Add(lblMsg)
            For i As Integer = 0 To sButtons.Length - 1
                Dim iCode As Integer = iCodes(i)
                Dim btn As New DevExpress.XtraEditors.SimpleButton With {.Text = sButtons(i), .Size = New Size(90, 32), .Location = New Point(420 - (sButtons.Length - i) * 100, lblMsg.Bottom + 12)}
                AddHandler btn.Click, Sub()
                                          iResult = iCode
                                          frmBox.Close()
                                      End Sub
                frmBox.Controls.Add(btn)
                If i = 0 Then frmBox.AcceptButton = btn
            Next
            frmBox.ShowDialog()
        End Using
        Return iResult
    End Function

    ''' <summary>
    ''' Shows a message that closes itself after iMilliseconds.
    ''' </summary>
    Friend Sub TimedDialog(ByVal sMsg As String, ByVal iMilliseconds As Integer)
        Using frmBox As New DevExpress.XtraEditors.XtraForm, tmrClose As New Timer With {.Interval = iMilliseconds}
            frmBox.Text = udtGlobal.ProgramTitle
            frmBox.FormBorderStyle = FormBorderStyle.FixedDialog
            frmBox.StartPosition = FormStartPosition.CenterScreen
            Dim lblMsg As New Label With {.Text = sMsg, .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter, .Font = New Font("Verdana", 10.0!)}
            frmBox.ClientSize = New Size(420, Math.Max(100, MessageHeight(sMsg, lblMsg.Font, 396) + 24))
            frmBox.Controls.Add(lblMsg)
            AddHandler tmrClose.Tick, Sub() frmBox.Close()
            tmrClose.Start()
            frmBox.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' The height sMsg takes in fntMsg, wrapped to iWidth.
    ''' </summary>
    Private Function MessageHeight(ByVal sMsg As String, ByVal fntMsg As Font, ByVal iWidth As Integer) As Integer
        Return TextRenderer.MeasureText(sMsg, fntMsg, New Size(iWidth, 0), TextFormatFlags.WordBreak).Height
    End Function

    ''' <summary>
    ''' Replaces every space in sText with sReplacement.
    ''' </summary>
    Friend Function ReplaceSpace(ByVal sText As String, ByVal sReplacement As String) As String
        Return sText.Replace(" ", sReplacement)
    End Function

    ''' <summary>
    ''' True when the text holds anything but letters, digits and underscores.
    ''' </summary>
    Friend Function CheckForInvalidText(ByVal sText As String) As Boolean
        For Each c As Char In sText
            If Not (Char.IsLetterOrDigit(c) OrElse c = "_"c) Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' True when the first character is not a letter.
    ''' </summary>
    Friend Function CheckFirstLetterInTableName(ByVal sText As String) As Boolean
        Return sText.Length > 0 AndAlso Not Char.IsLetter(sText(0))
    End Function

End Module
