' Builds filing-acknowledgement and temporary-receipt PDFs with iTextSharp from the first row of a
' DataSet table named "Data", saves each one to the user's Desktop and then opens it. Each public
' Print method names the file, opens one Document over a write-only FileStream, and calls
' createdoc or createdoc2 to lay out tables in it. The acknowledgement and temporary-receipt
' printers call their builder twice, first with "Original" and then with "Duplicate", so both
' copies land in one file. The builders only add content and never open or close the Document, so
' the caller must Open it before and Close it after. The viewer is started only after the file
' stream has been disposed.
Imports System.Web.Services
Imports ReturnForm24.FileUpload
Imports iTextSharp
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.IO


Public Class Reports
    Private FileUploadRef As New UploadXmlFile
    ''' <summary>
    ''' Random.Next excludes its upper bound, so the result runs from min to max - 1. With (100,
    ''' 999) that is a three-digit number from 100 to 998. Each call seeds a new Random from the
    ''' clock.
    ''' </summary>
    Private Function RandomNumber(ByVal min As Integer, ByVal max As Integer) As Integer

        Dim random As Random = New Random()
        Return random.Next(min, max)

    End Function
    ''' <summary>
    ''' Opens the PDF in the desktop's viewer. Mono cannot start a data file through the shell (it
    ''' throws "Access denied"), so on Linux xdg-open opens it; without a viewer it stays on the desktop.
    ''' </summary>
    Private Sub OpenPdf(ByVal filePath As String)
        ' On Windows the path goes to the shell, which opens it with the application associated
        ' with PDF files.
        If Environment.OSVersion.Platform <> PlatformID.Unix Then
            System.Diagnostics.Process.Start(filePath)
        Else
            Try
                ' The path is wrapped in double quotes so that a Desktop path containing spaces
                ' reaches xdg-open as a single argument.
                System.Diagnostics.Process.Start("xdg-open", """" & filePath & """")
            Catch ex As System.ComponentModel.Win32Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Writes one PDF holding an Original and a Duplicate acknowledgement. filename serves both as
    ''' the acknowledgement number printed on the receipt and as part of the output file name. fcid
    ''' is printed in the footer.
    ''' </summary>
    Public Sub FC_PrintAckReceipt(ds As DataSet, filename As String, fcid As String)
        ' The page is A4 with margins of 2 points on the left and right and zero at the top and
        ' bottom, so the two stacked copies can use nearly the whole page.
        Dim Doc As New Document(PageSize.A4, 2, 2, 0, 0)
        Dim filePath As String
        ' The unprefixed name is kept here because createdoc prints it as the "Ack No", while
        ' filename itself is rewritten below.
        Dim originalfilename As String = filename
        Dim ranNo As String

        ranNo = RandomNumber(100, 999)
        ' For example, filename "A123" with ranNo "457" gives "Report-457A123.pdf". The random
        ' prefix makes repeat prints of the same receipt less likely to share a name. If they do,
        ' FileMode.Create below overwrites the earlier file.
        filename = "Report-" + ranNo + filename + ".pdf"

        filePath = Path.Combine(System.Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop), filename)
        ' FileShare.None locks the file against other readers while the PDF is written. That is
        ' why the viewer is started only after this Using block ends.
        Using FileStream As New FileStream(filePath, FileMode.Create, FileAccess.Write, FileShare.None)
            Dim Writer As PdfWriter
            ' GetInstance binds the writer to Doc, so everything added to Doc after Open is
            ' encoded into this stream. The Writer variable is not used again.
            Writer = PdfWriter.GetInstance(Doc, FileStream)

            Doc.Open()

            ' Both calls add to the same open Document, so the Duplicate flows right after the
            ' Original. It is marked by the separator rows that createdoc inserts for "Duplicate".
            createdoc(ds, originalfilename, Doc, "Original", fcid)
            createdoc(ds, originalfilename, Doc, "Duplicate", fcid)

            ' Close has to run inside the Using block. It writes the remaining PDF structure to
            ' the stream before the stream is disposed; without it the file is left incomplete.
            Doc.Close()
        End Using
        OpenPdf(filePath)

    End Sub

    ''' <summary>
    ''' Appends one receipt copy to an already open Document as two tables. The first is a 5-column
    ''' heading and filer block; the second is a 9-column block of annexure row counts and charges.
    ''' Every value is read from row 0 of ds.Tables("Data"), so that table must exist and hold at
    ''' least one row. Header is printed at the top right. "Duplicate" adds a separator first, and a
    ''' single space, which the dealer printer passes, leaves out the facilitation-center footer.
    ''' </summary>
    Public Sub createdoc(ds As DataSet, receiptno As String, doc As Document, Header As String, fcid As String)
        Dim cell As PdfPCell


        ' Four Verdana variants are used: 12 bold for the title, 10 bold for the department and
        ' form lines, 9 bold for labels and 9 normal for data values.
        Dim font1 As iTextSharp.text.Font = iTextSharp.text.FontFactory.GetFont("Verdana", 12, Font.BOLD, BaseColor.BLACK)
        Dim font2 As iTextSharp.text.Font = iTextSharp.text.FontFactory.GetFont("Verdana", 10, Font.BOLD, BaseColor.BLACK)
        Dim font3 As iTextSharp.text.Font = iTextSharp.text.FontFactory.GetFont("Verdana", 9, Font.BOLD, BaseColor.BLACK)
        Dim font3Small As iTextSharp.text.Font = iTextSharp.text.FontFactory.GetFont("Verdana", 9, Font.NORMAL, BaseColor.BLACK)


        ' The colspans in each row of this table add up to 5. Heading rows span all 5 columns, the
        ' acknowledgement row splits 2 + 1 + 2, and the filer rows use four cells with the last
        ' one spanning 2.
        Dim currenttable As PdfPTable = New PdfPTable(5)
        cell = New PdfPCell()
        ' Only the second copy gets a blank line and a dashed row, which mark where the duplicate
        ' begins when both copies share a page.
        If Header = "Duplicate" Then
            cell = New PdfPCell(New Phrase(" ", font3Small))
            cell.Colspan = 5
            cell.Border = 0
            cell.HorizontalAlignment = Element.ALIGN_RIGHT
            currenttable.AddCell(cell)
            cell = New PdfPCell(New Phrase("XXXXX-----------------------------------------------------------------------------------------------------------XXXXX", font3Small))

            cell.Colspan = 5
            cell.Border = 0
            cell.HorizontalAlignment = Element.ALIGN_CENTER
            currenttable.AddCell(cell)
        End If
        cell = New PdfPCell(New Phrase(" ", font1))
        cell.Colspan = 5
        cell.Border = 0
        cell.HorizontalAlignment = Element.ALIGN_CENTER
        currenttable.AddCell(cell)
        cell = New PdfPCell(New Phrase("Government Of SelvoTec", font1))
        cell.Colspan = 5
        cell.Border = 0
        cell.HorizontalAlignment = Element.ALIGN_CENTER
        currenttable.AddCell(cell)
        cell = New PdfPCell(New Phrase("Commercial Taxes Department", font2))
        cell.Colspan = 5
        cell.Border = 0
        cell.HorizontalAlignment = Element.ALIGN_CENTER
        currenttable.AddCell(cell)
        cell = New PdfPCell(New Phrase("Acknowledgement Cum Receipt For Filing E-Return", font2))
        cell.Colspan = 5
        cell.Border = 0
        cell.HorizontalAlignment = Element.ALIGN_CENTER
        currenttable.AddCell(cell)
        cell = New PdfPCell(New Phrase("Form-24", font2))
        cell.Colspan = 5
        cell.Border = 0
        cell.HorizontalAlignment = Element.ALIGN_CENTER
        currenttable.AddCell(cell)
        cell = New PdfPCell(New Phrase(Header, font3Small))
        cell.Colspan = 5
        cell.Border = 0
        cell.HorizontalAlignment = Element.ALIGN_RIGHT
        currenttable.AddCell(cell)
        ' receiptno is printed exactly as passed, so "A123" appears as "Ack No :A123".
        cell = New PdfPCell(New Phrase("Ack No :" + receiptno, font3))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        cell.Colspan = 2
        cell.Border = 0
        currenttable.AddCell(cell)
        ' This borderless blank cell fills the single middle column between the number (2 columns)
        ' and the timestamp (2 columns).
        cell = New PdfPCell(New Phrase(" ", font3))
        cell.HorizontalAlignment = Element.ALIGN_RIGHT
        cell.Border = 0

        currenttable.AddCell(cell)
        ' The & operator formats DateTime.Now with the current culture. The time is read
        ' separately for each copy, so the Original and the Duplicate can show slightly different
        ' times.
        cell = New PdfPCell(New Phrase("Date Time :" & System.DateTime.Now, font3))

        cell.HorizontalAlignment = Element.ALIGN_RIGHT
        cell.Colspan = 2
        cell.Border = 0
        currenttable.AddCell(cell)

        cell = New PdfPCell(New Phrase("TIN", font3))

        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable.AddCell(cell)

        cell = New PdfPCell(New Phrase("Name Of the Firm", font3))

        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable.AddCell(cell)
        cell = New PdfPCell(New Phrase("Address Of The Firm", font3))

        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable.AddCell(cell)
        cell = New PdfPCell(New Phrase("Assessment Office", font3))

        cell.HorizontalAlignment = Element.ALIGN_LEFT
        cell.Colspan = 2
        currenttable.AddCell(cell)


        ' This value row matches the label row above cell for cell. The four cells must stay in
        ' the order TIN, name, address, office, with the office again spanning 2.
        cell = New PdfPCell(New Phrase(ds.Tables("Data").Rows(0)("tin_no").ToString(), font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable.AddCell(cell)
        cell = New PdfPCell(New Phrase(ds.Tables("Data").Rows(0)("buss_name_style").ToString(), font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable.AddCell(cell)
        cell = New PdfPCell(New Phrase(ds.Tables("Data").Rows(0)("off_add1").ToString(), font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable.AddCell(cell)
        cell = New PdfPCell(New Phrase(ds.Tables("Data").Rows(0)("OfficeName").ToString(), font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        cell.Colspan = 2
        currenttable.AddCell(cell)

        ' The second label row has five single cells, matched in order by the five value cells
        ' that follow.
        cell = New PdfPCell(New Phrase("Assessment Year", font3))

        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable.AddCell(cell)

        cell = New PdfPCell(New Phrase("Return Status", font3))

        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable.AddCell(cell)
        cell = New PdfPCell(New Phrase("Tax Periodicity", font3))

        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable.AddCell(cell)
        cell = New PdfPCell(New Phrase("Year/Month/Quarter", font3))

        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable.AddCell(cell)
        cell = New PdfPCell(New Phrase("Net Tax Deposited", font3))

        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable.AddCell(cell)

        cell = New PdfPCell(New Phrase(ds.Tables("Data").Rows(0)("du_year").ToString(), font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable.AddCell(cell)

        ' "O" becomes "Original" and "R" becomes "Revised". Any other value, including DBNull
        ' (whose ToString is empty), leaves the cell blank.
        Dim orgRev As String = String.Empty

        If ds.Tables("Data").Rows(0)("OrgRevised").ToString() = "O" Then
            orgRev = "Original"
        ElseIf ds.Tables("Data").Rows(0)("OrgRevised").ToString() = "R" Then
            orgRev = "Revised"
        End If
        cell = New PdfPCell(New Phrase(orgRev, font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable.AddCell(cell)
        ' Codes "1", "2" and "3" map to Yearly, Monthly and Quarterly. Any other code prints an
        ' empty cell.
        Dim returnPeriodicity As String = String.Empty
        If ds.Tables("Data").Rows(0)("period").ToString() = "1" Then
            returnPeriodicity = "Yearly"
        ElseIf ds.Tables("Data").Rows(0)("period").ToString() = "2" Then
            returnPeriodicity = "Monthly"
        ElseIf ds.Tables("Data").Rows(0)("period").ToString() = "3" Then
            returnPeriodicity = "Quarterly"
        End If


        cell = New PdfPCell(New Phrase(returnPeriodicity, font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable.AddCell(cell)
        ' The specific-period cell is chosen from the same code. Monthly shows the month name, and
        ' quarterly shows "Quarter-" plus the quarter value, so du_quarter "2" gives "Quarter-2".
        ' Every other code, including unknown ones, prints "Yearly".
        If ds.Tables("Data").Rows(0)("period").ToString() = "2" Then
            ' du_month is trimmed and converted with CInt, so " 4" becomes 4 and MonthName returns
            ' the current culture's name for April. Non-numeric text makes CInt throw, and a
            ' number outside 1 to 13 makes MonthName throw.
            cell = New PdfPCell(New Phrase(MonthName(CInt(ds.Tables("Data").Rows(0)("du_month").ToString().Trim())), font3Small))
            cell.HorizontalAlignment = Element.ALIGN_LEFT
            currenttable.AddCell(cell)
        ElseIf ds.Tables("Data").Rows(0)("period").ToString() = "3" Then
            cell = New PdfPCell(New Phrase("Quarter-" + ds.Tables("Data").Rows(0)("du_quarter").ToString(), font3Small))
            cell.HorizontalAlignment = Element.ALIGN_LEFT
            currenttable.AddCell(cell)
        Else
            cell = New PdfPCell(New Phrase("Yearly", font3Small))
            cell.HorizontalAlignment = Element.ALIGN_LEFT
            currenttable.AddCell(cell)
        End If

        ' nettax is printed as its ToString text, with no currency or decimal formatting applied.
        cell = New PdfPCell(New Phrase(ds.Tables("Data").Rows(0)("nettax").ToString(), font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable.AddCell(cell)

        ' This table has nine columns, one per annexure in the label and count rows. Each charge
        ' row splits into a 7-column label and a 2-column amount.
        Dim currenttable2 As PdfPTable = New PdfPTable(9)
        cell = New PdfPCell(New Phrase("Annexure A Rows", font3))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable2.AddCell(cell)

        cell = New PdfPCell(New Phrase("Annexure B Rows", font3))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable2.AddCell(cell)
        cell = New PdfPCell(New Phrase("Annexure A1 Rows", font3))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable2.AddCell(cell)
        cell = New PdfPCell(New Phrase("Annexure A2 Rows", font3))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable2.AddCell(cell)
        cell = New PdfPCell(New Phrase("Annexure B1 Rows", font3))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable2.AddCell(cell)
        cell = New PdfPCell(New Phrase("Annexure C Rows", font3))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable2.AddCell(cell)
        cell = New PdfPCell(New Phrase("Annexure D Rows", font3))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable2.AddCell(cell)
        cell = New PdfPCell(New Phrase("Annexure E Rows", font3))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable2.AddCell(cell)
        cell = New PdfPCell(New Phrase("Annexure F Rows", font3))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable2.AddCell(cell)
        ' Running total of every annexure count plus the commission-agent count. It is printed
        ' later as the row charge when the return was digitised by the center.
        Dim annxRowCount As Integer = 0

        ' A DBNull count is shown as "0" and adds 0 to the total. IIf evaluates both branches,
        ' which is harmless here because ToString on DBNull returns an empty string.
        cell = New PdfPCell(New Phrase(IIf(IsDBNull(ds.Tables("Data").Rows(0)("AnnexureACount")), "0", ds.Tables("Data").Rows(0)("AnnexureACount").ToString()), font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable2.AddCell(cell)
        ' Each count goes through Convert.ToInt16, so it must be numeric text between -32768 and
        ' 32767 or the conversion throws. The sum itself is kept in an Integer.
        annxRowCount = annxRowCount + Convert.ToInt16(IIf(IsDBNull(ds.Tables("Data").Rows(0)("AnnexureACount")), "0", ds.Tables("Data").Rows(0)("AnnexureACount").ToString()))
        cell = New PdfPCell(New Phrase(IIf(IsDBNull(ds.Tables("Data").Rows(0)("AnnexureBCount")), "0", ds.Tables("Data").Rows(0)("AnnexureBCount").ToString()), font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable2.AddCell(cell)
        annxRowCount = annxRowCount + Convert.ToInt16(IIf(IsDBNull(ds.Tables("Data").Rows(0)("AnnexureBCount")), "0", ds.Tables("Data").Rows(0)("AnnexureBCount").ToString()))
        cell = New PdfPCell(New Phrase(IIf(IsDBNull(ds.Tables("Data").Rows(0)("AnnexureA1Count")), "0", ds.Tables("Data").Rows(0)("AnnexureA1Count").ToString()), font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable2.AddCell(cell)
        annxRowCount = annxRowCount + Convert.ToInt16(IIf(IsDBNull(ds.Tables("Data").Rows(0)("AnnexureA1Count")), "0", ds.Tables("Data").Rows(0)("AnnexureA1Count").ToString()))
        cell = New PdfPCell(New Phrase(IIf(IsDBNull(ds.Tables("Data").Rows(0)("AnnexureA2Count")), "0", ds.Tables("Data").Rows(0)("AnnexureA2Count").ToString()), font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable2.AddCell(cell)
        annxRowCount = annxRowCount + Convert.ToInt16(IIf(IsDBNull(ds.Tables("Data").Rows(0)("AnnexureA2Count")), "0", ds.Tables("Data").Rows(0)("AnnexureA2Count").ToString()))
        cell = New PdfPCell(New Phrase(IIf(IsDBNull(ds.Tables("Data").Rows(0)("AnnexureB1Count")), "0", ds.Tables("Data").Rows(0)("AnnexureB1Count").ToString()), font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable2.AddCell(cell)
        annxRowCount = annxRowCount + Convert.ToInt16(IIf(IsDBNull(ds.Tables("Data").Rows(0)("AnnexureB1Count")), "0", ds.Tables("Data").Rows(0)("AnnexureB1Count").ToString()))
        cell = New PdfPCell(New Phrase(IIf(IsDBNull(ds.Tables("Data").Rows(0)("AnnexureCCount")), "0", ds.Tables("Data").Rows(0)("AnnexureCCount").ToString()), font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable2.AddCell(cell)
        annxRowCount = annxRowCount + Convert.ToInt16(IIf(IsDBNull(ds.Tables("Data").Rows(0)("AnnexureCCount")), "0", ds.Tables("Data").Rows(0)("AnnexureCCount").ToString()))
        cell = New PdfPCell(New Phrase(IIf(IsDBNull(ds.Tables("Data").Rows(0)("AnnexureDCount")), "0", ds.Tables("Data").Rows(0)("AnnexureDCount").ToString()), font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable2.AddCell(cell)
        annxRowCount = annxRowCount + Convert.ToInt16(IIf(IsDBNull(ds.Tables("Data").Rows(0)("AnnexureDCount")), "0", ds.Tables("Data").Rows(0)("AnnexureDCount").ToString()))
        cell = New PdfPCell(New Phrase(IIf(IsDBNull(ds.Tables("Data").Rows(0)("AnnexureECount")), "0", ds.Tables("Data").Rows(0)("AnnexureECount").ToString()), font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable2.AddCell(cell)
        annxRowCount = annxRowCount + Convert.ToInt16(IIf(IsDBNull(ds.Tables("Data").Rows(0)("AnnexureECount")), "0", ds.Tables("Data").Rows(0)("AnnexureECount").ToString()))
        cell = New PdfPCell(New Phrase(IIf(IsDBNull(ds.Tables("Data").Rows(0)("AnnexureFCount")), "0", ds.Tables("Data").Rows(0)("AnnexureFCount").ToString()), font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable2.AddCell(cell)
        annxRowCount = annxRowCount + Convert.ToInt16(IIf(IsDBNull(ds.Tables("Data").Rows(0)("AnnexureFCount")), "0", ds.Tables("Data").Rows(0)("AnnexureFCount").ToString()))

        ' These two rows keep the 9-column grid aligned. The label row is label, empty, empty
        ' spanning 7; the value row is count, empty, blank spanning 7. This puts the
        ' commission-agent count directly under its label.
        cell = New PdfPCell(New Phrase("Comm. Agent Rows", font3))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable2.AddCell(cell)
        cell = New PdfPCell(New Phrase("", font3))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable2.AddCell(cell)
        cell = New PdfPCell(New Phrase("", font3))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        cell.Colspan = 7
        currenttable2.AddCell(cell)

        cell = New PdfPCell(New Phrase(IIf(IsDBNull(ds.Tables("Data").Rows(0)("CommAgentCount")), "0", ds.Tables("Data").Rows(0)("CommAgentCount").ToString()), font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable2.AddCell(cell)
        ' For example, annexure A = 3, B = 2, commission agent = 1 and all others DBNull gives
        ' annxRowCount = 6.
        annxRowCount = annxRowCount + Convert.ToInt16(IIf(IsDBNull(ds.Tables("Data").Rows(0)("CommAgentCount")), "0", ds.Tables("Data").Rows(0)("CommAgentCount").ToString()))

        cell = New PdfPCell(New Phrase("", font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable2.AddCell(cell)


        cell = New PdfPCell(New Phrase(" ", font3))
        cell.HorizontalAlignment = Element.ALIGN_RIGHT
        cell.Colspan = 7
        currenttable2.AddCell(cell)
        ' The main form charge line, and the total row charge line below, appear only when
        ' DigitisedByFC is exactly "Y". Any other value leaves just the uploading charge and the
        ' unfilled lines.
        If ds.Tables("Data").Rows(0)("DigitisedByFC").ToString() = "Y" Then
            cell = New PdfPCell(New Phrase("Main Form Charges : ", font3))
            cell.HorizontalAlignment = Element.ALIGN_RIGHT
            cell.Colspan = 7
            currenttable2.AddCell(cell)
            cell = New PdfPCell(New Phrase("Rs. 30.00", font3))
            cell.HorizontalAlignment = Element.ALIGN_RIGHT
            cell.Colspan = 2
            currenttable2.AddCell(cell)
        End If

        ' The uploading charge line is printed on every receipt, whatever the digitisation flag
        ' says.
        cell = New PdfPCell(New Phrase("Uploading Charges: ", font3))
        cell.HorizontalAlignment = Element.ALIGN_RIGHT
        cell.Colspan = 7
        currenttable2.AddCell(cell)
        cell = New PdfPCell(New Phrase("Rs. 50.00", font3))
        cell.HorizontalAlignment = Element.ALIGN_RIGHT
        cell.Colspan = 2
        currenttable2.AddCell(cell)

        If ds.Tables("Data").Rows(0)("DigitisedByFC").ToString() = "Y" Then
            cell = New PdfPCell(New Phrase("Total Row Charges : ", font3))
            cell.HorizontalAlignment = Element.ALIGN_RIGHT
            cell.Colspan = 7
            currenttable2.AddCell(cell)
            ' The count is joined to ".00", so it prints as whole rupees at one rupee per row: a
            ' total of 6 prints "Rs. 6.00".
            cell = New PdfPCell(New Phrase("Rs. " & annxRowCount & ".00", font3))
            cell.HorizontalAlignment = Element.ALIGN_RIGHT
            cell.Colspan = 2
            currenttable2.AddCell(cell)
        End If


        ' Printing Charges, Tax and Grand Total get empty value cells, so these rows print only
        ' their labels.
        cell = New PdfPCell(New Phrase("Printing Charges : ", font3))
        cell.HorizontalAlignment = Element.ALIGN_RIGHT
        cell.Colspan = 7
        currenttable2.AddCell(cell)
        cell = New PdfPCell(New Phrase("", font3))
        cell.HorizontalAlignment = Element.ALIGN_JUSTIFIED
        cell.Colspan = 2
        currenttable2.AddCell(cell)

        cell = New PdfPCell(New Phrase("Tax : ", font3))
        cell.HorizontalAlignment = Element.ALIGN_RIGHT
        cell.Colspan = 7
        currenttable2.AddCell(cell)
        cell = New PdfPCell(New Phrase("", font3))
        cell.HorizontalAlignment = Element.ALIGN_RIGHT
        cell.Colspan = 2
        currenttable2.AddCell(cell)

        cell = New PdfPCell(New Phrase("Grand Total(Inclusive of tax) : ", font3))
        cell.HorizontalAlignment = Element.ALIGN_RIGHT
        cell.Colspan = 7
        currenttable2.AddCell(cell)
        cell = New PdfPCell(New Phrase("", font3))
        cell.HorizontalAlignment = Element.ALIGN_RIGHT
        cell.Colspan = 2
        currenttable2.AddCell(cell)

        ' A full-width empty cell closes the charges block before the footer.
        cell = New PdfPCell(New Phrase("", font3))
        cell.HorizontalAlignment = Element.ALIGN_RIGHT
        cell.Colspan = 9
        currenttable2.AddCell(cell)

        ' FC_PrintAckReceipt passes "Original" or "Duplicate" and gets this footer.
        ' Dealer_PrintAckReceipt passes a single space and does not.
        If Header <> " " Then


            ' vbCrLf breaks inside one Phrase stack the center heading, fcid, name and address in
            ' one 5-column cell, beside the 4-column signature cell.
            cell = New PdfPCell(New Phrase("Received on the Facilitation Center " + vbCrLf + "FCID : " + fcid + vbCrLf + "Name : " + ds.Tables("Data").Rows(0)("FC_Name").ToString() + vbCrLf + "Address : " + ds.Tables("Data").Rows(0)("FC_address").ToString(), font3))
            cell.HorizontalAlignment = Element.ALIGN_LEFT
            cell.Colspan = 5
            currenttable2.AddCell(cell)
            cell = New PdfPCell(New Phrase("Signature & Stamp : ", font3))
            cell.HorizontalAlignment = Element.ALIGN_LEFT
            cell.Colspan = 4
            currenttable2.AddCell(cell)
            cell = New PdfPCell(New Phrase("Service Tax Registration No. : ABCDE1234FST001", font3))
            cell.HorizontalAlignment = Element.ALIGN_LEFT
            cell.Colspan = 9
            currenttable2.AddCell(cell)
        End If


        ' The tables are added in order, so the charges table follows the heading table directly.
        ' The Document is left open for the caller's next copy or for Close.
        doc.Add(currenttable)
        doc.Add(currenttable2)
    End Sub
    ''' <summary>
    ''' Writes a single-copy acknowledgement with default A4 margins. fcid is passed on, but the
    ''' footer that would print it is left out because the header is a single space.
    ''' </summary>
    Public Sub Dealer_PrintAckReceipt(ds As DataSet, filename As String, fcid As String)

        Dim Doc As New Document(PageSize.A4)
        Dim filePath As String
        Dim originalfilename As String = filename
        ' There is no random part here: "A123" always gives "ReportA123.pdf". Printing again with
        ' the same name replaces the earlier file through FileMode.Create.
        filename = "Report" + filename + ".pdf"

        filePath = Path.Combine(System.Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop), filename)
        Using FileStream As New FileStream(filePath, FileMode.Create, FileAccess.Write, FileShare.None)
            Dim Writer As PdfWriter
            Writer = PdfWriter.GetInstance(Doc, FileStream)

            Doc.Open()
            ' Only one copy is produced, so there is no duplicate separator. The single-space
            ' header is still printed right-aligned, where it shows as a blank line.
            createdoc(ds, originalfilename, Doc, " ", fcid)

            Doc.Close()
        End Using
        ' The saved PDF is started through the shell's file association once the stream is closed.
        System.Diagnostics.Process.Start(filePath)

    End Sub

    ''' <summary>
    ''' Writes a temporary receipt as Original plus Duplicate in one PDF with default A4 margins. It
    ''' uses the same random-prefix naming as FC_PrintAckReceipt, but filename only names the file
    ''' and is not printed.
    ''' </summary>
    Public Sub FCRC_PrintTemporaryReceipt(ByVal ds As DataSet, filename As String)


        Dim Doc As New Document(PageSize.A4)
        Dim filePath As String
        Dim originalfilename As String = filename
        Dim ranNo As String

        ranNo = RandomNumber(100, 999)
        ' For example, filename "T55" with ranNo "312" gives "Report-312T55.pdf" on the Desktop.
        filename = "Report-" + ranNo + filename + ".pdf"

        filePath = Path.Combine(System.Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop), filename)
        Using FileStream As New FileStream(filePath, FileMode.Create, FileAccess.Write, FileShare.None)
            Dim Writer As PdfWriter
            Writer = PdfWriter.GetInstance(Doc, FileStream)

            Doc.Open()

            ' Both copies go into the same open Document one after the other. The second gets the
            ' separator that createdoc2 adds for "Duplicate".
            createdoc2(ds, Doc, "Original")
            createdoc2(ds, Doc, "Duplicate")


            Doc.Close()
        End Using
        OpenPdf(filePath)


    End Sub
    ''' <summary>
    ''' Appends one temporary-receipt copy to an open Document as a single 4-column table. All
    ''' values come from row 0 of ds.Tables("Data"). Unlike createdoc, the center ID is read from
    ''' the data row's User_id column, because there is no fcid parameter.
    ''' </summary>
    Public Sub createdoc2(ByVal ds As DataSet, doc As Document, Header As String)

        Dim font1 As iTextSharp.text.Font = iTextSharp.text.FontFactory.GetFont("Verdana", 12, Font.BOLD, BaseColor.BLACK)
        Dim font3 As iTextSharp.text.Font = iTextSharp.text.FontFactory.GetFont("Verdana", 9, Font.BOLD, BaseColor.BLACK)
        Dim font3Small As iTextSharp.text.Font = iTextSharp.text.FontFactory.GetFont("Verdana", 9, Font.NORMAL, BaseColor.BLACK)


        ' This table has four columns, laid out as two label/value pairs per row. The FC Address,
        ' Digitised and Signature rows pair one label with a value spanning 3.
        Dim currenttable As PdfPTable = New PdfPTable(4)
        Dim cell As New PdfPCell()

        ' The duplicate copy starts with two blank rows and a dashed separator spanning all four
        ' columns.
        If Header = "Duplicate" Then
            cell = New PdfPCell(New Phrase(" ", font3Small))
            cell.Colspan = 4
            cell.Border = 0
            cell.HorizontalAlignment = Element.ALIGN_RIGHT
            currenttable.AddCell(cell)
            cell = New PdfPCell(New Phrase(" ", font3Small))
            cell.Colspan = 4
            cell.Border = 0
            cell.HorizontalAlignment = Element.ALIGN_RIGHT
            currenttable.AddCell(cell)
            cell = New PdfPCell(New Phrase("XXXXX-----------------------------------------------------------------------------------------------------------XXXXX", font3Small))

            cell.Colspan = 4
            cell.Border = 0
            cell.HorizontalAlignment = Element.ALIGN_CENTER
            currenttable.AddCell(cell)


        End If

        cell = New PdfPCell(New Phrase(" ", font1))
        cell.Colspan = 4
        cell.Border = 0
        cell.HorizontalAlignment = Element.ALIGN_CENTER
        currenttable.AddCell(cell)
        ' Here the Original/Duplicate marker comes before the title block, whereas createdoc
        ' prints it after the form name.
        cell = New PdfPCell(New Phrase(Header, font3Small))
        cell.Colspan = 4
        cell.Border = 0
        cell.HorizontalAlignment = Element.ALIGN_RIGHT
        currenttable.AddCell(cell)
        ' The title cells keep their default borders, so the title block is boxed. vbCrLf splits
        ' the two title lines inside one cell.
        cell = New PdfPCell(New Phrase("Government Of SelvoTec " + vbCrLf + "Commercial Taxes Department", font1))
        cell.Colspan = 4
        cell.HorizontalAlignment = Element.ALIGN_CENTER
        currenttable.AddCell(cell)
        cell = New PdfPCell(New Phrase("e-Return Temporary Receipt", font3))
        cell.Colspan = 4
        cell.HorizontalAlignment = Element.ALIGN_CENTER
        currenttable.AddCell(cell)
        cell = New PdfPCell(New Phrase("Acceptance for Digitization by Facilitation Center", font3))
        cell.Colspan = 4
        cell.HorizontalAlignment = Element.ALIGN_CENTER
        currenttable.AddCell(cell)


        cell = New PdfPCell(New Phrase("Temporary Receipt No.", font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable.AddCell(cell)


        ' The temporary receipt number is printed as stored in temptokennumber. Like the other
        ' values, it is not formatted.
        cell = New PdfPCell(New Phrase(ds.Tables("Data").Rows(0)("temptokennumber").ToString(), font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable.AddCell(cell)


        cell = New PdfPCell(New Phrase("Date", font3Small))

        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable.AddCell(cell)

        ' appl_date is printed through ToString, so a DateTime column shows in the current
        ' culture's date and time format.
        cell = New PdfPCell(New Phrase(ds.Tables("Data").Rows(0)("appl_date").ToString(), font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable.AddCell(cell)


        cell = New PdfPCell(New Phrase("TIN", font3Small))

        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable.AddCell(cell)

        cell = New PdfPCell(New Phrase(ds.Tables("Data").Rows(0)("tin_no").ToString(), font3Small))

        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable.AddCell(cell)

        cell = New PdfPCell(New Phrase("Assessment Year", font3Small))

        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable.AddCell(cell)

        cell = New PdfPCell(New Phrase(ds.Tables("Data").Rows(0)("du_year").ToString(), font3Small))

        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable.AddCell(cell)

        cell = New PdfPCell(New Phrase("Name of the firm", font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable.AddCell(cell)

        cell = New PdfPCell(New Phrase(ds.Tables("Data").Rows(0)("buss_name_style").ToString(), font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable.AddCell(cell)

        ' Same code mapping as in createdoc: "1", "2" and "3" give Yearly, Monthly and Quarterly,
        ' and anything else gives an empty cell.
        Dim returnPeriodicity As String = String.Empty
        If ds.Tables("Data").Rows(0)("period").ToString() = "1" Then
            returnPeriodicity = "Yearly"
        ElseIf ds.Tables("Data").Rows(0)("period").ToString() = "2" Then
            returnPeriodicity = "Monthly"
        ElseIf ds.Tables("Data").Rows(0)("period").ToString() = "3" Then
            returnPeriodicity = "Quarterly"
        End If



        ' "Tax Period" shows the periodicity name, while the "Year/Month/Quarter" pair below shows
        ' the specific period.
        cell = New PdfPCell(New Phrase("Tax Period", font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable.AddCell(cell)

        cell = New PdfPCell(New Phrase(returnPeriodicity, font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable.AddCell(cell)

        cell = New PdfPCell(New Phrase("Address of the firm", font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable.AddCell(cell)
        cell = New PdfPCell(New Phrase(ds.Tables("Data").Rows(0)("off_add1").ToString(), font3Small))

        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable.AddCell(cell)


        cell = New PdfPCell(New Phrase("Year/Month/Quarter", font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable.AddCell(cell)
        ' Monthly returns show the month name from du_month, quarterly ones "Quarter-" plus
        ' du_quarter, and all other codes "Yearly". The same CInt and MonthName range rules apply
        ' as in createdoc.
        If ds.Tables("Data").Rows(0)("period").ToString() = "2" Then
            cell = New PdfPCell(New Phrase(MonthName(CInt(ds.Tables("Data").Rows(0)("du_month").ToString().Trim())), font3Small))
            cell.HorizontalAlignment = Element.ALIGN_LEFT
            currenttable.AddCell(cell)
        ElseIf ds.Tables("Data").Rows(0)("period").ToString() = "3" Then
            cell = New PdfPCell(New Phrase("Quarter-" + ds.Tables("Data").Rows(0)("du_quarter").ToString(), font3Small))
            cell.HorizontalAlignment = Element.ALIGN_LEFT
            currenttable.AddCell(cell)
        Else
            cell = New PdfPCell(New Phrase("Yearly", font3Small))
            cell.HorizontalAlignment = Element.ALIGN_LEFT
            currenttable.AddCell(cell)
        End If

        cell = New PdfPCell(New Phrase("Assessment Office", font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable.AddCell(cell)
        cell = New PdfPCell(New Phrase(ds.Tables("Data").Rows(0)("officename").ToString(), font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable.AddCell(cell)


        cell = New PdfPCell(New Phrase("Return Form", font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable.AddCell(cell)
        cell = New PdfPCell(New Phrase(ds.Tables("Data").Rows(0)("returnForm").ToString(), font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable.AddCell(cell)


        cell = New PdfPCell(New Phrase("Net Tax Deposited", font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable.AddCell(cell)
        ' On this receipt the net tax value comes from challan_amount, not from the nettax column
        ' used by createdoc.
        cell = New PdfPCell(New Phrase(ds.Tables("Data").Rows(0)("challan_amount").ToString(), font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable.AddCell(cell)

        cell = New PdfPCell(New Phrase("Expected Upload Date", font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable.AddCell(cell)
        cell = New PdfPCell(New Phrase(ds.Tables("Data").Rows(0)("ExpectedUploadDate").ToString(), font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable.AddCell(cell)

        cell = New PdfPCell(New Phrase("PAN", font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable.AddCell(cell)
        cell = New PdfPCell(New Phrase(ds.Tables("Data").Rows(0)("panno").ToString(), font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable.AddCell(cell)

        cell = New PdfPCell(New Phrase("Expected No. of Records to be digitised", font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable.AddCell(cell)
        cell = New PdfPCell(New Phrase(ds.Tables("Data").Rows(0)("expecteddigitisedrecords").ToString(), font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable.AddCell(cell)


        ' A borderless full-width spacer separates the filing details from the facilitation-center
        ' details.
        cell = New PdfPCell(New Phrase(" ", font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        cell.Colspan = 4
        cell.Border = 0
        currenttable.AddCell(cell)
        cell = New PdfPCell(New Phrase("FC ID", font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable.AddCell(cell)
        cell = New PdfPCell(New Phrase(ds.Tables("Data").Rows(0)("User_id").ToString(), font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable.AddCell(cell)
        cell = New PdfPCell(New Phrase("FC Name", font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable.AddCell(cell)
        cell = New PdfPCell(New Phrase(ds.Tables("Data").Rows(0)("FC_name").ToString(), font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable.AddCell(cell)
        ' The address value spans 3 columns, so this label and value fill a whole row of the
        ' 4-column grid.
        cell = New PdfPCell(New Phrase("Address", font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable.AddCell(cell)
        cell = New PdfPCell(New Phrase(ds.Tables("Data").Rows(0)("FC_address").ToString(), font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        cell.Colspan = 3
        currenttable.AddCell(cell)
        cell = New PdfPCell(New Phrase("Digitised By SELVOTEC/FC", font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        currenttable.AddCell(cell)

        ' Only exactly "Y" yields "Yes". DBNull, an empty value or any other text yields "No".
        Dim digitisedByFC As String = String.Empty
        If ds.Tables("Data").Rows(0)("DigitisedByFC").ToString() = "Y" Then
            digitisedByFC = "Yes"
        Else
            digitisedByFC = "No"
        End If

        cell = New PdfPCell(New Phrase(digitisedByFC, font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        cell.Colspan = 3
        currenttable.AddCell(cell)

        ' Both cells of the signature row get a fixed height of 30 points, which reserves blank
        ' space for a signature and stamp.
        cell = New PdfPCell(New Phrase("Signature & Stamp", font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        cell.FixedHeight = 30
        currenttable.AddCell(cell)
        cell = New PdfPCell(New Phrase("", font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        cell.Colspan = 3
        cell.FixedHeight = 30
        currenttable.AddCell(cell)

        cell = New PdfPCell(New Phrase(" ", font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        cell.Colspan = 2
        cell.Border = 0
        currenttable.AddCell(cell)
        cell = New PdfPCell(New Phrase(" ", font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        cell.Colspan = 4
        cell.Border = 0
        currenttable.AddCell(cell)
        ' The disclaimer heading and its three numbered lines are fixed text, each borderless and
        ' spanning all four columns.
        cell = New PdfPCell(New Phrase("Disclaimer : ", font3))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        cell.Colspan = 4
        cell.Border = 0
        currenttable.AddCell(cell)
        cell = New PdfPCell(New Phrase("1.This receipt is only issued for acceptance for digitization of returns form as submitted by the dealer & does not constitute for submission of return to the CTD. ", font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        cell.Colspan = 4
        cell.Border = 0
        currenttable.AddCell(cell)
        cell = New PdfPCell(New Phrase("2.For final status of the return kindly check with the FCs along with temporary receipt No. ", font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        cell.Colspan = 4
        cell.Border = 0
        currenttable.AddCell(cell)
        cell = New PdfPCell(New Phrase("3.FC has right to reject the digitization if errors are found or non-readable text is provided in the physical form copies.", font3Small))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        cell.Colspan = 4
        cell.Border = 0
        currenttable.AddCell(cell)
        ' Only one table is added, and the Document stays open so the caller can add the next copy
        ' or close it.
        doc.Add(currenttable)


    End Sub

End Class
