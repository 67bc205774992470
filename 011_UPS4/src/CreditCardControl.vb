' Edit control for an ICreditCard that binds card type, number, expiration date and security code
' to the matching properties of the assigned Source. Setting Source moves the PropertyChanged
' subscription from the old object to the new one and then rebuilds the bindings. Each change the
' source reports is re-raised as this control's own PropertyChanged. Disposal removes the
' subscription again.
Imports System.ComponentModel
Imports UPSShippingTool._PCreditCardContainer

Public Class CreditCardControl

	Sub New()
		' Dieser Aufruf ist für den Designer erforderlich.
		InitializeComponent()

		' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
		cmbCardType.BackColor = requiredBackColor
		txtCardNumber.BackColor = requiredBackColor
		txtExpirationDate.BackColor = requiredBackColor

		LoadText()
		LoadCardType()
		' Unhooking on Disposed stops the source's event from keeping a reference to the disposed
		' control.
		AddHandler Disposed, AddressOf DetachSource
	End Sub

	Private Sub DetachSource(sender As Object, e As EventArgs)
		If _source IsNot Nothing Then
			RemoveHandler _source.PropertyChanged, AddressOf ChangeNotifier
		End If
	End Sub

	Private Sub LoadText()
		lblCardType.Text = My.Resources.CreditCardControlTranslation.lblCardType_Text
		lblCardNumber.Text = My.Resources.CreditCardControlTranslation.lblCardNumber_Text
		lblExpriationDate.Text = My.Resources.CreditCardControlTranslation.lblExpirationDate_Text
		lblSecurityCode.Text = My.Resources.CreditCardControlTranslation.lblSecurityCode_Text
	End Sub

	Private Sub LoadCardType()
		With cmbCardType.Properties.Items
			.BeginUpdate()
			.Clear()
			' Only these three types are offered, and the items are enum values matching the
			' CardType property bound below.
			.AddRange(New CreditCardTypes() {CreditCardTypes.Visa, CreditCardTypes.MasterCard, CreditCardTypes.Discover})
			.EndUpdate()
		End With
	End Sub

	Private _source As ICreditCard
	Public Property Source As ICreditCard
		Get
			Return _source
		End Get
		Set(value As ICreditCard)
			' Re-assigning the same object does nothing, so the handler is never attached twice
			' and the bindings are not rebuilt needlessly.
			If _source IsNot value Then
				If _source IsNot Nothing Then
					RemoveHandler _source.PropertyChanged, AddressOf ChangeNotifier
				End If

				_source = value
				If _source IsNot Nothing Then
					AddHandler _source.PropertyChanged, AddressOf ChangeNotifier
				End If

				BindControls()
			End If
		End Set
	End Property

	Private Sub BindControls()
		'Erst alle Bindings löschen
		cmbCardType.DataBindings.Clear()
		txtCardNumber.DataBindings.Clear()
		txtExpirationDate.DataBindings.Clear()
		txtSecurityCode.DataBindings.Clear()

		'Jetzt neu binden, wenn Source existiert
		If _source IsNot Nothing Then
			cmbCardType.DataBindings.Add("EditValue", _source, "CardType", False, DataSourceUpdateMode.OnPropertyChanged)
			txtCardNumber.DataBindings.Add("EditValue", _source, "CardNumber", False, DataSourceUpdateMode.OnPropertyChanged)
			txtExpirationDate.DataBindings.Add("EditValue", _source, "ExpirationDate", False, DataSourceUpdateMode.OnPropertyChanged)
			txtSecurityCode.DataBindings.Add("EditValue", _source, "SecurityCode", False, DataSourceUpdateMode.OnPropertyChanged)
		End If
	End Sub

	Public Event PropertyChanged As EventHandler
	''' <summary>
	''' The property name in e is dropped, so listeners only learn that something changed.
	''' </summary>
	Private Sub ChangeNotifier(sender As Object, e As PropertyChangedEventArgs)
		OnPropertyChanged()
	End Sub

	Protected Sub OnPropertyChanged()
		RaiseEvent PropertyChanged(Me, New EventArgs)
	End Sub
End Class
