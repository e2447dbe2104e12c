Imports System.Data.OleDb

''' <summary>
''' Reads one sheet of the return workbook through the Jet OLE DB Excel provider. HDR=YES takes
''' the sheet's first row as the column names, and IMEX=1 reads mixed columns as text.
''' </summary>
Public Class DataFunctions

    Public Function LoadData(ByVal FileName As String, ByVal SQL As String, ByVal TableName As String) As DataTable
        Dim Conn As New OleDbConnection
        Dim Adapter As New OleDbDataAdapter
        Dim ds As New DataSet
        Conn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1;"";Persist Security Info=False"
        Conn.Open()
        Try
            Adapter.SelectCommand = New OleDbCommand(SQL, Conn)
            Adapter.Fill(ds, TableName)
        Finally
            Conn.Close()
        End Try
        Return ds.Tables(TableName)
    End Function

End Class
