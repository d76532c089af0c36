Imports Google.GData.Client
Imports Google.GData.Documents

Partial Public NotInheritable Class DocumentsClient

#Region "State"
    'The service instance
    Dim m_docService As DocumentsService
    Dim m_docRequest As Google.Documents.DocumentsRequest = Nothing
    'Our access credentials
    Dim m_Email As String
    Dim m_Password As String

    Dim m_RetryCount As Integer = 0
    Dim m_NetworkRetry As Integer = 2

    Dim m_Proxy As System.Net.IWebProxy

#End Region

#Region "constructors"
    ''' <summary>
    ''' Sends all requests through wpProxy. Each CType assumes the service's request factory is a
    ''' GDataRequestFactory and throws InvalidCastException if it is not.
    ''' </summary>
    Public Sub New(ByVal str_Email As String, ByVal str_Password As String, ByVal wpProxy As System.Net.IWebProxy)

        m_docService = New DocumentsService(Application.ProductName)

        m_Proxy = wpProxy

        ' With KeepAlive off, each request closes its connection when it finishes instead of
        ' reusing it.
        CType(GetService().RequestFactory, GDataRequestFactory).KeepAlive = False
        CType(GetService().RequestFactory, GDataRequestFactory).UseSSL = True
        CType(GetService().RequestFactory, GDataRequestFactory).Proxy = wpProxy

        GetService().RequestFactory.UseSSL = True
        GetService().setUserCredentials(str_Email, str_Password)

        m_Email = str_Email
        m_Password = str_Password

    End Sub

    ''' <summary>
    ''' Without a proxy argument, m_Proxy stays Nothing and the request factory's Proxy is never
    ''' assigned.
    ''' </summary>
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

End Class
