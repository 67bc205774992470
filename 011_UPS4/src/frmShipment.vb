' Builds one shipment in a ShippingTransaction that the whole window edits. LoadDefaults fills it
' from the sender data, the notification settings and two configuration sections. BindControls
' then hands its parts, or wrappers around them, to the page controls, and the navigation tree
' decides which page is visible. Senden passes the same transaction to UPSShippingService and
' shows the result in frmResponse. WorldShipExport maps it onto an OpenShipments object and writes
' one XML file per package.
Imports System.Configuration
Imports System.IO
Imports System.Xml.Serialization
Imports UPSShippingTool

''' <summary>
''' Das Sendungsfenster: eine ShippingTransaction mit Absender, Empfänger, Service, Referenzen,
''' Paketen, Nachnahme, Zahlung, Benachrichtigung und Abholung. Senden übergibt sie UPS, der
''' WorldShip-Export schreibt sie als XML-Datei.
''' </summary>
Public Class frmShipment

    ''' <summary>
    ''' This is the only transaction of the window; every page, Senden and WorldShipExport work on
    ''' this one object.
    ''' </summary>
    Private _transaction As New ShippingTransaction

    ''' <summary>
    ''' Was der Schalter bedeutet, sagt der Code nicht (modMain übergibt True beim Start mit /BID,
    ''' frmMain False); er bleibt ohne Wirkung.
    ''' </summary>
    Public Sub New(ByVal Neu As Boolean)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        LoadText()
        ' Defaults come before bindings, so the controls start from the filled values.
        LoadDefaults()
        BindControls()

        tvNavigation.ExpandAll()
        ' Setting SelectedNode raises AfterSelect, which hides every page except the shipper
        ' address.
        tvNavigation.SelectedNode = navAddressShipper

    End Sub

    Private Sub LoadText()
        Me.Text = My.Resources.frmShipmentTranslation.frmShipment_Text
        tbSend.Caption = My.Resources.frmShipmentTranslation.tbSend_Caption
        tbXML.Caption = My.Resources.frmShipmentTranslation.tbXML_Caption
        navAddress.Text = My.Resources.frmShipmentTranslation.navAddress_Text
        navAddressShipper.Text = My.Resources.frmShipmentTranslation.navAddressShipper_Text
        navAddressConsignee.Text = My.Resources.frmShipmentTranslation.navAddressConsignee_Text
        navServices.Text = My.Resources.frmShipmentTranslation.navServices_Text
        navShipmentReferenceCode.Text = My.Resources.frmShipmentTranslation.navShipmentReferenceCode_Text
        navPackages.Text = My.Resources.frmShipmentTranslation.navPackages_Text
        navPackage.Text = My.Resources.frmShipmentTranslation.navPackage_Text
        navPackageService.Text = My.Resources.frmShipmentTranslation.navPackageService_Text
        navPackageCOD.Text = My.Resources.frmShipmentTranslation.navPackageCOD_Text
        navShipmentCOD.Text = My.Resources.frmShipmentTranslation.navShipmentCOD_Text
        navPayment.Text = My.Resources.frmShipmentTranslation.navPayment_Text
        navEmailNotification.Text = My.Resources.frmShipmentTranslation.navEmailNotification_Text
        navOnCallAir.Text = My.Resources.frmShipmentTranslation.navOnCallAir_Text
        grShipmentReferenceCode1.Text = My.Resources.frmShipmentTranslation.grShipmentReferenceCode1_Text
        grShipmentReferenceCode2.Text = My.Resources.frmShipmentTranslation.grShipmentReferenceCode2_Text
    End Sub

    ''' <summary>
    ''' Vorgaben der neuen Sendung: Absender aus der Firmenadresse, Benachrichtigung aus den
    ''' Einstellungen des Benutzers, Abholung und Zahlung aus der .config.
    ''' </summary>
    Private Sub LoadDefaults()
        ' One Try covers all defaults. If a section is missing, GetSection gives Nothing and the
        ' call on it throws, which also skips everything after it; the error is only logged and
        ' the window opens with what was filled so far.
        Try
            With _transaction.ShipperInformation_Required
                .CompanyOrName_Required = UPS.Absender.Name
                .StreetAddress_Required = UPS.Absender.Straße
                .CountryCode = UPS.Absender.Land
                .PostalCode = UPS.Absender.Postleitzahl
                .City_Required = UPS.Absender.Ort
                .TaxIDNumber = UPS.Absender.UstId
            End With
            GetEmailNotificationSettings().FillNotificationSettings(_transaction.ShipmentServiceOptions.QVEmailNotification)

            Dim curConfiguration As System.Configuration.Configuration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)
            CType(curConfiguration.GetSection("PickUpSettings"), PickUpSettings).FillOnCallAir(_transaction.ShipmentServiceOptions.OnCallAir)
            CType(curConfiguration.GetSection("PaymentSettings"), PaymentSettings).FillTransaction(_transaction)
        Catch ex As Exception
            Universal4.FileIO.WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
        End Try
    End Sub

    Private Sub BindControls()
        ctlAddressShipper.SetSource(New ShipperAddressWrapper(_transaction.ShipperInformation_Required))
        ctlAddressConsignee.SetSource(New ConsigneeAddressWrapper(_transaction.ConsigneeInformation))
        ctlServices.Source = _transaction
        ' The reference numbers bind directly to the transaction's reference fields, and
        ' OnPropertyChanged writes each keystroke into them.
        txtShipmentReferenceCode1.DataBindings.Add("EditValue", _transaction.ShipmentReferenceField1, "ReferenceNumberValue", False, DataSourceUpdateMode.OnPropertyChanged)
        txtShipmentReferenceCode2.DataBindings.Add("EditValue", _transaction.ShipmentReferenceField2, "ReferenceNumberValue", False, DataSourceUpdateMode.OnPropertyChanged)
        ' Like ctlServices, the package page gets the whole transaction rather than one part of
        ' it.
        ctlPackages.Source = _transaction
        ctlShipmentCOD.Source = New ShippmentCODWrapper(_transaction.ShipmentServiceOptions.ShipmentCOD_EUOringsOnly)
        ctlPayment.Source = _transaction.ShipmentPaymentInformation.TransportationPaymentInformation_Required
        ctlEmailNotification.Source = New EmailNotificationWrapper(_transaction.ShipmentServiceOptions.QVEmailNotification)
        ctlOnCallAir.Source = _transaction.ShipmentServiceOptions.OnCallAir
    End Sub

#Region "Navigation"
    Private Sub tvNavigation_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvNavigation.AfterSelect
        Dim Seite As Control = Nothing

        ' Pages are picked by node name; any other node, such as a group, falls through to Case
        ' Else.
        Select Case e.Node.Name
            Case "navAddressShipper" : Seite = ctlAddressShipper
            Case "navAddressConsignee" : Seite = ctlAddressConsignee
            Case "navServices" : Seite = ctlServices
            Case "navShipmentReferenceCode" : Seite = pnlShipmentReferenceCode
            Case "navPackages" : Seite = ctlPackages
            Case "navShipmentCOD" : Seite = ctlShipmentCOD
            Case "navPayment" : Seite = ctlPayment
            Case "navEmailNotification" : Seite = ctlEmailNotification
            Case "navOnCallAir" : Seite = ctlOnCallAir
            Case "navPackageService", "navPackageCOD"
                ' Versicherung und Nachnahme gehören zu dem Paket, das in der Paketliste gewählt ist;
                ' ohne Paket bleibt die Seite leer.
                Dim i As Integer = ctlPackages.GridView1.GetDataSourceRowIndex(ctlPackages.GridView1.FocusedRowHandle)
                If i >= 0 Then
                    Dim Paket As Package = _transaction.GetPackageDetailFromShipment(i)
                    If e.Node Is navPackageService Then
                        ctlPackageService.Source = Paket.ServiceOptions
                        Seite = ctlPackageService
                    Else
                        ' A new wrapper is built on every selection, around the CODInformation of
                        ' the package chosen at that moment.
                        ctlPackageCOD.Source = New PackageCODWrapper(Paket.ServiceOptions.CODInformation)
                        Seite = ctlPackageCOD
                    End If
                End If
            Case Else
                ' Eine Gruppe (Adressen, Paket) zeigt ihren ersten Eintrag.
                tvNavigation.SelectedNode = e.Node.Nodes(0)
                Exit Sub
        End Select

        ' Only the chosen page stays visible; when Seite is Nothing, every control in pnlControl
        ' is hidden.
        For Each c As Control In pnlControl.Controls
            c.Visible = c Is Seite
        Next
        If Seite IsNot Nothing Then Auffrischen(Seite)
    End Sub

    ''' <summary>
    ''' Liest die Bindungen einer Seite neu aus der Sendung, die keine Änderungen meldet: die
    ''' Referenznummern etwa stehen auf den Seiten Service und Referenzen.
    ''' </summary>
    Private Shared Sub Auffrischen(ByVal Steuerelement As Control)
        ' ReadValue copies the current source value into the bound control property, and the
        ' recursion reaches bindings on nested controls at any depth.
        For Each b As Binding In Steuerelement.DataBindings
            b.ReadValue()
        Next
        For Each c As Control In Steuerelement.Controls
            Auffrischen(c)
        Next
    End Sub
#End Region

#Region "Toolbar"
    Private Sub BarManager1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarManager1.ItemClick
        ' Items are matched by name, so a renamed bar item no longer triggers its action.
        Select Case e.Item.Name
            Case "tbSend"
                Senden()
            Case "tbXML"
                WorldShipExport()
        End Select
    End Sub

    ''' <summary>
    ''' Übergibt die Sendung UPS und zeigt die Antwort; einen Fehler der Komponente (auch den
    ''' einer gesperrten) zeigt eine Meldung.
    ''' </summary>
    Private Sub Senden()
        Try
            ' A new engine is created for each send. An exception from configuring it, from
            ' ProcessShipment or from the response dialog ends in the Catch below.
            Dim Engine As New UPSShippingService
            FillShippingService(Engine)
            Dim Antwort As ShipmentResponse = Engine.ProcessShipment(_transaction)
            ' The response dialog is modal and disposed afterwards. The window keeps the same
            ' transaction, so pressing send again submits it again.
            Using f As New frmResponse(_transaction, Antwort)
                f.ShowDialog(Me)
            End Using
        Catch ex As Exception
            Universal4.FileIO.WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Schreibt die Sendung für den Import in WorldShip nach UPS.WorldShipXML, in Windows-1252.
    ''' OpenShipments fasst ein Paket: jedes Paket kommt in eine eigene Datei.
    ''' </summary>
    Private Sub WorldShipExport()
        Try
            ' Opened only to read the UPSAccount section for the sender's account number below.
            Dim curConfiguration As System.Configuration.Configuration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)
            ' One OpenShipments object serves all packages. Only its Package part is overwritten
            ' in each pass, so every file repeats the same receiver, sender and shipment data.
            Dim Export As New OpenShipments
            Dim Empfänger As _PConsigneeData = _transaction.ConsigneeInformation
            Dim Absender As _PShipperData = _transaction.ShipperInformation_Required
            Dim Zahlung As _TransportationPaymentContainer = _transaction.ShipmentPaymentInformation.TransportationPaymentInformation_Required

            With Export.OpenShipment.ShipTo
                .CompanyOrName = Empfänger.CompanyOrName_Required
                .Attention = Empfänger.AttentionTo
                .Address1 = Empfänger.StreetAddress_Required
                .CountryTerritory = Empfänger.CountryCode
                .PostalCode = Empfänger.PostalCode
                .CityOrTown = Empfänger.City
                .StateProvinceCounty = Empfänger.StateProvinceCode
                .Telephone = Empfänger.PhoneNumber
                .EmailAddress = Empfänger.EmailAddress
                .TaxIDNumber = Empfänger.TaxIDNumber
                ' The receiver account is taken from the bill-receiver payment data whichever
                ' payment option is set; the chosen option itself goes to BillTransportationTo.
                .ReceiverUpsAccountNumber = Zahlung.BillReceiverBillingInformation.UPSAccountNumber
            End With
            With Export.OpenShipment.ShipFrom
                .CompanyOrName = Absender.CompanyOrName_Required
                .Attention = Absender.AttentionTo
                .Address1 = Absender.StreetAddress_Required
                .CountryTerritory = Absender.CountryCode
                .PostalCode = Absender.PostalCode
                .CityOrTown = Absender.City_Required
                .StateProvinceCounty = Absender.StateProvinceCode
                .Telephone = Absender.PhoneNumber
                .TaxIDNumber = Absender.TaxIDNumber
                .UpsAccountNumber = CType(curConfiguration.GetSection("UPSAccount"), UPSAccountSettings).AccountNumber
            End With
            With Export.OpenShipment.ShipmentInformation
                ' Enum values are exported as their member names through ToString.
                .ServiceType = _transaction.Service.ToString
                .DescriptionOfGoods = _transaction.InternationalAttributes.ShipmentDescription
                .BillTransportationTo = Zahlung.TransportationChargesPaymentOption.ToString
            End With

            Dim Serializer As New XmlSerializer(GetType(OpenShipments))
            ' Taken once, so every file of one export shares the timestamp prefix. The suffix is
            ' the 1-based package number: two packages give <timestamp>_1.xml and
            ' <timestamp>_2.xml. A second export within the same second overwrites these files.
            Dim Zeitpunkt As Date = Now
            ' CreateDirectory does nothing when the folder already exists, so the export also
            ' works when the folder has not been created yet.
            Directory.CreateDirectory(UPS.WorldShipXML)
            ' A shipment without packages writes no file and shows no message.
            For i As Integer = 0 To _transaction.GetTotalPackageCountInShipment - 1
                Dim Paket As Package = _transaction.GetPackageDetailFromShipment(i)
                With Export.OpenShipment.Package
                    .PackageType = Paket.PackageType_Required.ToString
                    .Weight = Paket.Weight_Required
                    .Reference1 = _transaction.ShipmentReferenceField1.ReferenceNumberValue
                    .Reference2 = _transaction.ShipmentReferenceField2.ReferenceNumberValue
                    .Length = Paket.DimensionLength
                    .Width = Paket.DimensionWidth
                    .Height = Paket.DimensionHeight
                End With
                ' XmlSerializer writes the writer's Encoding into the XML declaration. Passing
                ' Schreiber.Encoding to WriteAllText makes the file bytes match that declaration.
                Using Schreiber As New StringWriterWINDOWS1252
                    Serializer.Serialize(Schreiber, Export)
                    File.WriteAllText(Path.Combine(UPS.WorldShipXML, String.Format("{0:yyyyMMddHHmmss}_{1}.xml", Zeitpunkt, i + 1)), Schreiber.ToString, Schreiber.Encoding)
                End Using
            Next
        Catch ex As Exception
            ' An error ends the loop; files already written for earlier packages stay in the
            ' folder.
            Universal4.FileIO.WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

End Class
