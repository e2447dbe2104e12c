' Stand-in for the operations of the tax department's e-return web service: the 17 that
' ReturnForm24 calls through FileUpload.UploadXmlFile, each with the parameter names and types of
' UploadXmlFile (EReturnServer.vb reads them from the SOAP request by these names). Every answer is
' computed from the request, the data file (registered dealers, facilitation centres, CSC receipts,
' tool versions) and the returns filed while the server runs, which are kept in memory only.
Imports System.Security.Cryptography
Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>One receipt and what has been filed on it.</summary>
Friend Class FiledReturn
    Public Receipt, Tin, Year, Period, Month, Quarter As String
    Public Issued As Date
    ''' <summary>The facilitation centre that took the return and its temporary token, if any.</summary>
    Public Fc, Token As String
    ''' <summary>The CSC centre's VLE ID and reference number, if a CSC centre issued the receipt.</summary>
    Public Vle, Reference As String
    Public Pan, ChallanAmount, ExpectedDate, ReturnForm, ExpectedRecords, DigitisedByFC As String
    ''' <summary>True once a password (or the CSC receipt's VLE ID and reference) has been proved for the receipt.</summary>
    Public Verified As Boolean
    Public MainUploads As Integer
    Public IsZero As Boolean
    Public Defaults As String() = {}
    ''' <summary>The Record elements uploaded for each form, by the form's field-store name.</summary>
    Public ReadOnly Forms As New Dictionary(Of String, List(Of XmlElement))(StringComparer.OrdinalIgnoreCase)

    Public Function IsFor(ByVal AYear As String, ByVal APeriod As String, ByVal AMonth As String, ByVal AQuarter As String) As Boolean
        Return Year = Trim(AYear) AndAlso Period = Trim(APeriod) AndAlso Val(Month) = Val(AMonth) AndAlso Val(Quarter) = Val(AQuarter)
    End Function

    Public Function Count(ByVal FieldStore As String) As String
        Return If(Forms.ContainsKey(FieldStore), Forms(FieldStore).Count, 0).ToString()
    End Function
End Class

