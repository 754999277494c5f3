Option Strict Off
Option Explicit On
Imports System.IO

Module modErrorCodes

    ''' <summary>
    ''' Logs the failing procedure and exception to the error log, then tells the user.
    ''' </summary>
    Friend Sub GeneralError(ByVal sProcName As String, ByVal ex As Exception)
        GeneralErrorNoDialog(sProcName, ex)
        CustomBox("An error occurred in " & sProcName & ":" & vbCrLf & ex.Message, eMsgType.eOkayOnly)
    End Sub

    ''' <summary>
    ''' Logs the failing procedure and exception to the error log under gsSystemPath.
    ''' </summary>
    Friend Sub GeneralErrorNoDialog(ByVal sProcName As String, ByVal ex As Exception)
        Try
            File.AppendAllText(Path.Combine(gsSystemPath, "ErrorLog.txt"), Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & sProcName & ": " & ex.ToString() & vbCrLf)
        Catch
        End Try
    End Sub

End Module
