Imports System.Reflection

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
        If Type.GetType("Mono.Runtime") IsNot Nothing Then
            AddHandler Menu.Shown, Sub() Restack(Menu)
            AddHandler Menu.TabControl1.SelectedIndexChanged, Sub() Menu.BeginInvoke(New MethodInvoker(Sub() Restack(Menu.TabControl1.SelectedTab)))
        End If
        Application.Run(Menu)
    End Sub

    ''' <summary>
    ''' Mono's X11 driver does not restack a tab page's controls when the page is first shown, so a
    ''' group box laid out behind a page's fields can cover them. This raises every window under
    ''' Parent, last control first, so that each ends up in its designed order.
    ''' </summary>
    Private Sub Restack(ByVal Parent As Control)
        Dim SetZOrder As MethodInfo = Type.GetType("System.Windows.Forms.XplatUI, System.Windows.Forms").GetMethod("SetZOrder", BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static)
        For i As Integer = Parent.Controls.Count - 1 To 0 Step -1
            Dim Child As Control = Parent.Controls(i)
            If Child.IsHandleCreated Then SetZOrder.Invoke(Nothing, {Child.Handle, IntPtr.Zero, True, False})
            Restack(Child)
        Next
    End Sub

End Module
