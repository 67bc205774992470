' A user control for editing an on-call air pickup request held in a _POnCallAirContainer. Setting
' Source rebinds every editor to that container's properties. The two pickup-time editors pass
' through FormatTime and ParseTime, so the container keeps times as strings while the editors work
' with dates. The enable checkbox drives the Enabled state of both group boxes through bindings
' made in the constructor. Its change handler also recolors the required fields.
Imports UPSShippingTool

Public Class OnCallAirControl


    Sub New()

        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        LoadText()

        ' Each group's Enabled follows the checkbox's Checked value directly, so unchecking
        ' disables every editor in the date and location groups without any event code.
        grPickUpDate.DataBindings.Add("Enabled", chkOnCallAirEnabled, "Checked", False, DataSourceUpdateMode.OnPropertyChanged)
        grPickUpLocation.DataBindings.Add("Enabled", chkOnCallAirEnabled, "Checked", False, DataSourceUpdateMode.OnPropertyChanged)

    End Sub

    ''' <summary>
    ''' Captions are read from the translation resources. This must run after InitializeComponent,
    ''' because it writes to controls the designer creates.
    ''' </summary>
    Private Sub LoadText()
        chkOnCallAirEnabled.Text = My.Resources.OnCallAirControlTranslation.chkOnCallAirEnabled_Text
        grPickUpDate.Text = My.Resources.OnCallAirControlTranslation.grPickUpDate_Text
        lblPickUpDate.Text = My.Resources.OnCallAirControlTranslation.lblPickUpDate_Text
        lblPickUpFrom.Text = My.Resources.OnCallAirControlTranslation.lblPickUpFrom_Text
        lblPickUpTo.Text = My.Resources.OnCallAirControlTranslation.lblPickUpTo_Text
        grPickUpLocation.Text = My.Resources.OnCallAirControlTranslation.grPickUpLocation_Text
        lblContactName.Text = My.Resources.OnCallAirControlTranslation.lblContactName_Text
        lblPhoneNumber.Text = My.Resources.OnCallAirControlTranslation.lblPhoneNumber_Text
        lblRoom.Text = My.Resources.OnCallAirControlTranslation.lblRoom_Text
        lblFloor.Text = My.Resources.OnCallAirControlTranslation.lblFloor_Text
        lblLocation.Text = My.Resources.OnCallAirControlTranslation.lblLocation_Text

    End Sub

    Private _source As _POnCallAirContainer

    Public Property Source() As _POnCallAirContainer
        Get
            Return _source
        End Get
        Set(ByVal value As _POnCallAirContainer)
            ' Assigning the same instance again skips rebinding, so the existing bindings stay in
            ' place.
            If _source IsNot value Then
                _source = value
                BindControls()
            End If
        End Set
    End Property

    Private Sub BindControls()

        ' Source can be set more than once, and WinForms rejects a second binding to the same
        ' "EditValue" property on a control. So the old bindings are removed before new ones are
        ' added.
        chkOnCallAirEnabled.DataBindings.Clear()
        txtPicUpDate.DataBindings.Clear()
        txtPickUpFrom.DataBindings.Clear()
        txtPickUpTo.DataBindings.Clear()
        txtContactName.DataBindings.Clear()
        txtPhoneNumber.DataBindings.Clear()
        txtRoom.DataBindings.Clear()
        txtFloor.DataBindings.Clear()
        txtLocation.DataBindings.Clear()

        chkOnCallAirEnabled.DataBindings.Add("EditValue", _source, "OnCallAirFlag", False, DataSourceUpdateMode.OnPropertyChanged)
        txtPicUpDate.DataBindings.Add("EditValue", _source, "PickUpDate_Required", False, DataSourceUpdateMode.OnPropertyChanged)
        Dim bindTime As Binding
        ' Unlike the other bindings, the time bindings turn formatting on and attach FormatTime
        ' and ParseTime to convert between the stored string and a Date.
        bindTime = New Binding("EditValue", _source, "EarliestTimeReady_Required", True, DataSourceUpdateMode.OnPropertyChanged)
        txtPickUpFrom.DataBindings.Add(bindTime)
        AddHandler bindTime.Format, AddressOf FormatTime
        AddHandler bindTime.Parse, AddressOf ParseTime
        bindTime = New Binding("EditValue", _source, "LatestTimeReady_Required", True, DataSourceUpdateMode.OnPropertyChanged)
        AddHandler bindTime.Format, AddressOf FormatTime
        AddHandler bindTime.Parse, AddressOf ParseTime
        txtPickUpTo.DataBindings.Add(bindTime)
        txtContactName.DataBindings.Add("EditValue", _source, "ContactName_Required", False, DataSourceUpdateMode.OnPropertyChanged)
        txtPhoneNumber.DataBindings.Add("EditValue", _source, "ContactPhoneNumber_Required", False, DataSourceUpdateMode.OnPropertyChanged)
        txtRoom.DataBindings.Add("EditValue", _source, "PickUpSuiteRoom", False, DataSourceUpdateMode.OnPropertyChanged)
        txtFloor.DataBindings.Add("EditValue", _source, "PickUpFloor", False, DataSourceUpdateMode.OnPropertyChanged)
        txtLocation.DataBindings.Add("EditValue", _source, "PickUpLocation", False, DataSourceUpdateMode.OnPropertyChanged)


    End Sub

    Private Sub FormatTime(ByVal sender As Object, ByVal e As ConvertEventArgs)
        If e.DesiredType Is GetType(Object) Then
            ' Given "14:30", hours come from the first two characters (14) and minutes from the
            ' last two (30), giving today's date at 14:30. An empty string is left as it is, so
            ' the editor receives the empty value unchanged.
            Dim timeString As String = CStr(e.Value)
            If timeString.Length <> 0 Then
                Dim extractedTime As Date = Date.Today
                extractedTime = extractedTime.Add(New TimeSpan(Integer.Parse(timeString.Substring(0, 2)), Integer.Parse(timeString.Substring(timeString.Length - 2, 2)), 0))
                e.Value = extractedTime
            End If
        End If
    End Sub

    Private Sub ParseTime(ByVal sender As Object, ByVal e As ConvertEventArgs)
        ' The time is stored as a 24-hour "HH:mm" string, independent of the current culture. FormatTime
        ' expects hours in the first two characters and minutes in the last two.
        If e.DesiredType Is GetType(String) Then
            ' Conversion back only happens when the source property wants a String. Any date part
            ' of the editor value is dropped, keeping just the time of day.
            Dim timeDate As Date = CDate(e.Value)
            Dim extractedTime As String = timeDate.ToString("HH:mm", System.Globalization.CultureInfo.InvariantCulture)
            e.Value = extractedTime
        End If
    End Sub

    Private Sub chkOnCallAirEnabled_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOnCallAirEnabled.EditValueChanged
        Dim backColor As Color
        ' When on-call air is on, the five editors bound to the container's "_Required" properties
        ' get requiredBackColor. Otherwise they revert to white. The room, floor and location
        ' editors are never recolored.
        If chkOnCallAirEnabled.Checked Then
            backColor = requiredBackColor
        Else
            backColor = Color.White
        End If
        txtPicUpDate.BackColor = backColor
        txtPickUpFrom.BackColor = backColor
        txtPickUpTo.BackColor = backColor

        txtContactName.BackColor = backColor
        txtPhoneNumber.BackColor = backColor

    End Sub
End Class
