' Stands in for the GData documents client library and its server, keeping each account's
' documents in a folder on this machine (DOCS_STORE).

Namespace Google.GData.Client

    Public Class RequestSettings
        Public Sub New(applicationName As String, userName As String, password As String)
            Me.Application = applicationName
            Me.UserName = userName
            Me.Password = password
        End Sub

        Public ReadOnly Property Application As String
        Public ReadOnly Property UserName As String
        Public ReadOnly Property Password As String
    End Class

    ' Connection settings are kept so callers can set them; nothing goes over a network.
    Public Class GDataRequestFactory
        Public Property KeepAlive As Boolean = True
        Public Property UseSSL As Boolean
        Public Property Proxy As System.Net.IWebProxy
        Public ReadOnly Property CustomHeaders As New List(Of String)
    End Class

    Public Class FeedRequest(Of T)
        Public Property Proxy As System.Net.IWebProxy
        Public Property Service As T
    End Class

    Public Class Feed(Of T)
        Public Property Entries As New List(Of T)
    End Class

    Public Class AtomTextConstruct
        Public Property Text As String
    End Class

    Public Class AtomLink
        Public Sub New(absoluteUri As String)
            Me.AbsoluteUri = absoluteUri
        End Sub

        Public Property AbsoluteUri As String

        Public Overrides Function ToString() As String
            Return AbsoluteUri
        End Function
    End Class

    Public Class AtomEntry
        Public Property Title As New AtomTextConstruct
        Public Property Updated As DateTime
        Public Property Etag As String
    End Class

    Public Class AsyncOperationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Public Sub New([error] As Exception, cancelled As Boolean, userState As Object)
            MyBase.New([error], cancelled, userState)
        End Sub
    End Class

    Public Class AsyncOperationProgressEventArgs
        Inherits EventArgs

        Public Sub New(completedBytes As Long, totalBytes As Long, userState As Object)
            If totalBytes > 0 Then ProgressPercentage = CInt(completedBytes * 100 \ totalBytes)
            Me.UserState = userState
        End Sub

        Public ReadOnly Property ProgressPercentage As Integer
        Public ReadOnly Property UserState As Object
    End Class

    Public Delegate Sub AsyncOperationCompletedEventHandler(sender As Object, e As AsyncOperationCompletedEventArgs)
    Public Delegate Sub AsyncOperationProgressEventHandler(sender As Object, e As AsyncOperationProgressEventArgs)

End Namespace

Namespace Google.GData.AccessControl

    ''' <summary>
    ''' Scope and Role are plain strings in this stub, and the entry is built from both. In the
    ''' GData library, AclEntry has a parameterless constructor, and its Scope and Role are AclScope
    ''' and AclRole objects.
    ''' </summary>
    Public Class AclEntry
        Public Sub New(scope As String, role As String)
            Me.Scope = scope
            Me.Role = role
        End Sub

        ' Scope is an e-mail address; Role is "owner", "reader" or "writer".
        Public Property Scope As String
        Public Property Role As String
    End Class

End Namespace

Namespace Google.GData.Extensions

    ' Nothing lives here; the class only lets "Imports Google.GData.Extensions" resolve.
    Public NotInheritable Class Reserved
        Private Sub New()
        End Sub
    End Class

End Namespace
