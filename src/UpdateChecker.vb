''' <summary>
''' Asks the program's web service whether a newer version is out.
''' </summary>
Public NotInheritable Class UpdateChecker

    ''' <summary>
    ''' Compares the service's current version with this one and offers the download when it is
    ''' newer. Silent checks say nothing when up to date and only log a failure.
    ''' </summary>
    Public Shared Sub CheckForUpdates(ByVal owner As Form, ByVal silent As Boolean, ByVal client As DocumentsClient)
        Try
            owner.Cursor = Cursors.WaitCursor
            Dim service As New gExplore.com.velnemex.www.gExplore
            service.Proxy = client.GetProxy()
            Dim current As New Version(service.GetCurrentVersion())
            owner.Cursor = Cursors.Default
            SettingsStore.SetLastCheckDate(Now)

            If current > New Version(Application.ProductVersion) Then
                If MsgBox("Version " & current.ToString() & " of " & Application.ProductName & " is available. Download it now?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                    Process.Start(service.GetgExploreDownloadURL())
                End If
            ElseIf Not silent Then
                MsgBox(Application.ProductName & " is up to date.", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            owner.Cursor = Cursors.Default
            Logger.WriteException(ex)
            If Not silent Then MsgBox("Could not check for updates", MsgBoxStyle.Critical)
        End Try
    End Sub

End Class
