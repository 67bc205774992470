' Stand-in für DevExpress.XtraEditors.Mask (DevExpress WinForms, kommerziell, hier nicht
' erhältlich): Eingabemasken. Eine numerische Maske lässt die TextEdit einen Decimal-Wert führen;
' Zeitmasken bestimmen das Anzeigeformat der TimeEdit.
Namespace Global.DevExpress.XtraEditors.Mask

    Public Enum MaskType
        None
        Numeric
    End Enum

    Public Class MaskProperties
        Public Property EditMask As String = ""
        Public Property MaskType As MaskType
        Public Property UseMaskAsDisplayFormat As Boolean
    End Class

End Namespace
