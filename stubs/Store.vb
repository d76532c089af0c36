' Stands in for the GData documents client library and its server, keeping each account's
' documents in a folder on this machine (DOCS_STORE).

Imports System.Xml

Namespace Google.GData.Documents

    Friend Class StoredAcl
        Public Scope As String
        Public Role As String
    End Class

    Friend Class StoredEntry
        Public ResourceId As String
        Public Title As String
        Public Parents As New List(Of String)
        Public Starred As Boolean
        Public Updated As DateTime
        Public Etag As String
        Public Acl As New List(Of StoredAcl)
    End Class

    ' Reads the index afresh on every call and saves it after every change, so that several
    ' objects (or programs) on the same account see each other's changes.
    Friend Class Store
        Private Shared ReadOnly Gate As New Object

        Public ReadOnly UserName As String
        Public ReadOnly Index As String
        Public ReadOnly ContentFolder As String

        Public Sub New(userName As String)
            Me.UserName = userName
            Dim name As String = userName
            For Each c As Char In Path.GetInvalidFileNameChars()
                name = name.Replace(c, "_"c)
            Next
            Dim root As String = Environment.GetEnvironmentVariable("DOCS_STORE")
            If String.IsNullOrEmpty(root) Then
                root = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "gExplore", "DocsStore")
            End If
            Index = Path.Combine(root, name, "index.xml")
            ContentFolder = Path.Combine(root, name, "content")
        End Sub

        ' The file is named after the part of the resource id behind the colon, since a colon is
        ' not allowed in Windows file names.
        Public Function ContentPath(resourceId As String) As String
            Return Path.Combine(ContentFolder, resourceId.Substring(resourceId.IndexOf(":"c) + 1))
        End Function

        Public Shared Function KindOf(fileName As String) As String
            Select Case Path.GetExtension(fileName).TrimStart("."c).ToUpperInvariant()
                Case "DOC", "DOCX", "ODT", "RTF", "TXT", "HTM", "HTML" : Return "document"
                Case "XLS", "XLSX", "ODS", "CSV", "TSV" : Return "spreadsheet"
                Case "PPT", "PPS", "PPTX", "ODP" : Return "presentation"
                Case "PDF" : Return "pdf"
                Case Else : Return "file"
            End Select
        End Function

        Public Function Load() As List(Of StoredEntry)
            Dim list As New List(Of StoredEntry)
            If Not File.Exists(Index) Then Return list
            Dim doc As New XmlDocument
            doc.Load(Index)
            For Each n As XmlElement In doc.DocumentElement.SelectNodes("entry")
                Dim e As New StoredEntry With {.ResourceId = n.GetAttribute("id"), .Title = n.GetAttribute("title"),
                    .Starred = XmlConvert.ToBoolean(n.GetAttribute("starred")), .Etag = n.GetAttribute("etag"),
                    .Updated = XmlConvert.ToDateTime(n.GetAttribute("updated"), XmlDateTimeSerializationMode.RoundtripKind)}
                For Each p As XmlElement In n.SelectNodes("parent")
                    e.Parents.Add(p.InnerText)
                Next
                For Each a As XmlElement In n.SelectNodes("acl")
                    e.Acl.Add(New StoredAcl With {.Scope = a.GetAttribute("scope"), .Role = a.GetAttribute("role")})
                Next
                list.Add(e)
            Next
            Return list
        End Function

        Public Sub Save(list As List(Of StoredEntry))
            Dim doc As New XmlDocument
            Dim root As XmlElement = doc.AppendChild(doc.CreateElement("entries"))
            For Each e As StoredEntry In list
                Dim n As XmlElement = root.AppendChild(doc.CreateElement("entry"))
                n.SetAttribute("id", e.ResourceId)
                n.SetAttribute("title", e.Title)
                n.SetAttribute("starred", XmlConvert.ToString(e.Starred))
                n.SetAttribute("updated", XmlConvert.ToString(e.Updated, XmlDateTimeSerializationMode.RoundtripKind))
                n.SetAttribute("etag", e.Etag)
                For Each p As String In e.Parents
                    n.AppendChild(doc.CreateElement("parent")).InnerText = p
                Next
                For Each a As StoredAcl In e.Acl
                    Dim x As XmlElement = n.AppendChild(doc.CreateElement("acl"))
                    x.SetAttribute("scope", a.Scope)
                    x.SetAttribute("role", a.Role)
                Next
            Next
            doc.Save(Index)
        End Sub

        Public Function Find(resourceId As String) As StoredEntry
            Return Pick(Load(), resourceId)
        End Function

        ' The entry an address names: the unescaped address ends with its resource id.
        Public Function Named(address As Uri) As StoredEntry
            Dim text As String = Uri.UnescapeDataString(address.OriginalString)
            Dim e As StoredEntry = Load().Find(Function(x) text.EndsWith(x.ResourceId))
            If e Is Nothing Then Throw New InvalidOperationException("No document at " & text)
            Return e
        End Function

        Private Shared Function Pick(list As List(Of StoredEntry), resourceId As String) As StoredEntry
            Dim e As StoredEntry = list.Find(Function(x) x.ResourceId = resourceId)
            If e Is Nothing Then Throw New InvalidOperationException("No document " & resourceId)
            Return e
        End Function

        Public Function Add(kind As String, title As String, content As Byte()) As StoredEntry
            SyncLock Gate
                Dim list As List(Of StoredEntry) = Load()
                ' Updated is the local clock time here and in Change, while the real server gives
                ' its timestamps in UTC.
                Dim e As New StoredEntry With {.ResourceId = kind & ":" & Guid.NewGuid().ToString("N"), .Title = title,
                    .Updated = DateTime.Now, .Etag = Guid.NewGuid().ToString()}
                Directory.CreateDirectory(ContentFolder)
                If kind <> "folder" Then File.WriteAllBytes(ContentPath(e.ResourceId), content)
                list.Add(e)
                Save(list)
                Return e
            End SyncLock
        End Function

        ' Applies an edit to one entry, gives it a new Updated and Etag, and saves.
        Public Function Change(resourceId As String, edit As Action(Of StoredEntry)) As StoredEntry
            SyncLock Gate
                Dim list As List(Of StoredEntry) = Load()
                Dim e As StoredEntry = Pick(list, resourceId)
                edit(e)
                e.Updated = DateTime.Now
                e.Etag = Guid.NewGuid().ToString()
                Save(list)
                Return e
            End SyncLock
        End Function

        ' Deletes the index row and the content file; entries inside a deleted folder lose that parent.
        Public Sub Remove(resourceId As String)
            SyncLock Gate
                Dim list As List(Of StoredEntry) = Load()
                list.Remove(Pick(list, resourceId))
                For Each e As StoredEntry In list
                    e.Parents.Remove(resourceId)
                Next
                Save(list)
                If File.Exists(ContentPath(resourceId)) Then File.Delete(ContentPath(resourceId))
            End SyncLock
        End Sub

        Public Function ReadText(e As StoredEntry) As String
            If Not File.Exists(ContentPath(e.ResourceId)) Then Return ""
            Return File.ReadAllText(ContentPath(e.ResourceId), System.Text.Encoding.UTF8)
        End Function

    End Class

End Namespace
