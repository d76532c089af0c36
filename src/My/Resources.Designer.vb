Namespace My.Resources

    ''' <summary>
    ''' The program's own strings, read from Resources.resx through Resources2's resource manager.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Friend ReadOnly Property Form1_Delete_1() As String
            Get
                Return Resources2.GetResourceManager().GetString("Form1_Delete_1", Resources2.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_Delete_2() As String
            Get
                Return Resources2.GetResourceManager().GetString("Form1_Delete_2", Resources2.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_Delete_3() As String
            Get
                Return Resources2.GetResourceManager().GetString("Form1_Delete_3", Resources2.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_Delete_4() As String
            Get
                Return Resources2.GetResourceManager().GetString("Form1_Delete_4", Resources2.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_Delete_5() As String
            Get
                Return Resources2.GetResourceManager().GetString("Form1_Delete_5", Resources2.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_Delete_6() As String
            Get
                Return Resources2.GetResourceManager().GetString("Form1_Delete_6", Resources2.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_Delete_7() As String
            Get
                Return Resources2.GetResourceManager().GetString("Form1_Delete_7", Resources2.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_ExportDocument_1() As String
            Get
                Return Resources2.GetResourceManager().GetString("Form1_ExportDocument_1", Resources2.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_ExportDocument_2() As String
            Get
                Return Resources2.GetResourceManager().GetString("Form1_ExportDocument_2", Resources2.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_ExportDocument_3() As String
            Get
                Return Resources2.GetResourceManager().GetString("Form1_ExportDocument_3", Resources2.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_ExportDocument_4() As String
            Get
                Return Resources2.GetResourceManager().GetString("Form1_ExportDocument_4", Resources2.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_ExportDocument_5() As String
            Get
                Return Resources2.GetResourceManager().GetString("Form1_ExportDocument_5", Resources2.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_ExportDocument_6() As String
            Get
                Return Resources2.GetResourceManager().GetString("Form1_ExportDocument_6", Resources2.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_ExportDocument_7() As String
            Get
                Return Resources2.GetResourceManager().GetString("Form1_ExportDocument_7", Resources2.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_ExportDocument_8() As String
            Get
                Return Resources2.GetResourceManager().GetString("Form1_ExportDocument_8", Resources2.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_MenuToolStrip_Opening_1() As String
            Get
                Return Resources2.GetResourceManager().GetString("Form1_MenuToolStrip_Opening_1", Resources2.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_MenuToolStrip_Opening_14() As String
            Get
                Return Resources2.GetResourceManager().GetString("Form1_MenuToolStrip_Opening_14", Resources2.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_OnlineStorage() As String
            Get
                Return Resources2.GetResourceManager().GetString("Form1_OnlineStorage", Resources2.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_OpenToolStripMenuItem_Click_1() As String
            Get
                Return Resources2.GetResourceManager().GetString("Form1_OpenToolStripMenuItem_Click_1", Resources2.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_OpenToolStripMenuItem_Click_CryptoExtension() As String
            Get
                Return Resources2.GetResourceManager().GetString("Form1_OpenToolStripMenuItem_Click_CryptoExtension", Resources2.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_UpdateFileListing_14() As String
            Get
                Return Resources2.GetResourceManager().GetString("Form1_UpdateFileListing_14", Resources2.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_UpdateFileListing_32() As String
            Get
                Return Resources2.GetResourceManager().GetString("Form1_UpdateFileListing_32", Resources2.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_UpdateFileListing_41() As String
            Get
                Return Resources2.GetResourceManager().GetString("Form1_UpdateFileListing_41", Resources2.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_ViewInBrowser_5() As String
            Get
                Return Resources2.GetResourceManager().GetString("Form1_ViewInBrowser_5", Resources2.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_WriteStream_1() As String
            Get
                Return Resources2.GetResourceManager().GetString("Form1_WriteStream_1", Resources2.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_WriteStream_2() As String
            Get
                Return Resources2.GetResourceManager().GetString("Form1_WriteStream_2", Resources2.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_WriteStream_3() As String
            Get
                Return Resources2.GetResourceManager().GetString("Form1_WriteStream_3", Resources2.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_WriteStream_6() As String
            Get
                Return Resources2.GetResourceManager().GetString("Form1_WriteStream_6", Resources2.GetCulture())
            End Get
        End Property

        Friend ReadOnly Property Form1_WriteStream_7() As String
            Get
                Return Resources2.GetResourceManager().GetString("Form1_WriteStream_7", Resources2.GetCulture())
            End Get
        End Property

    End Module

End Namespace
