' Edits a shipment's service, Saturday delivery flag, two reference numbers and description. Each
' editor is bound to a ShippingTransaction or to one of its sub-objects. The constructor fills in
' the captions and a fixed list of five service types, but nothing is bound until Source is
' assigned. Assigning a different transaction clears every binding and rebinds all five editors.
' Each edit is written back on every property change rather than on validation.
Option Explicit On
Option Strict On
Imports UPSShippingTool.ShippingTransaction

Public Class ServicesControl

#Region " Declarations "
    Private _source As UPSShippingTool.ShippingTransaction
#End Region

#Region " Constructors "
    Public Sub New()
        ' dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        LoadText()
        LoadServices()
    End Sub

#End Region

#Region " Private Functions "

    Private Sub LoadText()
        lblService.Text = My.Resources.ServicesControlTranslation.lblService_Text
        chkSaturdayDelivery.Text = My.Resources.ServicesControlTranslation.chkSaturdayDelivery_Text
        lblReferenceNumber1.Text = My.Resources.ServicesControlTranslation.lblReferenceNumber1_Text
        lblReferenceNumber2.Text = My.Resources.ServicesControlTranslation.lblReferenceNumber2_Text
        lblShipmentDescription.Text = My.Resources.ServicesControlTranslation.lblShipmentDescription_Text

    End Sub

    Private Sub LoadServices()
        ' The items are ServiceTypes values themselves, so the selected value is what the binding
        ' writes to Service.
        cmbService.Properties.Items.AddRange(New Object() {ServiceTypes.Express, ServiceTypes.ExpressPlus, ServiceTypes.ExpressSaver, ServiceTypes.Standard, ServiceTypes.ExpedTruck})
    End Sub


#End Region

#Region " Properties "

    Public Property Source() As UPSShippingTool.ShippingTransaction
        Get
            Return _source
        End Get
        Set(ByVal value As UPSShippingTool.ShippingTransaction)
            ' Assigning the same instance is ignored, so the bindings are rebuilt only for a new
            ' transaction.
            If _source IsNot value Then
                _source = value
                BindControls()
            End If
        End Set
    End Property

#End Region

#Region " Private Functions "

    Private Sub BindControls()
        ' Clearing first keeps each editor from holding two EditValue bindings after Source
        ' changes.
        cmbService.DataBindings.Clear()
        chkSaturdayDelivery.DataBindings.Clear()
        txtReferenceNumber1.DataBindings.Clear()
        txtReferenceNumber2.DataBindings.Clear()
        txtShipmentDescription.DataBindings.Clear()
        cmbService.DataBindings.Add("EditValue", _source, "Service", False, DataSourceUpdateMode.OnPropertyChanged)
        ' These bindings hold the sub-object instances read at this moment. The value must not be
        ' Nothing, because its sub-objects are read here. A sub-object replaced later on the same
        ' transaction is not picked up until another transaction is assigned.
        chkSaturdayDelivery.DataBindings.Add("EditValue", _source.ShipmentServiceOptions, "SaturdayDeliveryFlag", False, DataSourceUpdateMode.OnPropertyChanged)
        txtReferenceNumber1.DataBindings.Add("EditValue", _source.ShipmentReferenceField1, "ReferenceNumberValue", False, DataSourceUpdateMode.OnPropertyChanged)
        txtReferenceNumber2.DataBindings.Add("EditValue", _source.ShipmentReferenceField2, "ReferenceNumberValue", False, DataSourceUpdateMode.OnPropertyChanged)
        txtShipmentDescription.DataBindings.Add("EditValue", _source.InternationalAttributes, "ShipmentDescription", False, DataSourceUpdateMode.OnPropertyChanged)

    End Sub
#End Region


End Class
