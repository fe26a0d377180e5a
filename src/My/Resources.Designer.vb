Namespace My.Resources

    ''' <summary>
    '''     My/Resources.resx の画像と文字列を取り出すモジュール
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("HtmlTempla.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Private Function GetBitmap(ByVal name As String) As Global.System.Drawing.Bitmap
            Return CType(ResourceManager.GetObject(name), Global.System.Drawing.Bitmap)
        End Function

        Friend ReadOnly Property selects() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("selects")
            End Get
        End Property

        Friend ReadOnly Property Shutdown() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Shutdown")
            End Get
        End Property

        Friend ReadOnly Property Help() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Help")
            End Get
        End Property

        Friend ReadOnly Property Add() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Add")
            End Get
        End Property

        Friend ReadOnly Property MyPictures() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("MyPictures")
            End Get
        End Property

        Friend ReadOnly Property Folder() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Folder")
            End Get
        End Property

        Friend ReadOnly Property Upload() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Upload")
            End Get
        End Property

        Friend ReadOnly Property Forward() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Forward")
            End Get
        End Property

        Friend ReadOnly Property Download() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Download")
            End Get
        End Property

        Friend ReadOnly Property User() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("User")
            End Get
        End Property

        Friend ReadOnly Property User2() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("User2")
            End Get
        End Property

        Friend ReadOnly Property Secuty_agent() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Secuty_agent")
            End Get
        End Property

        Friend ReadOnly Property Stats() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Stats")
            End Get
        End Property

        Friend ReadOnly Property Tools() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Tools")
            End Get
        End Property

        Friend ReadOnly Property Refresh() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Refresh")
            End Get
        End Property

        Friend ReadOnly Property Arrow_Right() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Arrow_Right")
            End Get
        End Property

        Friend ReadOnly Property TXT() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("TXT")
            End Get
        End Property

        Friend ReadOnly Property index() As String
            Get
                Return ResourceManager.GetString("index")
            End Get
        End Property

        Friend ReadOnly Property index_detail() As String
            Get
                Return ResourceManager.GetString("index_detail")
            End Get
        End Property
    End Module
End Namespace
