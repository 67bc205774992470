Public Class Kennwort

    ''' <summary>
    ''' Einfache Funktion zum Entschlüsseln eines Kennwortes.
    ''' Die Entschlüsselung einer Kennwort funktioniert nur, wenn die verschlüsselten Kennworte 
    ''' mit der Function Kennwort.Verschlüsseln() verschlüsselt wurden.
    ''' </summary>
    ''' <param name="Kennwort">Das zu verschlüsselnde Kennwort</param>
    ''' <returns>Das entschlüsselte Kennwort</returns>
    ''' <remarks>
    ''' Die Sicherheit ist sehr gering, die Funktion verhindert jedoch, dass das Kennwort leicht ausgelesen
    ''' werden kann. Des weiteren merkt so sich kein Revisor, dass Passwörter "000" und "00000" gesetzt hat.
    ''' 
    ''' ERSTELLT AM: 22.02.2008
    ''' VERSION:     2.0.0.0
    ''' </remarks>
    Public Shared Function Entschlüsseln(ByVal Kennwort As String) As String
        Dim Inx As Integer = 0
        Dim Asc As Integer = 0
        Dim Rückgabe As String = ""

        Try
            If Kennwort.StartsWith("§") Then
                For Inx = 0 To Kennwort.Length - 1
                    If Inx > 0 Then
                        Asc = Strings.Asc(Kennwort.Substring(Inx, 1))

                        If Asc < 128 Then
                            Asc += 128
                        Else
                            Asc -= 128
                        End If

                        Rückgabe &= Chr(Asc)
                    End If
                Next
            Else
                ' Nicht verschlüsseltes Kennwort => Direkt zurückgeben
                Rückgabe = Kennwort
            End If

            Return Rückgabe
        Catch ex As Exception
            Return "ERROR"
        End Try
    End Function
    ''' <summary>
    ''' Einfache Funktion zum Verschlüsseln eines Kennwortes.
    ''' Die Verschlüsselung kann wiefer mit der Function Kennwort.Entschlüsseln() rückgängig gemacht werden.
    ''' </summary>
    ''' <param name="Kennwort">Das zu verschlüsselnde Kennwort</param>
    ''' <returns>Das verschlüsselte Kennwort</returns>
    ''' <remarks>
    ''' Die Sicherheit ist sehr gering, die Funktion verhindert jedoch, dass das Kennwort leicht ausgelesen
    ''' werden kann. Des weiteren merkt so sich kein Revisor, dass Passwörter "000" und "00000" gesetzt hat.
    ''' 
    ''' ERSTELLT AM: 22.02.2008
    ''' VERSION:     2.0.0.0
    ''' </remarks>
    Public Shared Function Verschlüsseln(ByVal Kennwort As String) As String
        Dim Inx As Integer = 0
        Dim Asc As Integer = 0
        Dim Rückgabe As String = "§"

        Try
            For Inx = 0 To Kennwort.Length - 1
                Asc = Strings.Asc(Kennwort.Substring(Inx, 1))

                If Asc >= 128 Then
                    Asc -= 128
                Else
                    Asc += 128
                End If

                Rückgabe &= Chr(Asc)
            Next

            Return Rückgabe
        Catch ex As Exception
            Return "ERROR"
        End Try
    End Function

End Class
