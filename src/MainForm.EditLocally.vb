Option Explicit On
Option Strict On

Imports System.IO

Imports GData = Google.GData.Client
Imports Docs = Google.GData.Documents
Imports Google.Documents

Imports System.Threading.Tasks

Partial Public NotInheritable Class MainForm
   Inherits System.Windows.Forms.Form

#Region "Search"

   ''' <summary>
   ''' Carries the searched Document in and the matching node out for FindTreeNode's
   ''' Parallel.ForEach, with MatchNode as the loop body.
   ''' </summary>
   Friend NotInheritable Class NodeSearch
      Public Document As Document
      Public FoundNode As TreeNode

      Public Sub MatchNode(node As TreeNode, state As ParallelLoopState)
         ' Nodes without a Tag are skipped, and the match is by ResourceId, not by object.
         If Not IsNothing(node.Tag) AndAlso TryCast(node.Tag, Document).ResourceId = Me.Document.ResourceId Then
            Me.FoundNode = node
            ' Break stops later iterations from starting, but iterations already running still
            ' finish.
            state.Break()
         End If
      End Sub
   End Class

#End Region

   Private Sub OnEditLocallyClick(sender As Object, e As EventArgs) Handles EditLocallyMenuItem.Click
      Dim listView As ListView = DirectCast(Me.TabControl.SelectedTab.Controls(0), ListView)
      If listView.SelectedItems.Count > 0 Then
         Dim doc As Document = TryCast(Me.ItemList.SelectedItems(0).Tag, Document)
         Dim initialHash As String, eventualHash As String
         ' An empty target path makes DownloadDocument save to the temp folder, under a name
         ' derived from the title.
         Dim fileName As String = Me.DownloadDocument(doc, String.Empty)

         ' Comparing the MD5 hash from before editing with the one from after tells whether the
         ' file changed. Equal hashes end the method with nothing uploaded.
         initialHash = CryptoHelper.Md5FileHash(fileName)

         Dim info As New ProcessStartInfo

         ' The document path is both the file to start and its argument.
         info.FileName = fileName
         info.Arguments = fileName

         Dim proc As New Process
         proc.StartInfo = info

         proc.Start()
         ' Blocks this handler until the started program exits, so the second hash sees what was
         ' saved.
         proc.WaitForExit()
         proc.Dispose()

         eventualHash = CryptoHelper.Md5FileHash(fileName)

         If initialHash = eventualHash Then Return

         If MsgBox("Do you want to upload this file?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "gExplorer") = MsgBoxResult.Yes Then
            ' The upload goes to the folder of the selected tree node, or Nothing when no node is
            ' selected or its Tag is not a Document.
            Dim folder As Document = TryCast(Me.FileTree.SelectedNode?.Tag, Document)
            ' The old entry is deleted only once the upload has completed without an error.
            Dim completed As GData.AsyncOperationCompletedEventHandler = Sub(s, args)
                                                                            ' The usual completion handling runs first, so an
                                                                            ' error is shown, or a success is logged and the
                                                                            ' documents refreshed, before the old entry is
                                                                            ' touched.
                                                                            OnUploadCompleted(s, args)
                                                                            If args.Error Is Nothing Then Me.TryDeleteRemoteEntry(doc.DocumentEntry)
                                                                         End Sub
            ' The completion handler runs only when the upload finishes, so the folder listed next
            ' may not yet show the new file or the deletion.
            Me._documentService.UploadFile(fileName, folder, fileName, completed, AddressOf OnUploadProgress, True)
            Me.LoadFolderContents(folder)
         End If
      End If

   End Sub

End Class
