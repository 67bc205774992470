' Generic data-entry control that binds an account-number box and a postal-code box two-way to the
' UPSAccountNumber and PostalCode properties of any T. It colours both boxes with
' requiredBackColor. The boxes stay unbound until SetSource supplies an object.
Imports System.ComponentModel

Public Class BillReceiverControl(Of T)

	Public Sub New()
		Me.New(False)
	End Sub

	''' <summary>
	''' Passing True skips LoadText so a derived class can set its captions itself; the public
	''' constructor passes False.
	''' </summary>
	Protected Sub New(InitalizeOnly As Boolean)
		' Dieser Aufruf ist für den Designer erforderlich.
		InitializeComponent()

		' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
		txtUPSAccountNumber.BackColor = requiredBackColor
		txtPostalCode.BackColor = requiredBackColor

		If InitalizeOnly = False Then
			LoadText()
		End If
	End Sub

	Protected Overridable Sub LoadText()
		lblUPSAccountNumber.Text = My.Resources.BillReceiverControlTranslation.lblUPSAccountNumber_Text
		lblPostalCode.Text = My.Resources.BillReceiverControlTranslation.lblPostalCode_Text
	End Sub

	Protected _source As T
	Public Overridable Sub SetSource(Source As T)
		_source = Source
		BindControls()
	End Sub

	Protected Overridable Sub BindControls()
		' Clearing first lets SetSource run repeatedly, since adding a second binding to EditValue
		' would throw.
		txtUPSAccountNumber.DataBindings.Clear()
		txtPostalCode.DataBindings.Clear()

		' OnPropertyChanged writes each edit to the source at once rather than on validation.
		txtUPSAccountNumber.DataBindings.Add("EditValue", _source, "UPSAccountNumber", False, DataSourceUpdateMode.OnPropertyChanged)
		txtPostalCode.DataBindings.Add("EditValue", _source, "PostalCode", False, DataSourceUpdateMode.OnPropertyChanged)
	End Sub

	Public Event PropertyChanged As EventHandler
	Protected Sub ChangeNotifier(sender As Object, e As PropertyChangedEventArgs)
		OnPropertyChanged()
	End Sub

	Protected Sub OnPropertyChanged()
		RaiseEvent PropertyChanged(Me, New EventArgs)
	End Sub

End Class
