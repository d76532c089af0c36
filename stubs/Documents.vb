' Stands in for the GData documents client library and its server, keeping each account's
' documents in a folder on this machine (DOCS_STORE).

Imports Google.GData.AccessControl
Imports Google.GData.Client

Namespace Google.GData.Documents

    Public Class DocumentEntry
        Inherits AtomEntry

        Friend UserName As String
        Friend ListedIn As String

        Friend Sub New(st As Store, e As StoredEntry, listedIn As String)
            ResourceId = e.ResourceId
            Kind = ResourceId.Substring(0, ResourceId.IndexOf(":"c))
            IsFolder = Kind = "folder"
            IsDocument = Kind = "document"
            IsSpreadsheet = Kind = "spreadsheet"
            IsPresentation = Kind = "presentation"
            IsPDF = Kind = "pdf"
            Self = "store:" & ResourceId
            Title.Text = e.Title
            Updated = e.Updated
            Etag = e.Etag
            IsStarred = e.Starred
            UserName = st.UserName
            Me.ListedIn = listedIn
            MediaUri = New Uri(Self)
            ' AlternateUri here is a local path, the content folder for a folder entry and the
            ' content file otherwise, whereas the real library gives the document's web address;
            ' Document reads the file size through it.
            AlternateUri = New Uri(If(IsFolder, st.ContentFolder, st.ContentPath(e.ResourceId)))
            For Each p As String In e.Parents
                ParentFolders.Add(New AtomLink("store:" & p))
            Next
        End Sub

        Public ReadOnly Property ResourceId As String
        Public ReadOnly Property MediaUri As Uri
        Public ReadOnly Property AlternateUri As Uri
        Public ReadOnly Property ParentFolders As New List(Of AtomLink)
        Public Property IsStarred As Boolean

        Public ReadOnly Property IsFolder As Boolean
        Public ReadOnly Property IsDocument As Boolean
        Public ReadOnly Property IsSpreadsheet As Boolean
        Public ReadOnly Property IsPresentation As Boolean
        Public ReadOnly Property IsPDF As Boolean
        Friend ReadOnly Property Kind As String
        Friend ReadOnly Property Self As String
    End Class

    Public Class DocumentsFeed
        Public Property Entries As New List(Of DocumentEntry)
    End Class

    Public Class DocumentsListQuery
        Public Property Title As String
        Public Property Query As String
    End Class

    Public Class DocumentsService
        Private m_userName As String

        Public Shared ReadOnly DocumentTypes As Hashtable = MakeDocumentTypes()

        ''' <summary>
        ''' The application name is dropped here, while the real service uses it to name the client
        ''' in its requests.
        ''' </summary>
        Public Sub New(applicationName As String)
        End Sub

        Public ReadOnly Property RequestFactory As New GDataRequestFactory

        ''' <summary>
        ''' Only the user name is kept and the password is ignored, so any password signs in, unlike
        ''' the real service, which authenticates these credentials with the server.
        ''' </summary>
        Public Sub setUserCredentials(userName As String, password As String)
            m_userName = userName
        End Sub

        Friend Function OpenStore() As Store
            If String.IsNullOrEmpty(m_userName) Then Throw New InvalidOperationException("not signed in")
            Return New Store(m_userName)
        End Function

        Private Shared Function MakeDocumentTypes() As Hashtable
            Dim t As New Hashtable
            Dim x As String = "application/vnd.openxmlformats-officedocument."
            Dim o As String = "application/vnd.oasis.opendocument."
            For Each pair As String In {"DOC=application/msword", "DOCX=" & x & "wordprocessingml.document", "ODT=" & o & "text",
                    "RTF=application/rtf", "TXT=text/plain", "HTM=text/html", "HTML=text/html",
                    "XLS=application/vnd.ms-excel", "XLSX=" & x & "spreadsheetml.sheet", "ODS=" & o & "spreadsheet",
                    "CSV=text/csv", "TSV=text/tab-separated-values", "PPT=application/vnd.ms-powerpoint",
                    "PPS=application/vnd.ms-powerpoint", "PPTX=" & x & "presentationml.presentation", "ODP=" & o & "presentation",
                    "PDF=application/pdf"}
                t(pair.Split("="c)(0)) = pair.Split("="c)(1)
            Next
            Return t
        End Function

        Private Shared Function Has(text As String, part As String) As Boolean
            Return text IsNot Nothing AndAlso text.IndexOf(part, StringComparison.OrdinalIgnoreCase) >= 0
        End Function

        Public Function Query(q As DocumentsListQuery) As DocumentsFeed
            Dim st As Store = OpenStore()
            Dim feed As New DocumentsFeed
            For Each e As StoredEntry In st.Load()
                If q.Title <> "" AndAlso Not Has(e.Title, q.Title) Then Continue For
                If q.Query <> "" AndAlso Not (Has(e.Title, q.Query) OrElse Has(st.ReadText(e), q.Query)) Then Continue For
                feed.Entries.Add(New DocumentEntry(st, e, Nothing))
            Next
            Return feed
        End Function

        ' Stores the title and the star of the entry.
        Public Function Update(entry As AtomEntry) As AtomEntry
            Dim d As DocumentEntry = entry
            Dim st As Store = OpenStore()
            Dim e As StoredEntry = st.Change(d.ResourceId, Sub(x)
                x.Title = d.Title.Text
                x.Starred = d.IsStarred
            End Sub)
            Return New DocumentEntry(st, e, d.ListedIn)
        End Function

        ' Replaces the content of the entry the address names.
        Public Function Update(uri As Uri, stream As Stream, contentType As String, slug As String) As AtomEntry
            Dim st As Store = OpenStore()
            Dim id As String = st.Named(uri).ResourceId
            Dim bytes As New MemoryStream
            stream.CopyTo(bytes)
            Dim e As StoredEntry = st.Change(id, Sub(x) File.WriteAllBytes(st.ContentPath(id), bytes.ToArray()))
            Return New DocumentEntry(st, e, Nothing)
        End Function

        ' Not permanent and listed in one of its folders: only leaves that folder.
        Public Sub Delete(entry As AtomEntry, permanent As Boolean)
            Dim d As DocumentEntry = entry
            Dim st As Store = OpenStore()
            Dim e As StoredEntry = st.Find(d.ResourceId)
            If Not permanent AndAlso d.ListedIn IsNot Nothing AndAlso e.Parents.Contains(d.ListedIn) Then
                st.Change(e.ResourceId, Sub(x) x.Parents.Remove(d.ListedIn))
            Else
                ' The entry is removed outright even when permanent is False, whereas the real
                ' service moves a non-permanent delete to the trash.
                st.Remove(e.ResourceId)
            End If
        End Sub

        ''' <summary>
        ''' The etag is not compared with the stored one, so a stale etag still deletes, unlike the
        ''' real service, which sends it for an If-Match check.
        ''' </summary>
        Public Sub Delete(uri As Uri, etag As String)
            Dim st As Store = OpenStore()
            st.Remove(st.Named(uri).ResourceId)
        End Sub

        Public Function UploadDocument(fileName As String, documentName As String) As DocumentEntry
            Dim st As Store = OpenStore()
            Dim e As StoredEntry = st.Add(Store.KindOf(fileName), documentName, File.ReadAllBytes(fileName))
            Return New DocumentEntry(st, e, Nothing)
        End Function

        Public Function GetAcl(entry As DocumentEntry) As List(Of AclEntry)
            Dim st As Store = OpenStore()
            Dim list As New List(Of AclEntry)
            list.Add(New AclEntry(If(entry.UserName, st.UserName), "owner"))
            For Each a As StoredAcl In st.Find(entry.ResourceId).Acl
                list.Add(New AclEntry(a.Scope, a.Role))
            Next
            Return list
        End Function

        ' Adds the sharing entry, replacing one with the same scope.
        Public Sub AddAcl(entry As DocumentEntry, acl As AclEntry)
            OpenStore().Change(entry.ResourceId, Sub(x)
                x.Acl.RemoveAll(Function(a) String.Equals(a.Scope, acl.Scope, StringComparison.OrdinalIgnoreCase))
                x.Acl.Add(New StoredAcl With {.Scope = acl.Scope, .Role = acl.Role})
            End Sub)
        End Sub

    End Class

End Namespace
