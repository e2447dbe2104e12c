' Validates one worksheet at a time from a workbook named RETURNFORM24.XLS or RETURNFORM24.XLSX,
' using four link-click handlers that each cover one sheet: Form24_Annexure_A2, Form24_Annexure_B,
' Form24_Annexure_B1 and Form24_CommAgent. Every handler runs the same steps in the same order. It
' checks the chosen file's name, makes sure the Form24Errors, XML and ZIP folders exist beside the
' file, and confirms the sheet's shape with ReturnForm24.Validate.ChkValidExcelFile. It then loads
' the sheet into the form-wide dt, describes its columns in four parallel lists, and passes
' everything to ReturnForm24.Validate.CheckValues. The handlers share form state (OpenFileDialog1,
' dt, SQL, GridColumnLists, lblerr) and replace ReturnForm24.Validate.fso1 on each click, so
' whichever handler ran last owns those values.
Imports System.IO
Imports System.IO.Directory
Imports Scripting
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Public Class MenuPage
    Inherits System.Windows.Forms.Form


#Region "Annexure A2 "

    ''' <summary>
    ''' Reads OpenFileDialog1.FileName instead of showing the dialog, so it works on whatever file
    ''' was last picked; if nothing was picked, the empty name fails the name check below and the
    ''' message box appears.
    ''' </summary>
    Private Sub lnkAnnxA2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAnnxA2.LinkClicked
        Try

            ' A new FileSystemObject is stored on the shared validator first, because every
            ' FolderExists and CreateFolder call below goes through this field.
            ReturnForm24.Validate.fso1 = New FileSystemObject

            ' UCase makes the comparison case-insensitive, so returnform24.xlsx passes, while any
            ' other name (including an empty one) stops here before any folder is made. And is
            ' used instead of AndAlso, so both GetFileName calls always run.
            If UCase(Path.GetFileName(OpenFileDialog1.FileName)) <> "RETURNFORM24.XLS" And UCase(Path.GetFileName(OpenFileDialog1.FileName)) <> "RETURNFORM24.XLSX" Then
                MsgBox("Sorry, Incorrect file selected", MsgBoxStyle.Critical, "File not correct")
                Exit Sub
            End If

            ' Builds the output folders from the workbook's directory; for example,
            ' C:\Data\ReturnForm24.xlsx gets C:\Data\Form24Errors, C:\Data\XML and C:\Data\ZIP.
            ' Each folder is tested first because FileSystemObject.CreateFolder raises an error
            ' for a folder that already exists.
            If Not ReturnForm24.Validate.fso1.FolderExists(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\Form24Errors") Then
                ReturnForm24.Validate.fso1.CreateFolder(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\Form24Errors")
            End If
            ' These folders are created before the sheet check, so they appear even when the
            ' workbook is rejected next.
            If Not ReturnForm24.Validate.fso1.FolderExists(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\XML") Then
                ReturnForm24.Validate.fso1.CreateFolder(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\XML")
            End If
            If Not ReturnForm24.Validate.fso1.FolderExists(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\ZIP") Then
                ReturnForm24.Validate.fso1.CreateFolder(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\ZIP")
            End If

            'check if values are valid..
            If Not ReturnForm24.Validate.ChkValidExcelFile(OpenFileDialog1.FileName, "Form24_Annexure_A2", 16) Then
                ' Reached when ChkValidExcelFile rejects sheet Form24_Annexure_A2 with an expected
                ' count of 16, which equals the number of entries each column list below receives.
                ' The handler returns before dt is touched, so the previous sheet's data stays
                ' loaded.
                lblerr.ForeColor = Color.Red
                lblerr.Text = "Invalid Excel File.Please download Latest Excel Files from www.taxdept.example"
                lblerr.Visible = True
                Exit Sub
            End If

            ' dt is form-wide and still holds the last sheet loaded by any handler, so it is
            ' emptied and disposed before LoadData replaces it. If dt were Nothing here, Clear
            ' would throw and the Catch would show the generic message.
            dt.Clear()
            dt.Dispose()
            ' The bracketed name with a trailing $ is the worksheet form used by Excel data
            ' providers, so the whole Form24_Annexure_A2 sheet is selected. SQL is a form field
            ' and keeps this text after the handler ends.
            SQL = "SELECT * FROM [Form24_Annexure_A2$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Form24_Annexure_A2")

            ' The four lists are parallel: position i in each one describes the same column. For
            ' example, position 0 is type TIN, length 11, heading Dealer TIN and error key
            ' DealerTin. Adding, removing or reordering a column means editing all four lists and
            ' the count given to ChkValidExcelFile.
            Dim LengthArray As New ArrayList
            Dim DataTypeArray As New ArrayList
            Dim ColnameArray As New ArrayList
            Dim ErrorNames As New ArrayList
            ' Type codes are plain strings passed to CheckValues. Positions 8 to 12 (Commodity
            ' Quantity through Total Invoice Tax) are all Number.
            DataTypeArray.Add("TIN")
            DataTypeArray.Add("AYear")
            DataTypeArray.Add("TPeriod")
            DataTypeArray.Add("Month")
            DataTypeArray.Add("Quarter")
            DataTypeArray.Add("Char")
            DataTypeArray.Add("Date")
            DataTypeArray.Add("CommCode")
            DataTypeArray.Add("Number")
            DataTypeArray.Add("Number")
            DataTypeArray.Add("Number")
            DataTypeArray.Add("Number")
            DataTypeArray.Add("Number")
            DataTypeArray.Add("STin")
            DataTypeArray.Add("Char")
            DataTypeArray.Add("Type")

            ' Lengths are stored as strings, one per type code above. Commodity Quantity gets 15,
            ' and the four money columns after it get 18 each.
            LengthArray.Add("11")
            LengthArray.Add("9")
            LengthArray.Add("1")
            LengthArray.Add("2")
            LengthArray.Add("1")
            LengthArray.Add("20")
            LengthArray.Add("10")
            LengthArray.Add("8")
            LengthArray.Add("15")
            LengthArray.Add("18")
            LengthArray.Add("18")
            LengthArray.Add("18")
            LengthArray.Add("18")
            LengthArray.Add("11")
            LengthArray.Add("15")
            LengthArray.Add("1")

            ' Headings in the same order as the types; the last one, Type(1/2), matches the final
            ' Type code of length 1.
            ColnameArray.Add("Dealer TIN")
            ColnameArray.Add("Assessment Year")
            ColnameArray.Add("Tax Period")
            ColnameArray.Add("Month")
            ColnameArray.Add("Quarter")
            ColnameArray.Add("Invoice Number")
            ColnameArray.Add("Invoice Date")
            ColnameArray.Add("Commodity Code")
            ColnameArray.Add("Commodity Quantity")
            ColnameArray.Add("Taxable Goods")
            ColnameArray.Add("VAT Charged")
            ColnameArray.Add("SAT Charged")
            ColnameArray.Add("Total Invoice Tax")
            ColnameArray.Add("Vendor Customer TIN")
            ColnameArray.Add("Unit")
            ColnameArray.Add("Type(1/2)")

            ' One short key per column. VAT Charged pairs with TaxCharged, and Total Invoice Tax
            ' pairs with TaxInvoice, so match them by position, not by wording.
            ErrorNames.Add("DealerTin")
            ErrorNames.Add("AssYear")
            ErrorNames.Add("TaxPeriod")
            ErrorNames.Add("Month")
            ErrorNames.Add("Quarter")
            ErrorNames.Add("InvoiceNo")
            ErrorNames.Add("InvoiceDate")
            ErrorNames.Add("CommCode")
            ErrorNames.Add("CommQty")
            ErrorNames.Add("TaxGood")
            ErrorNames.Add("TaxCharged")
            ErrorNames.Add("SatCharged")
            ErrorNames.Add("TaxInvoice")
            ErrorNames.Add("VendorTin")
            ErrorNames.Add("Unit")
            ErrorNames.Add("Type")


            ' An empty sheet only sets this status text and returns. CheckValues is never called,
            ' and lblerr, PB7 and GridColumnLists keep whatever an earlier run left in them.
            If dt.Rows.Count = 0 Then
                LinkLabel10.Text = "No Data Found.."
                Exit Sub
            End If
            ' Stores the column description under the key Form24AnnxA2 as an array in the fixed
            ' order types, lengths, headings, error keys. The same key string goes to CheckValues
            ' on the next line, so keep the two in step.
            GridColumnLists("Form24AnnxA2") = {DataTypeArray, LengthArray, ColnameArray, ErrorNames}
            ' CheckValues receives the loaded table, the four lists, the key and the workbook's
            ' folder (the parent of the three folders made above), and returns False when it finds
            ' errors.
            If Not ReturnForm24.Validate.CheckValues(dt, DataTypeArray, LengthArray, ColnameArray, ErrorNames, "Form24AnnxA2", System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName).ToString()) Then
                lblerr.Text = "Error Found.Please refer to error file at " & System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName).ToString() & "\Form24Errors"
                lblerr.ForeColor = Color.Red
                lblerr.Visible = True
                LinkLabel10.Enabled = True
                LinkLabel10.Text = "Remove Errors"
                ' On failure, PB7 shows its built-in ErrorImage and the link label is re-enabled
                ' with the text Remove Errors.
                PB7.Visible = True
                PB7.Image = PB7.ErrorImage
            Else
                lblerr.Text = "XML Files created at " & System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName).ToString() & "\XML"
                lblerr.ForeColor = Color.Green
                lblerr.Visible = True
                ' On success, the link label is disabled and turned green, so this sheet cannot be
                ' re-run from it until something re-enables it.
                LinkLabel10.Enabled = False
                LinkLabel10.Text = "Success"
                LinkLabel10.ForeColor = Color.Green
                PB7.Visible = True
                ' The success image is read from the form's own resources under the key PB7.Image.
                ' If that entry is missing, GetObject returns Nothing and the box shows no image.
                PB7.Image = CType(New System.ComponentModel.ComponentResourceManager(GetType(MenuPage)).GetObject("PB7.Image"), System.Drawing.Image)
            End If

        Catch ex As Exception
            ' Any exception above, whether from LoadData, CheckValues or a folder call, ends here.
            ' ex is neither shown nor logged, and labels already changed before the failure stay
            ' as they were.
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub

#End Region

#Region "Annexure B "

    ''' <summary>
    ''' Same steps as Annexure A2, applied to sheet Form24_Annexure_B, reporting through LinkLabel11
    ''' and PB8 and registering under Form24AnnxB.
    ''' </summary>
    Private Sub lnkAnnxB_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAnnxB.LinkClicked
        Try
            ' Replaces whatever FileSystemObject an earlier handler left on the shared validator.
            ReturnForm24.Validate.fso1 = New FileSystemObject


            ' The same name check; even though this handler reads a different sheet, it expects
            ' the same workbook.
            If UCase(Path.GetFileName(OpenFileDialog1.FileName)) <> "RETURNFORM24.XLS" And UCase(Path.GetFileName(OpenFileDialog1.FileName)) <> "RETURNFORM24.XLSX" Then
                MsgBox("Sorry, Incorrect file selected", MsgBoxStyle.Critical, "File not correct")
                Exit Sub
            End If

            ' Folder creation is repeated per handler, so running any sheet first still leaves all
            ' three folders in place.
            If Not ReturnForm24.Validate.fso1.FolderExists(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\Form24Errors") Then
                ReturnForm24.Validate.fso1.CreateFolder(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\Form24Errors")
            End If
            If Not ReturnForm24.Validate.fso1.FolderExists(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\XML") Then
                ReturnForm24.Validate.fso1.CreateFolder(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\XML")
            End If
            If Not ReturnForm24.Validate.fso1.FolderExists(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\ZIP") Then
                ReturnForm24.Validate.fso1.CreateFolder(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\ZIP")
            End If

            'check if values are valid..
            If Not ReturnForm24.Validate.ChkValidExcelFile(OpenFileDialog1.FileName, "Form24_Annexure_B", 16) Then
                ' Form24_Annexure_B is also checked for 16 columns, matching its lists below.
                lblerr.ForeColor = Color.Red
                lblerr.Text = "Invalid Excel File.Please download Latest Excel Files from www.taxdept.example"
                lblerr.Visible = True
                Exit Sub
            End If

            ' Releases the table from whichever handler ran before, which may have loaded a
            ' different sheet with a different column count.
            dt.Clear()
            dt.Dispose()
            SQL = "SELECT * FROM [Form24_Annexure_B$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Form24_Annexure_B")

            ' These four lists have the same contents and order as Annexure A2's, so a change to
            ' the shared columns has to be made in both handlers.
            Dim LengthArray As New ArrayList
            Dim DataTypeArray As New ArrayList
            Dim ColnameArray As New ArrayList
            Dim ErrorNames As New ArrayList
            DataTypeArray.Add("TIN")
            DataTypeArray.Add("AYear")
            DataTypeArray.Add("TPeriod")
            DataTypeArray.Add("Month")
            DataTypeArray.Add("Quarter")
            DataTypeArray.Add("Char")
            DataTypeArray.Add("Date")
            DataTypeArray.Add("CommCode")
            DataTypeArray.Add("Number")
            DataTypeArray.Add("Number")
            DataTypeArray.Add("Number")
            DataTypeArray.Add("Number")
            DataTypeArray.Add("Number")
            DataTypeArray.Add("STin")
            DataTypeArray.Add("Char")
            DataTypeArray.Add("Type")

            LengthArray.Add("11")
            LengthArray.Add("9")
            LengthArray.Add("1")
            LengthArray.Add("2")
            LengthArray.Add("1")
            LengthArray.Add("20")
            LengthArray.Add("10")
            LengthArray.Add("8")
            LengthArray.Add("15")
            LengthArray.Add("18")
            LengthArray.Add("18")
            LengthArray.Add("18")
            LengthArray.Add("18")
            LengthArray.Add("11")
            LengthArray.Add("15")
            LengthArray.Add("1")

            ColnameArray.Add("Dealer TIN")
            ColnameArray.Add("Assessment Year")
            ColnameArray.Add("Tax Period")
            ColnameArray.Add("Month")
            ColnameArray.Add("Quarter")
            ColnameArray.Add("Invoice Number")
            ColnameArray.Add("Invoice Date")
            ColnameArray.Add("Commodity Code")
            ColnameArray.Add("Commodity Quantity")
            ColnameArray.Add("Taxable Goods")
            ColnameArray.Add("VAT Charged")
            ColnameArray.Add("SAT Charged")
            ColnameArray.Add("Total Invoice Tax")
            ColnameArray.Add("Vendor Customer TIN")
            ColnameArray.Add("Unit")
            ColnameArray.Add("Type(1/2)")

            ErrorNames.Add("DealerTin")
            ErrorNames.Add("AssYear")
            ErrorNames.Add("TaxPeriod")
            ErrorNames.Add("Month")
            ErrorNames.Add("Quarter")
            ErrorNames.Add("InvoiceNo")
            ErrorNames.Add("InvoiceDate")
            ErrorNames.Add("CommCode")
            ErrorNames.Add("CommQty")
            ErrorNames.Add("TaxGood")
            ErrorNames.Add("TaxCharged")
            ErrorNames.Add("SatCharged")
            ErrorNames.Add("TaxInvoice")
            ErrorNames.Add("VendorTin")
            ErrorNames.Add("Unit")
            ErrorNames.Add("Type")


            ' An empty Form24_Annexure_B sheet reports on LinkLabel11 only and skips validation.
            If dt.Rows.Count = 0 Then
                LinkLabel11.Text = "No Data Found.."
                Exit Sub
            End If
            ' Registered under Form24AnnxB, a separate key from A2's, so each sheet's description
            ' sits side by side in GridColumnLists.
            GridColumnLists("Form24AnnxB") = {DataTypeArray, LengthArray, ColnameArray, ErrorNames}
            If Not ReturnForm24.Validate.CheckValues(dt, DataTypeArray, LengthArray, ColnameArray, ErrorNames, "Form24AnnxB", System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName).ToString()) Then
                lblerr.Text = "Error Found.Please refer to error file at " & System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName).ToString() & "\Form24Errors"
                lblerr.ForeColor = Color.Red
                lblerr.Visible = True
                LinkLabel11.Enabled = True
                LinkLabel11.Text = "Remove Errors"
                PB8.Visible = True
                ' PB8 shows its ErrorImage when CheckValues returns False.
                PB8.Image = PB8.ErrorImage
            Else
                lblerr.Text = "XML Files created at " & System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName).ToString() & "\XML"
                lblerr.ForeColor = Color.Green
                lblerr.Visible = True
                LinkLabel11.Enabled = False
                LinkLabel11.Text = "Success"
                LinkLabel11.ForeColor = Color.Green
                PB8.Visible = True
                ' Uses the resource key PB8.Image, which is the same pattern as A2's success image
                ' but read for this sheet's own picture box.
                PB8.Image = CType(New System.ComponentModel.ComponentResourceManager(GetType(MenuPage)).GetObject("PB8.Image"), System.Drawing.Image)
            End If

        Catch ex As Exception
            ' The generic message hides the real exception, just as in the other handlers.
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub
#End Region

#Region "Annexure B1 "

    ''' <summary>
    ''' Annexure B1 handler: sheet Form24_Annexure_B1 has 20 columns, reported through LinkLabel12
    ''' and PB9 under the key Form24AnnxB1.
    ''' </summary>
    Private Sub lnkAnnxB1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAnnxB1.LinkClicked
        Try

            ' Resets the shared FileSystemObject before the folder checks that use it.
            ReturnForm24.Validate.fso1 = New FileSystemObject

            If UCase(Path.GetFileName(OpenFileDialog1.FileName)) <> "RETURNFORM24.XLS" And UCase(Path.GetFileName(OpenFileDialog1.FileName)) <> "RETURNFORM24.XLSX" Then
                MsgBox("Sorry, Incorrect file selected", MsgBoxStyle.Critical, "File not correct")
                Exit Sub
            End If


            ' Creates any of the three output folders that are missing beside the workbook.
            If Not ReturnForm24.Validate.fso1.FolderExists(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\Form24Errors") Then
                ReturnForm24.Validate.fso1.CreateFolder(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\Form24Errors")
            End If
            If Not ReturnForm24.Validate.fso1.FolderExists(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\XML") Then
                ReturnForm24.Validate.fso1.CreateFolder(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\XML")
            End If
            If Not ReturnForm24.Validate.fso1.FolderExists(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\ZIP") Then
                ReturnForm24.Validate.fso1.CreateFolder(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\ZIP")
            End If

            'check if values are valid..
            If Not ReturnForm24.Validate.ChkValidExcelFile(OpenFileDialog1.FileName, "Form24_Annexure_B1", 20) Then
                ' The expected column count here is 20: the 15 columns shared with A2 plus five
                ' more.
                lblerr.ForeColor = Color.Red
                lblerr.Text = "Invalid Excel File.Please download Latest Excel Files from www.taxdept.example"
                lblerr.Visible = True
                Exit Sub
            End If

            ' Clears out the table left by the previous handler before this sheet is loaded.
            dt.Clear()
            dt.Dispose()
            SQL = "SELECT * FROM [Form24_Annexure_B1$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Form24_Annexure_B1")

            Dim LengthArray As New ArrayList
            Dim DataTypeArray As New ArrayList
            Dim ColnameArray As New ArrayList
            Dim ErrorNames As New ArrayList
            DataTypeArray.Add("TIN")
            DataTypeArray.Add("AYear")
            DataTypeArray.Add("TPeriod")
            DataTypeArray.Add("Month")
            DataTypeArray.Add("Quarter")
            DataTypeArray.Add("Char")
            DataTypeArray.Add("Date")
            DataTypeArray.Add("CommCode")
            DataTypeArray.Add("Number")
            DataTypeArray.Add("Number")
            DataTypeArray.Add("Number")
            DataTypeArray.Add("Number")
            DataTypeArray.Add("Number")
            DataTypeArray.Add("STin")
            DataTypeArray.Add("Char")
            ' After the first fifteen columns (the same as A2), B1 adds Char/Date pairs for the
            ' credit note and debit note, then ends with a Type code.
            DataTypeArray.Add("Char")
            DataTypeArray.Add("Date")
            DataTypeArray.Add("Char")
            DataTypeArray.Add("Date")
            DataTypeArray.Add("Type")

            LengthArray.Add("11")
            LengthArray.Add("9")
            LengthArray.Add("1")
            LengthArray.Add("2")
            LengthArray.Add("1")
            LengthArray.Add("20")
            LengthArray.Add("10")
            LengthArray.Add("8")
            LengthArray.Add("15")
            LengthArray.Add("18")
            LengthArray.Add("18")
            LengthArray.Add("18")
            LengthArray.Add("18")
            LengthArray.Add("11")
            LengthArray.Add("15")
            ' Note numbers take 20 and note dates take 10, the same as Invoice Number and Invoice
            ' Date. The last length is 2 here, not 1 as in A2 and B, which leaves room for the
            ' two-letter NV in Vat Non-Vat(V/NV).
            LengthArray.Add("20")
            LengthArray.Add("10")
            LengthArray.Add("20")
            LengthArray.Add("10")
            LengthArray.Add("2")

            ColnameArray.Add("Dealer TIN")
            ColnameArray.Add("Assessment Year")
            ColnameArray.Add("Tax Period")
            ColnameArray.Add("Month")
            ColnameArray.Add("Quarter")
            ColnameArray.Add("Invoice Number")
            ColnameArray.Add("Invoice Date")
            ColnameArray.Add("Commodity Code")
            ColnameArray.Add("Commodity Quantity")
            ColnameArray.Add("Taxable Goods")
            ColnameArray.Add("VAT Charged")
            ColnameArray.Add("SAT Charged")
            ColnameArray.Add("Total Invoice Tax")
            ColnameArray.Add("Vendor Customer TIN")
            ColnameArray.Add("Unit")
            ' Headings for the five extra columns, kept at the same positions as their types and
            ' lengths.
            ColnameArray.Add("Credit Note")
            ColnameArray.Add("Credit Note Date")
            ColnameArray.Add("Debit Note")
            ColnameArray.Add("Debit Note Date")
            ColnameArray.Add("Vat Non-Vat(V/NV)")

            ErrorNames.Add("DealerTin")
            ErrorNames.Add("AssYear")
            ErrorNames.Add("TaxPeriod")
            ErrorNames.Add("Month")
            ErrorNames.Add("Quarter")
            ErrorNames.Add("InvoiceNo")
            ErrorNames.Add("InvoiceDate")
            ErrorNames.Add("CommCode")
            ErrorNames.Add("CommQty")
            ErrorNames.Add("TaxGood")
            ErrorNames.Add("TaxCharged")
            ErrorNames.Add("SatCharged")
            ErrorNames.Add("TaxInvoice")
            ErrorNames.Add("VendorTin")
            ErrorNames.Add("Unit")
            ' Error keys for the extra columns; the last one, vat_nonvat, differs in style from
            ' the rest but must stay at the same position as its column.
            ErrorNames.Add("Crno")
            ErrorNames.Add("CrDt")
            ErrorNames.Add("Dbno")
            ErrorNames.Add("DbDt")
            ErrorNames.Add("vat_nonvat")

            ' An empty B1 sheet sets LinkLabel12's text and returns without validating.
            If dt.Rows.Count = 0 Then
                LinkLabel12.Text = "No Data Found.."
                Exit Sub
            End If
            ' Saved under Form24AnnxB1 with 20 entries per list, unlike the 16 entries for A2 and
            ' B.
            GridColumnLists("Form24AnnxB1") = {DataTypeArray, LengthArray, ColnameArray, ErrorNames}
            If Not ReturnForm24.Validate.CheckValues(dt, DataTypeArray, LengthArray, ColnameArray, ErrorNames, "Form24AnnxB1", System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName).ToString()) Then
                lblerr.Text = "Error Found.Please refer to error file at " & System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName).ToString() & "\Form24Errors"
                lblerr.ForeColor = Color.Red
                lblerr.Visible = True
                LinkLabel12.Enabled = True
                LinkLabel12.Text = "Remove Errors"
                PB9.Visible = True
                ' Error branch: PB9 shows its ErrorImage and LinkLabel12 offers Remove Errors.
                PB9.Image = PB9.ErrorImage
            Else
                lblerr.Text = "XML Files created at " & System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName).ToString() & "\XML"
                lblerr.ForeColor = Color.Green
                lblerr.Visible = True
                LinkLabel12.Enabled = False
                LinkLabel12.Text = "Success"
                LinkLabel12.ForeColor = Color.Green
                PB9.Visible = True
                ' The success picture comes from the form resource entry PB9.Image.
                PB9.Image = CType(New System.ComponentModel.ComponentResourceManager(GetType(MenuPage)).GetObject("PB9.Image"), System.Drawing.Image)
            End If

        Catch ex As Exception
            ' Shows the same generic message and keeps no exception details.
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub
#End Region

#Region "Commission Agent "

    ''' <summary>
    ''' Commission agent handler: sheet Form24_CommAgent has 10 columns, reported through
    ''' LinkLabel14 and PB14 under the key Form24CommAgent.
    ''' </summary>
    Private Sub lnkcommAgent_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkcommAgent.LinkClicked
        Try

            ' The shared FileSystemObject is replaced here as well, before any folder call.
            ReturnForm24.Validate.fso1 = New FileSystemObject

            If UCase(Path.GetFileName(OpenFileDialog1.FileName)) <> "RETURNFORM24.XLS" And UCase(Path.GetFileName(OpenFileDialog1.FileName)) <> "RETURNFORM24.XLSX" Then
                MsgBox("Sorry, Incorrect file selected", MsgBoxStyle.Critical, "File not correct")
                Exit Sub
            End If


            ' The same three output folders are created beside the workbook when missing.
            If Not ReturnForm24.Validate.fso1.FolderExists(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\Form24Errors") Then
                ReturnForm24.Validate.fso1.CreateFolder(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\Form24Errors")
            End If
            If Not ReturnForm24.Validate.fso1.FolderExists(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\XML") Then
                ReturnForm24.Validate.fso1.CreateFolder(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\XML")
            End If
            If Not ReturnForm24.Validate.fso1.FolderExists(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\ZIP") Then
                ReturnForm24.Validate.fso1.CreateFolder(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\ZIP")
            End If

            'check if values are valid..
            If Not ReturnForm24.Validate.ChkValidExcelFile(OpenFileDialog1.FileName, "Form24_CommAgent", 10) Then
                ' ChkValidExcelFile expects 10 columns for this sheet, matching its lists below.
                lblerr.ForeColor = Color.Red
                lblerr.Text = "Invalid Excel File.Please download Latest Excel Files from www.taxdept.example"
                lblerr.Visible = True
                Exit Sub
            End If

            ' Disposes the table from the previous run before this sheet is loaded.
            dt.Clear()
            dt.Dispose()
            SQL = "SELECT * FROM [Form24_CommAgent$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Form24_CommAgent")

            Dim LengthArray As New ArrayList
            Dim DataTypeArray As New ArrayList
            Dim ColnameArray As New ArrayList
            Dim ErrorNames As New ArrayList
            ' Only the first five type codes match the annexures. There are no CommCode or STin
            ' columns, and the last column uses Char, not the Type code.
            DataTypeArray.Add("TIN")
            DataTypeArray.Add("AYear")
            DataTypeArray.Add("TPeriod")
            DataTypeArray.Add("Month")
            DataTypeArray.Add("Quarter")
            DataTypeArray.Add("Char")
            DataTypeArray.Add("Date")
            DataTypeArray.Add("Number")
            DataTypeArray.Add("Number")
            DataTypeArray.Add("Char")


            ' Certificate Number allows 50 characters, more than the 20 allowed for an invoice
            ' number. The two amounts get 18 each, and Type (S/P) gets 1 character.
            LengthArray.Add("11")
            LengthArray.Add("9")
            LengthArray.Add("1")
            LengthArray.Add("2")
            LengthArray.Add("1")
            LengthArray.Add("50")
            LengthArray.Add("10")
            LengthArray.Add("18")
            LengthArray.Add("18")
            LengthArray.Add("1")


            ' Headings for the certificate layout, in the same order as the types and lengths.
            ColnameArray.Add("Dealer TIN")
            ColnameArray.Add("Assessment Year")
            ColnameArray.Add("Tax Period")
            ColnameArray.Add("Month")
            ColnameArray.Add("Quarter")
            ColnameArray.Add("Certificate Number")
            ColnameArray.Add("Date")
            ColnameArray.Add("Value of Goods")
            ColnameArray.Add("Amount")
            ColnameArray.Add("Type (S/P)")

            ' Error keys for the commission agent columns, kept at the same positions as the other
            ' three lists.
            ErrorNames.Add("DealerTin")
            ErrorNames.Add("AssYear")
            ErrorNames.Add("TaxPeriod")
            ErrorNames.Add("Month")
            ErrorNames.Add("Quarter")
            ErrorNames.Add("certno")
            ErrorNames.Add("Date")
            ErrorNames.Add("VGoods")
            ErrorNames.Add("Amount")
            ErrorNames.Add("Type")

            ' An empty commission agent sheet updates LinkLabel14 only and skips validation.
            If dt.Rows.Count = 0 Then
                LinkLabel14.Text = "No Data Found.."
                Exit Sub
            End If
            ' Saved under Form24CommAgent; this is also the key passed to CheckValues next.
            GridColumnLists("Form24CommAgent") = {DataTypeArray, LengthArray, ColnameArray, ErrorNames}
            If Not ReturnForm24.Validate.CheckValues(dt, DataTypeArray, LengthArray, ColnameArray, ErrorNames, "Form24CommAgent", System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName).ToString()) Then
                lblerr.Text = "Error Found.Please refer to error file at " & System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName).ToString() & "\Form24Errors"
                lblerr.ForeColor = Color.Red
                lblerr.Visible = True
                LinkLabel14.Enabled = True
                LinkLabel14.Text = "Remove Errors"
                PB14.Visible = True
                ' On errors, PB14 shows its ErrorImage and LinkLabel14 is re-enabled with the text
                ' Remove Errors.
                PB14.Image = PB14.ErrorImage
            Else
                lblerr.Text = "XML Files created at " & System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName).ToString() & "\XML"
                lblerr.ForeColor = Color.Green
                lblerr.Visible = True
                LinkLabel14.Enabled = False
                LinkLabel14.Text = "Success"
                LinkLabel14.ForeColor = Color.Green
                PB14.Visible = True
                ' The success picture is read from the form resource entry PB14.Image.
                PB14.Image = CType(New System.ComponentModel.ComponentResourceManager(GetType(MenuPage)).GetObject("PB14.Image"), System.Drawing.Image)
            End If

        Catch ex As Exception
            ' Any failure in this handler shows the shared generic message, and ex is discarded.
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub
#End Region

End Class
