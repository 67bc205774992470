''' <summary>
''' A one-page print document. The instance itself holds no data; everything it prints comes from
''' the Shared properties.
''' </summary>
Public Class Berichtsheft
    Inherits System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' The constructor has an empty body, so VB calls the parameterless PrintDocument constructor
    ''' implicitly. It does not attach Printing to PrintPage; Drucken does that. A Berichtsheft
    ''' created any other way draws nothing on its page until that handler is added.
    ''' </summary>
    Sub New()
    End Sub
#Region "Declarations"
    ''' <summary>
    ''' Breite and Höhe take the implicit values 0 and 1. GetFontSize is the only shown code that
    ''' takes this enum, and every call site passes one of these two members.
    ''' </summary>
    Private Enum enumSchrift
        Breite
        Höhe
    End Enum
#End Region 'Declarations

#Region "Functions"
    ''' <summary>
    ''' Measures Text in Font and returns its width or its height. Case 0 and 1 match Breite and
    ''' Höhe only because of their order in enumSchrift, so reordering the enum swaps the results.
    ''' Any other value returns 0.
    ''' </summary>
    Private Function GetFontSize(ByVal Graphic As System.Drawing.Graphics, ByVal Text As String, ByVal Font As System.Drawing.Font, ByVal Richtung As enumSchrift) As Single
        ' A Single starts at 0. When Richtung matches neither Case, the function returns that
        ' starting value rather than a measurement.
        Dim retVal As Single
        Dim sizeText As SizeF

        ' MeasureString works in the Graphics' current page unit, so the result is in the same
        ' units as the hard-coded layout numbers. The string is measured with no width limit.
        ' Width and Height both come from this one call, and the caller keeps only one of them.
        sizeText = Graphic.MeasureString(Text, Font)

        Select Case Richtung
            Case 0 'BREITE
                retVal = sizeText.Width
            Case 1 'HÖHE
                retVal = sizeText.Height
        End Select

        Return retVal
    End Function
#End Region 'Functions