Public Class EReturnService

    Private ReadOnly Dealers As New Dictionary(Of String, XmlElement)
    Private ReadOnly Centres As New Dictionary(Of String, XmlElement)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly Tools As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly Returns As New Dictionary(Of String, FiledReturn)
    ''' <summary>Thumbprints of the digital certificates registered for each TIN.</summary>
    Private ReadOnly Certificates As New Dictionary(Of String, List(Of String))
    Private Sequence As Integer

    Private Const WrongPassword As String = "Invalid TIN or e-Return Password."
    Private Const WrongFcPassword As String = "Invalid FC User ID or FC Password."

    Public Sub New(ByVal DataFile As String)
        Dim Data As New XmlDocument
        Data.Load(DataFile)
        For Each E As XmlElement In Data.DocumentElement.ChildNodes.OfType(Of XmlElement)()
            Select Case E.Name
                Case "Tool" : Tools(E.GetAttribute("Table")) = E.GetAttribute("Version")
                Case "Dealer" : Dealers(E.GetAttribute("Tin")) = E
                Case "FC" : Centres(E.GetAttribute("Id")) = E
                Case "CscReceipt"
                    Returns(E.GetAttribute("Receipt")) = New FiledReturn With {.Receipt = E.GetAttribute("Receipt"), .Tin = E.GetAttribute("Tin"),
                        .Vle = E.GetAttribute("VleId"), .Reference = E.GetAttribute("ReferenceNo"), .Issued = Date.Today}
            End Select
        Next
    End Sub

#Region "Checks shared by the operations"

    Private Shared Function Md5Hex(ByVal Text As String) As String
        Using Hasher As MD5 = MD5.Create()
            Return BitConverter.ToString(Hasher.ComputeHash(Encoding.Default.GetBytes(Text))).Replace("-", "")
        End Using
    End Function

    ''' <summary>Whether Sent is what the program sends for A &amp; B: UCase(MD5(LCase(MD5(A &amp; B)) &amp; key)).</summary>
    Private Shared Function Proves(ByVal Sent As String, ByVal A As String, ByVal B As String, ByVal Key As String) As Boolean
        Return Sent IsNot Nothing AndAlso Sent = UCase(Md5Hex(LCase(Md5Hex(A & B)) & Key))
    End Function

    ''' <summary>The dealer's password proved with password &amp; TIN, as every dealer screen builds it.</summary>
    Private Function DealerProves(ByVal Tin As String, ByVal Sent As String, ByVal Key As String) As Boolean
        Return Dealers.ContainsKey(Tin) AndAlso Proves(Sent, Dealers(Tin).GetAttribute("Password"), Tin, Key)
    End Function

    ''' <summary>The FC's password proved with FC password &amp; FC id (or id &amp; password where the caller builds it so).</summary>
    Private Function FcProves(ByVal Id As String, ByVal Sent As String, ByVal Key As String, Optional ByVal IdFirst As Boolean = False) As Boolean
        If Id Is Nothing OrElse Not Centres.ContainsKey(Id) Then Return False
        Dim Pwd As String = Centres(Id).GetAttribute("Password")
        Return If(IdFirst, Proves(Sent, Id, Pwd, Key), Proves(Sent, Pwd, Id, Key))
    End Function

    Private Function Unregistered(ByVal Tin As String) As String
        If String.IsNullOrEmpty(Trim(Tin)) Then Return "Please enter TIN."
        If Not Dealers.ContainsKey(Tin) Then Return "TIN " & Tin & " is not registered for e-Return."
        Return ""
    End Function

    Private Function PanProblem(ByVal Tin As String, ByVal Pan As String) As String
        If Not Regex.IsMatch(If(Pan, "").Trim(), "^[A-Za-z]{5}\d{4}[A-Za-z]$") Then Return "Invalid PAN Number " & Pan & "."
        If UCase(Pan.Trim()) <> Dealers(Tin).GetAttribute("Pan") Then Return "PAN Number " & UCase(Pan.Trim()) & " is not the PAN registered for TIN " & Tin & "."
        Return ""
    End Function

    ''' <summary>"" when year, period, month and quarter name a tax period that has ended; else why not.</summary>
    Private Shared Function PeriodProblem(ByVal Year As String, ByVal Period As String, ByVal Month As String, ByVal Quarter As String) As String
        Year = Trim(Year)
        If Not Regex.IsMatch(Year, "^\d{4}-\d{4}$") OrElse Val(Mid(Year, 6)) <> Val(Left(Year, 4)) + 1 Then Return "Invalid Assessment Year " & Year & "."
        Dim First As Integer = CInt(Left(Year, 4)), M As Integer = CInt(Val(Month)), Q As Integer = CInt(Val(Quarter))
        Dim Ends As Date
        Select Case Trim(Period)
            Case "1"
                If M <> 0 Or Q <> 0 Then Return "Month and Quarter must be 0 for a yearly return."
                Ends = New Date(First + 1, 3, 31)
            Case "2"
                If M < 1 Or M > 12 Or Q <> 0 Then Return "Month must be 1 to 12 and Quarter 0 for a monthly return."
                Ends = New Date(If(M >= 4, First, First + 1), M, 1).AddMonths(1).AddDays(-1)
            Case "3"
                If Q < 1 Or Q > 4 Or M <> 0 Then Return "Quarter must be 1 to 4 and Month 0 for a quarterly return."
                Ends = New Date(First, 4, 1).AddMonths(3 * Q).AddDays(-1)
            Case Else
                Return "Tax Period must be 1 (yearly), 2 (monthly) or 3 (quarterly)."
        End Select
        If Ends >= Date.Today Then Return "The return for this tax period can be filed only after " & Ends.ToString("dd/MM/yyyy") & "."
        Return ""
    End Function

    Private Function Existing(ByVal Tin As String, ByVal Year As String, ByVal Period As String, ByVal Month As String, ByVal Quarter As String) As FiledReturn
        Return Returns.Values.FirstOrDefault(Function(r) r.Tin = Tin AndAlso r.IsFor(Year, Period, Month, Quarter))
    End Function

    Private Shared Function AlreadyFiled(ByVal Filed As FiledReturn) As String
        Return "Receipt Number " & Filed.Receipt & " already exists for this period."
    End Function

    Private Function SignatureProblem(ByVal Tin As String, ByVal IsDigitallySign As Boolean, ByVal ThumbPrint As String) As String
        If IsDigitallySign AndAlso Not (Certificates.ContainsKey(Tin) AndAlso Certificates(Tin).Contains(UCase(Trim(ThumbPrint)))) Then
            Return "The digital certificate is not registered for TIN " & Tin & ". Please register it first."
        End If
        Return ""
    End Function

    ''' <summary>Issues a new 14-digit receipt number (date of issue and a running number) for the TIN.</summary>
    Private Function Issue(ByVal Tin As String, ByVal Year As String, ByVal Period As String, ByVal Month As String, ByVal Quarter As String) As FiledReturn
        Dim Number As String
        Do
            Sequence += 1
            Number = Date.Today.ToString("yyyyMMdd") & Sequence.ToString("000000")
        Loop While Returns.ContainsKey(Number)
        Dim Filed As New FiledReturn With {.Receipt = Number, .Tin = Tin, .Year = Trim(Year), .Period = Trim(Period),
            .Month = CStr(Val(Month)), .Quarter = CStr(Val(Quarter)), .Issued = Date.Now}
        Returns.Add(Number, Filed)
        Return Filed
    End Function

    Private Shared Function Records(ByVal Contents As XmlElement) As List(Of XmlElement)
        If Contents Is Nothing Then Return New List(Of XmlElement)
        Return Contents.GetElementsByTagName("Record").OfType(Of XmlElement)().ToList()
    End Function

    ''' <summary>The Index-th column of a record; every form's record starts with TIN, year, period, month, quarter.</summary>
    Private Shared Function Field(ByVal Record As XmlElement, ByVal Index As Integer) As String
        Dim Column As XmlElement = Record.ChildNodes.OfType(Of XmlElement)().ElementAtOrDefault(Index)
        Return If(Column Is Nothing, "", Column.InnerText.Trim())
    End Function

    Private Shared Function Amount(ByVal Record As XmlElement, ByVal Tag As String) As Double
        Return If(Record Is Nothing OrElse Record(Tag) Is Nothing, 0, Val(Record(Tag).InnerText))
    End Function

    ''' <summary>
    ''' Stores a form's rows under the receipt after the checks both upload operations share, and
    ''' answers "Success", or for the main form the receipt number.
    ''' </summary>
    Private Function Store(ByVal Filed As FiledReturn, ByVal Contents As XmlElement, ByVal FieldStore As String, ByVal IsDigitallySign As Boolean, ByVal ThumbPrint As String) As String
        Dim Rows As List(Of XmlElement) = Records(Contents)
        If Rows.Count = 0 Then Return "No record found in " & FieldStore & "."
        Dim Head As XmlElement = Rows(0)
        If Field(Head, 0) <> Filed.Tin Then Return "Receipt Number " & Filed.Receipt & " does not belong to TIN " & Field(Head, 0) & "."
        Dim Problem As String = SignatureProblem(Filed.Tin, IsDigitallySign, ThumbPrint)
        If Problem <> "" Then Return Problem
        If Filed.Year Is Nothing Then
            ' A CSC receipt takes its tax period from the first form uploaded on it.
            Problem = PeriodProblem(Field(Head, 1), Field(Head, 2), Field(Head, 3), Field(Head, 4))
            If Problem <> "" Then Return Problem
            If Existing(Filed.Tin, Field(Head, 1), Field(Head, 2), Field(Head, 3), Field(Head, 4)) IsNot Nothing Then
                Return AlreadyFiled(Existing(Filed.Tin, Field(Head, 1), Field(Head, 2), Field(Head, 3), Field(Head, 4)))
            End If
            Filed.Year = Field(Head, 1) : Filed.Period = Field(Head, 2) : Filed.Month = CStr(Val(Field(Head, 3))) : Filed.Quarter = CStr(Val(Field(Head, 4)))
        ElseIf Not Filed.IsFor(Field(Head, 1), Field(Head, 2), Field(Head, 3), Field(Head, 4)) Then
            Return "The tax period of " & FieldStore & " is not the tax period of Receipt Number " & Filed.Receipt & "."
        End If
        Filed.Forms(FieldStore) = Rows
        If UCase(FieldStore) = "FORM24MAIN" Then
            Filed.MainUploads += 1
            Return Filed.Receipt
        End If
        Return "Success"
    End Function

    Private Shared Function Table(ByVal Name As String, ByVal ParamArray NamesAndValues As String()) As DataSet
        Dim Answer As New DataSet("NewDataSet")
        Dim T As DataTable = Answer.Tables.Add(Name)
        For i As Integer = 0 To NamesAndValues.Length - 1 Step 2
            T.Columns.Add(NamesAndValues(i), GetType(String))
        Next
        T.Rows.Add(Enumerable.Range(0, NamesAndValues.Length \ 2).Select(Function(i) CObj(NamesAndValues(2 * i + 1))).ToArray())
        Return Answer
    End Function

    ''' <summary>The receipt if it exists and the FC took it; else Nothing and why not.</summary>
    Private Function FcReturn(ByVal Receipt As String, ByVal FcId As String, ByRef Problem As String) As FiledReturn
        Dim Filed As FiledReturn = Nothing
        If Receipt Is Nothing OrElse Not Returns.TryGetValue(Receipt.Trim(), Filed) Then
            Problem = "Invalid Receipt Number " & Receipt & "."
        ElseIf Not String.Equals(Filed.Fc, FcId, StringComparison.OrdinalIgnoreCase) Then
            Problem = "Receipt Number " & Receipt & " was not issued by Facilitation Center " & FcId & "."
            Filed = Nothing
        End If
        Return Filed
    End Function

