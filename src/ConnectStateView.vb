Imports System.Net.NetworkInformation

''' <summary>
''' Header view that shows whether this machine has a network connection.
''' </summary>
Public Class ConnectStateView
    Inherits ConnectView

    Protected Overrides Sub ShowNetwork()
        If NetworkInterface.GetIsNetworkAvailable() Then
            lblNetwork.Text = "Network: Connected"
            lblNetwork.ForeColor = Color.DarkGreen
        Else
            lblNetwork.Text = "Network: Not Connected"
            lblNetwork.ForeColor = Color.Red
        End If
    End Sub

End Class