#Region "Methods"
    ''' <summary>
    ''' PrintPage handler that draws the whole form. All positions are absolute numbers in the
    ''' Graphics default units, hundredths of an inch on a printer page. They ignore e.MarginBounds,
    ''' so the layout does not adapt to paper size or margins.
    ''' </summary>
    Friend Sub Printing(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' This counter is shared by all three loops of this method: the two over the signature
        ' columns and the one over the 30 grid rows. Each For statement resets it, so its initial
        ' 0 is never read.
        Dim intZaehler As Integer = 0
        ' PosiArray holds the four column centres of the signature box. PosiArray2 and PosiArray3
        ' hold the 30 text and hours origins, PosiArray4 the top of each day's block, and
        ' PosiArray5 the seven header value origins.
        Dim PosiArray As List(Of Point)
        Dim PosiArray2 As List(Of Point)
        Dim PosiArray3 As List(Of Point)
        Dim PosiArray4 As List(Of Point)
        Dim PosiArray5 As List(Of Point)
        ' Filled once, just before the rotation for the day names, and read again when that
        ' rotation is undone. Nothing between those two points may change it.
        Dim sizeTempText As SizeF


        ' A single Point reused for every stored origin. Point is a structure, so each Add stores
        ' a copy of its current X and Y, and later changes to posiTemp leave earlier list entries
        ' unchanged. X and Y are Integer, so every fractional coordinate assigned here is rounded
        ' to a whole unit.
        Dim posiTemp As Point

        ' Its fields are Integer, but every value assigned to it below is already a whole number
        ' (50, 1020, 700, 110), so nothing is lost in the conversion.
        Dim rectAuswertung As Rectangle
        ' The daily entry grid between the header and the signature box. Its Top, Bottom, Left and
        ' Right drive every row line, column line and text origin computed later.
        Dim rectRechnung As Rectangle

        ' The right edge of the printed area. Both boxes end here, as do the right-half header
        ' lines at y 115 and y 83. Name's underline uses the literal 750 instead, so it does not
        ' follow a change to this value.
        Dim ausgabeBreite As Single = 750
        ' Set only once, from the grid height, after rectRechnung is complete.
        Dim zeilenAbstand As Single

        ' The left margin shared by both boxes and by the left-hand header labels, so all of them
        ' line up at x 50.
        Dim abstandX As Single = 50
        ' Reused for two font heights. It holds the 10-point regular height for the lower header
        ' rows and for Name, and the 14-point bold height only while the title label and its value
        ' origin are placed.
        Dim hoeheText As Single

        ' 1 Ebene für Xaxis, YAxis
        Dim tempY As Single = 1130
        ' Used two ways in the header. On the lowest row it holds only a label width. On the later
        ' rows it holds an absolute x position that moves rightward across the row.
        Dim tempX As Single = 0


        ' -------------------------------------- 
        PosiArray = New List(Of Point)
        ' All five lists start empty on every call. Their indices are valid only after the code
        ' that fills them has run in this same call, so no index may be read before that code.
        PosiArray2 = New List(Of Point)
        PosiArray3 = New List(Of Point)
        PosiArray4 = New List(Of Point)
        PosiArray5 = New List(Of Point)

        ' Signature box: X 50, Y 1130 - 110 = 1020, Width 750 - 50 = 700, Height 110, so its
        ' bottom is at 1130.
        rectAuswertung.X = abstandX
        ' Y 1020 puts the box bottom at tempY = 1130. Every text position inside the signature box
        ' is measured from its Top or Bottom, so changing tempY moves all of them together.
        rectAuswertung.Y = tempY - 110
        rectAuswertung.Width = ausgabeBreite - rectAuswertung.X
        rectAuswertung.Height = tempY - rectAuswertung.Y

        ' Drawn with the one-unit gray system pen, which is used for every rule on the form. All
        ' printed labels use Brushes.Gray and all filled-in values use Brushes.Black, so the form
        ' prints in gray and the data in black.
        e.Graphics.DrawRectangle(Pens.Gray, rectAuswertung)
        ' The two larger rectangles, 1 and 2 units outside the first, make the frame three lines
        ' thick. The grid box below uses the same method.
        e.Graphics.DrawRectangle(Pens.Gray, rectAuswertung.Left - 1, rectAuswertung.Top - 1, rectAuswertung.Width + 2, rectAuswertung.Height + 2)
        e.Graphics.DrawRectangle(Pens.Gray, rectAuswertung.Left - 2, rectAuswertung.Top - 2, rectAuswertung.Width + 4, rectAuswertung.Height + 4)

        ' Width / 4 = 175 gives four columns with centres at Left + (i - 1) * 175 + 87.5, that is
        ' 137.5, 312.5 and 487.5, rounded when stored in a Point. Dividers are drawn at 225, 400
        ' and 575, each doubled 1 unit to the right.
        For intZaehler = 1 To 3
            ' VB's "/" divides as Double. Assigning to an Integer rounds a half to the even
            ' neighbour, so the centres 137.5, 312.5 and 487.5 are stored as 138, 312 and 488.
            posiTemp.X = rectAuswertung.Left + ((intZaehler - 1) * rectAuswertung.Width / 4) + (rectAuswertung.Width / 4 / 2)
            ' Y 1025 is the top edge of the three date values drawn at the end of this method.
            ' That is 75 units above the signature lines at y 1100.
            posiTemp.Y = rectAuswertung.Top + 5
            PosiArray.Add(posiTemp)

            ' Three passes give three dividers but four columns, so the fourth centre (662.5,
            ' Bemerkungen) is added on the last pass.
            If intZaehler = 3 Then
                ' Uses intZaehler rather than intZaehler - 1, which gives the centre of the column
                ' to the right of the third divider. 662.5 is stored as 662 by the same
                ' half-to-even rounding.
                posiTemp.X = rectAuswertung.Left + ((intZaehler) * rectAuswertung.Width / 4) + (rectAuswertung.Width / 4 / 2)
                PosiArray.Add(posiTemp)
            End If

            ' Each pass draws the right edge of the column whose centre was just stored, so passes
            ' 1 to 3 separate columns 1 and 2, 2 and 3, and 3 and 4. No divider is drawn at the
            ' box's own left or right edge, because the frame already covers those.
            e.Graphics.DrawLine(Pens.Gray, CSng(rectAuswertung.Left + ((intZaehler) * rectAuswertung.Width / 4)), rectAuswertung.Top, CSng(rectAuswertung.Left + ((intZaehler) * rectAuswertung.Width / 4)), rectAuswertung.Bottom)
            ' A second line one unit to the right makes each divider two units thick, the same as
            ' the doubled lines inside the grid.
            e.Graphics.DrawLine(Pens.Gray, CSng(rectAuswertung.Left + ((intZaehler) * rectAuswertung.Width / 4) + 1), rectAuswertung.Top, CSng(rectAuswertung.Left + ((intZaehler) * rectAuswertung.Width / 4) + 1), rectAuswertung.Bottom)
        Next
        ' Signature lines sit 30 above the box bottom, inset 10 from each column edge.
        For intZaehler = 0 To 3
            ' Four passes, one per column including Bemerkungen. At y 1100 they give the segments
            ' 60 to 215, 235 to 390, 410 to 565 and 585 to 740.
            e.Graphics.DrawLine(Pens.Gray, CSng(rectAuswertung.Left + ((intZaehler) * rectAuswertung.Width / 4) + 10), rectAuswertung.Bottom - 30, CSng(rectAuswertung.Left + ((intZaehler + 1) * rectAuswertung.Width / 4) - 10), rectAuswertung.Bottom - 30)
        Next
        ' Subtracting half the measured width centres each label on its column.
        e.Graphics.DrawString("Auszubildender", New Font("Arial", 7, FontStyle.Regular), Brushes.Gray, PosiArray(0).X - GetFontSize(e.Graphics, "Auszubildender", New Font("Arial", 7, FontStyle.Regular), enumSchrift.Breite) / 2, rectAuswertung.Bottom - 26)
        e.Graphics.DrawString("Unterschrift und Datum", New Font("Arial", 7, FontStyle.Regular), Brushes.Gray, PosiArray(0).X - GetFontSize(e.Graphics, "Unterschrift und Datum", New Font("Arial", 7, FontStyle.Regular), enumSchrift.Breite) / 2, rectAuswertung.Bottom - 14)

        ' The same centring, on the second column's stored centre 312.
        e.Graphics.DrawString("Ausbildender bzw. Ausbilder", New Font("Arial", 7, FontStyle.Regular), Brushes.Gray, PosiArray(1).X - GetFontSize(e.Graphics, "Ausbildender bzw. Ausbilder", New Font("Arial", 7, FontStyle.Regular), enumSchrift.Breite) / 2, rectAuswertung.Bottom - 26)
        e.Graphics.DrawString("Unterschrift und Datum", New Font("Arial", 7, FontStyle.Regular), Brushes.Gray, PosiArray(1).X - GetFontSize(e.Graphics, "Unterschrift und Datum", New Font("Arial", 7, FontStyle.Regular), enumSchrift.Breite) / 2, rectAuswertung.Bottom - 14)

        ' The same centring, on the third column's stored centre 488.
        e.Graphics.DrawString("Gesetzlicher Vertreter", New Font("Arial", 7, FontStyle.Regular), Brushes.Gray, PosiArray(2).X - GetFontSize(e.Graphics, "Gesetzlicher Vertreter", New Font("Arial", 7, FontStyle.Regular), enumSchrift.Breite) / 2, rectAuswertung.Bottom - 26)
        e.Graphics.DrawString("Unterschrift und Datum", New Font("Arial", 7, FontStyle.Regular), Brushes.Gray, PosiArray(2).X - GetFontSize(e.Graphics, "Unterschrift und Datum", New Font("Arial", 7, FontStyle.Regular), enumSchrift.Breite) / 2, rectAuswertung.Bottom - 14)

        ' Bemerkungen gets only this first label line; no "Unterschrift und Datum" line is drawn
        ' under it.
        e.Graphics.DrawString("Bemerkungen", New Font("Arial", 7, FontStyle.Regular), Brushes.Gray, PosiArray(3).X - GetFontSize(e.Graphics, "Bemerkungen", New Font("Arial", 7, FontStyle.Regular), enumSchrift.Breite) / 2, rectAuswertung.Bottom - 26)

        ' The grid runs from Y 140 to 25 above the signature box: Height = 1020 - 140 - 25 = 855,
        ' so its bottom is at 995.
        rectRechnung.X = abstandX
        ' A fixed top at 140 leaves room above for the three header rows, whose underlines lie at
        ' 115, 83 and 51.
        rectRechnung.Y = 140
        rectRechnung.Width = ausgabeBreite - rectRechnung.X
        ' Derived from the signature box. Moving or resizing that box changes the grid height, and
        ' with it zeilenAbstand and every row line and text origin in the grid.
        rectRechnung.Height = rectAuswertung.Top - rectRechnung.Y - 25

        ' The same triple frame as the signature box, here around x 50 to 750 and y 140 to 995.
        e.Graphics.DrawRectangle(Pens.Gray, rectRechnung)
        e.Graphics.DrawRectangle(Pens.Gray, rectRechnung.Left - 1, rectRechnung.Top - 1, rectRechnung.Width + 2, rectRechnung.Height + 2)
        e.Graphics.DrawRectangle(Pens.Gray, rectRechnung.Left - 2, rectRechnung.Top - 2, rectRechnung.Width + 4, rectRechnung.Height + 4)

        ' The day column is the first 25 units of the grid.
        e.Graphics.DrawLine(Pens.Gray, rectRechnung.Left + 25, rectRechnung.Top, rectRechnung.Left + 25, rectRechnung.Bottom)
        ' The day column's second line goes one unit right, into the text area. The hours column's
        ' second line below goes one unit left, also into the text area. Both narrow columns
        ' therefore keep their full 25 and 40 units.
        e.Graphics.DrawLine(Pens.Gray, rectRechnung.Left + 26, rectRechnung.Top, rectRechnung.Left + 26, rectRechnung.Bottom)

        ' The hours column is the last 40 units, starting at Right - 40 = 710.
        e.Graphics.DrawLine(Pens.Gray, rectRechnung.Right - 40, rectRechnung.Top, rectRechnung.Right - 40, rectRechnung.Bottom)
        e.Graphics.DrawLine(Pens.Gray, rectRechnung.Right - 41, rectRechnung.Top, rectRechnung.Right - 41, rectRechnung.Bottom)

        ' The heading labels sit in the heading row, which runs from 140 to about 167.6, the first
        ' zeilenAbstand of the grid. "Tag" at x 53 stays inside the 25-wide day column.
        e.Graphics.DrawString("Tag", New Font("Arial", 7, FontStyle.Regular), Brushes.Gray, rectRechnung.Left + 3, rectRechnung.Top + 8)
        e.Graphics.DrawString("Ausgeführte Arbeiten, Unterricht, Unterweisungen, Zwischenprüfungen, usw.", New Font("Arial", 10, FontStyle.Regular), Brushes.Gray, rectRechnung.Left + 30, rectRechnung.Top + 5)
        ' Left + Width - 40 + 4 equals Right - 36 = 714. The word is split over two lines, at y
        ' 144 and y 154, inside the 40-unit hours column.
        e.Graphics.DrawString("Einzel-", New Font("Arial", 7, FontStyle.Regular), Brushes.Gray, rectRechnung.Left + rectRechnung.Width - 40 + 4, rectRechnung.Top + 4)
        e.Graphics.DrawString("stunden", New Font("Arial", 7, FontStyle.Regular), Brushes.Gray, rectRechnung.Left + rectRechnung.Width - 40 + 2, rectRechnung.Top + 14)

        ' The grid has 31 equal rows: one heading row and 30 entry rows, five days of six. With
        ' Height 855, zeilenAbstand is about 27.58, and the bottom of row 31 coincides with the
        ' box bottom.
        zeilenAbstand = rectRechnung.Height / 31

        ' The loop starts at 1 because row 0 is the heading row. intZaehler is both the entry
        ' number and the index of the grid line at that entry's top, Top + intZaehler *
        ' zeilenAbstand. Entry 30's text lands at 140 + 31 * 27.58 - 23 = 972, which is 23 above
        ' the grid bottom at 995.
        For intZaehler = 1 To 30
            ' Text starts at x 80, four units right of the doubled day-column line at 76. It is
            ' later drawn from a point only, so it is not wrapped before the hours column line at
            ' 709.
            posiTemp.X = rectRechnung.Left + 30
            ' Row i fills the band from Top + i*zeilenAbstand to Top + (i+1)*zeilenAbstand, and
            ' its text starts 23 above the band's lower line. For i = 1: 140 + 27.58 + 27.58 - 23
            ' = 172.16, stored as 172.
            posiTemp.Y = rectRechnung.Top + (intZaehler * zeilenAbstand + zeilenAbstand - 23)

            ' The PosiArray2 index is intZaehler - 1. Entry 1 is index 0 and entry 30 is index 29,
            ' the range that the thirty text fields below expect.
            PosiArray2.Add(posiTemp)

            ' Hours start 5 inside the hours column, at Right - 35 = 715.
            posiTemp.X = rectRechnung.Right - 35
            ' posiTemp.Y still holds this row's text Y here, so each hours value is drawn at the
            ' same height as the text of its row.
            PosiArray3.Add(posiTemp)

            ' The top line of the first entry of each day (rows 0, 6, 12, 18, 24) is doubled and
            ' crosses the day column. Its left point is saved in PosiArray4 as that day's start.
            Select Case intZaehler - 1
                ' The Case values are intZaehler - 1, so the matching entries are 1, 7, 13, 19 and
                ' 25. Their top lines lie at about 167.6, 333.1, 498.5, 664.0 and 829.5.
                Case 0, 6, 12, 18, 24
                    ' This line starts at Left, so it also closes the previous day's cell across
                    ' the day column. For entry 1 it is the line below the heading row.
                    e.Graphics.DrawLine(Pens.Gray, rectRechnung.Left, rectRechnung.Top + (intZaehler * zeilenAbstand), rectRechnung.Left + rectRechnung.Width, rectRechnung.Top + (intZaehler * zeilenAbstand))
                    ' A second line one unit lower makes each day boundary two units thick.
                    e.Graphics.DrawLine(Pens.Gray, rectRechnung.Left, rectRechnung.Top + (intZaehler * zeilenAbstand) + 1, rectRechnung.Left + rectRechnung.Width, rectRechnung.Top + (intZaehler * zeilenAbstand) + 1)

                    posiTemp.X = rectRechnung.Left
                    ' Single-to-Integer rounding stores the day tops as 168, 333, 499, 664 and
                    ' 830. Only the first of these is read later.
                    posiTemp.Y = rectRechnung.Top + (intZaehler * zeilenAbstand)

                    ' PosiArray4 ends with five points, one per day, in Montag to Freitag order.
                    PosiArray4.Add(posiTemp)
                ' Lines within a day start at Left + 25, so the day column stays one undivided
                ' cell per day.
                Case Else
                    ' The 25 entries that do not start a day (30 minus 5) get this single thin
                    ' line.
                    e.Graphics.DrawLine(Pens.Gray, rectRechnung.Left + 25, rectRechnung.Top + (intZaehler * zeilenAbstand), rectRechnung.Left + rectRechnung.Width, rectRechnung.Top + (intZaehler * zeilenAbstand))
            End Select
        Next

        '-------------------------
        tempY = rectRechnung.Top - 25

        ' Height of one 10-point line. Drawing a label at tempY - hoeheText makes it sit on the
        ' underline at tempY. The header rows are built upward from Top - 25 = 115, then at 83 and
        ' 51.
        hoeheText = GetFontSize(e.Graphics, "ABC", New Font("Arial", 10, FontStyle.Regular), enumSchrift.Höhe)

        ' The label's left edge is at abstandX 50, the same x as both boxes.
        e.Graphics.DrawString("Ausbildungsjahr", New Font("Arial", 10, FontStyle.Regular), Brushes.Gray, abstandX, tempY - hoeheText)
        ' Here tempX is only the label's width, so the next lines add abstandX to it. The later
        ' header rows store absolute positions in tempX instead.
        tempX = GetFontSize(e.Graphics, "Ausbildungsjahr", New Font("Arial", 10, FontStyle.Regular), enumSchrift.Breite)
        ' A 45-unit field directly after the label, ending at 50 plus the label width plus 45.
        e.Graphics.DrawLine(Pens.Gray, abstandX + tempX, tempY, abstandX + tempX + 45, tempY)
        ' An unlabelled line across the right half, from 425 to the right edge, level with the
        ' Ausbildungsjahr underline.
        e.Graphics.DrawLine(Pens.Gray, 425, tempY, ausgabeBreite, tempY)

        ' Value origins start 5 right of the label's end and 2 above the label's top.
        posiTemp.X = abstandX + tempX + 5
        posiTemp.Y = tempY - hoeheText - 2
        PosiArray5.Add(posiTemp)

        tempY -= 32

        e.Graphics.DrawString("Ausbildungswoche vom", New Font("Arial", 10, FontStyle.Regular), Brushes.Gray, abstandX, tempY - hoeheText)
        ' From this row on, tempX is absolute: here it is the right end of the label.
        tempX = abstandX + GetFontSize(e.Graphics, "Ausbildungswoche vom", New Font("Arial", 10, FontStyle.Regular), enumSchrift.Breite)
        ' A 60-unit field for the week start, whose value is drawn 5 units past the field's left
        ' end.
        e.Graphics.DrawLine(Pens.Gray, tempX, tempY, tempX + 60, tempY)

        posiTemp.X = tempX + 5
        posiTemp.Y = tempY - hoeheText - 2
        PosiArray5.Add(posiTemp)

        ' Steps past the field, so "bis" is drawn exactly where the underline ends, with no gap.
        tempX += 60

        e.Graphics.DrawString("bis", New Font("Arial", 10, FontStyle.Regular), Brushes.Gray, tempX, tempY - hoeheText)
        ' Adds the measured width of "bis", so the next underline begins right at its right end.
        tempX += GetFontSize(e.Graphics, "bis", New Font("Arial", 10, FontStyle.Regular), enumSchrift.Breite)
        e.Graphics.DrawLine(Pens.Gray, tempX, tempY, tempX + 60, tempY)

        posiTemp.X = tempX + 5
        posiTemp.Y = tempY - hoeheText - 2
        PosiArray5.Add(posiTemp)

        ' The same 60-unit step, which puts the printed "20" directly after the second date field.
        tempX += 60

        ' The field after this printed "20" receives only two characters of the year.
        e.Graphics.DrawString("20", New Font("Arial", 10, FontStyle.Regular), Brushes.Gray, tempX, tempY - hoeheText)
        ' The right end of "20", where the year field starts. Its underline runs from here to x
        ' 400.
        tempX += GetFontSize(e.Graphics, "20", New Font("Arial", 10, FontStyle.Regular), enumSchrift.Breite)
        ' Left-half underlines end at 400, leaving 25 before the right half starts at 425.
        e.Graphics.DrawLine(Pens.Gray, tempX, tempY, 425 - 25, tempY)

        posiTemp.X = tempX + 5
        posiTemp.Y = tempY - hoeheText - 2
        PosiArray5.Add(posiTemp)

        ' The right half of the row starts at the literal x 425, no matter where the left half
        ' ended. The same literal is repeated in the other header rows, so moving it means
        ' changing each place.
        e.Graphics.DrawString("Ausbildungsabteilung", New Font("Arial", 10, FontStyle.Regular), Brushes.Gray, 425, tempY - hoeheText)

        ' tempX is reset to an absolute position: 425 plus the width of "Ausbildungsabteilung".
        tempX = 425 + GetFontSize(e.Graphics, "Ausbildungsabteilung", New Font("Arial", 10, FontStyle.Regular), enumSchrift.Breite)
        ' The field runs to ausgabeBreite, so its length is whatever the label leaves of the span
        ' from 425 to 750.
        e.Graphics.DrawLine(Pens.Gray, tempX, tempY, ausgabeBreite, tempY)

        posiTemp.X = tempX + 5
        posiTemp.Y = tempY - hoeheText - 2
        PosiArray5.Add(posiTemp)

        tempY -= 32

        ' The title row uses 14-point bold, so its height is measured separately.
        hoeheText = GetFontSize(e.Graphics, "ABC", New Font("Arial", 14, FontStyle.Bold), enumSchrift.Höhe)

        ' The title is drawn in 14-point bold, positioned so that its bottom meets the underline
        ' at y 51.
        e.Graphics.DrawString("Ausbildungsnachweis Nr.", New Font("Arial", 14, FontStyle.Bold), Brushes.Gray, abstandX, tempY - hoeheText)
        ' The absolute x of the title's right end. The underline and the value origin both start
        ' from here.
        tempX = abstandX + GetFontSize(e.Graphics, "Ausbildungsnachweis Nr.", New Font("Arial", 14, FontStyle.Bold), enumSchrift.Breite)
        ' Ends at 400, like the other left-half underlines.
        e.Graphics.DrawLine(Pens.Gray, tempX, tempY, 425 - 25, tempY)

        posiTemp.X = tempX + 5
        ' Y is based on the taller bold height, so the 16-point value is placed 2 units above the
        ' top of the title line.
        posiTemp.Y = tempY - hoeheText - 2
        PosiArray5.Add(posiTemp)

        ' Resets to the 10-point height. Without this, Name would be placed by the taller title
        ' height and would not sit on its underline.
        hoeheText = GetFontSize(e.Graphics, "ABC", New Font("Arial", 10, FontStyle.Regular), enumSchrift.Höhe)

        ' Name shares the title row's underline at y 51, but is placed with the 10-point height
        ' restored just above.
        e.Graphics.DrawString("Name", New Font("Arial", 10, FontStyle.Regular), Brushes.Gray, 425, tempY - hoeheText)
        tempX = 425 + GetFontSize(e.Graphics, "Name", New Font("Arial", 10, FontStyle.Regular), enumSchrift.Breite)
        e.Graphics.DrawLine(Pens.Gray, tempX, tempY, 750, tempY)
        posiTemp.X = tempX + 5
        posiTemp.Y = tempY - hoeheText - 2
        ' This is the seventh Add, so Name's origin is PosiArray5(6).
        PosiArray5.Add(posiTemp)

        ' Turns the coordinate system so the day names run bottom to top in the 25-wide day
        ' column. The translation is applied after the rotation, so a drawing point (x, y) lands
        ' on the page at (y, w - x), where w is the width of "Montag". The first value sets the
        ' vertical position and the second the horizontal one.
        sizeTempText = e.Graphics.MeasureString("Montag", New Font("Arial", 10, FontStyle.Regular))
        e.Graphics.TranslateTransform(0, sizeTempText.Width)
        e.Graphics.RotateTransform(270)

        ' Example: PosiArray4(0) is (50, 168), because Top + zeilenAbstand = 140 + 27.58 is stored
        ' as 168. The point (50 - 274, 168 - 114) = (-224, 54) maps to page x 54, inside the day
        ' column from 50 to 75, and to page y 224 + w, from where Montag runs upward. The other
        ' day offsets are fixed numbers, not taken from PosiArray4(1) to (4). Changing the grid's
        ' height or position means retuning all five by hand.
        e.Graphics.DrawString("Montag", New Font("Arial", 10, FontStyle.Regular), Brushes.Gray, PosiArray4(0).X - 274, PosiArray4(0).Y - 114)
        ' By the same mapping, the remaining names start at page y w + 393, w + 558, w + 731 and w
        ' + 884, against day tops of 333, 499, 664 and 830. All five share page x 54.
        e.Graphics.DrawString("Dienstag", New Font("Arial", 10, FontStyle.Regular), Brushes.Gray, PosiArray4(0).X - 443, PosiArray4(0).Y - 114)
        e.Graphics.DrawString("Mittwoch", New Font("Arial", 10, FontStyle.Regular), Brushes.Gray, PosiArray4(0).X - 608, PosiArray4(0).Y - 114)
        e.Graphics.DrawString("Donnerstag", New Font("Arial", 10, FontStyle.Regular), Brushes.Gray, PosiArray4(0).X - 781, PosiArray4(0).Y - 114)
        e.Graphics.DrawString("Freitag", New Font("Arial", 10, FontStyle.Regular), Brushes.Gray, PosiArray4(0).X - 934, PosiArray4(0).Y - 114)

        ' Cancels the earlier translate and rotate exactly, which needs the same w, and restores
        ' page coordinates. It has to run before the values below are drawn, or they would be
        ' rotated too.
        e.Graphics.TranslateTransform(sizeTempText.Width, 0)
        e.Graphics.RotateTransform(90)

        ' PosiArray5 is filled in drawing order: 0 Ausbildungsjahr, 1 Ausbildungswoche vom, 2 bis,
        ' 3 year after "20", 4 Ausbildungsabteilung, 5 Ausbildungsnachweis Nr., 6 Name. Reordering
        ' the header code shifts these indices.
        e.Graphics.DrawString(_Kopf_Ausbildungsnachweis_Nr, New Font("Arial", 16, FontStyle.Regular), Brushes.Black, PosiArray5(5))
        ' The Name value is drawn in 12-point, while its label is 10-point.
        e.Graphics.DrawString(_Kopf_Name, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, PosiArray5(6))
        ' Von and Bis are drawn exactly as given; nothing here parses or checks them as dates.
        e.Graphics.DrawString(_Kopf_Ausbildungswoche_Von, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, PosiArray5(1))
        e.Graphics.DrawString(_Kopf_Ausbildungswoche_Bis, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, PosiArray5(2))
        ' The form already prints "20", so a value is used only when it is exactly four characters
        ' after trimming, and then only its last two characters print. Any other length leaves the
        ' field blank.
        If _Kopf_Ausbildungswoche_Jahr.Trim().Length = 4 Then e.Graphics.DrawString(_Kopf_Ausbildungswoche_Jahr.Trim().Remove(0, 2), New Font("Arial", 12, FontStyle.Regular), Brushes.Black, PosiArray5(3))
        ' The department value goes in the middle row's right-hand field, which runs to x 750.
        e.Graphics.DrawString(_Kopf_Ausbildungsabteilung, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, PosiArray5(4))
        ' Drawn last among the header values, in the 45-unit field of the lowest header row, just
        ' above the grid.
        e.Graphics.DrawString(_Kopf_Ausbildungsjahr, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, PosiArray5(0))

        ' Einzeug     
        e.Graphics.DrawString(_Montag_1_Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray2(0))
        ' Entry k (1 to 6) of a day uses index day * 6 + k - 1, with Montag as day 0, so Freitag_6
        ' is index 29. An hours value of exactly 0 leaves its cell blank. Other values print with
        ' "N2", two decimals in the current culture, so 7.5 shows as "7.50" or "7,50".
        If Not _Montag_1_Stunden = 0 Then e.Graphics.DrawString(_Montag_1_Stunden.ToString("N2"), New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray3(0))

        ' The second Montag row, index 1, with its text at y 200.
        e.Graphics.DrawString(_Montag_2_Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray2(1))
        If Not _Montag_2_Stunden = 0 Then e.Graphics.DrawString(_Montag_2_Stunden.ToString("N2"), New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray3(1))

        e.Graphics.DrawString(_Montag_3_Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray2(2))
        If Not _Montag_3_Stunden = 0 Then e.Graphics.DrawString(_Montag_3_Stunden.ToString("N2"), New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray3(2))

        e.Graphics.DrawString(_Montag_4_Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray2(3))
        If Not _Montag_4_Stunden = 0 Then e.Graphics.DrawString(_Montag_4_Stunden.ToString("N2"), New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray3(3))

        e.Graphics.DrawString(_Montag_5_Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray2(4))
        If Not _Montag_5_Stunden = 0 Then e.Graphics.DrawString(_Montag_5_Stunden.ToString("N2"), New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray3(4))

        e.Graphics.DrawString(_Montag_6_Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray2(5))
        If Not _Montag_6_Stunden = 0 Then e.Graphics.DrawString(_Montag_6_Stunden.ToString("N2"), New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray3(5))

        ' Dienstag starts at index 6, the first row below the second doubled day line, with its
        ' text at y 338.
        e.Graphics.DrawString(_Dienstag_1_Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray2(6))
        If Not _Dienstag_1_Stunden = 0 Then e.Graphics.DrawString(_Dienstag_1_Stunden.ToString("N2"), New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray3(6))

        e.Graphics.DrawString(_Dienstag_2_Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray2(7))
        If Not _Dienstag_2_Stunden = 0 Then e.Graphics.DrawString(_Dienstag_2_Stunden.ToString("N2"), New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray3(7))

        e.Graphics.DrawString(_Dienstag_3_Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray2(8))
        If Not _Dienstag_3_Stunden = 0 Then e.Graphics.DrawString(_Dienstag_3_Stunden.ToString("N2"), New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray3(8))

        e.Graphics.DrawString(_Dienstag_4_Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray2(9))
        If Not _Dienstag_4_Stunden = 0 Then e.Graphics.DrawString(_Dienstag_4_Stunden.ToString("N2"), New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray3(9))

        e.Graphics.DrawString(_Dienstag_5_Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray2(10))
        If Not _Dienstag_5_Stunden = 0 Then e.Graphics.DrawString(_Dienstag_5_Stunden.ToString("N2"), New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray3(10))

        e.Graphics.DrawString(_Dienstag_6_Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray2(11))
        If Not _Dienstag_6_Stunden = 0 Then e.Graphics.DrawString(_Dienstag_6_Stunden.ToString("N2"), New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray3(11))

        ' Mittwoch starts at index 12, with its text at y 503, just below the day line at about
        ' 498.5.
        e.Graphics.DrawString(_Mittwoch_1_Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray2(12))
        If Not _Mittwoch_1_Stunden = 0 Then e.Graphics.DrawString(_Mittwoch_1_Stunden.ToString("N2"), New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray3(12))

        e.Graphics.DrawString(_Mittwoch_2_Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray2(13))
        If Not _Mittwoch_2_Stunden = 0 Then e.Graphics.DrawString(_Mittwoch_2_Stunden.ToString("N2"), New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray3(13))

        e.Graphics.DrawString(_Mittwoch_3_Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray2(14))
        If Not _Mittwoch_3_Stunden = 0 Then e.Graphics.DrawString(_Mittwoch_3_Stunden.ToString("N2"), New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray3(14))

        e.Graphics.DrawString(_Mittwoch_4_Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray2(15))
        If Not _Mittwoch_4_Stunden = 0 Then e.Graphics.DrawString(_Mittwoch_4_Stunden.ToString("N2"), New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray3(15))

        e.Graphics.DrawString(_Mittwoch_5_Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray2(16))
        If Not _Mittwoch_5_Stunden = 0 Then e.Graphics.DrawString(_Mittwoch_5_Stunden.ToString("N2"), New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray3(16))

        e.Graphics.DrawString(_Mittwoch_6_Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray2(17))
        If Not _Mittwoch_6_Stunden = 0 Then e.Graphics.DrawString(_Mittwoch_6_Stunden.ToString("N2"), New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray3(17))

        ' Donnerstag starts at index 18, with its text at y 669, just below the day line at about
        ' 664.0.
        e.Graphics.DrawString(_Donnerstag_1_Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray2(18))
        If Not _Donnerstag_1_Stunden = 0 Then e.Graphics.DrawString(_Donnerstag_1_Stunden.ToString("N2"), New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray3(18))

        e.Graphics.DrawString(_Donnerstag_2_Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray2(19))
        If Not _Donnerstag_2_Stunden = 0 Then e.Graphics.DrawString(_Donnerstag_2_Stunden.ToString("N2"), New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray3(19))

        e.Graphics.DrawString(_Donnerstag_3_Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray2(20))
        If Not _Donnerstag_3_Stunden = 0 Then e.Graphics.DrawString(_Donnerstag_3_Stunden.ToString("N2"), New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray3(20))

        e.Graphics.DrawString(_Donnerstag_4_Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray2(21))
        If Not _Donnerstag_4_Stunden = 0 Then e.Graphics.DrawString(_Donnerstag_4_Stunden.ToString("N2"), New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray3(21))

        e.Graphics.DrawString(_Donnerstag_5_Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray2(22))
        If Not _Donnerstag_5_Stunden = 0 Then e.Graphics.DrawString(_Donnerstag_5_Stunden.ToString("N2"), New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray3(22))

        e.Graphics.DrawString(_Donnerstag_6_Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray2(23))
        If Not _Donnerstag_6_Stunden = 0 Then e.Graphics.DrawString(_Donnerstag_6_Stunden.ToString("N2"), New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray3(23))

        ' Freitag starts at index 24, with its text at y 834, just below the day line at about
        ' 829.5.
        e.Graphics.DrawString(_Freitag_1_Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray2(24))
        If Not _Freitag_1_Stunden = 0 Then e.Graphics.DrawString(_Freitag_1_Stunden.ToString("N2"), New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray3(24))

        e.Graphics.DrawString(_Freitag_2_Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray2(25))
        If Not _Freitag_2_Stunden = 0 Then e.Graphics.DrawString(_Freitag_2_Stunden.ToString("N2"), New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray3(25))

        e.Graphics.DrawString(_Freitag_3_Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray2(26))
        If Not _Freitag_3_Stunden = 0 Then e.Graphics.DrawString(_Freitag_3_Stunden.ToString("N2"), New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray3(26))

        e.Graphics.DrawString(_Freitag_4_Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray2(27))
        If Not _Freitag_4_Stunden = 0 Then e.Graphics.DrawString(_Freitag_4_Stunden.ToString("N2"), New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray3(27))

        e.Graphics.DrawString(_Freitag_5_Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray2(28))
        If Not _Freitag_5_Stunden = 0 Then e.Graphics.DrawString(_Freitag_5_Stunden.ToString("N2"), New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray3(28))

        ' The last entry, index 29, with its text at y 972 and its hours at x 715 on the same
        ' line.
        e.Graphics.DrawString(_Freitag_6_Text, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray2(29))
        If Not _Freitag_6_Stunden = 0 Then e.Graphics.DrawString(_Freitag_6_Stunden.ToString("N2"), New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray3(29))

        ' Dates are centred on the first three column centres at Top + 5, above the signature
        ' lines. The Bemerkungen column gets no value.
        e.Graphics.DrawString(_Datum_Auszubildender, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray(0).X - GetFontSize(e.Graphics, _Datum_Auszubildender, New Font("Arial", 10, FontStyle.Regular), enumSchrift.Breite) / 2, PosiArray(0).Y)
        e.Graphics.DrawString(_Datum_Ausbilder, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray(1).X - GetFontSize(e.Graphics, _Datum_Ausbilder, New Font("Arial", 10, FontStyle.Regular), enumSchrift.Breite) / 2, PosiArray(1).Y)
        ' The third date goes in the column whose label reads "Gesetzlicher Vertreter", centred on
        ' 488.
        e.Graphics.DrawString(_Datum_Vormund, New Font("Arial", 10, FontStyle.Regular), Brushes.Black, PosiArray(2).X - GetFontSize(e.Graphics, _Datum_Vormund, New Font("Arial", 10, FontStyle.Regular), enumSchrift.Breite) / 2, PosiArray(2).Y)

    End Sub
    ''' <summary>
    ''' Shows the form in a print preview and, once the dialog closes, clears every stored value.
    ''' The document instance is created here, so callers only set the Shared properties and call
    ''' this.
    ''' </summary>
    Public Shared Sub Drucken()
        ' A fresh document is created on every call. Printing reads only Shared fields, so the
        ' instance needs no data of its own.
        Dim MyBericht As New BELRORA.Berichtsheft
        Dim pd As System.Windows.Forms.PrintPreviewDialog

        ' Printing draws one page and never sets e.HasMorePages, so each document is exactly one
        ' page.
        AddHandler MyBericht.PrintPage, AddressOf MyBericht.Printing
        pd = New PrintPreviewDialog
        pd.ShowIcon = False
        ' The preview renders the document by raising PrintPage, which reaches Printing through
        ' the handler added above. That handler must already be attached when ShowDialog runs.
        pd.Document = MyBericht
        ' ShowDialog is modal. PrintPage, and so Printing, runs inside this call, both for the
        ' preview and for any print started from it.
        pd.ShowDialog()
        pd = Nothing
        MyBericht = Nothing

        ' Clearing runs only after ShowDialog returns, so printing from the preview window still
        ' sees the values. After this point a second preview of the same data shows an empty form,
        ' and callers must set every field again.
        _Kopf_Ausbildungsnachweis_Nr = ""
        _Kopf_Name = ""
        _Kopf_Ausbildungswoche_Von = ""
        _Kopf_Ausbildungswoche_Bis = ""
        _Kopf_Ausbildungswoche_Jahr = ""
        _Kopf_Ausbildungsabteilung = ""
        _Kopf_Ausbildungsjahr = ""
        ' Each text and hours pair goes back to the same "" and 0 it is declared with. Every call
        ' after the first therefore starts from the same state as the first call.
        _Montag_1_Text = ""
        _Montag_1_Stunden = 0
        _Montag_2_Text = ""
        _Montag_2_Stunden = 0
        _Montag_3_Text = ""
        _Montag_3_Stunden = 0
        _Montag_4_Text = ""
        _Montag_4_Stunden = 0
        _Montag_5_Text = ""
        _Montag_5_Stunden = 0
        _Montag_6_Text = ""
        _Montag_6_Stunden = 0
        _Dienstag_1_Text = ""
        _Dienstag_1_Stunden = 0
        _Dienstag_2_Text = ""
        _Dienstag_2_Stunden = 0
        _Dienstag_3_Text = ""
        _Dienstag_3_Stunden = 0
        _Dienstag_4_Text = ""
        _Dienstag_4_Stunden = 0
        _Dienstag_5_Text = ""
        _Dienstag_5_Stunden = 0
        _Dienstag_6_Text = ""
        _Dienstag_6_Stunden = 0
        _Mittwoch_1_Text = ""
        _Mittwoch_1_Stunden = 0
        _Mittwoch_2_Text = ""
        _Mittwoch_2_Stunden = 0
        _Mittwoch_3_Text = ""
        _Mittwoch_3_Stunden = 0
        _Mittwoch_4_Text = ""
        _Mittwoch_4_Stunden = 0
        _Mittwoch_5_Text = ""
        _Mittwoch_5_Stunden = 0
        _Mittwoch_6_Text = ""
        _Mittwoch_6_Stunden = 0
        _Donnerstag_1_Text = ""
        _Donnerstag_1_Stunden = 0
        _Donnerstag_2_Text = ""
        _Donnerstag_2_Stunden = 0
        _Donnerstag_3_Text = ""
        _Donnerstag_3_Stunden = 0
        _Donnerstag_4_Text = ""
        _Donnerstag_4_Stunden = 0
        _Donnerstag_5_Text = ""
        _Donnerstag_5_Stunden = 0
        _Donnerstag_6_Text = ""
        _Donnerstag_6_Stunden = 0
        _Freitag_1_Text = ""
        _Freitag_1_Stunden = 0
        _Freitag_2_Text = ""
        _Freitag_2_Stunden = 0
        _Freitag_3_Text = ""
        _Freitag_3_Stunden = 0
        _Freitag_4_Text = ""
        _Freitag_4_Stunden = 0
        _Freitag_5_Text = ""
        _Freitag_5_Stunden = 0
        _Freitag_6_Text = ""
        _Freitag_6_Stunden = 0
        ' With the three date texts, all seventy Shared fields have been reset: seven header
        ' values, thirty texts, thirty hours values and three dates.
        _Datum_Auszubildender = ""
        _Datum_Ausbilder = ""
        _Datum_Vormund = ""
    End Sub

