' Stand-in für die gemeinsamen Einstellungen der beiden UPS-Komponenten (Versand
' UPSShippingTool.UPSShippingService und Sendungsverfolgung UPSTrackingTool.UPSTrackingService):
' Freischaltung, Zeitlimit, Proxy und UPS-Zugangsdaten.
' Die Lizenz der Komponenten bleibt in Kraft: der Stand-in kennt keinen gültigen
' Freischaltschlüssel, UnlockComponent nimmt keinen an und IsUnlocked bleibt False.
Namespace Global.UPSTools

    Public MustInherit Class UPSDienst

        ''' <summary>
        ''' Immer False: kein Schlüssel schaltet den Stand-in frei.
        ''' </summary>
        Public ReadOnly Property IsUnlocked As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Nimmt keinen Schlüssel an und gibt zurück, ob die Komponente freigeschaltet ist (nie).
        ''' </summary>
        Public Function UnlockComponent(ByVal UnlockKey As String) As Boolean
            Return IsUnlocked
        End Function

        ''' <summary>
        ''' Ausnahme, mit der eine gesperrte Komponente jeden Aufruf an UPS ablehnt.
        ''' </summary>
        Protected Function Gesperrt(ByVal Aktion As String) As InvalidOperationException
            Return New InvalidOperationException(String.Format("{0}: The component is locked. {1} requires a call to UnlockComponent with a valid unlock key.", Me.GetType.Name, Aktion))
        End Function

        Public Property ConnectionTimeout As Integer
        Public Property ProxyEnabled As Boolean
        Public Property ProxyAddress As String
        Public Property ProxyPort As Integer
        Public Property ProxyID As String
        Public Property ProxyPassword As String
        Public Property UPSUserID As String
        Public Property UPSPassword As String
        Public Property UPSAccessLicenseNumber As String

    End Class

End Namespace
