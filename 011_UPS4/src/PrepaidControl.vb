Imports UPSShippingTool._PPrePaidContainer
Imports UPSShippingTool._PCreditCardContainer
Imports UPSShippingTool._PQVEmailNotificationContainer
'Code behind of the User control
'Set source via Source property passing object implementing IPrepaid interface
Public Class PrepaidControl
    'Define Constructor
    Sub New()
        MyBase.New()
        'Required for designer support
        InitializeComponent()

        'Add PrePaidBillingOption SHIPPER to Radio Group
        rgPrepaidType.Properties.Items.Add( _
            New DevExpress.XtraEditors.Controls.RadioGroupItem(PrePaidBillingOptions.SHIPPER, My.Resources.PrepaidControlTranslation.rgPrepaidType_UPSAccount_Description))
        'Add PrePaidBillingOption CREDIT_CARD to Radio Group
        rgPrepaidType.Properties.Items.Add( _
            New DevExpress.XtraEditors.Controls.RadioGroupItem(PrePaidBillingOptions.CREDIT_CARD, My.Resources.PrepaidControlTranslation.rgPrepaidType_CreditCard_Description))
    End Sub

    ''' <summary>
    ''' Clearing first keeps repeated Source changes from adding a second EditValue binding to the
    ''' same property. OnPropertyChanged writes the choice back as soon as the radio selection
    ''' changes.
    ''' </summary>
    Private Sub BindControls()
        rgPrepaidType.DataBindings.Clear()
        'Bind rgPrepaidType to property PrepaidType of the object implementing IPrepaid interface
        rgPrepaidType.DataBindings.Add("EditValue", _source, "PrepaidType", False, DataSourceUpdateMode.OnPropertyChanged)
    End Sub


    Private _source As IPrepaid

    Public Property Source() As IPrepaid
        Get
            Return _source
        End Get
        Set(ByVal NewValue As IPrepaid)
            ' Assigning the instance already set does nothing: no rebinding and no second handler.
            If Not (_source Is NewValue) Then
                If Not (_source Is Nothing) Then
                    ' Detach from the old source so its changes no longer raise this control's
                    ' PropertyChanged.
                    RemoveHandler _source.PropertyChanged, AddressOf ChangeNotifier

                End If
                _source = NewValue
                AddHandler _source.PropertyChanged, AddressOf ChangeNotifier
                BindControls()
                'point an existing card control at the new source's card data
                Dim existingCardControl As CreditCardControl = TryCast(pnlControl.Controls("CreditCard"), CreditCardControl)
                If existingCardControl IsNot Nothing Then existingCardControl.Source = _source.CreditCardOptions
            End If
        End Set
    End Property

    Private Sub rgPrepaidType_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rgPrepaidType.EditValueChanged
        'Act according to the billing option selected
        Select Case CType(rgPrepaidType.EditValue, PrePaidBillingOptions)
            Case PrePaidBillingOptions.CREDIT_CARD
                ' The card control is created only once and is found by name, so the Name set
                ' below must stay "CreditCard".
                If pnlControl.Controls("CreditCard") Is Nothing Then
                    'if Prepaid type is CREDIT_CARD
                    'add control for credit card entry if not already added
                    Dim creditCardControl As New CreditCardControl
                    creditCardControl.Name = "CreditCard"
                    creditCardControl.BackColor = Color.Transparent
                    creditCardControl.Dock = DockStyle.Fill
                    'assign the object providing ICreditCard interface as source for the control
                    creditCardControl.Source = _source.CreditCardOptions
                    pnlControl.Controls.Add(creditCardControl)
                End If
            Case PrePaidBillingOptions.SHIPPER
                'if Prepaid type is SHIPPER:
                'remove all controls
                If Not pnlControl.Controls("CreditCard") Is Nothing Then
                    ' Clear removes every child of pnlControl, not just the card control.
                    pnlControl.Controls("CreditCard").Dispose()
                    pnlControl.Controls.Clear()
                End If
        End Select
    End Sub

#Region "Event OnChanged"
    ''' <summary>
    ''' This is a plain EventHandler with empty EventArgs, so listeners are not told which property
    ''' changed.
    ''' </summary>
    Public Event PropertyChanged As EventHandler

    ''' <summary>
    ''' Runs for any property change on the current source.
    ''' </summary>
    Private Sub ChangeNotifier(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs)
        OnPropertyChanged() 'if a child control has been changed, raise own PropertyChanged Event
    End Sub

    Protected Sub OnPropertyChanged() 'Trigger PropertyChanged event
        RaiseEvent PropertyChanged(Me, New EventArgs)
    End Sub
#End Region
End Class
