Imports System.Reflection

' Windows Forms on Mono is not thread-safe, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helper: while it lives, every message box the program shows is recorded and answered
''' (OK, or Answer), so a handler runs on as it would after the user's click.
''' </summary>
Public Class MessageBoxes
    Implements IDisposable

    Public ReadOnly Texts As New List(Of String)
    Public Answer As DialogResult = DialogResult.OK
    Private ReadOnly Ticker As New Timer With {.Interval = 50}

    Public Sub New()
        AddHandler Ticker.Tick, AddressOf AnswerBoxes
        Ticker.Start()
    End Sub

    Private Sub AnswerBoxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each Box As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Box.GetType().Name = "MessageBoxForm" Then
                Texts.Add(CStr(Box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Box)))
                Box.DialogResult = Answer
            End If
        Next
    End Sub

    ''' <summary>Runs one of the form's private event handlers as its control's event does.</summary>
    Public Shared Sub Raise(ByVal Target As Form, ByVal Handler As String, Optional ByVal e As EventArgs = Nothing)
        Target.GetType().GetMethod(Handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Target, {Target, If(e, EventArgs.Empty)})
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ticker.Dispose()
    End Sub

End Class
