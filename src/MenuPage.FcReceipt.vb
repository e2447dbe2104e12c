Imports System.Xml
Imports System.IO
Imports System.Data
Imports System.Text
Imports System.Security.Cryptography
Imports Ionic.Zip

Partial Public Class MenuPage
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Drives the tab where a receipt number is requested, printed and checked. Button5_Click
    ''' validates the form, turns the chosen period into codes, builds a salted hash of the password
    ''' and user id, and asks FileUploadRef for a receipt number. It may also file a zero return.
    ''' The receipt number is kept in lnkFCRC_PrintRC.Name, so the print link handlers only work
    ''' after a receipt has been obtained. The CheckedChanged handlers enable, disable and reset the
    ''' period, record-count and date controls that this validation reads. checkForDefaulter loads a
    ''' fixed set of named XML files from a folder, sends them to FileUploadRef.checkdefaulter and
    ''' returns one value per reported row.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim FullXml As New XmlDocument
        Dim Month As String
        Dim Quarter As String
        Dim seqCode As String
        Dim UsernamePasswordHash As String
        Dim Digit As String

        seqCode = String.Empty
        UsernamePasswordHash = String.Empty
        Digit = String.Empty

        ' Checks run in order and stop at the first failure, which only shows a message and sends
        ' nothing. The yearly option needs no combo check, and index 0 of either combo counts as
        ' nothing selected.
        If (FCRC_RBMonth.Checked = True And FC_ComboMonth.SelectedIndex = 0) Then
            MsgBox("please select month for Monthly Return")
        ElseIf (FCRC_RBQuarter.Checked = True And FC_ComboQuarter.SelectedIndex = 0) Then
            MsgBox("please select quarter for Quarterly Return")
        ElseIf (String.IsNullOrEmpty(Trim(txtFCRC_challanamt.Text)) Or Trim(txtFCRC_challanamt.Text) = "") Then
            MsgBox("Please enter Challans Amount.")
        ElseIf Not IsNumeric(txtFCRC_challanamt.Text.Trim) Then
            MsgBox("Challan Amount must be numeric.")
        ElseIf (String.IsNullOrEmpty(Trim(txtFCRC_Panno.Text)) Or Trim(txtFCRC_Panno.Text) = "") Then
            MsgBox("Please enter Pan Number.")
        ElseIf Not System.Text.RegularExpressions.Regex.IsMatch(txtFCRC_Panno.Text.Trim, "^([a-zA-Z]{5})(\d{4})([a-zA-Z]{1})$") Then
            MsgBox("Invalid Pan Number.")
        ElseIf Not GotInternet() Then
            MsgBox("You are NOT connected to Internet")
        Else
            Dim ReturnType As String
            ' ReturnType is "1" for yearly, "2" for monthly and "3" for quarterly, and the unused
            ' period parts are "0". For example, quarter "III" gives ReturnType "3", Month "0" and
            ' Quarter "3".
            If FCRC_RBYear.Checked = True Then
                ReturnType = "1"
                Month = "0"
                Quarter = "0"
            End If

            If FCRC_RBMonth.Checked = True Then
                ReturnType = "2"
                Quarter = "0"
                Select Case UCase(FC_ComboMonth.SelectedItem)
                    Case "JANUARY"
                        Month = "1"
                    Case "FEBUARY"
                        Month = "2"
                    Case "MARCH"
                        Month = "3"
                    Case "APRIL"
                        Month = "4"
                    Case "MAY"
                        Month = "5"
                    Case "JUNE"
                        Month = "6"
                    Case "JULY"
                        Month = "7"
                    Case "AUGUST"
                        Month = "8"
                    Case "SEPTEMBER"
                        Month = "9"
                    Case "OCTOBER"
                        Month = "10"
                    Case "NOVEMBER"
                        Month = "11"
                    Case "DECEMBER"
                        Month = "12"
                End Select
            End If

            If FCRC_RBQuarter.Checked = True Then
                ReturnType = "3"
                Month = "0"
                Select Case UCase(FC_ComboQuarter.SelectedItem)
                    Case "I"
                        Quarter = "1"
                    Case "II"
                        Quarter = "2"
                    Case "III"
                        Quarter = "3"
                    Case "IV"
                        Quarter = "4"
                End Select
            End If

            ' This check sits inside the Else branch, after the period mapping, so a non-numeric
            ' count still stops the whole request.
            If Not IsNumeric(txtFCRC_ExpectedNoRec.Text.Trim) Then
                MsgBox("Expected number of Records must be numeric.")
            Else
                ' A zero return needs both ITC values present, numeric and equal once converted to
                ' Double. So "500" and "500.00" pass, while "500" and "400" are rejected and the
                ' user is sent to the excel sheet.
                If ChkFCRC_ZeroReturn.Checked = True Then

                    If (String.IsNullOrEmpty(Trim(txtFCRC_ITCBF.Text)) Or Trim(txtFCRC_ITCBF.Text) = "") Then
                        MsgBox("Please enter ITC Brought Forward.")
                        Exit Sub
                    ElseIf (String.IsNullOrEmpty(Trim(txtFCRC_ITCCF.Text)) Or Trim(txtFCRC_ITCCF.Text) = "") Then
                        MsgBox("Please enter ITC Carried Forward.")
                        Exit Sub
                    ElseIf Not IsNumeric(Trim(txtFCRC_ITCBF.Text)) Then
                        MsgBox("Invalid ITC Brought Forward.")
                        Exit Sub
                    ElseIf Not IsNumeric(Trim(txtFCRC_ITCCF.Text)) Then
                        MsgBox("Invalid ITC Carried Forward.")
                        Exit Sub
                    ElseIf Not (CDbl(Trim(txtFCRC_ITCBF.Text)) = CDbl(Trim(txtFCRC_ITCCF.Text))) Then
                        MsgBox("Zero Detail Return Filing is not allowed for you." + "Please fill excel sheet for Form-24.")
                        Exit Sub
                    End If
                End If

                ' If neither digitised option is checked, Digit stays an empty string.
                If FCRC_RBDigitisedYes.Checked = True Then
                    Digit = "Y"
                ElseIf FCRC_RBDigitisedNo.Checked = True Then
                    Digit = "N"
                End If

                ' RandomNumber excludes its upper bound, so seqCode is a six-digit value from
                ' 100000 to 999998. The same value goes into the hash and is sent with it.
                seqCode = RandomNumber(100000, 999999)
                ' The password is joined to the trimmed user id, and the password itself is not
                ' trimmed. That string is hashed, the hex is lowercased, seqCode is appended, and
                ' the result is hashed again and uppercased. For example, password "p", user "u"
                ' and seqCode 123456 hash "pu" first, then hash that lowercase hex followed by
                ' "123456", giving 32 uppercase hex characters.
                UsernamePasswordHash = UCase(GetMD5Hash(LCase(GetMD5Hash(txtFCRC_FcPwd.Text & Trim(txtFCRC_FcUserId.Text))) & seqCode))

                Dim RceiptNo As String = String.Empty

                ' The date goes as day/month/year with a four-digit year, and the expected record
                ' count is trimmed. The challan amount is sent as typed.
                RceiptNo = FileUploadRef.FC_GetReceiptNumber(txtFCRC_FcUserId.Text, UsernamePasswordHash, seqCode, _
                                                              "LOADFORM24XMLFILE", ToolVersion, txtFCRC_Tinno.Text, ReturnType, FC_ComboAssYear.SelectedItem, Month, Quarter _
                                                               , "1", txtFCRC_challanamt.Text, txtFCRC_Panno.Text, FCRC_DatePicker.Value.Date.ToString("dd/MM/yyyy"), "FORM-24", txtFCRC_ExpectedNoRec.Text.Trim(), Digit)

                ' A reply exactly 14 characters long is treated as the receipt number. Any other
                ' reply is shown to the user as error text.
                If (Len(RceiptNo) = 14) Then
                    MessageBox.Show("Records Updated successfully.Now go to Print Receipt")
                    lnkFCRC_PrintRC.Visible = True
                    ' The link's Name holds the receipt number for lnkFCRC_PrintRC_LinkClicked to
                    ' read back. A later successful request replaces it.
                    lnkFCRC_PrintRC.Name = RceiptNo
                    txtFCRC_Panno.Text = ""
                    lblFCRC_receiptNo.Text = ""
                    ' For a zero return, a second call reuses the same hash and seqCode together
                    ' with the new receipt number. The receipt is then shown as final and the
                    ' print link is hidden again.
                    If (ChkFCRC_ZeroReturn.Checked = True) Then
                        FileUploadRef.FC_ZeroReturn(txtFCRC_FcUserId.Text, UsernamePasswordHash, seqCode, RceiptNo, "Form24ReturnMain", txtFCRC_Tinno.Text, FC_ComboAssYear.SelectedItem,
                                                    ReturnType, Month, Quarter, txtFCRC_ITCBF.Text, txtFCRC_ITCCF.Text)
                        lblFCRC_receiptNo.Text = "Your Final Receipt Number is - " + RceiptNo + "(Note it for future references)."
                        lblFCRC_receiptNo.Visible = True
                        lnkFCRC_PrintRC.Visible = False
                    End If
                Else
                    MessageBox.Show("Error - " + RceiptNo)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' CheckedChanged fires on both checking and unchecking, and these handlers don't test Checked.
    ''' Each run resets the combo to index 0, which Button5_Click reads as no selection.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FCRC_RBMonth.CheckedChanged
        FC_ComboMonth.SelectedIndex = 0
        FC_ComboMonth.Enabled = True
        FC_ComboQuarter.Enabled = False
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FCRC_RBQuarter.CheckedChanged
        FC_ComboQuarter.SelectedIndex = 0
        FC_ComboMonth.Enabled = False
        FC_ComboQuarter.Enabled = True
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FCRC_RBYear.CheckedChanged
        FC_ComboMonth.SelectedIndex = 0
        FC_ComboQuarter.SelectedIndex = 0
        FC_ComboMonth.Enabled = False
        FC_ComboQuarter.Enabled = False
    End Sub

    Private Sub ITCCFrwd_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ITCCFrwd.TextChanged
    End Sub

    ''' <summary>
    ''' This builds its own seqNo and hash, the same way as Button5_Click but with the user id
    ''' untrimmed, and asks for the report of the receipt number stored in the link's Name.
    ''' </summary>
    Private Sub lnkFCRC_PrintRC_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkFCRC_PrintRC.LinkClicked
        Dim RptObj As New Reports
        Dim DsRpt As New DataSet
        Dim UsernamePasswordHash As String
        Dim SeqNo As String
        Dim UserId As String
        Dim ReceiptNumber As String

        If Not GotInternet() Then
            MsgBox("You are NOT connected to Internet")
        Else
            SeqNo = RandomNumber(100000, 999999)
            UserId = txtFCRC_FcUserId.Text
            UsernamePasswordHash = UCase(GetMD5Hash(LCase(GetMD5Hash(txtFCRC_FcPwd.Text & UserId)) & SeqNo))

            ReceiptNumber = lnkFCRC_PrintRC.Name
            DsRpt = FileUploadRef.FC_TemporaryReceiptReport(ReceiptNumber, UserId, UsernamePasswordHash, SeqNo)

            ' An "Error" table means the message is in the first cell of its first row. Otherwise,
            ' a report is produced only when a "Data" table exists and has at least one row.
            If DsRpt.Tables.Contains("Error") Then
                MessageBox.Show(DsRpt.Tables("Error").Rows(0).Item(0).ToString)
            Else
                Dim refferenceNumber As String = ReceiptNumber
                If DsRpt.Tables.Contains("Data") Then
                    If DsRpt.Tables("Data").Rows.Count > 0 Then
                        RptObj.FCRC_PrintTemporaryReceipt(DsRpt, refferenceNumber)
                        MessageBox.Show("Report Has been saved on your Desktop.!!")
                    Else
                        MessageBox.Show("Records Not Found...!!!")
                    End If
                Else
                    MessageBox.Show("Records Not Found...!!!")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the receipt number kept in this link's Name and the upload credentials into the
    ''' report tab's fields, then moves to the next tab in the current order.
    ''' </summary>
    Private Sub lnkFCUP_PrintReport_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkFCUP_PrintReport.LinkClicked
        txtRptReceiptNo.Text = lnkFCUP_PrintReport.Name
        txtRptNFCID.Text = txtFCUP_UserId.Text
        txtRptNFCpwd.Text = txtFCUP_Pwd.Text
        TabControl1.SelectTab(TabControl1.SelectedIndex + 1)
    End Sub

    ''' <summary>
    ''' Checking the box forces the "No" digitised option, whose own handler also sets the record
    ''' count to 0 and the date to now. Unchecking it forces "Yes", which clears the count again.
    ''' </summary>
    Private Sub ChkFCRC_ZeroReturn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkFCRC_ZeroReturn.CheckedChanged
        If ChkFCRC_ZeroReturn.Checked = True Then
            GropuBoxFCRC_zeroReturn.Visible = True
            GroupBox_FCRCDigitised.Enabled = False
            ' The integer 0 is converted to the text "0", which passes the numeric check in
            ' Button5_Click.
            txtFCRC_ExpectedNoRec.Text = 0
            txtFCRC_ExpectedNoRec.Enabled = False
            FCRC_DatePicker.Enabled = False
            FCRC_RBDigitisedNo.Checked = True
        Else
            GropuBoxFCRC_zeroReturn.Visible = False
            GroupBox_FCRCDigitised.Enabled = True
            FCRC_RBDigitisedYes.Checked = True
            txtFCRC_ExpectedNoRec.Text = ""
            txtFCRC_ExpectedNoRec.Enabled = True
            FCRC_DatePicker.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' Runs whenever this option changes in either direction, so unchecking "No" also sets the
    ''' count to 0 and resets the date before the "Yes" handler runs its own changes.
    ''' </summary>
    Private Sub FCRC_RBDigitisedNo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FCRC_RBDigitisedNo.CheckedChanged
        txtFCRC_ExpectedNoRec.Text = 0
        txtFCRC_ExpectedNoRec.Enabled = False
        FCRC_DatePicker.Enabled = False
        FCRC_DatePicker.Value = DateTime.Now

    End Sub

    Private Sub FCRC_RBDigitisedYes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FCRC_RBDigitisedYes.CheckedChanged
        txtFCRC_ExpectedNoRec.Text = ""
        txtFCRC_ExpectedNoRec.Enabled = True
        FCRC_DatePicker.Enabled = True

    End Sub

    Private Sub LinkLabel18_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LinkLabel18.MouseDoubleClick

    End Sub

    Private Sub txtXml_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtXml.TextChanged

    End Sub

    ''' <summary>
    ''' txtpath "D" reads the folder in txtXml, and any other value reads txtXMLFold. Only files
    ''' whose uppercased names match the fifteen expected names are loaded. A file that is absent
    ''' leaves its document empty, and the empty document is still passed on.
    ''' </summary>
    Function checkForDefaulter(ByVal txtpath As String) As String()
        Dim di As System.IO.FileInfo()
        Dim strExcpMsg As String = ""
        Dim DMAxml1 As New XmlDocument
        Dim ds As DataSet
        Dim dt As DataTable
        Dim DAXml1 As New XmlDocument
        Dim DAXml2 As New XmlDocument
        Dim DBxml As New XmlDocument
        Dim DB1xml As New XmlDocument
        Dim DCxml As New XmlDocument
        Dim DDxml As New XmlDocument
        Dim DExml As New XmlDocument
        Dim DFxml As New XmlDocument
        Dim DGxml As New XmlDocument
        Dim DPAxml As New XmlDocument
        Dim DPPXml As New XmlDocument
        Dim DCLXml As New XmlDocument
        Dim DRF3 As New XmlDocument
        Dim DBank As New XmlDocument
        Dim file As FileInfo
        Dim strExceptionMessage As String = ""
        Dim cnt As Integer
        Dim strArray() As String

        If txtpath = "D" Then
            Dim dirInzip3 As New DirectoryInfo(Trim(txtXml.Text))
            di = dirInzip3.GetFiles("*.xml")
        Else
            Dim dirInzip1 As New DirectoryInfo(Trim(txtXMLFold.Text))
            di = dirInzip1.GetFiles("*.xml")
        End If
        For Each file In di

            Dim docInzip1 As New XmlDocument
            If UCase(file.Name()) = "FORM24MAINFORM.XML" Then

                DMAxml1.Load(file.FullName)
            End If
            If UCase(file.Name()) = "FORM24VATNONVAT.XML" Then
                DAXml2.Load(file.FullName)
            End If
            If UCase(file.Name()) = "FORM24TAXDETAILS.XML" Then
                DBank.Load(file.FullName)
            End If
            If UCase(file.Name()) = "FORM24TAXDETAILP.XML" Then
                DRF3.Load(file.FullName)
            End If
            If UCase(file.Name()) = "FORM24BANKDETAIL.XML" Then
                DPPXml.Load(file.FullName)
            End If
            If UCase(file.Name()) = "FORM24ANNEXUREA.XML" Then
                DAXml1.Load(file.FullName)
            End If
            If UCase(file.Name()) = "FORM24ANNEXUREA1.XML" Then
                DBxml.Load(file.FullName)
            End If
            If UCase(file.Name()) = "FORM24ANNEXUREA2.XML" Then
                DCxml.Load(file.FullName)
            End If
            If UCase(file.Name()) = "FORM24ANNEXUREB.XML" Then
                DDxml.Load(file.FullName)
            End If
            If UCase(file.Name()) = "FORM24ANNEXUREB1.XML" Then
                DB1xml.Load(file.FullName)
            End If
            If UCase(file.Name()) = "FORM24ANNXC.XML" Then
                DExml.Load(file.FullName)
            End If
            If UCase(file.Name()) = "FORM24ANNXD.XML" Then
                DFxml.Load(file.FullName)
            End If
            If UCase(file.Name()) = "FORM24ANNXE.XML" Then
                DGxml.Load(file.FullName)
            End If
            If UCase(file.Name()) = "FORM24ANNXF.XML" Then
                DCLXml.Load(file.FullName)
            End If
            If UCase(file.Name()) = "FORM24COMMAGENT.XML" Then
                DPAxml.Load(file.FullName)
            End If

        Next
        ' Arguments follow the order checkdefaulter expects, not the order the files were tested.
        ' For example, FORM24TAXDETAILS goes in fourth as DBank.
        ds = FileUploadRef.checkdefaulter(DMAxml1, DAXml2, DPPXml, DBank, DRF3, DAXml1, DBxml, DCxml, DDxml, _
                                               DB1xml, DExml, DFxml, DGxml, DCLXml, DPAxml)
        ' Only the first table of the result is read.
        dt = ds.Tables(0)
        strExceptionMessage = ""
        If dt.Rows.Count > 0 Then

            ' With rows, the array has one slot per row, holding column 1, while column 0 of every
            ' row is joined into the prompt. For three rows the array has length 3, and answering
            ' No replaces element 0 with "Exit".
            ReDim strArray(dt.Rows.Count - 1)
            For Each row As DataRow In dt.Rows
                strExceptionMessage = strExceptionMessage & vbNewLine & row.Item(0).ToString
            Next
            For cnt = 0 To dt.Rows.Count - 1
                strArray(cnt) = dt.Rows(cnt).Item(1).ToString
            Next
            If MsgBox(strExceptionMessage & vbNewLine + "Click YES to continue  and NO to abort.", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                strArray(0) = "Exit"
            End If
        Else
            ' With no rows, the array has two slots, both Nothing, and the user is not prompted.
            ReDim strArray(1)

        End If
        Return strArray
    End Function


End Class
