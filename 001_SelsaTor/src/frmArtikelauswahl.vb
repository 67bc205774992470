' Declares part of a designer-generated DevExpress form whose constructor takes a user ID, a
' multiselect flag and a caller-owned list of DataRow objects. Its fields hold a banded grid view
' with its columns, a search timer and label, and the arguments passed to New. The constructor
' first builds the designer controls, then stores its arguments, then calls
' InitAndCreateFilterString followed by LoadData. The list is kept by reference, so any row added
' to drChosen is seen by the caller.
Imports BelneLin.modFunctions
Imports Universal4.modCrypto
Imports ValdaTro.modDatabase
Imports BelneLin.modLayout
Imports Universal4.modUniversal
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors.Repository

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmArtikelauswahl
    Inherits DevExpress.XtraEditors.XtraForm

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' The grid view and the columns below are declared WithEvents, so methods in this class can
    ''' handle their events with Handles clauses.
    ''' </summary>
    Friend WithEvents gvAnsprechpartner As DevExpress.XtraGrid.Views.BandedGrid.AdvBandedGridView
    Friend WithEvents Kundennummer As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents ID As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents Abteilung As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents Anrede As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents Vorname As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents Nachname As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents Bild As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents Land_Telefon As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents Vorwahl_Telefon As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents Hauptwahl_Telefon As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents Modem As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents Handy As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents Compuserve As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents Land_Fax As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents Vorwahl_Fax As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents Hauptwahl_Fax As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents Adresse As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents EMail As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents Internet As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents Telefon_Privat As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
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
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handlers can work with the grid
    ''' and the label directly.
    ''' </summary>
    Friend WithEvents timSuche As System.Windows.Forms.Timer
    Friend WithEvents lblSuche As DevExpress.XtraEditors.LabelControl

    ''' <summary>
    ''' Holds the same List object the caller passed to New, not a copy, so changes made through
    ''' this field show up in the caller's list.
    ''' </summary>
    Dim drChosen As List(Of System.Data.DataRow)
    Dim pUserID As Int32
    Dim ParameterFilterString As String
    Dim pMultiselect As Boolean
    Dim DoSaveLayout As Boolean
    Dim timSuchZeit As Date

    ''' <summary>
    ''' Artikel auswählen: die gewählten Zeilen kommen in die Liste des Aufrufers (dr).
    ''' </summary>
    Public Sub New(ByVal sUserID As Int32, ByVal Multiselect As Boolean, ByRef dr As List(Of System.Data.DataRow))

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' The arguments are stored after InitializeComponent and before the two calls below, so
        ' anything those calls read from these fields already holds the caller's values.
        pUserID = sUserID
        pMultiselect = Multiselect
        ' Only the reference is copied, so drChosen and the caller's list are one object. ByRef
        ' would let New replace the caller's variable, which this code does not do.
        drChosen = dr

        ' These two calls are the last steps of construction and run in this order once per form
        ' instance, so both finish before the caller can show the form.
        InitAndCreateFilterString()
        LoadData()

    End Sub
End Class
