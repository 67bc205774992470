Partial Class frmAnsprechpartnerAuswahl
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents Modem_Privat As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents Handy_Privat As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents Compuserve_Privat As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents Fax_Privat As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents Straße_Privat As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents EMailPrivat As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents PLZ_Privat As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents Internet_Privat As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents Ort_Privat As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents Geburtstag As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents APSprache As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents Bildpfad As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents VisitenkartenPfad As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents SkypeUsername As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents EMail_Betreff As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents Notizen As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents gcol_Ersatz1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents gcol_Ersatz2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents gcol_Ersatz3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents gcol_Ersatz4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents gcol_Ersatz5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents gcolInaktiv As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents timSuche As System.Windows.Forms.Timer
    Friend WithEvents lblSuche As DevExpress.XtraEditors.LabelControl
    Friend WithEvents bsiAPseit As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents beiAPseit As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemDateEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents gcol_Angelegt_Am As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents gcol_Angelegt_Von As DevExpress.XtraGrid.Columns.GridColumn

End Class
