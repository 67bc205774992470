' Stand-in für die Komponente UPSShippingTool.UPSShippingService (UPS-Versand eines
' Drittherstellers): Einstellungen aus UPSDienst, die Aufzählungen für Währung und Gewicht und
' der Versandaufruf. Die Komponente bleibt gesperrt (siehe UPSDienst) und lehnt den Versand
' deshalb mit ihrer Fehlermeldung ab; eine Verbindung zu den UPS-Servern hat der Stand-in nicht.
Namespace Global.UPSShippingTool

    Public Class UPSShippingService
        Inherits Global.UPSTools.UPSDienst

        Public Enum CurrencyCodes
            EUR
            AUD
            CAD
            CHF
            CNY
            CZK
            DKK
            GBP
            HKD
            HUF
            JPY
            NOK
            PLN
            SEK
            SGD
            USD
        End Enum

        Public Enum WeightUnitOfMeasure
            KGS
            LBS
        End Enum

        ''' <summary>
        ''' Übermittelt die Sendung an UPS und liefert deren Antwort (Kosten, Gewicht,
        ''' Sendungsnummer, je Paket Trackingnummer und Etikett).
        ''' </summary>
        Public Function ProcessShipment(ByVal Transaction As ShippingTransaction) As ShipmentResponse
            If Not IsUnlocked Then Throw Gesperrt("ProcessShipment")
            Throw New NotSupportedException("UPSShippingService: no connection to the UPS servers.")
        End Function

    End Class

End Namespace
