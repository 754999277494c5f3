Option Strict Off
Option Explicit On
Imports System.IO

Module modLicenseNET

    Friend Function IsConnectionAvailable() As Boolean
        Return System.Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable()
    End Function

    ''' <summary>
    ''' Name of the licence file in the program folder.
    ''' </summary>
    Friend Function GetINIFile() As String
        Return "License.ini"
    End Function

    ''' <summary>
    ''' Reads the licence file (Key=Value lines) into udtGlobal and udtModules, then asks the
    ''' licence server to confirm it.
    ''' </summary>
    Friend Function LoadLicenseRecord() As Boolean
        Try
            For Each sLine As String In File.ReadAllLines(Path.Combine(gsSystemPath, GetINIFile()))
                Dim sPair() As String = sLine.Split("="c)
                If sPair.Length <> 2 Then Continue For
                Select Case sPair(0).Trim
                    Case "LicenseID" : udtGlobal.LicenseID = Val(sPair(1))
                    Case "LicensePW" : udtGlobal.LicensePW = sPair(1).Trim
                    Case "ComputerID" : udtGlobal.ComputerID = Val(sPair(1))
                    Case "GRD" : udtModules.GRD = (sPair(1).Trim = "1")
                End Select
            Next
            Return PLUSCommunicatorNet.LicenseServer.CheckLicense(udtGlobal.LicenseID, udtGlobal.LicensePW, udtGlobal.ComputerID)
        Catch ex As Exception
            GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
            Return False
        End Try
    End Function

End Module
