' Shows a dialog that loads the account's folders and documents from the Google Documents service
' into a tree and returns the user's choice as a list of Document objects. On load, updateTree
' rebuilds the tree: entries with no parent folder become top nodes, or go under a synthetic root
' when select-all is on, and each folder is filled in by recursively matching entries' parent
' links to its Self link. OK collects the checked nodes or the selected node's documents into the
' folders field, and Cancel sets that field to Nothing.
Imports Google.GData.Documents
Imports Google.Documents

Public NotInheritable Class FolderPicker

    Private ReadOnly session As DocumentsClient

    ''' <summary>
    ''' Result list read by GetSelectedDocuments. OK_Click and AddCheckedNodes append to it, and
    ''' Cancel replaces it with Nothing.
    ''' </summary>
    Private folders As List(Of Document) = New List(Of Document)

    Private ReadOnly canMultipleChoose As Boolean
    Private ReadOnly canSelectAll As Boolean


    Public Sub New(ByVal client As DocumentsClient, ByVal multipleChoose As Boolean, ByVal selectAll As Boolean)

        ' This call is required by the designer.
        InitializeComponent()

        session = client
        canMultipleChoose = multipleChoose
        canSelectAll = selectAll
        ' Check boxes appear only in multiple-choice mode, where OK reads checked state instead of
        ' the selected node.
        FoldersTreeView.CheckBoxes = multipleChoose
    End Sub

    Public Function GetSelectedDocuments() As List(Of Document)
        ' The caller gets this same list instance, or Nothing after Cancel.
        Return folders
    End Function

    Private Sub OK_Click(ByVal sender As System.Object, _
                      ByVal e As System.EventArgs) Handles OK_Button.Click

        If canMultipleChoose Then
            AddCheckedNodes(FoldersTreeView.Nodes)
            DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
            Return
        End If


        ' Single-choice mode. Choosing the synthetic root adds only its direct children's
        ' documents, not deeper descendants.
        If IsNothing(FoldersTreeView.SelectedNode) = False Then
            If FoldersTreeView.SelectedNode.Text = "мои документы" Then
                For Each subnode As TreeNode In FoldersTreeView.SelectedNode.Nodes
                    Dim doc As Document = TryCast(subnode.Tag, Document)
                    folders.Add(doc)
                Next
            Else
                Dim doc As Document = TryCast(FoldersTreeView.SelectedNode.Tag, Document)
                folders.Add(doc)
            End If

            DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            MsgBox("Путь не выбран.", MsgBoxStyle.Critical)
        End If
    End Sub

    ''' <summary>
    ''' Walks the tree depth first, so a checked parent is added before its checked descendants. The
    ''' synthetic root's Tag is not a Document, so TryCast yields Nothing for it.
    ''' </summary>
    Private Sub AddCheckedNodes(ByVal nodes As TreeNodeCollection)
        For Each node As TreeNode In nodes
            If node.Checked Then
                folders.Add(TryCast(node.Tag, Document))
            End If
            AddCheckedNodes(node.Nodes)
        Next
    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, _
                  ByVal e As System.EventArgs) Handles Cancel_Button.Click
        folders = Nothing
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub FolderPicker_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        updateTree()
    End Sub

    Private Sub updateTree()
        Cursor = Cursors.WaitCursor
        ' Clearing first lets the tree be rebuilt without keeping old nodes.
        FoldersTreeView.Nodes.Clear()
        Dim rootNode As TreeNode

        If canSelectAll Then
            rootNode = New TreeNode
            rootNode.Text = "мои документы"

            FoldersTreeView.Nodes.Add(rootNode)
        End If


        With session
            ' A fresh request built from the client's settings and proxy is installed before
            ' GetFolders is called on it.
            .SetRequest(New DocumentsRequest(.GetRequestSettings()))
            session.GetRequest().Proxy = session.GetProxy()
        End With


        Dim fullFolders As Google.GData.Client.Feed(Of Google.Documents.Document) = session.GetRequest().GetFolders()

        ' This local list hides the field of the same name, so results from earlier dialogs are
        ' not touched.
        Dim folders As List(Of Document) = New List(Of Document)

        For Each folder As Document In fullFolders.Entries
            folders.Add(folder)
        Next

        For Each f As Document In folders
            ' Only parentless entries start a branch here. Nested entries are reached through the
            ' recursive InsertNode below. For example, folder A has no parents and document B
            ' lists A's Self link, so A goes at top level and B is then added under A's node.
            If f.ParentFolders.Count = 0 Then
                If f.Type <> Document.DocumentType.Folder Then
                    If canSelectAll Then
                        ' rootNode is assigned only when canSelectAll is set, which is the only case
                        ' that reads it here.
                        InsertNode(rootNode.Nodes, f)
                    Else
                        InsertNode(FoldersTreeView.Nodes, f)
                    End If
                Else
                    Dim tn As TreeNode
                    If canSelectAll Then
                        tn = InsertNode(rootNode.Nodes, f)
                    Else
                        tn = InsertNode(FoldersTreeView.Nodes, f)
                    End If

                    ' Adds every entry whose parent links include this folder, depth first.
                    InsertNode(tn.Nodes, f, folders)
                End If
            End If
        Next

        If rootNode IsNot Nothing Then
            rootNode.Expand()
        End If
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Builds a node titled with the document and tagged with it so later handlers can recover it.
    ''' Every node uses image index 0.
    ''' </summary>
    Private Function InsertNode(ByVal nodes As TreeNodeCollection, ByVal f As Document) As TreeNode
        Dim tn As TreeNode = New TreeNode(f.Title)
        tn.Tag = f
        tn.ImageIndex = 0
        tn.SelectedImageIndex = 0

        nodes.Add(tn)

        Return tn
    End Function
    ''' <summary>
    ''' Depth-first search for the first node whose document's Self link is among doc's parents. It
    ''' returns that node's children, or Nothing when no node matches.
    ''' </summary>
    Private Function getNodeParent(ByVal nodes As TreeNodeCollection, ByVal doc As Document) As TreeNodeCollection

        For Each childNode As TreeNode In nodes

            Dim nodeDoc As Document = TryCast(childNode.Tag, Document)

            If doc.ParentFolders.Contains(nodeDoc.Self) Then
                Return childNode.Nodes
            Else
                Dim res As TreeNodeCollection = getNodeParent(childNode.Nodes, doc)
                If res IsNot Nothing Then
                    Return res
                End If
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' For the first listed folder that is a parent of f, adds a node for that folder under its own
    ''' parent's node, or at top level if none is found. It returns the new node's children, and
    ''' falls back to the top-level collection when no folder matches.
    ''' </summary>
    Private Function InsertNode(ByVal f As Document, ByVal folders As List(Of Document)) As TreeNodeCollection
        Dim tnode As TreeNode = Nothing
        For Each folder As Document In folders

            If f.ParentFolders.Contains(folder.Self) Then

                Dim parentc As TreeNodeCollection = Nothing
                If folder.ParentFolders.Count <> 0 Then
                    parentc = getNodeParent(FoldersTreeView.Nodes, folder)
                End If

                tnode = InsertNode(If((parentc Is Nothing), FoldersTreeView.Nodes, parentc), folder)
                Return tnode.Nodes
            End If
        Next
        Return FoldersTreeView.Nodes
    End Function

    ''' <summary>
    ''' An entry with several parent folders gets one node under each of them.
    ''' </summary>
    Private Sub InsertNode(ByVal nodes As TreeNodeCollection, ByVal f As Document, ByVal folders As List(Of Document))
        For Each folder As Document In folders
            If folder.ParentFolders.Contains(f.Self) Then

                Dim tn As TreeNode = InsertNode(nodes, folder)
                InsertNode(tn.Nodes, folder, folders)

            End If
        Next

    End Sub

End Class
