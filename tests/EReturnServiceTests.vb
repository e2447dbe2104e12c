Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Text
Imports System.Xml
Imports iTextSharp.text.pdf
Imports ReturnForm24.FileUpload

''' <summary>
''' The upload, zero-return, signature, receipt and report tabs through MenuPage's own handlers
''' against the e-return stand-in (Reports writing the PDFs from the DataSets it returns), then
''' the program's own error paths on those tabs. The dealers, FCs and CSC receipt are those of
''' stubs/EReturnServer/EReturnData.xml; each test takes a tax period its dealer has not filed yet.
''' </summary>
Public Class EReturnServiceTests
    Implements IClassFixture(Of EReturnServerFixture), IDisposable

    ''' <summary>
    ''' Dealer files the uploads and the signed zero return, Dealer2 the plain zero return and the
    ''' FC work, and CscDealer is reached only through its fixed CSC receipt. Each filing uses up a
    ''' month for its dealer, so FreeMonth moves further back on each run against the same running
    ''' service.
    ''' </summary>
    Private Const Dealer As String = "09123456789", DealerPwd As String = "Dealer@123", DealerPan As String = "ABCPS1234K"
    Private Const Dealer2 As String = "09234567892", Dealer2Pwd As String = "Gupta@456", Dealer2Pan As String = "AAGPG5678L"
    Private Const CscDealer As String = "09345678903", CscReceipt As String = "20250401000101"
    ''' <summary>
    ''' Key is the salt sent with every hashed password. Proof must be given this same key as the
    ''' call it goes with, as FcReceipt does.
    ''' </summary>
    Private Const Fc As String = "FC0101", FcPwd As String = "Fc@0101", Key As String = "482913"
    ''' <summary>
    ''' MainForm gives its values in this exact order. FormXml pairs names and values by position,
    ''' so adding a tag here without a value there throws IndexOutOfRangeException.
    ''' </summary>
    Private Const MainTags As String = "tin,assessment_year,tax_period,month1,quarter,comp_scheme_install,tds_amount,tot_tax_on_purchase,tot_tax_on_sale,itc_fwd_prev_taxperiod,P_OwnAc,P_CommAc,itc_OpenStock,itc_CGoods,itc_Reversed,itc_Admissible,itc_adjustment,itc_adjustment_CST,itc_fwd_next_taxperiod,totaltax,itcadjustment,net_tax"

    ''' <summary>
    ''' Direct calls to the service set up and check state on the same service that the MenuPage
    ''' handlers use.
    ''' </summary>
    Private ReadOnly Service As New UploadXmlFile
    ''' <summary>
    ''' Two seconds are taken off so that a report written within the same second as construction
    ''' still counts. ReportText ignores older Report-*.pdf files on the desktop.
    ''' </summary>
    Private ReadOnly Started As Date = Date.Now.AddSeconds(-2)
    Private ReadOnly Folders As New List(Of String)

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Deletes each folder made by XmlFolder, with its contents, including files a test has
        ' already removed from it.
        Folders.ForEach(Sub(f) Directory.Delete(f, True))
    End Sub

