''' <summary>
''' Handler signature for config-settings-changed notifications: a sender plus plain EventArgs.
''' </summary>
Public Delegate Sub ConfigSettingsChangedEventHandler(ByVal sender As Object, ByVal e As System.EventArgs)