#End Region

#Region "Tool, registration and period"

    ''' <summary>True when ToolID is the current version of the tool that loads TableName.</summary>
    Public Function IsUpdatedTool(ByVal TableName As String, ByVal ToolID As String) As Boolean
        Return Tools.ContainsKey(If(TableName, "")) AndAlso Tools(TableName) = Trim(ToolID)
    End Function

    Public Function IsRegistered(ByVal tinNumber As String) As Boolean
        Return Dealers.ContainsKey(Trim(tinNumber))
    End Function

    ''' <summary>"True" when the dealer may file a return for the period; else why not.</summary>
    Public Function CheckRetundate(ByVal tin_no As String, ByVal taxPeriod As String, ByVal du_year As String, ByVal du_month As String, ByVal du_quarter As String, ByVal checkA1B1 As String) As String
        Dim Problem As String = Unregistered(Trim(tin_no))
        If Problem = "" Then Problem = PeriodProblem(du_year, taxPeriod, du_month, du_quarter)
        Return If(Problem = "", "True", Problem)
    End Function

    ''' <summary>"receipt~True" when a receipt exists for the dealer and period, else "~False".</summary>
    Public Function IsExistingReturn(ByVal tinNumber As String, ByVal taxPeriod As String, ByVal du_year As String, ByVal du_month As String, ByVal du_quarter As String, ByVal FormName As String) As String
        Dim Filed As FiledReturn = Existing(Trim(tinNumber), du_year, taxPeriod, du_month, du_quarter)
        Return If(Filed Is Nothing, "~False", Filed.Receipt & "~True")
    End Function

#End Region

#Region "Dealer uploads, zero return and digital signature"

    ''' <summary>Files the main form of a new return and answers its receipt number, or why not.</summary>
    Public Function New_UploadEReturnFile(ByVal fileContents As XmlElement, ByVal Key As String, ByVal dealPassword As String, ByVal ToolID As String, ByVal PAN As String, ByVal tabName As String, ByVal fldName As String, ByVal IsDigitallySign As Boolean, ByVal ThumbPrint As String, ByVal CertName As String, ByVal SerialNo As String) As String
        Dim Rows As List(Of XmlElement) = Records(fileContents)
        If Rows.Count = 0 Then Return "No record found in " & fldName & "."
        Dim Tin As String = Field(Rows(0), 0)
        Dim Problem As String = Unregistered(Tin)
        If Problem <> "" Then Return Problem
        If Not DealerProves(Tin, dealPassword, Key) Then Return WrongPassword
        Problem = PanProblem(Tin, PAN)
        If Problem = "" Then Problem = SignatureProblem(Tin, IsDigitallySign, ThumbPrint)
        If Problem = "" Then Problem = PeriodProblem(Field(Rows(0), 1), Field(Rows(0), 2), Field(Rows(0), 3), Field(Rows(0), 4))
        If Problem <> "" Then Return Problem
        Dim Earlier As FiledReturn = Existing(Tin, Field(Rows(0), 1), Field(Rows(0), 2), Field(Rows(0), 3), Field(Rows(0), 4))
        If Earlier IsNot Nothing Then Return AlreadyFiled(Earlier)
        Dim Filed As FiledReturn = Issue(Tin, Field(Rows(0), 1), Field(Rows(0), 2), Field(Rows(0), 3), Field(Rows(0), 4))
        Filed.Pan = UCase(PAN.Trim())
        Filed.Verified = True
        Return Store(Filed, fileContents, fldName, IsDigitallySign, ThumbPrint)
    End Function

    ''' <summary>
    ''' Stores a form on an existing dealer or CSC receipt. The password is proved with password &amp;
    ''' TIN; where the caller sends "-" with Isvalidated, or uploads on a CSC receipt with Isvalidated,
    ''' the receipt's earlier check (a proved password, or the CSC receipt's VLE ID and reference) stands.
    ''' </summary>
    Public Function New_UploadRemXmlFile(ByVal fileContents As XmlElement, ByVal Receipt As String, ByVal tabName As String, ByVal FieldStore As String, ByVal ToolID As String, ByVal PWD As String, ByVal key As String, ByVal Isvalidated As Boolean, ByVal IsDigitallySign As Boolean, ByVal ThumbPrint As String, ByVal CertName As String, ByVal SerialNo As String) As String
        Dim Filed As FiledReturn = Nothing
        If Receipt Is Nothing OrElse Not Returns.TryGetValue(Receipt.Trim(), Filed) Then Return "Invalid Receipt Number " & Receipt & "."
        If Filed.Fc IsNot Nothing Then Return "Receipt Number " & Receipt & " was issued by Facilitation Center " & Filed.Fc & "; only it can upload on it."
        If Not ((PWD = "-" OrElse Filed.Vle IsNot Nothing) AndAlso Isvalidated AndAlso Filed.Verified) Then
            If Not DealerProves(Filed.Tin, PWD, key) Then
                If Filed.Vle IsNot Nothing Then Return "Receipt Number " & Receipt & " is a CSC receipt: enter its VLE ID and Reference Number."
                Return WrongPassword
            End If
            Filed.Verified = True
        End If
        Return Store(Filed, fileContents, FieldStore, IsDigitallySign, ThumbPrint)
    End Function

    ''' <summary>Files a zero details return (the main form alone) and answers its receipt number, or why not.</summary>
    Public Function ZeroReturnReceiptNo(ByVal XmlDocument1 As XmlElement, ByVal EncryptedPass As String, ByVal Key As String, ByVal FormName As String, ByVal IsDigitallySign As Boolean, ByVal ThumbPrint As String, ByVal CertName As String, ByVal SerialNo As String) As String
        Dim Rows As List(Of XmlElement) = Records(XmlDocument1)
        If Rows.Count = 0 Then Return "No record found in " & FormName & "."
        Dim Main As XmlElement = Rows(0)
        Dim Tin As String = Field(Main, 0)
        Dim Problem As String = Unregistered(Tin)
        If Problem <> "" Then Return Problem
        If Not DealerProves(Tin, EncryptedPass, Key) Then Return WrongPassword
        Problem = SignatureProblem(Tin, IsDigitallySign, ThumbPrint)
        If Problem <> "" Then Return Problem
        If Amount(Main, "itc_fwd_prev_taxperiod") <> Amount(Main, "itc_fwd_next_taxperiod") Then
            Return "Zero Detail Return is not allowed: ITC brought forward and ITC carried forward differ."
        End If
        Problem = PeriodProblem(Field(Main, 1), Field(Main, 2), Field(Main, 3), Field(Main, 4))
        If Problem <> "" Then Return Problem
        Dim Earlier As FiledReturn = Existing(Tin, Field(Main, 1), Field(Main, 2), Field(Main, 3), Field(Main, 4))
        If Earlier IsNot Nothing Then Return AlreadyFiled(Earlier)
        Dim Filed As FiledReturn = Issue(Tin, Field(Main, 1), Field(Main, 2), Field(Main, 3), Field(Main, 4))
        Filed.IsZero = True
        Filed.Verified = True
        Filed.Forms(FormName) = Rows
        Return Filed.Receipt
    End Function

    ''' <summary>Registers a digital certificate for the dealer's TIN, or says why not.</summary>
    Public Function RegDigitalSign(ByVal tin_no As String, ByVal EncryptedPass As String, ByVal key As String, ByVal CertName As String, ByVal ThumbPrint As String, ByVal Issuer As String, ByVal SerialNumber As String, ByVal ValidFromDate As String, ByVal ValidToDate As String, ByVal PublicKey As String, ByVal SignAlgo As String) As String
        Dim Tin As String = Trim(tin_no)
        Dim Problem As String = Unregistered(Tin)
        If Problem <> "" Then Return Problem
        If Not DealerProves(Tin, EncryptedPass, key) Then Return WrongPassword
        If String.IsNullOrEmpty(Trim(ThumbPrint)) Then Return "No digital certificate was chosen."
        Dim ValidFrom, ValidTo As Date
        Dim Us As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture
        If Not Date.TryParseExact(ValidFromDate, "M/d/yyyy", Us, Globalization.DateTimeStyles.None, ValidFrom) OrElse
           Not Date.TryParseExact(ValidToDate, "M/d/yyyy", Us, Globalization.DateTimeStyles.None, ValidTo) Then
            Return "Invalid validity dates of the digital certificate."
        End If
        If ValidTo < Date.Today Then Return "The digital certificate of " & CertName & " expired on " & ValidTo.ToString("dd/MM/yyyy") & "."
        If ValidFrom > Date.Today Then Return "The digital certificate of " & CertName & " is valid only from " & ValidFrom.ToString("dd/MM/yyyy") & "."
        If Not Certificates.ContainsKey(Tin) Then Certificates(Tin) = New List(Of String)
        If Certificates(Tin).Contains(UCase(ThumbPrint.Trim())) Then Return "The digital certificate of " & CertName & " is already registered for TIN " & Tin & "."
        Certificates(Tin).Add(UCase(ThumbPrint.Trim()))
        Return "The digital certificate of " & CertName & " has been registered for TIN " & Tin & "."
    End Function

#End Region

#Region "Defaulter check"

    ''' <summary>
    ''' One row (message, code) for each default the return's XML shows: net tax more than the tax
    ''' deposited in the bank details, and ITC carried forward more than the ITC left after adjustment.
    ''' </summary>
    Public Function checkdefaulter(ByVal main As XmlElement, ByVal vatnonvat As XmlElement, ByVal bankdetail As XmlElement, ByVal TAXDETAILS As XmlElement, ByVal TAXDETAILP As XmlElement, ByVal annxA As XmlElement, ByVal annxA1 As XmlElement, ByVal annxA2 As XmlElement, ByVal annxB As XmlElement, ByVal annxB1 As XmlElement, ByVal annxC As XmlElement, ByVal annxD As XmlElement, ByVal annxE As XmlElement, ByVal annxF As XmlElement, ByVal COMMAGENT As XmlElement) As DataSet
        Dim Answer As New DataSet("NewDataSet")
        Dim T As DataTable = Answer.Tables.Add("Defaulter")
        T.Columns.Add("Message", GetType(String))
        T.Columns.Add("Code", GetType(String))
        Dim Main1 As XmlElement = Records(main).FirstOrDefault()
        If Main1 Is Nothing Then Return Answer
        Dim NetTax As Double = Amount(Main1, "net_tax")
        Dim Deposited As Double = Records(bankdetail).Sum(Function(r) Amount(r, "tax_amount"))
        If NetTax > Deposited Then
            T.Rows.Add("Net tax Rs. " & NetTax.ToString("0.00") & " is more than the tax deposited in Bank Details, Rs. " & Deposited.ToString("0.00") & ".", "NETTAX")
        End If
        Dim Left As Double = Amount(Main1, "itc_fwd_prev_taxperiod") + Amount(Main1, "itc_Admissible") - Amount(Main1, "itc_adjustment") - Amount(Main1, "itc_adjustment_CST")
        If Amount(Main1, "itc_fwd_next_taxperiod") > Left Then
            T.Rows.Add("ITC carried forward Rs. " & Amount(Main1, "itc_fwd_next_taxperiod").ToString("0.00") & " is more than the ITC left after adjustment, Rs. " & Left.ToString("0.00") & ".", "ITCCF")
        End If
        Return Answer
    End Function

    ''' <summary>Records the defaults found by checkdefaulter on the receipt; True when there are any.</summary>
    Public Function Isdefaulter(ByVal receipt_no As String, ByVal tin_no As String, ByVal taxPeriod As String, ByVal du_year As String, ByVal du_month As String, ByVal du_quarter As String, ByVal arrs As String()) As Boolean
        Dim Filed As FiledReturn = Nothing
        If receipt_no Is Nothing OrElse Not Returns.TryGetValue(receipt_no.Trim(), Filed) Then Return False
        If Filed.Tin <> Trim(tin_no) OrElse Not Filed.IsFor(du_year, taxPeriod, du_month, du_quarter) Then Return False
        Filed.Defaults = If(arrs, New String() {}).Where(Function(c) Not String.IsNullOrEmpty(c)).ToArray()
        Return Filed.Defaults.Length > 0
    End Function

