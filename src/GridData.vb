''' <summary>
''' Shows the rows of one sheet with the cells that failed its check marked, lets the user correct
''' them, and checks the corrected rows again by the sheet's own rules. A clean check writes the
''' sheet's XML and ZIP beside the workbook, as the sheet's link on MenuPage does.
''' </summary>
Public Class GridData

    Private GridTable As DataTable
    Private TableKey As String
    Private RowErrors As ArrayList
    Private ColErrors As ArrayList

    ''' <summary>
    ''' TableName is the sheet's root tag ("return_main" for Main_Form). RowErr and ColErr are the
    ''' sheet's error lists in Validate: entry k of both gives the data row and column of one
    ''' failed cell.
    ''' </summary>
    Public Sub LoadDatagrid(ByVal dt As DataTable, ByVal TableName As String, ByVal RowErr As ArrayList, ByVal ColErr As ArrayList)
        GridTable = dt
        TableKey = TableName
        RowErrors = RowErr
        ColErrors = ColErr
        lblMsg.Text = String.Empty
        DataGridView1.DataSource = GridTable
        MarkErrors()
    End Sub

    Private Sub MarkErrors()
        For Each Row As DataGridViewRow In DataGridView1.Rows
            For Each Cell As DataGridViewCell In Row.Cells
                Cell.Style.BackColor = Color.Empty
            Next
        Next
        For k As Integer = 0 To RowErrors.Count - 1
            DataGridView1.Rows(RowErrors(k)).Cells(ColErrors(k)).Style.BackColor = Color.Red
        Next
        DataGridView1.Invalidate()
    End Sub

    Private Sub btnCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheck.Click
        Dim Lists As ArrayList() = GridColumnLists(TableKey)
        Dim Valid As Boolean

        DataGridView1.EndEdit()
        BindingContext(GridTable).EndCurrentEdit()
        RowErrors.Clear()
        ColErrors.Clear()

        fso1 = New Scripting.FileSystemObject
        If TableKey = "return_main" Then
            Valid = ChkMainForm(GridTable, Lists(0), Lists(1), Lists(2), Lists(3), TableKey, DIRName)
        Else
            Valid = CheckGridValues(GridTable, Lists(0), Lists(1), Lists(2), Lists(3), TableKey, DIRName)
        End If

        If Valid Then
            lblMsg.Text = "XML Files created at " & DIRName & "\XML"
            lblMsg.ForeColor = Color.Green
        Else
            lblMsg.Text = "Error Found.Please refer to error file at " & DIRName & "\Form24Errors"
            lblMsg.ForeColor = Color.Red
        End If
        MarkErrors()
    End Sub

End Class
