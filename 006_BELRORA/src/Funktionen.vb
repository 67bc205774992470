Public Class Funktionen

    ''' <summary>
    ''' Liefert von einer Kommandozeile den ersten Parameter
    ''' C:\MeinProgramm.exe/Parameter1/Parameter2
    ''' => C:\MeinProgramm.exe
    ''' </summary>
    ''' <param name="Kommandozeile">Kommandozeile</param>
    ''' <returns>Kommandozeilenparameter</returns>
    ''' <remarks>
    ''' ERSTELLT AM: 10.11.2005
    ''' VERSION:     3.0.0.0
    ''' </remarks>
    Public Shared Function GebeKommandozeilenParameter(ByVal Kommandozeile As String) As String
        Dim Daten() As String

        Try
            Daten = Kommandozeile.Split("/")
            Return Daten(0).Replace("""", "").Trim
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Liefert von einer Kommandozeile den ersten Parameter
    ''' C:\MeinProgramm.exe/Parameter=XX
    ''' => XX
    ''' </summary>
    ''' <param name="Kommandozeile">Kommandozeile</param>
    ''' <returns>Kommandozeilenparameter</returns>
    ''' <remarks>
    ''' ERSTELLT AM: 10.11.2005
    ''' VERSION:     3.0.0.0
    ''' </remarks>
    Public Shared Function GebeKommandozeilenParameter(ByVal Kommandozeile As String, ByVal Parameter As String) As String
        Dim Inx As Integer = 0
        Dim Ermittelt As String = ""
        Dim Daten() As String

        Try
            Daten = Kommandozeile.Split("/")
            For Inx = 0 To Daten.Length - 1
                If Daten(Inx).ToUpper.Trim.StartsWith(Parameter.ToUpper & "=") Then
                    Ermittelt = Daten(Inx).Remove(0, Daten(Inx).IndexOf("=") + 1).Trim
                    Exit For
                End If
            Next

            Return Ermittelt
        Catch ex As Exception
            Return ""
        End Try
    End Function
End Class
