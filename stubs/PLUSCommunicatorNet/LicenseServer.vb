' Stand-in for the licence server client: it cannot be reached from here, so every licence is refused.
Public Class LicenseServer

    Public Shared Function CheckLicense(ByVal iLicenseID As Integer, ByVal sPassword As String, ByVal iComputerID As Integer) As Boolean
        Return False
    End Function

End Class