#End Region 'Methods

#Region "Properties"
    ''' <summary>
    ''' Every value of the form is a Shared field. All Berichtsheft instances print the same data,
    ''' and the values stay between calls until Drucken clears them.
    ''' </summary>
    Private Shared _Kopf_Ausbildungsnachweis_Nr As String = ""
    ''' <summary>
    ''' Drawn in 16-point at PosiArray5(5), the largest value on the form, after the bold title. The
    ''' setter stores any string as given, without checks.
    ''' </summary>
    Public Shared Property Kopf_Ausbildungsnachweis_Nr() As String
        Get
            Return _Kopf_Ausbildungsnachweis_Nr
        End Get
        Set(ByVal Value As String)
            _Kopf_Ausbildungsnachweis_Nr = Value
        End Set
    End Property

    ''' <summary>
    ''' The Name value, drawn in 12-point at PosiArray5(6) on the right half of the top header row.
    ''' </summary>
    Private Shared _Kopf_Name As String = ""
    Public Shared Property Kopf_Name() As String
        Get
            Return _Kopf_Name
        End Get
        Set(ByVal Value As String)
            _Kopf_Name = Value
        End Set
    End Property

    ''' <summary>
    ''' The week start, drawn at PosiArray5(1) in the 60-unit field after "Ausbildungswoche vom".
    ''' </summary>
    Private Shared _Kopf_Ausbildungswoche_Von As String = ""
    Public Shared Property Kopf_Ausbildungswoche_Von() As String
        Get
            Return _Kopf_Ausbildungswoche_Von
        End Get
        Set(ByVal Value As String)
            _Kopf_Ausbildungswoche_Von = Value
        End Set
    End Property

    ''' <summary>
    ''' The week end, drawn at PosiArray5(2) in the 60-unit field after "bis".
    ''' </summary>
    Private Shared _Kopf_Ausbildungswoche_Bis As String = ""
    Public Shared Property Kopf_Ausbildungswoche_Bis() As String
        Get
            Return _Kopf_Ausbildungswoche_Bis
        End Get
        Set(ByVal Value As String)
            _Kopf_Ausbildungswoche_Bis = Value
        End Set
    End Property

    ''' <summary>
    ''' Held as text. Printing uses it only when it is four characters long after trimming, and then
    ''' prints only the last two characters.
    ''' </summary>
    Private Shared _Kopf_Ausbildungswoche_Jahr As String = ""
    Public Shared Property Kopf_Ausbildungswoche_Jahr() As String
        Get
            Return _Kopf_Ausbildungswoche_Jahr
        End Get
        Set(ByVal Value As String)
            _Kopf_Ausbildungswoche_Jahr = Value
        End Set
    End Property

    ''' <summary>
    ''' Drawn at PosiArray5(4) on the right half of the middle header row, in the field that runs to
    ''' the right edge.
    ''' </summary>
    Private Shared _Kopf_Ausbildungsabteilung As String = ""
    Public Shared Property Kopf_Ausbildungsabteilung() As String
        Get
            Return _Kopf_Ausbildungsabteilung
        End Get
        Set(ByVal Value As String)
            _Kopf_Ausbildungsabteilung = Value
        End Set
    End Property

    ''' <summary>
    ''' Drawn at PosiArray5(0) in the 45-unit field of the lowest header row, directly above the
    ''' grid.
    ''' </summary>
    Private Shared _Kopf_Ausbildungsjahr As String = ""
    Public Shared Property Kopf_Ausbildungsjahr() As String
        Get
            Return _Kopf_Ausbildungsjahr
        End Get
        Set(ByVal Value As String)
            _Kopf_Ausbildungsjahr = Value
        End Set
    End Property

#Region "Montag"

    ''' <summary>
    ''' Printed at PosiArray2(0), the first entry row, at x 80 and y 172.
    ''' </summary>
    Private Shared _Montag_1_Text As String = ""
    ''' <summary>
    ''' Setting this text also overwrites _Montag_1_Stunden with the index argument, which defaults
    ''' to 0. Assigning Montag_1_Text = "..." on its own therefore clears the hours. Either pass the
    ''' hours as Montag_1_Text(7.5) = "..." or set Montag_1_Stunden afterwards. All thirty *_Text
    ''' properties work the same way.
    ''' </summary>
    Public Shared Property Montag_1_Text(Optional ByVal Stunden As Single = 0) As String
        Get
            ' The getter ignores Stunden, so Montag_1_Text(5) returns the same text as
            ' Montag_1_Text. The index affects only the setter.
            Return _Montag_1_Text
        End Get
        Set(ByVal Value As String)
            _Montag_1_Text = Value
            _Montag_1_Stunden = Stunden
        End Set
    End Property
    ''' <summary>
    ''' Printed at PosiArray3(0), x 715. It stays blank while it is 0, which is also the value the
    ''' Text setter writes when no index is passed.
    ''' </summary>
    Private Shared _Montag_1_Stunden As Single = 0
    ''' <summary>
    ''' The matching Text setter resets this value, so assign it after the text, not before.
    ''' </summary>
    Public Shared Property Montag_1_Stunden() As Single
        Get
            Return _Montag_1_Stunden
        End Get
        Set(ByVal Value As Single)
            _Montag_1_Stunden = Value
        End Set
    End Property

    ''' <summary>
    ''' The second Montag row: index 1, text at y 200.
    ''' </summary>
    Private Shared _Montag_2_Text As String = ""
    Public Shared Property Montag_2_Text(Optional ByVal Stunden As Single = 0) As String
        Get
            Return _Montag_2_Text
        End Get
        Set(ByVal Value As String)
            _Montag_2_Text = Value
            _Montag_2_Stunden = Stunden
        End Set
    End Property
    Private Shared _Montag_2_Stunden As Single = 0
    Public Shared Property Montag_2_Stunden() As Single
        Get
            Return _Montag_2_Stunden
        End Get
        Set(ByVal Value As Single)
            _Montag_2_Stunden = Value
        End Set
    End Property

    ''' <summary>
    ''' The third Montag row: index 2, text at y 227.
    ''' </summary>
    Private Shared _Montag_3_Text As String = ""
    Public Shared Property Montag_3_Text(Optional ByVal Stunden As Single = 0) As String
        Get
            Return _Montag_3_Text
        End Get
        Set(ByVal Value As String)
            _Montag_3_Text = Value
            _Montag_3_Stunden = Stunden
        End Set
    End Property
    Private Shared _Montag_3_Stunden As Single = 0
    Public Shared Property Montag_3_Stunden() As Single
        Get
            Return _Montag_3_Stunden
        End Get
        Set(ByVal Value As Single)
            _Montag_3_Stunden = Value
        End Set
    End Property

    ''' <summary>
    ''' The fourth Montag row: index 3, text at y 255.
    ''' </summary>
    Private Shared _Montag_4_Text As String = ""
    Public Shared Property Montag_4_Text(Optional ByVal Stunden As Single = 0) As String
        Get
            Return _Montag_4_Text
        End Get
        Set(ByVal Value As String)
            _Montag_4_Text = Value
            _Montag_4_Stunden = Stunden
        End Set
    End Property
    Private Shared _Montag_4_Stunden As Single = 0
    Public Shared Property Montag_4_Stunden() As Single
        Get
            Return _Montag_4_Stunden
        End Get
        Set(ByVal Value As Single)
            _Montag_4_Stunden = Value
        End Set
    End Property

    ''' <summary>
    ''' The fifth Montag row: index 4, text at y 282.
    ''' </summary>
    Private Shared _Montag_5_Text As String = ""
    Public Shared Property Montag_5_Text(Optional ByVal Stunden As Single = 0) As String
        Get
            Return _Montag_5_Text
        End Get
        Set(ByVal Value As String)
            _Montag_5_Text = Value
            _Montag_5_Stunden = Stunden
        End Set
    End Property
    Private Shared _Montag_5_Stunden As Single = 0
    Public Shared Property Montag_5_Stunden() As Single
        Get
            Return _Montag_5_Stunden
        End Get
        Set(ByVal Value As Single)
            _Montag_5_Stunden = Value
        End Set
    End Property

    ''' <summary>
    ''' The last Montag row, index 5, with its text at y 310, just above the doubled line at about
    ''' 333.1 that starts Dienstag.
    ''' </summary>
    Private Shared _Montag_6_Text As String = ""
    Public Shared Property Montag_6_Text(Optional ByVal Stunden As Single = 0) As String
        Get
            Return _Montag_6_Text
        End Get
        Set(ByVal Value As String)
            _Montag_6_Text = Value
            _Montag_6_Stunden = Stunden
        End Set
    End Property
    ''' <summary>
    ''' Stored as a Single. Printing shows two decimals, so 7.25 and 7.254 print the same.
    ''' </summary>
    Private Shared _Montag_6_Stunden As Single = 0
    Public Shared Property Montag_6_Stunden() As Single
        Get
            Return _Montag_6_Stunden
        End Get
        Set(ByVal Value As Single)
            _Montag_6_Stunden = Value
        End Set
    End Property

