Imports System
Imports System.Data
Imports System.Web
Imports System.IO
Imports System.Windows.Forms
Imports System.Xml
Imports System.Double
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Data.OleDb
Imports System.Web.HttpContext
Imports Ionic.Zip
Imports System.Convert
''' <summary>
''' Every check call writes through the same XMLFile and ErrorFile fields and the same header
''' globals, so check calls must not overlap; the state one call leaves behind lasts until the next
''' call replaces it.
''' </summary>
Module Validate
    ''' <summary>
    ''' Scratch text that each Func* check clears, fills and returns. The next check overwrites it,
    ''' so callers use the returned string rather than reading this field.
    ''' </summary>
    Dim FuncError As String
    ''' <summary>
    ''' Messages for the cell being checked. The check calls clear it before every column and append
    ''' the text returned by the matching Func* check, and OpenRootTag also appends to it when it
    ''' gets an unknown flag.
    ''' </summary>
    Dim ErrorMessage As String
    ''' <summary>
    ''' Receives the zero-padded value when FuncTin or FuncSTin meets a 10-character TIN that does
    ''' not start with 0. Nothing is added to the error text in that case, so such a value passes
    ''' the length rule.
    ''' </summary>
    Dim ExcelValue As String
    ''' <summary>
    ''' Header values of the sheet being checked. CheckValues and CheckGridValues take them from
    ''' columns 0 to 4 of the first row, and ChkMainForm takes them from column 1 of rows 0 to 4.
    ''' FuncTin, FuncYear, FuncPeriod, FuncMonth, FuncQuarter and FuncSTin compare against them, and
    ''' FuncPeriod also reads MonthGlobal and QuarterGlobal to decide which month and quarter values
    ''' its period allows.
    ''' </summary>
    Public TinGlobal, YearGlobal, PeriodGlobal, MonthGlobal, QuarterGlobal As String
    Public Filename, XMLFileName1, XMLFileName2, path1, ZIPXMLName As String
    ''' <summary>
    ''' The check calls create their XML and error streams through its CreateTextFile method, so a
    ''' call that reaches its file-opening step while fso1 is Nothing stops there.
    ''' </summary>
    Public fso1 As Scripting.FileSystemObject
    ''' <summary>
    ''' Open only while a check call runs: the call creates it, writes the declaration, the records
    ''' and the root tags, then closes it and sets it to Nothing. GenerateXML, OpenRootTag and
    ''' CloseRootTag also write to it.
    ''' </summary>
    Public XMLFile As Scripting.TextStream
    ''' <summary>
    ''' Error text of the running check: one header line for each failing row, followed by one
    ''' indented line for each failing column of that row.
    ''' </summary>
    Dim ErrorFile As Scripting.TextStream
    Public FolderCHK As String
    Public XMLFolderPath As String
    Public ProcessCount As Integer
    Public ChkInstance As Boolean
    Public DIRName As String
    ''' <summary>
    ''' Set at the start of each check call and used at its end to delete whichever file is not
    ''' kept. An XMLRootTag outside the listed cases opens no files and leaves these paths as they
    ''' were, so the first write has no stream to go to.
    ''' </summary>
    Dim ErrorFilePath, XmlFilePath As String
    Dim FileUploadRef As New FileUpload.UploadXmlFile()
    ''' <summary>
    ''' Row side of each sheet's error pairs. Entry k here and entry k of the matching ColErr list
    ''' together give the zero-based DataTable row and column of one failing cell, added once per
    ''' failing cell per check call. Nothing in this module clears these lists, so entries from
    ''' earlier calls stay until the caller removes them.
    ''' </summary>
    Public RowErrTaxDtlS As New ArrayList()
    Public RowErrTaxDtlP As New ArrayList()
    Public RowErrAnnxA As New ArrayList()
    Public RowErrAnnxA1 As New ArrayList()
    Public RowErrAnnxA2 As New ArrayList()
    Public RowErrAnnxB As New ArrayList()
    Public RowErrAnnxB1 As New ArrayList()
    Public RowErrAnnxC As New ArrayList()
    Public RowErrAnnxD As New ArrayList()
    Public RowErrAnnxE As New ArrayList()
    Public RowErrAnnxF As New ArrayList()
    Public RowErrcommAgent As New ArrayList()
    Public RowErrMainFrm As New ArrayList()
    Public RowErrVatNonVat As New ArrayList()
    Public RowErrBankDtl As New ArrayList()

    ''' <summary>
    ''' Column side of the error pairs. ChkMainForm records column 1 for every error, since the main
    ''' form keeps each value in column 1 of its own row.
    ''' </summary>
    Public ColErrTaxDtlS As New ArrayList()
    Public ColErrTaxDtlP As New ArrayList()
    Public ColErrAnnxA As New ArrayList()
    Public ColErrAnnxA1 As New ArrayList()
    Public ColErrAnnxA2 As New ArrayList()
    Public ColErrAnnxB As New ArrayList()
    Public ColErrAnnxB1 As New ArrayList()
    Public ColErrAnnxC As New ArrayList()
    Public ColErrAnnxD As New ArrayList()
    Public ColErrAnnxE As New ArrayList()
    Public ColErrAnnxF As New ArrayList()
    Public ColErrcommAgent As New ArrayList()
    Public ColErrMainFrm As New ArrayList()
    Public ColErrVatNonVat As New ArrayList()
    Public ColErrBankDtl As New ArrayList()
    ''' <summary>
    ''' The type, length, name and tag lists each sheet was last checked with, by root tag, so that
    ''' GridData checks the corrected rows by the same rules.
    ''' </summary>
    Public GridColumnLists As New Dictionary(Of String, ArrayList())
    ''' <summary>
    ''' Commodity code lookup. ChkCommCode compares codes against column 0 of Tables(0), so that
    ''' table must be loaded before any sheet with a CommCode column is checked.
    ''' </summary>
    Public DSXML As New DataSet
    ''' <summary>
    ''' Checks every cell of a grid sheet and writes the sheet as XML in one pass. ColumnType,
    ''' ColumnLength, ColumnName and ColumnXmlTag are parallel lists with one entry per checked
    ''' column; the column loop runs over ColumnType.Count, so DTab needs at least that many
    ''' columns. Each row becomes a Record element, and any error text for a cell goes to the error
    ''' file under its spreadsheet line number. Returns True only when no cell failed; an empty
    ''' table returns False and creates no files.
    ''' </summary>
    Public Function CheckValues(ByVal DTab As DataTable, ByVal ColumnType As ArrayList, ByVal ColumnLength As ArrayList, ByVal ColumnName As ArrayList, ByVal ColumnXmlTag As ArrayList, ByVal XMLRootTag As String, ByVal DirectoryName As String) As Boolean
        Dim ErrMessageBox As Boolean = False
        Dim ErrMsgCol As Boolean
        Dim EachValue As String
        Dim ArrayData() As String
        If DTab.Rows.Count > 0 Then

            ' Each supported root tag has fixed error and XML file names under
            ' DirectoryName\Form24Errors and DirectoryName\XML. Passing True to CreateTextFile
            ' overwrites files from an earlier run, and both folders must already exist.
            Select Case XMLRootTag
                Case "return_main"
                    ErrorFilePath = DirectoryName & "\Form24Errors\" & "Form24MainForm" & ".txt"
                    XmlFilePath = DirectoryName & "\XML\Form24MainForm.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)
                Case "vat_nonvat_purchase_sale_detail"
                    ErrorFilePath = DirectoryName & "\Form24Errors\" & "Form24VatNonVat" & ".txt"
                    XmlFilePath = DirectoryName & "\XML\Form24VatNonVat.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)
                Case "Form24TaxS"
                    ErrorFilePath = DirectoryName & "\Form24Errors\" & "Form24TaxDetail-Sale" & ".txt"
                    XmlFilePath = DirectoryName & "\XML\Form24TaxDetailS.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)
                Case "Form24TaxP"
                    ErrorFilePath = DirectoryName & "\Form24Errors\" & "Form24TaxDetailP" & ".txt"
                    XmlFilePath = DirectoryName & "\XML\Form24TaxDetailP.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)
                Case "vat_bank_detail"
                    ErrorFilePath = DirectoryName & "\Form24Errors\" & "Form24BankDetail" & ".txt"
                    XmlFilePath = DirectoryName & "\XML\Form24BankDetail.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)
                Case "Form24AnnxA"
                    ErrorFilePath = DirectoryName & "\Form24Errors\" & "Form24AnnexureA" & ".txt"
                    XmlFilePath = DirectoryName & "\XML\Form24AnnexureA.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)
                Case "Form24AnnxA1"
                    ErrorFilePath = DirectoryName & "\Form24Errors\" & "Form24AnnexureA1" & ".txt"
                    XmlFilePath = DirectoryName & "\XML\Form24AnnexureA1.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)
                Case "Form24AnnxA2"
                    ErrorFilePath = DirectoryName & "\Form24Errors\" & "Form24AnnexureA2" & ".txt"
                    XmlFilePath = DirectoryName & "\XML\Form24AnnexureA2.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)
                Case "Form24AnnxB"
                    ErrorFilePath = DirectoryName & "\Form24Errors\" & "Form24AnnexureB" & ".txt"
                    XmlFilePath = DirectoryName & "\XML\Form24AnnexureB.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)
                Case "Form24AnnxB1"
                    ErrorFilePath = DirectoryName & "\Form24Errors\" & "Form24AnnexureB1" & ".txt"
                    XmlFilePath = DirectoryName & "\XML\Form24AnnexureB1.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)
                Case "Form24AnnxC"
                    ErrorFilePath = DirectoryName & "\Form24Errors\" & "Form24AnnxC" & ".txt"
                    XmlFilePath = DirectoryName & "\XML\Form24AnnxC.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)
                Case "Form24AnnxD"
                    ErrorFilePath = DirectoryName & "\Form24Errors\" & "Form24AnnxD" & ".txt"
                    XmlFilePath = DirectoryName & "\XML\Form24AnnxD.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)
                Case "Form24AnnxE"
                    ErrorFilePath = DirectoryName & "\Form24Errors\" & "Form24AnnxE" & ".txt"
                    XmlFilePath = DirectoryName & "\XML\Form24AnnxE.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)
                Case "Form24AnnxF"
                    ErrorFilePath = DirectoryName & "\Form24Errors\" & "Form24AnnxF" & ".txt"
                    XmlFilePath = DirectoryName & "\XML\Form24AnnxF.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)
                Case "Form24CommAgent"
                    ErrorFilePath = DirectoryName & "\Form24Errors\" & "Form24CommAgent" & ".txt"
                    XmlFilePath = DirectoryName & "\XML\Form24CommAgent.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)
                Case Else

            End Select

            ' The declaration and the root element are written before any row and the closing root
            ' tag after the last one, so a run that completes leaves a single well-formed document
            ' for ReadXmlSafe.
            XMLFile.WriteLine("<?xml version='1.0'?>")
            XMLFile.WriteLine("<" & XMLRootTag & ">")

            For i As Integer = 0 To DTab.Rows.Count - 1
                ErrMsgCol = False
                XMLFile.WriteLine("<Record>")
                For j As Integer = 0 To ColumnType.Count - 1
                    EachValue = String.Empty
                    ErrorMessage = String.Empty
                    ' For each column of row 0, the five header globals are reloaded from columns
                    ' 0 to 4 before that column is checked, so the sheet needs at least five
                    ' columns and the first row's header cells are compared with themselves. Later
                    ' rows keep the first row's values, so their header cells must match the first
                    ' row wherever a check compares with a global.
                    If i = 0 Then
                        TinGlobal = Trim(IIf(IsDBNull(DTab.Rows(0)(0)), "", DTab.Rows(0)(0)))
                        YearGlobal = Trim(IIf(IsDBNull(DTab.Rows(0)(1)), "", DTab.Rows(0)(1)))
                        PeriodGlobal = Trim(IIf(IsDBNull(DTab.Rows(0)(2)), "", DTab.Rows(0)(2)))
                        MonthGlobal = Trim(IIf(IsDBNull(DTab.Rows(0)(3)), "", DTab.Rows(0)(3)))
                        QuarterGlobal = Trim(IIf(IsDBNull(DTab.Rows(0)(4)), "", DTab.Rows(0)(4)))

                        ' A 10-character TIN that does not start with 0 gets a leading zero, so
                        ' 1234567890 becomes 01234567890. TIN cells below are padded the same way,
                        ' which keeps both sides of the Dealer TIN comparison in the same form.
                        If Mid(TinGlobal, 1, 1) <> "0" And Len(TinGlobal) = 10 Then TinGlobal = "0" & TinGlobal
                    End If

                    ' DBNull cells become empty strings, so a blank cell reaches the blank test of
                    ' its check instead of failing on conversion. Surrounding spaces are trimmed
                    ' before the value is both checked and written.
                    EachValue = Trim(IIf(IsDBNull(DTab.Rows(i)(j)), "", DTab.Rows(i)(j)))

                    ' Padding happens before the check and before the value is written, so the XML
                    ' holds the padded TIN.
                    If ColumnType(j) = "TIN" Or ColumnType(j) = "STin" Then
                        If Mid(EachValue, 1, 1) <> "0" And Len(EachValue) = 10 Then EachValue = "0" & EachValue
                    End If


                    ' Each type name runs at most one check, since the names are distinct. A type
                    ' with no matching If is not checked but is still written to the XML.
                    ' ColumnLength(j) is passed as the allowed or exact length, and ColumnName(j)
                    ' is used in the messages.
                    If ColumnType(j) = "TIN" Then ErrorMessage = ErrorMessage & FuncTin(EachValue, ColumnLength(j), ColumnName(j))
                    If ColumnType(j) = "AYear" Then ErrorMessage = ErrorMessage & FuncYear(EachValue, ColumnLength(j), ColumnName(j))
                    If ColumnType(j) = "TPeriod" Then ErrorMessage = ErrorMessage & FuncPeriod(EachValue, ColumnLength(j), ColumnName(j))
                    If ColumnType(j) = "Month" Then ErrorMessage = ErrorMessage & FuncMonth(EachValue, ColumnLength(j), ColumnName(j))
                    If ColumnType(j) = "Quarter" Then ErrorMessage = ErrorMessage & FuncQuarter(EachValue, ColumnLength(j), ColumnName(j))
                    ' Single-digit day and month parts are zero-padded so that FuncDate finds
                    ' slashes at positions 3 and 6; for example, 5/7/2012 becomes 05/07/2012, and
                    ' the padded form is what goes into the XML. Only slash-separated values are
                    ' split here. A value such as 5-7-2012 stays eight characters, and although
                    ' FuncDate turns its dashes into slashes, it then fails the separator test at
                    ' position 3.
                    If ColumnType(j) = "Date" Then
                        If Not String.IsNullOrEmpty(EachValue) Then
                            ArrayData = Split(EachValue, "/")
                            If ArrayData.Length() = 3 Then
                                If Len(ArrayData(0)) = 1 Then ArrayData(0) = "0" & ArrayData(0)
                                If Len(ArrayData(1)) = 1 Then ArrayData(1) = "0" & ArrayData(1)
                                EachValue = ArrayData(0) & "/" & ArrayData(1) & "/" & ArrayData(2)
                            End If
                        End If
                        ErrorMessage = ErrorMessage & FuncDate(EachValue, ColumnLength(j), ColumnName(j))
                    End If
                    If ColumnType(j) = "Char" Then ErrorMessage = ErrorMessage & FuncCharChk(EachValue, ColumnLength(j), ColumnName(j))
                    If ColumnType(j) = "Number" Then ErrorMessage = ErrorMessage & FuncNumericChkWithMaxLen(EachValue, ColumnLength(j), ColumnName(j))
                    If ColumnType(j) = "NegNumber" Then ErrorMessage = ErrorMessage & FuncWithNegValues(EachValue, ColumnLength(j), ColumnName(j))
                    If ColumnType(j) = "NumberWithFixLen" Then ErrorMessage = ErrorMessage & FuncNumericChkWithFixLen(EachValue, ColumnLength(j), ColumnName(j))
                    If ColumnType(j) = "AnnexureType" Then ErrorMessage = ErrorMessage & FuncAnnexureTypeAB(EachValue, ColumnLength(j), ColumnName(j))
                    If ColumnType(j) = "SaleOrPurchase" Then ErrorMessage = ErrorMessage & FuncSaleOrPurchase(EachValue, ColumnLength(j), ColumnName(j))
                    If ColumnType(j) = "CommCode" Then ErrorMessage = ErrorMessage & FuncCommCode(EachValue, ColumnLength(j), ColumnName(j))
                    If ColumnType(j) = "Type" Then ErrorMessage = ErrorMessage & FuncType(EachValue, ColumnLength(j), ColumnName(j))
                    If ColumnType(j) = "STin" Then ErrorMessage = ErrorMessage & FuncSTin(EachValue, ColumnLength(j), ColumnName(j))
                    If ColumnType(j) = "EXUPTin" Then ErrorMessage = ErrorMessage & FuncEXUPTin(EachValue, ColumnLength(j), ColumnName(j))
                    ' A column with an empty ColumnName is still checked but left out of the XML.
                    If Not ColumnName(j) = String.Empty Then
                        ' Values are escaped, so a "<" or ">" in a text cell still leaves a file
                        ' ReadXmlSafe can load.
                        XMLFile.WriteLine("<" & ColumnXmlTag(j) & ">" & System.Security.SecurityElement.Escape(EachValue) & "</" & ColumnXmlTag(j) & ">")
                    End If

                    If Not String.IsNullOrEmpty(ErrorMessage) Then

                        If ErrMsgCol = False Then
                            ErrorFile.WriteLine("Errors in Line Number : " & i + 2 & vbCrLf)
                            ErrMsgCol = True
                        End If
                        ErrorFile.WriteLine("   " & ErrorMessage)
                        ErrMessageBox = True

                        ' The failing cell's row and column are added to the list pair for this
                        ' root tag, one entry each, so the two lists in a pair stay the same
                        ' length.
                        Select Case XMLRootTag
                            Case "return_main"
                                RowErrMainFrm.Add(i)
                                ColErrMainFrm.Add(j)
                            Case "vat_nonvat_purchase_sale_detail"
                                RowErrVatNonVat.Add(i)
                                ColErrVatNonVat.Add(j)
                            Case "Form24TaxS"
                                RowErrTaxDtlS.Add(i)
                                ColErrTaxDtlS.Add(j)
                            Case "Form24TaxP"
                                RowErrTaxDtlP.Add(i)
                                ColErrTaxDtlP.Add(j)
                            Case "vat_bank_detail"
                                RowErrBankDtl.Add(i)
                                ColErrBankDtl.Add(j)
                            Case "Form24AnnxA"
                                RowErrAnnxA.Add(i)
                                ColErrAnnxA.Add(j)
                            Case "Form24AnnxA1"
                                RowErrAnnxA1.Add(i)
                                ColErrAnnxA1.Add(j)
                            Case "Form24AnnxA2"
                                RowErrAnnxA2.Add(i)
                                ColErrAnnxA2.Add(j)
                            Case "Form24AnnxB"
                                RowErrAnnxB.Add(i)
                                ColErrAnnxB.Add(j)
                            Case "Form24AnnxB1"
                                RowErrAnnxB1.Add(i)
                                ColErrAnnxB1.Add(j)
                            Case "Form24AnnxC"
                                RowErrAnnxC.Add(i)
                                ColErrAnnxC.Add(j)
                            Case "Form24AnnxD"
                                RowErrAnnxD.Add(i)
                                ColErrAnnxD.Add(j)
                            Case "Form24AnnxE"
                                RowErrAnnxE.Add(i)
                                ColErrAnnxE.Add(j)
                            Case "Form24AnnxF"
                                RowErrAnnxF.Add(i)
                                ColErrAnnxF.Add(j)
                            Case "Form24CommAgent"
                                RowErrcommAgent.Add(i)
                                ColErrcommAgent.Add(j)
                        End Select

                    End If

                Next

                XMLFile.WriteLine("</Record>")

            Next

            XMLFile.WriteLine("</" & XMLRootTag & ">")

            ' Closing both streams flushes everything written before the Kill below deletes one of
            ' the two files. Because fso1 is released here, the caller must assign a new
            ' FileSystemObject before the next check call.
            fso1 = Nothing
            XMLFile.Close()
            ErrorFile.Close()
            XMLFile = Nothing
            ErrorFile = Nothing

            ' Only one file is kept. If any cell failed, the XML is deleted and the error file
            ' stays; otherwise the error file is deleted and the XML is zipped into
            ' DirectoryName\ZIP\ under its own base name, so Form24AnnexureA.xml becomes
            ' Form24AnnexureA.zip. The XML itself stays in the XML folder, where ValidateExcelData
            ' reads it.
            If ErrMessageBox Then
                Kill(XmlFilePath)
                CheckValues = False
            Else
                Kill(ErrorFilePath)
                CreateZipFile(DirectoryName & "\ZIP\", Path.GetFileNameWithoutExtension(XmlFilePath) & ".zip", XmlFilePath)
                CheckValues = True
            End If

        End If


    End Function
    ''' <summary>
    ''' Checks the main form, which has one field per row: column 1 of row i holds the value, and
    ''' entry i of each column list describes it, so the lists need an entry for every row. All
    ''' values go into a single Record element. STin and EXUPTin types are padded but not checked
    ''' here. The return value and file handling follow CheckValues, except that the zip is named
    ''' Form24MainForm.zip whatever the XML path.
    ''' </summary>
    Public Function ChkMainForm(ByVal DTab As DataTable, ByVal ColumnType As ArrayList, ByVal ColumnLength As ArrayList, ByVal ColumnName As ArrayList, ByVal ColumnXmlTag As ArrayList, ByVal XMLRootTag As String, ByVal DirectoryName As String) As Boolean

        Dim ErrMessageBox As Boolean = False
        Dim ErrMsgCol As Boolean
        Dim EachValue As String
        Dim ArrayData() As String
        If DTab.Rows.Count > 0 Then
            ErrMsgCol = False
            ErrorFilePath = DirectoryName & "\Form24Errors\" & "Form24MainForm" & ".txt"
            XmlFilePath = DirectoryName & "\XML\Form24MainForm.xml"
            XMLFile = fso1.CreateTextFile(XmlFilePath, True)
            ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)

            XMLFile.WriteLine("<?xml version='1.0'?>")
            XMLFile.WriteLine("<" & XMLRootTag & ">")
            XMLFile.WriteLine("<Record>")

            ' The sheet needs at least five rows for these reads. Reading the header values before
            ' the loop means FuncPeriod already sees the month and quarter when their rows come
            ' after the period row.
            TinGlobal = Trim(IIf(IsDBNull(DTab.Rows(0)(1)), "", DTab.Rows(0)(1)))
            YearGlobal = Trim(IIf(IsDBNull(DTab.Rows(1)(1)), "", DTab.Rows(1)(1)))
            PeriodGlobal = Trim(IIf(IsDBNull(DTab.Rows(2)(1)), "", DTab.Rows(2)(1)))
            MonthGlobal = Trim(IIf(IsDBNull(DTab.Rows(3)(1)), "", DTab.Rows(3)(1)))
            QuarterGlobal = Trim(IIf(IsDBNull(DTab.Rows(4)(1)), "", DTab.Rows(4)(1)))

            If Mid(TinGlobal, 1, 1) <> "0" And Len(TinGlobal) = 10 Then TinGlobal = "0" & TinGlobal

            For i As Integer = 0 To DTab.Rows.Count - 1

                ErrMsgCol = False
                EachValue = String.Empty
                ErrorMessage = String.Empty
                EachValue = Trim(IIf(IsDBNull(DTab.Rows(i)(1)), "", DTab.Rows(i)(1)))

                If ColumnType(i) = "TIN" Or ColumnType(i) = "STin" Then
                    If Mid(EachValue, 1, 1) <> "0" And Len(EachValue) = 10 Then EachValue = "0" & EachValue
                End If


                ' In these single-line Ifs the colon keeps both statements under the condition.
                ' The global is set to the cell's own value before the check, so the comparison
                ' inside FuncTin, FuncYear and the others is made against the value itself, and
                ' the row is held only to the format rules.
                If ColumnType(i) = "TIN" Then TinGlobal = EachValue : ErrorMessage = ErrorMessage & FuncTin(EachValue, ColumnLength(i), ColumnName(i))
                If ColumnType(i) = "AYear" Then YearGlobal = EachValue : ErrorMessage = ErrorMessage & FuncYear(EachValue, ColumnLength(i), ColumnName(i))
                If ColumnType(i) = "TPeriod" Then PeriodGlobal = EachValue : ErrorMessage = ErrorMessage & FuncPeriod(EachValue, ColumnLength(i), ColumnName(i))
                If ColumnType(i) = "Month" Then MonthGlobal = EachValue : ErrorMessage = ErrorMessage & FuncMonth(EachValue, ColumnLength(i), ColumnName(i))
                If ColumnType(i) = "Quarter" Then QuarterGlobal = EachValue : ErrorMessage = ErrorMessage & FuncQuarter(EachValue, ColumnLength(i), ColumnName(i))
                If ColumnType(i) = "Date" Then
                    If Not String.IsNullOrEmpty(EachValue) Then
                        ArrayData = Split(EachValue, "/")
                        If ArrayData.Length() = 3 Then
                            If Len(ArrayData(0)) = 1 Then ArrayData(0) = "0" & ArrayData(0)
                            If Len(ArrayData(1)) = 1 Then ArrayData(1) = "0" & ArrayData(1)
                            EachValue = ArrayData(0) & "/" & ArrayData(1) & "/" & ArrayData(2)
                        End If
                    End If
                    ErrorMessage = ErrorMessage & FuncDate(EachValue, ColumnLength(i), ColumnName(i))
                End If
                If ColumnType(i) = "Char" Then ErrorMessage = ErrorMessage & FuncCharChk(Trim(EachValue), ColumnLength(i), ColumnName(i))
                If ColumnType(i) = "Number" Then ErrorMessage = ErrorMessage & FuncNumericChkWithMaxLen(EachValue, ColumnLength(i), ColumnName(i))
                If ColumnType(i) = "NegNumber" Then ErrorMessage = ErrorMessage & FuncWithNegValues(EachValue, ColumnLength(i), ColumnName(i))
                If ColumnType(i) = "NumberWithFixLen" Then ErrorMessage = ErrorMessage & FuncNumericChkWithFixLen(EachValue, ColumnLength(i), ColumnName(i))
                If ColumnType(i) = "AnnexureType" Then ErrorMessage = ErrorMessage & FuncAnnexureTypeAB(EachValue, ColumnLength(i), ColumnName(i))
                If ColumnType(i) = "SaleOrPurchase" Then ErrorMessage = ErrorMessage & FuncSaleOrPurchase(EachValue, ColumnLength(i), ColumnName(i))
                If ColumnType(i) = "CommCode" Then ErrorMessage = ErrorMessage & FuncCommCode(EachValue, ColumnLength(i), ColumnName(i))
                If ColumnType(i) = "Type" Then ErrorMessage = ErrorMessage & FuncType(EachValue, ColumnLength(i), ColumnName(i))

                ' Here a ColumnLength of 0, rather than an empty name, keeps an entry out of the
                ' XML; such rows are still checked.
                If Not CInt(ColumnLength(i)) = 0 Then
                    XMLFile.WriteLine("<" & ColumnXmlTag(i) & ">" & System.Security.SecurityElement.Escape(EachValue) & "</" & ColumnXmlTag(i) & ">")
                End If

                If Not String.IsNullOrEmpty(ErrorMessage) Then
                    If ErrMsgCol = False Then
                        ErrorFile.WriteLine("Errors in Line Number : " & i + 2 & vbCrLf)
                        ErrMsgCol = True
                    End If
                    ErrorFile.WriteLine("   " & ErrorMessage)
                    ErrMessageBox = True


                    ' Only the return_main tag records errors, and it records column 1, the value
                    ' column, every time.
                    Select Case XMLRootTag
                        Case "return_main"
                            RowErrMainFrm.Add(i)
                            ColErrMainFrm.Add(1)
                    End Select
                End If

            Next
            ' One Record wraps all fields, so the main form XML reads back as a one-row table
            ' whose columns follow the row order of the sheet.
            XMLFile.WriteLine("</Record>")
            XMLFile.WriteLine("</" & XMLRootTag & ">")
            fso1 = Nothing
            XMLFile.Close()
            ErrorFile.Close()
            XMLFile = Nothing
            ErrorFile = Nothing
            If ErrMessageBox Then
                Kill(XmlFilePath)
                ChkMainForm = False

            Else

                Kill(ErrorFilePath)
                CreateZipFile(DirectoryName & "\ZIP\", "Form24MainForm" & ".zip", XmlFilePath)
                ChkMainForm = True
            End If
        End If

    End Function
    ''' <summary>
    ''' Same flow as CheckValues for grid sheets. The header globals are filled column by column
    ''' within row 0 (month and quarter with the period), and STin and EXUPTin columns are not
    ''' checked here.
    ''' </summary>
    Public Function CheckGridValues(ByVal DTab As DataTable, ByVal ColumnType As ArrayList, ByVal ColumnLength As ArrayList, ByVal ColumnName As ArrayList, ByVal ColumnXmlTag As ArrayList, ByVal XMLRootTag As String, ByVal DirectoryName As String) As Boolean
        Dim ErrMessageBox As Boolean = False
        Dim ErrMsgCol As Boolean
        Dim EachValue As String
        Dim ArrayData() As String
        If DTab.Rows.Count > 0 Then

            Select Case XMLRootTag
                Case "return_main"
                    ErrorFilePath = DirectoryName & "\Form24Errors\" & "Form24MainForm" & ".txt"
                    XmlFilePath = DirectoryName & "\XML\Form24MainForm.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)
                Case "vat_nonvat_purchase_sale_detail"
                    ErrorFilePath = DirectoryName & "\Form24Errors\" & "Form24VatNonVat" & ".txt"
                    XmlFilePath = DirectoryName & "\XML\Form24VatNonVat.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)
                Case "Form24TaxS"
                    ErrorFilePath = DirectoryName & "\Form24Errors\" & "Form24TaxDetail-Sale" & ".txt"
                    XmlFilePath = DirectoryName & "\XML\Form24TaxDetailS.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)
                Case "Form24TaxP"
                    ErrorFilePath = DirectoryName & "\Form24Errors\" & "Form24TaxDetailP" & ".txt"
                    XmlFilePath = DirectoryName & "\XML\Form24TaxDetailP.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)
                Case "vat_bank_detail"
                    ErrorFilePath = DirectoryName & "\Form24Errors\" & "Form24BankDetail" & ".txt"
                    XmlFilePath = DirectoryName & "\XML\Form24BankDetail.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)
                Case "Form24AnnxA"
                    ErrorFilePath = DirectoryName & "\Form24Errors\" & "Form24AnnexureA" & ".txt"
                    XmlFilePath = DirectoryName & "\XML\Form24AnnexureA.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)
                Case "Form24AnnxA1"
                    ErrorFilePath = DirectoryName & "\Form24Errors\" & "Form24AnnexureA1" & ".txt"
                    XmlFilePath = DirectoryName & "\XML\Form24AnnexureA1.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)
                Case "Form24AnnxA2"
                    ErrorFilePath = DirectoryName & "\Form24Errors\" & "Form24AnnexureA2" & ".txt"
                    XmlFilePath = DirectoryName & "\XML\Form24AnnexureA2.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)
                Case "Form24AnnxB"
                    ErrorFilePath = DirectoryName & "\Form24Errors\" & "Form24AnnexureB" & ".txt"
                    XmlFilePath = DirectoryName & "\XML\Form24AnnexureB.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)
                Case "Form24AnnxB1"
                    ErrorFilePath = DirectoryName & "\Form24Errors\" & "Form24AnnexureB1" & ".txt"
                    XmlFilePath = DirectoryName & "\XML\Form24AnnexureB1.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)
                Case "Form24AnnxC"
                    ErrorFilePath = DirectoryName & "\Form24Errors\" & "Form24AnnxC" & ".txt"
                    XmlFilePath = DirectoryName & "\XML\Form24AnnxC.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)
                Case "Form24AnnxD"
                    ErrorFilePath = DirectoryName & "\Form24Errors\" & "Form24AnnxD" & ".txt"
                    XmlFilePath = DirectoryName & "\XML\Form24AnnxD.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)
                Case "Form24AnnxE"
                    ErrorFilePath = DirectoryName & "\Form24Errors\" & "Form24AnnxE" & ".txt"
                    XmlFilePath = DirectoryName & "\XML\Form24AnnxE.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)
                Case "Form24AnnxF"
                    ErrorFilePath = DirectoryName & "\Form24Errors\" & "Form24AnnxF" & ".txt"
                    XmlFilePath = DirectoryName & "\XML\Form24AnnxF.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)
                Case "Form24CommAgent"
                    ErrorFilePath = DirectoryName & "\Form24Errors\" & "Form24CommAgent" & ".txt"
                    XmlFilePath = DirectoryName & "\XML\Form24CommAgent.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True)
                Case Else

            End Select

            XMLFile.WriteLine("<?xml version='1.0'?>")
            XMLFile.WriteLine("<" & XMLRootTag & ">")

            For i As Integer = 0 To DTab.Rows.Count - 1
                ErrMsgCol = False
                XMLFile.WriteLine("<Record>")
                For j As Integer = 0 To ColumnType.Count - 1
                    EachValue = String.Empty
                    ErrorMessage = String.Empty

                    ' Values from row 0 govern every later row, which is not reloaded. A later
                    ' row's header cells therefore must equal the first row's in any check that
                    ' compares with a global.
                    If i = 0 Then
                        Select Case j
                            Case 0
                                TinGlobal = Trim(IIf(IsDBNull(DTab.Rows(i)(j)), "", DTab.Rows(i)(j)))
                                ' The TIN is padded as soon as it is read, because its own column
                                ' is checked against it next.
                                If Mid(TinGlobal, 1, 1) <> "0" And Len(TinGlobal) = 10 Then TinGlobal = "0" & TinGlobal
                            Case 1
                                YearGlobal = Trim(IIf(IsDBNull(DTab.Rows(i)(j)), "", DTab.Rows(i)(j)))
                            Case 2
                                PeriodGlobal = Trim(IIf(IsDBNull(DTab.Rows(i)(j)), "", DTab.Rows(i)(j)))
                                ' The period is checked against month and quarter, so they are read now.
                                MonthGlobal = Trim(IIf(IsDBNull(DTab.Rows(i)(3)), "", DTab.Rows(i)(3)))
                                QuarterGlobal = Trim(IIf(IsDBNull(DTab.Rows(i)(4)), "", DTab.Rows(i)(4)))
                            ' Month and quarter are read again at their own columns, getting the
                            ' same values that were already stored when the period column came up.
                            Case 3
                                MonthGlobal = Trim(IIf(IsDBNull(DTab.Rows(i)(j)), "", DTab.Rows(i)(j)))
                            Case 4
                                QuarterGlobal = Trim(IIf(IsDBNull(DTab.Rows(i)(j)), "", DTab.Rows(i)(j)))
                        End Select
                    End If

                    EachValue = Trim(IIf(IsDBNull(DTab.Rows(i)(j)), "", DTab.Rows(i)(j)))
                    If ColumnType(j) = "TIN" Or ColumnType(j) = "STin" Then
                        If Mid(EachValue, 1, 1) <> "0" And Len(EachValue) = 10 Then EachValue = "0" & EachValue
                    End If


                    If ColumnType(j) = "TIN" Then ErrorMessage = ErrorMessage & FuncTin(EachValue, ColumnLength(j), ColumnName(j))
                    If ColumnType(j) = "AYear" Then ErrorMessage = ErrorMessage & FuncYear(EachValue, ColumnLength(j), ColumnName(j))
                    If ColumnType(j) = "TPeriod" Then ErrorMessage = ErrorMessage & FuncPeriod(EachValue, ColumnLength(j), ColumnName(j))
                    If ColumnType(j) = "Month" Then ErrorMessage = ErrorMessage & FuncMonth(EachValue, ColumnLength(j), ColumnName(j))
                    If ColumnType(j) = "Quarter" Then ErrorMessage = ErrorMessage & FuncQuarter(EachValue, ColumnLength(j), ColumnName(j))
                    If ColumnType(j) = "Date" Then
                        If Not String.IsNullOrEmpty(EachValue) Then
                            ArrayData = Split(EachValue, "/")
                            If ArrayData.Length() = 3 Then
                                If Len(ArrayData(0)) = 1 Then ArrayData(0) = "0" & ArrayData(0)
                                If Len(ArrayData(1)) = 1 Then ArrayData(1) = "0" & ArrayData(1)
                                EachValue = ArrayData(0) & "/" & ArrayData(1) & "/" & ArrayData(2)
                            End If
                        End If
                        ErrorMessage = ErrorMessage & FuncDate(EachValue, ColumnLength(j), ColumnName(j))
                    End If
                    If ColumnType(j) = "Char" Then ErrorMessage = ErrorMessage & FuncCharChk(EachValue, ColumnLength(j), ColumnName(j))
                    If ColumnType(j) = "Number" Then ErrorMessage = ErrorMessage & FuncNumericChkWithMaxLen(EachValue, ColumnLength(j), ColumnName(j))
                    If ColumnType(j) = "NegNumber" Then ErrorMessage = ErrorMessage & FuncWithNegValues(EachValue, ColumnLength(j), ColumnName(j))
                    If ColumnType(j) = "NumberWithFixLen" Then ErrorMessage = ErrorMessage & FuncNumericChkWithFixLen(EachValue, ColumnLength(j), ColumnName(j))
                    If ColumnType(j) = "AnnexureType" Then ErrorMessage = ErrorMessage & FuncAnnexureTypeAB(EachValue, ColumnLength(j), ColumnName(j))
                    If ColumnType(j) = "SaleOrPurchase" Then ErrorMessage = ErrorMessage & FuncSaleOrPurchase(EachValue, ColumnLength(j), ColumnName(j))
                    If ColumnType(j) = "CommCode" Then ErrorMessage = ErrorMessage & FuncCommCode(EachValue, ColumnLength(j), ColumnName(j))
                    If ColumnType(j) = "Type" Then ErrorMessage = ErrorMessage & FuncType(EachValue, ColumnLength(j), ColumnName(j))
                    ' As in CheckValues, an empty ColumnName keeps a checked column out of the
                    ' XML.
                    If Not ColumnName(j) = String.Empty Then
                        XMLFile.WriteLine("<" & ColumnXmlTag(j) & ">" & System.Security.SecurityElement.Escape(EachValue) & "</" & ColumnXmlTag(j) & ">")
                    End If

                    If Not String.IsNullOrEmpty(ErrorMessage) Then
                        If ErrMsgCol = False Then
                            ErrorFile.WriteLine("Errors in Line Number : " & i + 2 & vbCrLf)
                            ErrMsgCol = True
                        End If
                        ErrorFile.WriteLine("   " & ErrorMessage)
                        ErrMessageBox = True
                        Select Case XMLRootTag
                            Case "return_main"
                                RowErrMainFrm.Add(i)
                                ColErrMainFrm.Add(j)

                            Case "vat_nonvat_purchase_sale_detail"
                                RowErrVatNonVat.Add(i)
                                ColErrVatNonVat.Add(j)
                            Case "Form24TaxS"
                                RowErrTaxDtlS.Add(i)
                                ColErrTaxDtlS.Add(j)
                            Case "Form24TaxP"
                                RowErrTaxDtlP.Add(i)
                                ColErrTaxDtlP.Add(j)
                            Case "vat_bank_detail"
                                RowErrBankDtl.Add(i)
                                ColErrBankDtl.Add(j)
                            Case "Form24AnnxA"
                                RowErrAnnxA.Add(i)
                                ColErrAnnxA.Add(j)
                            Case "Form24AnnxA1"
                                RowErrAnnxA1.Add(i)
                                ColErrAnnxA1.Add(j)
                            Case "Form24AnnxA2"
                                RowErrAnnxA2.Add(i)
                                ColErrAnnxA2.Add(j)
                            Case "Form24AnnxB"
                                RowErrAnnxB.Add(i)
                                ColErrAnnxB.Add(j)
                            Case "Form24AnnxB1"
                                RowErrAnnxB1.Add(i)
                                ColErrAnnxB1.Add(j)
                            Case "Form24AnnxC"
                                RowErrAnnxC.Add(i)
                                ColErrAnnxC.Add(j)
                            Case "Form24AnnxD"
                                RowErrAnnxD.Add(i)
                                ColErrAnnxD.Add(j)
                            Case "Form24AnnxE"
                                RowErrAnnxE.Add(i)
                                ColErrAnnxE.Add(j)
                            Case "Form24AnnxF"
                                RowErrAnnxF.Add(i)
                                ColErrAnnxF.Add(j)
                            Case "Form24CommAgent"
                                RowErrcommAgent.Add(i)
                                ColErrcommAgent.Add(j)
                        End Select
                    End If


                Next
                XMLFile.WriteLine("</Record>")

            Next

            XMLFile.WriteLine("</" & XMLRootTag & ">")

            fso1 = Nothing
            XMLFile.Close()
            ErrorFile.Close()
            XMLFile = Nothing
            ErrorFile = Nothing

            ' The outcome matches CheckValues: only one file is kept, and a clean sheet's zip
            ' takes the XML's base name.
            If ErrMessageBox Then
                Kill(XmlFilePath)
                CheckGridValues = False
            Else
                Kill(ErrorFilePath)
                CreateZipFile(DirectoryName & "\ZIP\", Path.GetFileNameWithoutExtension(XmlFilePath) & ".zip", XmlFilePath)
                CheckGridValues = True
            End If

        End If
    End Function

    ''' <summary>
    ''' Returns an empty string for a valid TIN, otherwise one line per broken rule, each ending in
    ''' a line break; a blank value reports only that it is blank. The comparison with TinGlobal
    ''' runs only when FieldName is exactly Dealer TIN, so it depends on the display name passed in.
    ''' A wrong length is excused only for a 10-character value that does not start with 0: with
    ''' FieldLength 11, 1234567890 passes the length rule, while 0123456789 fails it.
    ''' </summary>
    Public Function FuncTin(ByVal DealerTin As String, ByVal FieldLength As Integer, ByVal FieldName As String) As String
        FuncError = ""
        If String.IsNullOrEmpty(DealerTin) Or DealerTin = "" Then
            FuncError = FuncError & FieldName & " cannot be Blank " & vbCrLf
        Else
            If FieldName = "Dealer TIN" Then
                If Not DealerTin = TinGlobal Then FuncError = FuncError & " Invalid " & FieldName & vbCrLf
            End If
            If Len(DealerTin) <> FieldLength Then
                If Mid(DealerTin, 1, 1) <> "0" And Len(DealerTin) = 10 Then
                    ExcelValue = "0" & DealerTin
                Else
                    FuncError = FuncError & " Length of " & FieldName & " Must be " & FieldLength & vbCrLf

                End If
            End If
            If Not IsNumeric(DealerTin) Then FuncError = FuncError & " " & FieldName & " Must be Numeric." & vbCrLf
        End If
        Return FuncError
    End Function
    ''' <summary>
    ''' Accepts a value equal to YearGlobal made of two four-digit years joined by a dash, with the
    ''' second year one greater than the first. For 2009-2010, Val of 2009 plus 1 equals Val of 2010
    ''' and position 5 is a dash, so it passes; 2009-2011 is reported as invalid. Val reads
    ''' non-numeric text as 0, so abcd-efgh fails the step test. Several rules can fail at once, so
    ''' one bad year can produce several lines.
    ''' </summary>
    Public Function FuncYear(ByVal AssessmentYear As String, ByVal FieldLength As Integer, ByVal FieldName As String) As String
        FuncError = ""
        If String.IsNullOrEmpty(AssessmentYear) Or AssessmentYear = "" Then
            FuncError = FuncError & FieldName & " cannot be Blank " & vbCrLf
        Else
            If Not AssessmentYear = YearGlobal Then FuncError = FuncError & " Invalid " & FieldName & vbCrLf
            If Not Len(AssessmentYear) = FieldLength Then
                FuncError = FuncError & " Length of " & FieldName & " must be " & FieldLength & vbCrLf
            End If
            If Not Val(Mid(AssessmentYear, 1, 4)) + 1 = Val(Mid(AssessmentYear, 6, 4)) Then FuncError = FuncError & " Invalid " & FieldName & vbCrLf
            If Not Mid(AssessmentYear, 5, 1) = "-" Then FuncError = FuncError & " " & FieldName & " Must be in the format 2009-2010" & vbCrLf

        End If
        Return FuncError

    End Function

    ''' <summary>
    ''' The period decides which month and quarter values are allowed, and it reads them from
    ''' MonthGlobal and QuarterGlobal rather than from the cells. Period 1 needs both to be 0,
    ''' period 2 needs a month other than 0 and a quarter of 0, and period 3 needs a month of 0 and
    ''' a quarter other than 0; so period 2 with month 5 and quarter 0 passes, while period 1 with
    ''' month 3 fails. The tests compare text, so a month of 00 counts as not 0. The value must also
    ''' equal PeriodGlobal, have length FieldLength and be 1, 2 or 3.
    ''' </summary>
    Public Function FuncPeriod(ByVal TaxPeriod As String, ByVal FieldLength As Integer, ByVal FieldName As String) As String
        FuncError = ""
        If String.IsNullOrEmpty(TaxPeriod) Or TaxPeriod = "" Then
            FuncError = FuncError & FieldName & " cannot be Blank " & vbCrLf
        Else
            If Not TaxPeriod = PeriodGlobal Then FuncError = FuncError & "Invalid " & FieldName & vbCrLf
            If TaxPeriod = "1" And (Not MonthGlobal = "0" Or Not QuarterGlobal = "0") Then
                FuncError = FuncError & "Month and Quarter must be 0 for Tax Period=1 " & vbCrLf
            ElseIf TaxPeriod = "2" And ((MonthGlobal = "0" Or Not QuarterGlobal = "0")) Then
                FuncError = FuncError & "Month must be between 1 and 12 and Quarter must be 0 for Tax Period=2 " & vbCrLf
            ElseIf TaxPeriod = "3" And ((Not MonthGlobal = "0" Or QuarterGlobal = "0")) Then
                FuncError = FuncError & "Month must be 0 and Quarter must be between 1 and 4 for Tax Period=3 " & vbCrLf
            End If
            If Not Len(TaxPeriod) = FieldLength Then
                FuncError = FuncError & " Length of " & FieldName & "Must be " & FieldLength & vbCrLf
            End If
            If Not TaxPeriod = "1" And Not TaxPeriod = "2" And Not TaxPeriod = "3" Then FuncError = FuncError & " Value of " & FieldName & " Must be 1,2 or 3" & vbCrLf
            If Not IsNumeric(TaxPeriod) Then FuncError = FuncError & " " & FieldName & " Must be Numeric" & vbCrLf
        End If
        Return FuncError

    End Function
    ''' <summary>
    ''' Requires a value equal to MonthGlobal that is numeric and no greater than 12. There is no
    ''' lower bound, so 0, which FuncPeriod requires for periods 1 and 3, passes. A value longer
    ''' than FieldLength gets the range message rather than a length message. The CInt comparison
    ''' runs only for numeric text, so a value such as ab gets the numeric message and nothing more.
    ''' </summary>
    Public Function FuncMonth(ByVal month As String, ByVal FieldLength As Integer, ByVal FieldName As String) As String
        FuncError = ""
        If String.IsNullOrEmpty(month) Or month = "" Then
            FuncError = FuncError & FieldName & " cannot be Blank " & vbCrLf
        Else
            If Not month = MonthGlobal Then FuncError = FuncError & " Invalid " & FieldName & vbCrLf
            If Len(month) > FieldLength Then
                FuncError = FuncError & "  " & FieldName & " must be within the range of 1-12" & vbCrLf
            End If
            If Not IsNumeric(month) Then
                FuncError = FuncError & "  " & FieldName & " must be numeric" & vbCrLf
            End If
            If Not String.IsNullOrEmpty(month) And Not month = "" AndAlso IsNumeric(month) Then
                If CInt(month) > 12 Then
                    FuncError = FuncError & "  " & FieldName & " must be within the range of 1-12 only." & vbCrLf
                End If
            End If
        End If
        Return FuncError
    End Function

    ''' <summary>
    ''' Follows the pattern of FuncMonth with an upper bound of 4 and no lower bound, so 0 passes.
    ''' The comparison quarter &gt; 4 sets text against a number, which implicit conversion turns
    ''' into a numeric comparison, and the IsNumeric guard keeps non-numeric text from reaching it.
    ''' </summary>
    Public Function FuncQuarter(ByVal quarter As String, ByVal FieldLength As Integer, ByVal FieldName As String) As String
        FuncError = ""
        If String.IsNullOrEmpty(quarter) Or quarter = "" Then
            FuncError = FuncError & FieldName & " cannot be Blank " & vbCrLf
        Else
            If Not quarter = QuarterGlobal Then FuncError = FuncError & " Invalid " & FieldName & vbCrLf
            If Len(quarter) > FieldLength Then
                FuncError = FuncError & " Length of " & FieldName & " Must be Maximum " & FieldLength & vbCrLf
            End If
            If Not IsNumeric(quarter) Then FuncError = FuncError & " " & FieldName & " Must be Numeric." & vbCrLf
            If Not String.IsNullOrEmpty(quarter) And Not quarter = "" AndAlso IsNumeric(quarter) Then
                If quarter > 4 Then FuncError = FuncError & " " & FieldName & " Must be in the Range 1-4" & vbCrLf
            End If
        End If
        Return FuncError
    End Function
    ''' <summary>
    ''' Checks a dd/mm/yyyy date after turning dashes and dots into slashes, so 05-07-2012 and
    ''' 05.07.2012 are read as 05/07/2012; the change affects only this check, not the caller's
    ''' value. The separator and digit tests return at once on failure, so the CInt calls below only
    ''' see text that IsNumeric accepts. After that, the day must be 1 to 31, the month 1 to 12 and
    ''' the year at least 1, each tested separately, so 07/13/2012 fails only the month test. The
    ''' length must equal FieldLength exactly.
    ''' </summary>
    Public Function FuncDate(ByVal Fieldvalue As String, ByVal FieldLength As Integer, ByVal FieldName As String) As String
        Fieldvalue = Replace(Fieldvalue, "-", "/")
        Fieldvalue = Replace(Fieldvalue, ".", "/")
        FuncError = ""
        If String.IsNullOrEmpty(Fieldvalue) Or Fieldvalue = "" Then
            FuncError = FuncError & FieldName & " cannot be Blank " & vbCrLf
        Else
            If Not Len(Fieldvalue) = FieldLength Then FuncError = FuncError & " Length of " & FieldName & " Must be maximum.Must be in dd/mm/yyyy format. " & vbCrLf
            If Not Mid(Fieldvalue, 3, 1) = "/" Or Not Mid(Fieldvalue, 6, 1) = "/" Then FuncError = FuncError & " " & FieldName & " Must be in dd/mm/yyyy format." & vbCrLf : Return FuncError
            If Not IsNumeric(Mid(Fieldvalue, 1, 2)) Or Not IsNumeric(Mid(Fieldvalue, 4, 2)) Or Not IsNumeric(Mid(Fieldvalue, 7, 4)) Then FuncError = FuncError & " Invalid " & FieldName & ". Must be valid date in dd/mm/yyyy format." & vbCrLf : Return FuncError
            If CInt(Mid(Fieldvalue, 1, 2)) < 1 Or CInt(Mid(Fieldvalue, 1, 2)) > 31 Then FuncError = FuncError & " Invalid " & FieldName & ". Day must be between 1 and 31." & vbCrLf
            If CInt(Mid(Fieldvalue, 4, 2)) < 1 Or CInt(Mid(Fieldvalue, 4, 2)) > 12 Then FuncError = FuncError & " Invalid " & FieldName & ". Month must be between 1 and 12." & vbCrLf
            If CInt(Mid(Fieldvalue, 7, 4)) < 1 Then FuncError = FuncError & " Invalid " & FieldName & ". Year is Wrong." & vbCrLf

        End If
        Return FuncError
    End Function
    ''' <summary>
    ''' Returns True when the text splits on slashes into parts that build a real DateTime, reading
    ''' pieces(0) as the month and pieces(1) as the day. For example, 02/30/2012 returns False, and
    ''' so does any text with fewer than three parts, because the constructor or the index throws
    ''' and the Catch turns that into False. Parts after the third are ignored.
    ''' </summary>
    Private Function ValidateDate(ByVal dateString As String) As Boolean
        Try
            Dim pieces() As String = dateString.Split(New Char() {"/"c})
            Dim dd As New DateTime(Convert.ToInt32(pieces(2)), Convert.ToInt32(pieces(0)), Convert.ToInt32(pieces(1))) ' Creates an instance of Datetime object with the values passed as parameter 
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Accepts A or B in either case. With FieldLength 1, a value such as AB reports both the
    ''' length rule and the A-or-B rule.
    ''' </summary>
    Public Function FuncAnnexureTypeAB(ByVal Fieldvalue As String, ByVal FieldLength As Integer, ByVal FieldName As String) As String
        FuncError = ""
        If String.IsNullOrEmpty(Fieldvalue) Or Fieldvalue = "" Then
            FuncError = FuncError & FieldName & " cannot be Blank " & vbCrLf
        Else
            If Not Len(Fieldvalue) = FieldLength Then FuncError = FuncError & " Length of " & FieldName & " Must be " & FieldLength & vbCrLf
            If Not UCase(Fieldvalue) = "A" And Not UCase(Fieldvalue) = "B" Then FuncError = FuncError & " " & FieldName & " Must be either A or B" & vbCrLf

        End If
        Return FuncError
    End Function

    ''' <summary>
    ''' Accepts S or P in either case, with the same length rule as FuncAnnexureTypeAB.
    ''' </summary>
    Public Function FuncSaleOrPurchase(ByVal Fieldvalue As String, ByVal FieldLength As Integer, ByVal FieldName As String) As String
        FuncError = ""
        If String.IsNullOrEmpty(Fieldvalue) Or Fieldvalue = "" Then
            FuncError = FuncError & FieldName & " cannot be Blank " & vbCrLf
        Else
            If Not Len(Fieldvalue) = FieldLength Then FuncError = FuncError & " Length of " & FieldName & " Must be " & FieldLength & vbCrLf
            If Not UCase(Fieldvalue) = "S" And Not UCase(Fieldvalue) = "P" Then FuncError = FuncError & " " & FieldName & " Must be either S or P.S for Sale and P for Purchase." & vbCrLf

        End If
        Return FuncError
    End Function

    ''' <summary>
    ''' For non-negative amounts: a blank value fails, and otherwise the value must be numeric and
    ''' free of &amp; * # ; ' and commas, so 1,000 is rejected by the special-character rule. The
    ''' whole text, digits and decimal point included, may be at most FieldLength characters, so
    ''' 1234.56 counts as 7. CDbl runs only after IsNumeric accepts the value, so text such as 12a
    ''' never reaches it.
    ''' </summary>
    Public Function FuncNumericChkWithMaxLen(ByVal Fieldvalue As String, ByVal FieldLength As Integer, ByVal FieldName As String) As String
        FuncError = ""
        If String.IsNullOrEmpty(Fieldvalue) Or Fieldvalue = "" Then
            FuncError = FuncError & FieldName & " cannot be Blank " & vbCrLf
        Else
            If Not IsNumeric(Fieldvalue) Then FuncError = FuncError & " " & FieldName & " Must be Numeric." & vbCrLf
            If InStr(Fieldvalue, "&") <> 0 Or InStr(Fieldvalue, "*") <> 0 Or InStr(Fieldvalue, "#") <> 0 Or InStr(Fieldvalue, ";") <> 0 Or InStr(Fieldvalue, "'") <> 0 Or InStr(Fieldvalue, ",") <> 0 Then
                FuncError = FuncError & FieldName & " should not contain special characters. " & vbCrLf
            End If
            If IsNumeric(Fieldvalue) Then
                If CDbl(Fieldvalue) < 0 Then
                    FuncError = FuncError & FieldName & " cannot be Negative " & vbCrLf
                End If
            End If
            If Len(Fieldvalue) > FieldLength Then
                FuncError = FuncError & " Length of " & FieldName & " Must be maximum " & FieldLength & vbCrLf
            End If
        End If
        Return FuncError
    End Function

    ''' <summary>
    ''' Applies the same rules as FuncNumericChkWithMaxLen except that negative values pass. The
    ''' minus sign counts toward the length, so -12.5 is 5 characters.
    ''' </summary>
    Public Function FuncWithNegValues(ByVal Fieldvalue As String, ByVal FieldLength As Integer, ByVal FieldName As String) As String
        FuncError = ""
        If String.IsNullOrEmpty(Fieldvalue) Or Fieldvalue = "" Then
            FuncError = FuncError & FieldName & " cannot be Blank " & vbCrLf
        Else
            If InStr(Fieldvalue, "&") <> 0 Or InStr(Fieldvalue, "*") <> 0 Or InStr(Fieldvalue, "#") <> 0 Or InStr(Fieldvalue, ";") <> 0 Or InStr(Fieldvalue, "'") <> 0 Or InStr(Fieldvalue, ",") <> 0 Then
                FuncError = FuncError & FieldName & " should not contain special characters. " & vbCrLf
            End If
            If Len(Fieldvalue) > FieldLength Then
                FuncError = FuncError & " Length of " & FieldName & " Must be maximum " & FieldLength & vbCrLf
            End If
            If Not IsNumeric(Fieldvalue) Then FuncError = FuncError & " " & FieldName & " Must be Numeric." & vbCrLf
        End If
        Return FuncError
    End Function

    ''' <summary>
    ''' Requires a numeric value of exactly FieldLength characters, free of &amp; * # ; ' and
    ''' commas. A value no longer than FieldLength is measured as it is, so with FieldLength 11 a
    ''' 10-digit value fails. A longer value is measured after passing through Format with a style
    ''' made from the digits of FieldLength, and that length must still equal FieldLength.
    ''' </summary>
    Public Function FuncNumericChkWithFixLen(ByVal Fieldvalue As String, ByVal FieldLength As Integer, ByVal FieldName As String) As String
        Dim BuyerTin As Long
        FuncError = ""
        If String.IsNullOrEmpty(Fieldvalue) Or Fieldvalue = "" Then
            FuncError = FuncError & FieldName & " cannot be Blank " & vbCrLf
        Else
            If InStr(Fieldvalue, "&") <> 0 Or InStr(Fieldvalue, "*") <> 0 Or InStr(Fieldvalue, "#") <> 0 Or InStr(Fieldvalue, ";") <> 0 Or InStr(Fieldvalue, "'") <> 0 Or InStr(Fieldvalue, ",") <> 0 Then
                FuncError = FuncError & FieldName & " should not contain special characters. " & vbCrLf
            End If

            If Len(Fieldvalue) > FieldLength Then
                Dim formatString As String = Format(FieldLength, "0")
                BuyerTin = Len(Format(Fieldvalue, formatString))
            Else
                BuyerTin = Len(Fieldvalue)
            End If

            If Not BuyerTin = FieldLength Then
                FuncError = FuncError & " Length of " & FieldName & " Must be " & FieldLength & vbCrLf
            End If
            If Not IsNumeric(Fieldvalue) Then FuncError = FuncError & " " & FieldName & " Must be Numeric." & vbCrLf
        End If
        Return FuncError
    End Function
    'CheckText
    Public Function FuncCharChk(ByVal Fieldvalue As String, ByVal FieldLength As Integer, ByVal FieldName As String) As String
        ' Unlike the other checks in this module, a blank value passes. The text may be at most
        ' FieldLength characters and must not contain & * # ; or ', while a comma is allowed.
        FuncError = ""
        If Len(Fieldvalue) > FieldLength Then
            FuncError = FuncError & " Length of " & FieldName & " Must be maximum " & FieldLength & vbCrLf
        End If
        If InStr(Fieldvalue, "&") <> 0 Or InStr(Fieldvalue, "*") <> 0 Or InStr(Fieldvalue, "#") <> 0 Or InStr(Fieldvalue, ";") <> 0 Or InStr(Fieldvalue, "'") <> 0 Then
            FuncError = FuncError & FieldName & " should not contain special characters. " & vbCrLf
        End If
        Return FuncError
    End Function


    ''' <summary>
    ''' A blank value fails. Otherwise the length test uses 8 while the message names FieldLength,
    ''' and the code must appear in the DSXML list through ChkCommCode. A code of the wrong length
    ''' is still looked up, so it can report both lines.
    ''' </summary>
    Public Function FuncCommCode(ByVal Fieldvalue As String, ByVal FieldLength As Integer, ByVal FieldName As String) As String
        FuncError = ""
        If String.IsNullOrEmpty(Fieldvalue) Or Fieldvalue = "" Then
            FuncError = FuncError & FieldName & " cannot be Blank " & vbCrLf
        Else
            If Not Len(Fieldvalue) = 8 Then FuncError = FuncError & " Length of " & FieldName & " Must be " & FieldLength & "." & vbCrLf
            If Not ChkCommCode(Fieldvalue) Then FuncError = FuncError & " Invalid " & FieldName & ".Please refer to the list of Commodity Codes to get correct Commodity Codes." & vbCrLf
        End If
        Return FuncError
    End Function

    ''' <summary>
    ''' Scans every row of DSXML.Tables(0) and compares its first column with the code, both sides
    ''' trimmed, with case counting. A code listed more than once still just gives True. If DSXML
    ''' holds no table, the Tables(0) lookup throws.
    ''' </summary>
    Public Function ChkCommCode(ByVal CommCode As String) As Boolean
        Dim Flag As Boolean = False
        For Each DR As DataRow In DSXML.Tables(0).Rows
            If Trim(DR(0).ToString()) = Trim(CommCode) Then Flag = True
        Next
        Return Flag
    End Function

    ''' <summary>
    ''' The two allowed values come from the display name: opt1 is the single character after the
    ''' first opening parenthesis, and opt2 is the FieldLength characters after the first slash. For
    ''' FieldName Type (Y/N) with FieldLength 1, opt1 is Y and opt2 is N, and y or n also pass
    ''' because both sides are upper-cased. In a name without a parenthesis, InStr returns 0, so
    ''' opt1 becomes the name's first character.
    ''' </summary>
    Public Function FuncType(ByVal Fieldvalue As String, ByVal FieldLength As Integer, ByVal FieldName As String) As String
        FuncError = ""
        Dim opt1 As String
        Dim opt2 As String
        If String.IsNullOrEmpty(Fieldvalue) Or Fieldvalue = "" Then
            FuncError = FuncError & FieldName & " cannot be Blank " & vbCrLf : Return FuncError
        Else
            opt1 = Mid(FieldName, InStr(FieldName, "(") + 1, 1)
            opt2 = Mid(FieldName, InStr(FieldName, "/") + 1, FieldLength)
            If String.IsNullOrEmpty(Fieldvalue) Or Fieldvalue = "" Then FuncError = FuncError & " " & FieldName & " Must be either " & opt1 & " or " & opt2 & vbCrLf
            If UCase(Fieldvalue) <> UCase(opt1) And UCase(Fieldvalue) <> UCase(opt2) Then FuncError = FuncError & " " & FieldName & " Must be either " & opt1 & " or " & opt2 & vbCrLf
        End If


        Return FuncError
    End Function

    ''' <summary>
    ''' Checks a counterparty TIN: it must not equal TinGlobal, must be numeric and must have length
    ''' FieldLength, with the same 10-character exception as FuncTin. CheckValues calls it, while
    ''' CheckGridValues and ChkMainForm do not.
    ''' </summary>
    Public Function FuncSTin(ByVal DealerTin As String, ByVal FieldLength As Integer, ByVal FieldName As String) As String
        FuncError = ""
        If String.IsNullOrEmpty(DealerTin) Or DealerTin = "" Then
            FuncError = FuncError & FieldName & " cannot be Blank " & vbCrLf
        Else
            If DealerTin = TinGlobal Then FuncError = FuncError & " Invalid " & FieldName & ".Seller/Purchase TIN should be different from Dealer TIN" & vbCrLf
            If Len(DealerTin) <> FieldLength Then
                If Mid(DealerTin, 1, 1) <> "0" And Len(DealerTin) = 10 Then
                    ExcelValue = "0" & DealerTin
                Else
                    FuncError = FuncError & " Length of " & FieldName & " Must be " & FieldLength & vbCrLf
                End If

            End If
            If Not IsNumeric(DealerTin) Then FuncError = FuncError & " " & FieldName & " Must be Numeric." & vbCrLf
        End If
        Return FuncError
    End Function
    ''' <summary>
    ''' Expects exactly 11 numeric characters whatever FieldLength is. Unlike FuncSTin, the value is
    ''' not compared with TinGlobal, and the callers do not zero-pad it.
    ''' </summary>
    Public Function FuncEXUPTin(ByVal EXUPTin As String, ByVal FieldLength As Integer, ByVal FieldName As String) As String
        FuncError = ""
        If String.IsNullOrEmpty(EXUPTin) Or EXUPTin = "" Then
            FuncError = FuncError & FieldName & " cannot be Blank " & vbCrLf
        Else
            If Not IsNumeric(EXUPTin) Then FuncError = FuncError & " " & FieldName & " Must be Numeric." & vbCrLf
            If Not Len(EXUPTin) = 11 Then FuncError = FuncError & " " & FieldName & " Must be 11 digits only." & vbCrLf
        End If
        Return FuncError

    End Function
    ''' <summary>
    ''' Writes to the file opened by a check call. XMLFile is Nothing outside one, so this only
    ''' works while a check is running. The value is trimmed and escaped.
    ''' </summary>
    Public Sub GenerateXML(ByVal RSData As String, ByVal TagXML As String)
        XMLFile.WriteLine("<" & TagXML & ">" & System.Security.SecurityElement.Escape(Trim(RSData)) & "</" & TagXML & ">")
    End Sub

    ''' <summary>
    ''' Writes an opening Record tag for flag 1 or 2, the two giving the same output. Any other flag
    ''' writes nothing and appends Invalid Type to ErrorMessage, which the check calls clear before
    ''' each column. Like GenerateXML, it needs XMLFile to be open.
    ''' </summary>
    Public Sub OpenRootTag(ByVal XMLFileFlag As String)
        If XMLFileFlag = "1" Then
            XMLFile.WriteLine("<Record>")
        ElseIf XMLFileFlag = "2" Then
            XMLFile.WriteLine("<Record>")
        Else
            ErrorMessage = ErrorMessage & "Invalid Type"

        End If
    End Sub
    ''' <summary>
    ''' Closing counterpart of OpenRootTag. An unknown flag writes nothing and adds no message, so a
    ''' bad flag is reported only on the opening side.
    ''' </summary>
    Public Sub CloseRootTag(ByVal XMLFileFlag As String)
        If XMLFileFlag = "1" Then
            XMLFile.WriteLine("</Record>")
        ElseIf XMLFileFlag = "2" Then
            XMLFile.WriteLine("</Record>")
        End If
    End Sub

    ''' <summary>
    ''' Opens the workbook through the Jet 4.0 provider as an Excel 8.0 file. HDR=NO makes the
    ''' sheet's first row data row 0, and IMEX=1 returns mixed-type columns as text. Only the top
    ''' row of the named sheet is read, and the result is True when its cell at ColumnIndex equals a
    ''' fixed marker string; a blank marker cell reads as an empty string and gives False.
    ''' </summary>
    Function ChkValidExcelFile(ByVal file As String, ByVal Sheet As String, ByVal ColumnIndex As Integer) As Boolean
        Dim Oledbconn As New OleDbConnection
        Dim objCmdSelect As New OleDbCommand
        Dim objAdapter1 As New OleDbDataAdapter
        Dim Myds As New DataSet
        Oledbconn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & file & ";Extended Properties=""Excel 8.0;MaxScanRows=0;HDR=NO;IMEX=1;"";Persist Security Info=False"

        Dim strSql As String = String.Empty

        ' Only these sheet names produce a query. Any other name leaves strSql empty, and the
        ' command fails when the adapter runs it.
        If Sheet = "Main_Form" Then
            strSql = "SELECT top 1 * FROM [Main_Form$]"
        End If
        If Sheet = "Vat_Non_Vat" Then
            strSql = "SELECT top 1 * FROM [Vat_Non_Vat$]"
        End If
        If Sheet = "Tax_Detail_Sale" Then
            strSql = "SELECT top 1 * FROM [Tax_Detail_Sale$]"
        End If
        If Sheet = "Tax_Detail_Purchase" Then
            strSql = "SELECT top 1 * FROM [Tax_Detail_Purchase$]"
        End If
        If Sheet = "Vat_Bank_Detail" Then
            strSql = "SELECT top 1 * FROM [Vat_Bank_Detail$]"
        End If
        If Sheet = "Form24_Annexure_A" Then
            strSql = "SELECT top 1 * FROM [Form24_Annexure_A$]"
        End If
        If Sheet = "Form24_Annexure_A1" Then
            strSql = "SELECT top 1 * FROM [Form24_Annexure_A1$]"
        End If
        If Sheet = "Form24_Annexure_A2" Then
            strSql = "SELECT top 1 * FROM [Form24_Annexure_A2$]"
        End If
        If Sheet = "Form24_Annexure_B" Then
            strSql = "SELECT top 1 * FROM [Form24_Annexure_B$]"
        End If
        If Sheet = "Form24_Annexure_B1" Then
            strSql = "SELECT top 1 * FROM [Form24_Annexure_B1$]"
        End If
        If Sheet = "Form24_Annexure_C" Then
            strSql = "SELECT top 1 * FROM [Form24_Annexure_C$]"
        End If
        If Sheet = "Form24_Annexure_D" Then
            strSql = "SELECT top 1 * FROM [Form24_Annexure_D$]"
        End If
        If Sheet = "Form24_Annexure_E" Then
            strSql = "SELECT top 1 * FROM [Form24_Annexure_E$]"
        End If
        If Sheet = "Form24_Annexure_F" Then
            strSql = "SELECT top 1 * FROM [Form24_Annexure_F$]"
        End If
        If Sheet = "Form24_CommAgent" Then
            strSql = "SELECT top 1 * FROM [Form24_CommAgent$]"
        End If


        ' The connection is opened before the Try, so Finally runs only once it is open. The
        ' filled table stays usable after closing, because Fill copies the rows into Myds.
        Oledbconn.Open()
        Try
            objCmdSelect = New OleDbCommand(strSql, Oledbconn)
            objAdapter1.SelectCommand = objCmdSelect
            objAdapter1.Fill(Myds, "Data")
        Finally
            Oledbconn.Close()
        End Try

        ' Rows(0) requires the sheet to have at least one row and ColumnIndex to be within its
        ' columns; otherwise the indexing throws.
        If (IIf(IsDBNull(Myds.Tables("Data").Rows(0)(ColumnIndex)), "", Myds.Tables("Data").Rows(0)(ColumnIndex))) = "NICSIO12345" Then
            Return True
        Else
            Return False
        End If


    End Function

    ''' <summary>
    ''' Uses DotNetZip. The password is set before AddFile, so the added entry is encrypted with it,
    ''' and the empty directory name puts the file at the archive root. The zip path joins the
    ''' storage path and file name directly, so zipFileStoragePath must end with a separator, as the
    ''' ZIP\ argument from the check calls does.
    ''' </summary>
    Public Sub CreateZipFile(ByVal zipFileStoragePath As String, ByVal zipFileName As String, ByVal fileToCompress As String)
        Using zip As ZipFile = New ZipFile()
            zip.Password = "<ZIP_PASSWORD>"
            zip.AddFile(Path.GetFullPath(fileToCompress), "")
            zip.Save(zipFileStoragePath & zipFileName)
        End Using
    End Sub

    ''' <summary>
    ''' Loads one generated XML file into ds. DTD processing is prohibited and no resolver is set,
    ''' so a DOCTYPE makes the read throw and no external resource is fetched. ReadXml infers the
    ''' schema from the elements: the repeated Record elements become Tables(0), with one column per
    ''' child tag in the order first seen.
    ''' </summary>
    Private Sub ReadXmlSafe(ByVal ds As DataSet, ByVal fileName As String)
        Dim settings As New XmlReaderSettings()
        settings.DtdProcessing = DtdProcessing.Prohibit
        settings.XmlResolver = Nothing
        Using reader As XmlReader = XmlReader.Create(fileName, settings)
            ds.ReadXml(reader)
        End Using
    End Sub

    ''' <summary>
    ''' Cross-checks the XML files that the check calls left in XMLPath. Each known file name found
    ''' there, matched without regard to case, is loaded into its own table, while an absent file
    ''' leaves an empty table that skips every test using it. The main form must be present, most
    ''' other sheets must match its first-row TIN, year, period, month and quarter, and amounts in
    ''' the VatNonVat sheet require matching annexure rows. All messages are gathered into one final
    ''' message box, and the function returns True only when none were found.
    ''' </summary>
    Public Function ValidateExcelData(ByVal XMLPath As String) As Boolean
        Dim str As String = String.Empty
        Dim ds As New DataSet
        Dim MainFormDT As New DataTable
        Dim VatDT As New DataTable
        Dim SalesDT As New DataTable
        Dim PurchaseDT As New DataTable
        Dim BankDT As New DataTable
        Dim anexureC As New DataTable
        Dim anexureD As New DataTable
        Dim anexureE As New DataTable
        Dim anexureF As New DataTable
        Dim anexureA As New DataTable
        Dim anexureA1 As New DataTable
        Dim anexureA2 As New DataTable
        Dim anexureB As New DataTable
        Dim anexureB1 As New DataTable
        Dim CommAgentDT As New DataTable
        Dim TinNo As String
        Dim Flag As Boolean
        Dim TaxPeriod As String
        Dim TaxYear As String
        Dim TaxMonth As String
        Dim TaxQuarter As String
        ' XMLPath is trimmed for the directory scan but used untrimmed when the files are opened
        ' below, so it must carry no surrounding spaces for both to name the same folder.
        Dim dirinfo As New DirectoryInfo(Trim(XMLPath))
        Dim myFiles As FileInfo() = dirinfo.GetFiles("*.xml")
        Dim myFile As FileInfo
        Flag = True
        TinNo = String.Empty
        TaxYear = String.Empty
        TaxPeriod = String.Empty
        TaxMonth = String.Empty
        TaxQuarter = String.Empty

        ' The loop goes over the files actually present but reads each one back by its fixed name
        ' under XMLPath. Copy detaches the table from its DataSet, so each sheet keeps its data
        ' when ds is replaced for the next file.
        For Each myFile In myFiles
            If UCase(myFile.Name) = UCase("Form24MainForm.XML") Then
                ds = New DataSet
                ds.Clear()
                ds.Dispose()
                ReadXmlSafe(ds, XMLPath & "\Form24MainForm.xml")
                MainFormDT = ds.Tables(0).Copy()
            End If
            If UCase(myFile.Name) = UCase("FORM24VATNONVAT.XML") Then
                ds = New DataSet
                ds.Clear()
                ds.Dispose()
                ReadXmlSafe(ds, XMLPath & "\Form24VatNonVat.xml")
                VatDT = ds.Tables(0).Copy()
            End If

            If UCase(myFile.Name) = UCase("Form24TaxDetailS.XML") Then
                ds = New DataSet
                ds.Clear()
                ds.Dispose()
                ReadXmlSafe(ds, XMLPath & "\Form24TaxDetailS.xml")
                SalesDT = ds.Tables(0).Copy()
            End If
            If UCase(myFile.Name) = UCase("Form24TaxDetailP.XML") Then
                ds = New DataSet
                ds.Clear()
                ds.Dispose()
                ReadXmlSafe(ds, XMLPath & "\Form24TaxDetailP.xml")
                PurchaseDT = ds.Tables(0).Copy()
            End If
            If UCase(myFile.Name) = UCase("Form24BankDetail.XML") Then
                ds = New DataSet
                ds.Clear()
                ds.Dispose()
                ReadXmlSafe(ds, XMLPath & "\Form24BankDetail.xml")
                BankDT = ds.Tables(0).Copy()
            End If
            If UCase(myFile.Name) = UCase("Form24AnnexureA.XML") Then
                ds = New DataSet
                ds.Clear()
                ds.Dispose()
                ReadXmlSafe(ds, XMLPath & "\Form24AnnexureA.xml")
                anexureA = ds.Tables(0).Copy()
            End If
            If UCase(myFile.Name) = UCase("Form24AnnexureA1.XML") Then
                ds = New DataSet
                ds.Clear()
                ds.Dispose()
                ReadXmlSafe(ds, XMLPath & "\Form24AnnexureA1.xml")
                anexureA1 = ds.Tables(0).Copy()
            End If
            If UCase(myFile.Name) = UCase("Form24AnnexureA2.XML") Then
                ds = New DataSet
                ds.Clear()
                ds.Dispose()
                ReadXmlSafe(ds, XMLPath & "\Form24AnnexureA2.xml")
                anexureA2 = ds.Tables(0).Copy()
            End If
            If UCase(myFile.Name) = UCase("Form24AnnexureB.XML") Then
                ds = New DataSet
                ds.Clear()
                ds.Dispose()
                ReadXmlSafe(ds, XMLPath & "\Form24AnnexureB.xml")
                anexureB = ds.Tables(0).Copy()
            End If
            If UCase(myFile.Name) = UCase("Form24AnnexureB1.XML") Then
                ds = New DataSet
                ds.Clear()
                ds.Dispose()
                ReadXmlSafe(ds, XMLPath & "\Form24AnnexureB1.xml")
                anexureB1 = ds.Tables(0).Copy()
            End If
            If UCase(myFile.Name) = UCase("Form24AnnxC.XML") Then
                ds = New DataSet
                ds.Clear()
                ds.Dispose()
                ReadXmlSafe(ds, XMLPath & "\Form24AnnxC.xml")
                anexureC = ds.Tables(0).Copy()
            End If
            If UCase(myFile.Name) = UCase("Form24AnnxD.XML") Then
                ds = New DataSet
                ds.Clear()
                ds.Dispose()
                ReadXmlSafe(ds, XMLPath & "\Form24AnnxD.xml")
                anexureD = ds.Tables(0).Copy()
            End If
            If UCase(myFile.Name) = UCase("Form24AnnxE.XML") Then
                ds = New DataSet
                ds.Clear()
                ds.Dispose()
                ReadXmlSafe(ds, XMLPath & "\Form24AnnxE.xml")
                anexureE = ds.Tables(0).Copy()
            End If
            If UCase(myFile.Name) = UCase("Form24AnnxF.XML") Then
                ds = New DataSet
                ds.Clear()
                ds.Dispose()
                ReadXmlSafe(ds, XMLPath & "\Form24AnnxF.xml")
                anexureF = ds.Tables(0).Copy()
            End If
            If UCase(myFile.Name) = UCase("Form24CommAgent.xml") Then
                ds = New DataSet
                ds.Clear()
                ds.Dispose()
                ReadXmlSafe(ds, XMLPath & "\Form24CommAgent.xml")
                CommAgentDT = ds.Tables(0).Copy()
            End If
        Next
        ' A missing main form is announced at once, and the same text stays in str, so it appears
        ' again in the final message box along with any other errors.
        If MainFormDT.Rows.Count = 0 Then
            str = str & ">> Main Form is Mandatory to upload" & vbCrLf
            MsgBox(str)
            Flag = False
        End If
        ' The five header fields are compared by position, so they must be the first five elements
        ' of each Record in every file. In the main form XML they come from the first five fields
        ' ChkMainForm wrote into its single Record.
        If MainFormDT.Rows.Count > 0 Then
            TinNo = Trim(MainFormDT.Rows(0)(0).ToString())
            TaxYear = Trim(MainFormDT.Rows(0)(1).ToString())
            TaxPeriod = Trim(MainFormDT.Rows(0)(2).ToString())
            TaxMonth = Trim(MainFormDT.Rows(0)(3).ToString())
            TaxQuarter = Trim(MainFormDT.Rows(0)(4).ToString())
        End If
        ' Only each sheet's first row is compared with the main form, and a mismatch in any of the
        ' five fields gives one message for that sheet.
        If VatDT.Rows.Count > 0 Then
            If Not (VatDT.Rows(0)(0).ToString()) = TinNo Or Not (VatDT.Rows(0)(1).ToString()) = TaxYear Or Not (VatDT.Rows(0)(2).ToString()) = TaxPeriod Or Not (VatDT.Rows(0)(3).ToString()) = TaxMonth Or Not (VatDT.Rows(0)(4).ToString()) = TaxQuarter Then
                str = str & ">> Tin Number/Assessment Year/Tax Period/Month/Quarter  in Vat NonVat Sheet does not Match with Main Form." & vbCrLf
                Flag = False
            End If
        End If

        If BankDT.Rows.Count > 0 Then
            If Not (BankDT.Rows(0)(0).ToString()) = TinNo Or Not (BankDT.Rows(0)(1).ToString()) = TaxYear Or Not (BankDT.Rows(0)(2).ToString()) = TaxPeriod Or Not (BankDT.Rows(0)(3).ToString()) = TaxMonth Or Not (BankDT.Rows(0)(4).ToString()) = TaxQuarter Then
                str = str & ">> Tin Number/Assessment Year/Tax Period/Month/Quarter  in Bank Detail Sheet does not Match with Main Form." & vbCrLf
                Flag = False
            End If
        End If

        If SalesDT.Rows.Count > 0 Then
            If Not (SalesDT.Rows(0)(0).ToString()) = TinNo Or Not (SalesDT.Rows(0)(1).ToString()) = TaxYear Or Not (SalesDT.Rows(0)(2).ToString()) = TaxPeriod Or Not (SalesDT.Rows(0)(3).ToString()) = TaxMonth Or Not (SalesDT.Rows(0)(4).ToString()) = TaxQuarter Then
                str = str & ">> Tin Number/Assessment Year/Tax Period/Month/Quarter  in Tax Detail-Sale Sheet does not Match with Main Form." & vbCrLf
                Flag = False
            End If
        End If
        If PurchaseDT.Rows.Count > 0 Then
            If Not (PurchaseDT.Rows(0)(0).ToString()) = TinNo Or Not (PurchaseDT.Rows(0)(1).ToString()) = TaxYear Or Not (PurchaseDT.Rows(0)(2).ToString()) = TaxPeriod Or Not (PurchaseDT.Rows(0)(3).ToString()) = TaxMonth Or Not (PurchaseDT.Rows(0)(4).ToString()) = TaxQuarter Then
                str = str & ">> Tin Number/Assessment Year/Tax Period/Month/Quarter  in Tax Detail-Purchase Sheet does not Match with Main Form." & vbCrLf
                Flag = False
            End If
        End If

        ' The same five-field test repeats for each annexure and for the commission agent sheet,
        ' each adding its own line to the message.
        If anexureA1.Rows.Count > 0 Then
            If Not (anexureA1.Rows(0)(0).ToString()) = TinNo Or Not (anexureA1.Rows(0)(1).ToString()) = TaxYear Or Not (anexureA1.Rows(0)(2).ToString()) = TaxPeriod Or Not (anexureA1.Rows(0)(3).ToString()) = TaxMonth Or Not (anexureA1.Rows(0)(4).ToString()) = TaxQuarter Then
                str = str & ">> Tin Number/Assessment Year/Tax Period/Month/Quarter  in Annexure-A1 Sheet does not Match with Main Form." & vbCrLf
                Flag = False
            End If
        End If
        If anexureA2.Rows.Count > 0 Then
            If Not (anexureA2.Rows(0)(0).ToString()) = TinNo Or Not (anexureA2.Rows(0)(1).ToString()) = TaxYear Or Not (anexureA2.Rows(0)(2).ToString()) = TaxPeriod Or Not (anexureA2.Rows(0)(3).ToString()) = TaxMonth Or Not (anexureA2.Rows(0)(4).ToString()) = TaxQuarter Then
                str = str & ">> Tin Number/Assessment Year/Tax Period/Month/Quarter  in Annexure-A2 Sheet does not Match with Main Form." & vbCrLf
                Flag = False
            End If
        End If
        If anexureB.Rows.Count > 0 Then
            If Not (anexureB.Rows(0)(0).ToString()) = TinNo Or Not (anexureB.Rows(0)(1).ToString()) = TaxYear Or Not (anexureB.Rows(0)(2).ToString()) = TaxPeriod Or Not (anexureB.Rows(0)(3).ToString()) = TaxMonth Or Not (anexureB.Rows(0)(4).ToString()) = TaxQuarter Then
                str = str & ">> Tin Number/Assessment Year/Tax Period/Month/Quarter  in Annexure-B Sheet does not Match with Main Form." & vbCrLf
                Flag = False
            End If
        End If
        If anexureB1.Rows.Count > 0 Then
            If Not (anexureB1.Rows(0)(0).ToString()) = TinNo Or Not (anexureB1.Rows(0)(1).ToString()) = TaxYear Or Not (anexureB1.Rows(0)(2).ToString()) = TaxPeriod Or Not (anexureB1.Rows(0)(3).ToString()) = TaxMonth Or Not (anexureB1.Rows(0)(4).ToString()) = TaxQuarter Then
                str = str & ">> Tin Number/Assessment Year/Tax Period/Month/Quarter  in Annexure-B1 Sheet does not Match with Main Form." & vbCrLf
                Flag = False
            End If
        End If
        If anexureC.Rows.Count > 0 Then
            If Not (anexureC.Rows(0)(0).ToString()) = TinNo Or Not (anexureC.Rows(0)(1).ToString()) = TaxYear Or Not (anexureC.Rows(0)(2).ToString()) = TaxPeriod Or Not (anexureC.Rows(0)(3).ToString()) = TaxMonth Or Not (anexureC.Rows(0)(4).ToString()) = TaxQuarter Then
                str = str & ">> Tin Number/Assessment Year/Tax Period/Month/Quarter  in Annexure-C Sheet does not Match with Main Form." & vbCrLf
                Flag = False
            End If
        End If
        If anexureD.Rows.Count > 0 Then
            If Not (anexureD.Rows(0)(0).ToString()) = TinNo Or Not (anexureD.Rows(0)(1).ToString()) = TaxYear Or Not (anexureD.Rows(0)(2).ToString()) = TaxPeriod Or Not (anexureD.Rows(0)(3).ToString()) = TaxMonth Or Not (anexureD.Rows(0)(4).ToString()) = TaxQuarter Then
                str = str & ">> Tin Number/Assessment Year/Tax Period/Month/Quarter  in Annexure-D Sheet does not Match with Main Form." & vbCrLf
                Flag = False
            End If
        End If
        If anexureE.Rows.Count > 0 Then
            If Not (anexureE.Rows(0)(0).ToString()) = TinNo Or Not (anexureE.Rows(0)(1).ToString()) = TaxYear Or Not (anexureE.Rows(0)(2).ToString()) = TaxPeriod Or Not (anexureE.Rows(0)(3).ToString()) = TaxMonth Or Not (anexureE.Rows(0)(4).ToString()) = TaxQuarter Then
                str = str & ">> Tin Number/Assessment Year/Tax Period/Month/Quarter  in Annexure-E Sheet does not Match with Main Form." & vbCrLf
                Flag = False
            End If
        End If
        If anexureF.Rows.Count > 0 Then
            If Not (anexureF.Rows(0)(0).ToString()) = TinNo Or Not (anexureF.Rows(0)(1).ToString()) = TaxYear Or Not (anexureF.Rows(0)(2).ToString()) = TaxPeriod Or Not (anexureF.Rows(0)(3).ToString()) = TaxMonth Or Not (anexureF.Rows(0)(4).ToString()) = TaxQuarter Then
                str = str & ">> Tin Number/Assessment Year/Tax Period/Month/Quarter  in Annexure-F Sheet does not Match with Main Form." & vbCrLf
                Flag = False
            End If
        End If
        If CommAgentDT.Rows.Count > 0 Then
            If Not (CommAgentDT.Rows(0)(0).ToString()) = TinNo Or Not (CommAgentDT.Rows(0)(1).ToString()) = TaxYear Or Not (CommAgentDT.Rows(0)(2).ToString()) = TaxPeriod Or Not (CommAgentDT.Rows(0)(3).ToString()) = TaxMonth Or Not (CommAgentDT.Rows(0)(4).ToString()) = TaxQuarter Then
                str = str & ">> Tin Number/Assessment Year/Tax Period/Month/Quarter  in CommAgent Sheet does not Match with Main Form." & vbCrLf
                Flag = False
            End If
        End If
        'Check that the annexures required by the VatNonVat sheet values are uploaded
        If (VatDT.Rows.Count > 0) Then
            'Purchase Tab
            If CInt(VatDT.Rows(0)(8)) > 0 Then
                ' Rows of the VatNonVat sheet are fixed line items read by position, with the
                ' amount in column 8. Row 0 requires Annexure A rows whose column 15 is 1, row 5
                ' requires rows whose column 15 is 2, row 16 requires Annexure A2 to exist, and
                ' rows 21 and 35 make the matching demands of Annexure B. VatDT therefore needs at
                ' least 36 rows, and CInt throws if column 8 of one of these rows holds
                ' non-numeric text, blank included.
                Dim CheckFlag As Boolean = False
                If anexureA.Rows.Count > 0 Then
                    For i As Integer = 0 To anexureA.Rows.Count - 1
                        ' Column 15 of an annexure row marks its part and is compared as trimmed
                        ' text: 1 for own account (Part I) and 2 for commission (Part II), as the
                        ' messages name them. One matching row is enough.
                        If Trim(anexureA.Rows(i)(15)) = "1" Then CheckFlag = True
                    Next
                    ' The colon keeps both the message and Flag = False under the If.
                    If CheckFlag = False Then str = str & ">> With Reference to Vat Non-Vat Sheet,in Annexure-A,Data for Purchases in Own A/c-Part-I is Missing." & vbCrLf : Flag = False
                Else
                    str = str & ">> With Reference to Vat Non-Vat Sheet,Annexure-A is Mandatory to Upload." & vbCrLf
                    Flag = False
                End If
            End If
            ' A row 5 amount greater than 0 needs at least one Part II row in Annexure A. If
            ' Annexure A is missing altogether, the same mandatory-upload message as for row 0 is
            ' added again, so it can appear twice.
            If CInt(VatDT.Rows(5)(8)) > 0 Then
                Dim commCheckFlag As Boolean = False
                If anexureA.Rows.Count > 0 Then
                    For i As Integer = 0 To anexureA.Rows.Count - 1
                        If Trim(anexureA.Rows(i)(15)) = "2" Then commCheckFlag = True
                    Next
                    If commCheckFlag = False Then str = str & ">> With Reference to Vat Non-Vat Sheet,in Annexure-A,Data for Purchases in Commission A/c-Part-II is Missing." & vbCrLf : Flag = False
                Else
                    str = str & ">> With Reference to Vat Non-Vat Sheet,Annexure-A is Mandatory to Upload." & vbCrLf
                    Flag = False
                End If
            End If
            ' For row 16, any Annexure A2 row is enough; the contents of A2 are not examined here.
            If CInt(VatDT.Rows(16)(8)) > 0 Then
                If anexureA2.Rows.Count > 0 Then

                Else
                    str = str & ">> With Reference to Vat Non-Vat Sheet,Annexure-A2 is Mandatory to Upload." & vbCrLf
                    Flag = False
                End If
            End If
            'Sales Tab
            If CInt(VatDT.Rows(21)(8)) > 0 Then
                Dim CheckFlag As Boolean = False
                If anexureB.Rows.Count > 0 Then
                    For i As Integer = 0 To anexureB.Rows.Count - 1
                        If Trim(anexureB.Rows(i)(15)) = "1" Then CheckFlag = True
                    Next
                    If CheckFlag = False Then str = str & ">> With Reference to Vat Non-Vat Sheet,in Annexure-B,Data for Sales in Own A/c-Part-I is Missing." & vbCrLf : Flag = False
                Else
                    str = str & ">> With Reference to Vat Non-Vat Sheet,Annexure-B is Mandatory to Upload." & vbCrLf
                    Flag = False
                End If
            End If
            If CInt(VatDT.Rows(35)(8)) > 0 Then
                Dim commCheckFlag As Boolean = False
                If anexureB.Rows.Count > 0 Then
                    For i As Integer = 0 To anexureB.Rows.Count - 1
                        If Trim(anexureB.Rows(i)(15)) = "2" Then commCheckFlag = True
                    Next
                    If commCheckFlag = False Then str = str & ">> With Reference to Vat Non-Vat Sheet,in Annexure-B,Data for Sales in Commission A/c-Part-II is Missing." & vbCrLf : Flag = False
                Else
                    str = str & ">> With Reference to Vat Non-Vat Sheet,Annexure-B is Mandatory to Upload." & vbCrLf
                    Flag = False
                End If
            End If


        End If
        ' Any gathered message, including the main form one already shown, leads to a final box
        ' with the combined list and the instruction to correct and rebuild, and the function
        ' returns False. With no messages, it returns True without showing anything.
        If Len(Trim(str)) > 0 Then
            str = str & "Please Rectify these Errors,Validate and Create ZIP's Again and then try to Upload Files"
            MsgBox(str)
            Flag = False
        End If
        Return Flag
    End Function

End Module
