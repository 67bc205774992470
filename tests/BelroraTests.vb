' Exercises BELRORA password scrambling, command-line parsing and shipping-confirmation printing.
' The print fact arms BeiDialog before the call, so its timer finds the modal print preview,
' prints it once on the default printer and closes it. NeuesPdf then waits for a file written
' since just before the print.
Imports Xunit

Public Class BelroraTests

    <Fact>
    Public Sub Kennwort_Verschlüsseln_und_Entschlüsseln()
        Dim verschlüsselt As String = BELRORA.Kennwort.Verschlüsseln("it's 007")
        ' The encrypted form starts with a marker and hides the plain digits, and a string without
        ' the marker decrypts to itself.
        Assert.StartsWith("§", verschlüsselt)
        Assert.DoesNotContain("007", verschlüsselt)
        Assert.Equal("it's 007", BELRORA.Kennwort.Entschlüsseln(verschlüsselt))
        ' Nicht verschlüsselte Kennworte kommen unverändert zurück
        Assert.Equal("offen", BELRORA.Kennwort.Entschlüsseln("offen"))
    End Sub

    <Fact>
    Public Sub GebeKommandozeilenParameter_beide_Formen()
        Assert.Equal("C:\Programm\UPS4.exe", BELRORA.Funktionen.GebeKommandozeilenParameter("""C:\Programm\UPS4.exe"" /BID=7"))
        ' With a key, only an exact /BID= matches, so /BIDX=5 is skipped and a missing key yields
        ' an empty string.
        Assert.Equal("7", BELRORA.Funktionen.GebeKommandozeilenParameter("UPS4.exe /BIDX=5 /BID=7", "BID"))
        Assert.Equal("", BELRORA.Funktionen.GebeKommandozeilenParameter("UPS4.exe /X=1", "BID"))
    End Sub

    <Fact>
    Public Sub Versandbestätigung_wird_auf_den_PDF_Drucker_gedruckt()
        Dim dt As New DataTable
        dt.Columns.Add("Bezeichnung")
        dt.Columns.Add("Wert")
        dt.Rows.Add("Blattüberschrift", "Versandbestätigung")
        dt.Rows.Add("Blocküberschrift", "Absender")
        dt.Rows.Add("Name", "Muster GmbH")
        dt.Rows.Add("Ort", "Berlin")
        dt.Rows.Add("MaxZeilen", "3")

        Dim seit As Date = Now.AddSeconds(-1)
        Dim seiten As Integer = 0
        BeiDialog(Of PrintPreviewDialog)(Sub(dlg)
                                              AddHandler dlg.Document.EndPrint, Sub() seiten += 1
                                              ' wie der Drucken-Knopf der Vorschau: auf den Standarddrucker
                                              dlg.Document.PrintController = New Drawing.Printing.StandardPrintController
                                              dlg.Document.Print()
                                              dlg.Close()
                                          End Sub, 1000)
        BELRORA.UPS.Versandbestätigung_Drucken(dt)

        Assert.Equal(1, seiten)
        Assert.NotNull(NeuesPdf(seit))
    End Sub

End Class
