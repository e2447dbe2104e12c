''' <summary>
''' Start: the user type given on the command line leaves only that user's tabs.
''' </summary>
Public Class StartTests

    ''' <summary>
    ''' Builds a fresh MenuPage, applies the user type unless it is empty, and returns the remaining
    ''' tab names sorted, so tab order doesn't affect the comparison.
    ''' </summary>
    Private Shared Function TabsFor(ByVal UserType As String) As String()
        Using Menu As New MenuPage
            If UserType <> "" Then Menu.SetUserType(UserType)
            Return Menu.TabControl1.TabPages.Cast(Of TabPage)().Select(Function(p) p.Name).OrderBy(Function(n) n).ToArray()
        End Using
    End Function

    <Fact>
    Public Sub EachUserTypeKeepsOnlyItsTabs()
        ' An empty user type skips SetUserType, so all seven tabs stay.
        Assert.Equal({"TabPage1", "TabPage2", "TabPage3", "TabPage4", "TabPage5", "TabPage6", "TabPage7"}, TabsFor(""))
        Assert.Equal({"TabPage1", "TabPage2", "TabPage3", "TabPage4", "TabPage5"}, TabsFor("D"))
        Assert.Equal({"TabPage1", "TabPage3", "TabPage6", "TabPage7"}, TabsFor("F"))
        ' C keeps F's tabs except TabPage7.
        Assert.Equal({"TabPage1", "TabPage3", "TabPage6"}, TabsFor("C"))
    End Sub

End Class
