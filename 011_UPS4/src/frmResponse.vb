''' <summary>
''' Die Antwort von UPS auf eine Sendung: Kosten, abgerechnetes Gewicht, die Pakete mit ihren
''' Trackingnummern; druckt die Versandbestätigung und die Etiketten.
''' </summary>
Public Class frmResponse

    ''' <summary>
    ''' Kept next to the response because the printed confirmation needs both.
    ''' </summary>
    Private _transaction As UPSShippingTool.ShippingTransaction
    Private _response As UPSShippingTool.ShipmentResponse

    Public Sub New(ByVal Transaction As UPSShippingTool.ShippingTransaction, ByVal Response As UPSShippingTool.ShipmentResponse)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        _transaction = Transaction
        _response = Response
        LoadText()
        ' LoadResponse reads _response, so it must run after the assignment above.
        LoadResponse()

    End Sub

    Private Sub LoadText()
        Me.Text = My.Resources.frmResponseTranslation.frmResponse_Text
        lblMessage.Text = My.Resources.frmResponseTranslation.TransactionSuccessful_Message
        gbPrice.Text = My.Resources.frmResponseTranslation.gbPrice_Text
        lblServiceCost.Text = My.Resources.frmResponseTranslation.lblServiceCost_Text
        lblTransportCost.Text = My.Resources.frmResponseTranslation.lblTransportCost_Text
        lblTotalCost.Text = My.Resources.frmResponseTranslation.lblTotalCost_Text
        gbWeight.Text = My.Resources.frmResponseTranslation.gbWeight_Text
        lblWeight.Text = My.Resources.frmResponseTranslation.lblWeight_Text
        gbPrinting.Text = My.Resources.frmResponseTranslation.gbPrinting_Text
        cmdPrint.Text = My.Resources.frmResponseTranslation.cmdPrint_Text
        cmdOk.Text = My.Resources.frmResponseTranslation.cmdOk_Text
        cmdCancel.Text = My.Resources.frmResponseTranslation.cmdCancel_Text
    End Sub

    Private Sub LoadResponse()
        With _response
            ' Each amount is shown with its own currency code; the charges are not added up here.
            lblServiceCostValue.Text = .ServiceOptionCharge.ToString & " " & .ServiceOptionChargeCurrencyCode
            lblTransportCostValue.Text = .TransportationCharge.ToString & " " & .TransportationChargeCurrencyCode
            lblTotalCostValue.Text = .TotalShipmentCharge.ToString & " " & .TotalShipmentChargeCurrencyCode
            lblWeightValue.Text = .BillingWeight.ToString & " " & .BillingWeightUnitOfMeasure
            Dim Pakete As DataTable = .GetPackageResultDataTable
            ' Rows count from 0 but the list counts from 1: row 0 appears as package 1 followed by
            ' its TrackingNumber.
            For i As Integer = 0 To Pakete.Rows.Count - 1
                lstPackages.Items.Add(My.Resources.frmResponseTranslation.package_Text & " " & (i + 1) & ": " & Pakete.Rows(i).Item("TrackingNumber").ToString)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Druckt auf dem Standarddrucker die Versandbestätigung und je Paket sein Etikett.
    ''' </summary>
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        Try
            ' The confirmation prints before any label, so an exception here stops the run before
            ' any label is printed.
            Using Bestätigung As New cPaketbestätigung(_transaction, _response)
                Bestätigung.Print()
            End Using
            ' One label per row of the package result table. The LabelImage cell must hold an
            ' Image, or the cast throws and the rest of the labels are skipped.
            For Each Paket As DataRow In _response.GetPackageResultDataTable.Rows
                Using Etikett As New UPSLabelDocument(CType(Paket.Item("LabelImage"), Image))
                    Etikett.Print()
                End Using
            Next
        Catch ex As Exception
            ' The error is logged and shown, and the dialog stays open, so printing can be tried
            ' again.
            Universal4.FileIO.WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
