' Stand-in for the Jet OLE DB Excel provider (Provider=Microsoft.Jet.OLEDB.4.0), which exists only
' on Windows: Mono's own System.Data.OleDb throws NotImplementedException. src/ReturnForm24.vbproj
' compiles this file into the program when it is not built on Windows, and these types then take
' the place of System.Data.dll's. It reads the .xls workbook with ExcelDataReader and runs the two
' queries the program sends, SELECT * FROM [Sheet$] and SELECT top N * FROM [Sheet$]. As with
' IMEX=1, every cell comes as text and an empty cell as DBNull; with HDR=YES (the default) the first
' row names the columns, with HDR=NO the columns are F1, F2, ... and the first row is data.
Imports System.Data.Common
Imports System.Globalization
Imports System.IO
Imports System.Text.RegularExpressions
Imports ExcelDataReader

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Public Property ConnectionString As String

        Public Sub New()
        End Sub

        Public Sub New(ByVal ConnectionString As String)
            Me.ConnectionString = ConnectionString
        End Sub

        Friend ReadOnly Property DataSource As String
            Get
                Dim Builder As New DbConnectionStringBuilder With {.ConnectionString = ConnectionString}
                Return CStr(Builder("Data Source"))
            End Get
        End Property

        Friend ReadOnly Property HasHeaderRow As Boolean
            Get
                Dim Builder As New DbConnectionStringBuilder With {.ConnectionString = ConnectionString}
                Dim Extended As Object = Nothing
                Builder.TryGetValue("Extended Properties", Extended)
                Return Not Regex.IsMatch(CStr(If(Extended, "")), "HDR\s*=\s*NO", RegexOptions.IgnoreCase)
            End Get
        End Property

        Public Sub Open()
            If Not File.Exists(DataSource) Then Throw New FileNotFoundException("Could not find file '" & DataSource & "'.", DataSource)
        End Sub

        Public Sub Close()
        End Sub
    End Class

    Public Class OleDbCommand
        Public Property CommandText As String
        Public Property Connection As OleDbConnection

        Public Sub New()
        End Sub

        Public Sub New(ByVal CommandText As String, ByVal Connection As OleDbConnection)
            Me.CommandText = CommandText
            Me.Connection = Connection
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Public Property SelectCommand As OleDbCommand

        ''' <summary>
        ''' Fills (or creates) the table srcTable of dataSet with the sheet the query names, and
        ''' returns the number of rows added.
        ''' </summary>
        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Dim Query As Match = Regex.Match(SelectCommand.CommandText, "^\s*SELECT\s+(?:TOP\s+(\d+)\s+)?\*\s+FROM\s+\[(.+)\$\]\s*$", RegexOptions.IgnoreCase)
            If Not Query.Success Then Throw New InvalidOperationException("The Excel provider cannot run this query: " & SelectCommand.CommandText)
            Dim Rows As List(Of Object()) = ReadSheet(SelectCommand.Connection.DataSource, Query.Groups(2).Value)

            Dim Table As DataTable = dataSet.Tables(srcTable)
            If Table Is Nothing Then Table = dataSet.Tables.Add(srcTable)
            Dim Width As Integer = If(Rows.Count = 0, 0, Rows(0).Length)
            Dim First As Integer = 0
            For c As Integer = 0 To Width - 1
                Dim Name As String = "F" & (c + 1)
                If SelectCommand.Connection.HasHeaderRow Then
                    Dim Heading As String = CellText(Rows(0)(c))
                    If Heading <> "" AndAlso Not Table.Columns.Contains(Heading) Then Name = Heading
                End If
                If Not Table.Columns.Contains(Name) Then Table.Columns.Add(Name, GetType(String))
            Next
            If SelectCommand.Connection.HasHeaderRow Then First = 1

            Dim Last As Integer = Rows.Count - 1
            If Query.Groups(1).Success Then Last = Math.Min(Last, First + CInt(Query.Groups(1).Value) - 1)
            For r As Integer = First To Last
                Dim Values(Width - 1) As Object
                For c As Integer = 0 To Width - 1
                    Dim Text As String = CellText(Rows(r)(c))
                    Values(c) = If(Text = "", CObj(DBNull.Value), Text)
                Next
                Table.Rows.Add(Values)
            Next
            Return Math.Max(0, Last - First + 1)
        End Function

        ''' <summary>
        ''' The sheet's rows as the workbook holds them, without the empty rows after the last row
        ''' that has a value.
        ''' </summary>
        Private Shared Function ReadSheet(ByVal FileName As String, ByVal Sheet As String) As List(Of Object())
            Using Stream As FileStream = File.Open(FileName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                Using Reader As IExcelDataReader = ExcelReaderFactory.CreateReader(Stream)
                    Do
                        If String.Equals(Reader.Name, Sheet, StringComparison.OrdinalIgnoreCase) Then
                            Dim Rows As New List(Of Object())
                            While Reader.Read()
                                Dim Values(Reader.FieldCount - 1) As Object
                                For c As Integer = 0 To Reader.FieldCount - 1
                                    Values(c) = Reader.GetValue(c)
                                Next
                                Rows.Add(Values)
                            End While
                            While Rows.Count > 0 AndAlso Rows(Rows.Count - 1).All(Function(v) CellText(v) = "")
                                Rows.RemoveAt(Rows.Count - 1)
                            End While
                            Return Rows
                        End If
                    Loop While Reader.NextResult()
                End Using
            End Using
            Throw New InvalidOperationException("The Microsoft Jet database engine could not find the object '" & Sheet & "$'.")
        End Function

        Private Shared Function CellText(ByVal Value As Object) As String
            If Value Is Nothing OrElse TypeOf Value Is DBNull Then Return ""
            If TypeOf Value Is DateTime Then Return CDate(Value).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
            If TypeOf Value Is Double Then Return CDbl(Value).ToString(CultureInfo.InvariantCulture)
            Return Value.ToString()
        End Function
    End Class

End Namespace
