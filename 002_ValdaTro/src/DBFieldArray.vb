''' <summary>
''' Ein Feld der Datenliste von DBFields: Feldname, Wert und Datentyp.
''' </summary>
Public Class DBFieldArray
    Public FieldName As String
    Public FieldValue As Object
    Public FieldType As DatenTyp

    ''' <summary>
    ''' Datentyp des Feldes; bestimmt, wie DBFields den Wert ins SQL schreibt.
    ''' </summary>
    Public Enum DatenTyp
        Text
        TextMemo
        NText
        NTextMemo
        ZahlINT
        ZahlDBL
        Datum
        Binary
    End Enum
End Class
