' A user control that lets the user pick a database provider (Access, SQL Server, iAnywhere, and
' optionally none) from a radio group and shows the matching connector control below it.
' LoadSettings reads a named connection string from the executable's configuration and selects the
' matching radio item, and the selection handler then builds a connector seeded from those
' settings. SaveSettings writes the current connector's settings back under the same name, or
' removes the entry when none is chosen. Every provider index is shifted by myItemOffset, so the
' radio items and that offset must change together.
Imports System.Resources
Imports System.Configuration
Imports DevExpress.XtraEditors.Controls
Imports Obvoza.Data.Access
Imports Obvoza.Data.SQLServer
Imports Obvoza.Data.iAnywhere

Public Class ConnectionSettings
	Private connectorControl As BaseConnector = Nothing
	Private mySettings As ConnectionStringSettings = Nothing
	Private myNoneEnabled As Boolean = True
	Private myNoneDescription As String
	''' <summary>
	''' Added to each provider index: 1 while the none item sits at index 0, else 0; SQL Server is
	''' index 2 with none shown and 1 without.
	''' </summary>
	Private myItemOffset As Integer = 1
	''' <summary>
	''' True only inside LoadSettings, so the selection handler keeps mySettings and seeds the new
	''' connector from it.
	''' </summary>
	Private myLoadingSettings As Boolean = False

	Public Sub New()
		' This call is required by the Windows Form Designer.
		InitializeComponent()

		' Add any initialization after the InitializeComponent() call.
		LoadText()
		' LoadText runs while myNoneEnabled is still True, so it labels item 0 as none before this
		' removes it and sets the offset to 0.
		NoneEnabled = False
	End Sub

	Public ReadOnly Property ConnectionInfo() As BaseConnectionInfo
		Get
			If (connectorControl Is Nothing = False) Then
				Return connectorControl.ConnectionInfo
			End If
			Return Nothing
		End Get
	End Property

	Public Property NoneEnabled() As Boolean
		Get
			Return myNoneEnabled
		End Get
		Set(ByVal value As Boolean)
			' Repeated assignments of the same value do nothing, so item 0 is inserted or removed
			' only once per real change.
			If (myNoneEnabled <> value) Then
				myNoneEnabled = value
				If (myNoneEnabled) Then
					Dim It As RadioGroupItem = New RadioGroupItem(False, myNoneDescription)
					rgSelection.Properties.Items.Insert(0, It)
					myItemOffset = 1
				Else
					rgSelection.Properties.Items.RemoveAt(0)
					myItemOffset = 0
				End If
			End If
		End Set
	End Property

	Protected Overridable Sub LoadText()
		Dim oLang As New ResourceManager("Obvoza.Data.ConnectionSettingsTranslation", Me.GetType.Assembly)
		myNoneDescription = oLang.GetString("optConnectNone_Text")
		If (myNoneEnabled) Then
			rgSelection.Properties.Items(0).Description = oLang.GetString("optConnectNone_Text")
		End If
		' Descriptions are set by position, so three provider items must follow the offset.
		rgSelection.Properties.Items(0 + myItemOffset).Description = oLang.GetString("optConnectAccess_Text")
		rgSelection.Properties.Items(1 + myItemOffset).Description = oLang.GetString("optConnectSqlServer_Text")
		rgSelection.Properties.Items(2 + myItemOffset).Description = oLang.GetString("optConnectIAnywhere_Text")
	End Sub


	Public Sub LoadSettings(ByVal SettingsName As String)
		Dim Config As Configuration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)

		mySettings = Config.ConnectionStrings.ConnectionStrings(SettingsName)
		' With no stored entry, selects none (index 0) or clears the selection, and the handler
		' disposes any shown connector.
		If (mySettings Is Nothing = True) Then
			If (myNoneEnabled = True) Then
				rgSelection.SelectedIndex = 0
			Else
				rgSelection.SelectedIndex = -1
			End If
		Else
			myLoadingSettings = True
			If (mySettings.ProviderName = AccessConnectionInfo.GetProviderName) Then
				rgSelection.SelectedIndex = 0 + myItemOffset
			ElseIf (mySettings.ProviderName = SqlServerConnectionInfo.GetProviderName) Then
				rgSelection.SelectedIndex = 1 + myItemOffset
			ElseIf (mySettings.ProviderName = iAnywhereConnectionInfo.GetProviderName) Then
				rgSelection.SelectedIndex = 2 + myItemOffset
			End If
			myLoadingSettings = False
		End If
	End Sub

	Public Sub SaveSettings(ByVal SettingsName As String)
		Dim Config As Configuration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)
		Dim Section As ConnectionStringSettings = Config.ConnectionStrings.ConnectionStrings(SettingsName)

		' No connector means none or nothing is selected; the stored entry is removed only when
		' none is offered, otherwise the configuration is left unchanged.
		If (connectorControl Is Nothing = True) Then
			If (myNoneEnabled = True) Then
				If (Section Is Nothing = False) Then
					Config.ConnectionStrings.ConnectionStrings.Remove(Section)
					Config.Save()
				End If
			End If
		Else
			mySettings = connectorControl.ConnectionInfo.GetConfigurationSettings(SettingsName)
			' A missing entry is created under the name the connector returned; an existing one is
			' updated in place.
			If (Section Is Nothing = True) Then
				Section = New ConnectionStringSettings
				Section.Name = mySettings.Name
				Config.ConnectionStrings.ConnectionStrings.Add(Section)
			End If
			Section.ProviderName = mySettings.ProviderName
			Section.ConnectionString = mySettings.ConnectionString
			Config.Save()
		End If
	End Sub

	''' <summary>
	''' The previous connector is always removed and disposed before the one for the new index is
	''' created.
	''' </summary>
	Private Sub rgSelection_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rgSelection.SelectedIndexChanged
		If (connectorControl Is Nothing = False) Then
			' Replacing a connector outside LoadSettings drops the loaded settings, so the next connector opens empty.
			If (myLoadingSettings = False) Then
				mySettings = Nothing
			End If
			Me.Controls.Remove(connectorControl)
			connectorControl.Dispose()
			connectorControl = Nothing
		End If
		' With none shown, index 0 means no connector.
		If (rgSelection.SelectedIndex = 0 AndAlso myNoneEnabled) Then
			Exit Sub
		End If
		Select Case rgSelection.SelectedIndex
			Case 0 + myItemOffset
				If (mySettings Is Nothing = True) Then
					connectorControl = New AccessConnector
				Else
					connectorControl = New AccessConnector(New AccessConnectionInfo(mySettings))
				End If
			Case 1 + myItemOffset
				If (mySettings Is Nothing = True) Then
					connectorControl = New SqlServerConnector
				Else
					connectorControl = New SqlServerConnector(New SqlServerConnectionInfo(mySettings))
				End If
			Case 2 + myItemOffset
				If (mySettings Is Nothing = True) Then
					connectorControl = New iAnywhereConnector
				Else
					connectorControl = New iAnywhereConnector(New iAnywhereConnectionInfo(mySettings))
				End If
		End Select
		' Index -1 or an index past the three providers leaves no connector to place.
		If (connectorControl Is Nothing = True) Then
			Exit Sub
		End If
		' Placed 41 pixels down, below the radio group, filling the rest and anchored on all sides
		' so it resizes with the control.
		connectorControl.Location = New Point(0, 41)
		connectorControl.Size = New Size(Me.Width, Me.Height - 41)
		connectorControl.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top

		Me.Controls.Add(connectorControl)

	End Sub
End Class
