' Validates sheets of a workbook named ReturnForm24 and opens a grid for correcting rows in sheets
' that failed. The three validation handlers each check the chosen file's name and create output
' folders beside it. They then check the sheet layout with ChkValidExcelFile and load the sheet
' into the shared dt through SqlDataFunctions.LoadData. Next they build four column lists, store
' them in GridColumnLists under a key, and pass everything to CheckValues. The other handlers
' reload one sheet into dt from OpenFileDialog1.FileName and hand it to GridData with a key and
' error lists from ReturnForm24.Validate.
Imports System.Data.OleDb
Imports System.Drawing.Text
Imports System.Data.SqlClient
Imports System.IO
Imports System.Collections

Partial Public Class MenuPage
    Inherits System.Windows.Forms.Form

    '------------------------------------------------------'
    Private Sub lnkTaxDtlS_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkTaxDtlS.LinkClicked
        ' Any exception from folder creation, layout checking, loading or CheckValues ends up in
        ' the single catch below, so the user sees only a generic message and the labels keep
        ' whatever was set before the failure.
        Try
            ' fso1 is a form-level field that is replaced on every click; here it is used only to
            ' test for and create folders.
            fso1 = New Scripting.FileSystemObject


            ' Only the file name part is compared, after UCase, so the folder does not matter and
            ' case is ignored: "C:\data\returnform24.xlsx" becomes "RETURNFORM24.XLSX" and passes.
            ' The file is rejected only when the name differs from both the .XLS and the .XLSX
            ' form.
            If UCase(Path.GetFileName(OpenFileDialog1.FileName)) <> "RETURNFORM24.XLS" And UCase(Path.GetFileName(OpenFileDialog1.FileName)) <> "RETURNFORM24.XLSX" Then
                MsgBox("Sorry, Incorrect file selected", MsgBoxStyle.Critical, "File not correct")

                Exit Sub
            End If

            ' The three folders are made beside the workbook before the sheet layout is checked,
            ' so they exist even when the check below rejects the file; the status messages later
            ' point to Form24Errors and XML.
            If fso1.FolderExists(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\Form24Errors") = False Then
                fso1.CreateFolder(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\Form24Errors")
            End If
            If fso1.FolderExists(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\XML") = False Then
                fso1.CreateFolder(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\XML")
            End If
            If fso1.FolderExists(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\ZIP") = False Then
                fso1.CreateFolder(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\ZIP")
            End If
            ' The number passed with the sheet name is 10 here, the same as the number of entries
            ' each column list below receives; the Annexure C handler passes 21 and builds 21
            ' entries.
            If ChkValidExcelFile(OpenFileDialog1.FileName, "Tax_Detail_Sale", 10) = False Then
                lblerr.ForeColor = Color.Red
                lblerr.Text = "Invalid Excel File.Please download Latest Excel Files from www.talleza.nic.in"
                lblerr.Visible = True

                Exit Sub
            End If
            ' dt is a form-level table that every handler shares; the old table is cleared and
            ' disposed, and the variable then takes the table LoadData returns.
            dt.Clear()
            dt.Dispose()
            ' A bracketed sheet name ending in $ is how an Excel OLE DB query addresses a whole
            ' worksheet as a table.
            SQL = "SELECT * FROM [Tax_Detail_Sale$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Tax_Detail_Sale")
            ' The four lists are parallel: position i in each describes the same sheet column, so
            ' adding, removing or moving a column means changing all four at that same index. For
            ' example, index 0 is tag "TIN", length "11", header "Dealer TIN", key "DealerTin".
            Dim Lstvarchar, Lstlength, lstheader, LstDatavalue As ArrayList

            Lstvarchar = New ArrayList :Lstlength = New ArrayList : lstheader = New ArrayList : LstDatavalue = New ArrayList

            ' Type tags are plain strings read by CheckValues; besides the general "Char" and
            ' "Number", some tags such as "TIN" and "CommCode" belong to one field only.
            Lstvarchar.Add("TIN")
            Lstvarchar.Add("AYear")
            Lstvarchar.Add("TPeriod")
            Lstvarchar.Add("Month")
            Lstvarchar.Add("Quarter")
            Lstvarchar.Add("Char")
            Lstvarchar.Add("CommCode")
            Lstvarchar.Add("Number")

            Lstvarchar.Add("Number")
            Lstvarchar.Add("Number")

            ' Lengths are stored as strings and follow the tag order; for example, index 6 pairs
            ' tag "CommCode" with length "8", and the two amount columns at indexes 8 and 9 take
            ' "18".
            Lstlength.Add("11")
            Lstlength.Add("9")
            Lstlength.Add("1")
            Lstlength.Add("2")
            Lstlength.Add("1")
            Lstlength.Add("6")
            Lstlength.Add("8")
            Lstlength.Add("6")
            Lstlength.Add("18")
            Lstlength.Add("18")

            ' Headers are the column captions, one per column, in the same order as the tags and
            ' lengths.
            lstheader.Add("Dealer TIN")
            lstheader.Add("Assessment Year")
            lstheader.Add("Tax Period")
            lstheader.Add("Month")
            lstheader.Add("Quarter")
            lstheader.Add("Vat/Non-Vat/Additional Tax (V/NV/AT)")
            lstheader.Add("Commodity Code")
            lstheader.Add("Tax Rate")
            lstheader.Add("Sale Amount")
            lstheader.Add("Sale Tax Amount")

            ' Data keys are the field names for each column, again in the same positional order.
            LstDatavalue.Add("DealerTin")
            LstDatavalue.Add("AssYear")
            LstDatavalue.Add("TaxPeriod")
            LstDatavalue.Add("Month")
            LstDatavalue.Add("Quarter")
            LstDatavalue.Add("VatNonVat")
            LstDatavalue.Add("CommCode")
            LstDatavalue.Add("TaxRate")
            LstDatavalue.Add("SaleAmount")
            LstDatavalue.Add("SaleTaxAmount")

            ' For an empty sheet, only the link text changes: GridColumnLists is not updated, and
            ' lblerr and PB3 keep what an earlier run set.
            If dt.Rows.Count = 0 Then
                LinkLabel6.Text = "No Data Found.."
                Exit Sub
            Else
                ' The lists are stored under "Form24TaxS", the same key that
                ' LinkLabel6_LinkClicked passes to GridData.LoadDatagrid. They are stored before
                ' CheckValues runs, so they are present whether the check passes or fails.
                GridColumnLists("Form24TaxS") = {Lstvarchar, Lstlength, lstheader, LstDatavalue}
                ' CheckValues receives the table, the four lists, the key and the workbook's
                ' folder. Writing "Not ... = True" means any result other than True takes the
                ' error branch.
                If Not CheckValues(dt, Lstvarchar, Lstlength, lstheader, LstDatavalue, "Form24TaxS", Path.GetDirectoryName(OpenFileDialog1.FileName).ToString) = True Then
                    lblerr.Text = "Error Found.Please refer to error file at " + Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\Form24Errors"
                    lblerr.ForeColor = Color.Red
                    lblerr.Visible = True
                    ' Enabling LinkLabel6 here is what makes LinkLabel6_LinkClicked reachable;
                    ' that handler hides the link once the grid is open.
                    LinkLabel6.Enabled = True
                    LinkLabel6.Text = "Remove Errors"
                    PB3.Visible = True
                    ' ErrorImage is the PictureBox's own broken-image picture, used here as the
                    ' failure marker.
                    PB3.Image = PB3.ErrorImage
                Else
                    lblerr.Text = "XML Files created at " + Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\XML"
                    lblerr.ForeColor = Color.Green
                    lblerr.Visible = True
                    ' On success the link is disabled, so the grid cannot be opened from here for
                    ' a sheet that passed. The picture box gets its success image back from the
                    ' form's resources, in case an earlier failed run set the error image.
                    LinkLabel6.Enabled = False
                    LinkLabel6.Text = "Success"
                    LinkLabel6.ForeColor = Color.Green
                    PB3.Visible = True
                    PB3.Image = CType(New System.ComponentModel.ComponentResourceManager(GetType(MenuPage)).GetObject("PB3.Image"), System.Drawing.Image)

                End If
            End If

        Catch ex As Exception

            ' The exception itself is discarded; the user gets only this fixed text.
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub

    '------------------------------------------------------'
    Private Sub TaxDtlP_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles TaxDtlP.LinkClicked
        ' Follows the same steps as lnkTaxDtlS_LinkClicked, but for the Tax_Detail_Purchase sheet,
        ' with key "Form24TaxP", LinkLabel7 and PB31.
        Try
            fso1 = New Scripting.FileSystemObject


            ' Uses the same case-insensitive name test as the sale handler; the file has to be the
            ' ReturnForm24 workbook in either extension.
            If UCase(Path.GetFileName(OpenFileDialog1.FileName)) <> "RETURNFORM24.XLS" And UCase(Path.GetFileName(OpenFileDialog1.FileName)) <> "RETURNFORM24.XLSX" Then
                MsgBox("Sorry, Incorrect file selected", MsgBoxStyle.Critical, "File not correct")

                Exit Sub
            End If

            If fso1.FolderExists(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\Form24Errors") = False Then
                fso1.CreateFolder(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\Form24Errors")
            End If
            If fso1.FolderExists(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\XML") = False Then
                fso1.CreateFolder(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\XML")
            End If
            If fso1.FolderExists(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\ZIP") = False Then
                fso1.CreateFolder(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\ZIP")
            End If
            ' The purchase sheet must pass the same 10-column layout check as the sale sheet.
            If ChkValidExcelFile(OpenFileDialog1.FileName, "Tax_Detail_Purchase", 10) = False Then
                lblerr.ForeColor = Color.Red
                lblerr.Text = "Invalid Excel File.Please download Latest Excel Files from www.talleza.nic.in"
                lblerr.Visible = True

                Exit Sub
            End If
            ' The shared dt is cleared and disposed before the purchase sheet replaces it.
            dt.Clear()
            dt.Dispose()
            SQL = "SELECT * FROM [Tax_Detail_Purchase$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Tax_Detail_Purchase")

            Dim Lstvarchar, Lstlength, lstheader, LstDatavalue As ArrayList

            Lstvarchar = New ArrayList : Lstlength = New ArrayList : lstheader = New ArrayList : LstDatavalue = New ArrayList

            ' The tags, lengths, headers and data keys that follow match the sale handler's lists
            ' entry for entry; only the sheet, key and controls differ.
            Lstvarchar.Add("TIN")
            Lstvarchar.Add("AYear")
            Lstvarchar.Add("TPeriod")
            Lstvarchar.Add("Month")
            Lstvarchar.Add("Quarter")
            Lstvarchar.Add("Char")
            Lstvarchar.Add("CommCode")
            Lstvarchar.Add("Number")

            Lstvarchar.Add("Number")
            Lstvarchar.Add("Number")

            Lstlength.Add("11")
            Lstlength.Add("9")
            Lstlength.Add("1")
            Lstlength.Add("2")
            Lstlength.Add("1")
            Lstlength.Add("6")
            Lstlength.Add("8")
            Lstlength.Add("6")
            Lstlength.Add("18")
            Lstlength.Add("18")

            lstheader.Add("Dealer TIN")
            lstheader.Add("Assessment Year")
            lstheader.Add("Tax Period")
            lstheader.Add("Month")
            lstheader.Add("Quarter")
            lstheader.Add("Vat/Non-Vat/Additional Tax (V/NV/AT)")
            lstheader.Add("Commodity Code")
            lstheader.Add("Tax Rate")
            lstheader.Add("Sale Amount")
            lstheader.Add("Sale Tax Amount")

            LstDatavalue.Add("DealerTin")
            LstDatavalue.Add("AssYear")
            LstDatavalue.Add("TaxPeriod")
            LstDatavalue.Add("Month")
            LstDatavalue.Add("Quarter")
            LstDatavalue.Add("VatNonVat")
            LstDatavalue.Add("CommCode")
            LstDatavalue.Add("TaxRate")
            LstDatavalue.Add("SaleAmount")
            LstDatavalue.Add("SaleTaxAmount")


            ' An empty purchase sheet changes only LinkLabel7's text and stores nothing in
            ' GridColumnLists.
            If dt.Rows.Count = 0 Then
                LinkLabel7.Text = "No Data Found.."
                Exit Sub
            Else
                ' "Form24TaxP" is the key that LinkLabel7_LinkClicked later passes to
                ' GridData.LoadDatagrid.
                GridColumnLists("Form24TaxP") = {Lstvarchar, Lstlength, lstheader, LstDatavalue}
                If Not CheckValues(dt, Lstvarchar, Lstlength, lstheader, LstDatavalue, "Form24TaxP", Path.GetDirectoryName(OpenFileDialog1.FileName).ToString) = True Then
                    lblerr.Text = "Error Found.Please refer to error file at " + Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\Form24Errors"
                    lblerr.ForeColor = Color.Red
                    lblerr.Visible = True
                    ' LinkLabel7 is enabled only on this failure branch, which is what lets the
                    ' user reach the grid for this sheet.
                    LinkLabel7.Enabled = True
                    LinkLabel7.Text = "Remove Errors"
                    PB31.Visible = True
                    PB31.Image = PB31.ErrorImage
                Else
                    lblerr.Text = "XML Files created at " + Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\XML"
                    lblerr.ForeColor = Color.Green
                    lblerr.Visible = True
                    LinkLabel7.Enabled = False
                    LinkLabel7.Text = "Success"
                    LinkLabel7.ForeColor = Color.Green
                    PB31.Visible = True
                    ' The success picture is read back from the form's resources under the name
                    ' "PB31.Image", replacing an error image left by an earlier failed run.
                    PB31.Image = CType(New System.ComponentModel.ComponentResourceManager(GetType(MenuPage)).GetObject("PB31.Image"), System.Drawing.Image)

                End If
            End If

        Catch ex As Exception

            ' Any failure while loading or checking the purchase sheet produces the same generic
            ' message as the other handlers.
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub

    '------------------------------------------------------'
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked

        ' Validates the Form24_Annexure_C sheet, which is wider than the tax sheets: 21 columns,
        ' including seller details, invoice and purchase order dates, and amounts.
        Try
            fso1 = New Scripting.FileSystemObject


            ' The same ReturnForm24 file-name test is applied before any folder is created.
            If UCase(Path.GetFileName(OpenFileDialog1.FileName)) <> "RETURNFORM24.XLS" And UCase(Path.GetFileName(OpenFileDialog1.FileName)) <> "RETURNFORM24.XLSX" Then
                MsgBox("Sorry, Incorrect file selected", MsgBoxStyle.Critical, "File not correct")

                Exit Sub
            End If

            If fso1.FolderExists(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\Form24Errors") = False Then
                fso1.CreateFolder(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\Form24Errors")
            End If
            If fso1.FolderExists(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\XML") = False Then
                fso1.CreateFolder(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\XML")
            End If
            If fso1.FolderExists(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\ZIP") = False Then
                fso1.CreateFolder(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\ZIP")
            End If
            ' The layout check expects 21 columns, matching the 21 entries each list below
            ' receives.
            If ChkValidExcelFile(OpenFileDialog1.FileName, "Form24_Annexure_C", 21) = False Then
                lblerr.ForeColor = Color.Red
                lblerr.Text = "Invalid Excel File.Please download Latest Excel Files from www.talleza.nic.in"
                lblerr.Visible = True

                Exit Sub
            End If
            ' The shared dt is replaced by the Annexure C rows.
            dt.Clear()
            dt.Dispose()
            SQL = "SELECT * FROM [Form24_Annexure_C$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Form24_Annexure_C")

            Dim Lstvarchar, Lstlength, lstheader, LstDatavalue As ArrayList

            Lstvarchar = New ArrayList : Lstlength = New ArrayList : lstheader = New ArrayList : LstDatavalue = New ArrayList

            ' Apart from the shared leading tags, this sheet uses "EXUPTin" for the seller TIN at
            ' index 5 and "Date" at indexes 11 and 13, which the headers show are the invoice and
            ' purchase order dates.
            Lstvarchar.Add("TIN")
            Lstvarchar.Add("AYear")
            Lstvarchar.Add("TPeriod")
            Lstvarchar.Add("Month")
            Lstvarchar.Add("Quarter")
            Lstvarchar.Add("EXUPTin")
            Lstvarchar.Add("Char")
            Lstvarchar.Add("Char")
            Lstvarchar.Add("Char")
            Lstvarchar.Add("Char")
            Lstvarchar.Add("Char")
            Lstvarchar.Add("Date")
            Lstvarchar.Add("Char")
            Lstvarchar.Add("Date")
            Lstvarchar.Add("Char")
            Lstvarchar.Add("Number")
            Lstvarchar.Add("Char")
            Lstvarchar.Add("Number")
            Lstvarchar.Add("Number")
            Lstvarchar.Add("Number")
            Lstvarchar.Add("Char")

            ' Index 14 shows how the four lists line up: tag "Char", length "1000", header
            ' "Commodity Code", key "CommCode". The tax-detail sheets instead tag their commodity
            ' code "CommCode" with length "8".
            Lstlength.Add("11")
            Lstlength.Add("9")
            Lstlength.Add("1")
            Lstlength.Add("2")
            Lstlength.Add("1")
            Lstlength.Add("11")
            Lstlength.Add("50")
            Lstlength.Add("100")
            Lstlength.Add("50")
            Lstlength.Add("24")
            Lstlength.Add("20")
            Lstlength.Add("10")
            Lstlength.Add("20")
            Lstlength.Add("10")
            Lstlength.Add("1000")
            Lstlength.Add("18")
            Lstlength.Add("15")
            Lstlength.Add("18")
            Lstlength.Add("18")
            Lstlength.Add("18")
            Lstlength.Add("1")

            lstheader.Add("Dealer TIN")
            lstheader.Add("Assessment Year")
            lstheader.Add("Tax Period")
            lstheader.Add("Month")
            lstheader.Add("Quarter")
            lstheader.Add("Seller TIN")
            lstheader.Add("Seller Name")
            lstheader.Add("Seller Address")
            lstheader.Add("Seller State")
            lstheader.Add("Form-38 Number")
            lstheader.Add("Invoice Number")
            lstheader.Add("Invoice Date")
            lstheader.Add("Purchase Order Number")
            lstheader.Add("Purchase Order Date")
            lstheader.Add("Commodity Code")
            lstheader.Add("Commodity Quantity")
            lstheader.Add("Unit")
            lstheader.Add("Taxable Amount")
            lstheader.Add("Tax")
            lstheader.Add("Total Invoice Value")
            lstheader.Add("Purpose")

            ' Keys are used exactly as written; for example, the "Taxable Amount" column at index
            ' 17 has the key "Tax_Amount".
            LstDatavalue.Add("DealerTin")
            LstDatavalue.Add("AssYear")
            LstDatavalue.Add("TaxPeriod")
            LstDatavalue.Add("Month")
            LstDatavalue.Add("Quarter")
            LstDatavalue.Add("S_Tin")
            LstDatavalue.Add("S_Name")
            LstDatavalue.Add("S_Add")
            LstDatavalue.Add("S_State")
            LstDatavalue.Add("F_38No")
            LstDatavalue.Add("InvNo")
            LstDatavalue.Add("InvDate")
            LstDatavalue.Add("PONo")
            LstDatavalue.Add("PODate")
            LstDatavalue.Add("CommCode")
            LstDatavalue.Add("CommQty")
            LstDatavalue.Add("Unit")
            LstDatavalue.Add("Tax_Amount")
            LstDatavalue.Add("Tax")
            LstDatavalue.Add("Tot_Inv")
            LstDatavalue.Add("Purpose")


            ' An empty Annexure C sheet changes only LinkLabel13's text.
            If dt.Rows.Count = 0 Then
                LinkLabel13.Text = "No Data Found.."
                Exit Sub
            Else
                ' The Annexure C lists are stored under "Form24AnnxC" before CheckValues runs.
                GridColumnLists("Form24AnnxC") = {Lstvarchar, Lstlength, lstheader, LstDatavalue}
                If Not CheckValues(dt, Lstvarchar, Lstlength, lstheader, LstDatavalue, "Form24AnnxC", Path.GetDirectoryName(OpenFileDialog1.FileName).ToString) = True Then
                    lblerr.Text = "Error Found.Please refer to error file at " + Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\Form24Errors"
                    lblerr.ForeColor = Color.Red
                    lblerr.Visible = True
                    ' LinkLabel13 is enabled only when CheckValues does not return True.
                    LinkLabel13.Enabled = True
                    LinkLabel13.Text = "Remove Errors"
                    PB10.Visible = True
                    PB10.Image = PB10.ErrorImage
                Else
                    lblerr.Text = "XML Files created at " + Path.GetDirectoryName(OpenFileDialog1.FileName).ToString + "\XML"
                    lblerr.ForeColor = Color.Green
                    lblerr.Visible = True
                    LinkLabel13.Enabled = False
                    LinkLabel13.Text = "Success"
                    LinkLabel13.ForeColor = Color.Green
                    PB10.Visible = True
                    ' The success picture for PB10 comes from the form's resources, just as for
                    ' PB3 and PB31.
                    PB10.Image = CType(New System.ComponentModel.ComponentResourceManager(GetType(MenuPage)).GetObject("PB10.Image"), System.Drawing.Image)
                End If
            End If
        Catch ex As Exception

            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Reopens the Annexure A sheet for correction. It skips the file-name test and folder setup
    ''' and uses whatever path OpenFileDialog1 currently holds.
    ''' </summary>
    Private Sub LinkLabel3_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        Try

            ' The previous contents of the shared dt are cleared and disposed before the sheet is
            ' read again from disk.
            dt.Clear()
            dt.Dispose()
            SQL = "SELECT * FROM [Form24_Annexure_A$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Form24_Annexure_A")

            ' Hiding the link means this handler cannot run again until something shows the link
            ' again.
            LinkLabel3.Visible = False

            ' GridData is reached through its default form instance. It is shown first and then
            ' given the table, a key and the row and column error members for this sheet from
            ' ReturnForm24.Validate.
            GridData.Show()
            GridData.LoadDatagrid(dt, "Form24AnnxA", ReturnForm24.Validate.RowErrAnnxA, ReturnForm24.Validate.ColErrAnnxA)
        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Reopens Form24_Annexure_B1 for correction, passing "Data" to LoadData as the other grid
    ''' handlers do.
    ''' </summary>
    Private Sub LinkLabel12_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles LinkLabel12.LinkClicked
        Try
            dt.Clear()
            dt.Dispose()
            SQL = "SELECT * FROM [Form24_Annexure_B1$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Data")

            LinkLabel12.Visible = False

            ' The key "Form24AnnxB1" and the B1 error members go to the grid together with the
            ' reloaded rows.
            GridData.Show() : GridData.LoadDatagrid(dt, "Form24AnnxB1", ReturnForm24.Validate.RowErrAnnxB1, ReturnForm24.Validate.ColErrAnnxB1)
        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Reopens Main_Form. Unlike most grid handlers, it disables and relabels its link instead of
    ''' hiding it, so the text stays visible.
    ''' </summary>
    Private Sub LinkLabel4_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        Try

            dt.Clear()
            dt.Dispose()
            SQL = "SELECT * FROM [Main_Form$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Data")

            LinkLabel4.Text = "Redirected to Remove Errors"
            LinkLabel4.Enabled = False
            GridData.Show()
            ' The main form is passed with the key "return_main" and its own pair of error
            ' members.
            GridData.LoadDatagrid(dt, "return_main", ReturnForm24.Validate.RowErrMainFrm, ReturnForm24.Validate.ColErrMainFrm)
        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Reopens the Vat_Non_Vat sheet and passes the key "vat_nonvat_purchase_sale_detail".
    ''' </summary>
    Private Sub LinkLabel5_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        Try
            dt.Clear()
            dt.Dispose()
            SQL = "SELECT * FROM [Vat_Non_Vat$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Data")

            LinkLabel5.Visible = False

            ' The row and column error members for VAT/non-VAT go to the grid with the reloaded
            ' table.
            GridData.Show() : GridData.LoadDatagrid(dt, "vat_nonvat_purchase_sale_detail", ReturnForm24.Validate.RowErrVatNonVat, ReturnForm24.Validate.ColErrVatNonVat)
        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the sale tax-detail grid. Its link is enabled only on the failure branch of
    ''' lnkTaxDtlS_LinkClicked, and the key "Form24TaxS" matches the one that handler stored in
    ''' GridColumnLists.
    ''' </summary>
    Private Sub LinkLabel6_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles LinkLabel6.LinkClicked
        Try
            dt.Clear()
            dt.Dispose()
            ' The sheet is read again from disk, so edits saved to the workbook after validation
            ' are picked up.
            SQL = "SELECT * FROM [Tax_Detail_Sale$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Data")
            LinkLabel6.Visible = False
            GridData.Show()
            GridData.LoadDatagrid(dt, "Form24TaxS", ReturnForm24.Validate.RowErrTaxDtlS, ReturnForm24.Validate.ColErrTaxDtlS)
        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the purchase tax-detail grid with "Form24TaxP", the key that TaxDtlP_LinkClicked
    ''' stored; its link is enabled only after that validation fails.
    ''' </summary>
    Private Sub LinkLabel7_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles LinkLabel7.LinkClicked
        Try


            dt.Clear()
            dt.Dispose()
            SQL = "SELECT * FROM [Tax_Detail_Purchase$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Data")
            LinkLabel7.Visible = False
            ' The TaxDtlP row and column error members go to the grid together with the reloaded
            ' rows.
            GridData.Show() : GridData.LoadDatagrid(dt, "Form24TaxP", ReturnForm24.Validate.RowErrTaxDtlP, ReturnForm24.Validate.ColErrTaxDtlP)
        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Reopens Vat_Bank_Detail and passes the key "vat_bank_detail" with the bank-detail error
    ''' members.
    ''' </summary>
    Private Sub LinkLabel8_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles LinkLabel8.LinkClicked
        Try

            dt.Clear()
            dt.Dispose()
            SQL = "SELECT * FROM [Vat_Bank_Detail$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Data")

            LinkLabel8.Visible = False

            GridData.Show()
            GridData.LoadDatagrid(dt, "vat_bank_detail", ReturnForm24.Validate.RowErrBankDtl, ReturnForm24.Validate.ColErrBankDtl)
        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Reopens Form24_Annexure_A1. Unlike the other handlers, it assigns the new table to dt
    ''' without first clearing or disposing the old one.
    ''' </summary>
    Private Sub LinkLabel9_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles LinkLabel9.LinkClicked
        Try

            SQL = "SELECT * FROM [Form24_Annexure_A1$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Data")

            LinkLabel9.Visible = False

            GridData.Show()
            ' The A1 key and its row and column error members go to the grid.
            GridData.LoadDatagrid(dt, "Form24AnnxA1", ReturnForm24.Validate.RowErrAnnxA1, ReturnForm24.Validate.ColErrAnnxA1)
        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Reopens Form24_Annexure_A2 and, like the others, hides its link once the grid is loaded.
    ''' </summary>
    Private Sub LinkLabel10_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles LinkLabel10.LinkClicked
        Try


            dt.Clear()
            dt.Dispose()
            SQL = "SELECT * FROM [Form24_Annexure_A2$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Data")
            LinkLabel10.Visible = False

            GridData.Show()
            ' The A2 key and its row and column error members go to the grid with the reloaded
            ' table.
            GridData.LoadDatagrid(dt, "Form24AnnxA2", ReturnForm24.Validate.RowErrAnnxA2, ReturnForm24.Validate.ColErrAnnxA2)
        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try

    End Sub

End Class
