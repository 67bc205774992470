' Edits the pickup section of a configuration file through three bound editors. LoadSettings must
' run before SaveSettings, because it finds or creates the section, rebinds the editors to it and
' subscribes to its changes. Each edit flows from an editor into the section, which raises
' PropertyChanged, and that is relayed as ConfigSettingsChanged. SaveSettings then writes the
' file.
Imports System.Configuration

Public Class PickUpSettingsControl

    Private _config As Configuration
    Private _pickUpSettings As PickUpSettings
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' FÃ¼gen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        LoadText()

    End Sub
    Protected Sub LoadText()
        Me.lblPicUpOffset.Text = My.Resources.PickUpSettingsTranslation.lblPicUpOffset_Text
        ' Expects the radio group to hold at least two items: the first is described as today and
        ' the second as tomorrow.
        Me.rgPicUpOffset.Properties.Items(0).Description = My.Resources.PickUpSettingsTranslation.rgToday_Description
        Me.rgPicUpOffset.Properties.Items(1).Description = My.Resources.PickUpSettingsTranslation.rgTomorrow_Description
        Me.lblPicUpStart.Text = My.Resources.PickUpSettingsTranslation.lblPicUpStart_Text
        Me.lblPicUpEnd.Text = My.Resources.PickUpSettingsTranslation.lblPicUpEnd_Text
    End Sub
    Public Sub LoadSettings(config As Configuration)
        _config = config
        Dim PickUpSettings As PickUpSettings = _config.GetSection("PickUpSettings")
        ' A missing section is created and added to the configuration so that a later save writes
        ' it out.
        If PickUpSettings Is Nothing Then
            PickUpSettings = New PickUpSettings
            _config.Sections.Add("PickUpSettings", PickUpSettings)
        End If
        ' Any earlier binding on the same property is removed first, because adding a second
        ' binding for one property throws. This lets LoadSettings be called again with another
        ' configuration.
        Dim MyBinding As Binding = Me.rgPicUpOffset.DataBindings("EditValue")
        If MyBinding IsNot Nothing Then
            Me.rgPicUpOffset.DataBindings.Remove(MyBinding)
        End If
        ' OnPropertyChanged mode copies each edit into the section at once, which fires the
        ' section's change notification.
        Me.rgPicUpOffset.DataBindings.Add("EditValue", PickUpSettings, "PicUpOffset", False, DataSourceUpdateMode.OnPropertyChanged)
        MyBinding = Me.txtPicUpStart.DataBindings("EditValue")
        If MyBinding IsNot Nothing Then
            Me.txtPicUpStart.DataBindings.Remove(MyBinding)
        End If
        Me.txtPicUpStart.DataBindings.Add("EditValue", PickUpSettings, "PicUpStart", False, DataSourceUpdateMode.OnPropertyChanged)
        MyBinding = Me.txtPicUpEnd.DataBindings("EditValue")
        If MyBinding IsNot Nothing Then
            Me.txtPicUpEnd.DataBindings.Remove(MyBinding)
        End If
        Me.txtPicUpEnd.DataBindings.Add("EditValue", PickUpSettings, "PicUpEnd", False, DataSourceUpdateMode.OnPropertyChanged)
        ' The handler moves from the previous section to the new one, so only the current section
        ' reports changes and repeated loads do not subscribe twice.
        If _pickUpSettings IsNot Nothing Then
            RemoveHandler _pickUpSettings.PropertyChanged, AddressOf ChangeNotifier
        End If
        _pickUpSettings = PickUpSettings
        AddHandler PickUpSettings.PropertyChanged, AddressOf ChangeNotifier
    End Sub
    Public Sub SaveSettings()
        ' Modified mode writes only the sections and properties that changed.
        _config.Save(ConfigurationSaveMode.Modified)
    End Sub

    Public Event ConfigSettingsChanged As EventHandler
    Private Sub ChangeNotifier(sender As Object, e As System.ComponentModel.PropertyChangedEventArgs)
        OnConfigSettingsChanged()
    End Sub
    Protected Sub OnConfigSettingsChanged()
        RaiseEvent ConfigSettingsChanged(Me, New EventArgs)
    End Sub
End Class
