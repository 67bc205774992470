' Edits account credentials stored in a custom configuration section named "UPSAccount".
' LoadSettings finds or creates that section and binds the four text boxes to it. Edits are pushed
' into the section as they happen, and each section property change is re-raised as
' ConfigSettingsChanged. SaveSettings writes the configuration back and depends on LoadSettings
' having run first, since _config is assigned only there.
Imports System.ComponentModel

Public Class UPSAccountSettingsControl
    Private _config As System.Configuration.Configuration

    Public Sub New()
        InitializeComponent()

        ' The four credential boxes get the required-field background.
        txtLicencKey.BackColor = requiredBackColor
        txtUserId.BackColor = requiredBackColor
        txtPassword.BackColor = requiredBackColor
        txtAccountNumber.BackColor = requiredBackColor

        LoadText()
    End Sub

#Region " Load Text "

    Protected Sub LoadText()
        Me.lblLicencKey.Text = My.Resources.UPSUserAccountSettingsTranslation.lblLicencKey_Text
        Me.lblUserId.Text = My.Resources.UPSUserAccountSettingsTranslation.lblUserId_Text
        Me.lblPassword.Text = My.Resources.UPSUserAccountSettingsTranslation.lblPassword_Text
        Me.lblAccountNumber.Text = My.Resources.UPSUserAccountSettingsTranslation.lblAccountNumber_Text
    End Sub

#End Region

#Region " Load Settings "

    Public Sub LoadSettings(ByVal Config As System.Configuration.Configuration)

        _config = Config

        ' GetSection returns Nothing when the section is absent, which the next check handles.
        Dim _UPSAccountSettings As UPSAccountSettings = CType(_config.GetSection("UPSAccount"), UPSAccountSettings)

        If (_UPSAccountSettings Is Nothing) Then
            ' A new, empty section is added to the configuration so that a later save writes it.
            _UPSAccountSettings = New UPSAccountSettings()
            _config.Sections.Add("UPSAccount", _UPSAccountSettings)
        End If

        Dim _binding As System.Windows.Forms.Binding

        ' Removing any existing Text binding lets LoadSettings run again, for another
        ' configuration, without duplicate-binding errors.
        _binding = txtLicencKey.DataBindings("Text")
        If (Not _binding Is Nothing) Then
            txtLicencKey.DataBindings.Remove(_binding)
        End If
        txtLicencKey.DataBindings.Add("Text", _UPSAccountSettings, "AccessLicencNumber", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)

        _binding = txtUserId.DataBindings("Text")
        If (Not _binding Is Nothing) Then
            txtUserId.DataBindings.Remove(_binding)
        End If
        txtUserId.DataBindings.Add("Text", _UPSAccountSettings, "UserId", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)

        _binding = txtPassword.DataBindings("Text")
        If (Not _binding Is Nothing) Then
            txtPassword.DataBindings.Remove(_binding)
        End If
        txtPassword.DataBindings.Add("Text", _UPSAccountSettings, "Password", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)

        _binding = txtAccountNumber.DataBindings("Text")
        If (Not _binding Is Nothing) Then
            txtAccountNumber.DataBindings.Remove(_binding)
        End If
        txtAccountNumber.DataBindings.Add("Text", _UPSAccountSettings, "AccountNumber", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)

        ' Each call attaches the handler to the section object it just loaded.
        AddHandler _UPSAccountSettings.PropertyChanged, AddressOf ChangeNotifier

    End Sub

#End Region

#Region " Save Settings "

    Public Sub SaveSettings()
        ' Modified mode writes only changed sections. This throws if LoadSettings has not supplied
        ' _config.
        _config.Save(System.Configuration.ConfigurationSaveMode.Modified)
    End Sub

#End Region

#Region " Event ConfigSettingsChanged Implementation "

    Public Event ConfigSettingsChanged As EventHandler

    ''' <summary>
    ''' Every property change, whichever property it is, turns into one generic event whose sender
    ''' is this control rather than the settings object.
    ''' </summary>
    Private Sub ChangeNotifier(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs)
        OnConfigSettingsChanged()
    End Sub

    Protected Sub OnConfigSettingsChanged()
        RaiseEvent ConfigSettingsChanged(Me, New EventArgs())
    End Sub

#End Region

End Class
