Imports System.IO
Imports ReturnForm24.FileUpload
Imports System.Collections.Generic
Imports System.Xml
Imports System.Xml.XPath
Imports System.Data.SqlClient
Imports System.Data
Imports System.Data.OleDb
Imports System.Web.Services.Protocols
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Web.Services
Imports System.Reflection.Emit
Imports CAPICOM
Imports System.Runtime.InteropServices

Partial Public Class MenuPage
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Uploads a Form 24 return from a folder of XML files. It runs only once the password, PAN and
    ''' folder fields are filled and an internet connection is found; if signing is ticked, the
    ''' certificate chosen in the combo box must also be found in the current user's personal store.
    ''' The main form file is sent first through FileUploadRef, either on a new receipt or, after
    ''' asking the user, on a receipt the service reports for the same period. Only when that call
    ''' returns a numeric receipt does a second pass send each recognised detail or annexure file
    ''' through UploadXMLFiles on that receipt. The certificate thumbprint, subject and serial, the
    ''' hashed password and the random PIN are shared by every upload call, and each outcome is
    ''' appended to lblRcptMsg.
    ''' </summary>
    Private Sub btnUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpload.Click
        Dim selcer As String = String.Empty
        Dim Subject As String = String.Empty
        Dim thumbpring As String
        Dim Sno As String

        ' Each required field is checked after trimming, so input made only of spaces counts as
        ' empty and stops the upload before any network call.
        If Len(Trim(txtPwd.Text)) = 0 Then
            MsgBox("Please Enter e-Return Password")
            Exit Sub
        End If
        If Len(Trim(txtPan.Text)) = 0 Then
            MsgBox("Please Enter PAN Number")
            Exit Sub
        End If
        If Len(Trim(txtXml.Text)) = 0 Then
            MsgBox("Please Select XML Folder")
            Exit Sub
        End If
        If GotInternet() = False Then
            MsgBox("You are NOT connected to Internet")
            Exit Sub
        End If

        Dim IsDigiSign As Boolean
        ' With signing ticked, index 0 of the certificate combo means nothing was chosen and the
        ' upload stops; with it unticked, the certificate values passed to the upload calls are
        ' left unset.
        If CheckBox1.Checked Then
            IsDigiSign = True
            If CMBNew_DigiSign.SelectedIndex <> 0 Then
                Dim MYCERT As New CAPICOM.Certificate
                Dim mystores As List(Of ListItem)
                Dim SignStore As New CAPICOM.Store
                Dim MyCertVar As CAPICOM.Certificate
                mystores = New List(Of ListItem)
                Dim comresult2 As New List(Of ListItem)
                comresult2.Add(New ListItem(0, "Select"))

                ' The store is opened read-only on the current user's "My" store, so certificates
                ' are only read here, never added or removed.
                SignStore.Open(CAPICOM.CAPICOM_STORE_LOCATION.CAPICOM_CURRENT_USER_STORE, "My", CAPICOM.CAPICOM_STORE_OPEN_MODE.CAPICOM_STORE_OPEN_READ_ONLY)
                For Each MyCertVar In SignStore.Certificates
                    MYCERT = MyCertVar

                    selcer = MyCertVar.GetInfo(CAPICOM_CERT_INFO_TYPE.CAPICOM_CERT_INFO_SUBJECT_SIMPLE_NAME)

                    ' A certificate matches only when its subject simple name equals the combo
                    ' text and the combo value equals serial and thumbprint joined by a comma. For
                    ' example, serial "01AB" and thumbprint "9F3C" must appear as "01AB,9F3C". If
                    ' several certificates match, the last one enumerated supplies the values.
                    If Trim(CMBNew_DigiSign.SelectedItem.text) = Trim(selcer) And Trim(CMBNew_DigiSign.SelectedItem.value) = MyCertVar.SerialNumber + "," + MyCertVar.Thumbprint.ToString() Then
                        Dim dt As DateTime
                        dt = MyCertVar.ValidFromDate
                        Dim dtf As Date = CDate(dt.ToString())
                        dt = MyCertVar.ValidToDate
                        Dim dtt As Date = CDate(dt.ToString())

                        Dim Issuer As String

                        ' Thumbprint, serial and subject are the only values from the match that
                        ' reach the upload calls; the dates, issuer and algorithm read alongside
                        ' them are not passed on.
                        thumbpring = MyCertVar.Thumbprint.ToString()
                        Sno = MyCertVar.SerialNumber
                        Issuer = MyCertVar.GetInfo(CAPICOM_CERT_INFO_TYPE.CAPICOM_CERT_INFO_ISSUER_DNS_NAME)
                        Dim Alg As String
                        Alg = MyCertVar.PublicKey.Algorithm.FriendlyName
                        Subject = MyCertVar.GetInfo(CAPICOM_CERT_INFO_TYPE.CAPICOM_CERT_INFO_SUBJECT_SIMPLE_NAME)

                    End If

                Next

                SignStore.Close()
            Else
                MsgBox("Please Select Digital Certificate")
                Exit Sub
            End If
        Else
            IsDigiSign = False
        End If


        ' An outdated tool version does not block the upload; only a No answer aborts it, leaving
        ' a message in lblRcptMsg.
        If FileUploadRef.IsUpdatedTool("LOADFORM24XMLFILE", ToolVersion) = False Then
            If (MsgBox("New Version of Tool is available.This version of Tool may not be supported for Existing Returns." & Chr(13) & Chr(10) & "Click YES to continue with this version and NO to abort.", MsgBoxStyle.YesNo) = MsgBoxResult.No) Then
                lblRcptMsg.Text = "File Upload has been Aborted."
                Exit Sub
            End If
        End If

        ' Clears the previous outcome, because every later step appends to this label.
        lblRcptMsg.Text = ""
        Dim Result As String = String.Empty
        Dim randomPIN As String
        ' The PIN, drawn between 100000 and 999999, is generated once per click. It goes into the
        ' password hash and is sent with every file of this upload, so all files carry the same
        ' pair.
        randomPIN = RandomNumber(100000, 999999)

        Dim di As IO.DirectoryInfo
        Dim aryFi As IO.FileInfo()
        ' Only XML files directly inside the chosen folder are listed, and this single listing
        ' drives both passes below.
        di = New IO.DirectoryInfo(Trim(txtXml.Text))
        aryFi = di.GetFiles("*.xml")

        Dim fi As IO.FileInfo
        Dim hashvalue As String
        Dim UserID As String
        Dim strSplit As String
        Dim outarray As String()
        Dim recdate As DateTime
        Dim retdate As DateTime
        Dim Mndatelist As List(Of ListItem)
        Dim formidPList As List(Of ListItem)
        lblmsg.Text = String.Empty

        Dim cert As CAPICOM.Certificate
        Dim SC As CAPICOM.Store

        Dim cment As String = String.Empty
        Dim str As String = String.Empty
        Dim ValidFrom As String
        Dim ValidUpto As String

        Dim defaulterResult As String()
        ' A first element of "Exit" ends the upload before any file is read. Otherwise the array
        ' is kept, and each numeric main form receipt is reported through Isdefaulter unless its
        ' first element is "Success".
        defaulterResult = checkForDefaulter("D")
        If Not defaulterResult Is Nothing Then
            If defaulterResult(0) = "Exit" Then
                Exit Sub
            End If
        End If

        ''ealier update, main form was uploaded after all other forms. Due to which if main form upload fails after
        ''updation of other form was complete and user try to re-upload the return, two return used to show up in 
        '' "My Return" grid in home page(as a main form does not contain receiptnumber in xml so same data in xml can be uploadable again) 
        ''that's why main form is uploaded first and all other forms will be uploaded only after successful upload of main form

        For Each fi In aryFi
            ' Names are compared after upper-casing, so the main form file is found whatever the
            ' case of its name.
            If UCase(fi.Name) = "FORM24MAINFORM.XML" Then
                Dim xDoc As New XmlDocument()
                xDoc.Load(fi.FullName)

                Dim xElem As XmlElement
                xElem = xDoc.DocumentElement
                Dim xNodes As XmlNodeList

                xNodes = xElem.GetElementsByTagName("Record")
                Dim pan_No As String

                ' The PAN used for hashing and the registration check is the first child of the
                ' first Record element in the main form XML, not the PAN text box; the text box
                ' value is passed separately to the new-upload calls.
                pan_No = xNodes(0).ChildNodes(0).InnerText.Trim
                ' Password and PAN are joined and hashed, the hash is lower-cased, the PIN is
                ' appended, and the result is hashed again and upper-cased. With PIN 482913, the
                ' second hash input is the lower-case first hash followed by "482913".
                hashvalue = UCase(GetMD5Hash(LCase(GetMD5Hash(txtPwd.Text + pan_No)) + randomPIN))

                ' An unregistered PAN ends the click before any file is uploaded.
                If FileUploadRef.IsRegistered(pan_No) = False Then
                    lblRcptMsg.Text = "You are a New User.Please visit http://comtaxup.nic.in and register in e-Return Filing." & Chr(13) & Chr(10)
                    Exit Sub
                End If

                Dim filearray() As IO.FileInfo = di.GetFiles("FORM24ANNEXUREA1.XML")
                Dim filearray1() As IO.FileInfo = di.GetFiles("FORM24ANNEXUREB1.XML")

                ' NonVat becomes "1" when either annexure A1 or annexure B1 is present in the
                ' folder; otherwise it stays "0".
                Dim NonVat As String = "0"

                If filearray.Length > 0 Or filearray1.Length > 0 Then
                    NonVat = "1"
                End If

                ' Children 2, 1, 3 and 4 of the first Record are passed in that order. Only the
                ' exact string "True" lets the upload continue; any other reply is shown to the
                ' user as the reason.
                Dim rstr As String = FileUploadRef.CheckRetundate(pan_No, xNodes(0).ChildNodes(2).InnerText.Trim, xNodes(0).ChildNodes(1).InnerText.Trim, xNodes(0).ChildNodes(3).InnerText.Trim, xNodes(0).ChildNodes(4).InnerText.Trim, NonVat)
                If rstr <> "True" Then
                    lblRcptMsg.Text = rstr
                    Exit Sub
                End If

                Dim Chckstr As String = FileUploadRef.IsExistingReturn(xNodes(0).ChildNodes(0).InnerText.Trim, xNodes(0).ChildNodes(2).InnerText.Trim, xNodes(0).ChildNodes(1).InnerText.Trim, xNodes(0).ChildNodes(3).InnerText.Trim, xNodes(0).ChildNodes(4).InnerText.Trim, "Form24")
                ' The reply is split on "~". Element 0 is read as an existing receipt number and
                ' element 1 as a "True" or "False" flag; for example, "12345~True" gives receipt
                ' "12345" and flag "True".
                outarray = Chckstr.Split("~")

                ' "False" and any unrecognised flag both lead to a fresh upload. Only "True" asks
                ' whether to reuse the reported receipt.
                If Trim(outarray.GetValue(1)) = "False" Then

                    Result = FileUploadRef.New_UploadEReturnFile(xDoc, randomPIN, hashvalue, ToolVersion, Trim(txtPan.Text), "LOADFORM24XMLFILE", "Form24Main", IsDigiSign, thumbpring, Subject, Sno)
                    If defaulterResult(0) <> "Success" Then
                        If IsNumeric(Result) Then
                            FileUploadRef.Isdefaulter(Result, pan_No, xNodes(0).ChildNodes(2).InnerText.Trim, xNodes(0).ChildNodes(1).InnerText.Trim, xNodes(0).ChildNodes(3).InnerText.Trim, xNodes(0).ChildNodes(4).InnerText.Trim, defaulterResult)

                        End If
                    End If
                ElseIf Trim(outarray.GetValue(1)) = "True" Then
                    If MsgBox("Receipt Number " & Trim(outarray.GetValue(0)) & " already exist for this period." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Click YES to Upload return on Existing Receipt Number " & Chr(13) & Chr(10) & "Click No to Upload Return on New Receipt Number", MsgBoxStyle.YesNo, "Previous Receipt Found.") = MsgBoxResult.Yes Then
                        lblRcpt.Text = Trim(outarray.GetValue(0))
                        ' Reusing a receipt calls New_UploadRemXmlFile with that receipt and the
                        ' current IsValid value instead of creating a new return.
                        Result = FileUploadRef.New_UploadRemXmlFile(xDoc, Trim(lblRcpt.Text), "LOADFORM24XMLFILE", "Form24Main", ToolVersion, hashvalue, randomPIN, IsValid, IsDigiSign, thumbpring, Subject, Sno)
                        If defaulterResult(0) <> "Success" Then
                            If IsNumeric(Result) Then
                                FileUploadRef.Isdefaulter(Result, pan_No, xNodes(0).ChildNodes(2).InnerText.Trim, xNodes(0).ChildNodes(1).InnerText.Trim, xNodes(0).ChildNodes(3).InnerText.Trim, xNodes(0).ChildNodes(4).InnerText.Trim, defaulterResult)
                            End If
                        End If
                    Else
                        Result = FileUploadRef.New_UploadEReturnFile(xDoc, randomPIN, hashvalue, ToolVersion, Trim(txtPan.Text), "LOADFORM24XMLFILE", "Form24Main", IsDigiSign, thumbpring, Subject, Sno)
                        If defaulterResult(0) <> "Success" Then
                            If IsNumeric(Result) Then
                                FileUploadRef.Isdefaulter(Result, pan_No, xNodes(0).ChildNodes(2).InnerText.Trim, xNodes(0).ChildNodes(1).InnerText.Trim, xNodes(0).ChildNodes(3).InnerText.Trim, xNodes(0).ChildNodes(4).InnerText.Trim, defaulterResult)
                            End If
                        End If
                    End If
                    ' This label line is added only when a previous receipt was reported, before
                    ' the success or failure line below.
                    lblRcptMsg.Text = lblRcptMsg.Text & ">> Form-24 Main Form : " & Result & Chr(13) & Chr(10)
                Else
                    Result = FileUploadRef.New_UploadEReturnFile(xDoc, randomPIN, hashvalue, ToolVersion, Trim(txtPan.Text), "LOADFORM24XMLFILE", "Form24Main", IsDigiSign, thumbpring, Subject, Sno)
                    If defaulterResult(0) <> "Success" Then
                        If IsNumeric(Result) Then
                            FileUploadRef.Isdefaulter(Result, pan_No, xNodes(0).ChildNodes(2).InnerText.Trim, xNodes(0).ChildNodes(1).InnerText.Trim, xNodes(0).ChildNodes(3).InnerText.Trim, xNodes(0).ChildNodes(4).InnerText.Trim, defaulterResult)
                        End If
                    End If
                End If


                ' A numeric result is treated as the receipt number. It is stored in lblRcpt and
                ' read back by every call in the second pass, and IsValid is set to True.
                If IsNumeric(Result) Then

                    lblmsg.Visible = True
                    lblmsg.Text = "Please note down your Receipt Number for any Future References "
                    lblRcptMsg.Text = lblRcptMsg.Text & ">> Main Form : Success" & Chr(13) & Chr(10)
                    lblRcpt.Text = Trim(Result)
                    IsValid = True
                    lblIsValid.Text = "True"

                Else
                    ' A non-numeric result is the error text from the service. Showing it and
                    ' exiting means no other file in the folder is uploaded.
                    lblRcptMsg.Text = lblRcptMsg.Text & Trim(Result) & Chr(13) & Chr(10)
                    Exit Sub
                End If
            End If

        Next

        ' If the folder has no main form file, Result is still empty and not numeric, so the
        ' second pass never runs.
        If Not IsNumeric(Result) Then
            lblRcptMsg.Text = ">> Main Form is Mandatory to upload"
            Exit Sub
        End If

        ' Files are handled in the order the folder listing returns them, not in the order of the
        ' checks below. Names not matched are skipped.
        For Each fi In aryFi
            If UCase(fi.Name) = "FORM24VATNONVAT.XML" Then
                str = String.Empty
                Dim vatdoc As New XmlDocument
                vatdoc.Load(fi.FullName)
                ' UploadXMLFiles receives the trimmed password, not the hash, plus the receipt
                ' from the main form, and returns the text appended for that file. The same
                ' pattern repeats for every file name below.
                lblRcptMsg.Text = lblRcptMsg.Text & UploadXMLFiles(vatdoc, Trim(lblRcpt.Text), Trim(txtPwd.Text), "LOADFORM24XMLFILE", "Form24VatNonVat", "Form XXIV Vat Non-Vat", ToolVersion, IsDigiSign, thumbpring, Subject, Sno)
            End If

            If UCase(fi.Name) = "FORM24TAXDETAILS.XML" Then
                str = String.Empty
                Dim saledoc As New XmlDocument
                saledoc.Load(fi.FullName)
                lblRcptMsg.Text = lblRcptMsg.Text & UploadXMLFiles(saledoc, Trim(lblRcpt.Text), Trim(txtPwd.Text), "LOADFORM24XMLFILE", "Form24Sale", "Form XXIV Sale Details", ToolVersion, IsDigiSign, thumbpring, Subject, Sno)
            End If

            If UCase(fi.Name) = "FORM24TAXDETAILP.XML" Then
                str = String.Empty
                Dim purdoc As New XmlDocument
                purdoc.Load(fi.FullName)
                lblRcptMsg.Text = lblRcptMsg.Text & UploadXMLFiles(purdoc, Trim(lblRcpt.Text), Trim(txtPwd.Text), "LOADFORM24XMLFILE", "Form24Purchase", "Form XXIV Purchase Details", ToolVersion, IsDigiSign, thumbpring, Subject, Sno)
            End If

            If UCase(fi.Name) = "FORM24BANKDETAIL.XML" Then
                str = String.Empty
                Dim bankdoc As New XmlDocument
                bankdoc.Load(fi.FullName)
                lblRcptMsg.Text = lblRcptMsg.Text & UploadXMLFiles(bankdoc, Trim(lblRcpt.Text), Trim(txtPwd.Text), "LOADFORM24XMLFILE", "Form24Bank", "Form XXIV Bank Details", ToolVersion, IsDigiSign, thumbpring, Subject, Sno)
            End If

            If UCase(fi.Name) = "FORM24ANNEXUREA.XML" Then
                str = String.Empty
                Dim annxA As New XmlDocument
                annxA.Load(fi.FullName)
                lblRcptMsg.Text = lblRcptMsg.Text & UploadXMLFiles(annxA, Trim(lblRcpt.Text), Trim(txtPwd.Text), "LOADFORM24XMLFILE", "Form24AnnxA", "Form XXIV Annexure-A", ToolVersion, IsDigiSign, thumbpring, Subject, Sno)
            End If

            If UCase(fi.Name) = "FORM24ANNEXUREA1.XML" Then
                str = String.Empty
                Dim annxA1 As New XmlDocument
                annxA1.Load(fi.FullName)
                lblRcptMsg.Text = lblRcptMsg.Text & UploadXMLFiles(annxA1, Trim(lblRcpt.Text), Trim(txtPwd.Text), "LOADFORM24XMLFILE", "Form24AnnxA1", "Form XXIV Annexure-A1", ToolVersion, IsDigiSign, thumbpring, Subject, Sno)
            End If

            If UCase(fi.Name) = "FORM24ANNEXUREA2.XML" Then
                str = String.Empty
                Dim annxA2 As New XmlDocument
                annxA2.Load(fi.FullName)
                lblRcptMsg.Text = lblRcptMsg.Text & UploadXMLFiles(annxA2, Trim(lblRcpt.Text), Trim(txtPwd.Text), "LOADFORM24XMLFILE", "Form24AnnxA2", "Form XXIV Annexure-A2", ToolVersion, IsDigiSign, thumbpring, Subject, Sno)
            End If

            If UCase(fi.Name) = "FORM24ANNEXUREB.XML" Then
                str = String.Empty
                Dim annxB As New XmlDocument
                annxB.Load(fi.FullName)
                lblRcptMsg.Text = lblRcptMsg.Text & UploadXMLFiles(annxB, Trim(lblRcpt.Text), Trim(txtPwd.Text), "LOADFORM24XMLFILE", "Form24AnnxB", "Form XXIV Annexure-B", ToolVersion, IsDigiSign, thumbpring, Subject, Sno)
            End If

            If UCase(fi.Name) = "FORM24ANNEXUREB1.XML" Then
                str = String.Empty
                Dim annxB1 As New XmlDocument
                annxB1.Load(fi.FullName)
                lblRcptMsg.Text = lblRcptMsg.Text & UploadXMLFiles(annxB1, Trim(lblRcpt.Text), Trim(txtPwd.Text), "LOADFORM24XMLFILE", "Form24AnnxB1", "Form XXIV Annexure-B1", ToolVersion, IsDigiSign, thumbpring, Subject, Sno)
            End If

            If UCase(fi.Name) = "FORM24COMMAGENT.XML" Then
                str = String.Empty
                Dim ComAgnt As New XmlDocument
                ComAgnt.Load(fi.FullName)
                ' Unlike the other files, this one passes its tag in upper case, exactly as
                ' written.
                lblRcptMsg.Text = lblRcptMsg.Text & UploadXMLFiles(ComAgnt, Trim(lblRcpt.Text), Trim(txtPwd.Text), "LOADFORM24XMLFILE", "FORM24COMMAGENT", "Form XXIV Commission Agent", ToolVersion, IsDigiSign, thumbpring, Subject, Sno)
            End If

            If UCase(fi.Name) = "FORM24ANNXC.XML" Then
                str = String.Empty
                Dim annxC As New XmlDocument
                annxC.Load(fi.FullName)
                lblRcptMsg.Text = lblRcptMsg.Text & UploadXMLFiles(annxC, Trim(lblRcpt.Text), Trim(txtPwd.Text), "LOADFORM24XMLFILE", "Form24AnnxC", "Form XXIV Annexure-C", ToolVersion, IsDigiSign, thumbpring, Subject, Sno)
            End If

            If UCase(fi.Name) = "FORM24ANNXD.XML" Then
                str = String.Empty
                Dim annxD As New XmlDocument
                annxD.Load(fi.FullName)
                lblRcptMsg.Text = lblRcptMsg.Text & UploadXMLFiles(annxD, Trim(lblRcpt.Text), Trim(txtPwd.Text), "LOADFORM24XMLFILE", "Form24AnnxD", "Form XXIV Annexure-D", ToolVersion, IsDigiSign, thumbpring, Subject, Sno)
            End If

            If UCase(fi.Name) = "FORM24ANNXE.XML" Then
                str = String.Empty
                Dim annxE As New XmlDocument
                annxE.Load(fi.FullName)
                lblRcptMsg.Text = lblRcptMsg.Text & UploadXMLFiles(annxE, Trim(lblRcpt.Text), Trim(txtPwd.Text), "LOADFORM24XMLFILE", "Form24AnnxE", "Form XXIV Annexure-E", ToolVersion, IsDigiSign, thumbpring, Subject, Sno)
            End If

            If UCase(fi.Name) = "FORM24ANNXF.XML" Then
                str = String.Empty
                Dim annxF As New XmlDocument
                annxF.Load(fi.FullName)
                lblRcptMsg.Text = lblRcptMsg.Text & UploadXMLFiles(annxF, Trim(lblRcpt.Text), Trim(txtPwd.Text), "LOADFORM24XMLFILE", "Form24AnnxF", "Form XXIV Annexure-F", ToolVersion, IsDigiSign, thumbpring, Subject, Sno)
            End If

        Next
        ' Only the label is reset after the second pass; the IsValid field set by the main form
        ' upload keeps its value.
        lblIsValid.Text = "False"

    End Sub

    Public Sub arraypass(ByVal ssr() As String)
        Dim ik() As String
        ik = ssr
    End Sub

End Class
