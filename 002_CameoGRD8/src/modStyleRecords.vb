Option Strict Off
Option Explicit On

Module modStyleRecords
    Friend Sub LoadStyleRecord()
    End Sub
    Friend Sub LoadPatternRecord()
    End Sub
    Friend Sub LoadDartTypesRecord()
    End Sub
    Friend Sub LoadCGRStylesToGrade()
    End Sub
    Friend Sub LoadMGRStylesToGrade()
    End Sub
    Friend Sub LoadPGRStylesToGrade()
    End Sub
    Friend Sub LoadShowGarmentTypeCombo()
    End Sub
    Friend Sub LoadShowSeasonCombo()
    End Sub
    Friend Sub UpdateStyleGradingDone()
    End Sub
    Friend Sub LoadCompanyInfo()
    End Sub
    Friend Sub GetGarmentType()
    End Sub
    Friend Sub GetPatternFilePath()
    End Sub
End Module
