Namespace My.Resources

    ''' <summary>
    ''' The program's own strings, read from Resources.resx through AppResources's resource manager.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Friend ReadOnly Property Form1_Delete_1() As String
            Get
                Return AppResources.GetResourceManager().GetString("Form1_Delete_1", AppResources.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_Delete_2() As String
            Get
                Return AppResources.GetResourceManager().GetString("Form1_Delete_2", AppResources.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_Delete_3() As String
            Get
                Return AppResources.GetResourceManager().GetString("Form1_Delete_3", AppResources.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_Delete_4() As String
            Get
                Return AppResources.GetResourceManager().GetString("Form1_Delete_4", AppResources.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_Delete_5() As String
            Get
                Return AppResources.GetResourceManager().GetString("Form1_Delete_5", AppResources.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_Delete_6() As String
            Get
                Return AppResources.GetResourceManager().GetString("Form1_Delete_6", AppResources.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_Delete_7() As String
            Get
                Return AppResources.GetResourceManager().GetString("Form1_Delete_7", AppResources.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_ExportDocument_1() As String
            Get
                Return AppResources.GetResourceManager().GetString("Form1_ExportDocument_1", AppResources.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_ExportDocument_2() As String
            Get
                Return AppResources.GetResourceManager().GetString("Form1_ExportDocument_2", AppResources.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_ExportDocument_3() As String
            Get
                Return AppResources.GetResourceManager().GetString("Form1_ExportDocument_3", AppResources.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_ExportDocument_4() As String
            Get
                Return AppResources.GetResourceManager().GetString("Form1_ExportDocument_4", AppResources.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_ExportDocument_5() As String
            Get
                Return AppResources.GetResourceManager().GetString("Form1_ExportDocument_5", AppResources.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_ExportDocument_6() As String
            Get
                Return AppResources.GetResourceManager().GetString("Form1_ExportDocument_6", AppResources.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_ExportDocument_7() As String
            Get
                Return AppResources.GetResourceManager().GetString("Form1_ExportDocument_7", AppResources.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_ExportDocument_8() As String
            Get
                Return AppResources.GetResourceManager().GetString("Form1_ExportDocument_8", AppResources.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_MenuToolStrip_Opening_1() As String
            Get
                Return AppResources.GetResourceManager().GetString("Form1_MenuToolStrip_Opening_1", AppResources.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_MenuToolStrip_Opening_14() As String
            Get
                Return AppResources.GetResourceManager().GetString("Form1_MenuToolStrip_Opening_14", AppResources.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_OnlineStorage() As String
            Get
                Return AppResources.GetResourceManager().GetString("Form1_OnlineStorage", AppResources.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_OpenToolStripMenuItem_Click_1() As String
            Get
                Return AppResources.GetResourceManager().GetString("Form1_OpenToolStripMenuItem_Click_1", AppResources.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_OpenToolStripMenuItem_Click_CryptoExtension() As String
            Get
                Return AppResources.GetResourceManager().GetString("Form1_OpenToolStripMenuItem_Click_CryptoExtension", AppResources.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_UpdateFileListing_14() As String
            Get
                Return AppResources.GetResourceManager().GetString("Form1_UpdateFileListing_14", AppResources.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_UpdateFileListing_32() As String
            Get
                Return AppResources.GetResourceManager().GetString("Form1_UpdateFileListing_32", AppResources.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_UpdateFileListing_41() As String
            Get
                Return AppResources.GetResourceManager().GetString("Form1_UpdateFileListing_41", AppResources.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_ViewInBrowser_5() As String
            Get
                Return AppResources.GetResourceManager().GetString("Form1_ViewInBrowser_5", AppResources.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_WriteStream_1() As String
            Get
                Return AppResources.GetResourceManager().GetString("Form1_WriteStream_1", AppResources.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_WriteStream_2() As String
            Get
                Return AppResources.GetResourceManager().GetString("Form1_WriteStream_2", AppResources.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_WriteStream_3() As String
            Get
                Return AppResources.GetResourceManager().GetString("Form1_WriteStream_3", AppResources.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_WriteStream_6() As String
            Get
                Return AppResources.GetResourceManager().GetString("Form1_WriteStream_6", AppResources.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_WriteStream_7() As String
            Get
                Return AppResources.GetResourceManager().GetString("Form1_WriteStream_7", AppResources.GetCulture())
            End Get
        End Property

    End Module

End Namespace