#End Region 'Montag

#Region "Dienstag"

    ''' <summary>
    ''' Dienstag rows use indices 6 to 11. This first one has its text at y 338.
    ''' </summary>
    Private Shared _Dienstag_1_Text As String = ""
    Public Shared Property Dienstag_1_Text(Optional ByVal Stunden As Single = 0) As String
        Get
            Return _Dienstag_1_Text
        End Get
        Set(ByVal Value As String)
            _Dienstag_1_Text = Value
            _Dienstag_1_Stunden = Stunden
        End Set
    End Property
    Private Shared _Dienstag_1_Stunden As Single = 0
    Public Shared Property Dienstag_1_Stunden() As Single
        Get
            Return _Dienstag_1_Stunden
        End Get
        Set(ByVal Value As Single)
            _Dienstag_1_Stunden = Value
        End Set
    End Property

    ''' <summary>
    ''' Index 7, text at y 365.
    ''' </summary>
    Private Shared _Dienstag_2_Text As String = ""
    Public Shared Property Dienstag_2_Text(Optional ByVal Stunden As Single = 0) As String
        Get
            Return _Dienstag_2_Text
        End Get
        Set(ByVal Value As String)
            _Dienstag_2_Text = Value
            _Dienstag_2_Stunden = Stunden
        End Set
    End Property
    Private Shared _Dienstag_2_Stunden As Single = 0
    Public Shared Property Dienstag_2_Stunden() As Single
        Get
            Return _Dienstag_2_Stunden
        End Get
        Set(ByVal Value As Single)
            _Dienstag_2_Stunden = Value
        End Set
    End Property

    ''' <summary>
    ''' Index 8, text at y 393.
    ''' </summary>
    Private Shared _Dienstag_3_Text As String = ""
    Public Shared Property Dienstag_3_Text(Optional ByVal Stunden As Single = 0) As String
        Get
            Return _Dienstag_3_Text
        End Get
        Set(ByVal Value As String)
            _Dienstag_3_Text = Value
            _Dienstag_3_Stunden = Stunden
        End Set
    End Property
    Private Shared _Dienstag_3_Stunden As Single = 0
    Public Shared Property Dienstag_3_Stunden() As Single
        Get
            Return _Dienstag_3_Stunden
        End Get
        Set(ByVal Value As Single)
            _Dienstag_3_Stunden = Value
        End Set
    End Property

    ''' <summary>
    ''' Index 9, text at y 420.
    ''' </summary>
    Private Shared _Dienstag_4_Text As String = ""
    Public Shared Property Dienstag_4_Text(Optional ByVal Stunden As Single = 0) As String
        Get
            Return _Dienstag_4_Text
        End Get
        Set(ByVal Value As String)
            _Dienstag_4_Text = Value
            _Dienstag_4_Stunden = Stunden
        End Set
    End Property
    Private Shared _Dienstag_4_Stunden As Single = 0
    Public Shared Property Dienstag_4_Stunden() As Single
        Get
            Return _Dienstag_4_Stunden
        End Get
        Set(ByVal Value As Single)
            _Dienstag_4_Stunden = Value
        End Set
    End Property

    ''' <summary>
    ''' Index 10, text at y 448.
    ''' </summary>
    Private Shared _Dienstag_5_Text As String = ""
    Public Shared Property Dienstag_5_Text(Optional ByVal Stunden As Single = 0) As String
        Get
            Return _Dienstag_5_Text
        End Get
        Set(ByVal Value As String)
            _Dienstag_5_Text = Value
            _Dienstag_5_Stunden = Stunden
        End Set
    End Property
    Private Shared _Dienstag_5_Stunden As Single = 0
    Public Shared Property Dienstag_5_Stunden() As Single
        Get
            Return _Dienstag_5_Stunden
        End Get
        Set(ByVal Value As Single)
            _Dienstag_5_Stunden = Value
        End Set
    End Property

    ''' <summary>
    ''' The last Dienstag row: index 11, text at y 476.
    ''' </summary>
    Private Shared _Dienstag_6_Text As String = ""
    Public Shared Property Dienstag_6_Text(Optional ByVal Stunden As Single = 0) As String
        Get
            Return _Dienstag_6_Text
        End Get
        Set(ByVal Value As String)
            _Dienstag_6_Text = Value
            _Dienstag_6_Stunden = Stunden
        End Set
    End Property
    Private Shared _Dienstag_6_Stunden As Single = 0
    Public Shared Property Dienstag_6_Stunden() As Single
        Get
            Return _Dienstag_6_Stunden
        End Get
        Set(ByVal Value As Single)
            _Dienstag_6_Stunden = Value
        End Set
    End Property

