' Builds a shipping confirmation as a printable page from a UPS shipping transaction and its
' response, plus a culture-aware text comparer. The constructor fills a two-column label/value
' table in display order, using marker rows for the page title, block headings and a final
' row-limit entry. It then attaches the page handler. Printing walks that table once, top to
' bottom, advancing a running vertical position and drawing each row according to its marker. The
' table is the only state shared between the two steps.
#Region "Paketbestätigung"


Public Class cPaketbestätigung
    Inherits System.Drawing.Printing.PrintDocument

#Region "Enumerators"

    Private Enum enumBezeichnung
        MaxZeilen
        Blattüberschrift
        Blocküberschrift
    End Enum

#End Region

    ''' <summary>
    ''' Filled once by the constructor and read on every PrintPage. Rows whose label is an
    ''' enumBezeichnung name act as layout markers; all other rows are printed as "label: value"
    ''' lines.
    ''' </summary>
    Dim dt As New DataTable
    Private Function GetFontHeight(ByVal Graphic As Graphics, ByVal Text As String, ByVal Font As Font) As Single
        Return Graphic.MeasureString(Text, Font).Height
    End Function
    ''' <summary>
    ''' Returns the X offset that centres Text across Region's width, ignoring Region.X. For
    ''' example, a width of 850 and text 250 wide give 300.
    ''' </summary>
    Private Function GetCenterBeginn(ByVal Graphic As Graphics, ByVal Text As String, ByVal Font As Font, ByVal Region As Rectangle) As Single
        Dim SizeLabel As SizeF = Graphic.MeasureString(Text, Font)
        Return (Region.Width - SizeLabel.Width) / 2
    End Function

#Region "Sub New"

    ''' <summary>
    ''' The row order here is the print order. If an exception is thrown, the rows added so far
    ''' stay, but the PrintPage handler is attached only when every step succeeds.
    ''' </summary>
    Sub New(ByVal Transaction As UPSShippingTool.ShippingTransaction, ByVal Response As UPSShippingTool.ShipmentResponse)
        Try
            dt.Columns.Add("Bezeichnung")
            dt.Columns.Add("Wert")

            dt.Rows.Add(enumBezeichnung.Blattüberschrift.ToString, "Versandbestätigung")

            With Transaction
                With .ShipperInformation_Required
                    dt.Rows.Add(enumBezeichnung.Blocküberschrift.ToString, "Absender")
                    dt.Rows.Add("Name", .CompanyOrName_Required)
                    dt.Rows.Add("Straße", .StreetAddress_Required)
                    ' Sender location reads as country, postal code and city, separated by single
                    ' spaces.
                    dt.Rows.Add("Ort", .CountryCode & " " & _
                                             .PostalCode & " " & _
                                             .City_Required)
                End With
                With .ConsigneeInformation
                    dt.Rows.Add(enumBezeichnung.Blocküberschrift.ToString, "Empfänger")
                    dt.Rows.Add("Name", .CompanyOrName_Required)
                    dt.Rows.Add("Straße", .StreetAddress_Required)
                    dt.Rows.Add("Ort", .CountryCode & " " & _
                                             Universal4.Database.NINS(.StateProvinceCode, "", "") & " " & _
                                             .PostalCode & " " & _
                                             .City)
                End With
                dt.Rows.Add(enumBezeichnung.Blocküberschrift.ToString, "Sendung")
                With Response
                    dt.Rows.Add("ShipmentID", .ShipmentIdentificationNumber)
                End With
                ' These rows come from the outer Transaction again, not from Response.
                dt.Rows.Add("Referenznummer 1", .ShipmentReferenceField1.ReferenceNumberValue)
                dt.Rows.Add("Referenznummer 2", .ShipmentReferenceField2.ReferenceNumberValue)
                dt.Rows.Add("Service", .Service.ToString)
                With Response
                    dt.Rows.Add("Servicekosten", .ServiceOptionCharge.ToString & " " & _
                                                           .ServiceOptionChargeCurrencyCode)
                    dt.Rows.Add("Transportkosten", .TransportationCharge.ToString & " " & _
                                                             .TransportationChargeCurrencyCode)
                    dt.Rows.Add("Gesamtkosten", .TotalShipmentCharge.ToString & " " & _
                                                          .TotalShipmentChargeCurrencyCode)
                End With
                ' A cash-on-delivery amount row appears only when the COD flag is set, so the row
                ' count varies by one.
                With .ShipmentServiceOptions.ShipmentCOD_EUOringsOnly
                    If .CODOptionFlag = True Then
                        dt.Rows.Add("Nachnahmebetrag", .CODMonetaryValue.ToString & " " & _
                                                                 .CODCurrencyCode.ToString)
                    End If
                End With
                dt.Rows.Add("Gewicht", Response.BillingWeight.ToString & " " & Response.BillingWeightUnitOfMeasure)
                dt.Rows.Add("Paketanzahl", .GetTotalPackageCountInShipment.ToString)
                dt.Rows.Add(enumBezeichnung.Blocküberschrift.ToString, "Pakete")
                Dim dtPC As DataTable = Response.GetPackageResultDataTable
                For i As Integer = 0 To dtPC.Rows.Count - 1
                    ' Tracking labels are numbered only when there are several packages, e.g.
                    ' "TrackingID 1", "TrackingID 2"; a single package gets plain "TrackingID".
                    If dtPC.Rows.Count > 1 Then
                        dt.Rows.Add("TrackingID " & (i + 1), dtPC.Rows(i).Item("TrackingNumber").ToString)
                    Else
                        dt.Rows.Add("TrackingID", dtPC.Rows(i).Item("TrackingNumber").ToString)
                    End If
                Next
            End With

            dt.Rows.Add(enumBezeichnung.Blocküberschrift.ToString, "Erstellt")
            dt.Rows.Add("Von", Benutzer.Name)
            dt.Rows.Add("Am", Now.ToLongDateString)
            dt.Rows.Add("Um", Now.ToLongTimeString)

            ' Must stay last: Printing reads the final row's value as the line limit and draws the
            ' closing line when it reaches this row.
            dt.Rows.Add(enumBezeichnung.MaxZeilen, "34")

            AddHandler Me.PrintPage, AddressOf Printing
        Catch ex As Exception
            Universal4.FileIO.WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
        End Try
    End Sub

#End Region

    Private Sub Printing(ByVal sender As Object, ByVal e As Printing.PrintPageEventArgs)
        Try
            Using Font12 As New System.Drawing.Font("Arial", 12, FontStyle.Regular), _
                Font12Bold As New System.Drawing.Font("Arial", 12, FontStyle.Bold), _
                Font14BoldItalic As New System.Drawing.Font("Arial", 14, FontStyle.Italic Or FontStyle.Bold), _
                Font18BoldItalic As New System.Drawing.Font("Arial", 18, FontStyle.Italic Or FontStyle.Bold)

            With e.Graphics
                Dim iHeight(2) As Single

                ' Row heights are measured once per page from sample text, so every line of a
                ' given style advances by the same amount.
                iHeight(0) = GetFontHeight(e.Graphics, "ABC", Font12Bold)
                iHeight(1) = GetFontHeight(e.Graphics, "ABC", Font14BoldItalic)
                iHeight(2) = GetFontHeight(e.Graphics, "ABC", Font18BoldItalic)
                Dim GrayBrush As Brush = Brushes.LightGray
                Dim BlackPen As Pen = Pens.Black
                Dim blackBrush As Brush = Brushes.Black

                ' Fixed X positions: label column, value column and right border, in the page's
                ' drawing units.
                Dim LeftMargin As Single = 100
                Dim MiddleMargin As Single = 270
                Dim RightMargin As Single = 750

                Dim StartHeight As Single = 60
                'Abstand
                Dim Distance As Single = 5
                Dim TempDistance As Single = Distance

                ' If there are more rows than the limit plus one, the gap shrinks from 5 to 1 so
                ' the page stays compact. Without COD there are 25 + package-count rows, so with a
                ' limit of 34, 11 or more packages switch to the tight gap.
                If dt.Rows.Item(dt.Rows.Count - 1).Item("Bezeichnung").ToString.ToUpper = "MAXZEILEN" AndAlso _
                    dt.Rows.Count > CInt(dt.Rows.Item(dt.Rows.Count - 1).Item("Wert")) + 1 Then
                    TempDistance = 1
                End If

                For i As Integer = 0 To dt.Rows.Count - 1
                    ' Matching is case-insensitive, so any label equal to a marker name is drawn
                    ' as that marker.
                    Select Case dt.Rows.Item(i).Item("Bezeichnung").ToString.ToUpper
                        Case "MAXZEILEN"
                            'Zeichnet die letzte Linie
                            .DrawLine(BlackPen, LeftMargin - TempDistance, StartHeight, RightMargin, StartHeight)
                        Case "BLATTÜBERSCHRIFT"
                            'Zeichnet den Header
                            .FillEllipse(GrayBrush, 270, 40, 280, 70)
                            .DrawEllipse(BlackPen, 270, 40, 280, 70)
                            .DrawString(dt.Rows.Item(i).Item("Wert").ToString, Font18BoldItalic, blackBrush, GetCenterBeginn(e.Graphics, dt.Rows.Item(i).Item("Wert").ToString, Font18BoldItalic, e.PageBounds), StartHeight)
                            ' The title always uses the full gap of 20, even in compact mode.
                            StartHeight = StartHeight + iHeight(2) + 4 * Distance
                        Case "BLOCKÜBERSCHRIFT"
                            'Zeichnet ein Header
                            If Not i = 0 Then
                                If dt.Rows.Item(i - 1).Item("Bezeichnung").ToString.ToUpper = "BLATTÜBERSCHRIFT" Then
                                    StartHeight += 4 * Distance
                                Else
                                    StartHeight += 4 * TempDistance
                                End If
                            End If
                            ' The box is widened and raised by TempDistance so that its edges line
                            ' up with the left border lines of the data rows.
                            .FillRectangle(GrayBrush, LeftMargin - TempDistance, StartHeight - TempDistance, RightMargin - LeftMargin + TempDistance, iHeight(1) + TempDistance)
                            .DrawRectangle(BlackPen, LeftMargin - TempDistance, StartHeight - TempDistance, RightMargin - LeftMargin + TempDistance, iHeight(1) + TempDistance)
                            .DrawString(dt.Rows.Item(i).Item("Wert").ToString, Font14BoldItalic, blackBrush, LeftMargin, StartHeight)
                            StartHeight = StartHeight + iHeight(1) + 2 * TempDistance
                        Case Else
                            ' A bottom rule is drawn under a data row only when it closes a block:
                            ' when it is the last row or the next row is a block heading.
                            If i = dt.Rows.Count - 1 Then
                                .DrawLine(BlackPen, LeftMargin - TempDistance, StartHeight + iHeight(0) + TempDistance, RightMargin, StartHeight + iHeight(0) + TempDistance)
                            ElseIf dt.Rows.Item(i + 1).Item("Bezeichnung").ToString.ToUpper = "BLOCKÜBERSCHRIFT" Then
                                .DrawLine(BlackPen, LeftMargin - TempDistance, StartHeight + iHeight(0) + TempDistance, RightMargin, StartHeight + iHeight(0) + TempDistance)
                            Else
                                If i = 0 Then
                                    .DrawLine(BlackPen, LeftMargin - TempDistance, StartHeight - 2 * TempDistance, RightMargin, StartHeight - 2 * TempDistance)
                                End If
                                ' A data row directly after the title has no heading box above it,
                                ' so it gets its own spacing and top rule.
                                If i = 1 AndAlso dt.Rows(i - 1).Item("Bezeichnung").ToString.ToUpper = "BLATTÜBERSCHRIFT" Then
                                    StartHeight += 4 * Distance
                                    .DrawLine(BlackPen, LeftMargin - TempDistance, StartHeight - 2 * TempDistance, RightMargin, StartHeight - 2 * TempDistance)
                                End If
                            End If
                            ' These three vertical strokes span from 2 × TempDistance above the
                            ' text to TempDistance below it, so consecutive rows join into
                            ' continuous column borders.
                            .DrawLine(BlackPen, LeftMargin - TempDistance, StartHeight - 2 * TempDistance, LeftMargin - TempDistance, StartHeight + iHeight(0) + TempDistance)
                            .DrawLine(BlackPen, MiddleMargin - TempDistance, StartHeight - 2 * TempDistance, MiddleMargin - TempDistance, StartHeight + iHeight(0) + TempDistance)
                            .DrawLine(BlackPen, RightMargin, StartHeight - 2 * TempDistance, RightMargin, StartHeight + iHeight(0) + TempDistance)
                            .DrawString(dt.Rows.Item(i).Item("Bezeichnung").ToString & ":", Font12, blackBrush, LeftMargin, StartHeight)
                            .DrawString(dt.Rows.Item(i).Item("Wert").ToString, Font12Bold, blackBrush, MiddleMargin, StartHeight)
                            ' Data rows advance by only TempDistance; headings add 2 ×
                            ' TempDistance.
                            StartHeight = StartHeight + iHeight(0) + TempDistance
                    End Select
                Next
            End With
            End Using
        Catch ex As Exception
            Universal4.FileIO.WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
        End Try
    End Sub

End Class

#End Region

''' <summary>
''' Orders items by their string form under the current culture, so numbers sort as text: "10" comes
''' before "9".
''' </summary>
Public Class CurrencySorter
    Implements IComparer
    Private comparer As StringComparer = StringComparer.CurrentCulture

    Public Function Compare(x As Object, y As Object) As Integer Implements System.Collections.IComparer.Compare
        Return comparer.Compare(x.ToString, y.ToString)
    End Function
End Class
