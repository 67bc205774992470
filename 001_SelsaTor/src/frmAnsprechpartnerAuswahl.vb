Imports System.Data.SqlClient
Imports BelneLin.MyMethods

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmAnsprechpartnerAuswahl
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Disposing this container also disposes every component that was added to it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared without an initializer, so it is Nothing until code assigns a list. Calling a
    ''' member on it before then throws a NullReferenceException.
    ''' </summary>
    Private drChosen As List(Of DataRow)

    ' Layout wird nur noch manuell gespeichert
    Private DoSaveLayout As Boolean

    ''' <summary>
    ''' Integer and Boolean fields start at 0 and False. A dialog used without setting them runs
    ''' with pUserID 0 and pMultiSelect False.
    ''' </summary>
    Private pUserID As Integer
    Private pMultiSelect As Boolean

    Private ParameterFilterString As String
    Private dtAdressen As DataTable ' DataTable, Hilfstable für Ansprechpartnertable mit entsprechender Shortprimarykey
    Private dtNoAccessAdresses As DataTable 'Datatable mit allen geladenen Adressen bei denen man keine zugriffsberechrigung hat
    Private dtüberschrift As DataTable 'sämtliche Spaltenüberschriften 

    ''' <summary>
    ''' DateTime is a value structure, so before its first assignment this holds DateTime.MinValue,
    ''' never Nothing. Any elapsed-time check against it then yields a very large span.
    ''' </summary>
    Private timSuchZeit As DateTime

    ''' <summary>
    ''' Ansprechpartner auswählen: die gewählten Zeilen kommen in die Liste des Aufrufers (dr).
    ''' </summary>
    Public Sub New(ByVal sUserID As Integer, ByVal Multiselect As Boolean, ByRef dr As List(Of DataRow), ByVal Kundennummer As String)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        pUserID = sUserID
        pMultiSelect = Multiselect
        drChosen = dr

        LoadData(Kundennummer)
        LoadLayout()
        GV_Ansprechpartner.OptionsSelection.MultiSelect = pMultiSelect

    End Sub
End Class
