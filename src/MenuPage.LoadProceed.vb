' Drives a tabbed menu form that loads worksheets from the workbook chosen in OpenFileDialog1 into
' the GridData viewer, validates the data before moving to the next tab, and picks the folder for
' generated XML. The LinkLabel handlers and Button1 all read OpenFileDialog1.FileName, so a
' workbook must already be chosen. The handlers also share the form-level dt table and SQL string.
' On load the form disables the links, fills certificate and year dropdowns and reads a code list.
' SetUserType then removes the tabs and group boxes that a user type should not see.
Imports ReturnForm24.Validate
Imports ReturnForm24.SignXml
Imports System.IO
Imports System.Security.Cryptography.X509Certificates
Imports System.Net
Partial Public Class MenuPage
    Inherits System.Windows.Forms.Form

    Private Sub LinkLabel11_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel11.LinkClicked
        Try

            ' The table left by the previous load is cleared and disposed before it is replaced by
            ' this worksheet's data.
            dt.Clear()
            dt.Dispose()
            ' The bracketed name ending in $ selects the whole Form24_Annexure_B worksheet of the
            ' workbook.
            SQL = "SELECT * FROM [Form24_Annexure_B$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Data")
            ' The link is hidden only after LoadData succeeds, so a failed load leaves it visible
            ' for another try.
            LinkLabel11.Visible = False
            GridData.Show()
            ' The key string and the RowErrAnnxB and ColErrAnnxB collections are specific to
            ' Annexure B, so the grid gets the error lists for this sheet only.
            GridData.LoadDatagrid(dt, "Form24AnnxB", RowErrAnnxB, ColErrAnnxB)
        Catch ex As Exception
            ' Any exception from loading or showing the grid ends here with the same message, and
            ' the exception details are not shown.
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the Annexure B link, but for the Form24_Annexure_C sheet and its own error
    ''' collections.
    ''' </summary>
    Private Sub LinkLabel13_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel13.LinkClicked
        Try
            dt.Clear()
            dt.Dispose()
            SQL = "SELECT * FROM [Form24_Annexure_C$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Data")
            LinkLabel13.Visible = False
            GridData.Show()
            GridData.LoadDatagrid(dt, "Form24AnnxC", RowErrAnnxC, ColErrAnnxC)

        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow again, for the Form24_CommAgent sheet and the commission-agent error collections.
    ''' </summary>
    Private Sub LinkLabel14_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel14.LinkClicked
        Try
            dt.Clear()
            dt.Dispose()
            SQL = "SELECT * FROM [Form24_CommAgent$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Data")
            LinkLabel14.Visible = False
            GridData.Show()
            GridData.LoadDatagrid(dt, "Form24CommAgent", RowErrcommAgent, ColErrcommAgent)
        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub


  
    ''' <summary>
    ''' If the workbook is C:\Returns\data.xls, the folder checked is C:\Returns\XML. If that folder
    ''' exists and validation against it fails, the tab does not change. If it passes, txtXml is
    ''' filled in. If the folder does not exist, validation is skipped and the tab still advances.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Directory.Exists(Path.GetDirectoryName(OpenFileDialog1.FileName).ToString() + "\XML") = True Then
            If ValidateExcelData(Trim(Path.GetDirectoryName(OpenFileDialog1.FileName).ToString() + "\XML")) = False Then
                Exit Sub
            Else
                txtXml.Text = Path.GetDirectoryName(OpenFileDialog1.FileName).ToString() + "\XML"
            End If
        End If
        
        ' Moves one tab forward from the current tab.
        TabControl1.SelectTab(TabControl1.SelectedIndex + 1)

    End Sub

    ''' <summary>
    ''' The string is encoded with Encoding.Default, the machine's ANSI code page, so text outside
    ''' ASCII can hash differently on another machine. The 16 hash bytes become "AB-12-…", and
    ''' removing the dashes leaves 32 uppercase hex characters.
    ''' </summary>
    Private Function GetMD5Hash(ByVal rawString As String) As String
        Dim md5 = System.Security.Cryptography.MD5.Create()
        Return BitConverter.ToString(md5.ComputeHash(System.Text.Encoding.Default.GetBytes(rawString))).Replace("-", String.Empty)
    End Function

    ''' <summary>
    ''' Next returns a value from min up to but not including max, so (1, 10) yields 1 through 9.
    ''' </summary>
    Private Function RandomNumber(ByVal min As Integer, ByVal max As Integer) As Integer
        Dim Generator As System.Random = New System.Random()
        Return Generator.Next(min, max)
    End Function


    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        ' With the root set to Desktop, the folder tree starts at the desktop. Cancelling the
        ' dialog leaves txtXml unchanged.
        OpenFolder.RootFolder = Environment.SpecialFolder.Desktop
        If OpenFolder.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtXml.Text = OpenFolder.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Checks for internet connection. 
    ''' Will return TRUE on success; FALSE otherwise.
    ''' </summary>
    Public Function GotInternet() As Boolean
        Dim blnReturn As Boolean = False

        Try

            ' Only a response of 200 gives True. GetResponse throws WebException for error
            ' statuses and network failures, and the catches below turn these into False.
            Dim req As HttpWebRequest = HttpWebRequest.Create("http://www.google.com")
            Dim resp As HttpWebResponse = req.GetResponse()

            req.Abort()

            If resp.StatusCode = HttpStatusCode.OK Then blnReturn = True

        Catch ex As WebException

            blnReturn = False

        Catch ex As Exception

            blnReturn = False

        End Try

        Return blnReturn

    End Function
    Private Sub MenuPage_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Closing this form ends the whole application, not just this window.
        Application.Exit()
    End Sub
   
    Private Sub MenuPage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Every data link starts disabled, so the links stay unusable until other code enables
            ' them.
            LinkLabel4.Enabled = False
            LinkLabel5.Enabled = False
            LinkLabel6.Enabled = False
            LinkLabel7.Enabled = False
            LinkLabel8.Enabled = False
            LinkLabel3.Enabled = False
            LinkLabel9.Enabled = False
            LinkLabel10.Enabled = False
            LinkLabel11.Enabled = False
            LinkLabel12.Enabled = False
            LinkLabel13.Enabled = False
            LinkLabel14.Enabled = False
            LinkLabel15.Enabled = False
            LinkLabel17.Enabled = False
            LinkLabel19.Enabled = False

            ' The code list is read from CommCode.xml in the executable's folder. If the file is
            ' missing, this throws, and all setup below is skipped before the message at the
            ' catch.
            DSXML.ReadXml(Application.StartupPath & "\CommCode.xml")

            Combo_month.SelectedIndex = 0
            ''Pending digital signature
            ComboBox4.Items.Clear()
            ' Each combo calls GetCertificateItems separately. If the combos shared one list,
            ' their selections would move together through a shared binding.
            ComboBox4.DataSource = GetCertificateItems()
            ComboBox4.DisplayMember = "Text"
            ComboBox4.ValueMember = "Value"
            ''cmbNew_DigiSign

            CMBNew_DigiSign.Items.Clear()
            CMBNew_DigiSign.DataSource = GetCertificateItems()
            CMBNew_DigiSign.DisplayMember = "Text"
            CMBNew_DigiSign.ValueMember = "Value"
            ''cmbPending_DigiSign
            CmbPendingDigiSign.Items.Clear()
            CmbPendingDigiSign.DataSource = GetCertificateItems()
            CmbPendingDigiSign.DisplayMember = "Text"
            CmbPendingDigiSign.ValueMember = "Value"
            CMBNew_DigiSign.Enabled = False
            CmbPendingDigiSign.Enabled = False
            Combo_month.Enabled = False
            Combo_quarter.Enabled = False
            Combo_month.SelectedIndex = 0
            Combo_quarter.SelectedIndex = 0
            ddlFinYr.Items.Clear()
            ' With current year Y, this adds seven entries, from "Y-(Y+1)" down to "(Y-6)-(Y-5)".
            For i As Integer = System.DateTime.Now.Year + 1 To DateTime.Now.Year - 5 Step -1
                ddlFinYr.Items.Add(i - 1 & "-" & i)
            Next
            ' Index 1 selects "(Y-1)-Y", the year before the newest entry.
            ddlFinYr.SelectedIndex = 1

            ddlZeroR_Digisign.Items.Clear()
            ddlZeroR_Digisign.DataSource = GetCertificateItems()
            ddlZeroR_Digisign.DisplayMember = "Text"
            ddlZeroR_Digisign.ValueMember = "Value"
            ddlZeroR_Digisign.Enabled = False
            ''FC monthly  

            FC_ComboAssYear.Items.Clear()
            ' Same seven-entry year list and default selection for the FC assessment-year combo.
            For i As Integer = DateTime.Now.Year + 1 To System.DateTime.Now.Year - 5 Step -1
                FC_ComboAssYear.Items.Add(i - 1 & "-" & i)
            Next
            FC_ComboAssYear.SelectedIndex = 1

            FC_ComboMonth.Enabled = False
            FC_ComboQuarter.Enabled = False
            FC_ComboMonth.SelectedIndex = 0
            FC_ComboQuarter.SelectedIndex = 0
        Catch e2 As Exception
            MsgBox(e2.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Only "F", "C" and "D" change the layout. Any other value leaves every tab and group box as
    ''' designed.
    ''' </summary>
    Friend Sub SetUserType(ByVal UserType As String)
        If UserType = "F" Then
            ' "F" users lose tabs 2, 4 and 5, and TabPage3 is relabelled for uploading.
            TabControl1.TabPages.Remove(TabPage2)
            TabControl1.TabPages.Remove(TabPage4)
            TabControl1.TabPages.Remove(TabPage5)
            TabPage3.Text = "Upload Files"
            Label24.Text = "              Upload Files"
            Label24.TextAlign = ContentAlignment.MiddleCenter
            GroupBoxDealer.Visible = False
            GroupBoxCSC.Visible = False
            GroupBoxCSCRPT.Visible = False
            Label18.Text = "Please enter Temporary Receipt Number :"

        ElseIf UserType = "C" Then
            ' "C" users lose the same tabs as "F" plus TabPage7, and the dealer and FC groups are
            ' hidden.
            TabControl1.TabPages.Remove(TabPage2)
            TabControl1.TabPages.Remove(TabPage4)
            TabControl1.TabPages.Remove(TabPage5)
            TabControl1.TabPages.Remove(TabPage7)
            GroupBoxDealer.Visible = False
            GroupBoxFC.Visible = False
            GroupBoxFCRPT.Visible = False
        ElseIf UserType = "D" Then
            ' "D" users keep tabs 2, 4 and 5 but lose tabs 6 and 7, and the CSC and FC groups are
            ' hidden.
            TabControl1.TabPages.Remove(TabPage6)
            TabControl1.TabPages.Remove(TabPage7)
            GroupBoxCSC.Visible = False
            GroupBoxFC.Visible = False
        End If

    End Sub

End Class
