Imports Ionic.Zip

''' <summary>
''' The "Validate Excel and Create ZIP" tab, run through MenuPage's own handlers on copies of the
''' workbooks under Data/Excel: good/ holds a clean return, bad/ the same return with faults in
''' Main_Form, Form24_Annexure_A, Vat_Bank_Detail and Tax_Detail_Purchase (no marker).
''' </summary>
Public Class ExcelValidationTests
    Implements IDisposable

    ''' <summary>Each sheet's link handler and the XML file it writes.</summary>
    Private Shared ReadOnly SheetLinks As String(,) = {
        {"lnkVatNonVat_LinkClicked", "Form24VatNonVat"}, {"lnkTaxDtlS_LinkClicked", "Form24TaxDetailS"},
        {"TaxDtlP_LinkClicked", "Form24TaxDetailP"}, {"lnkBankDtl_LinkClicked", "Form24BankDetail"},
        {"lnkAnnxA_LinkClicked", "Form24AnnexureA"}, {"lnkAnnxA1_LinkClicked", "Form24AnnexureA1"},
        {"lnkAnnxA2_LinkClicked", "Form24AnnexureA2"}, {"lnkAnnxB_LinkClicked", "Form24AnnexureB"},
        {"lnkAnnxB1_LinkClicked", "Form24AnnexureB1"}, {"LinkLabel2_LinkClicked", "Form24AnnxC"},
        {"LinkLabel16_LinkClicked", "Form24AnnxD"}, {"LinkLabel18_LinkClicked", "Form24AnnxE"},
        {"LinkLabel20_LinkClicked", "Form24AnnxF"}, {"lnkcommAgent_LinkClicked", "Form24CommAgent"}}

    ''' <summary>
    ''' Not created until Pick. Each test gets its own instance and so its own folder, which Dispose
    ''' deletes if it exists.
    ''' </summary>
    Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "rf24-" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' Never shown: the Excel tab's handlers are raised on a form that has not been shown.
    ''' </summary>
    Private ReadOnly Menu As New MenuPage
    Private ReadOnly Boxes As New MessageBoxes

    Public Sub New()
        ' DSXML holds the commodity codes that FuncCommCode checks against. It is read from
        ' CommCode.xml only while empty, so later test instances reuse the loaded tables instead
        ' of reading them again.
        If DSXML.Tables.Count = 0 Then DSXML.ReadXml(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "CommCode.xml"))
    End Sub

    ''' <summary>Copies a fixture workbook into a fresh folder and picks it, as LinkLabel1 does.</summary>
    Private Sub Pick(ByVal Fixture As String, Optional ByVal Name As String = "ReturnForm24.xls")
        ' Does nothing if the folder exists, so a second Pick in one test reuses it. File.Copy
        ' throws if the target name is taken, which is why the second Pick uses the .xlsx name.
        Directory.CreateDirectory(Folder)
        ' The handlers read the workbook from OpenFileDialog1.FileName. The XML, ZIP and
        ' Form24Errors folders are made under DIRName, as Output assumes.
        Menu.OpenFileDialog1.FileName = Path.Combine(Folder, Name)
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data", "Excel", Fixture, "ReturnForm24.xls"), Menu.OpenFileDialog1.FileName)
        DIRName = Folder
    End Sub

    Private Sub Click(ByVal Handler As String)
        ' Nothing is passed as the link, because these handlers do not read it.
        MessageBoxes.Raise(Menu, Handler, New LinkLabelLinkClickedEventArgs(Nothing))
    End Sub

    Private Function Output(ByVal SubFolder As String, ByVal Name As String) As String
        Return Path.Combine(Folder, SubFolder, Name)
    End Function

    Private Sub ValidateAllSheets()
        ' The main form is validated first, then each of the 14 sheets in table order.
        Click("lnkMainform_LinkClicked")
        For k As Integer = 0 To SheetLinks.GetLength(0) - 1
            Click(SheetLinks(k, 0))
        Next
    End Sub

    <Fact>
    Public Sub MainFormGivesXmlAndPasswordZip()
        Pick("good")
        Click("lnkMainform_LinkClicked")

        ' The handler joins the path with a literal backslash, unlike Output's Path.Combine.
        Assert.Equal("XML Files created at " & Folder & "\XML", Menu.lblerr.Text)
        Dim Xml As String = File.ReadAllText(Output("XML", "Form24MainForm.xml"))
        Assert.Contains("<tin>09123456789</tin>", Xml)
        ' The good workbook's net tax is 1400.
        Assert.Contains("<net_tax>1400</net_tax>", Xml)
        Using Zip As ZipFile = ZipFile.Read(Output("ZIP", "Form24MainForm.zip"))
            ' The entry is password-protected, so the ZIP is encrypted and not merely compressed.
            Assert.True(Zip("Form24MainForm.xml").UsesEncryption)
        End Using
        Assert.False(File.Exists(Output("Form24Errors", "Form24MainForm.txt")))
    End Sub

    <Fact>
    Public Sub EveryOtherSheetGivesXmlAndZip()
        Pick("good")
        For k As Integer = 0 To SheetLinks.GetLength(0) - 1
            Click(SheetLinks(k, 0))
            ' The sheet name is put in front of both sides, so a failing sheet names itself in the
            ' assertion message.
            Assert.Equal(SheetLinks(k, 1) & ": XML Files created at " & Folder & "\XML", SheetLinks(k, 1) & ": " & Menu.lblerr.Text)
            Assert.True(File.Exists(Output("XML", SheetLinks(k, 1) & ".xml")), SheetLinks(k, 1))
            Assert.True(File.Exists(Output("ZIP", SheetLinks(k, 1) & ".zip")), SheetLinks(k, 1))
        Next
        Assert.Empty(Boxes.Texts)
        ' Annexure-A1 keeps its dates in dd/mm/yyyy.
        Assert.Contains("<InvoiceDate>05/04/2025</InvoiceDate>", File.ReadAllText(Output("XML", "Form24AnnexureA1.xml")))

        ' The same workbook saved in the newer format, ReturnForm24.xlsx, passes every link's name check.
        Pick("good", "ReturnForm24.xlsx")
        ValidateAllSheets()
        Assert.Empty(Boxes.Texts)
    End Sub

    <Fact>
    Public Sub SheetWithErrorsGivesNumberedErrorFileAndRemoveErrorsLink()
        Pick("bad")
        Click("lnkAnnxA_LinkClicked")

        Assert.Equal("Error Found.Please refer to error file at " & Folder & "\Form24Errors", Menu.lblerr.Text)
        Assert.True(Menu.LinkLabel3.Enabled)
        Assert.Equal("Remove Errors", Menu.LinkLabel3.Text)
        Assert.False(File.Exists(Output("XML", "Form24AnnexureA.xml")))
        Dim Errors As String = File.ReadAllText(Output("Form24Errors", "Form24AnnexureA.txt"))
        Assert.Contains("Errors in Line Number : 3", Errors)
        Assert.DoesNotContain("Line Number : 2", Errors)
        Assert.Contains("Invalid Invoice Date. Day must be between 1 and 31.", Errors)
        Assert.Contains("Invalid Commodity Code.Please refer", Errors)
        Assert.Contains("Seller/Purchase TIN should be different from Dealer TIN", Errors)
        Assert.Contains("Type(1/2) Must be either 1 or 2", Errors)
    End Sub

    <Fact>
    Public Sub RemoveErrorsMarksTheCellsAndWritesXmlOnceCorrected()
        Pick("bad")
        Click("lnkAnnxA_LinkClicked")
        Click("LinkLabel3_LinkClicked")

        Dim Grid As GridData = Application.OpenForms.OfType(Of GridData)().Single()
        Try
            ' Collects every red cell as "row,column".
            Dim Marked = Grid.DataGridView1.Rows.Cast(Of DataGridViewRow)().SelectMany(Function(r) r.Cells.Cast(Of DataGridViewCell)()) _
                .Where(Function(c) c.Style.BackColor = Color.Red).Select(Function(c) c.RowIndex & "," & c.ColumnIndex).ToArray()
            ' In Annexure-A's columns, 6 is InvoiceDate, 7 CommCode, 13 VendorTin and 15 Type.
            ' These match the four errors in the error file.
            Assert.Equal({"1,6", "1,7", "1,13", "1,15"}, Marked)

            Dim Rows As DataTable = CType(Grid.DataGridView1.DataSource, DataTable)
            Rows.Rows(1)(6) = "05/04/2025"
            Rows.Rows(1)(7) = "01010101"
            Rows.Rows(1)(13) = "9876543210"
            Rows.Rows(1)(15) = "2"
            ' Sets the first row's month to 0 for tax period 2, so the check still finds an error
            ' even with the four cells corrected.
            Rows.Rows(0)(3) = "0"
            MessageBoxes.Raise(Grid, "btnCheck_Click")
            Assert.Equal("Error Found.Please refer to error file at " & Folder & "\Form24Errors", Grid.lblMsg.Text)

            ' Month put right again: the first row's period is checked against its own month, not the last run's.
            Rows.Rows(0)(3) = "4"
            ' An invoice number containing '<' must come back unchanged from the written XML.
            Rows.Rows(1)(5) = "INV<12"
            MessageBoxes.Raise(Grid, "btnCheck_Click")

            Assert.Equal("XML Files created at " & Folder & "\XML", Grid.lblMsg.Text)
            Assert.True(File.Exists(Output("ZIP", "Form24AnnexureA.zip")))
            Assert.Contains("<CommCode>01010101</CommCode>", File.ReadAllText(Output("XML", "Form24AnnexureA.xml")))
            Dim Written As New Xml.XmlDocument
            Written.Load(Output("XML", "Form24AnnexureA.xml"))
            Assert.Equal("INV<12", Written.GetElementsByTagName("InvoiceNo")(1).InnerText)
            ' The check clears the shared list of Annexure-A error rows once the sheet passes.
            Assert.Empty(RowErrAnnxA)
        Finally
            ' Closing the grid in Finally keeps a failed assertion from leaving the form open,
            ' where Single() in a later test would find two.
            Grid.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ProceedFillsTheUploadFolderAndMovesToTheNextTab()
        Pick("good")
        ValidateAllSheets()
        Dim Tab As Integer = Menu.TabControl1.SelectedIndex
        MessageBoxes.Raise(Menu, "Button1_Click")

        Assert.Empty(Boxes.Texts)
        Assert.Equal(Folder & "\XML", Menu.txtXml.Text)
        Assert.Equal(Tab + 1, Menu.TabControl1.SelectedIndex)
    End Sub

    <Fact>
    Public Sub ProceedNamesMismatchedHeadersAndMissingAnnexures()
        Pick("good")
        ValidateAllSheets()
        Dim Sale As String = Output("XML", "Form24TaxDetailS.xml")
        ' The sale sheet's TIN now differs from the main form's, so its header no longer matches.
        File.WriteAllText(Sale, File.ReadAllText(Sale).Replace("<DealerTin>09123456789</DealerTin>", "<DealerTin>09111111111</DealerTin>"))
        File.Delete(Output("XML", "Form24AnnexureB.xml"))
        Dim Tab As Integer = Menu.TabControl1.SelectedIndex
        MessageBoxes.Raise(Menu, "Button1_Click")

        ' All the problems come in one message box.
        Dim Message As String = Boxes.Texts.Single()
        Assert.Contains("in Tax Detail-Sale Sheet does not Match with Main Form.", Message)
        ' The purchase sheet was left untouched, so it is not named.
        Assert.DoesNotContain("Tax Detail-Purchase", Message)
        Assert.Contains("Annexure-B is Mandatory to Upload.", Message)
        Assert.Equal(Tab, Menu.TabControl1.SelectedIndex)
        ' With errors, the upload folder stays blank and the tab does not advance.
        Assert.Equal("", Menu.txtXml.Text)
    End Sub

    <Fact>
    Public Sub WorkbookWithoutMarkerOrWithBadMainFormIsRefused()
        Pick("bad")
        Click("lnkBankDtl_LinkClicked")
        ' The bank sheet is refused before any XML is written.
        Assert.StartsWith("Invalid Excel File.", Menu.lblerr.Text)
        Assert.False(File.Exists(Output("XML", "Form24BankDetail.xml")))

        Click("lnkMainform_LinkClicked")
        Assert.Equal("Error Found.Please refer to error file at " & Folder & "\Form24Errors", Menu.lblerr.Text)
        ' The bad main form has tax period 1 with a month or quarter that is not 0.
        Assert.Contains("Month and Quarter must be 0 for Tax Period=1", File.ReadAllText(Output("Form24Errors", "Form24MainForm.txt")))

        ' The purchase sheet's own marker is checked (this workbook's sale sheet has one, its purchase sheet not).
        Click("TaxDtlP_LinkClicked")
        Assert.StartsWith("Invalid Excel File.", Menu.lblerr.Text)
        Assert.False(File.Exists(Output("XML", "Form24TaxDetailP.xml")))

        ' A workbook gone since it was picked gets the handler's message, not an unhandled exception.
        File.Delete(Menu.OpenFileDialog1.FileName)
        Click("lnkAnnxB_LinkClicked")
        Assert.Equal({"An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department"}, Boxes.Texts)
    End Sub

    <Fact>
    Public Sub HeaderRules()
        ' The header checks compare each value with these globals. Each case below therefore sets
        ' the matching global to the value it passes.
        TinGlobal = "09123456789" : YearGlobal = "2025-2026" : PeriodGlobal = "2" : MonthGlobal = "4" : QuarterGlobal = "0"
        Assert.Equal("", FuncTin("09123456789", 11, "Dealer TIN"))
        ' The TIN differs from TinGlobal.
        Assert.Contains("Invalid Dealer TIN", FuncTin("09111111111", 11, "Dealer TIN"))
        ' Nine digits where 11 are needed.
        Assert.Contains("Length of Dealer TIN Must be 11", FuncTin("091234567", 11, "Dealer TIN"))
        Assert.Equal("", FuncYear("2025-2026", 9, "Assessment Year"))
        YearGlobal = "2025/2026"
        Assert.Contains("Must be in the format 2009-2010", FuncYear("2025/2026", 9, "Assessment Year"))
        YearGlobal = "2025-2027"
        ' The two years are not consecutive.
        Assert.Contains("Invalid Assessment Year", FuncYear("2025-2027", 9, "Assessment Year"))
        Assert.Equal("", FuncPeriod("2", 1, "Tax Period"))
        PeriodGlobal = "3"
        ' Tax period 3 with QuarterGlobal still "0".
        Assert.Contains("Quarter must be between 1 and 4 for Tax Period=3", FuncPeriod("3", 1, "Tax Period"))
        PeriodGlobal = "4"
        Assert.Contains("Must be 1,2 or 3", FuncPeriod("4", 1, "Tax Period"))
        Assert.Contains("must be within the range of 1-12 only", FuncMonth("13", 2, "Month"))
        Assert.Contains("Must be in the Range 1-4", FuncQuarter("5", 1, "Quarter"))
        Assert.Contains("must be numeric", FuncMonth("Apr", 2, "Month"))
        Assert.Contains("Must be Numeric.", FuncQuarter("I", 1, "Quarter"))
    End Sub

    <Fact>
    Public Sub DateRules()
        Assert.Equal("", FuncDate("05/04/2025", 10, "Date"))
        ' Dashes are accepted as well as slashes.
        Assert.Equal("", FuncDate("05-04-2025", 10, "Date"))
        Assert.Contains("Must be in dd/mm/yyyy format.", FuncDate("2025/04/05", 10, "Date"))
        Assert.Contains("Month must be between 1 and 12.", FuncDate("05/13/2025", 10, "Date"))
        ' A zero year gives only the year error, with no day message.
        Dim NoYear As String = FuncDate("05/04/0000", 10, "Date")
        Assert.Contains("Year is Wrong.", NoYear)
        Assert.DoesNotContain("Day must be", NoYear)
        Assert.Contains("cannot be Blank", FuncDate("", 10, "Date"))
    End Sub

    <Fact>
    Public Sub TypeCommodityAndSellerRules()
        ' Lower-case "nv" is accepted.
        Assert.Equal("", FuncType("nv", 2, "Vat Non-Vat(V/NV)"))
        Assert.Equal("", FuncType("A", 1, "Type(A/B)"))
        Assert.Contains("Must be either A or B", FuncType("C", 1, "Type(A/B)"))
        Assert.Equal("", FuncCommCode("02010101", 8, "Commodity Code"))
        ' Eight digits, but not a code in DSXML.
        Assert.Contains("Invalid Commodity Code", FuncCommCode("99999999", 8, "Commodity Code"))
        Assert.Contains("Length of Commodity Code Must be 8", FuncCommCode("0201010", 8, "Commodity Code"))
        TinGlobal = "09123456789"
        ' A seller TIN equal to TinGlobal is refused.
        Assert.Contains("should be different from Dealer TIN", FuncSTin("09123456789", 11, "Vendor TIN"))
        Assert.Equal("", FuncSTin("09876543210", 11, "Vendor TIN"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Boxes.Dispose()
        Menu.Dispose()
        If Directory.Exists(Folder) Then Directory.Delete(Folder, True)
    End Sub

End Class
