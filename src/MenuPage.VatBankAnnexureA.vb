' Handles four link clicks on the menu form. Each one checks one worksheet of the workbook already
' chosen in OpenFileDialog1 and reports the result on the form. Each handler rejects any file not
' named ReturnForm24.xls or .xlsx, makes sure the Form24Errors, XML and ZIP folders exist beside
' it, asks ChkValidExcelFile to vet the sheet, and loads the sheet into the shared dt through
' SqlDataFunctions.LoadData. It then builds four parallel ArrayLists that describe the columns by
' position, stores them in GridColumnLists under a table key, and passes them with dt to
' CheckValues. The Boolean from CheckValues decides whether lblerr, one link label and one picture
' box show the error state or the success state. All four handlers share fso1, dt and SQL, so each
' click overwrites what the previous one left there.
Imports System.Data.OleDb.OleDbConnection
Imports System.Data
Imports System.Runtime.InteropServices
Imports System.IO


Partial Public Class MenuPage
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validates the Vat_Non_Vat sheet against ten column rules. A False from CheckValues points
    ''' the user to Form24Errors, while a True reports the XML folder and locks LinkLabel5 as
    ''' Success. An exception from any step below ends in the single Catch at the bottom.
    ''' </summary>
    Private Sub lnkVatNonVat_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkVatNonVat.LinkClicked
        Try


            ' A new FileSystemObject is created on each click and is used here only for the folder
            ' checks that follow.
            fso1 = New Scripting.FileSystemObject
            ' The file name is stripped of its folder and upper-cased, then must equal one of the
            ' two accepted names. For example, C:\Data\returnform24.xlsx passes, while
            ' ReturnForm24 (1).xlsx or an empty FileName both fail. A failure ends the handler
            ' before any folder is touched.
            If Not UCase(Path.GetFileName(OpenFileDialog1.FileName)) = "RETURNFORM24.XLS" And Not UCase(Path.GetFileName(OpenFileDialog1.FileName)) = "RETURNFORM24.XLSX" Then
                MsgBox("Sorry, Incorrect file selected", MsgBoxStyle.Critical, "File not correct")
                Exit Sub
            End If
            ' The three output folders sit next to the workbook. Each is created only when
            ' missing, because FileSystemObject.CreateFolder raises an error for an existing
            ' folder, and that error would otherwise fall into the generic Catch on every click
            ' after the first.
            If Not fso1.FolderExists(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\Form24Errors") Then
                fso1.CreateFolder(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\Form24Errors")
            End If
            If Not fso1.FolderExists(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\XML") Then
                fso1.CreateFolder(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\XML")
            End If
            If Not fso1.FolderExists(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\ZIP") Then
                fso1.CreateFolder(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\ZIP")
            End If
            ' The 10 passed here equals the number of entries each of the four lists below
            ' receives for this sheet. On failure the handler stops before dt is cleared, so the
            ' previously loaded table stays in place.
            If Not ChkValidExcelFile(OpenFileDialog1.FileName, "Vat_Non_Vat", 10) Then
                lblerr.ForeColor = Color.Red
                lblerr.Text = "Invalid Excel File.Please download Latest Excel Files from www.returnportal.example"
                lblerr.Visible = True
                Exit Sub
            End If

            ' The shared dt is emptied and disposed before the variable is pointed at the newly
            ' loaded table.
            dt.Clear()
            dt.Dispose()
            ' A sheet name in brackets with a $ suffix is how OLE DB names a whole Excel worksheet
            ' as a table. The same sheet name goes to LoadData as its third argument.
            SQL = "SELECT * FROM [Vat_Non_Vat$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Vat_Non_Vat")
            ' The four lists are parallel: position i in each describes the same sheet column,
            ' giving its type tag, maximum length, error-message label and column name. Adding,
            ' removing or reordering a column means changing all four lists at the same index.
            Dim vColDatatypes As New ArrayList
            Dim vColLengths As New ArrayList
            Dim vErrMsg As New ArrayList
            Dim vColName As New ArrayList
            ' The type tags are strings that CheckValues interprets. This sheet uses five header
            ' tags, then four Char columns, then a closing Number.
            vColDatatypes.Add("TIN")
            vColDatatypes.Add("AYear")
            vColDatatypes.Add("TPeriod")
            vColDatatypes.Add("Month")
            vColDatatypes.Add("Quarter")
            vColDatatypes.Add("Char")
            vColDatatypes.Add("Char")
            vColDatatypes.Add("Char")
            vColDatatypes.Add("Char")
            vColDatatypes.Add("Number")

            ' Lengths are stored as strings, one per column. For example, index 0 allows 11
            ' characters for the dealer TIN, and index 9 allows 18 for the amount.
            vColLengths.Add("11")
            vColLengths.Add("9")
            vColLengths.Add("1")
            vColLengths.Add("2")
            vColLengths.Add("1")
            vColLengths.Add("100")
            vColLengths.Add("100")
            vColLengths.Add("100")
            vColLengths.Add("1000")
            vColLengths.Add("18")

            ' Labels line up with the columns above position for position, so a problem in the
            ' column at index 9 is reported as Amount.
            vErrMsg.Add("Dealer TIN")
            vErrMsg.Add("Assessment Year")
            vErrMsg.Add("Tax Period")
            vErrMsg.Add("Month")
            vErrMsg.Add("Quarter")
            vErrMsg.Add("Code")
            vErrMsg.Add("VatNonVat")
            vErrMsg.Add("Sale/Purchase")
            vErrMsg.Add("")
            vErrMsg.Add("Amount")

            ' Column names for this sheet are lower case with underscores, such as month1 at index
            ' 3. They travel to CheckValues together with the other three lists.
            vColName.Add("tin")
            vColName.Add("assessment_year")
            vColName.Add("tax_period")
            vColName.Add("month1")
            vColName.Add("quarter")
            vColName.Add("code")
            vColName.Add("vat_nonvat")
            vColName.Add("type")
            vColName.Add("")
            vColName.Add("amount")

            ' The four lists are kept as an array in the order types, lengths, labels, names,
            ' under the same key that is passed to CheckValues.
            GridColumnLists("vat_nonvat_purchase_sale_detail") = {vColDatatypes, vColLengths, vErrMsg, vColName}
            ' Unlike the other three handlers, this one has no row-count check, so the table goes
            ' to CheckValues whatever its size. The last argument is the workbook's folder, and
            ' both messages below name subfolders of it.
            If CheckValues(dt, vColDatatypes, vColLengths, vErrMsg, vColName, "vat_nonvat_purchase_sale_detail", System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName).ToString) = False Then
                lblerr.Text = "Error Found.Please refer to error file at " & System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName).ToString & "\Form24Errors"
                lblerr.ForeColor = Color.Red
                lblerr.Visible = True
                LinkLabel5.Enabled = True
                LinkLabel5.Text = "Remove Errors"
                PB2.Visible = True
                PB2.Image = PB2.ErrorImage
            Else
                lblerr.Text = "XML Files created at " & System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName).ToString & "\XML"
                lblerr.ForeColor = Color.Green
                lblerr.Visible = True
                LinkLabel5.Enabled = False
                LinkLabel5.Text = "Success"
                LinkLabel5.ForeColor = Color.Green
                PB2.Visible = True
                ' The success image is loaded again from the form's resources under the key
                ' PB2.Image, the key WinForms designer resources use for that control's image.
                ' This is needed because an earlier failed run may have left ErrorImage in place.
                PB2.Image = CType(New System.ComponentModel.ComponentResourceManager(GetType(MenuPage)).GetObject("PB2.Image"), System.Drawing.Image)

            End If
        Catch ex As Exception

            ' Any exception from file access, LoadData or CheckValues ends here with one fixed
            ' message. The labels and picture box keep whatever state they had when the exception
            ' was raised.
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)


        End Try


    End Sub

    ''' <summary>
    ''' Follows the same flow as the Vat_Non_Vat handler, but applies it to the Vat_Bank_Detail
    ''' sheet with twelve column rules and reports through LinkLabel8 and PB4.
    ''' </summary>
    Private Sub lnkBankDtl_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkBankDtl.LinkClicked
        Try


            fso1 = New Scripting.FileSystemObject
            If Not UCase(Path.GetFileName(OpenFileDialog1.FileName)) = "RETURNFORM24.XLS" And Not UCase(Path.GetFileName(OpenFileDialog1.FileName)) = "RETURNFORM24.XLSX" Then
                MsgBox("Sorry, Incorrect file selected", MsgBoxStyle.Critical, "File not correct")
                Exit Sub
            End If
            If Not fso1.FolderExists(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\Form24Errors") Then
                fso1.CreateFolder(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\Form24Errors")
            End If
            If Not fso1.FolderExists(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\XML") Then
                fso1.CreateFolder(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\XML")
            End If
            If Not fso1.FolderExists(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\ZIP") Then
                fso1.CreateFolder(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\ZIP")
            End If
            ' The 12 here matches the twelve entries given to each list below. A failure returns
            ' before dt is touched.
            If Not ChkValidExcelFile(OpenFileDialog1.FileName, "Vat_Bank_Detail", 12) Then
                lblerr.ForeColor = Color.Red
                lblerr.Text = "Invalid Excel File.Please download Latest Excel Files from www.returnportal.example"
                lblerr.Visible = True
                Exit Sub
            End If

            ' As in the other handlers, the old table is emptied and disposed before the new one
            ' replaces it.
            dt.Clear()
            dt.Dispose()

            SQL = "SELECT * FROM [Vat_Bank_Detail$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Vat_Bank_Detail")
            Dim vColDatatypes As New ArrayList
            Dim vColLengths As New ArrayList
            Dim vErrMsg As New ArrayList
            Dim vColName As New ArrayList
            ' After the five header tags, this sheet has a Number bank code, three Char columns, a
            ' Date, a Number amount and a final Type column.
            vColDatatypes.Add("TIN")
            vColDatatypes.Add("AYear")
            vColDatatypes.Add("TPeriod")
            vColDatatypes.Add("Month")
            vColDatatypes.Add("Quarter")
            vColDatatypes.Add("Number")
            vColDatatypes.Add("Char")
            vColDatatypes.Add("Char")
            vColDatatypes.Add("Char")
            vColDatatypes.Add("Date")
            vColDatatypes.Add("Number")
            vColDatatypes.Add("Type")
            ' As an example of the lengths, the Date at index 9 allows 10 characters, which fits a
            ' dd/mm/yyyy value, and the bank code at index 5 allows 4.
            vColLengths.Add("11")
            vColLengths.Add("9")
            vColLengths.Add("1")
            vColLengths.Add("2")
            vColLengths.Add("1")
            vColLengths.Add("4")
            vColLengths.Add("100")
            vColLengths.Add("50")
            vColLengths.Add("50")
            vColLengths.Add("10")
            vColLengths.Add("18")
            ' The Type column at index 11 is one character wide, which matches its label
            ' Type(A/B): a single A or B.
            vColLengths.Add("1")

            vErrMsg.Add("Dealer TIN")
            vErrMsg.Add("Assessment Year")
            vErrMsg.Add("Tax Period")
            vErrMsg.Add("Month")
            vErrMsg.Add("Quarter")
            vErrMsg.Add("Bank Code")
            vErrMsg.Add("Branch Name")
            vErrMsg.Add("District")
            vErrMsg.Add("Challan Number")
            vErrMsg.Add("Date")
            vErrMsg.Add("Amount")
            vErrMsg.Add("Type(A/B)")

            vColName.Add("tin")
            vColName.Add("assessment_year")
            vColName.Add("tax_period")
            vColName.Add("month1")
            vColName.Add("quarter")
            vColName.Add("bank_code")
            vColName.Add("branch_name")
            vColName.Add("district")
            vColName.Add("TC_ch_no")
            vColName.Add("issue_date")
            vColName.Add("tax_amount")
            vColName.Add("Type")
            ' An empty sheet skips validation entirely. Only LinkLabel8's text changes, lblerr and
            ' PB4 keep their previous state, and GridColumnLists receives no entry for this key.
            If dt.Rows.Count = 0 Then
                LinkLabel8.Text = "No Data Found.."
            Else
                ' The lists are stored only when rows exist, under vat_bank_detail, which is the
                ' same key given to CheckValues.
                GridColumnLists("vat_bank_detail") = {vColDatatypes, vColLengths, vErrMsg, vColName}
                ' A False result turns LinkLabel8 into an enabled Remove Errors link. A True
                ' result disables it and shows Success in green.
                If Not CheckValues(dt, vColDatatypes, vColLengths, vErrMsg, vColName, "vat_bank_detail", System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName).ToString) Then
                    lblerr.Text = "Error Found.Please refer to error file at " & System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName).ToString & "\Form24Errors"
                    lblerr.ForeColor = Color.Red
                    lblerr.Visible = True
                    LinkLabel8.Enabled = True
                    LinkLabel8.Text = "Remove Errors"
                    PB4.Visible = True
                    PB4.Image = PB4.ErrorImage
                Else

                    lblerr.Text = "XML Files created at " & System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName).ToString & "\XML"
                    lblerr.ForeColor = Color.Green
                    lblerr.Visible = True
                    LinkLabel8.Enabled = False
                    LinkLabel8.Text = "Success"
                    LinkLabel8.ForeColor = Color.Green
                    PB4.Visible = True
                    ' Loads the image for the PB4.Image key from the form's resources, replacing
                    ' any ErrorImage left by an earlier failed run.
                    PB4.Image = CType(New System.ComponentModel.ComponentResourceManager(GetType(MenuPage)).GetObject("PB4.Image"), System.Drawing.Image)

                End If
            End If

        Catch ex As Exception

            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)


        End Try

    End Sub

    ''' <summary>
    ''' Follows the same flow for the Form24_Annexure_A sheet with sixteen column rules, reporting
    ''' through LinkLabel3 and PB5.
    ''' </summary>
    Private Sub lnkAnnxA_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAnnxA.LinkClicked
        Try


            fso1 = New Scripting.FileSystemObject
            If Not UCase(Path.GetFileName(OpenFileDialog1.FileName)) = "RETURNFORM24.XLS" And Not UCase(Path.GetFileName(OpenFileDialog1.FileName)) = "RETURNFORM24.XLSX" Then
                MsgBox("Sorry, Incorrect file selected", MsgBoxStyle.Critical, "File not correct")
                Exit Sub
            End If
            If Not fso1.FolderExists(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\Form24Errors") Then
                fso1.CreateFolder(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\Form24Errors")
            End If
            If Not fso1.FolderExists(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\XML") Then
                fso1.CreateFolder(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\XML")
            End If
            If Not fso1.FolderExists(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\ZIP") Then
                fso1.CreateFolder(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\ZIP")
            End If
            ' The 16 equals the number of entries each list receives below.
            If Not ChkValidExcelFile(OpenFileDialog1.FileName, "Form24_Annexure_A", 16) Then
                lblerr.ForeColor = Color.Red
                lblerr.Text = "Invalid Excel File.Please download Latest Excel Files from www.returnportal.example"
                lblerr.Visible = True
                Exit Sub
            End If

            dt.Clear()
            dt.Dispose()
            ' The sheet name Form24_Annexure_A is used both in the bracketed query and as the
            ' table name passed to LoadData.
            SQL = "SELECT * FROM [Form24_Annexure_A$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Form24_Annexure_A")
            Dim vColDatatypes As New ArrayList
            Dim vColLengths As New ArrayList
            Dim vErrMsg As New ArrayList
            Dim vColName As New ArrayList
            ' Compared with the VAT sheets, these tags add CommCode and STin, with five Number
            ' columns in a row and a Type tag at the end.
            vColDatatypes.Add("TIN")
            vColDatatypes.Add("AYear")
            vColDatatypes.Add("TPeriod")
            vColDatatypes.Add("Month")
            vColDatatypes.Add("Quarter")
            vColDatatypes.Add("Char")
            vColDatatypes.Add("Date")
            vColDatatypes.Add("CommCode")
            vColDatatypes.Add("Number")
            vColDatatypes.Add("Number")
            vColDatatypes.Add("Number")
            vColDatatypes.Add("Number")
            vColDatatypes.Add("Number")
            vColDatatypes.Add("STin")
            vColDatatypes.Add("Char")
            vColDatatypes.Add("Type")
            ' Lengths follow the same positions: 8 for the commodity code at index 7, and 11 for
            ' the vendor TIN at index 13, the same width as the dealer TIN at index 0.
            vColLengths.Add("11")
            vColLengths.Add("9")
            vColLengths.Add("1")
            vColLengths.Add("2")
            vColLengths.Add("1")
            vColLengths.Add("20")
            vColLengths.Add("10")
            vColLengths.Add("8")
            vColLengths.Add("15")
            vColLengths.Add("18")
            vColLengths.Add("18")
            vColLengths.Add("18")
            vColLengths.Add("18")
            vColLengths.Add("11")
            vColLengths.Add("15")
            ' The final width of 1 fits the single-character values named by the label Type(1/2).
            vColLengths.Add("1")

            vErrMsg.Add("Dealer TIN")
            vErrMsg.Add("Assessment Year")
            vErrMsg.Add("Tax Period")
            vErrMsg.Add("Month")
            vErrMsg.Add("Quarter")
            vErrMsg.Add("Invoice Number")
            vErrMsg.Add("Invoice Date")
            vErrMsg.Add("Commodity Code")
            vErrMsg.Add("Commodity Quantity")
            vErrMsg.Add("Taxable Goods")
            vErrMsg.Add("VAT Charged")
            vErrMsg.Add("SAT Charged")
            vErrMsg.Add("Total Invoice Tax")
            vErrMsg.Add("Vendor Customer TIN")
            vErrMsg.Add("Unit")
            vErrMsg.Add("Type(1/2)")
            ' Column names for the annexure sheets are PascalCase, such as DealerTin and
            ' InvoiceNo, unlike the lower-case names used by the two VAT handlers.
            vColName.Add("DealerTin")
            vColName.Add("AssYear")
            vColName.Add("TaxPeriod")
            vColName.Add("Month")
            vColName.Add("Quarter")
            vColName.Add("InvoiceNo")
            vColName.Add("InvoiceDate")
            vColName.Add("CommCode")
            vColName.Add("CommQty")
            vColName.Add("TaxGood")
            vColName.Add("TaxCharged")
            vColName.Add("SatCharged")
            vColName.Add("TaxInvoice")
            vColName.Add("VendorTin")
            vColName.Add("Unit")
            vColName.Add("Type")

            ' With no rows, only LinkLabel3's text changes. CheckValues is not called and
            ' GridColumnLists is left as it was.
            If dt.Rows.Count = 0 Then
                LinkLabel3.Text = "No Data Found.."
            Else

                ' Form24AnnxA is both the GridColumnLists key and the table key given to
                ' CheckValues, so the two must be changed together.
                GridColumnLists("Form24AnnxA") = {vColDatatypes, vColLengths, vErrMsg, vColName}
                If Not CheckValues(dt, vColDatatypes, vColLengths, vErrMsg, vColName, "Form24AnnxA", System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName).ToString) Then
                    lblerr.Text = "Error Found.Please refer to error file at " & System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName).ToString & "\Form24Errors"
                    lblerr.ForeColor = Color.Red
                    lblerr.Visible = True
                    LinkLabel3.Enabled = True
                    LinkLabel3.Text = "Remove Errors"
                    PB5.Visible = True
                    PB5.Image = PB5.ErrorImage
                Else

                    lblerr.Text = "XML Files created at " & System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName).ToString & "\XML"
                    lblerr.ForeColor = Color.Green
                    lblerr.Visible = True
                    LinkLabel3.Enabled = False
                    LinkLabel3.Text = "Success"
                    LinkLabel3.ForeColor = Color.Green
                    PB5.Visible = True
                    ' Loads the image for the PB5.Image key from the form's resources, replacing
                    ' any ErrorImage left by an earlier failed run.
                    PB5.Image = CType(New System.ComponentModel.ComponentResourceManager(GetType(MenuPage)).GetObject("PB5.Image"), System.Drawing.Image)

                End If
            End If

        Catch ex As Exception

            ' Any exception from the steps above is reduced to this one fixed message.
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)


        End Try


    End Sub

    ''' <summary>
    ''' Follows the same flow for the Form24_Annexure_A1 sheet with twenty column rules, reporting
    ''' through LinkLabel9 and PB6.
    ''' </summary>
    Private Sub lnkAnnxA1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAnnxA1.LinkClicked
        Try


            fso1 = New Scripting.FileSystemObject
            If Not UCase(Path.GetFileName(OpenFileDialog1.FileName)) = "RETURNFORM24.XLS" And Not UCase(Path.GetFileName(OpenFileDialog1.FileName)) = "RETURNFORM24.XLSX" Then
                MsgBox("Sorry, Incorrect file selected", MsgBoxStyle.Critical, "File not correct")
                Exit Sub
            End If
            If Not fso1.FolderExists(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\Form24Errors") Then
                fso1.CreateFolder(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\Form24Errors")
            End If
            If Not fso1.FolderExists(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\XML") Then
                fso1.CreateFolder(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\XML")
            End If
            If Not fso1.FolderExists(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\ZIP") Then
                fso1.CreateFolder(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\ZIP")
            End If
            ' The 20 equals the number of entries each of the four lists receives below.
            If Not ChkValidExcelFile(OpenFileDialog1.FileName, "Form24_Annexure_A1", 20) Then
                lblerr.ForeColor = Color.Red
                lblerr.Text = "Invalid Excel File.Please download Latest Excel Files from www.returnportal.example"
                lblerr.Visible = True
                Exit Sub
            End If

            dt.Clear()
            dt.Dispose()
            ' The bracketed sheet name with $ selects the whole Form24_Annexure_A1 worksheet.
            SQL = "SELECT * FROM [Form24_Annexure_A1$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Form24_Annexure_A1")
            Dim vColDatatypes As New ArrayList
            Dim vColLengths As New ArrayList
            Dim vErrMsg As New ArrayList
            Dim vColName As New ArrayList
            ' The first fifteen tags repeat the Annexure A layout. After them come two Char and
            ' Date pairs for the credit and debit notes, and the Type tag moves to position 19.
            vColDatatypes.Add("TIN")
            vColDatatypes.Add("AYear")
            vColDatatypes.Add("TPeriod")
            vColDatatypes.Add("Month")
            vColDatatypes.Add("Quarter")
            vColDatatypes.Add("Char")
            vColDatatypes.Add("Date")
            vColDatatypes.Add("CommCode")
            vColDatatypes.Add("Number")
            vColDatatypes.Add("Number")
            vColDatatypes.Add("Number")
            vColDatatypes.Add("Number")
            vColDatatypes.Add("Number")
            vColDatatypes.Add("STin")
            vColDatatypes.Add("Char")
            vColDatatypes.Add("Char")
            vColDatatypes.Add("Date")
            vColDatatypes.Add("Char")
            vColDatatypes.Add("Date")
            vColDatatypes.Add("Type")
            vColLengths.Add("11")
            vColLengths.Add("9")
            vColLengths.Add("1")
            vColLengths.Add("2")
            vColLengths.Add("1")
            vColLengths.Add("20")
            vColLengths.Add("10")
            vColLengths.Add("8")
            vColLengths.Add("15")
            vColLengths.Add("18")
            vColLengths.Add("18")
            vColLengths.Add("18")
            vColLengths.Add("18")
            vColLengths.Add("11")
            vColLengths.Add("15")
            vColLengths.Add("20")
            vColLengths.Add("10")
            vColLengths.Add("20")
            vColLengths.Add("10")
            ' The last column is two characters wide, so the longer of the two values in its label
            ' V/NV, namely NV, fits. The matching Type column in Annexure A allowed only one
            ' character.
            vColLengths.Add("2")

            vErrMsg.Add("Dealer TIN")
            vErrMsg.Add("Assessment Year")
            vErrMsg.Add("Tax Period")
            vErrMsg.Add("Month")
            vErrMsg.Add("Quarter")
            vErrMsg.Add("Invoice Number")
            vErrMsg.Add("Invoice Date")
            vErrMsg.Add("Commodity Code")
            vErrMsg.Add("Commodity Quantity")
            vErrMsg.Add("Taxable Goods")
            vErrMsg.Add("VAT Charged")
            vErrMsg.Add("SAT Charged")
            vErrMsg.Add("Total Invoice Tax")
            vErrMsg.Add("Vendor Customer TIN")
            vErrMsg.Add("Unit")
            vErrMsg.Add("Credit Note No")
            vErrMsg.Add("Credit Note Date")
            vErrMsg.Add("Debit Note No")
            vErrMsg.Add("Debit Note Date")
            ' The last label names the expected values V or NV, so error messages for this column
            ' show the accepted choices.
            vErrMsg.Add("Vat Non-Vat(V/NV)")

            ' These names repeat the first fifteen Annexure A names, then add Crno, CrDt, Dbno,
            ' DbDt and vat_nonvat, in the same order as the tags above.
            vColName.Add("DealerTin")
            vColName.Add("AssYear")
            vColName.Add("TaxPeriod")
            vColName.Add("Month")
            vColName.Add("Quarter")
            vColName.Add("InvoiceNo")
            vColName.Add("InvoiceDate")
            vColName.Add("CommCode")
            vColName.Add("CommQty")
            vColName.Add("TaxGood")
            vColName.Add("TaxCharged")
            vColName.Add("SatCharged")
            vColName.Add("TaxInvoice")
            vColName.Add("VendorTin")
            vColName.Add("Unit")
            vColName.Add("Crno")
            vColName.Add("CrDt")
            vColName.Add("Dbno")
            vColName.Add("DbDt")
            vColName.Add("vat_nonvat")
            ' An empty sheet changes only LinkLabel9's text and skips both the GridColumnLists
            ' entry and CheckValues.
            If dt.Rows.Count = 0 Then
                LinkLabel9.Text = "No Data Found.."
            Else

                ' Form24AnnxA1 serves as both the GridColumnLists key and the table key given to
                ' CheckValues.
                GridColumnLists("Form24AnnxA1") = {vColDatatypes, vColLengths, vErrMsg, vColName}
                If Not CheckValues(dt, vColDatatypes, vColLengths, vErrMsg, vColName, "Form24AnnxA1", System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName).ToString) Then
                    lblerr.Text = "Error Found.Please refer to error file at " & System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName).ToString & "\Form24Errors"
                    lblerr.ForeColor = Color.Red
                    lblerr.Visible = True
                    LinkLabel9.Enabled = True
                    LinkLabel9.Text = "Remove Errors"
                    PB6.Visible = True
                    PB6.Image = PB6.ErrorImage
                Else

                    lblerr.Text = "XML Files created at " & System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName).ToString & "\XML"
                    lblerr.ForeColor = Color.Green
                    lblerr.Visible = True
                    LinkLabel9.Enabled = False
                    LinkLabel9.Text = "Success"
                    LinkLabel9.ForeColor = Color.Green
                    PB6.Visible = True
                    ' Loads the image for the PB6.Image key from the form's resources, replacing
                    ' any ErrorImage left by an earlier failed run.
                    PB6.Image = CType(New System.ComponentModel.ComponentResourceManager(GetType(MenuPage)).GetObject("PB6.Image"), System.Drawing.Image)

                End If
            End If

        Catch ex As Exception

            ' As in the other handlers, the same fixed message covers every exception raised
            ' above.
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)


        End Try
    End Sub

End Class
