' Holds one Documents service set up for SSL without keep-alive, along with the account's e-mail,
' password and an optional proxy. Requests are built from those stored values with the proxy
' attached, so GetDocument, UploadFile and RefreshDocuments each use a new request rather than a
' shared one. UploadFile finishes its upload before returning and then reports through the
' completed callback.
Imports Google.GData.Client
Imports Google.GData.Documents

Partial Public NotInheritable Class DocumentsClient

#Region "State"
    'The service instance
    Dim m_docService As DocumentsService
    ''' <summary>
    ''' Stays Nothing until SetRequest or RefreshDocuments assigns a request, so GetRequest returns
    ''' Nothing before then.
    ''' </summary>
    Dim m_docRequest As Google.Documents.DocumentsRequest = Nothing
    'Our access credentials
    Dim m_Email As String
    Dim m_Password As String

    Dim m_RetryCount As Integer = 0
    Dim m_NetworkRetry As Integer = 2

    ''' <summary>
    ''' Stays Nothing when the two-argument constructor is used, so requests built then carry no
    ''' proxy.
    ''' </summary>
    Dim m_Proxy As System.Net.IWebProxy

#End Region

#Region "constructors"
    Public Sub New(ByVal str_Email As String, ByVal str_Password As String, ByVal wpProxy As System.Net.IWebProxy)

        m_docService = New DocumentsService(Application.ProductName)

        m_Proxy = wpProxy

        ' These casts assume the service's factory is a GDataRequestFactory; if it is not, CType
        ' throws InvalidCastException.
        CType(GetService().RequestFactory, GDataRequestFactory).KeepAlive = False
        CType(GetService().RequestFactory, GDataRequestFactory).UseSSL = True
        CType(GetService().RequestFactory, GDataRequestFactory).Proxy = wpProxy

        GetService().RequestFactory.UseSSL = True
        ' Credentials go to the service here and are also stored below so that request settings
        ' built later use the same ones.
        GetService().setUserCredentials(str_Email, str_Password)

        m_Email = str_Email
        m_Password = str_Password

    End Sub

    Public Sub New(ByVal str_Email As String, ByVal str_Password As String)
        m_docService = New DocumentsService(Application.ProductName)

        CType(GetService().RequestFactory, GDataRequestFactory).KeepAlive = False
        CType(GetService().RequestFactory, GDataRequestFactory).UseSSL = True

        GetService().RequestFactory.UseSSL = True
        GetService().setUserCredentials(str_Email, str_Password)

        m_Email = str_Email
        m_Password = str_Password
    End Sub


#End Region

#Region "members"

    Public Function GetService() As DocumentsService
        Return m_docService
    End Function

    Public Function GetRequest() As Google.Documents.DocumentsRequest
        Return m_docRequest
    End Function

    Public Sub SetRequest(ByVal request As Google.Documents.DocumentsRequest)
        m_docRequest = request
    End Sub

    Public Function GetRequestSettings() As RequestSettings
        ' Builds a new settings object on each call from the stored e-mail and password, rather
        ' than taking them from the service.
        Return New RequestSettings(Application.ProductName, m_Email, m_Password)
    End Function

    Public Function GetProxy() As System.Net.IWebProxy
        Return m_Proxy
    End Function

    ''' <summary>
    ''' The account's e-mail address.
    ''' </summary>
    Public Function GetUserName() As String
        Return m_Email
    End Function

    ''' <summary>
    ''' Reads the document afresh from the store; Nothing when it is gone.
    ''' </summary>
    Public Function GetDocument(ByVal resourceId As String) As Google.Documents.Document
        Return NewRequest().Retrieve(resourceId)
    End Function

    Private Function NewRequest() As Google.Documents.DocumentsRequest
        Dim request As New Google.Documents.DocumentsRequest(GetRequestSettings())
        request.Proxy = m_Proxy
        Return request
    End Function

    ''' <summary>
    ''' Uploads fileName into folder (the top level when Nothing), then tells completed how it went.
    ''' </summary>
    Public Sub UploadFile(ByVal fileName As String, ByVal folder As Google.Documents.Document, ByVal userState As Object, ByVal completed As AsyncOperationCompletedEventHandler, ByVal progress As AsyncOperationProgressEventHandler, ByVal convert As Boolean)
        Dim uploadError As Exception = Nothing
        Try
            ' Uploads under the file's name without its directory, placing it at the top level
            ' first.
            Dim entry As DocumentEntry = GetService().UploadDocument(fileName, System.IO.Path.GetFileName(fileName))
            If folder IsNot Nothing Then
                Dim request As Google.Documents.DocumentsRequest = NewRequest()
                ' Reads the entry back by resource id so that MoveDocumentTo gets a Document for
                ' the uploaded file.
                request.MoveDocumentTo(folder, request.Retrieve(entry.ResourceId))
            End If
        Catch ex As Exception
            Logger.WriteException(ex)
            uploadError = ex
        End Try
        ' Called once in either case; the error is Nothing on success, and the cancelled flag is
        ' False.
        completed(Me, New AsyncOperationCompletedEventArgs(uploadError, False, userState))
    End Sub

    ''' <summary>
    ''' Renews the request from the account's settings and proxy.
    ''' </summary>
    Public Sub RefreshDocuments()
        ' Replaces any earlier request, so later GetRequest calls see the current settings and
        ' proxy.
        SetRequest(NewRequest())
    End Sub

#End Region

End Class
