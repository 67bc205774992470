Imports System.IO
Imports System.Text

''' <summary>
''' Dateien: Fehlerprotokoll, INI-Dateien (ohne Windows-API), Textdateien mit Zeichensatz, Dateinamen.
''' </summary>
Public Module FileIO

    ''' <summary>
    ''' Zeichensätze für Textdateien.
    ''' </summary>
    Public Enum TextEncodings
        ''' <summary>Der Standardzeichensatz des Systems.</summary>
        [Default]
        ''' <summary>Windows-1252 (Westeuropäisch).</summary>
        Windows_Western_CodePage_1252
    End Enum

    Private Function Zeichensatz(ByVal Encoding As TextEncodings) As Encoding
        If Encoding = TextEncodings.Windows_Western_CodePage_1252 Then Return Text.Encoding.GetEncoding(1252)
        Return Text.Encoding.Default
    End Function

#Region "Fehlerprotokoll"
    ''' <summary>
    ''' Schreibt einen Fehler mit Datum und Uhrzeit ans Ende des Fehlerprotokolls (ohne Pfad: im aktuellen
    ''' Ordner). Löst selbst nie einen Fehler aus.
    ''' </summary>
    ''' <param name="ex">Der Fehler.</param>
    ''' <param name="Zusatz">Was dazu gehört (z.B. der SQL-Befehl), oder Nothing.</param>
    ''' <param name="MitStackTrace">Mit Aufrufliste und inneren Fehlern, sonst nur Art und Meldung.</param>
    ''' <param name="LogDatei">Datei des Protokolls.</param>
    ''' <param name="Überschreiben">Das Protokoll neu beginnen statt anhängen.</param>
    Public Sub WriteErrorLog(ByVal ex As Exception, Optional ByVal Zusatz As Object = Nothing, Optional ByVal MitStackTrace As Boolean = True, Optional ByVal LogDatei As String = "ERROR.LOG", Optional ByVal Überschreiben As Boolean = False)
        Try
            Dim Eintrag As String = If(MitStackTrace, ex.ToString, ex.GetType.FullName & ": " & ex.Message)
            If Zusatz IsNot Nothing Then Eintrag &= vbNewLine & CStr(Zusatz)
            ProtokollSchreiben(Eintrag, LogDatei, Überschreiben)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Schreibt eine Meldung mit ihrer Herkunft ins ERROR.LOG.
    ''' </summary>
    Public Sub WriteErrorLog(ByVal Meldung As String, ByVal Herkunft As String)
        ProtokollSchreiben(Herkunft & vbNewLine & Meldung, "ERROR.LOG", False)
    End Sub

    Private Sub ProtokollSchreiben(ByVal Eintrag As String, ByVal LogDatei As String, ByVal Überschreiben As Boolean)
        Try
            Eintrag = Now.ToString("dd.MM.yyyy HH:mm:ss") & " " & Eintrag & vbNewLine & vbNewLine
            If Überschreiben Then
                File.WriteAllText(LogDatei, Eintrag)
            Else
                File.AppendAllText(LogDatei, Eintrag)
            End If
        Catch
            ' Das Fehlerprotokoll wird in jedem Catch gerufen und darf selbst nie einen Fehler auslösen
        End Try
    End Sub
#End Region

#Region "INI-Dateien"
    ''' <summary>
    ''' Die Standard-INI der INIS-Aufrufe: neben dem Programm, benannt nach ihm (z.B. UPS4.ini).
    ''' </summary>
    Private Function StandardINI() As String
        Return Path.ChangeExtension(Application.ExecutablePath, ".ini")
    End Function

    ''' <summary>
    ''' Liest einen Schlüssel aus einer INI-Datei ([Sektion], Schlüssel=Wert; Zeilen mit ";" sind Kommentare).
    ''' </summary>
    ''' <returns>Der Wert ohne umgebende Leerzeichen, oder Vorgabe, wenn Datei, Sektion oder Schlüssel fehlen.</returns>
    Public Function INIRead(ByVal Datei As String, ByVal Sektion As String, ByVal Schlüssel As String, Optional ByVal Vorgabe As String = "", Optional ByVal Encoding As TextEncodings = TextEncodings.Default, Optional ByVal FehlerProtokollieren As Boolean = True, Optional ByVal GroßKleinschreibung As Boolean = False) As String
        Try
            If Not File.Exists(Datei) Then Return Vorgabe
            Dim Vergleich As StringComparison = If(GroßKleinschreibung, StringComparison.Ordinal, StringComparison.OrdinalIgnoreCase)
            Dim InSektion As Boolean = False
            For Each Zeile As String In File.ReadAllLines(Datei, Zeichensatz(Encoding))
                Zeile = Zeile.Trim
                If Zeile.StartsWith("[") Then
                    InSektion = String.Equals(Zeile, "[" & Sektion & "]", Vergleich)
                ElseIf InSektion AndAlso Zeile.Contains("=") AndAlso Not Zeile.StartsWith(";") Then
                    If String.Equals(Zeile.Substring(0, Zeile.IndexOf("=")).Trim, Schlüssel, Vergleich) Then Return Zeile.Substring(Zeile.IndexOf("=") + 1).Trim
                End If
            Next
        Catch ex As Exception
            If FehlerProtokollieren Then WriteErrorLog(ex, Datei, True)
        End Try
        Return Vorgabe
    End Function

    ''' <summary>
    ''' Liest einen Schlüssel aus der Standard-INI.
    ''' </summary>
    Public Function INISRead(ByVal Sektion As String, ByVal Schlüssel As String, Optional ByVal Vorgabe As Object = "", Optional ByVal Encoding As TextEncodings = TextEncodings.Default, Optional ByVal FehlerProtokollieren As Boolean = True, Optional ByVal GroßKleinschreibung As Boolean = False) As String
        Return INIRead(StandardINI, Sektion, Schlüssel, NINS(Vorgabe), Encoding, FehlerProtokollieren, GroßKleinschreibung)
    End Function

    ''' <summary>
    ''' Schreibt einen Schlüssel in die Standard-INI: ersetzt ihn, hängt ihn an seine Sektion an oder legt
    ''' die Sektion an.
    ''' </summary>
    Public Sub INISWrite(ByVal Sektion As String, ByVal Schlüssel As String, ByVal Wert As Object)
        Try
            Dim Zeilen As New List(Of String)
            If File.Exists(StandardINI) Then Zeilen.AddRange(File.ReadAllLines(StandardINI, Text.Encoding.Default))
            Dim Neu As String = Schlüssel & "=" & NINS(Wert)
            Dim Ende As Integer = -1
            For i As Integer = 0 To Zeilen.Count - 1
                Dim Zeile As String = Zeilen(i).Trim
                If Zeile.StartsWith("[") Then
                    If Ende >= 0 Then Exit For
                    If String.Equals(Zeile, "[" & Sektion & "]", StringComparison.OrdinalIgnoreCase) Then Ende = i + 1
                ElseIf Ende >= 0 AndAlso Zeile.Contains("=") AndAlso String.Equals(Zeile.Substring(0, Zeile.IndexOf("=")).Trim, Schlüssel, StringComparison.OrdinalIgnoreCase) Then
                    Zeilen(i) = Neu
                    Neu = Nothing
                    Exit For
                ElseIf Ende >= 0 AndAlso Zeile.Length > 0 Then
                    Ende = i + 1
                End If
            Next
            If Neu IsNot Nothing Then
                If Ende < 0 Then
                    Zeilen.Add("[" & Sektion & "]")
                    Ende = Zeilen.Count
                End If
                Zeilen.Insert(Ende, Neu)
            End If
            File.WriteAllLines(StandardINI, Zeilen, Text.Encoding.Default)
        Catch ex As Exception
            WriteErrorLog(ex, Sektion & " " & Schlüssel, True)
        End Try
    End Sub
#End Region

#Region "Dateien"
    ''' <summary>
    ''' Liest eine Textdatei ab dem Zeichen Start im Zeichensatz.
    ''' </summary>
    ''' <returns>Der Text, oder "", wenn die Datei nicht gelesen werden kann.</returns>
    Public Function FileRead(ByVal Datei As String, Optional ByVal Start As Integer = 0, Optional ByVal Encoding As TextEncodings = TextEncodings.Default, Optional ByVal FehlerProtokollieren As Boolean = True) As String
        Try
            Return File.ReadAllText(Datei, Zeichensatz(Encoding)).Substring(Start)
        Catch ex As Exception
            If FehlerProtokollieren Then WriteErrorLog(ex, Datei, True)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Macht aus einem Text einen Dateinamen: nur Buchstaben, Ziffern, Leerzeichen, Unterstrich und Bindestrich
    ''' bleiben stehen.
    ''' </summary>
    Public Function GenerateFileName(ByVal Name As String, Optional ByVal LeerzeichenErsetzen As Boolean = False, Optional ByVal Kleinbuchstaben As Boolean = False, Optional ByVal PunktErlaubt As Boolean = False) As String
        Dim Ergebnis As New StringBuilder
        For Each Zeichen As Char In NINS(Name)
            If Char.IsLetterOrDigit(Zeichen) OrElse " _-".Contains(Zeichen) OrElse (PunktErlaubt AndAlso Zeichen = "."c) Then Ergebnis.Append(Zeichen)
        Next
        Dim Dateiname As String = Ergebnis.ToString.Trim
        If LeerzeichenErsetzen Then Dateiname = Dateiname.Replace(" ", "_")
        If Kleinbuchstaben Then Dateiname = Dateiname.ToLower
        Return Dateiname
    End Function
#End Region

End Module
