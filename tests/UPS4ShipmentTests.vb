' Drives the shipment window frmShipment end to end: each navigation page and how its input
' reaches the ShippingTransaction, the recipient search over Adressenstamm, the contact selection,
' the package editor, sending, the XML export per package and the printing in frmResponse. The
' constructor starts the database, sets con, Benutzer (employee 1201) and the sender UPS.Absender,
' then merges configSections and four sections of the program's config into the test config;
' Dispose removes the test rows and restores the original bytes. The helpers Feld, Zeigen, Tippen,
' Klicken and PaketAnlegen find controls by name, switch pages through the tree, send real key
' presses and press toolbar buttons.
Imports System.Configuration
Imports System.IO
Imports System.Text
Imports System.Xml.Linq
Imports DevExpress.XtraEditors
Imports Obvoza.Data
Imports UPS4
Imports UPSShippingTool
Imports Xunit

''' <summary>
''' Das Sendungsfenster von UPS4 (frmShipment) mit Empfängersuche, Paket-Editor und Antwort, hinter der
''' Lizenzprüfung: die Tests setzen con, Benutzer und den Absender selbst. Die .config der Tests bekommt die
''' Abschnitte aus UPS4.exe.config und wird danach wiederhergestellt. Mitarbeiter 1201 und die Adressen
''' K92... gehören diesen Tests.
''' </summary>
Public Class UPS4ShipmentTests
    Implements IDisposable

    Private ReadOnly configDatei As String = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None).FilePath
    ''' <summary>
    ''' Initialized before the constructor merges sections in, so Dispose can put back the untouched
    ''' file.
    ''' </summary>
    Private ReadOnly configGesichert As Byte() = File.ReadAllBytes(configDatei)

    Public Sub New()
        DatenbankStarten()
        con = DataProvider.GetFromConfiguration("Default")
        Benutzer = New cBenutzer(1201, "ZZZZ Versand", "versand@example.org", "", "", "")
        Aufräumen()
        ' The sender is set in code; its name and city reappear in the exported ShipFrom.
        With UPS.Absender
            .Name = "Muster GmbH" : .Straße = "Hauptstrasse 1" : .Land = "DE" : .Postleitzahl = "10115" : .Ort = "Berlin" : .UstId = "DE123"
        End With
        ' die Abschnitte UPSAccount, ProxySettings, PickUpSettings und PaymentSettings des Programms
        Dim ups4 As XDocument = XDocument.Load(GetType(frmShipment).Assembly.Location & ".config")
        Dim tests As XDocument = XDocument.Load(configDatei)
        ' AddFirst is needed because configSections must be the first child of the configuration
        ' root, or reading the config fails.
        tests.Root.AddFirst(ups4.Root.Element("configSections"))
        ' Only the four named sections are copied, together with the declarations added above.
        tests.Root.Add(ups4.Root.Elements.Where(Function(e) {"UPSAccount", "ProxySettings", "PickUpSettings", "PaymentSettings"}.Contains(e.Name.LocalName)))
        ' The file is saved before any frmShipment reads the defaults.
        tests.Save(configDatei)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Aufräumen()
        File.WriteAllBytes(configDatei, configGesichert)
    End Sub

    Private Shared Sub Aufräumen()
        con.ExecCmd(con.GetCommand("DELETE FROM [UPS_Benutzer] WHERE [WWSUserID] = 1201"))
        con.ExecCmd(con.GetCommand("DELETE FROM [Adressenstamm] WHERE [Kunden_Nr] LIKE 'K92%'"))
    End Sub

    Private Shared Function Feld(Of T As Control)(c As Control, name As String) As T
        ' First throws if no control has the name, and CType throws if it has another type.
        Return CType(c.Controls.Find(name, True).First, T)
    End Function

    ''' <summary>Wählt den Navigationseintrag und gibt die einzige sichtbare Seite zurück.</summary>
    Private Shared Function Zeigen(f As frmShipment, eintrag As TreeNode) As Control
        f.tvNavigation.SelectedNode = eintrag
        ' SingleOrDefault yields Nothing when no page is visible (for example, package services
        ' without a package), and it throws if more than one is.
        Return f.pnlControl.Controls.Cast(Of Control).SingleOrDefault(Function(c) c.Visible)
    End Function

    ''' <summary>Tippt den Text Zeichen für Zeichen in den Editor.</summary>
    Private Shared Sub Tippen(editor As Control, text As String)
        ' The caret is moved to the end so the typed characters are appended to the existing text.
        CType(editor, TextEdit).SelectionStart = editor.Text.Length
        For Each c As Char In text
            ' Sending each character as a key press runs the editor's key handling, which replaces
            ' umlauts; setting Text directly would bypass that.
            CType(editor, TextEdit).SendKey("", New KeyPressEventArgs(c))
        Next
    End Sub

    ''' <summary>Klickt einen Knopf der Leiste (BarManager) eines Steuerelements.</summary>
    Private Shared Sub Klicken(c As Control, knopf As String)
        ' The first toolbar holding the key is clicked; First throws if none does.
        Leisten(c).First(Function(l) l.Items.ContainsKey(knopf)).Items(knopf).PerformClick()
    End Sub

    Private Shared Function Leisten(c As Control) As IEnumerable(Of ToolStrip)
        ' The search is recursive and depth first; a ToolStrip is returned as it is, without
        ' looking inside it.
        Return c.Controls.Cast(Of Control).SelectMany(Function(k) If(TypeOf k Is ToolStrip, {CType(k, ToolStrip)}, Leisten(k)))
    End Function

    ''' <summary>Legt über den Paket-Editor ein Paket an.</summary>
    Private Shared Sub PaketAnlegen(f As frmShipment, bezeichnung As String, gewicht As String)
        Zeigen(f, f.navPackages)
        ' The editor callback is registered before the add click that opens it.
        BeiDialog(Of frmPackageEditor)(Sub(d)
                                           d.txtDescription.Text = bezeichnung
                                           d.txtWeight.Text = gewicht
                                           d.cmdSave.PerformClick()
                                       End Sub)
        Klicken(f.ctlPackages, "tbPackageAdd")
    End Sub

    <Fact>
    Public Sub Jeder_Navigationseintrag_zeigt_sein_Steuerelement_und_die_Eingaben_landen_in_der_Sendung()
        ' This gives user 1201 notification defaults, which the notification page later shows as
        ' active with reason Delivery.
        con.ExecCmd(con.GetCommand("INSERT INTO [UPS_Benutzer] ([WWSUserID], [EmailNotificationEnabled], [EmailNotificationReason], [EmailAddressSource], [EmailAddress], [EmailSubjectType]) VALUES (1201, 1, 8, 0, 'versand@example.org', 1)"))
        Using f As New frmShipment(False)
            f.Show()
            Dim tx As ShippingTransaction = f.ctlServices.Source
            Dim o As _PShipmentServiceOptionsContainer = tx.ShipmentServiceOptions

            ' Absender aus der Firmenadresse; Tippen ersetzt Umlaute, "+" wird "00"
            Dim seite As Control = Zeigen(f, f.navAddressShipper)
            Assert.Same(f.ctlAddressShipper, seite)
            Assert.Equal("Muster GmbH", Feld(Of Control)(seite, "txtCompanyOrName").Text)
            ' Typing " Süd" after "Muster GmbH" gives "Muster GmbH SUEd" in the transaction.
            Tippen(Feld(Of Control)(seite, "txtCompanyOrName"), " Süd")
            ' Even when Text is set directly, a leading "+" turns into "00": "+49 30 1234" becomes
            ' "0049 30 1234".
            Feld(Of Control)(seite, "txtPhoneNumber").Text = "+49 30 1234"
            Assert.Equal({"Muster GmbH SUEd", "0049 30 1234", "Berlin"}, {tx.ShipperInformation_Required.CompanyOrName_Required, tx.ShipperInformation_Required.PhoneNumber, tx.ShipperInformation_Required.City_Required})
            ' die Straße meldet ihre Änderung unter dem Namen, an den txtStreet gebunden ist
            Dim adresse As IAddress = CType(Feld(Of Control)(seite, "txtStreet").DataBindings("EditValue").DataSource, IAddress)
            Dim gemeldet As String = Nothing
            AddHandler adresse.PropertyChanged, Sub(s, e) gemeldet = e.PropertyName
            adresse.Street = "Ring 2"
            Assert.Equal("Street", gemeldet)

            seite = Zeigen(f, f.navAddressConsignee)
            Assert.Same(f.ctlAddressConsignee, seite)
            Tippen(Feld(Of Control)(seite, "txtCity"), "Köln")
            ' Typing ö yields "OE", so "Köln" is stored as "KOEln".
            Assert.Equal("KOEln", tx.ConsigneeInformation.City)

            ' Service und Referenzen zeigen dieselben Referenznummern
            Assert.Same(f.ctlServices, Zeigen(f, f.navServices))
            f.ctlServices.cmbService.EditValue = ShippingTransaction.ServiceTypes.Standard
            Tippen(f.ctlServices.txtReferenceNumber1, "Auftrag 7")
            Assert.Same(f.pnlShipmentReferenceCode, Zeigen(f, f.navShipmentReferenceCode))
            ' The reference numbers are shared both ways: what is typed on the services page shows
            ' on the reference page, and the reverse.
            Assert.Equal("Auftrag 7", f.txtShipmentReferenceCode1.Text)
            Tippen(f.txtShipmentReferenceCode2, "Lieferschein 9")
            Zeigen(f, f.navServices)
            Assert.Equal("Lieferschein 9", f.ctlServices.txtReferenceNumber2.Text)
            Assert.Equal({"Standard", "Auftrag 7", "Lieferschein 9"}, {tx.Service.ToString, tx.ShipmentReferenceField1.ReferenceNumberValue, tx.ShipmentReferenceField2.ReferenceNumberValue})

            ' Versicherung und Nachnahme des Pakets: ohne Paket keine Seite, sonst die des gewählten
            Assert.Null(Zeigen(f, f.navPackageService))
            PaketAnlegen(f, "Erstes", "1")
            PaketAnlegen(f, "Zweites", "2")
            ' Focusing handle 1 makes the second package the one the package pages edit.
            f.ctlPackages.GridView1.FocusedRowHandle = 1
            Dim paket As Package = tx.GetPackageDetailFromShipment(1)
            Assert.Same(f.ctlPackageService, Zeigen(f, f.navPackage))
            ' The comma is read as the decimal separator, so "250,50" becomes 250.5.
            f.ctlPackageService.txtInsuredValue.Text = "250,50"
            Assert.Equal(250.5D, paket.ServiceOptions.InsuredMonetaryValue)
            seite = Zeigen(f, f.navPackageCOD)
            Assert.Same(f.ctlPackageCOD, seite)
            Feld(Of CheckEdit)(seite, "chkCODEnabled").Checked = True
            Feld(Of Control)(seite, "txtMonetaryValue").Text = "99"
            Assert.True(paket.ServiceOptions.CODInformation.CODOptionFlag)
            Assert.Equal(99D, paket.ServiceOptions.CODInformation.CODMonetaryValue_Required)
            ' Cash on delivery was set only on the second package; the first is unaffected.
            Assert.False(tx.GetPackageDetailFromShipment(0).ServiceOptions.CODInformation.CODOptionFlag)

            seite = Zeigen(f, f.navShipmentCOD)
            Assert.Same(f.ctlShipmentCOD, seite)
            Feld(Of CheckEdit)(seite, "chkCODEnabled").Checked = True
            Feld(Of ComboBoxEdit)(seite, "cmbFundType").EditValue = _PCODContainer.CODFundTypes.CashiersCheckOrMoneyOrder
            Assert.True(o.ShipmentCOD_EUOringsOnly.CODOptionFlag)
            Assert.Equal(_PCODContainer.CODFundTypes.CashiersCheckOrMoneyOrder, o.ShipmentCOD_EUOringsOnly.CODFundType)

            ' Zahlung: Vorgabe der .config ist Prepaid; der Empfänger zahlt mit seinem Konto
            Assert.Same(f.ctlPayment, Zeigen(f, f.navPayment))
            Dim zahlung As _TransportationPaymentContainer = tx.ShipmentPaymentInformation.TransportationPaymentInformation_Required
            ' The default prepaid payment shows its control under the key "Payment".
            Assert.IsType(Of PrepaidControl)(f.ctlPayment.pnlControl.Controls("Payment"))
            f.ctlPayment.rgPaymentType.EditValue = _TransportationPaymentContainer.TransportationPaymentOptions.BillReceiverBilling
            Tippen(Feld(Of Control)(f.ctlPayment, "txtUPSAccountNumber"), "R12345")
            Assert.Equal(_TransportationPaymentContainer.TransportationPaymentOptions.BillReceiverBilling, zahlung.TransportationChargesPaymentOption)
            Assert.Equal("R12345", zahlung.BillReceiverBillingInformation.UPSAccountNumber)

            ' Benachrichtigung mit den Vorgaben des Benutzers
            seite = Zeigen(f, f.navEmailNotification)
            Assert.Same(f.ctlEmailNotification, seite)
            Assert.True(Feld(Of CheckEdit)(seite, "chkNotificationActive").Checked)
            Assert.Equal(_PQVEmailNotificationContainer.QVNotificationCodes.Delivery, o.QVEmailNotification.QVNotificationCode)
            Feld(Of Control)(seite, "txtAddress").Text = "lager@example.org"
            Assert.Equal("lager@example.org", o.QVEmailNotification.EmailAddresses_Required)

            ' Abholung mit den Vorgaben aus PickUpSettings (heute, 08:00 bis 17:00)
            Assert.Same(f.ctlOnCallAir, Zeigen(f, f.navOnCallAir))
            ' Without being enabled, pickup already carries today's date and the 08:00–17:00
            ' window from PickUpSettings.
            Assert.Equal({Date.Today.ToString, "08:00", "17:00"}, {o.OnCallAir.PickUpDate_Required.ToString, o.OnCallAir.EarliestTimeReady_Required, o.OnCallAir.LatestTimeReady_Required})
            f.ctlOnCallAir.chkOnCallAirEnabled.Checked = True
            Tippen(f.ctlOnCallAir.txtContactName, "Jürgen")
            Assert.True(o.OnCallAir.OnCallAirFlag)
            Assert.Equal("JUErgen", o.OnCallAir.ContactName_Required)
        End Using
    End Sub

    <Fact>
    Public Sub Die_Empfängersuche_füllt_die_Adresse_aus_dem_Adressenstamm()
        ' K9202 is flagged as deleted and must be left out; K9203 does not match the search term.
        ' Name2_1 is appended to the company name, and Land "D" becomes "DE".
        con.ExecCmd(con.GetCommand("INSERT INTO [Adressenstamm] ([Kunden_Nr], [Name1], [Name2], [Name2_1], [Straße1], [PLZ1], [Ort1], [Land1], [Ust_ID_Nummer], [Geloescht]) VALUES " &
                                   "('K9201', 'Müller & Söhne', '', 'Werk Süd', 'Industriestraße 4', '80331', 'München', 'D', 'DE999', 0), " &
                                   "('K9202', 'Müller Gelöscht', '', '', '', '', '', '', '', 1), " &
                                   "('K9203', 'Schmidt', '', '', '', '', '', '', '', NULL)"))
        Using f As New frmShipment(False)
            f.Show()
            Dim tx As ShippingTransaction = f.ctlServices.Source
            Dim gefunden As String() = Nothing
            ' Registered before cmdReceiverSearch is clicked; the handler collects every customer
            ' number the grid shows before confirming.
            BeiDialog(Of frmEmpfänger)(Sub(d)
                                           d.txtSuchbegriff.Text = "Müller"
                                           d.cmdSearch.PerformClick()
                                           gefunden = Enumerable.Range(0, d.gvEmpfänger.RowCount).Select(Function(i) CStr(d.gvEmpfänger.GetDataRow(i)("Kunden_Nr"))).ToArray
                                           d.cmdOk.PerformClick()
                                       End Sub)
            Zeigen(f, f.navAddressConsignee)
            Feld(Of Button)(f.ctlAddressConsignee, "cmdReceiverSearch").PerformClick()

            ' Only K9201 remains, because the deleted address is filtered out.
            Assert.Equal({"K9201"}, gefunden)
            With tx.ConsigneeInformation
                ' Umlauts become UE/OE and ß becomes SS, and Name1 and Name2_1 are joined with a
                ' space.
                Assert.Equal({"MUEller & SOEhne Werk SUEd", "IndustriestraSSe 4", "80331", "MUEnchen", "DE", "DE999"},
                             {.CompanyOrName_Required, .StreetAddress_Required, .PostalCode, .City, .CountryCode, .TaxIDNumber})
            End With
        End Using
    End Sub

    <Fact>
    Public Sub Die_Kontaktsuche_öffnet_die_Ansprechpartnerauswahl_von_SelsaTor()
        Using f As New frmShipment(False)
            f.Show()
            Dim geöffnet As Boolean
            BeiDialog(Of SelsaTor.frmAnsprechpartnerAuswahl)(Sub(d)
                                                                 geöffnet = True
                                                                 d.btnAbbrechen.PerformClick()
                                                             End Sub)
            Zeigen(f, f.navAddressConsignee)
            Feld(Of Button)(f.ctlAddressConsignee, "btnAnsprechpartner").PerformClick()
            Assert.True(geöffnet)
            ' abgebrochen: die Kontaktfelder bleiben leer
            Assert.Null(f.ctlServices.Source.ConsigneeInformation.AttentionTo)
        End Using
    End Sub

    <Fact>
    Public Sub Pakete_werden_angelegt_bearbeitet_und_gelöscht()
        Using f As New frmShipment(False)
            f.Show()
            Dim tx As ShippingTransaction = f.ctlServices.Source
            BeiDialog(Of frmPackageEditor)(Sub(d)
                                               ' ein neues Paket: cm, kg, EUR
                                               Assert.Equal({"CM", "KGS"}, {d.cmbDimensionUnit.Text, d.cmbWeightUnit.Text})
                                               Tippen(d.txtDescription, "Ersatzteile für Köln")
                                               d.cmbPackageType.EditValue = Package.PackageTypes.ExpressBox
                                               d.txtDimensionLength.Text = "40"
                                               d.txtDimensionWidth.Text = "30"
                                               d.txtDimensionHeight.Text = "20"
                                               d.txtWeight.Text = "2,5"
                                               d.chkAdditionalHandling.Checked = True
                                               d.cmbOverSize.EditValue = Package.OverSizeTypes.OS1
                                               d.cmdSave.PerformClick()
                                           End Sub)
            Zeigen(f, f.navPackages)
            ' The add click opens the editor whose handler was registered above.
            Klicken(f.ctlPackages, "tbPackageAdd")
            PaketAnlegen(f, "Zweites", "1")
            ' p is kept as a reference, to show that cancelling leaves its weight at 2.5.
            Dim p As Package = tx.GetPackageDetailFromShipment(0)
            Assert.Equal(2, tx.GetTotalPackageCountInShipment)
            Assert.Equal(2, f.ctlPackages.GridView1.RowCount)
            Assert.Equal({"Ersatzteile fUEr KOEln", "ExpressBox", "40", "30", "20", "2,5", "True", "OS1"},
                         {p.Description, p.PackageType_Required.ToString, CStr(p.DimensionLength), CStr(p.DimensionWidth), CStr(p.DimensionHeight), CStr(p.Weight_Required), CStr(p.AdditionalHandling), p.OverSize.ToString})

            ' Bearbeiten: Abbrechen lässt das Paket, Speichern ändert es
            f.ctlPackages.GridView1.FocusedRowHandle = 0
            BeiDialog(Of frmPackageEditor)(Sub(d)
                                               d.txtWeight.Text = "9"
                                               d.cmdCancel.PerformClick()
                                           End Sub)
            Klicken(f.ctlPackages, "tbPackageEdit")
            Assert.Equal(2.5D, p.Weight_Required)
            BeiDialog(Of frmPackageEditor)(Sub(d)
                                               d.txtWeight.Text = "3,75"
                                               d.cmdSave.PerformClick()
                                           End Sub)
            Klicken(f.ctlPackages, "tbPackageEdit")
            ' Read afresh from the transaction, so the check holds whether saving changed p or
            ' replaced it.
            Assert.Equal(3.75D, tx.GetPackageDetailFromShipment(0).Weight_Required)

            ' Löschen nimmt das gewählte Paket
            Klicken(f.ctlPackages, "tbPackageDelete")
            Assert.Equal("Zweites", Assert.Single(Enumerable.Range(0, tx.GetTotalPackageCountInShipment).Select(Function(i) tx.GetPackageDetailFromShipment(i).Description)))
            Assert.Equal(1, f.ctlPackages.GridView1.RowCount)
        End Using
    End Sub

    <Fact>
    Public Sub Senden_zeigt_die_Ablehnung_der_gesperrten_Komponente()
        Using f As New frmShipment(False)
            f.Show()
            Dim meldung As String = Nothing
            BeiMeldung(Sub(m, text)
                           meldung = text
                           m.Close()
                       End Sub)
            ' tbSend is searched for across all of the form's toolbars; sending fails because the
            ' component is locked, and its message is caught by BeiMeldung.
            Klicken(f, "tbSend")
            Assert.Contains("locked", meldung)
            Assert.Contains("UnlockComponent", meldung)
        End Using
    End Sub

    <Fact>
    Public Sub Der_WorldShip_Export_schreibt_je_Paket_eine_Datei_in_Windows_1252()
        ' A unique folder under the temp path keeps the export files apart; Finally deletes it
        ' with its contents even when an assertion fails.
        UPS.WorldShipXML = Path.Combine(Path.GetTempPath, "worldship-" & Guid.NewGuid.ToString("N"))
        Try
            Using f As New frmShipment(False)
                ' The form is never shown; the export works from its transaction alone.
                Dim tx As ShippingTransaction = f.ctlServices.Source
                tx.ConsigneeInformation.CompanyOrName_Required = "Café Crème"
                tx.ConsigneeInformation.City = "Paris"
                tx.Service = ShippingTransaction.ServiceTypes.ExpressSaver
                tx.ShipmentReferenceField1.ReferenceNumberValue = "R1"
                For Each gewicht As Decimal In {1.5D, 12D}
                    ' Two packages should produce two files.
                    tx.AddPackageToShipment(New Package With {.PackageType_Required = Package.PackageTypes.PAK, .Weight_Required = gewicht, .DimensionLength = 30})
                Next
                Klicken(f, "tbXML")
            End Using

            ' Sorting by name is what lets index i match package i in the weight check below.
            Dim dateien As String() = Directory.GetFiles(UPS.WorldShipXML).OrderBy(Function(d) d).ToArray
            Assert.Equal(2, dateien.Length)
            Dim ns As XNamespace = "x-schema:OpenShipments.xdr"
            For i As Integer = 0 To 1
                Dim bytes As Byte() = File.ReadAllBytes(dateien(i))
                ' Reading the bytes as ASCII suffices for the XML declaration; case is ignored.
                Assert.StartsWith("<?xml version=""1.0"" encoding=""windows-1252""?>", Encoding.ASCII.GetString(bytes), StringComparison.OrdinalIgnoreCase)
                ' A single byte E9 shows é encoded in Windows-1252; UTF-8 would store it as the
                ' two bytes C3 A9.
                Assert.Contains(CByte(&HE9), bytes) ' é in Windows-1252
                Dim sendung As XElement = XDocument.Load(dateien(i)).Root.Element(ns + "OpenShipment")
                ' The children of OpenShipment must appear in exactly this order.
                Assert.Equal({"ShipTo", "ShipFrom", "ShipmentInformation", "Package"}, sendung.Elements.Select(Function(e) e.Name.LocalName))
                Assert.Equal({"Café Crème", "Paris"}, {sendung.Element(ns + "ShipTo").Element(ns + "CompanyOrName").Value, sendung.Element(ns + "ShipTo").Element(ns + "CityOrTown").Value})
                Assert.Equal({"Muster GmbH", "Berlin"}, {sendung.Element(ns + "ShipFrom").Element(ns + "CompanyOrName").Value, sendung.Element(ns + "ShipFrom").Element(ns + "CityOrTown").Value})
                Assert.Equal("ExpressSaver", sendung.Element(ns + "ShipmentInformation").Element(ns + "ServiceType").Value)
                Dim paket As XElement = sendung.Element(ns + "Package")
                ' The weight uses a decimal point ("1.5") although the UI formats it with a comma.
                Assert.Equal({"PAK", {"1.5", "12"}(i), "R1", "30"}, {paket.Element(ns + "PackageType").Value, paket.Element(ns + "Weight").Value, paket.Element(ns + "Reference1").Value, paket.Element(ns + "Length").Value})
            Next
        Finally
            Directory.Delete(UPS.WorldShipXML, True)
        End Try
    End Sub

    <Fact>
    Public Sub frmResponse_zeigt_Kosten_und_Gewicht_und_druckt_Bestätigung_und_Etiketten()
        Dim tx As New ShippingTransaction
        Dim antwort As New ShipmentResponse With {.ShipmentIdentificationNumber = "1Z999", .ServiceOptionCharge = 2.5D, .ServiceOptionChargeCurrencyCode = "EUR",
                                                  .TransportationCharge = 10D, .TransportationChargeCurrencyCode = "EUR", .TotalShipmentCharge = 12.5D,
                                                  .TotalShipmentChargeCurrencyCode = "EUR", .BillingWeight = 3D, .BillingWeightUnitOfMeasure = "KGS"}
        For Each nummer As String In {"1Z999A", "1Z999B"}
            ' Each package gets a 672×392 label image bearing its number.
            Dim etikett As New Bitmap(672, 392)
            Graphics.FromImage(etikett).DrawString(nummer, New Font("Arial", 40), Brushes.Black, 10, 10)
            ' Each row holds a tracking number and its label image.
            antwort.GetPackageResultDataTable.Rows.Add(nummer, etikett)
        Next

        Using f As New frmResponse(tx, antwort)
            f.Show()
            ' Amounts are shown with a decimal comma and their currency, for example 2.5 EUR as
            ' "2,5 EUR".
            Assert.Equal({"2,5 EUR", "10 EUR", "12,5 EUR", "3 KGS"}, {f.lblServiceCostValue.Text, f.lblTransportCostValue.Text, f.lblTotalCostValue.Text, f.lblWeightValue.Text})
            ' The packages are numbered from 1, with their tracking numbers.
            Assert.Equal({"Paket 1: 1Z999A", "Paket 2: 1Z999B"}, f.lstPackages.Items.Cast(Of String))

            ' Only PDFs written after this moment count, so older files in the folder are ignored.
            Dim seit As Date = Now
            f.cmdPrint.PerformClick()
            ' die Bestätigung und je Paket ein Etikett
            Dim ende As Date = Now.AddSeconds(60)
            Dim pdfs As String() = {}
            ' The folder is polled every 500 ms for up to 60 s until three non-empty PDFs appear:
            ' the confirmation and one label per package.
            Do While pdfs.Length < 3 AndAlso Now < ende
                Threading.Thread.Sleep(500)
                pdfs = Directory.GetFiles(PdfOrdner, "*.pdf").Where(Function(p) File.GetLastWriteTime(p) >= seit AndAlso New FileInfo(p).Length > 0).ToArray
            Loop
            Assert.Equal(3, pdfs.Length)
        End Using
    End Sub

End Class
