' Stand-in for the FocusedTextBox control library: a TextBox whose properties do what their names say.
Public Class FocusedTextBox
    Inherits System.Windows.Forms.TextBox
    Public Property EnterFocusColor As System.Drawing.Color = System.Drawing.Color.White
    Public Property MandatoryColor As System.Drawing.Color = System.Drawing.Color.White
    Public Property Mandatory As Boolean
    Public Property EnterKey As Boolean
    Public Property SelectAllText As Boolean
    Public Property NumericOnly As Boolean
    Public Property CharacterOnly As Boolean
    Public Property ReplaceApostrophe As Boolean
    Public Property ReplaceChar As Boolean
    Public Property ReplacePeriod As Boolean
    Private cLeaveColor As System.Drawing.Color

    Protected Overrides Sub OnEnter(e As System.EventArgs)
        cLeaveColor = BackColor
        BackColor = EnterFocusColor
        If SelectAllText Then SelectAll()
        MyBase.OnEnter(e)
    End Sub

    Protected Overrides Sub OnLeave(e As System.EventArgs)
        BackColor = If(Mandatory AndAlso Text = "", MandatoryColor, cLeaveColor)
        MyBase.OnLeave(e)
    End Sub

    Protected Overrides Sub OnKeyPress(e As System.Windows.Forms.KeyPressEventArgs)
        Dim c As Char = e.KeyChar
        If Char.IsControl(c) Then
            If EnterKey AndAlso c = ChrW(13) Then
                Me.Parent?.SelectNextControl(Me, True, True, True, True)
                e.Handled = True
            End If
        ElseIf NumericOnly AndAlso Not (Char.IsDigit(c) OrElse c = "."c OrElse c = ","c OrElse c = "-"c) Then
            e.Handled = True
        ElseIf CharacterOnly AndAlso Not Char.IsLetter(c) Then
            e.Handled = True
        ElseIf (ReplaceApostrophe AndAlso c = "'"c) OrElse (ReplacePeriod AndAlso c = "."c AndAlso Not NumericOnly) OrElse (ReplaceChar AndAlso c = """"c) Then
            e.KeyChar = "_"c
        End If
        MyBase.OnKeyPress(e)
    End Sub
End Class
