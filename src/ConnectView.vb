Imports System.Net.NetworkInformation

''' <summary>
''' A header view of this machine's network: one label, filled by ShowNetwork when the view is
''' made and again on each of the framework's network availability and address change events.
''' </summary>
Public MustInherit Class ConnectView
    Inherits System.Windows.Forms.UserControl

    Protected WithEvents lblNetwork As System.Windows.Forms.Label

    Protected Sub New()
        lblNetwork = New System.Windows.Forms.Label
        lblNetwork.Dock = DockStyle.Fill
        lblNetwork.TextAlign = ContentAlignment.MiddleCenter
        lblNetwork.Font = New Font("Verdana", 8.25!, FontStyle.Bold)
        Controls.Add(lblNetwork)
        ShowNetwork()
        AddHandler NetworkChange.NetworkAvailabilityChanged, AddressOf NetworkChanged
        AddHandler NetworkChange.NetworkAddressChanged, AddressOf NetworkChanged
    End Sub

    Protected MustOverride Sub ShowNetwork()

    ' The events arrive on a worker thread; the label is updated on the form's own thread.
    Private Sub NetworkChanged(ByVal sender As Object, ByVal e As EventArgs)
        If IsHandleCreated Then BeginInvoke(New MethodInvoker(AddressOf ShowNetwork))
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        RemoveHandler NetworkChange.NetworkAvailabilityChanged, AddressOf NetworkChanged
        RemoveHandler NetworkChange.NetworkAddressChanged, AddressOf NetworkChanged
        MyBase.Dispose(disposing)
    End Sub

End Class
