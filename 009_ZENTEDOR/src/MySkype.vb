Imports ZENTEDOR.MyRegistry
Imports Universal4.FileIO

Public Class MySkype

    ''' <summary>
    ''' Stored as Byte in declaration order: NeverBeenInstalled 0, Deinstalled 1, up to UnknownError
    ''' 5.
    ''' </summary>
    Public Enum InstallResults As Byte
        NeverBeenInstalled = 0

        Deinstalled

        ''' <summary>
        ''' Admin-Installation (als letzte (und vermutlich einzige) Installation zweifelsfrei zu erkenne)
        ''' </summary>
        AdminInstalled

        ''' <summary>
        ''' Installation vollständig
        ''' </summary>
        InstallationComplete

        ''' <summary>
        ''' Prüfen nötig, ob CurrentUser-Eintrag obsolet
        ''' </summary>
        RegistryError

        ''' <summary>
        ''' Skype vermutlich nicht vorhanden
        ''' </summary>
        UnknownError
    End Enum


    ''' <summary>
    ''' Liefert den aktuellen Installationsstatus. Es ist immer nur die letzte Installation bestimmbar, nicht die erste darauffolgende Deinstallation.
    ''' </summary>
    Public Shared Function Installiert() As InstallResults
        Try
            ' Read falls back to "", so a missing key and a failed read both count as not present.
            Dim LocalMachineRegValue As String = Read(RegistrySection.LocalMachine, "Software\Skype\Phone", "SkypePath")
            Dim CurrentUserRegValue As String = Read(RegistrySection.CurrentUser, "Software\Skype\Phone", "SkypePath")

            ' Machine path empty: never installed if the user path is empty too, otherwise
            ' uninstalled.
            If LocalMachineRegValue = "" Then
                If CurrentUserRegValue = "" Then
                    ' Kann nie Installiert gewesen sein
                    Return InstallResults.NeverBeenInstalled
                Else
                    ' Muss deinstalliert sein
                    Return InstallResults.Deinstalled
                End If
            Else
                ' Machine path set: no user path means admin install, equal paths mean complete,
                ' different paths mean RegistryError.
                If CurrentUserRegValue = "" Then
                    ' Admin-Installation
                    Return InstallResults.AdminInstalled
                ElseIf LocalMachineRegValue = CurrentUserRegValue Then
                    Return InstallResults.InstallationComplete
                Else
                    Return InstallResults.RegistryError
                End If
            End If

        Catch ex As Exception
            WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
            Return InstallResults.UnknownError
        End Try
    End Function

End Class
