' Stand-in for the Windows COM library CAPICOM (certificate Store and Certificate), which exists
' only on Windows. It reads the same store, the current user's "My" store, through X509Store and
' holds only the members and enum values the program names.
Imports System.Collections.Generic
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates

Namespace CAPICOM

    Public Enum CAPICOM_STORE_LOCATION
        CAPICOM_CURRENT_USER_STORE
    End Enum

    Public Enum CAPICOM_STORE_OPEN_MODE
        CAPICOM_STORE_OPEN_READ_ONLY
    End Enum

    Public Enum CAPICOM_CERT_INFO_TYPE
        CAPICOM_CERT_INFO_SUBJECT_SIMPLE_NAME
        CAPICOM_CERT_INFO_ISSUER_DNS_NAME
    End Enum

    Public Class Store
        Private X509 As X509Store

        ''' <summary>
        ''' The location and open mode are ignored here: this stub always opens the named store of
        ''' the current user read-only, whereas CAPICOM opens the location and in the mode it is
        ''' given.
        ''' </summary>
        Public Sub Open(ByVal StoreLocation As CAPICOM_STORE_LOCATION, ByVal StoreName As String, ByVal OpenMode As CAPICOM_STORE_OPEN_MODE)
            X509 = New X509Store(StoreName, X509Certificates.StoreLocation.CurrentUser)
            X509.Open(OpenFlags.ReadOnly)
        End Sub

        Public ReadOnly Property Certificates() As List(Of Certificate)
            Get
                Dim Items As New List(Of Certificate)
                For Each Cert As X509Certificate2 In X509.Certificates
                    Items.Add(New Certificate(Cert))
                Next
                Return Items
            End Get
        End Property

        Public Sub Close()
            X509.Close()
        End Sub
    End Class

    Public Class Certificate
        Private ReadOnly X509 As X509Certificate2

        Public Sub New()
        End Sub

        Friend Sub New(ByVal Cert As X509Certificate2)
            X509 = Cert
        End Sub

        Public Function GetInfo(ByVal InfoType As CAPICOM_CERT_INFO_TYPE) As String
            If InfoType = CAPICOM_CERT_INFO_TYPE.CAPICOM_CERT_INFO_ISSUER_DNS_NAME Then
                Return X509.GetNameInfo(X509NameType.DnsName, True)
            End If
            Return X509.GetNameInfo(X509NameType.SimpleName, False)
        End Function

        Public ReadOnly Property Thumbprint() As String
            Get
                Return X509.Thumbprint
            End Get
        End Property

        Public ReadOnly Property SerialNumber() As String
            Get
                Return X509.SerialNumber
            End Get
        End Property

        Public ReadOnly Property ValidFromDate() As Date
            Get
                Return X509.NotBefore
            End Get
        End Property

        Public ReadOnly Property ValidToDate() As Date
            Get
                Return X509.NotAfter
            End Get
        End Property

        Public Function PublicKey() As PublicKey
            Return New PublicKey(X509.PublicKey.Oid)
        End Function
    End Class

    Public Class PublicKey
        Public ReadOnly Algorithm As Oid

        Friend Sub New(ByVal Algorithm As Oid)
            Me.Algorithm = Algorithm
        End Sub
    End Class

End Namespace
