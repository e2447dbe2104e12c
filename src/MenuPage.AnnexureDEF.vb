' Three handlers each load one annexure sheet (D, E or F) from the workbook chosen in
' OpenFileDialog1 into the shared dt table. Each describes the sheet's columns with four parallel
' lists (type, maximum length, display name and XML tag), stores them in GridColumnLists and
' passes everything to ReturnForm24.Validate.CheckValues. Three more handlers, whose links the
' failed-check branch enables, reload the same sheet and open GridData with the row and column
' errors Validate holds for that annexure. A validation handler has to run before its grid
' handler, because both use the same key string and the grid handler uses the errors that
' validation recorded.
Imports Ionic.Zip
Imports System.IO
Imports System.Data.OleDb

Partial Public Class MenuPage
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validates Annexure D in a fixed order: check the file name, make the output folders, check
    ''' the workbook, load the sheet, build the column description, run CheckValues, then report
    ''' through lblerr, LinkLabel15 and PB11. It uses OpenFileDialog1.FileName as already set and
    ''' does not open the dialog itself.
    ''' </summary>
    Private Sub LinkLabel16_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel16.LinkClicked
        Try

            ' The four lists are rebuilt on each click and reach GridColumnLists only when the
            ' sheet has rows.
            Dim FldLen As ArrayList
            Dim FldType As ArrayList
            Dim FldName As ArrayList
            Dim FldxmlTag As ArrayList


            ' A new FileSystemObject is stored in the shared Validate.fso1, so later Validate
            ' calls use the instance made here. Each click replaces it.
            ReturnForm24.Validate.fso1 = New Scripting.FileSystemObject


            ' UCase makes the name test case-insensitive, and only the file name part is compared,
            ' so the folder does not matter. For example, returnform24.xlsx passes, while
            ' ReturnForm24 (1).xls is rejected before any folder is made.
            If UCase(System.IO.Path.GetFileName(OpenFileDialog1.FileName)) <> "RETURNFORM24.XLS" And UCase(Path.GetFileName(OpenFileDialog1.FileName)) <> "RETURNFORM24.XLSX" Then
                MsgBox("Sorry, Incorrect file selected", MsgBoxStyle.Critical, "File not correct")
                Exit Sub
            End If


            ' Form24Errors, XML and ZIP are created next to the workbook when missing, before the
            ' workbook is checked, so they exist even if the check below fails. CheckValues
            ' receives only the workbook's folder, and the messages below point into these
            ' subfolders.
            If ReturnForm24.Validate.fso1.FolderExists(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\Form24Errors") = False Then
                ReturnForm24.Validate.fso1.CreateFolder(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\Form24Errors")
            End If

            If ReturnForm24.Validate.fso1.FolderExists(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\XML") = False Then
                ReturnForm24.Validate.fso1.CreateFolder(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\XML")
            End If

            If ReturnForm24.Validate.fso1.FolderExists(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\ZIP") = False Then
                ReturnForm24.Validate.fso1.CreateFolder(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\ZIP")
            End If

            ' 19 equals the number of entries each list below gets for this sheet; the E and F
            ' handlers pass 27 and 15, matching their own lists. A failed check returns before dt,
            ' LinkLabel15 or PB11 are touched.
            If ReturnForm24.Validate.ChkValidExcelFile(OpenFileDialog1.FileName, "Form24_Annexure_D", 19) = False Then
                lblerr.ForeColor = System.Drawing.Color.Red
                lblerr.Text = "Invalid Excel File.Please download Latest Excel Files from www.comtaxup.nic.in"
                lblerr.Visible = True
                Exit Sub
            End If

            ' dt is a form-level table shared by all six handlers. It is emptied and disposed,
            ' then replaced by the table LoadData returns for a select of every column of the
            ' sheet.
            dt.Clear()
            dt.Dispose()
            SQL = "SELECT * FROM [Form24_Annexure_D$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Form24_Annexure_D")

            ' The lists are parallel, so entry i of each describes the i-th sheet column, and
            ' adding an entry to one list needs one at the same position in the other three. For
            ' example, index 6 is type EXUPTin, length 11, name Seller TIN and tag S_TIN.
            FldType = New ArrayList()
            FldLen = New ArrayList
            FldName = New ArrayList
            FldxmlTag = New ArrayList()

            FldType.Add("TIN")
            FldType.Add("AYear")
            FldType.Add("TPeriod")
            FldType.Add("Month")
            FldType.Add("Quarter")
            ' The numbers in these trailing comments are zero-based positions: this Char is the
            ' sixth entry, index 5, the Date marked 10 is the eleventh, and the Char marked 13 is
            ' Commodity Unit.
            FldType.Add("Char") '5
            FldType.Add("EXUPTin")
            FldType.Add("Char")
            FldType.Add("Char")
            FldType.Add("Char")
            FldType.Add("Date") '10
            FldType.Add("Char")
            FldType.Add("Number")
            FldType.Add("Char") '13
            FldType.Add("Number")
            FldType.Add("Char")
            FldType.Add("Char")
            FldType.Add("Date")
            FldType.Add("Date")

            ' Maximum lengths are held as strings in the same order as FldType. For example,
            ' Commodity Name at index 11 allows 1000 characters and Commodity Quantity at index 12
            ' allows 18.
            FldLen.Add("11")
            FldLen.Add("9")
            FldLen.Add("1")
            FldLen.Add("2")
            FldLen.Add("1") 'Quarter 
            FldLen.Add("50")
            FldLen.Add("11")
            FldLen.Add("100")
            FldLen.Add("20")
            FldLen.Add("20")
            FldLen.Add("10")
            FldLen.Add("1000")
            FldLen.Add("18")
            FldLen.Add("20")
            FldLen.Add("18")
            FldLen.Add("100")
            FldLen.Add("20")
            FldLen.Add("10")
            FldLen.Add("10")


            FldName.Add("Dealer TIN")
            FldName.Add("Assessment Year")
            FldName.Add("Tax Period")
            FldName.Add("Month")
            FldName.Add("Quarter")
            FldName.Add("Seller Name")
            FldName.Add("Seller TIN")
            FldName.Add("Seller Address")
            FldName.Add("Seller State")
            FldName.Add("Invoice Number")
            FldName.Add("Invoice Date")
            FldName.Add("Commodity Name")
            FldName.Add("Commodity Quantity")
            FldName.Add("Commodity Unit")
            FldName.Add("Value of Goods")
            FldName.Add("Goods Dispatched Via")
            FldName.Add("Postal Receipt Number")
            FldName.Add("Postal Receipt Date")
            FldName.Add("Date of goods Received")

            ' XML tag names follow the same column order, and several differ from the display
            ' names, such as Value of Goods written as Value_Goods.
            FldxmlTag.Add("DealerTin")
            FldxmlTag.Add("AssYear")
            FldxmlTag.Add("TaxPeriod")
            FldxmlTag.Add("Month")
            FldxmlTag.Add("Quarter")
            FldxmlTag.Add("S_Name")
            FldxmlTag.Add("S_TIN")
            FldxmlTag.Add("S_Address")
            FldxmlTag.Add("S_State")
            FldxmlTag.Add("InvoiceNo")
            FldxmlTag.Add("InvoiceDate")
            FldxmlTag.Add("Commodity")
            FldxmlTag.Add("CommQty")
            FldxmlTag.Add("Unit")
            FldxmlTag.Add("Value_Goods")
            FldxmlTag.Add("Goods_DispatchedVia")
            FldxmlTag.Add("Postal_RcptNo")
            FldxmlTag.Add("Postal_RcptDate")
            FldxmlTag.Add("Date_GoodsRcvd")

            ' An empty sheet is detected only after the lists are built. The handler then labels
            ' LinkLabel15 No Data Found.. and returns before GridColumnLists or CheckValues are
            ' touched, leaving lblerr and PB11 as they were.
            If dt.Rows.Count = 0 Then
                LinkLabel15.Text = "No Data Found.."
                Exit Sub

            End If

            ' The lists are stored under Form24AnnxD before validation. This is the same key
            ' passed to CheckValues here and to GridData.LoadDatagrid by the LinkLabel15 handler.
            GridColumnLists("Form24AnnxD") = {FldType, FldLen, FldName, FldxmlTag}
            ' CheckValues gets dt, the four lists, the key and the workbook's folder. False takes
            ' the error branch and True the success branch, and each branch's message names
            ' Form24Errors or XML under that folder.
            If ReturnForm24.Validate.CheckValues(dt, FldType, FldLen, FldName, FldxmlTag, "Form24AnnxD", System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName).ToString) = False Then
                lblerr.Text = "Error Found.Please refer to error file at " & System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName).ToString & "\" & "Form24Errors"
                lblerr.ForeColor = System.Drawing.Color.Red
                lblerr.Visible = True
                ' Enabling LinkLabel15 as Remove Errors makes the grid view reachable; its handler
                ' below passes the errors Validate recorded for Annexure D.
                LinkLabel15.Enabled = True
                LinkLabel15.Text = "Remove Errors"
                PB11.Visible = True
                PB11.Image = PB11.ErrorImage
            Else
                lblerr.Text = "XML Files created at " & System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName).ToString & "\" & "XML"
                lblerr.ForeColor = System.Drawing.Color.Green
                lblerr.Visible = True
                LinkLabel15.Enabled = False
                LinkLabel15.Text = "Success"
                LinkLabel15.ForeColor = System.Drawing.Color.Green
                PB11.Visible = True
                ' The success image is reloaded from the form's resources by the name PB11.Image,
                ' because the error branch of an earlier click may have set ErrorImage.
                PB11.Image = CType(New System.ComponentModel.ComponentResourceManager(GetType(MenuPage)).GetObject("PB11.Image"), System.Drawing.Image)
            End If


        Catch ex As Exception
            ' Any exception raised above, whether from folders, file checks, loading or
            ' validation, ends in this one message. ex is not shown, and the controls keep
            ' whatever state they had reached before the failure.
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)


        End Try

    End Sub


    ''' <summary>
    ''' Follows the same sequence as the Annexure D handler, for sheet Form24_Annexure_E with 27
    ''' columns and key Form24AnnxE, and reports through LinkLabel17 and PB12.
    ''' </summary>
    Private Sub LinkLabel18_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel18.LinkClicked
        Try

            Dim FldLen As ArrayList
            Dim FldType As ArrayList
            Dim FldName As ArrayList
            Dim FldxmlTag As ArrayList


            ReturnForm24.Validate.fso1 = New Scripting.FileSystemObject


            If UCase(System.IO.Path.GetFileName(OpenFileDialog1.FileName)) <> "RETURNFORM24.XLS" And UCase(Path.GetFileName(OpenFileDialog1.FileName)) <> "RETURNFORM24.XLSX" Then
                MsgBox("Sorry, Incorrect file selected", MsgBoxStyle.Critical, "File not correct")
                Exit Sub
            End If


            If ReturnForm24.Validate.fso1.FolderExists(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\Form24Errors") = False Then
                ReturnForm24.Validate.fso1.CreateFolder(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\Form24Errors")
            End If

            If ReturnForm24.Validate.fso1.FolderExists(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\XML") = False Then
                ReturnForm24.Validate.fso1.CreateFolder(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\XML")
            End If

            If ReturnForm24.Validate.fso1.FolderExists(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\ZIP") = False Then
                ReturnForm24.Validate.fso1.CreateFolder(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\ZIP")
            End If

            ' 27 matches the number of entries each list below receives.
            If ReturnForm24.Validate.ChkValidExcelFile(OpenFileDialog1.FileName, "Form24_Annexure_E", 27) = False Then
                lblerr.ForeColor = System.Drawing.Color.Red
                lblerr.Text = "Invalid Excel File.Please download Latest Excel Files from www.comtaxup.nic.in"
                lblerr.Visible = True
                Exit Sub
            End If

            dt.Clear()
            dt.Dispose()
            SQL = "SELECT * FROM [Form24_Annexure_E$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Form24_Annexure_E")

            ' These 27 parallel entries add purchase order, export order, means of export and
            ' proof of export columns to the seller and invoice columns Annexure D also has. Index
            ' 20 is the 100-character Char column Means of Export with tag Name_MeansOfExport.
            FldType = New ArrayList()
            FldLen = New ArrayList
            FldName = New ArrayList
            FldxmlTag = New ArrayList

            FldType.Add("TIN")
            FldType.Add("AYear")
            FldType.Add("TPeriod")
            FldType.Add("Month")
            FldType.Add("Quarter")
            FldType.Add("Char") '5
            FldType.Add("EXUPTin")
            FldType.Add("Char")
            FldType.Add("Char")
            FldType.Add("Char")
            ' Purchase order number and date take indices 9 and 10 here, so Invoice Number becomes
            ' a Char at index 11 (length 20) and Invoice Date a Date at index 12 (length 10).
            FldType.Add("Date") '10
            FldType.Add("Char")
            FldType.Add("Date")
            FldType.Add("Char")
            FldType.Add("Number")
            FldType.Add("Char")
            FldType.Add("Number")
            FldType.Add("Char")
            FldType.Add("Date")
            FldType.Add("Char")
            FldType.Add("Char")
            FldType.Add("Char")
            FldType.Add("Date")
            FldType.Add("Char")
            FldType.Add("Number")
            FldType.Add("Char")
            FldType.Add("Number")

            FldLen.Add("11")
            FldLen.Add("9")
            FldLen.Add("1")
            FldLen.Add("2")
            FldLen.Add("1") 'Quarter 
            FldLen.Add("50")
            FldLen.Add("11")
            FldLen.Add("100")
            FldLen.Add("20")
            FldLen.Add("20")
            FldLen.Add("10")
            FldLen.Add("20")
            FldLen.Add("10")
            FldLen.Add("1000")
            ' Commodity Quantity and Value of Goods allow 15 characters here, where Annexure D
            ' allows 18. The last column, Total Value of Goods, allows 18.
            FldLen.Add("15")
            FldLen.Add("20")
            FldLen.Add("15")
            FldLen.Add("20")
            FldLen.Add("10")
            FldLen.Add("100")
            FldLen.Add("100") 'MeansofExport
            FldLen.Add("20")
            FldLen.Add("10")
            FldLen.Add("1000")
            FldLen.Add("15")
            FldLen.Add("20")
            FldLen.Add("18")


            FldName.Add("Dealer TIN")
            FldName.Add("Assessment Year")
            FldName.Add("Tax Period")
            FldName.Add("Month")
            FldName.Add("Quarter")
            FldName.Add("Seller Name")
            FldName.Add("Seller TIN")
            FldName.Add("Seller Address")
            FldName.Add("Seller State")
            FldName.Add("Purchase Order Number")
            FldName.Add("Purchase Order Date")
            FldName.Add("Invoice Number")
            FldName.Add("Invoice Date")
            FldName.Add("Commodity Name")
            FldName.Add("Commodity Quantity")
            FldName.Add("Unit")
            FldName.Add("Value of Goods")
            FldName.Add("Export order Number")
            FldName.Add("Export order Date")
            FldName.Add("Export Station")
            FldName.Add("Means of Export")
            FldName.Add("Proof-Export Number")
            FldName.Add("Proof-Export Number Date")
            FldName.Add("Exported Commodity Name")
            FldName.Add("Exported Commodity Quantity")
            FldName.Add("Exported Commodity Unit")
            FldName.Add("Total Value of Goods")

            FldxmlTag.Add("DealerTin")
            FldxmlTag.Add("AssYear")
            FldxmlTag.Add("TaxPeriod")
            FldxmlTag.Add("Month")
            FldxmlTag.Add("Quarter")
            FldxmlTag.Add("S_Name")
            FldxmlTag.Add("S_TIN")
            FldxmlTag.Add("S_Address")
            FldxmlTag.Add("S_State")
            FldxmlTag.Add("PurchaseOrderNo")
            FldxmlTag.Add("PurchaseOrderDate")
            FldxmlTag.Add("InvoiceNo")
            FldxmlTag.Add("InvoiceDate")
            FldxmlTag.Add("Commodity")
            FldxmlTag.Add("CommQty")
            FldxmlTag.Add("Unit")
            FldxmlTag.Add("CommValue")
            FldxmlTag.Add("ExportOrderNo")
            FldxmlTag.Add("ExportOrderDate")
            FldxmlTag.Add("ExportStation")
            FldxmlTag.Add("Name_MeansOfExport")
            FldxmlTag.Add("Proof_ExportNo")
            FldxmlTag.Add("Proof_ExportDate")
            FldxmlTag.Add("ExportedCommodity")
            FldxmlTag.Add("ExpCommQuantity")
            FldxmlTag.Add("ExpUnit")
            FldxmlTag.Add("TotalValue_GoodsExported")

            ' As in Annexure D, an empty sheet only relabels LinkLabel17 and returns, leaving
            ' lblerr and PB12 unchanged.
            If dt.Rows.Count = 0 Then
                LinkLabel17.Text = "No Data Found.."
                Exit Sub

            End If

            ' The key Form24AnnxE ties this entry to the CheckValues call below and to the
            ' LinkLabel17 grid handler.
            GridColumnLists("Form24AnnxE") = {FldType, FldLen, FldName, FldxmlTag}
            If ReturnForm24.Validate.CheckValues(dt, FldType, FldLen, FldName, FldxmlTag, "Form24AnnxE", System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName).ToString) = False Then
                lblerr.Text = "Error Found.Please refer to error file at " & System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName).ToString & "\" & "Form24Errors"
                lblerr.ForeColor = System.Drawing.Color.Red
                lblerr.Visible = True
                LinkLabel17.Enabled = True
                LinkLabel17.Text = "Remove Errors"
                PB12.Visible = True
                PB12.Image = PB12.ErrorImage
            Else
                lblerr.Text = "XML Files created at " & System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName).ToString & "\" & "XML"
                lblerr.ForeColor = System.Drawing.Color.Green
                lblerr.Visible = True
                LinkLabel17.Enabled = False
                LinkLabel17.Text = "Success"
                LinkLabel17.ForeColor = System.Drawing.Color.Green
                PB12.Visible = True
                ' The image is reloaded by resource name PB12.Image, because an earlier failed run
                ' may have left ErrorImage in place.
                PB12.Image = CType(New System.ComponentModel.ComponentResourceManager(GetType(MenuPage)).GetObject("PB12.Image"), System.Drawing.Image)
            End If


        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)


        End Try

    End Sub

    ''' <summary>
    ''' Follows the same sequence for sheet Form24_Annexure_F with 15 columns and key Form24AnnxF,
    ''' and reports through LinkLabel19 and PB13.
    ''' </summary>
    Private Sub LinkLabel20_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel20.LinkClicked
        Try

            Dim FldLen As ArrayList
            Dim FldType As ArrayList
            Dim FldName As ArrayList
            Dim FldxmlTag As ArrayList


            ReturnForm24.Validate.fso1 = New Scripting.FileSystemObject


            If UCase(System.IO.Path.GetFileName(OpenFileDialog1.FileName)) <> "RETURNFORM24.XLS" And UCase(Path.GetFileName(OpenFileDialog1.FileName)) <> "RETURNFORM24.XLSX" Then
                MsgBox("Sorry, Incorrect file selected", MsgBoxStyle.Critical, "File not correct")
                Exit Sub
            End If


            If ReturnForm24.Validate.fso1.FolderExists(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\Form24Errors") = False Then
                ReturnForm24.Validate.fso1.CreateFolder(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\Form24Errors")
            End If

            If ReturnForm24.Validate.fso1.FolderExists(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\XML") = False Then
                ReturnForm24.Validate.fso1.CreateFolder(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\XML")
            End If

            If ReturnForm24.Validate.fso1.FolderExists(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\ZIP") = False Then
                ReturnForm24.Validate.fso1.CreateFolder(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\ZIP")
            End If

            If ReturnForm24.Validate.ChkValidExcelFile(OpenFileDialog1.FileName, "Form24_Annexure_F", 15) = False Then
                lblerr.ForeColor = System.Drawing.Color.Red
                lblerr.Text = "Invalid Excel File.Please download Latest Excel Files from www.comtaxup.nic.in"
                lblerr.Visible = True
                Exit Sub
            End If

            dt.Clear()
            dt.Dispose()
            SQL = "SELECT * FROM [Form24_Annexure_F$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Form24_Annexure_F")

            FldType = New ArrayList()
            FldLen = New ArrayList
            FldName = New ArrayList
            FldxmlTag = New ArrayList

            FldType.Add("TIN")
            FldType.Add("AYear")
            FldType.Add("TPeriod")
            FldType.Add("Month")
            FldType.Add("Quarter")
            FldType.Add("Char") '5
            FldType.Add("EXUPTin")
            FldType.Add("Char")
            FldType.Add("Char")
            FldType.Add("Char")
            FldType.Add("Date") '10
            FldType.Add("Char")
            FldType.Add("Date")
            ' Index 13 uses the type string Commodity, where the Commodity Name columns of
            ' Annexures D and E use Char.
            FldType.Add("Commodity")
            FldType.Add("Number")


            ' Annexure F has no quantity or unit columns, so Value of Goods follows the commodity
            ' name directly at index 14, with length 15.
            FldLen.Add("11")
            FldLen.Add("9")
            FldLen.Add("1")
            FldLen.Add("2")
            FldLen.Add("1") 'Quarter 
            FldLen.Add("50")
            FldLen.Add("11")
            FldLen.Add("100")
            FldLen.Add("20")
            FldLen.Add("20")
            FldLen.Add("10")
            FldLen.Add("20")
            FldLen.Add("10")
            FldLen.Add("1000")
            FldLen.Add("15")

            FldName.Add("Dealer TIN")
            FldName.Add("Assessment Year")
            FldName.Add("Tax Period")
            FldName.Add("Month")
            FldName.Add("Quarter")
            FldName.Add("Seller Name")
            FldName.Add("Seller TIN")
            FldName.Add("Seller Address")
            FldName.Add("Seller State")
            FldName.Add("Purchase Order Number")
            FldName.Add("Purchase Order Date")
            FldName.Add("Invoice Number")
            FldName.Add("Invoice Date")
            FldName.Add("Commodity Name")
            FldName.Add("Value of Goods")


            FldxmlTag.Add("DealerTin")
            FldxmlTag.Add("AssYear")
            FldxmlTag.Add("TaxPeriod")
            FldxmlTag.Add("Month")
            FldxmlTag.Add("Quarter")
            FldxmlTag.Add("S_Name")
            FldxmlTag.Add("S_TIN")
            FldxmlTag.Add("S_Address")
            FldxmlTag.Add("S_State")
            FldxmlTag.Add("PurchaseOrderNo")
            FldxmlTag.Add("PurchaseOrderDate")
            FldxmlTag.Add("InvoiceNo")
            FldxmlTag.Add("InvoiceDate")
            FldxmlTag.Add("Commodity")
            FldxmlTag.Add("Value_Goods")


            ' An empty sheet only relabels LinkLabel19 and returns before GridColumnLists or
            ' CheckValues are used.
            If dt.Rows.Count = 0 Then
                LinkLabel19.Text = "No Data Found.."
                Exit Sub

            End If

            ' Form24AnnxF is the key shared with the CheckValues call and with the LinkLabel19
            ' grid handler.
            GridColumnLists("Form24AnnxF") = {FldType, FldLen, FldName, FldxmlTag}
            If ReturnForm24.Validate.CheckValues(dt, FldType, FldLen, FldName, FldxmlTag, "Form24AnnxF", System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName).ToString) = False Then
                lblerr.Text = "Error Found.Please refer to error file at " & System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName).ToString & "\" & "Form24Errors"
                lblerr.ForeColor = System.Drawing.Color.Red
                lblerr.Visible = True
                LinkLabel19.Enabled = True
                LinkLabel19.Text = "Remove Errors"
                PB13.Visible = True
                PB13.Image = PB13.ErrorImage
            Else
                lblerr.Text = "XML Files created at " & System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName).ToString & "\" & "XML"
                lblerr.ForeColor = System.Drawing.Color.Green
                lblerr.Visible = True
                LinkLabel19.Enabled = False
                LinkLabel19.Text = "Success"
                LinkLabel19.ForeColor = System.Drawing.Color.Green
                PB13.Visible = True
                PB13.Image = CType(New System.ComponentModel.ComponentResourceManager(GetType(MenuPage)).GetObject("PB13.Image"), System.Drawing.Image)
            End If


        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)


        End Try

    End Sub

    ''' <summary>
    ''' Opens the grid view for Annexure D. The sheet is read again from OpenFileDialog1.FileName,
    ''' so the rows shown reflect the file as it is now, while the row and column errors passed are
    ''' those Validate recorded in the last CheckValues run. LoadData is given the table name Data
    ''' here, not the sheet name.
    ''' </summary>
    Private Sub LinkLabel15_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel15.LinkClicked
        Try

            dt.Clear()
            dt.Dispose()
            SQL = "SELECT * FROM [Form24_Annexure_D$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Data")

            ' The link is hidden once clicked. The validation handler changes its Enabled, Text
            ' and ForeColor but never Visible, so no code here shows it again.
            LinkLabel15.Visible = False
            GridData.Show()
            ' Form24AnnxD must match the key under which the validation handler stored the lists
            ' and ran CheckValues.
            GridData.LoadDatagrid(dt, "Form24AnnxD", ReturnForm24.Validate.RowErrAnnxD, ReturnForm24.Validate.ColErrAnnxD)


        Catch ex As Exception
            ' Any failure while reloading or opening the grid shows the same generic message, and
            ' ex is not reported.
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)


        End Try

    End Sub

    ''' <summary>
    ''' Opens the grid view for Annexure E the same way, with key Form24AnnxE and Validate's
    ''' RowErrAnnxE and ColErrAnnxE.
    ''' </summary>
    Private Sub LinkLabel17_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel17.LinkClicked
        Try

            dt.Clear()
            dt.Dispose()
            SQL = "SELECT * FROM [Form24_Annexure_E$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Data")

            ' Once hidden, LinkLabel17 is not made visible again by any code here.
            LinkLabel17.Visible = False
            GridData.Show()
            GridData.LoadDatagrid(dt, "Form24AnnxE", ReturnForm24.Validate.RowErrAnnxE, ReturnForm24.Validate.ColErrAnnxE)


        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)


        End Try

    End Sub

    ''' <summary>
    ''' Opens the grid view for Annexure F the same way, with key Form24AnnxF and Validate's
    ''' RowErrAnnxF and ColErrAnnxF.
    ''' </summary>
    Private Sub LinkLabel19_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel19.LinkClicked
        Try

            dt.Clear()
            dt.Dispose()
            SQL = "SELECT * FROM [Form24_Annexure_F$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Data")

            LinkLabel19.Visible = False
            GridData.Show()
            ' The error lists passed here come from the last Annexure F validation, while dt was
            ' just reread from the workbook.
            GridData.LoadDatagrid(dt, "Form24AnnxF", ReturnForm24.Validate.RowErrAnnxF, ReturnForm24.Validate.ColErrAnnxF)


        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)


        End Try

    End Sub


End Class