#End Region 'Dienstag

#Region "Mittwoch"

    ''' <summary>
    ''' Mittwoch rows use indices 12 to 17. This first one has its text at y 503.
    ''' </summary>
    Private Shared _Mittwoch_1_Text As String = ""
    Public Shared Property Mittwoch_1_Text(Optional ByVal Stunden As Single = 0) As String
        Get
            Return _Mittwoch_1_Text
        End Get
        Set(ByVal Value As String)
            _Mittwoch_1_Text = Value
            _Mittwoch_1_Stunden = Stunden
        End Set
    End Property
    Private Shared _Mittwoch_1_Stunden As Single = 0
    Public Shared Property Mittwoch_1_Stunden() As Single
        Get
            Return _Mittwoch_1_Stunden
        End Get
        Set(ByVal Value As Single)
            _Mittwoch_1_Stunden = Value
        End Set
    End Property

    ''' <summary>
    ''' Index 13, text at y 531.
    ''' </summary>
    Private Shared _Mittwoch_2_Text As String = ""
    Public Shared Property Mittwoch_2_Text(Optional ByVal Stunden As Single = 0) As String
        Get
            Return _Mittwoch_2_Text
        End Get
        Set(ByVal Value As String)
            _Mittwoch_2_Text = Value
            _Mittwoch_2_Stunden = Stunden
        End Set
    End Property
    Private Shared _Mittwoch_2_Stunden As Single = 0
    Public Shared Property Mittwoch_2_Stunden() As Single
        Get
            Return _Mittwoch_2_Stunden
        End Get
        Set(ByVal Value As Single)
            _Mittwoch_2_Stunden = Value
        End Set
    End Property

    ''' <summary>
    ''' Index 14, text at y 558.
    ''' </summary>
    Private Shared _Mittwoch_3_Text As String = ""
    Public Shared Property Mittwoch_3_Text(Optional ByVal Stunden As Single = 0) As String
        Get
            Return _Mittwoch_3_Text
        End Get
        Set(ByVal Value As String)
            _Mittwoch_3_Text = Value
            _Mittwoch_3_Stunden = Stunden
        End Set
    End Property
    Private Shared _Mittwoch_3_Stunden As Single = 0
    Public Shared Property Mittwoch_3_Stunden() As Single
        Get
            Return _Mittwoch_3_Stunden
        End Get
        Set(ByVal Value As Single)
            _Mittwoch_3_Stunden = Value
        End Set
    End Property

    ''' <summary>
    ''' Index 15, text at y 586.
    ''' </summary>
    Private Shared _Mittwoch_4_Text As String = ""
    Public Shared Property Mittwoch_4_Text(Optional ByVal Stunden As Single = 0) As String
        Get
            Return _Mittwoch_4_Text
        End Get
        Set(ByVal Value As String)
            _Mittwoch_4_Text = Value
            _Mittwoch_4_Stunden = Stunden
        End Set
    End Property
    Private Shared _Mittwoch_4_Stunden As Single = 0
    Public Shared Property Mittwoch_4_Stunden() As Single
        Get
            Return _Mittwoch_4_Stunden
        End Get
        Set(ByVal Value As Single)
            _Mittwoch_4_Stunden = Value
        End Set
    End Property

    ''' <summary>
    ''' Index 16, text at y 613.
    ''' </summary>
    Private Shared _Mittwoch_5_Text As String = ""
    Public Shared Property Mittwoch_5_Text(Optional ByVal Stunden As Single = 0) As String
        Get
            Return _Mittwoch_5_Text
        End Get
        Set(ByVal Value As String)
            _Mittwoch_5_Text = Value
            _Mittwoch_5_Stunden = Stunden
        End Set
    End Property
    Private Shared _Mittwoch_5_Stunden As Single = 0
    Public Shared Property Mittwoch_5_Stunden() As Single
        Get
            Return _Mittwoch_5_Stunden
        End Get
        Set(ByVal Value As Single)
            _Mittwoch_5_Stunden = Value
        End Set
    End Property

    ''' <summary>
    ''' The last Mittwoch row: index 17, text at y 641.
    ''' </summary>
    Private Shared _Mittwoch_6_Text As String = ""
    Public Shared Property Mittwoch_6_Text(Optional ByVal Stunden As Single = 0) As String
        Get
            Return _Mittwoch_6_Text
        End Get
        Set(ByVal Value As String)
            _Mittwoch_6_Text = Value
            _Mittwoch_6_Stunden = Stunden
        End Set
    End Property
    Private Shared _Mittwoch_6_Stunden As Single = 0
    Public Shared Property Mittwoch_6_Stunden() As Single
        Get
            Return _Mittwoch_6_Stunden
        End Get
        Set(ByVal Value As Single)
            _Mittwoch_6_Stunden = Value
        End Set
    End Property

