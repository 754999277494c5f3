''' <summary>
''' Prompts for a table name and returns it through the shared global gsInputBox, which is left
''' empty unless a checked, non-empty name is confirmed. The caller sets gsInputBoxLabel before
''' showing the form, and reads gsInputBox after the form closes.
''' </summary>
Public Class frmInput
    Dim bIsLoading As Boolean = False
    Dim sMsg As String = ""
    Dim iResponse As Integer = 0
    Dim sInputText As String = ""

    Private Sub frmInput_Load(ByVal eventsender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        bIsLoading = True
        ' Clearing the global on load stops a name from an earlier prompt from being read as this
        ' prompt's answer.
        gsInputBox = ""
        LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
        lblName.Text = gsInputBoxLabel
        bIsLoading = False
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Dispose()
        gsInputBox = ""
    End Sub

    Private Sub btnSelect_Click(sender As Object, e As EventArgs) Handles btnSelect.Click
        ' The character check and the first-letter check run in order, and both show the same rule
        ' text.
        If CheckForInvalidText(txtInput.Text) = True Then
            sMsg = "Table names can contain only letters, numbers, and underscores and must start with a letter."
            iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
        ElseIf CheckFirstLetterInTableName(txtInput.Text) = True Then
            sMsg = "Table names can contain only letters, numbers, and underscores and must start with a letter."
            iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
        ElseIf txtInput.Text <> "" Then
            gsInputBox = txtInput.Text
            Me.Dispose()
        Else
            sMsg = "Please enter a table name."
            iResponse = CustomBox(sMsg, eMsgType.eOkayOnly)
        End If
    End Sub

End Class
