' Tests for the ZENTEDOR helpers: command line lookup, number conversions, a stopwatch, registry
' and Skype lookups, license file XML serialization, and the error dialog.
Imports System.Globalization
Imports System.IO
Imports Xunit
Imports ZENTEDOR

Public Class ZentedorTests

    <Fact>
    Public Sub MyCommandline_ohne_Parameter_gibt_Vorgabe()
        ' When the argument is not present, GetValue returns NotFound unless a default is given;
        ' with a default of "" it returns "".
        Assert.Equal("NotFound", MyCommandline.GetValue("/GIBTESNICHT"))
        Assert.Equal("", MyCommandline.GetValue("GIBTESNICHT", ""))
    End Sub

    <Fact>
    Public Sub MyZahlen_wandelt_um()
        Assert.Equal(CByte(1), MyZahlen.BooleanToByte(True))
        ' The byte 2 converts to False, so not every nonzero byte counts as True.
        Assert.False(MyZahlen.ByteToBoolean(2))
        Dim kultur As CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        ' MyInt is run under de-DE, where the comma is the decimal separator. The Finally block
        ' puts the thread culture back.
        Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
        Try
            Assert.Equal(3, MyZahlen.MyInt(3.7))
            ' MyInt truncates toward zero, so 3.7 gives 3 and -2.9 gives -2. The value 1E+20 is
            ' beyond the Integer range and gives -1.
            Assert.Equal(-2, MyZahlen.MyInt(-2.9))
            Assert.Equal(-1, MyZahlen.MyInt(1.0E+20))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = kultur
        End Try
    End Sub

    <Fact>
    Public Sub MyZeitmessung_misst_Runden()
        MyZeitmessung.SetStart = "Start"
        Threading.Thread.Sleep(20)
        MyZeitmessung.SetEnde = "Ende"
        Dim ergebnis As String = MyZeitmessung.GetErgebnis
        ' The seconds have three decimals; the separator is a comma or a dot depending on the
        ' culture. The notes from SetStart and SetEnde appear in brackets joined by -->.
        Assert.Matches(" --> .* = \d+[,.]\d{3} s \[Start --> Ende\]$", ergebnis)
        ' Eine Runde ohne Notiz beim Start
        MyZeitmessung.SetStart = Nothing
        Threading.Thread.Sleep(20)
        MyZeitmessung.SetEnde = "Ende"
        ' With no start note, the brackets hold only the end note.
        Assert.Matches(" s \[Ende\]\s*$", MyZeitmessung.GetErgebnis)
    End Sub

    <Fact>
    Public Sub MyRegistry_und_MySkype_ohne_Eintrag()
        Assert.Equal("vorgabe", MyRegistry.Read(MyRegistry.RegistrySection.LocalMachine, "Software\GibtEsNicht", "Wert", "vorgabe"))
        Assert.Equal(MySkype.InstallResults.NeverBeenInstalled, MySkype.Installiert())
    End Sub

    <Fact>
    Public Sub Lizenzdatei_XML_hin_und_zurück()
        Dim lizenz As New Structures.Lizenzdatei With {.ID = 4, .Bezeichnung = "Versand", .Version = "4.0", .Typ = "Mehrplatz", .Anzahl = "5", .Datum = New Date(2030, 1, 31), .Code = "Ä-1"}
        Dim datei As String = Path.Combine(Path.GetTempPath, "Lizenz_Test.xml")
        File.Delete(datei)
        ' Serialize returns FileNotFound when the target file does not exist yet, so an empty file
        ' is created before the successful call.
        Assert.Equal(Structures.Lizenzdatei.ReturnValues.FileNotFound, Structures.Lizenzdatei.Serialize(lizenz, datei))
        File.WriteAllText(datei, "")
        Dim keinXml As String = Path.GetTempFileName
        ' A temporary file with the .tmp name from GetTempFileName is rejected with NoXmlFile.
        Assert.Equal(Structures.Lizenzdatei.ReturnValues.NoXmlFile, Structures.Lizenzdatei.Serialize(lizenz, keinXml))
        File.Delete(keinXml)
        ' The code Ä-1 checks that a non-ASCII character survives the UTF8 round trip.
        Assert.Equal(Structures.Lizenzdatei.ReturnValues.SerializationOk, Structures.Lizenzdatei.Serialize(lizenz, datei, Text.Encoding.UTF8))
        Dim gelesen As New Structures.Lizenzdatei
        Assert.Equal(Structures.Lizenzdatei.ReturnValues.DeserializationOk, Structures.Lizenzdatei.Deserialize(gelesen, datei))
        Assert.Equal(lizenz, gelesen)
        File.WriteAllText(datei, "<kaputt")
        Assert.Equal(Structures.Lizenzdatei.ReturnValues.DeserializationFailed, Structures.Lizenzdatei.Deserialize(gelesen, datei))
        ' A failed Deserialize leaves the target unchanged, so it still equals the license read
        ' before.
        Assert.Equal(lizenz, gelesen)
        File.Delete(datei)
    End Sub

    <Fact>
    Public Sub frmFehlerDialog_öffnet_und_zeigt_Details()
        Dim vorher As Boolean = True, nachher As Boolean = False
        BeiDialog(Of frmFehlerDialog)(Sub(f)
                                          ' The details panel starts hidden, and clicking
                                          ' btnDetails shows it. The handler closes the form so
                                          ' that ShowDialog returns.
                                          Dim details As Control = f.Controls.Find("panelDetails", True).First
                                          vorher = details.Visible
                                          CType(f.Controls.Find("btnDetails", True).First, Button).PerformClick()
                                          nachher = details.Visible
                                          f.Close()
                                      End Sub)
        Using dialog As New frmFehlerDialog
            dialog.ShowDialog()
            Assert.NotNull(dialog.Icon)
        End Using
        Assert.False(vorher)
        Assert.True(nachher)
    End Sub

End Class
