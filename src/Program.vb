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
            WatchSizes(Menu)
        End If
        Application.Run(Menu)
    End Sub

    ''' <summary>
    ''' Mono's X11 driver does not restack a control's window when the window is first shown (a
    ''' tab page selected, an empty label given its text), so a group box laid out behind a page's
    ''' fields can cover them. This raises every window under Parent, last control first, so that
    ''' each ends up in its designed order.
    ''' </summary>
    Private Sub Restack(ByVal Parent As Control)
        Dim SetZOrder As MethodInfo = Type.GetType("System.Windows.Forms.XplatUI, System.Windows.Forms").GetMethod("SetZOrder", BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static)
        For i As Integer = Parent.Controls.Count - 1 To 0 Step -1
            Dim Child As Control = Parent.Controls(i)
            If Child.IsHandleCreated Then SetZOrder.Invoke(Nothing, {Child.Handle, IntPtr.Zero, True, False})
            Restack(Child)
        Next
    End Sub

    ''' <summary>Restacks a shown control's parent whenever the control changes size.</summary>
    Private Sub WatchSizes(ByVal Parent As Control)
        For Each Child As Control In Parent.Controls
            AddHandler Child.SizeChanged, Sub(sender, e)
                                              Dim Resized As Control = CType(sender, Control)
                                              If Resized.Parent IsNot Nothing AndAlso Resized.Parent.IsHandleCreated AndAlso Resized.Parent.Visible Then
                                                  Resized.Parent.BeginInvoke(New MethodInvoker(Sub() Restack(Resized.Parent)))
                                              End If
                                          End Sub
            WatchSizes(Child)
        Next
    End Sub

End Module
