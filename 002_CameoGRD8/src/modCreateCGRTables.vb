Option Strict Off
Option Explicit On

Module modCreateCGRTables
    Friend Sub AddNewCGRTableToMasterTable()
    End Sub
    Friend Sub AddNewCGRRow(ByVal sDescription As String, ByVal sSizes As String, ByVal sRules As String, ByVal sXY As String, ByVal sTemp As String)
    End Sub
    Friend Sub UpdateGradeRuleTable()
    End Sub
    Friend Function CheckForRuleTableNameToCopy(ByVal sTableName As String) As Boolean
    End Function
End Module
