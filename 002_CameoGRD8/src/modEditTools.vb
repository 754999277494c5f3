Option Strict Off
Option Explicit On

Module modEditTools
    Friend Sub CADMouseDown(ByVal X As Double, ByVal Y As Double)
    End Sub
    Friend Sub CADNewMessage()
    End Sub
    Friend Sub CADToolComplete(ByVal CmdID As Long)
    End Sub
    Friend Sub ShowDocker()
    End Sub
    Friend Sub CloseDocker()
    End Sub
    Friend Sub FlipSelected()
    End Sub
    Friend Sub KillTempFiles()
    End Sub
    Friend Sub LoadEditControlArrays()
    End Sub
    Friend Sub LoadEditSuperToolTips()
    End Sub
End Module
