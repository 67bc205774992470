' Tests the program and user settings dialogs opened from frmMain's menu, and checks that what
' they save reaches FillShippingService, the INI file, LadeAbsender and every new frmShipment. The
' constructor starts the database, sets con and Benutzer (employee 1301), cleans up, writes an
' empty INI file and links the test host's default INI path to it; Dispose cleans up again and
' writes the saved config bytes back. The config path and its original bytes are captured in field
' initializers, before any test saves sections. ÜberMenü drives each dialog by registering the
' input callback and then clicking the menu item; NeueSendung reads the defaults a fresh shipment
' window picks up.
Imports System.Configuration
Imports System.IO
Imports Obvoza.Data
Imports UPS4
Imports UPSShippingTool
Imports Xunit

''' <summary>
''' Programm- und Benutzereinstellungen von UPS4 (frmProgrammEinstellungen, frmBenutzerEinstellungen), hinter der
''' Lizenzprüfung: die Tests setzen con und Benutzer selbst. Die .config der Tests (Tests.dll.config) nimmt die
''' gespeicherten Abschnitte auf und wird danach wiederhergestellt. Mitarbeiter 1301 gehört diesen Tests.
''' </summary>
Public Class UPS4SettingsTests
    Implements IDisposable

    Private ReadOnly configDatei As String = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None).FilePath
    ''' <summary>
    ''' Field initializers run before the constructor body, so this snapshot is taken before any
    ''' save in the tests can touch the file.
    ''' </summary>
    Private ReadOnly configGesichert As Byte() = File.ReadAllBytes(configDatei)
    ' Im Programm ist die Standard-INI von UPS4.exe (INISWrite) dessen UPS4.ini (cProgramm.INI); hier läuft der
    ' Testhost: seine Standard-INI verweist auf cProgramm.INI.
    Private ReadOnly ini As String = New cProgramm().INI
    ''' <summary>
    ''' The default INI sits next to the test host executable, with its extension changed to .ini.
    ''' </summary>
    Private ReadOnly standardIni As String = Path.ChangeExtension(Application.ExecutablePath, ".ini")

    Public Sub New()
        DatenbankStarten()
        ' con must be set before Aufräumen, which runs its DELETE statements over it.
        con = DataProvider.GetFromConfiguration("Default")
        ' The e-mail given here is the address that notification source 0 later returns from the
        ' WWS.
        Benutzer = New cBenutzer(1301, "ZZZZ Einstellungen", "wws@example.org", "", "", "")
        Aufräumen()
        ' das Ziel besteht: einen Verweis ins Leere hält Mono für eine Datei, die sich nicht lesen lässt
        File.WriteAllText(ini, "")
        ' Both paths are quoted because they may contain spaces; WaitForExit ensures the link
        ' exists before any test runs.
        Using p As Process = Process.Start("ln", "-s """ & ini.Replace("\", "/") & """ """ & standardIni & """")
            p.WaitForExit()
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Aufräumen()
        File.WriteAllBytes(configDatei, configGesichert)
    End Sub

    Private Sub Aufräumen()
        con.ExecCmd(con.GetCommand("DELETE FROM [UPS_Benutzer] WHERE [WWSUserID] = 1301"))
        ' This removes every Firmenadresse row, since one test inserts a company address without a
        ' key of its own.
        con.ExecCmd(con.GetCommand("DELETE FROM [Firmenadresse]"))
        ' The link is deleted before its target.
        File.Delete(standardIni)
        File.Delete(ini)
    End Sub

    ''' <summary>Öffnet den Dialog über das Menü von frmMain und führt die Eingaben darin aus.</summary>
    Private Shared Sub ÜberMenü(Of T As Form)(menü As Func(Of frmMain, ToolStripMenuItem), eingaben As Action(Of T))
        ' The callback is registered before the click so that it is ready when the dialog opens.
        BeiDialog(eingaben)
        ' The main form exists only for its menu and is disposed once the click returns.
        Using f As New frmMain
            menü(f).PerformClick()
        End Using
    End Sub

    ''' <summary>Die Sendung eines neuen Sendungsfensters mit ihren Vorgaben.</summary>
    Private Shared Function NeueSendung() As ShippingTransaction
        ' Source is read while the form is alive; the returned transaction is used after the form
        ' has been disposed.
        Using f As New frmShipment(False)
            Return f.ctlServices.Source
        End Using
    End Function

#Region "Programmeinstellungen"
    <Fact>
    Public Sub Gespeichertes_UPS_Konto_Proxy_Abholung_und_Zahlung_lesen_FillShippingService_und_eine_neue_Sendung()
        ÜberMenü(Of frmProgrammEinstellungen)(Function(f) f.mnuFileSettingsProgram,
            Sub(d)
                d.UpsAccountSettingsControl1.txtLicencKey.Text = "LIZENZ1"
                d.UpsAccountSettingsControl1.txtUserId.Text = "kunde"
                d.UpsAccountSettingsControl1.txtPassword.Text = "geheim"
                d.UpsAccountSettingsControl1.txtAccountNumber.Text = "A1B2C3"
                ' die Bindungen einer Seite greifen, sobald sie gezeigt wird
                d.tabControl.SelectedTab = d.tabProxy
                d.chkProxyEnabled.Checked = True
                d.txtProxyAddress.Text = "proxy.example.org"
                d.txtProxyPort.Text = "3128"
                d.txtProxyUserId.Text = "pu"
                d.txtProxyPassword.Text = "pk"
                d.tabControl.SelectedTab = d.tabPicUp
                ' Offset 1 moves the pickup to tomorrow, which the assertion below checks as
                ' Today.AddDays(1).
                d.PickUpSettingsControl1.rgPicUpOffset.EditValue = 1
                ' The times are entered as 9:30 AM and 4:45 PM and come back as 24-hour strings,
                ' "09:30" and "16:45".
                d.PickUpSettingsControl1.txtPicUpStart.EditValue = #9:30:00 AM#
                d.PickUpSettingsControl1.txtPicUpEnd.EditValue = #4:45:00 PM#
                ' Absender zahlt mit Kreditkarte
                d.tabControl.SelectedTab = d.tabPayment
                d.PrepaidControl1.rgPrepaidType.EditValue = _PPrePaidContainer.PrePaidBillingOptions.CREDIT_CARD
                ' The card control is found by the key "CreditCard" in the panel; CType fails if a
                ' different control sits there.
                Dim karte As CreditCardControl = CType(d.PrepaidControl1.pnlControl.Controls("CreditCard"), CreditCardControl)
                karte.cmbCardType.EditValue = _PCreditCardContainer.CreditCardTypes.MasterCard
                karte.txtCardNumber.Text = "5555444433332222"
                karte.txtExpirationDate.EditValue = #12/31/2030#
                karte.txtSecurityCode.Text = "123"
                d.cmdSave.PerformClick()
            End Sub)

        Dim engine As New UPSShippingService
        ' FillShippingService copies the saved account and proxy values onto the engine.
        FillShippingService(engine)
        Assert.Equal({"kunde", "geheim", "LIZENZ1"}, {engine.UPSUserID, engine.UPSPassword, engine.UPSAccessLicenseNumber})
        Assert.True(engine.ProxyEnabled)
        ' The port is compared as a string, so "3128" must round-trip unchanged.
        Assert.Equal({"proxy.example.org", "3128", "pu", "pk"}, {engine.ProxyAddress, CStr(engine.ProxyPort), engine.ProxyID, engine.ProxyPassword})
        ' The config is opened afresh, so the account number must have been written to the
        ' UPSAccount section on disk.
        Assert.Equal("A1B2C3", CType(ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None).GetSection("UPSAccount"), UPSAccountSettings).AccountNumber)

        ' eine neue Sendung holt Abholung (PickUpSettings.FillOnCallAir) und Zahlung aus den Einstellungen
        With NeueSendung()
            With .ShipmentServiceOptions.OnCallAir
                ' Dates are compared through ToString; the times are compared as the stored
                ' strings.
                Assert.Equal({Date.Today.AddDays(1).ToString, "09:30", "16:45"}, {.PickUpDate_Required.ToString, .EarliestTimeReady_Required, .LatestTimeReady_Required})
            End With
            With .ShipmentPaymentInformation.TransportationPaymentInformation_Required
                Assert.Equal(_TransportationPaymentContainer.TransportationPaymentOptions.Prepaid, .TransportationChargesPaymentOption)
                Assert.Equal(_PPrePaidContainer.PrePaidBillingOptions.CREDIT_CARD, .PrepaidBillingInformation.PrePaidBillingOption)
                With .PrepaidBillingInformation.BillShipperCreditCard
                    Assert.Equal(_PCreditCardContainer.CreditCardTypes.MasterCard, .CreditCardType_Required)
                    Assert.Equal({"5555444433332222", "123"}, {.CreditCardNumber_Required, .CreditCardSecurityCode})
                    Assert.Equal(#12/31/2030#, .CreditCardExpirationDate_Required)
                End With
            End With
        End With

        ' wieder geöffnet zeigt der Dialog das Gespeicherte; nun zahlt ein Dritter
        ÜberMenü(Of frmProgrammEinstellungen)(Function(f) f.mnuFileSettingsProgram,
            Sub(d)
                Assert.Equal("kunde", d.UpsAccountSettingsControl1.txtUserId.Text)
                Assert.Equal("3128", d.txtProxyPort.Text)
                d.tabControl.SelectedTab = d.tabPayment
                ' Changing the payment type swaps the visible control, so the prepaid part must
                ' hide once third-party billing is chosen.
                Assert.True(d.PrepaidControl1.Visible)
                d.rgPaymentType.EditValue = _TransportationPaymentContainer.TransportationPaymentOptions.BillThirdPartyShipper
                Assert.False(d.PrepaidControl1.Visible)
                d.ThirdPartyShipperBillingControl1.txtUPSAccountNumber.Text = "X9Y8Z7"
                d.ThirdPartyShipperBillingControl1.txtPostalCode.Text = "10115"
                ' das Land schreibt seine Bindung beim Verlassen des Feldes
                d.ThirdPartyShipperBillingControl1.cmbCountryCode.Focus()
                d.ThirdPartyShipperBillingControl1.cmbCountryCode.EditValue = "AT"
                d.cmdSave.Focus()
                d.cmdSave.PerformClick()
            End Sub)
        With NeueSendung().ShipmentPaymentInformation.TransportationPaymentInformation_Required
            Assert.Equal(_TransportationPaymentContainer.TransportationPaymentOptions.BillThirdPartyShipper, .TransportationChargesPaymentOption)
            Assert.Equal({"X9Y8Z7", "10115", "AT"}, {.ThirdPartyShipperBillingInformation.UPSAccountNumber, .ThirdPartyShipperBillingInformation.PostalCode, .ThirdPartyShipperBillingInformation.CountryCode})
        End With
    End Sub

    <Fact>
    Public Sub Die_Vorgaben_der_INI_erreichen_LadeAbsender_und_ein_neues_Paket()
        ' A company address exists, yet the shipper name asserted below comes from the firm name
        ' entered in the dialog.
        con.ExecCmd(con.GetCommand("INSERT INTO [Firmenadresse] ([Name1], [Name2], [Straße], [Land], [Postleitzahl], [Ort], [EU_Nummer]) VALUES ('Müller', '', 'Hauptstraße 1', 'DE', '10115', 'Berlin', '')"))
        ÜberMenü(Of frmProgrammEinstellungen)(Function(f) f.mnuFileSettingsProgram,
            Sub(d)
                d.txtFirmenname.Text = "Versand Süd GmbH"
                d.txtPaketbezeichnung.Text = "Ersatzteile"
                d.txtDatenpfad.Text = "/srv/worldship/xml"
                d.cmdSave.PerformClick()
            End Sub)
        ' The data path is stored under section WorldShip, key XMLpfad, of the linked INI file;
        ' the default "" would mean it was never written.
        Assert.Equal("/srv/worldship/xml", Universal4.FileIO.INIRead(ini, "WorldShip", "XMLpfad", ""))
        LadeAbsender()
        Dim beschreibung As String = Nothing
        Using f As New frmShipment(False)
            f.Show()
            ' The ü of the entered firm name arrives as "UE", for example "Süd" becomes "SUEd".
            Assert.Equal("Versand SUEd GmbH", f.ctlServices.Source.ShipperInformation_Required.CompanyOrName_Required)
            BeiDialog(Of frmPackageEditor)(Sub(d)
                                               beschreibung = d.txtDescription.Text
                                               d.Close()
                                           End Sub)
            ' The package toolbar is the first child of barDockControlTop; adding a package opens
            ' the editor, whose description defaults to the saved package label.
            CType(f.ctlPackages.barDockControlTop.Controls(0), ToolStrip).Items("tbPackageAdd").PerformClick()
        End Using
        Assert.Equal("Ersatzteile", beschreibung)
    End Sub

    <Fact>
    Public Sub Abbrechen_verwirft_nach_einer_Änderung_auf_Nachfrage()
        ' The bytes are taken before both cancel rounds, so any write by either round would show
        ' up in the comparison.
        Dim vorher As Byte() = File.ReadAllBytes(configDatei)
        ' ohne Änderung schließt Abbrechen ohne Nachfrage
        ÜberMenü(Of frmProgrammEinstellungen)(Function(f) f.mnuFileSettingsProgram, Sub(d) d.cmdCancel.PerformClick())
        Dim frage As String = Nothing
        ÜberMenü(Of frmProgrammEinstellungen)(Function(f) f.mnuFileSettingsProgram,
            Sub(d)
                d.UpsAccountSettingsControl1.txtUserId.Text = "verworfen"
                d.txtFirmenname.Text = "Verworfen"
                ' die Nachfrage mit "Nein" beantworten
                BeiMeldung(Sub(m, text)
                               frage = m.Text
                               m.DialogResult = DialogResult.No
                           End Sub)
                d.cmdCancel.PerformClick()
            End Sub)
        ' The prompt carries the dialog's title as its caption.
        Assert.Equal("Programmeinstellungen", frage)
        ' Answering No discards everything: the config is byte-identical and the INI is still the
        ' empty file written by the constructor.
        Assert.Equal(vorher, File.ReadAllBytes(configDatei))
        Assert.Equal("", File.ReadAllText(ini))
    End Sub
#End Region

#Region "Benutzereinstellungen"
    ''' <summary>Stellt die Benachrichtigung im Dialog ein und speichert sie.</summary>
    Private Shared Sub Benachrichtigung(quelle As Integer, adresse As String)
        ÜberMenü(Of frmBenutzerEinstellungen)(Function(f) f.mnuFileSettingsUser,
            Sub(d)
                Dim c As EmailNotificationSettingsControl = d.EmailNotificationSettingsControl1
                Dim txtAddress As Control = c.Controls.Find("txtAddress", True).First
                ' The checkbox is found by name in nested controls, and First throws if it is
                ' absent.
                CType(c.Controls.Find("chkNotificationActive", True).First, CheckBox).Checked = True
                ' die Quelle schreibt ihre Bindung beim Verlassen des Feldes
                c.rgAddressSource.Focus()
                c.rgAddressSource.EditValue = quelle
                If adresse IsNot Nothing Then
                    txtAddress.Focus()
                    txtAddress.Text = adresse
                End If
                c.cmbNotificationReason.EditValue = _PQVEmailNotificationContainer.QVNotificationCodes.Delivery
                c.cmbSubjectType.EditValue = _PQVEmailNotificationContainer.QVSubjectCodes.ShipmentReference1
                ' Focus moves to Save before the click, so the last edited binding is written
                ' before saving.
                d.cmdSave.Focus()
                d.cmdSave.PerformClick()
            End Sub)
    End Sub

    <Fact>
    Public Sub Die_Benachrichtigung_des_Benutzers_kommt_für_beide_Adressquellen_zurück()
        ' die Abschnitte der .config, die eine neue Sendung liest, einmal gespeichert
        ÜberMenü(Of frmProgrammEinstellungen)(Function(f) f.mnuFileSettingsProgram, Sub(d) d.cmdSave.PerformClick())
        ' eigene Adresse: legt die Zeile an
        Benachrichtigung(1, "versand@example.org")
        ' The settings are read back for user 1301 after the dialog has saved them.
        Dim n As EmailNotificationSettings = GetEmailNotificationSettings()
        Assert.True(n.NotificationEnabled)
        Assert.Equal(_PQVEmailNotificationContainer.QVNotificationCodes.Delivery, n.NotificationReason)
        Assert.Equal(1, n.AddressSource)
        Assert.Equal("versand@example.org", n.EmailAddress)
        Assert.Equal(_PQVEmailNotificationContainer.QVSubjectCodes.ShipmentReference1, n.SubjectType)
        ' A new shipment must carry the same notification, with the codes as enum names.
        With NeueSendung().ShipmentServiceOptions.QVEmailNotification
            Assert.True(.QVEmailNotificationFlag)
            Assert.Equal({"Delivery", "versand@example.org", "ShipmentReference1"}, {.QVNotificationCode.ToString, .EmailAddresses_Required, .EmailSubjectCode.ToString})
        End With

        ' Adresse aus der WWS: ändert die Zeile
        Benachrichtigung(0, Nothing)
        n = GetEmailNotificationSettings()
        Assert.Equal(0, n.AddressSource)
        ' With source 0 the address is the one given to cBenutzer in the constructor, not the one
        ' typed earlier.
        Assert.Equal("wws@example.org", n.EmailAddress)
        Assert.Equal("wws@example.org", NeueSendung().ShipmentServiceOptions.QVEmailNotification.EmailAddresses_Required)
        ' The second save updates the existing user row instead of adding another, so the count
        ' stays 1.
        Assert.Equal(1, CInt(con.ExecScalar(con.GetCommand("SELECT COUNT(*) FROM [UPS_Benutzer] WHERE [WWSUserID] = 1301"))))
    End Sub
#End Region

End Class
