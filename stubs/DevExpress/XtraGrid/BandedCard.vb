' Stand-in für DevExpress.XtraGrid.Views.BandedGrid und .Card (DevExpress WinForms, kommerziell,
' hier nicht erhältlich): Ansichten mit Bändern und Karten. Bänder werden nirgends angelegt, so
' zeigen sie sich wie eine GridView; Zeilenlage und Formularmaße sind Aussehen.
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid

Namespace Global.DevExpress.XtraGrid.Views.BandedGrid

    Public Class BandedGridView
        Inherits GridView
    End Class

    Public Class AdvBandedGridView
        Inherits BandedGridView

        Public Property CustomizationFormBounds As Rectangle
    End Class

    Public Class BandedGridColumn
        Inherits GridColumn

        Public Property RowIndex As Integer
        Public Property RowCount As Integer = 1
    End Class

End Namespace

Namespace Global.DevExpress.XtraGrid.Views.Card

    Public Class CardView
        Inherits DevExpress.XtraGrid.Views.Base.ColumnView
    End Class

End Namespace
