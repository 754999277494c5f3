' Decides at startup whether the program runs in retail or evaluation mode, then opens the main
' and welcome forms. StartProgram loads the license record only when the INI file exists under the
' system path, and passes the outcome to StatusChanged. StatusChanged also treats a zero license
' ID or an empty password as unlicensed.
Imports System.IO
Imports CameoGRD8.modStructures
Imports CameoGRD8.modLicenseNET

Module modLicense

    Private sFileName As String

    Friend Sub StartProgram()
        Try
            gbReleaseMode = True
            gbInternetConnection = IsConnectionAvailable()

            sFileName = gsSystemPath & "\" & GetINIFile()

            Dim rResult As Boolean
            If File.Exists(sFileName) Then
                rResult = LoadLicenseRecord()
            Else
                rResult = False
            End If

            StatusChanged(rResult)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    Public Sub StatusChanged(ByVal result As Boolean)

        If udtGlobal.LicenseID = 0 Or udtGlobal.LicensePW = "" Then
            result = False
        End If

        Try
            gbRetailMode = result

            ' The title gets " - Evaluation" when licensing failed or the GRD module flag is off.
            If Not gbRetailMode Or Not udtModules.GRD Then
                udtGlobal.ProgramTitle = udtGlobal.ProgramTitle & " - Evaluation"
            End If
            frmMain.Show()
            ' gsFormFlag tells ShowForm which form to open next.
            gsFormFlag = "frmWelcome"
            ShowForm()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

End Module
