Imports System.IO
Imports Xunit

' Fenster-Tests teilen sich die eine Nachrichtenschleife: nacheinander ausführen
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Hilfen der Tests: modale Dialoge aus dem Test heraus bedienen, gedruckte Seiten finden.
''' </summary>
Public Module Helfer

    ''' <summary>
    ''' Führt die Aktion auf dem ersten sichtbaren Formular des Typs T aus, sobald es erscheint.
    ''' Der Zeitgeber läuft in der Nachrichtenschleife des modalen Dialogs.
    ''' </summary>
    Public Sub BeiDialog(Of T As Form)(aktion As Action(Of T), Optional wartezeit As Integer = 300)
        Dim tm As New Timer With {.Interval = wartezeit}
        AddHandler tm.Tick, Sub()
                                For Each f As Form In Application.OpenForms
                                    If TypeOf f Is T AndAlso f.Visible Then
                                        tm.Stop()
                                        tm.Dispose()
                                        aktion(DirectCast(f, T))
                                        Exit Sub
                                    End If
                                Next
                            End Sub
        tm.Start()
    End Sub

    ''' <summary>Ordner, in den der PDF-Drucker (CUPS-PDF) druckt.</summary>
    Public ReadOnly Property PdfOrdner As String
        Get
            Return Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        End Get
    End Property

    ''' <summary>Wartet, bis nach dem Zeitpunkt eine neue PDF-Datei im Druckordner liegt.</summary>
    Public Function NeuesPdf(seit As Date, Optional sekunden As Integer = 60) As String
        Dim ende As Date = Now.AddSeconds(sekunden)
        Do While Now < ende
            If Directory.Exists(PdfOrdner) Then
                For Each f As String In Directory.GetFiles(PdfOrdner, "*.pdf")
                    If File.GetLastWriteTime(f) >= seit AndAlso New FileInfo(f).Length > 0 Then Return f
                Next
            End If
            Threading.Thread.Sleep(500)
        Loop
        Return Nothing
    End Function

    Private datenbankGestartet As Boolean

    ''' <summary>
    ''' Startet den Datenbank-Stand-in (MariaDB, stubs/SQLAnywhere/datenbank-starten.sh) einmal je Lauf und legt
    ''' daneben die Datenbank wwstest mit demselben Schema an: die .config der Tests verbindet "Default" damit, so
    ''' lassen die Tests die Zeilen in wws (README) stehen.
    ''' </summary>
    Public Sub DatenbankStarten()
        If datenbankGestartet Then Exit Sub
        Dim ordner As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        Do Until File.Exists(Path.Combine(ordner.FullName, "stubs/SQLAnywhere/datenbank-starten.sh"))
            ordner = ordner.Parent
        Loop
        Const Mariadb As String = "mariadb --default-character-set=utf8mb4 --socket=/run/ups4-mariadb/mysqld.sock"
        Using p As Process = Process.Start(New ProcessStartInfo("bash", "-c ""stubs/SQLAnywhere/datenbank-starten.sh && " & Mariadb &
                                                                " -e 'CREATE DATABASE IF NOT EXISTS wwstest; GRANT ALL ON wwstest.* TO ups4@localhost' && " &
                                                                Mariadb & " wwstest < db/schema.sql""") With {.WorkingDirectory = ordner.FullName, .UseShellExecute = False})
            p.WaitForExit()
            If p.ExitCode <> 0 Then Throw New InvalidOperationException("Die Datenbank startet nicht.")
        End Using
        datenbankGestartet = True
    End Sub

    ''' <summary>
    ''' Führt die Aktion auf dem nächsten Meldungsfenster (MessageBox unter Mono) aus, mit dessen Text.
    ''' </summary>
    Public Sub BeiMeldung(aktion As Action(Of Form, String))
        Dim tm As New Timer With {.Interval = 300}
        AddHandler tm.Tick, Sub()
                                Dim m As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(o) o.GetType.Name = "MessageBoxForm")
                                If m Is Nothing Then Exit Sub
                                tm.Dispose()
                                aktion(m, CStr(m.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(m)))
                            End Sub
        tm.Start()
    End Sub

    ''' <summary>
    ''' Startet den Datenbank-Stand-in und gibt eine neue, geschlossene Verbindung dazu ("Default" der .config).
    ''' </summary>
    Public Function StandInVerbindung() As IDbConnection
        DatenbankStarten()
        Dim cs As Configuration.ConnectionStringSettings = Configuration.ConfigurationManager.ConnectionStrings("Default")
        Dim c As IDbConnection = Common.DbProviderFactories.GetFactory(cs.ProviderName).CreateConnection
        c.ConnectionString = cs.ConnectionString
        Return c
    End Function

End Module