#End Region 'Mittwoch

#Region "Donnerstag"

    ''' <summary>
    ''' Donnerstag rows use indices 18 to 23. This first one has its text at y 669.
    ''' </summary>
    Private Shared _Donnerstag_1_Text As String = ""
    Public Shared Property Donnerstag_1_Text(Optional ByVal Stunden As Single = 0) As String
        Get
            Return _Donnerstag_1_Text
        End Get
        Set(ByVal Value As String)
            _Donnerstag_1_Text = Value
            _Donnerstag_1_Stunden = Stunden
        End Set
    End Property
    Private Shared _Donnerstag_1_Stunden As Single = 0
    Public Shared Property Donnerstag_1_Stunden() As Single
        Get
            Return _Donnerstag_1_Stunden
        End Get
        Set(ByVal Value As Single)
            _Donnerstag_1_Stunden = Value
        End Set
    End Property

    ''' <summary>
    ''' Index 19, text at y 696.
    ''' </summary>
    Private Shared _Donnerstag_2_Text As String = ""
    Public Shared Property Donnerstag_2_Text(Optional ByVal Stunden As Single = 0) As String
        Get
            Return _Donnerstag_2_Text
        End Get
        Set(ByVal Value As String)
            _Donnerstag_2_Text = Value
            _Donnerstag_2_Stunden = Stunden
        End Set
    End Property
    Private Shared _Donnerstag_2_Stunden As Single = 0
    Public Shared Property Donnerstag_2_Stunden() As Single
        Get
            Return _Donnerstag_2_Stunden
        End Get
        Set(ByVal Value As Single)
            _Donnerstag_2_Stunden = Value
        End Set
    End Property

    ''' <summary>
    ''' Index 20, text at y 724.
    ''' </summary>
    Private Shared _Donnerstag_3_Text As String = ""
    Public Shared Property Donnerstag_3_Text(Optional ByVal Stunden As Single = 0) As String
        Get
            Return _Donnerstag_3_Text
        End Get
        Set(ByVal Value As String)
            _Donnerstag_3_Text = Value
            _Donnerstag_3_Stunden = Stunden
        End Set
    End Property
    Private Shared _Donnerstag_3_Stunden As Single = 0
    Public Shared Property Donnerstag_3_Stunden() As Single
        Get
            Return _Donnerstag_3_Stunden
        End Get
        Set(ByVal Value As Single)
            _Donnerstag_3_Stunden = Value
        End Set
    End Property

    ''' <summary>
    ''' Index 21, text at y 751.
    ''' </summary>
    Private Shared _Donnerstag_4_Text As String = ""
    Public Shared Property Donnerstag_4_Text(Optional ByVal Stunden As Single = 0) As String
        Get
            Return _Donnerstag_4_Text
        End Get
        Set(ByVal Value As String)
            _Donnerstag_4_Text = Value
            _Donnerstag_4_Stunden = Stunden
        End Set
    End Property
    Private Shared _Donnerstag_4_Stunden As Single = 0
    Public Shared Property Donnerstag_4_Stunden() As Single
        Get
            Return _Donnerstag_4_Stunden
        End Get
        Set(ByVal Value As Single)
            _Donnerstag_4_Stunden = Value
        End Set
    End Property

    ''' <summary>
    ''' Index 22, text at y 779.
    ''' </summary>
    Private Shared _Donnerstag_5_Text As String = ""
    Public Shared Property Donnerstag_5_Text(Optional ByVal Stunden As Single = 0) As String
        Get
            Return _Donnerstag_5_Text
        End Get
        Set(ByVal Value As String)
            _Donnerstag_5_Text = Value
            _Donnerstag_5_Stunden = Stunden
        End Set
    End Property
    Private Shared _Donnerstag_5_Stunden As Single = 0
    Public Shared Property Donnerstag_5_Stunden() As Single
        Get
            Return _Donnerstag_5_Stunden
        End Get
        Set(ByVal Value As Single)
            _Donnerstag_5_Stunden = Value
        End Set
    End Property

    ''' <summary>
    ''' The last Donnerstag row: index 23, text at y 807.
    ''' </summary>
    Private Shared _Donnerstag_6_Text As String = ""
    Public Shared Property Donnerstag_6_Text(Optional ByVal Stunden As Single = 0) As String
        Get
            Return _Donnerstag_6_Text
        End Get
        Set(ByVal Value As String)
            _Donnerstag_6_Text = Value
            _Donnerstag_6_Stunden = Stunden
        End Set
    End Property
    Private Shared _Donnerstag_6_Stunden As Single = 0
    Public Shared Property Donnerstag_6_Stunden() As Single
        Get
            Return _Donnerstag_6_Stunden
        End Get
        Set(ByVal Value As Single)
            _Donnerstag_6_Stunden = Value
        End Set
    End Property

