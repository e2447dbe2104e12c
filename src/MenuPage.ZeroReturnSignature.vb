Imports System.Xml
Imports System.Text

Partial Public Class MenuPage
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a zero-value Form-24 return from the form fields and uploads it through
    ''' FileUploadRef.ZeroReturnReceiptNo. Checks run in order: period selection, then the
    ''' certificate when signing is ticked, then the two ITC fields. The first failure shows a
    ''' message box and exits, so nothing is uploaded.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click

        Dim str As New StringBuilder()
        Dim xmlDoc As New XmlDocument

        Dim Part_TaxPeriod, Part_Year, Part_Month, AuthCode, ReceiptNo, Header, DigiSubj1 As String
        Dim SerialNo, DIGIHash, SubjectName, issuerDN, AlgoName As String
        Dim DH1 As Boolean

        AuthCode = String.Empty
        Header = String.Empty
        DigiSubj1 = String.Empty
        SubjectName = String.Empty
        DIGIHash = String.Empty
        issuerDN = String.Empty
        SerialNo = String.Empty
        AlgoName = String.Empty

        ' Index 0 of Combo_month and Combo_quarter counts as no choice, since the radio handlers
        ' below reset both lists to index 0.
        If RadioButton_month.Checked = True And Combo_month.SelectedIndex = 0 Then
            MsgBox("please select month for Monthly Return", vbOKOnly)
            Exit Sub
        ElseIf RadioButton_quarter.Checked = True And Combo_quarter.SelectedIndex = 0 Then
            MsgBox("please select quarter for Quarterly Return", vbOKOnly)
            Exit Sub
        Else
            'Added for the Year
            If RadioButton_year.Checked = True Then
                Part_TaxPeriod = "1"
                Part_Month = "0"
                Part_Year = "0"
            End If

            'Added for the Month
            If RadioButton_month.Checked = True Then
                Part_TaxPeriod = "2"
                Part_Year = "0"

                ' The selected month name is upper-cased and mapped to its number, so "March"
                ' becomes "MARCH" and then "3". An item that matches no case leaves Part_Month
                ' unassigned.
                Select Case UCase(Combo_month.SelectedItem)
                    Case "JANUARY"
                        Part_Month = "1"
                    Case "FEBUARY"
                        Part_Month = "2"
                    Case "MARCH"
                        Part_Month = "3"
                    Case "APRIL"
                        Part_Month = "4"
                    Case "MAY"
                        Part_Month = "5"
                    Case "JUNE"
                        Part_Month = "6"
                    Case "JULY"
                        Part_Month = "7"
                    Case "AUGUST"
                        Part_Month = "8"
                    Case "SEPTEMBER"
                        Part_Month = "9"
                    Case "OCTOBER"
                        Part_Month = "10"
                    Case "NOVEMBER"
                        Part_Month = "11"
                    Case "DECEMBER"
                        Part_Month = "12"
                End Select
            End If

            'Added for the QUARTER
            If RadioButton_quarter.Checked = True Then
                Part_TaxPeriod = "3"
                Part_Month = "0"

                Select Case UCase(Combo_quarter.SelectedItem)
                    Case "I"
                        Part_Year = "1"
                    Case "II"
                        Part_Year = "2"
                    Case "III"
                        Part_Year = "3"
                    Case "IV"
                        Part_Year = "4"
                End Select
            End If

            ' DH1 is passed to ZeroReturnReceiptNo to say whether the upload carries the
            ' certificate details gathered here.
            If Chk_ZeroR_DigiSign.Checked = True Then
                DH1 = True

                If ddlZeroR_Digisign.SelectedIndex <> 0 Then
                    Dim CertColl1 As New List(Of ListItem)
                    Dim oCert1 As New CAPICOM.Certificate()
                    Dim oStore1 As New CAPICOM.Store()

                    Dim lstSign1 As New List(Of ListItem)
                    CertColl1.Add(New ListItem(0, "Select"))

                    oStore1.Open(CAPICOM.CAPICOM_STORE_LOCATION.CAPICOM_CURRENT_USER_STORE, "My", CAPICOM.CAPICOM_STORE_OPEN_MODE.CAPICOM_STORE_OPEN_READ_ONLY)

                    Dim objCers1 As CAPICOM.Certificate
                    ' The store is searched again so the picked list item can be tied back to a
                    ' live certificate. A certificate matches only when its trimmed simple subject
                    ' name equals the item text and "serial,thumbprint" equals the item value, the
                    ' form GetCertificateItems builds. If none matches, DIGIHash, SubjectName and
                    ' SerialNo stay empty while DH1 stays True.
                    For Each objCers1 In oStore1.Certificates

                        oCert1 = objCers1
                        DigiSubj1 = objCers1.GetInfo(CAPICOM.CAPICOM_CERT_INFO_TYPE.CAPICOM_CERT_INFO_SUBJECT_SIMPLE_NAME)

                        If Trim(ddlZeroR_Digisign.SelectedItem.text) = Trim(DigiSubj1) And Trim(ddlZeroR_Digisign.SelectedItem.value) = objCers1.SerialNumber + "," + objCers1.Thumbprint.ToString() Then
                            Dim StartDate, EndDate As Date

                            StartDate = objCers1.ValidFromDate.ToString
                            EndDate = objCers1.ValidToDate.ToString

                            DIGIHash = objCers1.Thumbprint.ToString()
                            SerialNo = objCers1.SerialNumber
                            issuerDN = objCers1.GetInfo(CAPICOM.CAPICOM_CERT_INFO_TYPE.CAPICOM_CERT_INFO_ISSUER_DNS_NAME)
                            AlgoName = objCers1.PublicKey().Algorithm.FriendlyName

                            SubjectName = objCers1.GetInfo(CAPICOM.CAPICOM_CERT_INFO_TYPE.CAPICOM_CERT_INFO_SUBJECT_SIMPLE_NAME)
                        End If

                    Next
                    oStore1.Close()

                Else
                    MsgBox("Please Select Digital Certificate", vbOKOnly)
                    Exit Sub
                End If
            Else
                DH1 = False
            End If

            ' Both ITC boxes must be filled and numeric, and they must be equal as numbers. "1500"
            ' and "1500.00" pass because CDbl gives 1500 for each, while 1500 against 1200 is
            ' refused with the message pointing to the Excel route.
            If String.IsNullOrEmpty(Trim(ITCBFrwd.Text)) Or Trim(ITCBFrwd.Text) = "" Then
                MsgBox("Please enter ITC Brought Forward.", vbOKOnly)
                Exit Sub
            ElseIf String.IsNullOrEmpty(Trim(ITCCFrwd.Text)) Or Trim(ITCCFrwd.Text) = "" Then
                MsgBox("Please enter ITC Carried Forward.", vbOKOnly)
                Exit Sub
            ElseIf IsNumeric(Trim(ITCBFrwd.Text)) = False Then
                MsgBox("Invalid ITC Brought Forward.", vbOKOnly)
                Exit Sub
            ElseIf IsNumeric(Trim(ITCCFrwd.Text)) = False Then
                MsgBox("Invalid ITC Carried Forward.", vbOKOnly)
                Exit Sub
            ElseIf CDbl(Trim(ITCBFrwd.Text)) <> CDbl(Trim(ITCCFrwd.Text)) Then
                MsgBox("Zero Detail Return Filing is not allowed for you.Please fill excel sheet for Form-24.", vbOKOnly)
                Exit Sub
            Else
                ReceiptNo = String.Empty
                ' A fresh AuthCode is drawn for each upload. Header is built by hashing password
                ' plus TIN, lower-casing that hash, appending AuthCode, hashing again and
                ' upper-casing the result, so it changes with every AuthCode.
                AuthCode = RandomNumber(100000, 999999)
                Header = UCase(GetMD5Hash(LCase(GetMD5Hash(txtZeroPwd.Text & Trim(txtTIN.Text))) & AuthCode))

                ' The document is assembled by string concatenation. Only tin, assessment_year,
                ' tax_period, month1, quarter and the two ITC forward values come from the form.
                ' Every other amount is the fixed text 0.00.
                str.Append("<?xml version='1.0'?>")
                str.Append("<return_main>")
                str.Append("<Record>")
                str.Append("<tin>" & Trim(txtTIN.Text) & "</tin>")
                str.Append("<assessment_year>" & Trim(ddlFinYr.Text) & "</assessment_year>")
                str.Append("<tax_period>" & Part_TaxPeriod & "</tax_period>")
                str.Append("<month1>" & Part_Month & "</month1>")
                str.Append("<quarter>" & Part_Year & "</quarter>")
                str.Append("<comp_scheme_install>0.00</comp_scheme_install>")
                str.Append("<tds_amount>0.00</tds_amount>")
                str.Append("<tot_tax_on_purchase>0.00</tot_tax_on_purchase>")
                str.Append("<tot_tax_on_sale>0.00</tot_tax_on_sale>")
                str.Append("<itc_fwd_prev_taxperiod>" & Trim(ITCBFrwd.Text) & "</itc_fwd_prev_taxperiod>")
                str.Append("<P_OwnAc>0.00</P_OwnAc>")
                str.Append("<P_CommAc>0.00</P_CommAc>")
                str.Append("<itc_OpenStock>0.00</itc_OpenStock>")
                str.Append("<itc_CGoods>0.00</itc_CGoods>")
                str.Append("<itc_Reversed>0.00</itc_Reversed>")
                str.Append("<itc_Admissible>0.00</itc_Admissible>")
                str.Append("<itc_adjustment>0.00</itc_adjustment>")
                str.Append("<itc_adjustment_CST>0.00</itc_adjustment_CST>")
                str.Append("<itc_fwd_next_taxperiod>" & Trim(ITCCFrwd.Text) & "</itc_fwd_next_taxperiod>")
                str.Append("<totaltax>0.00</totaltax>")
                str.Append("<itcadjustment>0.00</itcadjustment>")
                str.Append("<net_tax>0.00</net_tax>")
                str.Append("</Record>")
                str.Append("</return_main>")

                xmlDoc.LoadXml(str.ToString())

                ' The service reply is held as a string and then classified below.
                ReceiptNo = FileUploadRef.ZeroReturnReceiptNo(xmlDoc, Header, AuthCode, "Form24ReturnMain", DH1, DIGIHash, SubjectName, SerialNo)

                ' Only a numeric reply of exactly 14 characters is treated as a receipt number.
                ' Any other reply is shown to the user as returned.
                If IsNumeric(ReceiptNo) = True And Len(ReceiptNo) = 14 Then
                    txt_msgzr.Text = "Your return has been uploaded successfully with Receipt Number :" & ReceiptNo
                Else
                    txt_msgzr.Text = ReceiptNo
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns the certificate list for the signature drop-downs. Item 0 is always the placeholder
    ''' "Select" with value 0, which is why index 0 means no choice. Every other item pairs the
    ''' subject simple name as text with "serial,thumbprint" as value. Two certificates with the
    ''' same subject therefore still differ by value.
    ''' </summary>
    Function GetCertificateItems() As List(Of ListItem)

        Dim CertCollColl As New List(Of ListItem)
        Dim oCert As New CAPICOM.Certificate()
        Dim oStore As New CAPICOM.Store()

        Dim DigiSubj, DigiThumb, DigiSerialNo As String

        Dim lstSign As New List(Of ListItem)
        CertCollColl.Add(New ListItem(0, "Select"))

        oStore.Open(CAPICOM.CAPICOM_STORE_LOCATION.CAPICOM_CURRENT_USER_STORE, "My", CAPICOM.CAPICOM_STORE_OPEN_MODE.CAPICOM_STORE_OPEN_READ_ONLY)

        Dim objCersColl As CAPICOM.Certificate
        ' Each certificate in the current user's personal ("My") store, opened read-only, adds one
        ' item in store order.
        For Each objCersColl In oStore.Certificates
            DigiSubj = String.Empty
            DigiThumb = String.Empty
            DigiSerialNo = String.Empty

            oCert = objCersColl
            DigiSubj = objCersColl.GetInfo(CAPICOM.CAPICOM_CERT_INFO_TYPE.CAPICOM_CERT_INFO_SUBJECT_SIMPLE_NAME)
            DigiThumb = objCersColl.Thumbprint.ToString()
            DigiSerialNo = objCersColl.SerialNumber
            CertCollColl.Add(New ListItem(DigiSerialNo + "," + DigiThumb, DigiSubj))
        Next
        oStore.Close()
        Return CertCollColl
    End Function

    ''' <summary>
    ''' Shows the details of the certificate picked in ComboBox4. The labels are cleared and
    ''' btn_registerdc is disabled first. The button is then enabled only when a store certificate
    ''' matches both the text and the "serial,thumbprint" value of the selected item.
    ''' </summary>
    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged
        If ComboBox4.SelectedIndex <> 0 Then

            Dim CertColl As New List(Of ListItem)
            Dim oCert As New CAPICOM.Certificate()
            Dim oStore As New CAPICOM.Store()

            Dim DigiSubj, DigiThumb, DigiSerialNo As String

            Dim lstSign As New List(Of ListItem)

            Label39.Text = String.Empty
            Label42.Text = String.Empty
            Label44.Text = String.Empty
            Label48.Text = String.Empty
            Label49.Text = String.Empty
            btn_registerdc.Enabled = False

            CertColl.Add(New ListItem(0, "Select"))

            oStore.Open(CAPICOM.CAPICOM_STORE_LOCATION.CAPICOM_CURRENT_USER_STORE, "My", CAPICOM.CAPICOM_STORE_OPEN_MODE.CAPICOM_STORE_OPEN_READ_ONLY)

            Dim objCers As CAPICOM.Certificate
            For Each objCers In oStore.Certificates
                DigiSubj = String.Empty
                DigiThumb = String.Empty
                DigiSerialNo = String.Empty

                oCert = objCers
                DigiSubj = objCers.GetInfo(CAPICOM.CAPICOM_CERT_INFO_TYPE.CAPICOM_CERT_INFO_SUBJECT_SIMPLE_NAME)
                DigiThumb = objCers.Thumbprint.ToString()
                DigiSerialNo = objCers.SerialNumber

                ' If several certificates matched, the last one in store order would set the
                ' labels.
                If Trim(ComboBox4.SelectedItem.text) = Trim(DigiSubj) And Trim(ComboBox4.SelectedItem.value) = DigiSerialNo + "," + DigiThumb Then
                    Label39.Text = DigiSubj.ToString
                    Label42.Text = objCers.GetInfo(CAPICOM.CAPICOM_CERT_INFO_TYPE.CAPICOM_CERT_INFO_ISSUER_DNS_NAME)
                    Label44.Text = objCers.ValidFromDate.ToString
                    Label48.Text = objCers.ValidToDate.ToString
                    Label49.Text = objCers.Thumbprint.ToString()
                    btn_registerdc.Enabled = True
                End If

            Next
            oStore.Close()
        End If
    End Sub

    ''' <summary>
    ''' Registers the certificate chosen in ComboBox4 for the TIN in txt_tindr. It checks the
    ''' selection and internet access, re-reads the certificate from the store, and sends its
    ''' details with a hashed password to FileUploadRef.RegDigitalSign.
    ''' </summary>
    Private Sub btn_registerdc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_registerdc.Click
        Dim SubjectName As String = String.Empty
        Dim SerialNo, DIGIHash, issuerDN, AlgoName As String
        Dim StartDate, EndDate As Date

        If ComboBox4.SelectedIndex = 0 Then
            MsgBox("Please Select Digital Certificate", vbOKOnly)
            Exit Sub
        ElseIf GotInternet() <> True Then
            MsgBox("You are NOT connected to Internet", vbOKOnly)
            Exit Sub
        Else
            Dim HashPW, AuthNo As String

            AuthNo = RandomNumber(100000, 999999)
            ' The hash follows the same scheme as the zero return header: password plus TIN is
            ' hashed, lower-cased, AuthNo is appended, and the result is hashed again and
            ' upper-cased.
            HashPW = UCase(GetMD5Hash((LCase(GetMD5Hash((txtDCPwd.Text & txt_tindr.Text))) & AuthNo)))

            If ComboBox4.SelectedIndex <> 0 Then
                Dim CertColl1 As New List(Of ListItem)
                Dim oCert1 As New CAPICOM.Certificate()
                Dim oStore1 As New CAPICOM.Store()

                Dim lstSign1 As New List(Of ListItem)
                CertColl1.Add(New ListItem(0, "Select"))

                oStore1.Open(CAPICOM.CAPICOM_STORE_LOCATION.CAPICOM_CURRENT_USER_STORE, "My", CAPICOM.CAPICOM_STORE_OPEN_MODE.CAPICOM_STORE_OPEN_READ_ONLY)

                Dim objCers1 As CAPICOM.Certificate

                For Each objCers1 In oStore1.Certificates
                    oCert1 = objCers1

                    SubjectName = objCers1.GetInfo(CAPICOM.CAPICOM_CERT_INFO_TYPE.CAPICOM_CERT_INFO_SUBJECT_SIMPLE_NAME)

                    ' This match test is the same one ComboBox4_SelectedIndexChanged uses. The
                    ' labels are refreshed here, and Label39 supplies the subject name sent to the
                    ' service.
                    If Trim(ComboBox4.SelectedItem.text) = Trim(SubjectName) And Trim(ComboBox4.SelectedItem.value) = objCers1.SerialNumber + "," + objCers1.Thumbprint.ToString() Then
                        Label39.Text = SubjectName.ToString
                        Label42.Text = objCers1.GetInfo(CAPICOM.CAPICOM_CERT_INFO_TYPE.CAPICOM_CERT_INFO_ISSUER_DNS_NAME)
                        Label44.Text = objCers1.ValidFromDate.ToString
                        Label48.Text = objCers1.ValidToDate.ToString
                        Label49.Text = objCers1.Thumbprint.ToString()

                        ' The validity dates are read back into Date variables. If no certificate
                        ' matched, they keep the default Date value.
                        StartDate = objCers1.ValidFromDate.ToString
                        EndDate = objCers1.ValidToDate.ToString

                        DIGIHash = objCers1.Thumbprint.ToString()
                        SerialNo = objCers1.SerialNumber
                        issuerDN = objCers1.GetInfo(CAPICOM.CAPICOM_CERT_INFO_TYPE.CAPICOM_CERT_INFO_ISSUER_DNS_NAME)
                        AlgoName = objCers1.PublicKey().Algorithm.FriendlyName

                    End If
                Next
                oStore1.Close()
            Else
                MsgBox("Please Select Digital Certificate", vbOKOnly)
                Exit Sub
            End If

            Dim StrStartDate, StrEndDate As String

            StrStartDate = String.Empty
            StrEndDate = String.Empty

            ' Dates are sent as month/day/year without leading zeros; the third day of the fifth
            ' month is written as 5/3 followed by the year.
            StrStartDate = StartDate.Month & "/" & StartDate.Day & "/" & StartDate.Year
            StrEndDate = EndDate.Month & "/" & EndDate.Day & "/" & EndDate.Year

            ' The service reply is shown directly in a message box, whether it reports success or
            ' failure.
            MsgBox(FileUploadRef.RegDigitalSign(txt_tindr.Text, HashPW, AuthNo, Label39.Text, DIGIHash, issuerDN, SerialNo, StrStartDate, StrEndDate, "", AlgoName))

        End If
    End Sub

    ''' <summary>
    ''' CMBNew_DigiSign can be used only while CheckBox1 is ticked.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked() = True Then
            CMBNew_DigiSign.Enabled = True
        Else
            CMBNew_DigiSign.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' CmbPendingDigiSign can be used only while CheckBox2 is ticked.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            CmbPendingDigiSign.Enabled = True
        Else
            CmbPendingDigiSign.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Resets both period lists to the placeholder and locks them, so a later switch to month or
    ''' quarter starts from "no choice" and Button2_Click asks for a selection.
    ''' </summary>
    Private Sub RadioButton_year_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_year.CheckedChanged
        Combo_month.SelectedIndex = 0
        Combo_quarter.SelectedIndex = 0
        Combo_month.Enabled = False
        Combo_quarter.Enabled = False
    End Sub

    ''' <summary>
    ''' Enables only the month list and clears any earlier quarter choice.
    ''' </summary>
    Private Sub RadioButton_month_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_month.CheckedChanged
        Combo_quarter.SelectedIndex = 0
        Combo_month.Enabled = True
        Combo_quarter.Enabled = False
    End Sub

    ''' <summary>
    ''' Enables only the quarter list and clears any earlier month choice.
    ''' </summary>
    Private Sub RadioButton_quarter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_quarter.CheckedChanged
        Combo_month.SelectedIndex = 0
        Combo_month.Enabled = False
        Combo_quarter.Enabled = True
    End Sub

    ''' <summary>
    ''' The certificate list for the zero return is usable only while signing is ticked.
    ''' Button2_Click reads it only in that case.
    ''' </summary>
    Private Sub Chk_ZeroR_DigiSign_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_ZeroR_DigiSign.CheckedChanged
        If Chk_ZeroR_DigiSign.Checked = True Then
            ddlZeroR_Digisign.Enabled = True
        Else
            ddlZeroR_Digisign.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Fetches the acknowledgement for a Form-24 receipt and has Reports save it. The receipt must
    ''' be 14 characters and numeric, the same rule Button2_Click uses to recognise a receipt. The
    ''' NFC password is hashed with the NFC ID and a fresh AuthNo in the same two-step scheme.
    ''' </summary>
    Private Sub btnRptAck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRptAck.Click
        Dim ST As New Reports
        Dim rcode, HashPW, AuthNo As String
        Dim RetData As New DataSet


        If GotInternet() <> True Then
            MsgBox("You are NOT connected to Internet", vbOKOnly)
            Exit Sub
        ElseIf txtRptReceiptNo.Text.Length <> 14 Or IsNumeric(txtRptReceiptNo.Text) = False Then
            MsgBox("Invalid Receipt No.", vbOKOnly)
            Exit Sub
        Else
            AuthNo = RandomNumber(100000, 999999)
            rcode = txtRptNFCID.Text
            HashPW = UCase(GetMD5Hash((LCase(GetMD5Hash((txtRptNFCpwd.Text & rcode))) & AuthNo)))

            RetData = FileUploadRef.FC_AcknowledgementReport(txtRptReceiptNo.Text, rcode, HashPW, AuthNo, "FORM24")
            ' An "Error" table in the reply wins: the text of its first cell is shown and nothing
            ' is printed. A report is produced only when a "Data" table exists and has at least
            ' one row.
            If RetData.Tables.Contains("Error") Then
                System.Windows.Forms.MessageBox.Show(RetData.Tables("Error").Rows(0).Item(0).ToString)
            Else
                Dim RcvNo As String = txtRptReceiptNo.Text
                If RetData.Tables.Contains("Data") Then
                    If RetData.Tables("Data").Rows.Count > 0 Then
                        ST.FC_PrintAckReceipt(RetData, RcvNo, txtRptNFCID.Text)
                        System.Windows.Forms.MessageBox.Show("Report Has been saved on your Desktop.!!")
                    Else
                        System.Windows.Forms.MessageBox.Show("Records Not Found...!!!")
                    End If
                Else
                    System.Windows.Forms.MessageBox.Show("Records Not Found...!!!")
                End If
            End If
        End If


    End Sub

End Class
