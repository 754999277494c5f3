Option Strict Off
Option Explicit On

Module modSizeRangesDBRecords
    Friend Sub LoadSizeRangeRecord()
    End Sub
    Friend Sub SaveSizeRangeRecord()
    End Sub
    Friend Sub UpdateSizeRangeRecord()
    End Sub
    Friend Sub DeleteSizeRange()
    End Sub
    Friend Function CheckForSizeRangeName() As Boolean
    End Function
    Friend Sub LoadSizeRangesListBox()
    End Sub
    Friend Sub LoadSizeRangesComboBox()
    End Sub
End Module
