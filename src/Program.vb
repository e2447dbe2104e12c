''' <summary>
''' Starts the tool. The first command-line argument, when given, is the user type that
''' MenuPage.SetUserType applies: D dealer, F facilitation centre, C CSC centre. Without one every
''' tab stays.
''' </summary>
Module Program

    <STAThread()> _
    Public Sub Main(ByVal args As String())
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)
        Dim Menu As New MenuPage
        If args.Length > 0 Then
            Menu.SetUserType(args(0))
        End If
        Application.Run(Menu)
    End Sub

End Module
