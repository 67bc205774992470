''' <summary>
''' Reports whether the product is licensed by calling the Test export of IS2008.DLL; a missing
''' entry point or any other exception counts as unlicensed.
''' </summary>
Public Class LicenseIS2008
    Friend Declare Auto Function IS2008 Lib "IS2008.DLL" Alias "Test" () As Boolean

    Public Shared Function IsLicensed() As Boolean
        Try
            IsLicensed = IS2008()
        Catch ex As EntryPointNotFoundException
            IsLicensed = False

        Catch ex As Exception
            IsLicensed = False

        End Try
    End Function
End Class