#End Region

#Region "CSC and facilitation centre"

    ''' <summary>
    ''' Whether the receipt is a CSC receipt with this VLE ID and reference number (which then counts
    ''' as the receipt's check); with both empty, whether it is a CSC receipt at all.
    ''' </summary>
    Public Function ifCSCReceiptExist(ByVal Receipt_No As String, ByVal VLEID As String, ByVal ReferenceNo As String) As Boolean
        Dim Filed As FiledReturn = Nothing
        If Receipt_No Is Nothing OrElse Not Returns.TryGetValue(Receipt_No.Trim(), Filed) OrElse Filed.Vle Is Nothing Then Return False
        If String.IsNullOrEmpty(VLEID) AndAlso String.IsNullOrEmpty(ReferenceNo) Then Return True
        If Not (String.Equals(Filed.Vle, Trim(VLEID), StringComparison.OrdinalIgnoreCase) AndAlso String.Equals(Filed.Reference, Trim(ReferenceNo), StringComparison.OrdinalIgnoreCase)) Then Return False
        Filed.Verified = True
        Return True
    End Function

    ''' <summary>
    ''' Takes a return at a facilitation centre: issues its receipt number (the answer) and a
    ''' temporary token for the receipt that the FC prints; or says why not.
    ''' </summary>
    Public Function FC_GetReceiptNumber(ByVal FCUserID As String, ByVal FCPwd As String, ByVal Key As String, ByVal LoadFormTableName As String, ByVal ToolID As String, ByVal tinNumber As String, ByVal taxPeriod As String, ByVal du_year As String, ByVal du_month As String, ByVal du_quarter As String, ByVal NoOfchallan As String, ByVal ChallanAmt As String, ByVal PanNo As String, ByVal ExpectedDateOfUploading As String, ByVal ReturnFormName As String, ByVal ExpectedRecords As String, ByVal IsDigitisedByFC As String) As String
        If Not FcProves(FCUserID, FCPwd, Key) Then Return WrongFcPassword
        Dim Tin As String = Trim(tinNumber)
        Dim Problem As String = Unregistered(Tin)
        If Problem = "" Then Problem = PanProblem(Tin, PanNo)
        If Problem = "" Then Problem = PeriodProblem(du_year, taxPeriod, du_month, du_quarter)
        If Problem = "" AndAlso Not IsNumeric(ChallanAmt) Then Problem = "Challan Amount must be numeric."
        If Problem <> "" Then Return Problem
        Dim Earlier As FiledReturn = Existing(Tin, du_year, taxPeriod, du_month, du_quarter)
        If Earlier IsNot Nothing Then Return AlreadyFiled(Earlier)
        Dim Filed As FiledReturn = Issue(Tin, du_year, taxPeriod, du_month, du_quarter)
        Filed.Fc = Centres(FCUserID).GetAttribute("Id")
        Filed.Token = Filed.Fc & "-" & Sequence.ToString("000000")
        Filed.Pan = UCase(PanNo.Trim()) : Filed.ChallanAmount = Trim(ChallanAmt) : Filed.ExpectedDate = ExpectedDateOfUploading
        Filed.ReturnForm = ReturnFormName : Filed.ExpectedRecords = Trim(ExpectedRecords) : Filed.DigitisedByFC = IsDigitisedByFC
        Filed.Verified = True
        Return Filed.Receipt
    End Function

    ''' <summary>The receipt number behind the FC's temporary token, or why there is none.</summary>
    Public Function ifFCReceiptExist(ByVal TempRcNo As String, ByVal FCID As String) As String
        Dim Filed As FiledReturn = Returns.Values.FirstOrDefault(Function(r) r.Token IsNot Nothing AndAlso String.Equals(r.Token, Trim(TempRcNo), StringComparison.OrdinalIgnoreCase))
        If Filed Is Nothing Then Return "Invalid Temporary Receipt Number " & TempRcNo & "."
        If Not String.Equals(Filed.Fc, Trim(FCID), StringComparison.OrdinalIgnoreCase) Then Return "Temporary Receipt Number " & TempRcNo & " was not issued by Facilitation Center " & FCID & "."
        Return Filed.Receipt
    End Function

    ''' <summary>Stores a form on a receipt the FC took; the FC proves its password with FC id &amp; password.</summary>
    Public Function FC_New_UploadRemXmlFile(ByVal fileContents As XmlElement, ByVal FcUserName As String, ByVal Receipt As String, ByVal tabName As String, ByVal FieldStore As String, ByVal ToolID As String, ByVal PWD As String, ByVal key As String, ByVal Isvalidated As Boolean, ByVal IsDigitallySign As Boolean, ByVal ThumbPrint As String, ByVal CertName As String, ByVal SerialNo As String) As String
        Dim Problem As String = ""
        Dim Filed As FiledReturn = FcReturn(Receipt, Trim(FcUserName), Problem)
        If Filed Is Nothing Then Return Problem
        If Not (PWD = "-" AndAlso Isvalidated AndAlso Filed.Verified) AndAlso Not FcProves(Trim(FcUserName), PWD, key, True) Then Return WrongFcPassword
        Return Store(Filed, fileContents, FieldStore, IsDigitallySign, ThumbPrint)
    End Function

    ''' <summary>Files a zero details return on a receipt the FC took.</summary>
    Public Function FC_ZeroReturn(ByVal FCUserID As String, ByVal EncryptedPass As String, ByVal Key As String, ByVal ReceiptNo As String, ByVal FormName As String, ByVal tinNumber As String, ByVal du_year As String, ByVal taxPeriod As String, ByVal du_month As String, ByVal du_quarter As String, ByVal ITCBFrwd As String, ByVal ITCCFrwd As String) As String
        If Not FcProves(FCUserID, EncryptedPass, Key) Then Return WrongFcPassword
        Dim Problem As String = ""
        Dim Filed As FiledReturn = FcReturn(ReceiptNo, FCUserID, Problem)
        If Filed Is Nothing Then Return Problem
        If Filed.Tin <> Trim(tinNumber) OrElse Not Filed.IsFor(du_year, taxPeriod, du_month, du_quarter) Then
            Return "TIN or tax period differs from those of Receipt Number " & ReceiptNo & "."
        End If
        If Not IsNumeric(ITCBFrwd) OrElse Not IsNumeric(ITCCFrwd) OrElse Val(ITCBFrwd) <> Val(ITCCFrwd) Then
            Return "Zero Detail Return is not allowed: ITC brought forward and ITC carried forward differ."
        End If
        Dim Zero As New XmlDocument
        Zero.LoadXml("<return_main><Record><net_tax>0.00</net_tax></Record></return_main>")
        Filed.Forms(FormName) = Records(Zero.DocumentElement)
        Filed.IsZero = True
        Return "Success"
    End Function

    ''' <summary>The FC's temporary receipt: a "Data" table with what Reports prints, or an "Error" table.</summary>
    Public Function FC_TemporaryReceiptReport(ByVal ReceiptNo As String, ByVal FCUserId As String, ByVal FcPwd As String, ByVal key As String) As DataSet
        If Not FcProves(FCUserId, FcPwd, key) Then Return Table("Error", "Message", WrongFcPassword)
        Dim Problem As String = ""
        Dim Filed As FiledReturn = FcReturn(ReceiptNo, FCUserId, Problem)
        If Filed Is Nothing Then Return Table("Error", "Message", Problem)
        Dim Dealer As XmlElement = Dealers(Filed.Tin), Fc As XmlElement = Centres(Filed.Fc)
        Return Table("Data", "temptokennumber", Filed.Token, "appl_date", Filed.Issued.ToString("dd/MM/yyyy"), "tin_no", Filed.Tin,
            "du_year", Filed.Year, "buss_name_style", Dealer.GetAttribute("Name"), "period", Filed.Period, "off_add1", Dealer.GetAttribute("Address"),
            "du_month", Filed.Month, "du_quarter", Filed.Quarter, "officename", Dealer.GetAttribute("Office"), "returnForm", Filed.ReturnForm,
            "challan_amount", Filed.ChallanAmount, "ExpectedUploadDate", Filed.ExpectedDate, "panno", Filed.Pan,
            "expecteddigitisedrecords", Filed.ExpectedRecords, "User_id", Filed.Fc, "FC_name", Fc.GetAttribute("Name"),
            "FC_address", Fc.GetAttribute("Address"), "DigitisedByFC", Filed.DigitisedByFC)
    End Function

    ''' <summary>
    ''' The acknowledgement of a return the FC uploaded: a "Data" table with the rows counted for
    ''' each annexure, or an "Error" table with the reason.
    ''' </summary>
    Public Function FC_AcknowledgementReport(ByVal Receipt_no As String, ByVal FCUserId As String, ByVal FcPwd As String, ByVal key As String, ByVal FormName As String) As DataSet
        If Not FcProves(FCUserId, FcPwd, key) Then Return Table("Error", "Message", WrongFcPassword)
        Dim Problem As String = ""
        Dim Filed As FiledReturn = FcReturn(Receipt_no, FCUserId, Problem)
        If Filed Is Nothing Then Return Table("Error", "Message", Problem)
        If UCase(Replace(Filed.ReturnForm, "-", "")) <> UCase(FormName) Then Return Table("Error", "Message", "Receipt Number " & Receipt_no & " is not a " & FormName & " return.")
        Dim Main As List(Of XmlElement) = Nothing
        If Not Filed.Forms.TryGetValue("Form24Main", Main) AndAlso Not Filed.Forms.TryGetValue("Form24ReturnMain", Main) Then
            Return Table("Error", "Message", "No return has been uploaded on Receipt Number " & Receipt_no & ".")
        End If
        Dim Dealer As XmlElement = Dealers(Filed.Tin), Fc As XmlElement = Centres(Filed.Fc)
        Return Table("Data", "tin_no", Filed.Tin, "buss_name_style", Dealer.GetAttribute("Name"), "off_add1", Dealer.GetAttribute("Address"),
            "OfficeName", Dealer.GetAttribute("Office"), "du_year", Filed.Year, "OrgRevised", If(Filed.MainUploads > 1, "R", "O"),
            "period", Filed.Period, "du_month", Filed.Month, "du_quarter", Filed.Quarter, "nettax", Amount(Main(0), "net_tax").ToString("0.00"),
            "AnnexureACount", Filed.Count("Form24AnnxA"), "AnnexureBCount", Filed.Count("Form24AnnxB"), "AnnexureA1Count", Filed.Count("Form24AnnxA1"),
            "AnnexureA2Count", Filed.Count("Form24AnnxA2"), "AnnexureB1Count", Filed.Count("Form24AnnxB1"), "AnnexureCCount", Filed.Count("Form24AnnxC"),
            "AnnexureDCount", Filed.Count("Form24AnnxD"), "AnnexureECount", Filed.Count("Form24AnnxE"), "AnnexureFCount", Filed.Count("Form24AnnxF"),
            "CommAgentCount", Filed.Count("FORM24COMMAGENT"), "DigitisedByFC", Filed.DigitisedByFC, "FC_Name", Fc.GetAttribute("Name"),
            "FC_address", Fc.GetAttribute("Address"))
    End Function

#End Region

End Class
