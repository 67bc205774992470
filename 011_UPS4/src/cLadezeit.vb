Imports Universal4.FileIO

Partial Public Class cLadezeit
    Private cStart As New List(Of Long)
    Private cEnde As New List(Of Long)
    Private cDauer As New List(Of Double)
    Private cText As New List(Of String)
    Private cGesamtText As String = ""
    Private cGesamtzeitAnzeigen As Boolean = False

    ''' <summary>
    ''' Milliseconds since midnight, e.g. 01:02:03.004 gives ((1*60+2)*60+3)*1000+4 = 3723004; the
    ''' date part is ignored.
    ''' </summary>
    Private Function TTM(ByVal Zeit As Date) As Long
        Try
            TTM = ((Zeit.Hour * 60 + Zeit.Minute) * 60 + Zeit.Second) * 1000 + Zeit.Millisecond
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
        End Try
    End Function

    ''' <summary>
    ''' Builds one "label: seconds" line per lap in N2 format; when the total flag is set, it adds a
    ''' blank line and the summed seconds under cGesamtText.
    ''' </summary>
    Private Sub LBA()
        Try
            Dim a As Integer = 0
            Dim b As String = ""
            Dim Dauer As Double = 0
            For a = 0 To cDauer.Count - 1
                If b <> "" Then b &= vbNewLine
                b &= cText(a) & ": " & cDauer(a).ToString("N2")
            Next a
            If cGesamtzeitAnzeigen = True Then
                For a = 0 To cDauer.Count - 1
                    Dauer += cDauer(a)
                Next a
                If b <> "" Then b &= vbNewLine & vbNewLine
                b &= cGesamtText & ": " & Dauer.ToString("N2")
            End If
            MessageBox.Show(b, "Ladezeit", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
        End Try
    End Sub

    Public Sub Start()
        If Programm.Admin = False Then Exit Sub
        Try
            cStart.Add(TTM(Now))
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
        End Try
    End Sub

    Public Sub Zwischenzeit(Optional ByVal Ladetext As String = "Zwischenzeit")
        If Programm.Admin = False Then Exit Sub
        Try
            cEnde.Add(TTM(Now))
            ' Span of the newest end against the newest start, in seconds, e.g. 3724504 - 3723004
            ' = 1500 ms gives 1.5, shown as 1.50.
            cDauer.Add((cEnde(cEnde.Count - 1) - cStart(cStart.Count - 1)) / 1000)
            cText.Add(Ladetext)
            LBA()
            ' Restarts timing so the next lap is measured from here; skipped inside Ende, which
            ' clears the lists right after.
            If cGesamtzeitAnzeigen = False Then cStart.Add(TTM(Now))
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
        End Try
    End Sub

    Public Sub Ende(Optional ByVal Ladetext As String = "Zwischenzeit", Optional ByVal GesamtText As String = "Gesamtzeit")
        If Programm.Admin = False Then Exit Sub
        Try
            cGesamtText = GesamtText
            cGesamtzeitAnzeigen = True
            Call Me.Zwischenzeit(Ladetext)
            cStart.Clear()
            cEnde.Clear()
            cDauer.Clear()
            cText.Clear()
            cGesamtzeitAnzeigen = False
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
        End Try
    End Sub

    ''' <summary>
    ''' Busy-waits on the calling thread, spinning until Now passes the entry time plus Dauer
    ''' milliseconds.
    ''' </summary>
    Public Sub Warten(ByVal Dauer As Long)
        If Programm.Admin = False Then Exit Sub
        Try
            Dim jaetzt As Date = Now
            Do
            Loop While jaetzt.AddMilliseconds(Dauer) >= Now
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
        End Try
    End Sub
End Class
