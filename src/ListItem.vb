''' <summary>
''' Pairs a value with its display text; the constructor sets both fields, and the Value and Text
''' properties each read or replace one.
''' </summary>
Public Class ListItem
    Private mID As String
    Private mName As String

    ' Initialize an instance of the ListItem object.
    Sub New(ByVal Value As String, ByVal Text As String)
        mID = Value
        mName = Text
    End Sub

    Property Value() As String
        Get
            Return mID
        End Get
        Set(ByVal Value As String)
            ' Here Value means the setter's argument, not the property itself.
            mID = Value
        End Set
    End Property

    Property Text() As String
        Get
            Return mName
        End Get
        Set(ByVal Value As String)
            mName = Value
        End Set
    End Property

End Class
