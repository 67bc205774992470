' Stand-in für die Komponente UPSTrackingTool.UPSTrackingService (UPS-Sendungsverfolgung eines
' Drittherstellers). Das Programm setzt nur ihre Einstellungen (FillTrackingService); sie bleibt
' gesperrt wie der Versand (siehe UPSDienst).
Namespace Global.UPSTrackingTool

    Public Class UPSTrackingService
        Inherits Global.UPSTools.UPSDienst
    End Class

End Namespace
