Option Infer Off
Option Strict On
Option Explicit On


#Region "Structure-Namespace"
Friend Class MyDatatypes


#Region "Structures"

#Region "Errorlogging"

    ''' <summary>
    ''' Holds everything sent in one error-report mail: the error message, the mail header, customer
    ''' data and program location.
    ''' </summary>
    Friend Structure ErrorMail
        ''' <summary>
        ''' Speichert die Fehlermeldung.
        ''' </summary>
        Friend Fehlermeldung As String
        ''' <summary>
        ''' The nested members are structures, so they are value types. Copying an ErrorMail copies
        ''' Header, Kunde and Programm with it. Their String fields stay Nothing until they are set.
        ''' </summary>
        Friend Header As ErrorMailHeader
        Friend Kunde As ErrorMailKunde
        Friend Programm As ErrorMailProgramm
    End Structure

    Friend Structure ErrorMailHeader
        ''' <summary>
        ''' Speichert die Absenderadresse für das Errormailing ab.
        ''' </summary>
        Friend Absender As String
        ''' <summary>
        ''' Speichert die Empfängeradresse für das Errormailing ab.
        ''' </summary>
        Friend Empfänger As String
        ''' <summary>
        ''' Speichert die Mailbetreffzeile für das Errormailing ab.
        ''' Hier kann eine eigene Nachricht eingegeben werden.
        ''' Standardeintrag hat die Kundendaten
        ''' </summary>
        Friend Betreff As String
    End Structure

    Friend Structure ErrorMailKunde
        ''' <summary>
        ''' Speichert die Kundennummer für das Errormailing ab.
        ''' </summary>
        Friend Firma As String
        ''' <summary>
        ''' Speichert einen Benutzerkommentar für das Errormailing ab.
        ''' Es kann also ein Text eingegeben werden, der neben dem Versand
        ''' von Fehler-Logdateien auch gleich mit versendet wird.
        ''' </summary>
        Friend Benutzer As String
    End Structure

    ''' <summary>
    ''' Form and function name show where in the program the error occurred.
    ''' </summary>
    Friend Structure ErrorMailProgramm
        ''' <summary>
        ''' Speichert den Progammnamen für das Errormailing ab.
        ''' </summary>
        Friend Name As String
        ''' <summary>
        ''' Speichert den aktuellen Formularnamen für das Errormailing ab.
        ''' </summary>
        Friend Formular As String
        ''' <summary>
        ''' Speichert die aktuelle Funktion im Programm für das Errormailing ab.
        ''' Es kann sich hierbei um einen Subnamen oder einen Funktionsnamen handeln.
        ''' </summary>
        Friend Funktion As String
    End Structure

#End Region 'Ende: Errorlogging

#End Region 'Ende: Structures

End Class
#End Region 'Ende: Namespace
