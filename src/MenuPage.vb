' Declares the controls and per-form state of the MenuPage Windows Forms window, a
' designer-generated partial class. Every control is a Friend WithEvents field, so event handlers
' can bind to it through Handles clauses. The remaining private fields are shared by every member
' of the class: OleDb connection, command and adapter fields plus a DataTable for data access, two
' helper objects created along with the form, and a group of Graphics, Font, SizeF, numeric and
' string fields.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System
Imports ReturnForm24.ZipWinRAR
Imports System.IO.Compression
Imports ReturnForm24.DigitalSignature
Imports ReturnForm24.My.Resources
Imports System.Threading
Imports Ionic.Zip



<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MenuPage
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Assigning a new control to a WithEvents field detaches the Handles-bound handlers from the
    ''' old instance and attaches them to the new one, so replacing one of these controls at run
    ''' time keeps its handlers working.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents LinkLabel14 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel13 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel12 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel11 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel10 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel9 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel8 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel7 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel5 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TaxDtlP As System.Windows.Forms.LinkLabel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lnkVatNonVat As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkTaxDtlS As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkBankDtl As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkAnnxA1 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkAnnxA2 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkAnnxB As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkAnnxB1 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkcommAgent As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkMainform As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Keeping the file dialog as a field lets every use share one instance instead of building a
    ''' new dialog each time.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lblPwd As System.Windows.Forms.Label
    Friend WithEvents txtPwd As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents txtXml As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Unlike OpenFileDialog1, this dialog selects a folder rather than a file.
    ''' </summary>
    Friend WithEvents OpenFolder As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnUpload As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents txtURcpt As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtUPwd As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents btn_registerdc As System.Windows.Forms.Button
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents txtFCRC_ExpectedNoRec As System.Windows.Forms.TextBox
    Friend WithEvents lnkFCRC_PrintRC As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkFCUP_PrintReport As System.Windows.Forms.LinkLabel
    Friend WithEvents txtTIN As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents ddlZeroR_Digisign As System.Windows.Forms.ComboBox
    Friend WithEvents Chk_ZeroR_DigiSign As System.Windows.Forms.CheckBox
    Friend WithEvents ddlFinYr As System.Windows.Forms.ComboBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents Combo_quarter As System.Windows.Forms.ComboBox
    Friend WithEvents Combo_month As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Windows Forms lets only one radio button be checked at a time among buttons that share a
    ''' parent container, so placing these three in one container makes the choice exclusive.
    ''' </summary>
    Friend WithEvents RadioButton_quarter As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_month As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_year As System.Windows.Forms.RadioButton
    Friend WithEvents txtZeroPwd As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents ChkFCRC_ZeroReturn As System.Windows.Forms.CheckBox
    Friend WithEvents GropuBoxFCRC_zeroReturn As System.Windows.Forms.GroupBox
    Friend WithEvents txtFCRC_ITCCF As System.Windows.Forms.TextBox
    Friend WithEvents txtFCRC_ITCBF As System.Windows.Forms.TextBox
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents lblFCRC_receiptNo As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents FCRC_RBDigitisedYes As System.Windows.Forms.RadioButton
    Friend WithEvents FCRC_RBDigitisedNo As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox_FCRCDigitised As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' The connection, command and adapter fields have no New, so they start as Nothing, and code
    ''' must create them before use.
    ''' </summary>
    Private DBConnection As String
    Private SQL As String
    Private Conn As OleDbConnection
    Private Comm As OleDbCommand
    Private da As OleDbDataAdapter
    ''' <summary>
    ''' The table field starts as an empty table, so the first sheet handler can clear it before
    ''' loading.
    ''' </summary>
    Private dt As New DataTable
    ''' <summary>
    ''' The field initializer runs during construction, before the constructor body, so this helper
    ''' and FileUploadRef already exist when the form's own setup code runs, and each lasts as long
    ''' as the form.
    ''' </summary>
    Private SqlDataFunctions As New DataFunctions


    Private FileUploadRef As New FileUpload.UploadXmlFile
    ''' <summary>
    ''' These fields have no initializers: the strings, Graphics and Font start as Nothing, the
    ''' Single and Double fields start at zero, and strwidth starts as an all-zero SizeF.
    ''' </summary>
    Dim str As String
    Dim widthX, heightY As Single
    Dim g As Graphics
    Dim xmlst As String
    Dim fo As Font
    Dim strScroll As String
    Dim strwidth As SizeF
    Dim douX As Double

    ''' <summary>
    ''' A Boolean field starts as False until code sets it.
    ''' </summary>
    Dim IsValid As Boolean
    ''' <summary>
    ''' A Public Const is a compile-time value reachable as MenuPage.ToolVersion without a form
    ''' instance. Other assemblies copy it into their own code when they are compiled, so changing
    ''' it requires rebuilding them.
    ''' </summary>
    Public Const ToolVersion As String = "TOOL16.0"

    ''' <summary>
    ''' These two fields are WithEvents as well, so Handles clauses bind to them the same way they
    ''' bind to the designer controls above.
    ''' </summary>
    Friend WithEvents ConnectQualityView1 As ConnectQualityView
    Friend WithEvents ConnectStateView1 As ConnectStateView

End Class
