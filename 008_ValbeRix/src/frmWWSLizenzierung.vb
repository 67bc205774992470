' Runs a license-activation dialog: the user loads an encrypted license file, or types the eight
' parts of a license code by hand, and the form checks that code against the customer number and
' name. LizenzdateiEinlesen decrypts the file, parses its sections into a LizInfo and fills the
' eight code boxes with the first program's code. The Lizenzieren button runs EingabePrüfen first,
' which decodes parts with wandeln and checks length, customer match, date window, program range
' and seat count. Only if every check passes does Lizenzieren write the customer name and license
' values to the database and write a Firma.lic text file.
Imports Universal4
Imports System.IO
Imports EvdeLix
Imports DevExpress.XtraEditors

Friend Class frmWWSLizenzierung

#Region "Eigene Klassen"

    ''' <summary>
    ''' Holds the parsed file: one [Info] block with customer number and name, plus one Programm
    ''' entry for each other bracketed section, in file order.
    ''' </summary>
    Private Class LizInfo

        Public Kundennummer As String
        Public Kundenname As String
        ''' <summary>
        ''' Filled by LizenzdateiEinlesen; only the entry at index 0 is ever put into the code
        ''' boxes.
        ''' </summary>
        Public Programme As New System.Collections.Generic.List(Of Programm)

        Public Class Programm
            Public Programmname As String = ""
            ''' <summary>
            ''' Parsed with CInt from the "User=" line, so a non-numeric value throws and ends
            ''' parsing silently.
            ''' </summary>
            Public User As Integer
            ''' <summary>
            ''' Expected to hold eight hyphen-separated parts, one per code box.
            ''' </summary>
            Public Lizenzcode As String = ""
        End Class
    End Class

#End Region

#Region "Form-Controls"

    'Form von Programm übergeben
    Public Sub New(Optional ByVal WWSLizenzdateiPfad As String = "")
        InitializeComponent()
        ' A missing or empty path skips loading, and the form opens with empty boxes for manual
        ' entry.
        If WWSLizenzdateiPfad.Length > 0 AndAlso IO.File.Exists(WWSLizenzdateiPfad) Then
            LizenzdateiEinlesen(WWSLizenzdateiPfad)
        End If
    End Sub

    'KennzifferCode1
    Private Sub txtCode1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCode1.KeyUp
        Try
            ' Each box moves focus on when it reaches its fixed length; the lengths
            ' 6,6,6,4,4,3,2,3 are the same minimums EingabePrüfen enforces.
            If txtCode1.Text.Length = 6 Then
                txtCode2.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub

    'KennzifferCode2
    Private Sub txtCode2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCode2.KeyUp
        Try
            If txtCode2.Text.Length = 6 Then
                txtCode3.Focus()
            End If

            ' KeyData 8 is the Backspace key: pressing it in an already empty box steps back to
            ' the previous box so the user can keep deleting.
            If txtCode2.Text.Length = 0 And e.KeyData = 8 Then
                txtCode1.Focus()
                ' Removes whatever text is selected in the previous box after focus moves there.
                txtCode1.SelectedText = ""
            End If
        Catch ex As Exception

        End Try
    End Sub

    'KennzifferCode3
    Private Sub txtCode3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCode3.KeyUp
        Try
            If txtCode3.Text.Length = 6 Then
                txtCode4.Focus()
            End If

            If txtCode3.Text.Length = 0 And e.KeyData = 8 Then
                txtCode2.Focus()
                txtCode2.SelectedText = ""
            End If
        Catch ex As Exception

        End Try
    End Sub

    'KennzifferCode4
    Private Sub txtCode4_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCode4.KeyUp
        Try
            If txtCode4.Text.Length = 4 Then
                txtCode5.Focus()
            End If

            If txtCode4.Text.Length = 0 And e.KeyData = 8 Then
                txtCode3.Focus()
                txtCode3.SelectedText = ""
            End If
        Catch ex As Exception

        End Try
    End Sub

    'KennzifferCode5
    Private Sub txtCode5_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCode5.KeyUp
        Try
            If txtCode5.Text.Length = 4 Then
                txtCode6.Focus()
            End If

            If txtCode5.Text.Length = 0 And e.KeyData = 8 Then
                txtCode4.Focus()
                txtCode4.SelectedText = ""
            End If
        Catch ex As Exception

        End Try
    End Sub

    'KennzifferCode6
    Private Sub txtCode6_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCode6.KeyUp
        Try
            If txtCode6.Text.Length = 3 Then
                txtCode7.Focus()
            End If

            If txtCode6.Text.Length = 0 And e.KeyData = 8 Then
                txtCode5.Focus()
                txtCode5.SelectedText = ""
            End If
        Catch ex As Exception

        End Try
    End Sub

    'KennzifferCode7
    Private Sub txtCode7_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCode7.KeyUp
        Try
            If txtCode7.Text.Length = 2 Then
                txtCode8.Focus()
            End If

            If txtCode7.Text.Length = 0 And e.KeyData = 8 Then
                txtCode6.Focus()
                txtCode6.SelectedText = ""
            End If
        Catch ex As Exception

        End Try
    End Sub

    'KennzifferCode8
    Private Sub txtCode8_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCode8.KeyUp
        Try
            If txtCode8.Text.Length = 3 Then
                ' The last part moves focus to the license button rather than to another box.
                btnLizenzieren.Focus()
            End If

            If txtCode8.Text.Length = 0 And e.KeyData = 8 Then
                txtCode7.Focus()
                txtCode7.SelectedText = ""
            End If
        Catch ex As Exception

        End Try
    End Sub

    'Button Lizenzdatei einlesen
    Private Sub btnLizenzdatei_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLizenzdatei.Click
        Try
            Dim FileOpenDlg As New OpenFileDialog()
            ' Only .liz files are offered by default, but any file can be chosen; the content must
            ' still decode into the expected sections.
            FileOpenDlg.Filter = "Lizenzdateien|*.liz|Alle Dateien|*.*"
            FileOpenDlg.CheckFileExists = True
            FileOpenDlg.Multiselect = False
            FileOpenDlg.Title = "WWS-Lizenzdatei wählen"

            'Dialog anzeigen
            If FileOpenDlg.ShowDialog() = DialogResult.OK Then
                ' Parses the file right away; errors inside LizenzdateiEinlesen are handled there
                ' and never reach this Catch.
                LizenzdateiEinlesen(FileOpenDlg.FileName)
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnLizenzieren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLizenzieren.Click
        Try
            ' Lizenzieren catches and reports its own errors, so this Catch is only a last guard.
            Lizenzieren()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnSchliessen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSchliessen.Click
        Try
            ' Setting DialogResult closes the form when it was shown with ShowDialog.
            DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Lizenzdatei einlesen"

    ''' <summary>
    ''' Expects decrypted text with lines like "[Info]", "Kundennummer=…", "Kundenname=…", then per
    ''' program "[Name]", "User=…", "Lizenzcode=…", each value on the line right after its header.
    ''' Any exception ends it silently, possibly with some boxes already filled.
    ''' </summary>
    Private Sub LizenzdateiEinlesen(Optional ByVal FilePath As String = "")
        Try
            Dim Inhalt As String = ""
            Dim UnterStrArr() As String
            Dim LizInfo As New LizInfo
            Dim LizInfoPrg As New LizInfo.Programm

            'Ohne Pfad die Datei per Dialog wählen
            If FilePath.Length = 0 Then
                Dim FileOpenDlg As New OpenFileDialog()
                FileOpenDlg.CheckFileExists = True
                FileOpenDlg.Filter = "Lizenzdateien|*.liz|Alle Dateien|*.*"
                FileOpenDlg.Multiselect = False
                FileOpenDlg.Title = "WWS-Lizenzdatei wählen"
                If FileOpenDlg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    FilePath = FileOpenDlg.FileName
                Else
                    Exit Sub
                End If
            End If
            'Datei einlesen und entschlüsseln
            Inhalt = Crypto.FileDecode(FilePath, SecKey)

            ' Lines are split at line breaks; whatever break characters remain on a piece are
            ' removed by the Replace chain below.
            UnterStrArr = Inhalt.Split(vbCrLf)

            'Infos einlesen
            For i As Integer = 0 To UnterStrArr.Length - 1
                ' The cleaned line is written back into the array, so the header comparisons below
                ' see it without stray CR or LF.
                UnterStrArr(i) = UnterStrArr(i).Replace(vbCrLf, "").Replace(vbCr, "").Replace(vbLf, "")
                If UnterStrArr(i) = "[Info]" Then
                    ' Customer number and name are read positionally from the two lines after the
                    ' header, and the key prefix is stripped off. A header on one of the last two
                    ' lines runs past the array end and throws.
                    LizInfo.Kundennummer = UnterStrArr(i + 1).Replace(vbCrLf, "").Replace(vbCr, "").Replace(vbLf, "").Replace("Kundennummer=", "")
                    LizInfo.Kundenname = UnterStrArr(i + 2).Replace(vbCrLf, "").Replace(vbCr, "").Replace(vbLf, "").Replace("Kundenname=", "")
                End If

                'Wenn Unterstring nicht [Info] aber innerhalb eckiger klammern ist dann ein Programm gefunden
                If UnterStrArr(i).StartsWith("[") And UnterStrArr(i).EndsWith("]") And Not UnterStrArr(i) = "[Info]" Then
                    LizInfoPrg = New LizInfo.Programm
                    LizInfoPrg.Programmname = UnterStrArr(i).Replace("[", "").Replace("]", "")
                    ' User and Lizenzcode are also read by position, so their order inside the
                    ' section must be User first, then Lizenzcode.
                    LizInfoPrg.User = CInt(UnterStrArr(i + 1).Replace(vbCrLf, "").Replace(vbCr, "").Replace(vbLf, "").Replace("User=", ""))
                    LizInfoPrg.Lizenzcode = UnterStrArr(i + 2).Replace(vbCrLf, "").Replace(vbCr, "").Replace(vbLf, "").Replace("Lizenzcode=", "")
                    LizInfo.Programme.Add(LizInfoPrg)
                End If
            Next

            'Lizenzcode der ersten Anwendung in die Boxen eintragen und Focus auf btnLizenzieren
            If LizInfo.Programme.Count > 0 Then
                txtKundennummer.Text = LizInfo.Kundennummer
                txtKundenname.Text = LizInfo.Kundenname

                ' A code with fewer than eight hyphen parts throws at the missing index, leaving
                ' the earlier boxes filled and showing no message.
                Dim CodeArr() As String = LizInfo.Programme(0).Lizenzcode.Split("-")
                txtCode1.Text = CodeArr(0)
                txtCode2.Text = CodeArr(1)
                txtCode3.Text = CodeArr(2)
                txtCode4.Text = CodeArr(3)
                txtCode5.Text = CodeArr(4)
                txtCode6.Text = CodeArr(5)
                txtCode7.Text = CodeArr(6)
                txtCode8.Text = CodeArr(7)

                btnLizenzieren.Focus()
                '... oder Fehler
            Else
                ' Shown when the decoded text contained no bracketed section other than [Info].
                XtraMessageBox.Show("Es wurden keine Programme zum Lizenzieren in dieser Datei gefunden!", "Ungültige Lizenzdatei", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Eingabe prüfen"

    ''' <summary>
    ''' Returns True only if every code part passes; each failing check shows its own message and
    ''' usually focuses the offending box. Later checks use fixed Substring positions, so the length
    ''' checks must run first.
    ''' </summary>
    Private Function EingabePrüfen() As Boolean
        Try
            'Alle Kennziffern auf eingabe und Länge prüfen
            If Len(Trim(txtCode1.Text)) < 6 Then
                XtraMessageBox.Show("Code ist falsch eingegeben", "Eingabe unvollständig", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtCode1.Focus()
                Return False
            End If

            If Len(Trim(txtCode2.Text)) < 6 Then
                XtraMessageBox.Show("Code ist falsch eingegeben", "Eingabe unvollständig", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtCode2.Focus()
                Return False
            End If

            If Len(Trim(txtCode3.Text)) < 6 Then
                XtraMessageBox.Show("Code ist falsch eingegeben", "Eingabe unvollständig", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtCode3.Focus()
                Return False
            End If

            If Len(Trim(txtCode4.Text)) < 4 Then
                XtraMessageBox.Show("Code ist falsch eingegeben", "Eingabe unvollständig", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtCode4.Focus()
                Return False
            End If

            If Len(Trim(txtCode5.Text)) < 4 Then
                XtraMessageBox.Show("Code ist falsch eingegeben", "Eingabe unvollständig", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtCode5.Focus()
                Return False
            End If

            If Len(Trim(txtCode6.Text)) < 3 Then
                XtraMessageBox.Show("Code ist falsch eingegeben", "Eingabe unvollständig", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtCode6.Focus()
                Return False
            End If

            If Len(Trim(txtCode7.Text)) < 2 Then
                XtraMessageBox.Show("Code ist falsch eingegeben", "Eingabe unvollständig", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtCode7.Focus()
                Return False
            End If

            If Len(Trim(txtCode8.Text)) < 3 Then
                XtraMessageBox.Show("Code ist falsch eingegeben", "Eingabe unvollständig", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtCode8.Focus()
                Return False
            End If

            'KennzifferCode1 = Kundennummer-kodiert
            If Not txtKundennummer.Text = wandeln(txtCode1.Text) Then
                XtraMessageBox.Show("Code ist nicht für diese Kundennummer", "Code ungültig", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If

            'Kundenname muss den richtigen Buchstaben an der richtigen Stelle haben 
            'KennzifferCode2
            'Buchstabe: 1. Schicht
            Dim Zahl As Integer = Val(txtCode2.Text.Substring(txtCode2.Text.Length - 2, 2))
            ' Zero or non-digit text gives Zahl 0, which would make Substring(-1) throw, so it is
            ' rejected with a message first.
            If Zahl = 0 Then
                XtraMessageBox.Show("Code ist falsch eingegeben", "Code falsch", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtCode2.Focus()
                Return False
            End If
            ' A position beyond the name length makes Substring throw; the Catch then returns
            ' False with no message.
            If Not UCase(txtKundenname.Text.Substring(Zahl - 1, 1)) = UCase(txtCode2.Text.Substring(3, 1)) Then
                XtraMessageBox.Show("Code ist nicht für diesen Kundennamen", "Code falsch", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If

            'Buchstabe: 2. Schicht
            Zahl = Val(txtCode2.Text.Substring(1, 2))
            If Zahl = 0 Then
                XtraMessageBox.Show("Code ist falsch eingegeben", "Code falsch", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtCode2.Focus()
                Return False
            End If
            If Not UCase(txtKundenname.Text.Substring(Zahl - 1, 1)) = UCase(txtCode2.Text.Substring(0, 1)) Then
                XtraMessageBox.Show("Code ist nicht für diesen Kundennamen", "Code falsch", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If

            'KennzifferCode3
            'Buchstabe: 1. Schicht
            Zahl = Val(txtCode3.Text.Substring(txtCode3.Text.Length - 2, 2))
            If Zahl = 0 Then
                XtraMessageBox.Show("Code ist falsch eingegeben", "Code falsch", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtCode3.Focus()
                Return False
            End If
            If Not UCase(txtKundenname.Text.Substring(Zahl - 1, 1)) = UCase(txtCode3.Text.Substring(3, 1)) Then
                XtraMessageBox.Show("Code ist nicht für diesen Kundennamen", "Code falsch", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If

            'Buchstabe: 2. Schicht
            Zahl = Val(txtCode3.Text.Substring(1, 2))
            If Zahl = 0 Then
                XtraMessageBox.Show("Code ist falsch eingegeben", "Code falsch", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtCode3.Focus()
                Return False
            End If
            If Not UCase(txtKundenname.Text.Substring(Zahl - 1, 1)) = UCase(txtCode3.Text.Substring(0, 1)) Then
                XtraMessageBox.Show("Code ist nicht für diesen Kundennamen", "Code falsch", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If

            'Zeitraum: Tag.Monat.Jahr
            'KennzifferCode4 und 5 Zeitspanne prüfen
            If Not IsDate(wandeln(txtCode4.Text.Substring(0, 2)) & "." & wandeln(txtCode4.Text.Substring(txtCode4.Text.Length - 2, 2)) & "." & Now.Year.ToString) Then
                XtraMessageBox.Show("Code ist falsch eingegeben", "Code falsch", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtCode4.Focus()
                Return False
            End If

            If Not IsDate(wandeln(txtCode5.Text.Substring(0, 2)) & "." & wandeln(txtCode5.Text.Substring(txtCode5.Text.Length - 2, 2)) & "." & Now.Year.ToString) Then
                XtraMessageBox.Show("Code ist falsch eingegeben", "Code falsch", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtCode5.Focus()
                Return False
            End If

            'Jahreswechsel berücksichtigen
            Dim ZeitVonDat As Date
            Dim ZeitBisDat As Date
            ' A window from December to January crosses the year. In January it covers last
            ' December through this January; e.g. on 10 January, "BFBC"–"BFAB" means 15.12. of
            ' last year through 15.01. of this year.
            If wandeln(txtCode4.Text.Substring(txtCode4.Text.Length - 2, 2)) = "12" And wandeln(txtCode5.Text.Substring(txtCode5.Text.Length - 2, 2)) = "01" And Now.Month.ToString.PadLeft(2, "0") = "01" Then
                ZeitVonDat = New Date(Now.Year - 1, NINI(wandeln(txtCode4.Text.Substring(txtCode4.Text.Length - 2, 2)), 0, 0), NINI(wandeln(txtCode4.Text.Substring(0, 2)), 0, 0))
                ZeitBisDat = New Date(Now.Year, NINI(wandeln(txtCode5.Text.Substring(txtCode5.Text.Length - 2, 2)), 0, 0), NINI(wandeln(txtCode5.Text.Substring(0, 2)), 0, 0))
            ElseIf wandeln(txtCode4.Text.Substring(txtCode4.Text.Length - 2, 2)) = "12" And wandeln(txtCode5.Text.Substring(txtCode5.Text.Length - 2, 2)) = "01" Then
                ' Outside January the same December–January code is taken as this December through
                ' next January.
                ZeitVonDat = New Date(Now.Year, NINI(wandeln(txtCode4.Text.Substring(txtCode4.Text.Length - 2, 2)), 0, 0), NINI(wandeln(txtCode4.Text.Substring(0, 2)), 0, 0))
                ZeitBisDat = New Date(Now.Year + 1, NINI(wandeln(txtCode5.Text.Substring(txtCode5.Text.Length - 2, 2)), 0, 0), NINI(wandeln(txtCode5.Text.Substring(0, 2)), 0, 0))
            Else
                ' All other windows lie within the current year; a start month after the end month
                ' gives an empty window and fails below.
                ZeitVonDat = New Date(Now.Year, NINI(wandeln(txtCode4.Text.Substring(txtCode4.Text.Length - 2, 2)), 0, 0), NINI(wandeln(txtCode4.Text.Substring(0, 2)), 0, 0))
                ZeitBisDat = New Date(Now.Year, NINI(wandeln(txtCode5.Text.Substring(txtCode5.Text.Length - 2, 2)), 0, 0), NINI(wandeln(txtCode5.Text.Substring(0, 2)), 0, 0))
            End If

            ' The current time must lie between the two constructed dates, inclusive.
            If Not (Now >= ZeitVonDat And Now <= ZeitBisDat) Then
                XtraMessageBox.Show("Die Zeitspanne für diesen Code ist abgelaufen." & vbCrLf & "Bite neuen Code anfordern!", "Code nicht mehr gültig", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If

            'KennzifferCode6 bestimmt welches Programm lizenziert wird
            If Not IsNumeric(txtCode6.Text) Then
                XtraMessageBox.Show("Code ist falsch eingegeben", "Code falsch", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtCode6.Focus()
                Return False
            End If
            ' Part 6 must be a number in 100–200, 300–400 or 400–500; for example 250 or 501 is
            ' rejected. Lizenzieren maps these ranges to the stored edition value.
            If Not (Val(txtCode6.Text) >= 100 And Val(txtCode6.Text) <= 200 Or Val(txtCode6.Text) >= 300 And Val(txtCode6.Text) <= 400 Or Val(txtCode6.Text) >= 400 And Val(txtCode6.Text) <= 500) Then
                XtraMessageBox.Show("Code ist falsch eingegeben", "Code falsch", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtCode6.Focus()
                Return False
            End If

            'KennzifferCode7 - Code für alle WWS-Programme
            If Not txtCode7.Text = "01" Then
                XtraMessageBox.Show("Dieser Code ist nicht für das WWS", "Code falsch", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If

            'KennzifferCode8
            If Not IsNumeric(wandeln(txtCode8.Text)) Then
                XtraMessageBox.Show("Code ist falsch eingegeben", "Code falsch", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtCode8.Focus()
                Return False
            End If

            Return True
        Catch ex As Exception
            ' Any exception, such as a name position past the name's end or an invalid date in New
            ' Date, counts as an invalid code.
            Return False
        End Try
    End Function

#End Region

#Region "Lizenzieren"

    ''' <summary>
    ''' Writes only after EingabePrüfen returns True. The steps run in order: customer name into
    ''' Firmenadresse, Firmenstamm, optionally KopfFuß, then the Lizenz table, then Firma.lic. Steps
    ''' done before a failure are not undone here.
    ''' </summary>
    Private Sub Lizenzieren()
        Try
            Dim SQL As String = ""
            Dim Kundenname As String = ""
            Dim WWSVollversion As String = ""
            Dim WWSVollversionAnzahlArb As String = ""
            Dim Kundennummer2 As String = ""
            Dim Pfad As String = ""
            Dim dt_temp As New DataTable
            Dim dt As New DataTable

            'Eingaben prüfen und Codes entpacken
            If Not EingabePrüfen() Then Exit Sub

            'WWS-Kundenname aktualisieren
            SQL = "UPDATE Firmenadresse SET Name1 = '" & txtKundenname.Text.Replace("'", "''") & "'"
            ' The statement has no WHERE clause, so Name1 is set in every Firmenadresse row.
            ' Single quotes are doubled so a name with an apostrophe stays inside the SQL string
            ' literal.
            DBSExecute(SQL, Nothing, False, True, Nothing)

            'Falls JTL-Firmenstamm dann Firmenstamm auf neuen Namen updaten
            SQL = "UPDATE Firmenstamm SET Name = '" & txtKundenname.Text.Replace("'", "''") & "' WHERE Nummer = '001'"
            ' Only the Firmenstamm row with Nummer '001' is renamed.
            DBSExecute(SQL, Nothing, False, True, Nothing)

            ' Only on Yes is the name copied into all three name columns of every KopfFuß row.
            If XtraMessageBox.Show("Kundenname bei allen Formularen als Firmenbezeichung in der MfG-Zeile eintragen ?", "Formulare", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                SQL = "Update KopfFuß Set StatictxtKundenname = '" & txtKundenname.Text.Replace("'", "''") & "',"
                SQL &= "E_StatictxtKundenname = '" & txtKundenname.Text.Replace("'", "''") & "',"
                SQL &= "F_StatictxtKundenname = '" & txtKundenname.Text.Replace("'", "''") & "'"
                DBSExecute(SQL, Nothing, False, True, Nothing)
            End If

            'Kundename aktualisieren (immer)
            Kundenname = txtKundenname.Text

            'WWS-Vollversion-Boolescher Wert
            If Val(txtCode6.Text) >= 100 And Val(txtCode6.Text) <= 200 Then
                ' WWSVollversion is a String, so these give "0", "2" or "1". The value 400 fits
                ' both of the last two ranges; the last If runs later, so 400 ends as "1".
                WWSVollversion = 0
            End If
            If Val(txtCode6.Text) >= 300 And Val(txtCode6.Text) <= 400 Then
                WWSVollversion = 2
            End If
            If Val(txtCode6.Text) >= 400 And Val(txtCode6.Text) <= 500 Then
                WWSVollversion = 1
            End If

            'Anzahl Arbeitsplätze aktualisieren
            WWSVollversionAnzahlArb = Val(wandeln(txtCode8.Text))

            'Kundennummer zur Absicherung
            Kundennummer2 = txtKundennummer.Text

            'UPDATE der Lizenz-Tabelle
            SQL = "SELECT * FROM Lizenz"
            DBSRead(dt_temp, SQL, Nothing, False, True)
            ' An existing Lizenz row means an UPDATE without WHERE, which overwrites all rows; an
            ' empty table gets a single INSERT. Feld3 is the decoded part 8 passed through Val,
            ' e.g. "ACF" gives "025" and then 25.
            If dt_temp.Rows.Count > 0 Then
                SQL = "UPDATE Lizenz SET Feld1='" & Kundenname.Replace("'", "''") & "', Feld2='" & WWSVollversion & "', Feld3='" & WWSVollversionAnzahlArb & "', Feld4='" & Kundennummer2.Replace("'", "''") & "'"
            Else
                SQL = "INSERT INTO Lizenz(Feld1, Feld2, Feld3, Feld4) VALUES('" & Kundenname.Replace("'", "''") & "','" & WWSVollversion & "','" & WWSVollversionAnzahlArb & "','" & Kundennummer2.Replace("'", "''") & "')"
            End If
            DBSExecute(SQL, Nothing, False, True, Nothing)

            'Pfad aus Firmenstamm
            DBSRead(dt, "SELECT Pfad FROM Firmenstamm", Nothing, False, True)
            ' Only the first row's Pfad is used; with no row, Pfad stays empty and the file goes
            ' to the current directory.
            If dt.Rows.Count > 0 Then
                Pfad = dt.Rows(0)("Pfad").ToString
            End If

            'Textdatei für Bestellmaske
            Dim sw As New StreamWriter(Pfad & "Firma.lic", False, System.Text.Encoding.Default)
            sw.WriteLine(txtKundenname.Text)
            sw.WriteLine(txtKundennummer.Text)
            sw.Close()

            ' Reached only when every database call and the file write finished without throwing.
            XtraMessageBox.Show("Die Lizenzierung wurde erfolgreich durchgeführt.", "Lizenzierung erfolgreich", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            ' Shows the full exception text, including the stack trace, so the user can pass it
            ' on.
            XtraMessageBox.Show("Schwerwiegender Fehler bei der Lizenzierung." & vbCrLf & vbCrLf & "Weitere Informationen:." & vbCrLf & ex.ToString, "Schwerwiegender Fehler", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

#End Region

#Region "Wandeln"

    'Lizenzcode wandeln
    Private Function wandeln(ByVal Text As String) As String
        ' Maps each letter A–J to the digit 0–9 in order, one output character per input
        ' character, e.g. "BCJ" gives "129"; the output always has the same length as the input.
        Try
            Dim Return_Text As String = ""
            ' Upper-casing first makes lowercase input decode the same way, e.g. "bcj" also gives
            ' "129".
            Text = UCase(Text)

            For i As Integer = 0 To Text.Length - 1
                Select Case Text.Substring(i, 1)
                    Case "A"
                        Return_Text &= "0"
                    Case "B"
                        Return_Text &= "1"
                    Case "C"
                        Return_Text &= "2"
                    Case "D"
                        Return_Text &= "3"
                    Case "E"
                        Return_Text &= "4"
                    Case "F"
                        Return_Text &= "5"
                    Case "G"
                        Return_Text &= "6"
                    Case "H"
                        Return_Text &= "7"
                    Case "I"
                        Return_Text &= "8"
                    Case "J"
                        Return_Text &= "9"
                    Case Else
                        ' Any character other than A–J, including digits, becomes "X". Because of
                        ' this, a decoded value fails IsNumeric and date checks and does not match
                        ' a customer number.
                        Return_Text &= "X"
                End Select
            Next

            Return Return_Text
        Catch ex As Exception
            ' Returns an empty string on failure, which then fails every comparison that uses it.
            Return ""
        End Try
    End Function

#End Region

End Class
