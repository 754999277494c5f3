Option Strict Off
Option Explicit On

Module modCreateMGRTables
    Friend Function CheckForRuleTableName() As Boolean
    End Function
    Friend Sub AddNewMGRTableToMasterTable()
    End Sub
    Friend Sub CopyMGRTable(ByVal sNewTableName As String)
    End Sub
    Friend Sub DeleteMGRRuleTableInMasterTable()
    End Sub
    Friend Sub LoadMGRRuleTablesListBox()
    End Sub
    Friend Sub LoadMGRRuleTablesComboBox()
    End Sub
    Friend Sub LoadMGRRuleTable()
    End Sub
    Friend Sub LoadBaseMeasurementsComboBox()
    End Sub
End Module
