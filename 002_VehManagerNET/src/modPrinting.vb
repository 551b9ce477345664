''' <summary>
''' Draws single printed pages for a vehicle from a PrintPage event: either a table of a ListView's
''' visible columns spread over as many pages as needed, or a one-page insurance, warranty or
''' statistics sheet. Each routine reads margins and paper size from the page setup dialog, works
''' out the printable height and width, and stops with a message if too few lines fit. It then lays
''' text out from the top down. The module fields act as a shared cursor: each routine resets
''' nHeightUsed, places every line's top at the top margin plus nHeightUsed, and then adds the line
''' height. Only the table routine can ask for more pages; it returns the index of the next row, and
''' the caller passes that back as nLastRow for the following page.
''' </summary>
Module modPrinting
    ''' <summary>
    ''' Page geometry is in the page setup's units. It is overwritten at the start of every routine,
    ''' so it only ever holds the values from the latest call.
    ''' </summary>
    Private nLeftMargin, nTopMargin, nRightMargin, nBottomMargin, nPageHeight, nPageWidth As Short
    ''' <summary>
    ''' This is the vertical cursor below the top margin. It is reset to zero before each page's
    ''' heading, so every page starts at the top margin.
    ''' </summary>
    Private nHeightUsed As Long = 0
    ''' <summary>
    ''' This is the horizontal cursor and only the table routine moves it. It is reset before the
    ''' header row and before each data row, so visible columns pack from the left margin.
    ''' </summary>
    Private nWidthUsed As Long = 0
    ''' <summary>
    ''' Draws one page of the list: optional vehicle lines, the header row, then as many rows as
    ''' fit. arrColWidths and arrColVis are indexed by column and need an entry for every column,
    ''' and hidden columns take no width. It returns the index of the first row that did not fit,
    ''' with HasMorePages set. It returns 0, with HasMorePages cleared, when the list ends or the
    ''' page is too small.
    ''' </summary>
    Public Function PrintListView(ByVal lstView As ListView, ByRef e As Printing.PrintPageEventArgs, ByVal pPageNum As Short, ByVal pgSetup As PageSetupDialog, _
                            ByVal arrColWidths() As Short, ByVal arrColVis() As Boolean, ByVal lineHeight As Short, ByVal boxColor As Color, _
                            ByVal textColor As Color, ByVal textFont As Font, ByVal bDrawGrid As Boolean, _
                            ByVal bPrintVehInfo1 As Boolean, ByVal bPrintVehInfo2 As Boolean, _
                            ByVal clsVeh As clsVehicle, Optional ByVal nLastRow As Short = 0) As Short

        ' Flags are compared with this True value throughout, so each test simply asks whether the
        ' flag is set.
        Dim bInc As Boolean = True
        'setup margins and stuff
        Dim objPen As New Pen(boxColor)
        ' Pen and brush are created on each call and disposed before every return. The font
        ' belongs to the caller and is not disposed here.
        Dim objBrush As New SolidBrush(textColor)
        Dim objFont As Font = textFont
        ' Layout follows whatever PageSettings the dialog holds, not the settings carried by the
        ' event arguments.
        nLeftMargin = pgSetup.PageSettings.Margins.Left
        nRightMargin = pgSetup.PageSettings.Margins.Right
        nTopMargin = pgSetup.PageSettings.Margins.Top
        nBottomMargin = pgSetup.PageSettings.Margins.Bottom
        nPageWidth = pgSetup.PageSettings.PaperSize.Width
        nPageHeight = pgSetup.PageSettings.PaperSize.Height

        'calculations
        Dim nPrintHeight As Short
        Dim nPrintWidth As Short
        ' PaperSize is read as portrait dimensions, so in landscape the paper width becomes the
        ' printable height and the paper height becomes the printable width. Margins are
        ' subtracted as given. Example: 850 by 1100 with margins of 100 gives a printable height
        ' of 900 in portrait and 650 in landscape.
        If pgSetup.PageSettings.Landscape = False Then
            nPrintHeight = nPageHeight - nTopMargin - nBottomMargin
        Else
            nPrintHeight = nPageWidth - nTopMargin - nBottomMargin
        End If
        If pgSetup.PageSettings.Landscape = False Then
            nPrintWidth = nPageWidth - nLeftMargin - nRightMargin
        Else
            nPrintWidth = nPageHeight - nLeftMargin - nRightMargin
        End If


        ' The lines put before a row must fit with one row: each vehicle line that is ticked, the
        ' blank line after them, the column header and the row. With a printable height of 900 and
        ' both vehicle lines, lineHeight can be at most 180. The message box is shown from inside the
        ' print handler, once per call.
        Dim nLines As Integer = 2
        If bPrintVehInfo1 = bInc Then nLines += 1
        If bPrintVehInfo2 = bInc Then nLines += 1
        If bPrintVehInfo1 = bInc Or bPrintVehInfo2 = bInc Then nLines += 1
        If nPrintHeight < lineHeight * nLines Then 'dont print without enough room
            ' Integer division gives the largest whole line height that fits. Example: with only
            ' one vehicle line ticked there are 4 lines, so a printable height of 900 allows 900 \
            ' 4 = 225.
            MsgBox("Line height must be less than or equal to " & nPrintHeight \ nLines, MsgBoxStyle.Exclamation)
            ' Clearing HasMorePages makes this the last page event of the job.
            e.HasMorePages = False
            objPen.Dispose() : objBrush.Dispose()
            Return 0 'quit
        End If

        ' The cursors are reset on every call, so every page repeats the vehicle lines and the
        ' header row from the top margin.
        nWidthUsed = 0
        nHeightUsed = 0

        'draw the text header
        Dim lngHeight As Long
        ' The line height is copied into a Long so the running sums are added as Long rather than
        ' Short.
        lngHeight = lineHeight
        Dim pObjCol As ColumnHeader
        Dim I As Short, J As Short

        Dim nColCount As Short = lstView.Columns.Count
        ' Each vehicle line spans the full printable width. DrawString wraps text inside the
        ' layout rectangle and clips anything below its one-line height.
        If bPrintVehInfo1 = bInc Then
            Dim rect As Rectangle
            Dim rectf As RectangleF
            Dim x As Long
            Dim y As Long
            y = nHeightUsed + nTopMargin
            x = nWidthUsed + nLeftMargin
            rect = New Rectangle(x, y, nPrintWidth, lineHeight)
            rectf = New RectangleF(x, y, nPrintWidth, lineHeight)
            e.Graphics.DrawString(clsVeh.vehCommon & ", " & clsVeh.vehYear & " " & clsVeh.vehMake & " " & clsVeh.vehModel, objFont, objBrush, rectf)
            nHeightUsed = nHeightUsed + lngHeight
        End If
        If bPrintVehInfo2 = bInc Then
            Dim rect As Rectangle
            Dim rectf As RectangleF
            Dim x As Long
            Dim y As Long
            y = nHeightUsed + nTopMargin
            x = nWidthUsed + nLeftMargin
            rect = New Rectangle(x, y, nPrintWidth, lineHeight)
            rectf = New RectangleF(x, y, nPrintWidth, lineHeight)
            e.Graphics.DrawString("VIN: " & clsVeh.vehVIN & ", Plate: " & clsVeh.vehPlate, objFont, objBrush, rectf)
            nHeightUsed = nHeightUsed + lngHeight
        End If
        ' The chained comparison reads as (flag = bInc) = True, so it is the same either-line test
        ' used in the line count above. It adds one blank line as a gap.
        If bPrintVehInfo1 = bInc = True Or bPrintVehInfo2 = bInc = True Then
            nHeightUsed = nHeightUsed + lngHeight
        End If


        'draw the column header
        Dim myRect As Rectangle
        Dim myRectF As RectangleF
        Dim myX As Long
        Dim myY As Long
        ' All header cells share one top, and x advances by the width of each visible column.
        ' Example: widths 150, 200 and 120 with the middle column hidden and a left margin of 100
        ' put the cells at x 100 and 250, and nWidthUsed ends at 270.
        myY = nHeightUsed + nTopMargin

        For I = 0 To nColCount - 1
            If arrColVis(I) = bInc Then
                myX = nWidthUsed + nLeftMargin
                myRect = New Rectangle(myX, myY, arrColWidths(I), lineHeight)
                myRectF = New RectangleF(myX, myY, arrColWidths(I), lineHeight)
                ' With bDrawGrid off only the text is drawn. The cell rectangle still bounds the
                ' text and clips it.
                If bDrawGrid = bInc Then
                    e.Graphics.DrawRectangle(objPen, myRect)
                End If
                e.Graphics.DrawString(lstView.Columns(I).Text, objFont, objBrush, myRectF)
                nWidthUsed = nWidthUsed + arrColWidths(I)
            End If
        Next
        ' nWidthUsed is left at the header's total width here; the row loop resets it before each
        ' row.
        nHeightUsed = nHeightUsed + lngHeight


        'draw the inner listview items
        Dim pObjItem As ListViewItem
        ' This counts every row reached on this call, whether skipped or printed. That makes it an
        ' index from the top of the list, not a count of rows on this page.
        Dim nTotalLinesPrinted As Short = 0
        For Each pObjItem In lstView.Items
            'print the line or not
            If nHeightUsed + lngHeight > nPrintHeight Then
                ' The fit test runs before the skip test, but skipped rows add no height, so only
                ' printed rows use up space. Example: a printable height of 1000, lineHeight 20
                ' and 80 already used by the heading leave room for 46 rows, and the 47th ends the
                ' page.
                e.HasMorePages = True
                objPen.Dispose() : objBrush.Dispose()
                ' Returning the absolute index of this unprinted row lets the caller pass it back
                ' as nLastRow, so the next page resumes with this row. Example: page one returns
                ' 46; page two skips rows 0 to 45 and, if 46 more fit, returns 92.
                Return nTotalLinesPrinted
            End If
            ' Rows below nLastRow were printed on earlier pages, so they are passed over without
            ' drawing or moving the cursor. With the default of 0, every row is drawn.
            If nTotalLinesPrinted >= nLastRow Then 'resume printing where we left off
                myY = nHeightUsed + nTopMargin
                nWidthUsed = 0
                For I = 0 To nColCount - 1
                    If arrColVis(I) = bInc Then 'if the column is visible
                        ' Each row starts again at the left margin, so its cells line up under the
                        ' header cell of the same column.
                        myX = nWidthUsed + nLeftMargin
                        myRect = New Rectangle(myX, myY, arrColWidths(I), lineHeight)
                        myRectF = New RectangleF(myX, myY, arrColWidths(I), lineHeight)
                        If bDrawGrid = bInc Then
                            e.Graphics.DrawRectangle(objPen, myRect)
                        End If
                        ' SubItems is indexed by column, so each item needs a sub-item for every
                        ' visible column index. Sub-item 0 is the item's own text.
                        e.Graphics.DrawString(pObjItem.SubItems(I).Text, objFont, objBrush, myRectF)
                        nWidthUsed = nWidthUsed + arrColWidths(I)
                    End If
                Next
                nHeightUsed = nHeightUsed + lngHeight
            End If

            nTotalLinesPrinted += 1
        Next

        ' Reaching here means every row from nLastRow onward fit, so the job ends and 0 is
        ' returned, the same value as in the too-small case.
        e.HasMorePages = False
        objPen.Dispose() : objBrush.Dispose()
        Return 0
    End Function

    ''' <summary>
    ''' Draws a one-page insurance sheet. It prints the optional vehicle lines, then policy fields
    ''' read from a clsInsurance built with the vehicle's InsuranceID. After those come two boxed
    ''' blocks for the named insured and the contact address, and a details box that fills the
    ''' remaining whole lines. The height check only asks for room for two lines.
    ''' </summary>
    Public Sub PrintInsurance(ByRef e As Printing.PrintPageEventArgs, ByVal pgSetup As PageSetupDialog, ByVal lineHeight As Short, ByVal boxColor As Color, _
                       ByVal textColor As Color, ByVal textFont As Font, _
                       ByVal bPrintVehInfo1 As Boolean, ByVal bPrintVehInfo2 As Boolean, ByVal clsVeh As clsVehicle)

        Dim bInc As Boolean = True
        'setup margins and stuff
        Dim objPen As New Pen(boxColor)
        Dim objBrush As New SolidBrush(textColor)
        Dim objFont As Font = textFont
        nLeftMargin = pgSetup.PageSettings.Margins.Left
        nRightMargin = pgSetup.PageSettings.Margins.Right
        nTopMargin = pgSetup.PageSettings.Margins.Top
        nBottomMargin = pgSetup.PageSettings.Margins.Bottom
        nPageWidth = pgSetup.PageSettings.PaperSize.Width
        nPageHeight = pgSetup.PageSettings.PaperSize.Height

        'calculations
        Dim nPrintHeight As Short
        Dim nPrintWidth As Short
        ' Orientation is handled the same way as on the table page: in landscape the paper's width
        ' and height swap roles.
        If pgSetup.PageSettings.Landscape = False Then
            nPrintHeight = nPageHeight - nTopMargin - nBottomMargin
        Else
            nPrintHeight = nPageWidth - nTopMargin - nBottomMargin
        End If
        If pgSetup.PageSettings.Landscape = False Then
            nPrintWidth = nPageWidth - nLeftMargin - nRightMargin
        Else
            nPrintWidth = nPageHeight - nLeftMargin - nRightMargin
        End If


        If nPrintHeight < lineHeight * 2 Then 'dont print without enough room
            ' Unlike the table page, this uses / rather than \, so the limit can show a fraction.
            ' Example: a printable height of 901 shows 450.5.
            MsgBox("Line height must be less than or equal to " & nPrintHeight / 2, MsgBoxStyle.Exclamation)
            e.HasMorePages = False
            objPen.Dispose() : objBrush.Dispose()
            Exit Sub
        End If

        nWidthUsed = 0
        nHeightUsed = 0

        'draw the text header
        Dim lngHeight As Long
        lngHeight = lineHeight

        ' The heading block matches the table page, but x is the left margin directly, since
        ' nWidthUsed plays no part on this sheet.
        If bPrintVehInfo1 = bInc Then
            Dim rect As Rectangle
            Dim rectf As RectangleF
            Dim x As Long
            Dim y As Long
            y = nHeightUsed + nTopMargin
            x = nLeftMargin
            rect = New Rectangle(x, y, nPrintWidth, lineHeight)
            rectf = New RectangleF(x, y, nPrintWidth, lineHeight)
            e.Graphics.DrawString(clsVeh.vehCommon & ", " & clsVeh.vehYear & " " & clsVeh.vehMake & " " & clsVeh.vehModel, objFont, objBrush, rectf)
            nHeightUsed = nHeightUsed + lngHeight
        End If
        If bPrintVehInfo2 = bInc Then
            Dim rect As Rectangle
            Dim rectf As RectangleF
            Dim x As Long
            Dim y As Long
            y = nHeightUsed + nTopMargin
            x = nLeftMargin
            rect = New Rectangle(x, y, nPrintWidth, lineHeight)
            rectf = New RectangleF(x, y, nPrintWidth, lineHeight)
            e.Graphics.DrawString("VIN: " & clsVeh.vehVIN & ", Plate: " & clsVeh.vehPlate, objFont, objBrush, rectf)
            nHeightUsed = nHeightUsed + lngHeight
        End If
        If bPrintVehInfo1 = bInc = True Or bPrintVehInfo2 = bInc = True Then
            nHeightUsed = nHeightUsed + lngHeight
        End If

        ' The insurance object is constructed on every call, and all field values below are read
        ' from it.
        Dim clsIns As New clsInsurance(clsVeh.InsuranceID)
        Dim rect_ As Rectangle
        Dim rect_f As RectangleF
        Dim x_ As Long
        Dim y_ As Long

        'draw 'Policy Number: #'
        y_ = nHeightUsed + nTopMargin
        x_ = nLeftMargin
        ' Each field line gets a full-width, one-line rectangle at the current cursor, and the
        ' cursor then moves down by one line.
        rect_ = New Rectangle(x_, y_, nPrintWidth, lineHeight)
        rect_f = New RectangleF(x_, y_, nPrintWidth, lineHeight)
        e.Graphics.DrawString("Policy Number: " & clsIns.insPolicyNum, objFont, objBrush, rect_f)
        nHeightUsed = nHeightUsed + lngHeight

        'draw 'Insurance Company: X'
        y_ = nHeightUsed + nTopMargin
        x_ = nLeftMargin
        rect_ = New Rectangle(x_, y_, nPrintWidth, lineHeight)
        rect_f = New RectangleF(x_, y_, nPrintWidth, lineHeight)
        e.Graphics.DrawString("Insurance Company: " & clsIns.insCompany, objFont, objBrush, rect_f)
        nHeightUsed = nHeightUsed + lngHeight

        'draw 'Named Insured:'
        y_ = nHeightUsed + nTopMargin
        x_ = nLeftMargin
        rect_ = New Rectangle(x_, y_, nPrintWidth, lineHeight)
        rect_f = New RectangleF(x_, y_, nPrintWidth, lineHeight)
        e.Graphics.DrawString("Named Insured:", objFont, objBrush, rect_f)
        nHeightUsed = nHeightUsed + lngHeight

        'draw /box for the 'Named Insured'
        y_ = nHeightUsed + nTopMargin
        x_ = nLeftMargin
        ' The box is four lines tall, so the named insured text can wrap onto up to four lines
        ' before it is clipped.
        rect_ = New Rectangle(x_, y_, nPrintWidth, lineHeight * 4)
        rect_f = New RectangleF(x_, y_, nPrintWidth, lineHeight * 4)
        e.Graphics.DrawRectangle(objPen, rect_)
        e.Graphics.DrawString(clsIns.insNamed, objFont, objBrush, rect_f)
        nHeightUsed = nHeightUsed + lngHeight * 4

        ' A blank line separates the box from the dates below.
        nHeightUsed = nHeightUsed + lngHeight

        'draw 'Effective dates'
        y_ = nHeightUsed + nTopMargin
        x_ = nLeftMargin
        rect_ = New Rectangle(x_, y_, nPrintWidth, lineHeight)
        rect_f = New RectangleF(x_, y_, nPrintWidth, lineHeight)
        ' Format with "Short Date" uses the current culture's short date pattern for both dates.
        e.Graphics.DrawString("Effective Dates: " & Format(clsIns.insStartDate, "Short Date") & " through " & Format(clsIns.insEndDate, "Short Date"), objFont, objBrush, rect_f)
        nHeightUsed = nHeightUsed + lngHeight

        'draw 'Payment'
        y_ = nHeightUsed + nTopMargin
        x_ = nLeftMargin
        rect_ = New Rectangle(x_, y_, nPrintWidth, lineHeight)
        rect_f = New RectangleF(x_, y_, nPrintWidth, lineHeight)
        ' FormatCurrency applies the current culture's currency format, and the cycle text follows
        ' after a space.
        e.Graphics.DrawString("Payment: " & FormatCurrency(clsIns.insPayment) & " " & clsIns.insPaymentCycle, objFont, objBrush, rect_f)
        nHeightUsed = nHeightUsed + lngHeight

        ' The sheet never asks for a second page; both this assignment and the final one clear the
        ' flag.
        e.HasMorePages = False

        'draw 'Agent'
        y_ = nHeightUsed + nTopMargin
        x_ = nLeftMargin
        rect_ = New Rectangle(x_, y_, nPrintWidth, lineHeight)
        rect_f = New RectangleF(x_, y_, nPrintWidth, lineHeight)
        e.Graphics.DrawString("Agent: " & clsIns.insAgent, objFont, objBrush, rect_f)
        nHeightUsed = nHeightUsed + lngHeight

        'draw 'Phone'
        y_ = nHeightUsed + nTopMargin
        x_ = nLeftMargin
        rect_ = New Rectangle(x_, y_, nPrintWidth, lineHeight)
        rect_f = New RectangleF(x_, y_, nPrintWidth, lineHeight)
        e.Graphics.DrawString("Phone: " & clsIns.insContactPhone, objFont, objBrush, rect_f)
        nHeightUsed = nHeightUsed + lngHeight

        'draw 'Address:'
        y_ = nHeightUsed + nTopMargin
        x_ = nLeftMargin
        rect_ = New Rectangle(x_, y_, nPrintWidth, lineHeight)
        rect_f = New RectangleF(x_, y_, nPrintWidth, lineHeight)
        e.Graphics.DrawString("Address:", objFont, objBrush, rect_f)
        nHeightUsed = nHeightUsed + lngHeight

        'draw box for address
        y_ = nHeightUsed + nTopMargin
        x_ = nLeftMargin
        ' The address box is five lines tall for a multi-line address; text beyond that is clipped
        ' at the bottom of the box.
        rect_ = New Rectangle(x_, y_, nPrintWidth, lineHeight * 5)
        rect_f = New RectangleF(x_, y_, nPrintWidth, lineHeight * 5)
        e.Graphics.DrawRectangle(objPen, rect_)
        e.Graphics.DrawString(clsIns.insContactAddress, objFont, objBrush, rect_f)
        nHeightUsed = nHeightUsed + lngHeight * 5

        nHeightUsed = nHeightUsed + lngHeight

        'draw 'Details'
        y_ = nHeightUsed + nTopMargin
        x_ = nLeftMargin
        rect_ = New Rectangle(x_, y_, nPrintWidth, lineHeight)
        rect_f = New RectangleF(x_, y_, nPrintWidth, lineHeight)
        e.Graphics.DrawString("Details:", objFont, objBrush, rect_f)
        nHeightUsed = nHeightUsed + lngHeight

        'draw details
        Dim nLinesAvail As Short = CShort((nPrintHeight - nHeightUsed) \ lineHeight)
        ' The details box takes every whole line left below the label. With both vehicle lines the
        ' fixed content is 23 lines, so lineHeight 20 uses 460. A printable height of 1000 then
        ' leaves 540, which is 27 lines; a height of 1010 still gives 27, with 10 left unused.
        y_ = nHeightUsed + nTopMargin
        x_ = nLeftMargin
        rect_ = New Rectangle(x_, y_, nPrintWidth, lineHeight * nLinesAvail)
        rect_f = New RectangleF(x_, y_, nPrintWidth, lineHeight * nLinesAvail)
        e.Graphics.DrawRectangle(objPen, rect_)
        e.Graphics.DrawString(clsIns.insCoverage, objFont, objBrush, rect_f)
        nHeightUsed = nHeightUsed + lngHeight * nLinesAvail
        e.HasMorePages = False
        objPen.Dispose() : objBrush.Dispose()
    End Sub

    ''' <summary>
    ''' Draws a one-page warranty sheet from a clsWarranty built with the vehicle's WarrantyID. It
    ''' prints three headed sections, each giving a time in years and a distance and each followed
    ''' by a blank line. A Notes box then fills the remaining whole lines.
    ''' </summary>
    Public Sub PrintWarranty(ByRef e As Printing.PrintPageEventArgs, ByVal pgSetup As PageSetupDialog, ByVal lineHeight As Short, ByVal boxColor As Color, _
                      ByVal textColor As Color, ByVal textFont As Font, _
                      ByVal bPrintVehInfo1 As Boolean, ByVal bPrintVehInfo2 As Boolean, ByVal clsVeh As clsVehicle)

        Dim bInc As Boolean = True
        'setup margins and stuff
        Dim objPen As New Pen(boxColor)
        Dim objBrush As New SolidBrush(textColor)
        Dim objFont As Font = textFont
        nLeftMargin = pgSetup.PageSettings.Margins.Left
        nRightMargin = pgSetup.PageSettings.Margins.Right
        nTopMargin = pgSetup.PageSettings.Margins.Top
        nBottomMargin = pgSetup.PageSettings.Margins.Bottom
        nPageWidth = pgSetup.PageSettings.PaperSize.Width
        nPageHeight = pgSetup.PageSettings.PaperSize.Height

        'calculations
        Dim nPrintHeight As Short
        Dim nPrintWidth As Short
        If pgSetup.PageSettings.Landscape = False Then
            nPrintHeight = nPageHeight - nTopMargin - nBottomMargin
        Else
            nPrintHeight = nPageWidth - nTopMargin - nBottomMargin
        End If
        If pgSetup.PageSettings.Landscape = False Then
            nPrintWidth = nPageWidth - nLeftMargin - nRightMargin
        Else
            nPrintWidth = nPageHeight - nLeftMargin - nRightMargin
        End If


        If nPrintHeight < lineHeight * 2 Then 'dont print without enough room
            MsgBox("Line height must be less than or equal to " & nPrintHeight / 2, MsgBoxStyle.Exclamation)
            e.HasMorePages = False
            objPen.Dispose() : objBrush.Dispose()
            Exit Sub
        End If

        nWidthUsed = 0
        nHeightUsed = 0

        'draw the text header
        Dim lngHeight As Long
        lngHeight = lineHeight

        If bPrintVehInfo1 = bInc Then
            Dim rect As Rectangle
            Dim rectf As RectangleF
            Dim x As Long
            Dim y As Long
            y = nHeightUsed + nTopMargin
            x = nLeftMargin
            rect = New Rectangle(x, y, nPrintWidth, lineHeight)
            rectf = New RectangleF(x, y, nPrintWidth, lineHeight)
            e.Graphics.DrawString(clsVeh.vehCommon & ", " & clsVeh.vehYear & " " & clsVeh.vehMake & " " & clsVeh.vehModel, objFont, objBrush, rectf)
            nHeightUsed = nHeightUsed + lngHeight
        End If
        If bPrintVehInfo2 = bInc Then
            Dim rect As Rectangle
            Dim rectf As RectangleF
            Dim x As Long
            Dim y As Long
            y = nHeightUsed + nTopMargin
            x = nLeftMargin
            rect = New Rectangle(x, y, nPrintWidth, lineHeight)
            rectf = New RectangleF(x, y, nPrintWidth, lineHeight)
            e.Graphics.DrawString("VIN: " & clsVeh.vehVIN & ", Plate: " & clsVeh.vehPlate, objFont, objBrush, rectf)
            nHeightUsed = nHeightUsed + lngHeight
        End If
        If bPrintVehInfo1 = bInc = True Or bPrintVehInfo2 = bInc = True Then
            nHeightUsed = nHeightUsed + lngHeight
        End If

        ' The warranty object is constructed on every call, and every section value is read from
        ' it.
        Dim clsWar As New clsWarranty(clsVeh.WarrantyID)
        Dim y_ As Long
        Dim x_ As Long
        Dim rect_ As Rectangle
        Dim rectf_ As RectangleF

        y_ = nHeightUsed + nTopMargin
        x_ = nLeftMargin
        rect_ = New Rectangle(x_, y_, nPrintWidth, lineHeight)
        rectf_ = New RectangleF(x_, y_, nPrintWidth, lineHeight)
        e.Graphics.DrawString("---Bumper to Bumper---", objFont, objBrush, rectf_)
        nHeightUsed = nHeightUsed + lngHeight

        '1st line
        y_ = nHeightUsed + nTopMargin
        ' x_ still holds the left margin set for the heading, so only the top is recomputed for
        ' the lines that follow.
        rect_ = New Rectangle(x_, y_, nPrintWidth, lineHeight)
        rectf_ = New RectangleF(x_, y_, nPrintWidth, lineHeight)
        e.Graphics.DrawString("Time: " & clsWar.warrBumpYr & " Years", objFont, objBrush, rectf_)
        nHeightUsed = nHeightUsed + lngHeight

        '2nd line
        y_ = nHeightUsed + nTopMargin
        rect_ = New Rectangle(x_, y_, nPrintWidth, lineHeight)
        rectf_ = New RectangleF(x_, y_, nPrintWidth, lineHeight)
        ' The distance value is printed as it is, with no unit appended.
        e.Graphics.DrawString("Distance: " & clsWar.warrBumpDist, objFont, objBrush, rectf_)
        nHeightUsed = nHeightUsed + lngHeight

        ' This blank line closes the section before the next heading.
        nHeightUsed = nHeightUsed + lngHeight

        y_ = nHeightUsed + nTopMargin
        x_ = nLeftMargin
        rect_ = New Rectangle(x_, y_, nPrintWidth, lineHeight)
        rectf_ = New RectangleF(x_, y_, nPrintWidth, lineHeight)
        e.Graphics.DrawString("---Emissions---", objFont, objBrush, rectf_)
        nHeightUsed = nHeightUsed + lngHeight

        '1st line
        y_ = nHeightUsed + nTopMargin
        rect_ = New Rectangle(x_, y_, nPrintWidth, lineHeight)
        rectf_ = New RectangleF(x_, y_, nPrintWidth, lineHeight)
        e.Graphics.DrawString("Time: " & clsWar.warrEmisYr & " Years", objFont, objBrush, rectf_)
        nHeightUsed = nHeightUsed + lngHeight

        '2nd line
        y_ = nHeightUsed + nTopMargin
        rect_ = New Rectangle(x_, y_, nPrintWidth, lineHeight)
        rectf_ = New RectangleF(x_, y_, nPrintWidth, lineHeight)
        e.Graphics.DrawString("Distance: " & clsWar.warrEmisDist, objFont, objBrush, rectf_)
        nHeightUsed = nHeightUsed + lngHeight

        nHeightUsed = nHeightUsed + lngHeight

        y_ = nHeightUsed + nTopMargin
        x_ = nLeftMargin
        rect_ = New Rectangle(x_, y_, nPrintWidth, lineHeight)
        rectf_ = New RectangleF(x_, y_, nPrintWidth, lineHeight)
        e.Graphics.DrawString("---Drivetrain---", objFont, objBrush, rectf_)
        nHeightUsed = nHeightUsed + lngHeight

        '1st line
        y_ = nHeightUsed + nTopMargin
        rect_ = New Rectangle(x_, y_, nPrintWidth, lineHeight)
        rectf_ = New RectangleF(x_, y_, nPrintWidth, lineHeight)
        e.Graphics.DrawString("Time: " & clsWar.warrDriveYr & " Years", objFont, objBrush, rectf_)
        nHeightUsed = nHeightUsed + lngHeight

        '2nd line
        y_ = nHeightUsed + nTopMargin
        rect_ = New Rectangle(x_, y_, nPrintWidth, lineHeight)
        rectf_ = New RectangleF(x_, y_, nPrintWidth, lineHeight)
        e.Graphics.DrawString("Distance: " & clsWar.warrDriveDist, objFont, objBrush, rectf_)
        nHeightUsed = nHeightUsed + lngHeight

        nHeightUsed = nHeightUsed + lngHeight

        y_ = nHeightUsed + nTopMargin
        x_ = nLeftMargin
        rect_ = New Rectangle(x_, y_, nPrintWidth, lineHeight)
        rectf_ = New RectangleF(x_, y_, nPrintWidth, lineHeight)
        e.Graphics.DrawString("Notes:", objFont, objBrush, rectf_)
        nHeightUsed = nHeightUsed + lngHeight

        ' Counts the whole lines left, the same way as the insurance details box.
        Dim nLinesAvail As Short = CShort((nPrintHeight - nHeightUsed) \ lineHeight)

        ' With both vehicle lines the fixed content before the box is 16 lines. At lineHeight 20
        ' that is 320, so a printable height of 1000 gives 680 \ 20 = 34 lines of notes.
        y_ = nHeightUsed + nTopMargin
        x_ = nLeftMargin
        rect_ = New Rectangle(x_, y_, nPrintWidth, lineHeight * nLinesAvail)
        rectf_ = New RectangleF(x_, y_, nPrintWidth, lineHeight * nLinesAvail)
        e.Graphics.DrawRectangle(objPen, rect_)
        e.Graphics.DrawString(clsWar.warrMisc, objFont, objBrush, rectf_)
        nHeightUsed = nHeightUsed + lngHeight * nLinesAvail

        e.HasMorePages = False
        objPen.Dispose() : objBrush.Dispose()
    End Sub

    ''' <summary>
    ''' Draws a one-page summary with fuel, maintenance and general sections. Each figure comes from
    ''' a module function called with the vehicle's vehID. Unit words come from program settings, so
    ''' the labels follow the chosen units. With both vehicle lines the page takes 18 lines
    ''' including the trailing blank, and no box fills the rest.
    ''' </summary>
    Public Sub PrintStatistics(ByRef e As Printing.PrintPageEventArgs, ByVal pgSetup As PageSetupDialog, ByVal lineHeight As Short, ByVal boxColor As Color, _
                      ByVal textColor As Color, ByVal textFont As Font, _
                      ByVal bPrintVehInfo1 As Boolean, ByVal bPrintVehInfo2 As Boolean, ByVal clsVeh As clsVehicle)

        Dim bInc As Boolean = True
        'setup margins and stuff
        Dim objPen As New Pen(boxColor)
        Dim objBrush As New SolidBrush(textColor)
        Dim objFont As Font = textFont
        nLeftMargin = pgSetup.PageSettings.Margins.Left
        nRightMargin = pgSetup.PageSettings.Margins.Right
        nTopMargin = pgSetup.PageSettings.Margins.Top
        nBottomMargin = pgSetup.PageSettings.Margins.Bottom
        nPageWidth = pgSetup.PageSettings.PaperSize.Width
        nPageHeight = pgSetup.PageSettings.PaperSize.Height

        'calculations
        Dim nPrintHeight As Short
        Dim nPrintWidth As Short
        If pgSetup.PageSettings.Landscape = False Then
            nPrintHeight = nPageHeight - nTopMargin - nBottomMargin
        Else
            nPrintHeight = nPageWidth - nTopMargin - nBottomMargin
        End If
        If pgSetup.PageSettings.Landscape = False Then
            nPrintWidth = nPageWidth - nLeftMargin - nRightMargin
        Else
            nPrintWidth = nPageHeight - nLeftMargin - nRightMargin
        End If


        If nPrintHeight < lineHeight * 2 Then 'dont print without enough room
            MsgBox("Line height must be less than or equal to " & nPrintHeight / 2, MsgBoxStyle.Exclamation)
            e.HasMorePages = False
            objPen.Dispose() : objBrush.Dispose()
            Exit Sub
        End If

        nWidthUsed = 0
        nHeightUsed = 0

        'draw the text header
        Dim lngHeight As Long
        lngHeight = lineHeight

        If bPrintVehInfo1 = bInc Then
            Dim rect As Rectangle
            Dim rectf As RectangleF
            Dim x As Long
            Dim y As Long
            y = nHeightUsed + nTopMargin
            x = nLeftMargin
            rect = New Rectangle(x, y, nPrintWidth, lineHeight)
            rectf = New RectangleF(x, y, nPrintWidth, lineHeight)
            e.Graphics.DrawString(clsVeh.vehCommon & ", " & clsVeh.vehYear & " " & clsVeh.vehMake & " " & clsVeh.vehModel, objFont, objBrush, rectf)
            nHeightUsed = nHeightUsed + lngHeight
        End If
        If bPrintVehInfo2 = bInc Then
            Dim rect As Rectangle
            Dim rectf As RectangleF
            Dim x As Long
            Dim y As Long
            y = nHeightUsed + nTopMargin
            x = nLeftMargin
            rect = New Rectangle(x, y, nPrintWidth, lineHeight)
            rectf = New RectangleF(x, y, nPrintWidth, lineHeight)
            e.Graphics.DrawString("VIN: " & clsVeh.vehVIN & ", Plate: " & clsVeh.vehPlate, objFont, objBrush, rectf)
            nHeightUsed = nHeightUsed + lngHeight
        End If
        If bPrintVehInfo1 = bInc = True Or bPrintVehInfo2 = bInc = True Then
            nHeightUsed = nHeightUsed + lngHeight
        End If

        Dim UoM, UoV As String
        ' Both unit words are read from the Misc section, defaulting to gallon and mile when
        ' nothing is stored. The fuel economy suffix is read inline below, with a default of mpg.
        UoV = progSettings.GetSetting("Misc", "UnitOfVolume", "gallon")
        UoM = progSettings.GetSetting("Misc", "UnitOfMeasure", "mile")

        Dim y_ As Long
        Dim x_ As Long
        Dim rect_ As Rectangle
        Dim rectf_ As RectangleF

        y_ = nHeightUsed + nTopMargin
        x_ = nLeftMargin
        rect_ = New Rectangle(x_, y_, nPrintWidth, lineHeight)
        rectf_ = New RectangleF(x_, y_, nPrintWidth, lineHeight)
        e.Graphics.DrawString("---Fuel Statistics---", objFont, objBrush, rectf_)
        nHeightUsed = nHeightUsed + lngHeight

        '1st line
        y_ = nHeightUsed + nTopMargin
        rect_ = New Rectangle(x_, y_, nPrintWidth, lineHeight)
        rectf_ = New RectangleF(x_, y_, nPrintWidth, lineHeight)
        ' Format with "Standard" shows two decimals with group separators; for example, 23.456
        ' becomes 23.46.
        e.Graphics.DrawString("Fuel Economy: " & Format(FuelEconomy(clsVeh.vehID), "Standard") & " " & progSettings.GetSetting("Misc", "FuelEconomy", "mpg"), objFont, objBrush, rectf_)
        nHeightUsed = nHeightUsed + lngHeight

        '2nd line
        y_ = nHeightUsed + nTopMargin
        rect_ = New Rectangle(x_, y_, nPrintWidth, lineHeight)
        rectf_ = New RectangleF(x_, y_, nPrintWidth, lineHeight)
        ' The per-volume cost uses the volume word, while the per-distance costs below use the
        ' distance word.
        e.Graphics.DrawString("Average Cost per " & UoV & ": " & FormatCurrency(FuelAvgCost(clsVeh.vehID)), objFont, objBrush, rectf_)
        nHeightUsed = nHeightUsed + lngHeight

        y_ = nHeightUsed + nTopMargin
        rect_ = New Rectangle(x_, y_, nPrintWidth, lineHeight)
        rectf_ = New RectangleF(x_, y_, nPrintWidth, lineHeight)
        e.Graphics.DrawString("Average Cost per " & UoM & ": " & FormatCurrency(FuelAvgTravelCost(clsVeh.vehID)), objFont, objBrush, rectf_)
        nHeightUsed = nHeightUsed + lngHeight

        y_ = nHeightUsed + nTopMargin
        rect_ = New Rectangle(x_, y_, nPrintWidth, lineHeight)
        rectf_ = New RectangleF(x_, y_, nPrintWidth, lineHeight)
        ' The "(s)" suffix is appended whatever the total, giving text such as 12.50 gallon(s).
        e.Graphics.DrawString("Total Volume: " & Format(FuelTotalVolume(clsVeh.vehID), "Standard") & " " & UoV & "(s)", objFont, objBrush, rectf_)
        nHeightUsed = nHeightUsed + lngHeight

        y_ = nHeightUsed + nTopMargin
        rect_ = New Rectangle(x_, y_, nPrintWidth, lineHeight)
        rectf_ = New RectangleF(x_, y_, nPrintWidth, lineHeight)
        e.Graphics.DrawString("Total Cost: " & FormatCurrency(FuelTotalCost(clsVeh.vehID)), objFont, objBrush, rectf_)
        nHeightUsed = nHeightUsed + lngHeight

        y_ = nHeightUsed + nTopMargin
        rect_ = New Rectangle(x_, y_, nPrintWidth, lineHeight)
        rectf_ = New RectangleF(x_, y_, nPrintWidth, lineHeight)
        ' The count is joined to the label as returned, with no number formatting.
        e.Graphics.DrawString("Number of Fill-ups: " & FuelTotalCount(clsVeh.vehID), objFont, objBrush, rectf_)
        nHeightUsed = nHeightUsed + lngHeight

        nHeightUsed = nHeightUsed + lngHeight

        y_ = nHeightUsed + nTopMargin
        x_ = nLeftMargin
        rect_ = New Rectangle(x_, y_, nPrintWidth, lineHeight)
        rectf_ = New RectangleF(x_, y_, nPrintWidth, lineHeight)
        e.Graphics.DrawString("---Maintenance Statistics---", objFont, objBrush, rectf_)
        nHeightUsed = nHeightUsed + lngHeight

        y_ = nHeightUsed + nTopMargin
        rect_ = New Rectangle(x_, y_, nPrintWidth, lineHeight)
        rectf_ = New RectangleF(x_, y_, nPrintWidth, lineHeight)
        e.Graphics.DrawString("Total Cost: " & FormatCurrency(MntTotalCost(clsVeh.vehID)), objFont, objBrush, rectf_)
        nHeightUsed = nHeightUsed + lngHeight

        y_ = nHeightUsed + nTopMargin
        rect_ = New Rectangle(x_, y_, nPrintWidth, lineHeight)
        rectf_ = New RectangleF(x_, y_, nPrintWidth, lineHeight)
        ' This line uses the distance word from settings, so it reads as cost per mile by default.
        e.Graphics.DrawString("Cost per " & UoM & ": " & FormatCurrency(MntAvgCost(clsVeh.vehID)), objFont, objBrush, rectf_)
        nHeightUsed = nHeightUsed + lngHeight

        y_ = nHeightUsed + nTopMargin
        rect_ = New Rectangle(x_, y_, nPrintWidth, lineHeight)
        rectf_ = New RectangleF(x_, y_, nPrintWidth, lineHeight)
        e.Graphics.DrawString("Number of Tasks Performed: " & MntTotalCount(clsVeh.vehID), objFont, objBrush, rectf_)
        nHeightUsed = nHeightUsed + lngHeight

        nHeightUsed = nHeightUsed + lngHeight

        y_ = nHeightUsed + nTopMargin
        x_ = nLeftMargin
        rect_ = New Rectangle(x_, y_, nPrintWidth, lineHeight)
        rectf_ = New RectangleF(x_, y_, nPrintWidth, lineHeight)
        e.Graphics.DrawString("---General Statistics---", objFont, objBrush, rectf_)
        nHeightUsed = nHeightUsed + lngHeight

        y_ = nHeightUsed + nTopMargin
        rect_ = New Rectangle(x_, y_, nPrintWidth, lineHeight)
        rectf_ = New RectangleF(x_, y_, nPrintWidth, lineHeight)
        e.Graphics.DrawString("Operating Cost per " & UoM & ": " & FormatCurrency(CostPerDist(clsVeh.vehID)), objFont, objBrush, rectf_)
        nHeightUsed = nHeightUsed + lngHeight

        ' The trailing blank line moves the cursor, though nothing is drawn after it.
        nHeightUsed = nHeightUsed + lngHeight

        ' Like the other sheets, the statistics page always ends the job after one page.
        e.HasMorePages = False
        objPen.Dispose() : objBrush.Dispose()
    End Sub

End Module
