Imports System.Net.NetworkInformation

''' <summary>
''' Header view that shows whether this machine has a network connection. It follows the
''' framework's network availability and address change events, so it stays current while the
''' form is open.
''' </summary>
Public Class ConnectStateView
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents lblState As System.Windows.Forms.Label

    Public Sub New()
        lblState = New System.Windows.Forms.Label
        lblState.Dock = DockStyle.Fill
        lblState.TextAlign = ContentAlignment.MiddleCenter
        lblState.Font = New Font("Verdana", 8.25!, FontStyle.Bold)
        Controls.Add(lblState)
        ShowState()
        AddHandler NetworkChange.NetworkAvailabilityChanged, AddressOf NetworkChanged
        AddHandler NetworkChange.NetworkAddressChanged, AddressOf NetworkChanged
    End Sub

    Private Sub ShowState()
        If NetworkInterface.GetIsNetworkAvailable() Then
            lblState.Text = "Network: Connected"
            lblState.ForeColor = Color.DarkGreen
        Else
            lblState.Text = "Network: Not Connected"
            lblState.ForeColor = Color.Red
        End If
    End Sub

    ' The events arrive on a worker thread; the label is updated on the form's own thread.
    Private Sub NetworkChanged(ByVal sender As Object, ByVal e As EventArgs)
        If IsHandleCreated Then BeginInvoke(New MethodInvoker(AddressOf ShowState))
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        RemoveHandler NetworkChange.NetworkAvailabilityChanged, AddressOf NetworkChanged
        RemoveHandler NetworkChange.NetworkAddressChanged, AddressOf NetworkChanged
        MyBase.Dispose(disposing)
    End Sub

End Class