#Region "Helpers"

    ''' <summary>What the program sends to prove a password: UCase(MD5(LCase(MD5(A &amp; B)) &amp; key)).</summary>
    Private Shared Function Proof(ByVal A As String, ByVal B As String, ByVal Salt As String) As String
        ' Hashes the bytes in Encoding.Default. BitConverter gives "AB-CD-…", so the dashes are
        ' removed, leaving upper-case hex.
        Dim Hex As Func(Of String, String) = Function(s) BitConverter.ToString(MD5.Create().ComputeHash(Encoding.Default.GetBytes(s))).Replace("-", "")
        ' The inner hash of A & B is lower-cased and the salt is appended before the outer hash,
        ' which is upper-cased. For example, Proof(FcPwd, Fc, Key) hashes "Fc@0101FC0101",
        ' lower-cases the result, appends "482913" and hashes again.
        Return UCase(Hex(LCase(Hex(A & B)) & Salt))
    End Function

    ''' <summary>A month ({year, month}) on which the dealer has no return yet.</summary>
    Private Function FreeMonth(ByVal Tin As String) As String()
        ' Walks the years from 2025-2026 back to 2000-2001 and, within each, months 1 to 12. It
        ' takes the first month with tax period 2 and quarter 0 that the service answers "~False".
        ' A filed month answers receipt & "~True", as the upload test checks.
        For Y As Integer = 2025 To 2000 Step -1
            For M As Integer = 1 To 12
                If Service.IsExistingReturn(Tin, "2", Y & "-" & (Y + 1), CStr(M), "0", "Form24") = "~False" Then Return {Y & "-" & (Y + 1), CStr(M)}
            Next
        Next
        ' Reached only when all 312 months are filed for this TIN.
        Throw New InvalidOperationException("No free month left for " & Tin)
    End Function

    ''' <summary>A form's XML as Validate writes it: the root tag, then one Record per row with one element per column.</summary>
    Private Shared Function FormXml(ByVal Root As String, ByVal Tags As String, ByVal ParamArray Rows As String()) As String
        ' The declaration uses single quotes, and every line ends in CRLF.
        Dim Xml As New StringBuilder("<?xml version='1.0'?>" & vbCrLf & "<" & Root & ">" & vbCrLf)
        For Each Row As String In Rows
            Xml.Append("<Record>" & vbCrLf)
            ' Values are split on commas and written unescaped, so a value must hold no comma, '<'
            ' or '&'. A row with more values than tags has the extra ones ignored.
            Dim Names As String() = Tags.Split(","c), Values As String() = Row.Split(","c)
            For i As Integer = 0 To Names.Length - 1
                Xml.Append("<" & Names(i) & ">" & Values(i) & "</" & Names(i) & ">" & vbCrLf)
            Next
            Xml.Append("</Record>" & vbCrLf)
        Next
        Return Xml.Append("</" & Root & ">" & vbCrLf).ToString()
    End Function

    Private Shared Function Doc(ByVal Xml As String) As XmlDocument
        Dim D As New XmlDocument
        D.LoadXml(Xml)
        Return D
    End Function

    ''' <summary>The main form of a monthly return: net tax 700 (tax 1200 less ITC 500), ITC 300 brought and 200 carried forward.</summary>
    Private Shared Function MainForm(ByVal Tin As String, ByVal Period As String()) As String
        ' Against MainTags: tax period 2 (monthly), quarter 0, purchase tax 400, sale tax 1200,
        ' 300 brought forward and 400 admissible. Of that ITC, 500 is adjusted and 200 carried, so
        ' totaltax 1200 less itcadjustment 500 gives net_tax 700.
        Return FormXml("return_main", MainTags, Tin & "," & Period(0) & ",2," & Period(1) & ",0,0,0,400,1200,300,5000,0,0,0,0,400,500,0,200,1200,500,700")
    End Function

    ''' <summary>The main form of a zero details return, as Button2 builds it.</summary>
    Private Shared Function ZeroForm(ByVal Tin As String, ByVal Period As String(), ByVal Brought As String, ByVal Carried As String) As XmlDocument
        ' Built without the form, so that ZeroReturnReceiptNo can be called directly. net_tax is
        ' fixed at "0.00", and only the brought and carried ITC vary.
        Return Doc(FormXml("return_main", "tin,assessment_year,tax_period,month1,quarter,itc_fwd_prev_taxperiod,itc_fwd_next_taxperiod,net_tax", Tin & "," & Period(0) & ",2," & Period(1) & ",0," & Brought & "," & Carried & ",0.00"))
    End Function

    ''' <summary>
    ''' The XML folder the Excel links write for a monthly return: main form (net tax 700), bank
    ''' details (Deposited), two Annexure-A rows and one commission-agent row.
    ''' </summary>
    Private Function XmlFolder(ByVal Tin As String, ByVal Period As String(), ByVal Deposited As String) As String
        ' The name is unique per call, so tests never share a folder. Registering it in Folders
        ' lets Dispose delete it.
        Dim Folder As String = Path.Combine(Path.GetTempPath(), "ereturn-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Folder)
        Folders.Add(Folder)
        ' The five columns that every form starts with (TIN, year, tax period 2, month, quarter
        ' 0), with a trailing comma so that each row's own values follow.
        Dim Head As String = Tin & "," & Period(0) & ",2," & Period(1) & ",0,"
        File.WriteAllText(Path.Combine(Folder, "Form24MainForm.xml"), MainForm(Tin, Period))
        ' The upload handler compares tax_amount with net tax 700. With 500 the user is shown the
        ' "more than the tax deposited" message, as the first upload asserts.
        File.WriteAllText(Path.Combine(Folder, "Form24BankDetail.xml"), FormXml("vat_bank_detail", "tin,assessment_year,tax_period,month1,quarter,bank_code,branch_name,district,TC_ch_no,issue_date,tax_amount,Type",
            Head & "1001,Hazratganj,Lucknow,CH7781,05/05/2025," & Deposited & ",A"))
        ' Both rows carry a vendor TIN that differs from every dealer TIN used here.
        File.WriteAllText(Path.Combine(Folder, "Form24AnnexureA.xml"), FormXml("Form24AnnxA", "DealerTin,AssYear,TaxPeriod,Month,Quarter,InvoiceNo,InvoiceDate,CommCode,CommQty,TaxGood,TaxCharged,SatCharged,TaxInvoice,VendorTin,Unit,Type",
            Head & "INV-11,03/05/2025,10010001,20,2000,100,0,2100,09111111111,KG,A", Head & "INV-12,09/05/2025,10010002,5,4000,200,0,4200,09111111111,KG,A"))
        File.WriteAllText(Path.Combine(Folder, "Form24CommAgent.xml"), FormXml("Form24CommAgent", "DealerTin,AssYear,TaxPeriod,Month,Quarter,certno,Date,VGoods,Amount,Type",
            Head & "CA-7,12/05/2025,8000,400,S"))
        Return Folder
    End Function

    ''' <summary>MenuPage for the user type, shown (the handlers ask which group boxes are visible) on the named tab.</summary>
    Private Shared Function Open(ByVal UserType As String, ByVal Boxes As MessageBoxes, ByVal Page As String) As MenuPage
        Dim Menu As New MenuPage
        Menu.SetUserType(UserType)
        ' The form must be shown first: the handlers look at which group boxes are visible, and
        ' these are hidden on a form that was never shown.
        Menu.Show()
        ' Pages are found by their name key, for example "TabPage2".
        Menu.TabControl1.SelectedTab = Menu.TabControl1.TabPages(Page)
        ' Lets the load and tab-change events run before any handler is raised.
        Application.DoEvents()
        Boxes.Texts.Clear() ' MenuPage_Load's message: the test host has no CommCode.xml
        Return Menu
    End Function

    Private Shared Function MonthIndex(ByVal Month As String) As Integer
        ' The month lists run April to March after a first entry that is not a month. Month "4"
        ' gives index 1, "12" gives 9, "1" gives 10 and "3" gives 12. Index 0 is the entry that
        ' the rules test expects to be refused.
        Return If(CInt(Month) >= 4, CInt(Month) - 3, CInt(Month) + 9) ' the month lists run April to March
    End Function

    Private Shared Sub FillZeroReturn(ByVal Menu As MenuPage, ByVal Tin As String, ByVal Pwd As String, ByVal Period As String())
        Menu.txtTIN.Text = Tin : Menu.txtZeroPwd.Text = Pwd
        ' SelectedItem only takes an item already in the list, so the year is added first. Calling
        ' this again adds a duplicate item, which does not change the selection.
        Menu.ddlFinYr.Items.Add(Period(0)) : Menu.ddlFinYr.SelectedItem = Period(0)
        Menu.RadioButton_month.Checked = True
        Menu.Combo_month.SelectedIndex = MonthIndex(Period(1))
        ' Brought and carried ITC are equal (250 each). The FC rules test shows that 250 brought
        ' with 300 carried is refused.
        Menu.ITCBFrwd.Text = "250" : Menu.ITCCFrwd.Text = "250"
    End Sub

    Private Shared Sub FillFcReceipt(ByVal Menu As MenuPage, ByVal Period As String())
        Menu.txtFCRC_FcUserId.Text = Fc : Menu.txtFCRC_FcPwd.Text = FcPwd
        ' The challan amount 4500 reappears as "(4500)" in the printed temporary receipt.
        Menu.txtFCRC_Tinno.Text = Dealer2 : Menu.txtFCRC_Panno.Text = Dealer2Pan : Menu.txtFCRC_challanamt.Text = "4500"
        Menu.FC_ComboAssYear.Items.Add(Period(0)) : Menu.FC_ComboAssYear.SelectedItem = Period(0)
        Menu.FCRC_RBMonth.Checked = True
        Menu.FC_ComboMonth.SelectedIndex = MonthIndex(Period(1))
    End Sub

    Private Function FcReceipt(ByVal Tin As String, ByVal Pan As String, ByVal Period As String()) As String
        ' Gets a temporary receipt straight from the service, sending the same form name and
        ' ToolVersion that the program sends.
        Return Service.FC_GetReceiptNumber(Fc, Proof(FcPwd, Fc, Key), Key, "LOADFORM24XMLFILE", MenuPage.ToolVersion, Tin, "2", Period(0), Period(1), "0", "1", "700", Pan, "20/01/2027", "FORM-24", "4", "Y")
    End Function

    ''' <summary>The text drawn in the report PDF that the last handler wrote on the desktop, which is then removed.</summary>
    Private Function ReportText() As String
        ' Takes the newest Report-*.pdf written since Started. Last throws if the handler wrote
        ' none, which fails the calling test.
        Dim Pdf As FileInfo = New DirectoryInfo(Environment.GetFolderPath(Environment.SpecialFolder.Desktop)).GetFiles("Report-*.pdf") _
            .Where(Function(f) f.LastWriteTime >= Started).OrderBy(Function(f) f.LastWriteTime).Last()
        Dim Reader As New PdfReader(Pdf.FullName)
        ' Reads each page's raw content stream as ASCII. Drawn text appears there as "(…)" string
        ' operands, which is why the tests look for values in parentheses.
        Dim Text As String = String.Concat(Enumerable.Range(1, Reader.NumberOfPages).Select(Function(p) Encoding.ASCII.GetString(Reader.GetPageContent(p))))
        Reader.Close()
        ' Deleting the file keeps the user's desktop free of test reports, and keeps a later call
        ' in the same test from reading it again.
        Pdf.Delete()
        Return Text
    End Function

#End Region

#Region "Service tabs"

    <Fact>
    Public Sub DealerUploadsReturnThenUploadsItAgainOnItsReceipt()
        Dim Period As String() = FreeMonth(Dealer)
        ' Every question the handlers ask is answered Yes until the test switches the answer to
        ' No.
        Using Boxes As New MessageBoxes With {.Answer = DialogResult.Yes}
            Using Menu As MenuPage = Open("D", Boxes, "TabPage2")
                Menu.txtPwd.Text = DealerPwd : Menu.txtPan.Text = DealerPan
                Menu.txtXml.Text = XmlFolder(Dealer, Period, "500")
                MessageBoxes.Raise(Menu, "btnUpload_Click")
                Dim Receipt As String = Menu.lblRcpt.Text
                ' A receipt number is 14 digits.
                Assert.Matches("^\d{14}$", Receipt)
                Assert.Contains(Boxes.Texts, Function(t) t.Contains("Net tax Rs. 700.00 is more than the tax deposited in Bank Details, Rs. 500.00."))
                For Each Form As String In {"Main Form : Success", "Form XXIV Bank Details : Success", "Form XXIV Annexure-A : Success", "Form XXIV Commission Agent : Success"}
                    Assert.Contains(">> " & Form, Menu.lblRcptMsg.Text)
                Next
                ' The service now reports the period as filed, which is what FreeMonth uses to
                ' skip it.
                Assert.Equal(Receipt & "~True", Service.IsExistingReturn(Dealer, "2", Period(0), Period(1), "0", "Form24"))

                Boxes.Texts.Clear()
                MessageBoxes.Raise(Menu, "btnUpload_Click") ' Yes: upload on the existing receipt
                Assert.Contains(Boxes.Texts, Function(t) t.StartsWith("Receipt Number " & Receipt & " already exist for this period."))
                ' The Yes answer kept the receipt shown from the first upload.
                Assert.Equal(Receipt, Menu.lblRcpt.Text)
                Assert.Contains(">> Form XXIV Commission Agent : Success", Menu.lblRcptMsg.Text)

                ' No: the main form goes up for a new receipt, and the service's answer is shown.
                Boxes.Answer = DialogResult.No
                ' A fresh folder, whose deposit of 700 equals the net tax.
                Menu.txtXml.Text = XmlFolder(Dealer, Period, "700")
                MessageBoxes.Raise(Menu, "btnUpload_Click")
                Assert.Contains(">> Form-24 Main Form : Receipt Number " & Receipt & " already exists for this period.", Menu.lblRcptMsg.Text)

                ' Without a main form nothing goes up, not even on the receipt still shown.
                File.Delete(Path.Combine(Menu.txtXml.Text, "Form24MainForm.xml"))
                ' The receipt from the earlier upload is still in lblRcpt.
                MessageBoxes.Raise(Menu, "btnUpload_Click")
                Assert.Equal(">> Main Form is Mandatory to upload", Menu.lblRcptMsg.Text)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub CscUploadsOnItsReceipt()
        Using Boxes As New MessageBoxes With {.Answer = DialogResult.Yes}
            Using Menu As MenuPage = Open("C", Boxes, "TabPage3")
                ' The reference number differs from the CSCREF7782 that the rules test expects to
                ' be refused with the same receipt and VLE ID.
                Menu.txtURcpt.Text = CscReceipt : Menu.txtVLEID.Text = "VLE0042" : Menu.txtRefNo.Text = "CSCREF7781"
                ' The CSC receipt's period comes from the service data, so this test uses a fixed
                ' month and not FreeMonth.
                Menu.txtXMLFold.Text = XmlFolder(CscDealer, {"2024-2025", "6"}, "700")
                MessageBoxes.Raise(Menu, "Button4_Click")
                Assert.Contains(">> Form XXIV Main Form : " & CscReceipt, Menu.txtmsg1.Text)
                Assert.Contains(">> Form XXIV Annexure-A : Success", Menu.txtmsg1.Text)
                Assert.Contains(">> Form XXIV Commission Agent : Success", Menu.txtmsg1.Text)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub DealerFilesZeroReturn()
        Using Boxes As New MessageBoxes
            Using Menu As MenuPage = Open("D", Boxes, "TabPage4")
                FillZeroReturn(Menu, Dealer2, Dealer2Pwd, FreeMonth(Dealer2))
                MessageBoxes.Raise(Menu, "Button2_Click")
                ' The whole message must match, ending in a 14-digit receipt.
                Assert.Matches("^Your return has been uploaded successfully with Receipt Number :\d{14}$", Menu.txt_msgzr.Text)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub DealerRegistersCertificateThenSignsZeroReturn()
        Dim Period As String() = FreeMonth(Dealer)
        ' Before registration, the service refuses a signed zero return for this TIN and names the
        ' TIN in its refusal. The serial is a random GUID, so nothing here depends on a known
        ' certificate.
        Assert.Equal("The digital certificate is not registered for TIN " & Dealer & ". Please register it first.",
            Service.ZeroReturnReceiptNo(ZeroForm(Dealer, Period, "250", "250"), Proof(DealerPwd, Dealer, Key), Key, "Form24ReturnMain", True, Guid.NewGuid().ToString("N").ToUpper(), "Someone", "01"))

        ' The certificate file is copied with the test output under Data/Service.
        Dim Cert As New X509Certificate2(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data", "Service", "DealerSignature.cer"))
        Using Store As New X509Store(StoreName.My, StoreLocation.CurrentUser)
            Store.Open(OpenFlags.ReadWrite)
            ' Added is True only if the user's store did not already hold the certificate. The
            ' Finally block therefore removes only what this test put there.
            Dim Added As Boolean = Store.Certificates.Find(X509FindType.FindByThumbprint, Cert.Thumbprint, False).Count = 0
            If Added Then Store.Add(Cert)
            Try
                Using Boxes As New MessageBoxes
                    Using Menu As MenuPage = Open("D", Boxes, "TabPage5")
                        ' Controls.Find searches nested controls, and (0) throws if no control has
                        ' that name. Both the registration box and the zero-return signing box get
                        ' the same list.
                        For Each Combo As ComboBox In {CType(Menu.Controls.Find("ComboBox4", True)(0), ComboBox), Menu.ddlZeroR_Digisign}
                            Combo.DataSource = Menu.GetCertificateItems()
                            Combo.DisplayMember = "Text" : Combo.ValueMember = "Value"
                            ' The selection only takes if GetCertificateItems gives a Value of the
                            ' form serial & "," & thumbprint for this certificate.
                            Combo.SelectedValue = Cert.SerialNumber & "," & Cert.Thumbprint
                        Next
                        Menu.txt_tindr.Text = Dealer : Menu.txtDCPwd.Text = DealerPwd
                        MessageBoxes.Raise(Menu, "btn_registerdc_Click")
                        Assert.Contains(Boxes.Texts, Function(t) t.Contains("registered for TIN " & Dealer & "."))

                        FillZeroReturn(Menu, Dealer, DealerPwd, Period)
                        ' Signing is only asked for after the registration has succeeded.
                        Menu.Chk_ZeroR_DigiSign.Checked = True
                        MessageBoxes.Raise(Menu, "Button2_Click")
                        Assert.Matches("^Your return has been uploaded successfully with Receipt Number :\d{14}$", Menu.txt_msgzr.Text)
                    End Using
                End Using
            Finally
                If Added Then Store.Remove(Cert)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub FcPrintsTemporaryReceiptAndFilesZeroReturn()
        Using Boxes As New MessageBoxes
            Using Menu As MenuPage = Open("F", Boxes, "TabPage7")
                FillFcReceipt(Menu, FreeMonth(Dealer2))
                ' The expected number of records is printed in the report as "(12)".
                Menu.txtFCRC_ExpectedNoRec.Text = "12"
                MessageBoxes.Raise(Menu, "Button5_Click")
                ' The handler keeps the receipt number in the link's Name, and the link click
                ' reads it from there.
                Dim Receipt As String = Menu.lnkFCRC_PrintRC.Name
                Assert.Matches("^\d{14}$", Receipt)
                ' A bare Link is enough, because the receipt comes from the link's Name.
                MessageBoxes.Raise(Menu, "lnkFCRC_PrintRC_LinkClicked", New LinkLabelLinkClickedEventArgs(New LinkLabel.Link()))
                Assert.Contains("Report Has been saved on your Desktop.!!", Boxes.Texts)
                Dim Pdf As String = ReportText()
                ' Only the start of the FC text, "(FC0101-", is fixed. The dealer name comes from
                ' the service data.
                For Each Value As String In {"(" & Fc & "-", "(" & Dealer2 & ")", "(" & Dealer2Pan & ")", "(4500)", "(12)", "(Gupta Hardware Stores)"}
                    Assert.Contains(Value, Pdf)
                Next
                ' "Digitised By" starts a row of its own, in the labels' column, not beside the FC's address.
                Dim LabelX As Func(Of String, String) = Function(Label) RegularExpressions.Regex.Match(Pdf, "([\d.]+) [\d.]+ Tm\s+/F\d+ 9 Tf\s+0 0 0 rg\s+\(" & Label & "\)").Groups(1).Value
                ' Checked first so that two missing labels, both "", cannot pass the equality
                ' check below.
                Assert.NotEmpty(LabelX("FC ID"))
                Assert.Equal(LabelX("FC ID"), LabelX("Digitised By"))

                FillFcReceipt(Menu, FreeMonth(Dealer2))
                Menu.ChkFCRC_ZeroReturn.Checked = True
                ' With 0 brought and 0 carried the zero return is accepted, unlike the 250/300
                ' case in the rules test.
                Menu.txtFCRC_ITCBF.Text = "0" : Menu.txtFCRC_ITCCF.Text = "0"
                MessageBoxes.Raise(Menu, "Button5_Click")
                Dim Zero As String = Menu.lnkFCRC_PrintRC.Name
                ' After a zero return, the link's Name holds the final receipt and not a temporary
                ' one.
                Assert.Equal("Your Final Receipt Number is - " & Zero & "(Note it for future references).", Menu.lblFCRC_receiptNo.Text)
                Dim Ack As DataSet = Service.FC_AcknowledgementReport(Zero, Fc, Proof(FcPwd, Fc, Key), Key, "FORM24")
                ' The acknowledgement records a net tax of 0.00 for a zero return.
                Assert.Equal("0.00", Ack.Tables("Data").Rows(0)("nettax"))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub FcUploadsOnTemporaryReceiptAndPrintsAcknowledgement()
        Dim Period As String() = FreeMonth(Dealer2)
        Dim Receipt As String = FcReceipt(Dealer2, Dealer2Pan, Period)
        ' The upload tab takes the temporary token from the first Data row of the
        ' temporary-receipt report, not the receipt number itself.
        Dim Token As String = Service.FC_TemporaryReceiptReport(Receipt, Fc, Proof(FcPwd, Fc, Key), Key).Tables("Data").Rows(0)("temptokennumber").ToString()
        Using Boxes As New MessageBoxes With {.Answer = DialogResult.Yes}
            Using Menu As MenuPage = Open("F", Boxes, "TabPage3")
                Menu.txtURcpt.Text = Token : Menu.txtFCUP_UserId.Text = Fc : Menu.txtFCUP_Pwd.Text = FcPwd
                Menu.txtXMLFold.Text = XmlFolder(Dealer2, Period, "700")
                MessageBoxes.Raise(Menu, "Button4_Click")
                ' The service resolves the token to the receipt, and the handler shows that
                ' receipt.
                Assert.Contains(Boxes.Texts, Function(t) t.StartsWith("Your Receipt Number Is : " & Receipt))
                Assert.Contains(">> Form XXIV Annexure-A : Success", Menu.txtmsg1.Text)
                Assert.Contains(">> Form XXIV Commission Agent : Success", Menu.txtmsg1.Text)

                ' The link moves the form to the report tab, where btnRptAck prints the
                ' acknowledgement.
                MessageBoxes.Raise(Menu, "lnkFCUP_PrintReport_LinkClicked", New LinkLabelLinkClickedEventArgs(New LinkLabel.Link()))
                Assert.Same(Menu.TabPage6, Menu.TabControl1.SelectedTab)
                MessageBoxes.Raise(Menu, "btnRptAck_Click")
                Assert.Contains("Report Has been saved on your Desktop.!!", Boxes.Texts)
                Dim Pdf As String = ReportText()
                ' Two Annexure-A rows and one commission-agent row: Rs. 3.00 of row charges.
                For Each Value As String In {"(Ack No :" & Receipt & ")", "(" & Dealer2 & ")", "(700.00)", "(2)", "(Rs. 3.00)", "Name : Lucknow Facilitation Centre"}
                    Assert.Contains(Value, Pdf)
                Next
            End Using
        End Using
    End Sub

#End Region

#Region "Rules"

    <Fact>
    Public Sub UnregisteredDealerIsSentToRegister()
        Using Boxes As New MessageBoxes With {.Answer = DialogResult.Yes}
            Using Menu As MenuPage = Open("D", Boxes, "TabPage2")
                Menu.txtPwd.Text = "secret" : Menu.txtPan.Text = "ABCDE1234F"
                ' This TIN does not appear in the service data.
                Menu.txtXml.Text = XmlFolder("09999999990", {"2025-2026", "4"}, "700")
                MessageBoxes.Raise(Menu, "btnUpload_Click")
                Assert.StartsWith("You are a New User.", Menu.lblRcptMsg.Text)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ServiceTabsTellTheUserWhatIsWrong()
        Dim Period As String() = FreeMonth(Dealer2)
        Using Boxes As New MessageBoxes
            Using Menu As MenuPage = Open("F", Boxes, "TabPage7")
                FillFcReceipt(Menu, Period)
                ' A five-character PAN, so this is the only message shown.
                Menu.txtFCRC_Panno.Text = "ABC12"
                MessageBoxes.Raise(Menu, "Button5_Click")
                Assert.Equal({"Invalid Pan Number."}, Boxes.Texts)

                FillFcReceipt(Menu, Period)
                Menu.ChkFCRC_ZeroReturn.Checked = True
                ' Carried ITC (300) exceeds brought ITC (250), and the zero return is refused.
                Menu.txtFCRC_ITCBF.Text = "250" : Menu.txtFCRC_ITCCF.Text = "300"
                Boxes.Texts.Clear()
                MessageBoxes.Raise(Menu, "Button5_Click")
                Assert.Equal({"Zero Detail Return Filing is not allowed for you.Please fill excel sheet for Form-24."}, Boxes.Texts)

                ' Unchecked before refilling so that this run is an ordinary temporary-receipt
                ' request.
                Menu.ChkFCRC_ZeroReturn.Checked = False
                FillFcReceipt(Menu, Period)
                ' A wrong FC password: the service error is shown as a single "Error - " message,
                ' and the print link stays hidden.
                Menu.txtFCRC_FcPwd.Text = "Fc@0102" : Menu.txtFCRC_ExpectedNoRec.Text = "12"
                Boxes.Texts.Clear()
                MessageBoxes.Raise(Menu, "Button5_Click")
                Assert.StartsWith("Error - ", Assert.Single(Boxes.Texts))
                Assert.False(Menu.lnkFCRC_PrintRC.Visible)

                Menu.TabControl1.SelectedTab = Menu.TabPage6
                ' Thirteen digits, one short of a receipt number.
                Menu.txtRptReceiptNo.Text = "2025040100010"
                Boxes.Texts.Clear()
                MessageBoxes.Raise(Menu, "btnRptAck_Click")
                Assert.Equal({"Invalid Receipt No."}, Boxes.Texts)
            End Using

            ' Boxes is shared by all three forms, and Open clears its texts each time.
            Using Menu As MenuPage = Open("D", Boxes, "TabPage4")
                FillZeroReturn(Menu, Dealer2, Dealer2Pwd, Period)
                ' Index 0 is the entry before April, not a month.
                Menu.Combo_month.SelectedIndex = 0
                MessageBoxes.Raise(Menu, "Button2_Click")
                Assert.Equal({"please select month for Monthly Return"}, Boxes.Texts)
            End Using

            Using Menu As MenuPage = Open("C", Boxes, "TabPage3")
                Menu.txtURcpt.Text = CscReceipt : Menu.txtVLEID.Text = "VLE0042" : Menu.txtRefNo.Text = "CSCREF7782"
                ' The temp folder holds no form files, but the refusal concerns the receipt, VLE
                ' ID and reference number.
                Menu.txtXMLFold.Text = Path.GetTempPath()
                MessageBoxes.Raise(Menu, "Button4_Click")
                Assert.Equal("Invalid Receipt Number,VLE ID or Reference Number.", Menu.txtmsg1.Text)
            End Using
        End Using
    End Sub

#End Region

End Class
