' Lets the user pick a ReturnForm24 workbook and then checks its Main_Form sheet. The first link
' handler stores the chosen path in OpenFileDialog1 and the workbook's folder in
' ReturnForm24.Validate.DIRName. The second handler reads that same dialog's FileName, so a file
' must be picked first. It checks the file name and makes Form24Errors, XML and ZIP folders beside
' the workbook. It then loads the Main_Form sheet into dt, builds four parallel column lists and
' passes both to ChkMainForm. The result is shown through lblerr, LinkLabel4 and PB1.
Imports Microsoft.VisualBasic
Imports System.IO
Imports System.text
Imports System.Xml
Imports System.Security.Cryptography.X509Certificates
Imports Scripting
Partial Public Class MenuPage
    Inherits System.Windows.Forms.Form

    Shared printtable As DataTable = New DataTable
    ''' <summary>
    ''' The first filter entry lists only files named exactly ReturnForm24.xls, but the second
    ''' allows any file, which is why the main-form handler checks the name again.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        OpenFileDialog1.InitialDirectory = Application.StartupPath
        OpenFileDialog1.Filter = "VAT Excel Files|ReturnForm24.xls|All files|*.*"

        If (OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            TextBox1.Text = OpenFileDialog1.FileName
        End If
        ' DIRName shares the chosen workbook's folder with the Validate code.
        ReturnForm24.Validate.DIRName = Path.GetDirectoryName(OpenFileDialog1.FileName)
    End Sub

    ''' <summary>
    ''' The path comes from OpenFileDialog1.FileName, not from TextBox1.Text, so editing the text
    ''' box does not change which file is checked.
    ''' </summary>
    Private Sub lnkMainform_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkMainform.LinkClicked
        Try
            ' A new Scripting.FileSystemObject is kept shared on Validate, so the folder calls
            ' below use the same instance.
            ReturnForm24.Validate.fso1 = New Scripting.FileSystemObject

            ' UCase makes the match case-insensitive, so "returnform24.xlsx" is accepted while
            ' "Form24.xls" or "ReturnForm24 (1).xls" is rejected before any folder is created.
            If UCase(Path.GetFileName(OpenFileDialog1.FileName)) <> "RETURNFORM24.XLS" And UCase(Path.GetFileName(OpenFileDialog1.FileName)) <> "RETURNFORM24.XLSX" Then
                MsgBox("Sorry, Incorrect file selected", MsgBoxStyle.Critical, "File not correct")
                Exit Sub
            End If
            ' Each FolderExists guard lets CreateFolder run only for a missing folder. For a
            ' workbook in folder D this ensures D\Form24Errors, D\XML and D\ZIP exist, and reruns
            ' leave existing folders alone.
            If ReturnForm24.Validate.fso1.FolderExists(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\Form24Errors") = False Then
                ReturnForm24.Validate.fso1.CreateFolder(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\Form24Errors")
            End If
            If ReturnForm24.Validate.fso1.FolderExists(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\XML") = False Then
                ReturnForm24.Validate.fso1.CreateFolder(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\XML")
            End If

            If ReturnForm24.Validate.fso1.FolderExists(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\ZIP") = False Then
                ReturnForm24.Validate.fso1.CreateFolder(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\ZIP")
            End If
            '--------------check excel file----------------
            If Not (ReturnForm24.Validate.ChkValidExcelFile(OpenFileDialog1.FileName, "Main_Form", 2)) Then
                ' ChkValidExcelFile is given the sheet name Main_Form and 2. On failure the
                ' handler stops before dt is touched, so the previous data stays loaded.
                lblerr.ForeColor = Color.Red
                lblerr.Text = "Invalid Excel File.Please download Latest Excel Files from www.comtaxup.nic.in"
                lblerr.Visible = True
                Exit Sub
            End If

            ' The old table is cleared and disposed before LoadData returns a new one. The $ after
            ' the sheet name is how OLE DB queries address a whole Excel worksheet.
            dt.Clear()
            dt.Dispose()
            SQL = "SELECT * FROM [Main_Form$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "MainForm")

            ' The four lists are parallel: entry i of each describes column i of the Main_Form
            ' sheet. Each list has 28 entries, so adding or removing a column means editing all
            ' four at the same position.
            Dim lstrtypDisplay_dt, lstrlenDisplay_dt, lbln_isnullable_Display_dt, lstrMstDisplay_dt As ArrayList

            lstrtypDisplay_dt = New ArrayList()
            lstrlenDisplay_dt = New ArrayList()
            lstrMstDisplay_dt = New ArrayList()
            lbln_isnullable_Display_dt = New ArrayList()
            '-----Form24
            lstrtypDisplay_dt.Add("TIN")
            ' This list holds one type tag per column, such as TIN, AYear, Number or NegNumber.
            ' Positions 8, 11, 12, 13, 15 and 25 are blank here and are also blank or "0" in the
            ' other three lists.
            lstrtypDisplay_dt.Add("AYear")
            lstrtypDisplay_dt.Add("TPeriod")
            lstrtypDisplay_dt.Add("Month")
            lstrtypDisplay_dt.Add("Quarter")
            lstrtypDisplay_dt.Add("Number")
            lstrtypDisplay_dt.Add("Number")
            lstrtypDisplay_dt.Add("")
            lstrtypDisplay_dt.Add("Number")
            lstrtypDisplay_dt.Add("Number")
            lstrtypDisplay_dt.Add("")
            lstrtypDisplay_dt.Add("")
            lstrtypDisplay_dt.Add("")
            lstrtypDisplay_dt.Add("NegNumber")
            lstrtypDisplay_dt.Add("")
            lstrtypDisplay_dt.Add("NegNumber")
            lstrtypDisplay_dt.Add("NegNumber")
            lstrtypDisplay_dt.Add("NegNumber")
            lstrtypDisplay_dt.Add("NegNumber")
            lstrtypDisplay_dt.Add("NegNumber")
            lstrtypDisplay_dt.Add("NegNumber")
            lstrtypDisplay_dt.Add("NegNumber")
            lstrtypDisplay_dt.Add("NegNumber")
            lstrtypDisplay_dt.Add("NegNumber")
            lstrtypDisplay_dt.Add("")
            lstrtypDisplay_dt.Add("Number")
            lstrtypDisplay_dt.Add("NegNumber")
            lstrtypDisplay_dt.Add("NegNumber")

            '-----Form24
            lstrlenDisplay_dt.Add("11")
            ' Lengths are stored as strings: 11 for the TIN, 9 for the assessment year, 18 for the
            ' amount columns and "0" for the blank positions.
            lstrlenDisplay_dt.Add("9")
            lstrlenDisplay_dt.Add("1")
            lstrlenDisplay_dt.Add("2")
            lstrlenDisplay_dt.Add("1")
            lstrlenDisplay_dt.Add("18")
            lstrlenDisplay_dt.Add("18")
            lstrlenDisplay_dt.Add("0")
            lstrlenDisplay_dt.Add("18")
            lstrlenDisplay_dt.Add("18")
            lstrlenDisplay_dt.Add("0")
            lstrlenDisplay_dt.Add("0")
            lstrlenDisplay_dt.Add("0")
            lstrlenDisplay_dt.Add("18")
            lstrlenDisplay_dt.Add("0")
            lstrlenDisplay_dt.Add("18")
            lstrlenDisplay_dt.Add("18")
            lstrlenDisplay_dt.Add("18")
            lstrlenDisplay_dt.Add("18")
            lstrlenDisplay_dt.Add("18")
            lstrlenDisplay_dt.Add("18")
            lstrlenDisplay_dt.Add("18")
            lstrlenDisplay_dt.Add("18")
            lstrlenDisplay_dt.Add("18")
            lstrlenDisplay_dt.Add("0")
            lstrlenDisplay_dt.Add("18")
            lstrlenDisplay_dt.Add("18")
            lstrlenDisplay_dt.Add("18")

            ' This list holds a readable label for each column, in the same order as the type and
            ' length lists.
            lstrMstDisplay_dt.Add("Dealer TIN")
            lstrMstDisplay_dt.Add("Assessment Year")
            lstrMstDisplay_dt.Add("Tax Period")
            lstrMstDisplay_dt.Add("Month")
            lstrMstDisplay_dt.Add("Quarter")
            lstrMstDisplay_dt.Add("Installment of Compounding Scheme ( if any )")
            lstrMstDisplay_dt.Add("Amount of TDS")
            lstrMstDisplay_dt.Add("")
            lstrMstDisplay_dt.Add("Tax on Purchase")
            lstrMstDisplay_dt.Add("Tax on Sale")
            lstrMstDisplay_dt.Add("")
            lstrMstDisplay_dt.Add("")
            lstrMstDisplay_dt.Add("")
            lstrMstDisplay_dt.Add("ITC brought forward from Previous Tax Period")
            lstrMstDisplay_dt.Add("")
            lstrMstDisplay_dt.Add("Purchase on Own A/c")
            lstrMstDisplay_dt.Add("Purchase on Commission A/c")
            lstrMstDisplay_dt.Add("Installment of ITC in Open Stock")
            lstrMstDisplay_dt.Add("Installment of ITC in Capital Stock")
            lstrMstDisplay_dt.Add("ITC Reversed")
            lstrMstDisplay_dt.Add("ITC Admissible")
            lstrMstDisplay_dt.Add("Adjustment OF itc against Tax Payable")
            lstrMstDisplay_dt.Add("Adjustment OF itc against CST")
            lstrMstDisplay_dt.Add("ITC Carried forward to next Tax Period")
            lstrMstDisplay_dt.Add("")
            lstrMstDisplay_dt.Add("Total Tax Payable")
            lstrMstDisplay_dt.Add("ITC Adjustment")
            lstrMstDisplay_dt.Add("Net Tax")

            ' This list holds a field-name string per column, for example "tin" first and
            ' "net_tax" last, with "" at the same blank positions as the other lists.
            lbln_isnullable_Display_dt.Add("tin")
            lbln_isnullable_Display_dt.Add("assessment_year")
            lbln_isnullable_Display_dt.Add("tax_period")
            lbln_isnullable_Display_dt.Add("month1")
            lbln_isnullable_Display_dt.Add("quarter")
            lbln_isnullable_Display_dt.Add("comp_scheme_install")
            lbln_isnullable_Display_dt.Add("tds_amount")
            lbln_isnullable_Display_dt.Add("")
            lbln_isnullable_Display_dt.Add("tot_tax_on_purchase")
            lbln_isnullable_Display_dt.Add("tot_tax_on_sale")
            lbln_isnullable_Display_dt.Add("")
            lbln_isnullable_Display_dt.Add("")
            lbln_isnullable_Display_dt.Add("")
            lbln_isnullable_Display_dt.Add("itc_fwd_prev_taxperiod")
            lbln_isnullable_Display_dt.Add("")
            lbln_isnullable_Display_dt.Add("P_OwnAc")
            lbln_isnullable_Display_dt.Add("P_CommAc")
            lbln_isnullable_Display_dt.Add("itc_OpenStock")
            lbln_isnullable_Display_dt.Add("itc_CGoods")
            lbln_isnullable_Display_dt.Add("itc_Reversed")
            lbln_isnullable_Display_dt.Add("itc_Admissible")
            lbln_isnullable_Display_dt.Add("itc_adjustment")
            lbln_isnullable_Display_dt.Add("itc_adjustment_CST")
            lbln_isnullable_Display_dt.Add("itc_fwd_next_taxperiod")
            lbln_isnullable_Display_dt.Add("")
            lbln_isnullable_Display_dt.Add("totaltax")
            lbln_isnullable_Display_dt.Add("itcadjustment")
            lbln_isnullable_Display_dt.Add("net_tax")

            ' The four lists are stored under the key return_main in the order type, length,
            ' label, field name. The same key is passed to ChkMainForm.
            GridColumnLists("return_main") = {lstrtypDisplay_dt, lstrlenDisplay_dt, lstrMstDisplay_dt, lbln_isnullable_Display_dt}
            ' ChkMainForm receives the loaded table, the four lists, the key and the workbook's
            ' folder. Its Boolean result selects which message, link state and image are shown.
            If Not (ReturnForm24.Validate.ChkMainForm(dt, lstrtypDisplay_dt, lstrlenDisplay_dt, lstrMstDisplay_dt, lbln_isnullable_Display_dt, "return_main", Path.GetDirectoryName(OpenFileDialog1.FileName).ToString())) Then
                lblerr.Text = "Error Found.Please refer to error file at " & Path.GetDirectoryName(OpenFileDialog1.FileName).ToString() & "\Form24Errors"
                lblerr.ForeColor = Color.Red
                lblerr.Visible = True
                ' On failure LinkLabel4 is enabled as Remove Errors and PB1 shows the PictureBox's
                ' own error image.
                LinkLabel4.Enabled = True
                LinkLabel4.Text = "Remove Errors"
                PB1.Visible = True
                PB1.Image = PB1.ErrorImage
            Else
                ' On success LinkLabel4 is disabled and turns green, so it cannot be clicked until
                ' a later run sets it back.
                lblerr.Text = "XML Files created at " & Path.GetDirectoryName(OpenFileDialog1.FileName).ToString() & "\XML"
                lblerr.ForeColor = Color.Green
                lblerr.Visible = True
                LinkLabel4.Enabled = False
                LinkLabel4.Text = "Success"
                LinkLabel4.ForeColor = Color.Green
                PB1.Visible = True
                ' The success picture is reloaded from the form's resources under the key
                ' PB1.Image, because an earlier failed run may have replaced it with ErrorImage.
                PB1.Image = CType(New System.ComponentModel.ComponentResourceManager(GetType(MenuPage)).GetObject("PB1.Image"), System.Drawing.Image)
            End If
        Catch ex As Exception
            ' Any exception in the steps above ends here, including folder creation, loading and
            ' checking. Only this fixed message is shown and the exception itself is not
            ' displayed.
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub

End Class
