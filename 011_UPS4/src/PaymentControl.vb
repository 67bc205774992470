''' <summary>
''' Lets the user choose how transportation charges are paid and shows the matching detail editor
''' below the choice. Assigning Source calls BindControls, which ties the radio group to the
''' container's TransportationChargesPaymentOption. Each change of the radio value then swaps the
''' child control in pnlControl. That child is always named "Payment" and is fed the matching
''' billing-information part of the same container. Source must be set before any selection change,
''' because each Add method reads from _source.
''' </summary>
Public Class PaymentControl
    Private _source As UPSShippingTool._TransportationPaymentContainer

    Public Sub New()
        InitializeComponent()

        'Menü den Bildschirminhalt bzw -liste befüllen
        Me.rgPaymentType.Properties.Items.Add(New DevExpress.XtraEditors.Controls.RadioGroupItem(UPSShippingTool._TransportationPaymentContainer.TransportationPaymentOptions.Prepaid, My.Resources.PaymentControlTranslation.rgPaymentType_Prepaid_Description))
        Me.rgPaymentType.Properties.Items.Add(New DevExpress.XtraEditors.Controls.RadioGroupItem(UPSShippingTool._TransportationPaymentContainer.TransportationPaymentOptions.BillReceiverBilling, My.Resources.PaymentControlTranslation.rgPaymentType_BillReceiver_Description))
        Me.rgPaymentType.Properties.Items.Add(New DevExpress.XtraEditors.Controls.RadioGroupItem(UPSShippingTool._TransportationPaymentContainer.TransportationPaymentOptions.BillThirdPartyShipper, My.Resources.PaymentControlTranslation.rgPaymentType_BillThirdPartyShipper_Description))
    End Sub

#Region "Property"

    Public Property Source() As UPSShippingTool._TransportationPaymentContainer
        Get
            Return _source
        End Get
        Set(ByVal value As UPSShippingTool._TransportationPaymentContainer)
            ' The test compares references, so assigning the same container instance again does
            ' not rebind. Assigning a different instance rebinds.
            If (Not _source Is value) Then
                _source = value
                Me.BindControls()
            End If
        End Set
    End Property
#End Region

#Region "BindControls()"
    Private Sub BindControls()
        ' Clearing first stops a second assignment from adding another EditValue binding on top of
        ' the old one. Windows Forms rejects two bindings to the same property.
        Me.rgPaymentType.DataBindings.Clear()
        ' OnPropertyChanged writes each radio selection into the container at once rather than on
        ' validation. Formatting is turned off.
        Me.rgPaymentType.DataBindings.Add("EditValue", _source, "TransportationChargesPaymentOption", False, DataSourceUpdateMode.OnPropertyChanged)
    End Sub
#End Region

#Region "OnSelectionChanged"
    Private Sub rgPaymentType_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rgPaymentType.EditValueChanged
        ' The radio items were created in the constructor with the enum values themselves, so
        ' EditValue converts straight back to the option.
        Select Case CType(Me.rgPaymentType.EditValue, UPSShippingTool._TransportationPaymentContainer.TransportationPaymentOptions)
            Case UPSShippingTool._TransportationPaymentContainer.TransportationPaymentOptions.Prepaid
                ' If the panel already holds an editor of the requested kind, it is kept so its
                ' entries survive. For example, going from Prepaid to BillReceiverBilling finds a
                ' PrepaidControl under "Payment", clears the panel and adds a BillReceiverControl.
                If (Not Me.pnlControl.Controls.Item("Payment") Is Nothing) Then
                    If (TypeOf Me.pnlControl.Controls("Payment") Is PrepaidControl) Then
                        Exit Sub
                    Else
                        ' Clear removes every child of the panel, not just the "Payment" control.
                        Me.pnlControl.Controls.Clear()
                    End If
                End If
                Me.AddPrepaidControl()
            Case UPSShippingTool._TransportationPaymentContainer.TransportationPaymentOptions.BillReceiverBilling
                If (Not Me.pnlControl.Controls.Item("Payment") Is Nothing) Then
                    If (TypeOf Me.pnlControl.Controls("Payment") Is BillReceiverControl(Of UPSShippingTool._PBillReceiverContainer)) Then
                        Exit Sub
                    Else
                        Me.pnlControl.Controls.Clear()
                    End If
                End If
                Me.AddBillReceiverControl()
            Case UPSShippingTool._TransportationPaymentContainer.TransportationPaymentOptions.BillThirdPartyShipper
                If (Not Me.pnlControl.Controls.Item("Payment") Is Nothing) Then
                    If (TypeOf Me.pnlControl.Controls("Payment") Is ThirdPartyShipperBillingControl) Then
                        Exit Sub
                    Else
                        Me.pnlControl.Controls.Clear()
                    End If
                End If
                Me.AddThridPartyShipperBillingControl()
        End Select
    End Sub

#End Region

#Region "AddControlsToPanel..."
    Private Sub AddPrepaidControl()
        Dim _prepaidControl As New PrepaidControl()
        ' This name is the key the selection handler looks up to find the current editor.
        _prepaidControl.Name = "Payment"
        _prepaidControl.BackColor = Color.Transparent
        _prepaidControl.Dock = DockStyle.Fill
        ' The prepaid part of the container is wrapped before being given to the editor through
        ' its Source property. The other two editors take their data through SetSource.
        _prepaidControl.Source = New PrepaidWrapper(Me._source.PrepaidBillingInformation())
        Me.pnlControl.Controls.Add(_prepaidControl)
    End Sub

    Private Sub AddBillReceiverControl()
        ' The bill-receiver editor is generic and is closed here over the bill-receiver container
        ' type. The selection handler checks for that same closed type.
        Dim _billReceiverControl As New BillReceiverControl(Of UPSShippingTool._PBillReceiverContainer)()
        _billReceiverControl.Name = "Payment"
        _billReceiverControl.BackColor = Color.Transparent
        _billReceiverControl.Dock = DockStyle.Fill
        ' The bill-receiver information is passed unwrapped, unlike the prepaid and third-party
        ' parts.
        _billReceiverControl.SetSource(Me._source.BillReceiverBillingInformation)
        Me.pnlControl.Controls.Add(_billReceiverControl)
    End Sub

    Private Sub AddThridPartyShipperBillingControl()
        Dim _thirdPartyShipperControl As New ThirdPartyShipperBillingControl()
        _thirdPartyShipperControl.Name = "Payment"
        _thirdPartyShipperControl.BackColor = Color.Transparent
        _thirdPartyShipperControl.Dock = DockStyle.Fill
        ' The third-party part is wrapped before reaching the editor, as the prepaid part is.
        _thirdPartyShipperControl.SetSource(New BillThirdPartyShipperBillingWrapper(Me._source.ThirdPartyShipperBillingInformation()))
        Me.pnlControl.Controls.Add(_thirdPartyShipperControl)
    End Sub
#End Region

End Class
