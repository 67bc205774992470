Imports Universal4.FileIO
Imports Universal4.Database

Public Class MyRegistry

    Public Enum RegistrySection As Byte
        LocalMachine = &H0
        CurrentUser = &H1
    End Enum



    ''' <summary>
    ''' Liest einen Wert aus der Registry.
    ''' </summary>
    ''' <param name="Section">Bereich der auszulesenden Daten</param>
    ''' <param name="Pfad">Pfad, innerhalb der Registry-Section</param>
    ''' <param name="Schlüssel">Informationen, nach denen gesucht werden soll.</param>
    ''' <param name="DefaultValue">Wert, der zurückgegeben werden soll, wenn der Schlüssel nicht gefunden wird oder ein Fehler auftritt.</param>
    Public Shared Function Read(Section As RegistrySection, Pfad As String, Schlüssel As String, Optional ByVal DefaultValue As String = "") As String
        Try
            Dim RegKey As Microsoft.Win32.RegistryKey = Nothing

            ' Assigning to Read sets the return value; every path that reads nothing leaves
            ' DefaultValue in place.
            Read = DefaultValue ' Defaultvalue zurückgeben, falls nicht gefunden

            ' Entsprechende Section öffnen
            Select Case Section
                Case RegistrySection.LocalMachine
                    ' OpenSubKey opens read-only and gives Nothing for a missing path, which falls
                    ' through to DefaultValue below.
                    RegKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(Pfad)
                Case RegistrySection.CurrentUser
                    RegKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(Pfad)
            End Select

            ' Falls nicht gefunden...
            If IsNothing(RegKey) Then
                Read = DefaultValue
            Else
                Try
                    Read = NINS(RegKey.GetValue(Schlüssel, DefaultValue), "", "") ' Versuchen, Wert auszulesen.
                    RegKey.Close()
                Catch ex As Exception
                    ' Errors while reading the value are not logged; only failures outside this
                    ' block reach ERROR.LOG.
                    Read = DefaultValue
                End Try
            End If
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
            Read = DefaultValue
        End Try
    End Function

End Class
