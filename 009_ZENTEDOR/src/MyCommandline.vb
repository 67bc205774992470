Imports Universal4.FileIO

Public Class MyCommandline
    ''' <summary>
    ''' Übergibt den Wert eines Parameters aus der Commandline (z.B. myProgam.exe /INPUTFILE=Datei.txt).
    ''' </summary>
    ''' <param name="Parameter">Name des Parameters, nach dem gesucht werden soll. Statt "/INPUTFILE=Datei.txt" z.B. "/INPUTFILE"</param>
    ''' <returns>Inhalt des Parameters, nach dem gesucht wurde.</returns>
    Public Shared Function GetValue(Parameter As String, Optional ByVal ReturnValueIfNotFound As String = "NotFound", Optional ReturnValueIfError As String = "ERROR") As String
        Try
            ' Alle Übergabeparamter aus der Commanline holen
            Dim Parameters() As String = Environment.GetCommandLineArgs

            For i = 0 To Parameters.Length - 1
                ' Matching ignores case, and the parameter may be given with or without a leading
                ' slash, so "INPUTFILE" and "/inputfile" both find /INPUTFILE=.
                If Parameters(i).Trim.ToUpper.StartsWith("/" & Parameter.Replace("/", "").ToUpper & "=") Then
                    ' The value comes back trimmed and upper-cased: /INPUTFILE=Datei.txt yields
                    ' DATEI.TXT.
                    Return Parameters(i).Trim.ToUpper.Replace("/" & Parameter.Replace("/", "").ToUpper & "=", "")
                End If
            Next

            ' Wenn der Parameter nicht gefunden wurde
            Return ReturnValueIfNotFound
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
            Return ReturnValueIfError
        End Try
    End Function

End Class
