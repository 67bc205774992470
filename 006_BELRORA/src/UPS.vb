''' <summary>
''' Builds and previews a printable shipping confirmation from a DataTable whose rows carry a
''' "Bezeichnung" tag and a "Wert" value. The shared Versandbestätigung_Drucken checks the table,
''' wraps it in a new instance through the private constructor, hooks the PrintPage handler and
''' shows a modal print preview. The handler walks the rows in order, drawing a sheet heading, block
''' heading bars, separator lines or framed label/value rows by tag, and moves a shared vertical
''' cursor down after each. Everything goes on one page, because e.HasMorePages is never set.
''' </summary>
Public Class UPS
    Inherits System.Drawing.Printing.PrintDocument

#Region "Struct / Enums"


	''' <summary>
	''' Enumeration zur Festlegung der Schriftrichtung (in Bezug auf GetFontSize()
	''' </summary>
	''' <remarks></remarks>
	Public Enum enumBezeichnung
		''' <summary>
		''' Tags that rows carry in the "Bezeichnung" column; the print handler matches them as
		''' upper-cased string literals, not through this enum.
		''' </summary>
		MaxZeilen
		Blattüberschrift
		Blocküberschrift
	End Enum

	''' <summary>
	''' Selects which dimension of the measured text GetFontSize returns.
	''' </summary>
	Public Enum enumSchrift
		Breite
		Höhe
	End Enum


#End Region
#Region "Properties"


    ''' <summary>
    ''' Table being printed. The constructor replaces this empty instance with the caller's table
    ''' reference, so rows are read from the caller's object at print time.
    ''' </summary>
    Private dt_class As New DataTable

#End Region
#Region "New"

    ''' <summary>
    ''' Private, so instances come only from Versandbestätigung_Drucken, which has already rejected
    ''' a null or empty table.
    ''' </summary>
    Private Sub New(ByRef dt_temp As DataTable)
		dt_class = dt_temp
	End Sub

#End Region
#Region "Functions"


	''' <summary>
	''' Used with the sample text "ABC" to get one line height per font, which the handler uses as
	''' its row pitch.
	''' </summary>
	Private Function GetFontHeight(ByVal Graphic As Drawing.Graphics, _
								   ByVal Text As String, _
								   ByVal Font As Drawing.Font) As Single

		Return Graphic.MeasureString(Text, Font).Height
	End Function

    ''' <summary>
    ''' Measures once and returns either width or height; any other enum value skips both cases and
    ''' returns 0, the default for Single.
    ''' </summary>
    Private Function GetFontSize(ByVal Graphic As Drawing.Graphics, _
                                 ByVal Text As String, _
                                 ByVal Font As Drawing.Font, _
                            ByVal Richtung As enumSchrift) As Single

        Dim sngTemp As System.Drawing.SizeF

        sngTemp = Graphic.MeasureString(Text, Font)

        Select Case Richtung
            Case enumSchrift.Breite
                Return sngTemp.Width
            Case enumSchrift.Höhe
                Return sngTemp.Height
        End Select
    End Function


    ''' <summary>
    ''' Returns the x offset that centres the text in the given width, e.g. a width of 850 and text
    ''' 250 wide give (850 - 250) / 2 = 300. Region.X is not added, so the result is relative to the
    ''' left edge of the region.
    ''' </summary>
    Private Function GetCenterBeginn(ByVal Graphic As Drawing.Graphics, _
								     ByVal Text As String, _
								     ByVal Font As Drawing.Font, _
                             ByVal Region As System.Drawing.Rectangle) As Single

        Dim sngTemp As System.Drawing.SizeF

        sngTemp = Graphic.MeasureString(Text, Font)

        Return (Region.Width - sngTemp.Width) / 2
    End Function

#End Region
#Region "Versandbestätigung_Drucken"

    ''' <summary>
    ''' Draws all rows at once. sngTop is the running y position, and each row case advances it by
    ''' its own height plus spacing.
    ''' </summary>
    Friend Sub Printing_UPS_Versandbestätigung(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim fontS As New Drawing.Font("Arial", 12, Drawing.FontStyle.Regular)
        Dim fontB As New Drawing.Font("Arial", 12, Drawing.FontStyle.Bold)
        Dim fontSurrHead As New Drawing.Font("Arial", 14, Drawing.FontStyle.Italic Or Drawing.FontStyle.Bold)
        Dim fontHead As New Drawing.Font("Arial", 18, Drawing.FontStyle.Italic Or Drawing.FontStyle.Bold)
        ' Index 0 holds the bold body font height, 1 the block heading height and 2 the sheet
        ' heading height.
        Dim singFontHeigth(2) As Single
        Dim bHighlight As Boolean
        Dim brushFoot As Drawing.Brush = Drawing.Brushes.LightGray
        Dim penFrame As Drawing.Pen = Drawing.Pens.Black
        Dim brushText As Drawing.Brush = Drawing.Brushes.Black

        ' Ränder und Abstandsdefinitionen
        Dim sngLeft As Single = 100
        ' The label column starts at sngLeft, values start here, and sngRight is the right frame
        ' edge.
        Dim sngBezeichnungRight As Single = 270
        Dim sngRight As Single = 750
        Dim sngTop As Single = 60
        Dim sngAbstand2 As Single = 5   ' Müssten eigentlich die Abstände sein. Aus irgendeinem Grund müssen sie erheblich größer sein, was eventuell an der Auflösung liegen kann
        ' Working spacing that may drop to 1 below. sngAbstand2 keeps 5 for the gaps around
        ' headings.
        Dim sngAbstand As Single = sngAbstand2
        Dim intLineInx As Integer

        ' Liste der SteuerStrings:
        '
        ' MaxZeilen:Anzahl
        ' Blattüberschrift:Text
        ' Blocküberschrift:Text
        ' :Bezeichnung:Wert

#Region "Höhe der Schriftarten ermitteln"


        ' Höhe der Schriftarten ermitteln
        singFontHeigth(0) = GetFontHeight(e.Graphics, "ABC", fontB)
        singFontHeigth(1) = GetFontHeight(e.Graphics, "ABC", fontSurrHead)
        singFontHeigth(2) = GetFontHeight(e.Graphics, "ABC", fontHead)

#End Region

        ' Initialisieren
        intLineInx = 0
        ' The check that follows reads the last row directly, which needs at least one row. If
        ' that row is MAXZEILEN with Wert 10 and the table has 13 rows, 13 > 11 shrinks the
        ' spacing to 1. A non-numeric Wert makes the CType conversion throw.
        bHighlight = False


        ' Falls das letzte DatenElement einigen
        If dt_class.Rows(dt_class.Rows.Count - 1)("Bezeichnung").ToString.ToUpper = "MAXZEILEN" Then
            ' Falls das letzte Element übergessen wird kommt es zu einen Fehler
            If dt_class.Rows.Count > CType(dt_class.Rows(dt_class.Rows.Count - 1)("Wert"), Integer) + 1 Then
                ' Bindestrich ist zu lang
                sngAbstand = 1
            End If
        End If

        For intLineInx = 0 To dt_class.Rows.Count - 1
            ' Tags are compared upper-cased, so the case of the source text does not matter.
            Select Case dt_class.Rows(intLineInx)("Bezeichnung").ToString.ToUpper
                ' Draws a horizontal rule at the current y without moving the cursor.
                Case "MAXZEILEN"
                    ' An dieser Stelle Bindestrich
                    e.Graphics.DrawLine(penFrame, sngLeft - sngAbstand, sngTop, sngRight, sngTop)

                ' The ellipse has fixed page coordinates, independent of sngTop, so it only sits
                ' behind the title while the title is the first row.
                Case "BLATTÜBERSCHRIFT"
                    ' Hintergrundellipse
                    e.Graphics.FillEllipse(brushFoot, 270, 40, 280, 70)
                    e.Graphics.DrawEllipse(penFrame, 270, 40, 280, 70)
                    e.Graphics.DrawString(dt_class.Rows(intLineInx)("Wert").ToString, fontHead, brushText, GetCenterBeginn(e.Graphics, dt_class.Rows(intLineInx)("Wert").ToString, fontHead, e.PageBounds), sngTop)

                    ' With the spacing of 5, the cursor moves past the title by its height plus
                    ' 20.
                    sngTop = sngTop + singFontHeigth(2) + (4 * sngAbstand2)

                Case "BLOCKÜBERSCHRIFT"
                    ' Falls davor nicht schon BLOCKÜBERSCHRIFT kam, die ersten 4*Abstand als paar Zeilen vergeudet, damit Block größer wird
                    If intLineInx <> 0 Then
                        ' A gap of 4 * sngAbstand2 is always 20, while 4 * sngAbstand is 20 or 4,
                        ' depending on the MAXZEILEN check. The first row gets no gap.
                        If dt_class.Rows(intLineInx - 1)("Bezeichnung").ToString.ToUpper = "BLATTÜBERSCHRIFT" Then
                            ' Falls BLOCKÜBERSCHRIFT direkt unter der BLATTÜBERSCHRIFT kommt
                            sngTop += 4 * sngAbstand2
                        Else
                            sngTop += 4 * sngAbstand
                        End If
                    End If

                    ' The bar spans x from sngLeft - a to sngRight, since its width adds a back.
                    ' With a = 5 that is 95 to 750, which lines it up with the row frames.
                    e.Graphics.FillRectangle(brushFoot, sngLeft - sngAbstand, sngTop - sngAbstand, sngRight - sngLeft + sngAbstand, singFontHeigth(1) + sngAbstand)
                    e.Graphics.DrawRectangle(penFrame, sngLeft - sngAbstand, sngTop - sngAbstand, sngRight - sngLeft + sngAbstand, singFontHeigth(1) + sngAbstand)
                    e.Graphics.DrawString(dt_class.Rows(intLineInx)("Wert").ToString, fontSurrHead, brushText, sngLeft, sngTop)
                    sngTop = sngTop + singFontHeigth(1) + (2 * sngAbstand)

                ' Label/value rows, including rows with an empty Bezeichnung.
                Case Else
                    ' The last row closes the frame with a bottom line at its lower edge.
                    If intLineInx = dt_class.Rows.Count - 1 Then
                        ' Unterer Abgrenzungsstrich
                        e.Graphics.DrawLine(penFrame, sngLeft - sngAbstand, sngTop + singFontHeigth(0) + sngAbstand, sngRight, sngTop + singFontHeigth(0) + sngAbstand)

                    Else
                        ' The row closes its frame when the next row opens a new block, because
                        ' the heading bar draws its own border.
                        If dt_class.Rows(intLineInx + 1)("Bezeichnung").ToString.ToUpper = "BLOCKÜBERSCHRIFT" Then
                            ' Unterer Abgrenzungsstrich falls der nächste Block eine BLOCKÜBERSCHRIFT hat
                            e.Graphics.DrawLine(penFrame, sngLeft - sngAbstand, sngTop + singFontHeigth(0) + sngAbstand, sngRight, sngTop + singFontHeigth(0) + sngAbstand)

                        Else
                            ' A first row has no bar above it, so a top rule is drawn instead.
                            If intLineInx = 0 Then
                                ' Oberer Abgrenzungsstrich
                                e.Graphics.DrawLine(penFrame, sngLeft - sngAbstand, sngTop - (2 * sngAbstand), sngRight, sngTop - (2 * sngAbstand))
                            End If
                            ' A data row directly under the sheet title gets the same 20-unit gap
                            ' as a block heading plus a top rule. Rows under a block heading rely
                            ' on the bar instead.
                            If intLineInx = 1 Then
                                If dt_class.Rows(intLineInx - 1)("Bezeichnung").ToString.ToUpper = "BLATTÜBERSCHRIFT" Then
                                    ' Falls vorher eine Blatt Überschrift war, nachfolgendes ein Block
                                    ' Die ersten 4*Abstand als paar Zeilen vergeudet, damit Block größer wird
                                    sngTop += 4 * sngAbstand2
                                    ' Oberer Abgrenzungsstrich
                                    e.Graphics.DrawLine(penFrame, sngLeft - sngAbstand, sngTop - (2 * sngAbstand), sngRight, sngTop - (2 * sngAbstand))

                                End If
                            End If

                        End If
                    End If
                    ' linker Strich
                    e.Graphics.DrawLine(penFrame, sngLeft - sngAbstand, sngTop - (2 * sngAbstand), sngLeft - sngAbstand, sngTop + singFontHeigth(0) + sngAbstand)

                    ' mittlerer Strich (Vertikale Grenze)
                    e.Graphics.DrawLine(penFrame, sngBezeichnungRight - sngAbstand, sngTop - (2 * sngAbstand), sngBezeichnungRight - sngAbstand, sngTop + singFontHeigth(0) + sngAbstand)


                    ' rechter Strich
                    e.Graphics.DrawLine(penFrame, sngRight, sngTop - (2 * sngAbstand), sngRight, sngTop + singFontHeigth(0) + sngAbstand)


                    ' Rows with an empty label print only the value, as a continuation line.
                    If dt_class.Rows(intLineInx)("Bezeichnung").ToString <> "" Then
                        e.Graphics.DrawString(dt_class.Rows(intLineInx)("Bezeichnung").ToString & ":", fontS, brushText, sngLeft, sngTop)
                    End If
                    e.Graphics.DrawString(dt_class.Rows(intLineInx)("Wert").ToString, fontB, brushText, sngBezeichnungRight, sngTop)

                    ' Row pitch is h + a, but the vertical strokes reach from sngTop - 2a to
                    ' sngTop + h + a. With h = 20 and a = 5, a row at 200 spans 190 to 225 and the
                    ' next at 225 spans 215 to 250, so the strokes overlap into continuous lines.
                    sngTop = sngTop + singFontHeigth(0) + sngAbstand

            End Select
        Next

        ' Only the fonts are created here. The brushes and pen are stock system objects and are
        ' left undisposed.
        fontS.Dispose()
        fontB.Dispose()
        fontSurrHead.Dispose()
        fontHead.Dispose()
        fontS = Nothing
        fontB = Nothing
        fontSurrHead = Nothing
        fontHead = Nothing
	End Sub

    ''' <summary>
    ''' Entry point. Nothing is printed until the user prints from the preview.
    ''' </summary>
    Public Shared Sub Versandbestätigung_Drucken(ByRef dt As System.Data.DataTable)
        Dim upsDokument As UPS
        Dim dlg As System.Windows.Forms.PrintPreviewDialog

        ' The null and empty checks protect the handler, which reads the last row unconditionally.
        If dt Is Nothing Then Exit Sub
        If dt.Rows.Count <= 0 Then Exit Sub

        upsDokument = New UPS(dt)
        ' The class has no OnPrintPage override, so without this handler the preview would render
        ' blank pages.
        AddHandler upsDokument.PrintPage, AddressOf upsDokument.Printing_UPS_Versandbestätigung
        dlg = New System.Windows.Forms.PrintPreviewDialog
        dlg.ShowIcon = False
        dlg.Document = upsDokument
        ' Modal, so the disposals below run only after the preview closes.
        dlg.ShowDialog()

        dlg.Dispose()
        upsDokument.Dispose()
        dlg = Nothing
        upsDokument = Nothing
    End Sub


#End Region
End Class
