' Stand-in für DevExpress.LookAndFeel und DevExpress.Skins (DevExpress WinForms, kommerziell,
' hier nicht erhältlich): Skins sind nur Aussehen; Name und Stil werden gespeichert.
Imports System.ComponentModel

Namespace Global.DevExpress.LookAndFeel

    Public Class DefaultLookAndFeel
        Inherits Component

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
    End Class

    Public Class UserLookAndFeel
        Public Property SkinName As String = ""
        Public Property Style As LookAndFeelStyle
    End Class

    Public Enum LookAndFeelStyle
        Skin
    End Enum

End Namespace

Namespace Global.DevExpress.Skins

    Public NotInheritable Class SkinManager
        ''' <summary>
        ''' Skins für Formulare: unter Windows Forms ohne Wirkung.
        ''' </summary>
        Public Shared Sub EnableFormSkins()
        End Sub
    End Class

End Namespace

Namespace Global.DevExpress.Data

    Public Enum ColumnSortOrder
        None
        Ascending
    End Enum

    Public Enum SummaryItemType
        Count
    End Enum

End Namespace
