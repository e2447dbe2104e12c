Imports System.Net.NetworkInformation

''' <summary>
''' Header view that shows the speed of the fastest network interface that is up, loopback left
''' out.
''' </summary>
Public Class ConnectQualityView
    Inherits ConnectView

    Protected Overrides Sub ShowNetwork()
        Dim Fastest As Long = 0
        For Each Nic As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
            If Nic.OperationalStatus = OperationalStatus.Up And Nic.NetworkInterfaceType <> NetworkInterfaceType.Loopback Then
                If Nic.Speed > Fastest Then Fastest = Nic.Speed
            End If
        Next
        If Fastest >= 1000000000 Then
            lblNetwork.Text = "Speed: " & Fastest \ 1000000000 & " Gbps"
        ElseIf Fastest >= 1000000 Then
            lblNetwork.Text = "Speed: " & Fastest \ 1000000 & " Mbps"
        ElseIf Fastest > 0 Then
            lblNetwork.Text = "Speed: " & Fastest \ 1000 & " Kbps"
        Else
            lblNetwork.Text = "Speed: No Connection"
        End If
    End Sub

End Class
