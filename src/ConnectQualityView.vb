Imports System.Net.NetworkInformation

''' <summary>
''' Header view that shows the speed of the fastest network interface that is up, loopback left
''' out. It follows the framework's network change events, so it stays current while the form is
''' open.
''' </summary>
Public Class ConnectQualityView
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents lblSpeed As System.Windows.Forms.Label

    Public Sub New()
        lblSpeed = New System.Windows.Forms.Label
        lblSpeed.Dock = DockStyle.Fill
        lblSpeed.TextAlign = ContentAlignment.MiddleCenter
        lblSpeed.Font = New Font("Verdana", 8.25!, FontStyle.Bold)
        Controls.Add(lblSpeed)
        ShowSpeed()
        AddHandler NetworkChange.NetworkAvailabilityChanged, AddressOf NetworkChanged
        AddHandler NetworkChange.NetworkAddressChanged, AddressOf NetworkChanged
    End Sub

    Private Sub ShowSpeed()
        Dim Fastest As Long = 0
        For Each Nic As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
            If Nic.OperationalStatus = OperationalStatus.Up And Nic.NetworkInterfaceType <> NetworkInterfaceType.Loopback Then
                If Nic.Speed > Fastest Then Fastest = Nic.Speed
            End If
        Next
        If Fastest >= 1000000000 Then
            lblSpeed.Text = "Speed: " & Fastest \ 1000000000 & " Gbps"
        ElseIf Fastest >= 1000000 Then
            lblSpeed.Text = "Speed: " & Fastest \ 1000000 & " Mbps"
        ElseIf Fastest > 0 Then
            lblSpeed.Text = "Speed: " & Fastest \ 1000 & " Kbps"
        Else
            lblSpeed.Text = "Speed: No Connection"
        End If
    End Sub

    ' The events arrive on a worker thread; the label is updated on the form's own thread.
    Private Sub NetworkChanged(ByVal sender As Object, ByVal e As EventArgs)
        If IsHandleCreated Then BeginInvoke(New MethodInvoker(AddressOf ShowSpeed))
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        RemoveHandler NetworkChange.NetworkAvailabilityChanged, AddressOf NetworkChanged
        RemoveHandler NetworkChange.NetworkAddressChanged, AddressOf NetworkChanged
        MyBase.Dispose(disposing)
    End Sub

End Class