#End Region 'Donnerstag

#Region "Freitag"

    ''' <summary>
    ''' Freitag rows use indices 24 to 29. This first one has its text at y 834.
    ''' </summary>
    Private Shared _Freitag_1_Text As String = ""
    Public Shared Property Freitag_1_Text(Optional ByVal Stunden As Single = 0) As String
        Get
            Return _Freitag_1_Text
        End Get
        Set(ByVal Value As String)
            _Freitag_1_Text = Value
            _Freitag_1_Stunden = Stunden
        End Set
    End Property
    Private Shared _Freitag_1_Stunden As Single = 0
    Public Shared Property Freitag_1_Stunden() As Single
        Get
            Return _Freitag_1_Stunden
        End Get
        Set(ByVal Value As Single)
            _Freitag_1_Stunden = Value
        End Set
    End Property

    ''' <summary>
    ''' Index 25, text at y 862.
    ''' </summary>
    Private Shared _Freitag_2_Text As String = ""
    Public Shared Property Freitag_2_Text(Optional ByVal Stunden As Single = 0) As String
        Get
            Return _Freitag_2_Text
        End Get
        Set(ByVal Value As String)
            _Freitag_2_Text = Value
            _Freitag_2_Stunden = Stunden
        End Set
    End Property
    Private Shared _Freitag_2_Stunden As Single = 0
    Public Shared Property Freitag_2_Stunden() As Single
        Get
            Return _Freitag_2_Stunden
        End Get
        Set(ByVal Value As Single)
            _Freitag_2_Stunden = Value
        End Set
    End Property

    ''' <summary>
    ''' Index 26, text at y 889.
    ''' </summary>
    Private Shared _Freitag_3_Text As String = ""
    Public Shared Property Freitag_3_Text(Optional ByVal Stunden As Single = 0) As String
        Get
            Return _Freitag_3_Text
        End Get
        Set(ByVal Value As String)
            _Freitag_3_Text = Value
            _Freitag_3_Stunden = Stunden
        End Set
    End Property
    Private Shared _Freitag_3_Stunden As Single = 0
    Public Shared Property Freitag_3_Stunden() As Single
        Get
            Return _Freitag_3_Stunden
        End Get
        Set(ByVal Value As Single)
            _Freitag_3_Stunden = Value
        End Set
    End Property

    ''' <summary>
    ''' Index 27, text at y 917.
    ''' </summary>
    Private Shared _Freitag_4_Text As String = ""
    Public Shared Property Freitag_4_Text(Optional ByVal Stunden As Single = 0) As String
        Get
            Return _Freitag_4_Text
        End Get
        Set(ByVal Value As String)
            _Freitag_4_Text = Value
            _Freitag_4_Stunden = Stunden
        End Set
    End Property
    Private Shared _Freitag_4_Stunden As Single = 0
    Public Shared Property Freitag_4_Stunden() As Single
        Get
            Return _Freitag_4_Stunden
        End Get
        Set(ByVal Value As Single)
            _Freitag_4_Stunden = Value
        End Set
    End Property

    ''' <summary>
    ''' Index 28, text at y 944.
    ''' </summary>
    Private Shared _Freitag_5_Text As String = ""
    Public Shared Property Freitag_5_Text(Optional ByVal Stunden As Single = 0) As String
        Get
            Return _Freitag_5_Text
        End Get
        Set(ByVal Value As String)
            _Freitag_5_Text = Value
            _Freitag_5_Stunden = Stunden
        End Set
    End Property
    Private Shared _Freitag_5_Stunden As Single = 0
    Public Shared Property Freitag_5_Stunden() As Single
        Get
            Return _Freitag_5_Stunden
        End Get
        Set(ByVal Value As Single)
            _Freitag_5_Stunden = Value
        End Set
    End Property

    ''' <summary>
    ''' The last entry of the form: index 29, with its text at y 972, 23 above the grid bottom at
    ''' 995.
    ''' </summary>
    Private Shared _Freitag_6_Text As String = ""
    Public Shared Property Freitag_6_Text(Optional ByVal Stunden As Single = 0) As String
        Get
            Return _Freitag_6_Text
        End Get
        Set(ByVal Value As String)
            _Freitag_6_Text = Value
            _Freitag_6_Stunden = Stunden
        End Set
    End Property
    ''' <summary>
    ''' Printed at PosiArray3(29), x 715 and y 972, and only when it is not 0.
    ''' </summary>
    Private Shared _Freitag_6_Stunden As Single = 0
    Public Shared Property Freitag_6_Stunden() As Single
        Get
            Return _Freitag_6_Stunden
        End Get
        Set(ByVal Value As Single)
            _Freitag_6_Stunden = Value
        End Set
    End Property

