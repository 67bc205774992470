''' <summary>
''' Gemeinsamer Schlüssel der Lizenzdaten (Lizenz_Module, Lizenzdateien) für Lizenz und die Lizenzformulare.
''' </summary>
Friend Module modLizenz
    Friend SecKey As String = "<SECRET_KEY>"
End Module