#End Region 'Freitag

    ''' <summary>
    ''' The three date texts are printed centred in their signature columns. No property exists for
    ''' the Bemerkungen column.
    ''' </summary>
    Private Shared _Datum_Auszubildender As String = ""
    ''' <summary>
    ''' Printed in the first signature column, centred on 138 at y 1025, above the label
    ''' "Auszubildender".
    ''' </summary>
    Public Shared Property Datum_Auszubildender() As String
        Get
            Return _Datum_Auszubildender
        End Get
        Set(ByVal Value As String)
            _Datum_Auszubildender = Value
        End Set
    End Property
    ''' <summary>
    ''' Printed in the second column, centred on 312, above the label "Ausbildender bzw. Ausbilder".
    ''' </summary>
    Private Shared _Datum_Ausbilder As String = ""
    Public Shared Property Datum_Ausbilder() As String
        Get
            Return _Datum_Ausbilder
        End Get
        Set(ByVal Value As String)
            _Datum_Ausbilder = Value
        End Set
    End Property
    ''' <summary>
    ''' Printed in the third column, centred on 488, above the label "Gesetzlicher Vertreter".
    ''' </summary>
    Private Shared _Datum_Vormund As String = ""
    Public Shared Property Datum_Vormund() As String
        Get
            Return _Datum_Vormund
        End Get
        Set(ByVal Value As String)
            _Datum_Vormund = Value
        End Set
    End Property

#End Region 'Properties
End Class
