Option Strict On

Namespace My.Resources

    ''' <summary>
    ''' Strongly typed access to Resources.resx (images are blank placeholders).
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Telvanor.Controls.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Private Function GetImage(tcName As String) As Global.System.Drawing.Bitmap
            Return CType(ResourceManager.GetObject(tcName), Global.System.Drawing.Bitmap)
        End Function

        Friend ReadOnly Property arrow_right() As Global.System.Drawing.Bitmap
            Get
                Return GetImage("arrow_right")
            End Get
        End Property

        Friend ReadOnly Property Branch_DE() As Global.System.Drawing.Bitmap
            Get
                Return GetImage("Branch_DE")
            End Get
        End Property

        Friend ReadOnly Property Branch_EN() As Global.System.Drawing.Bitmap
            Get
                Return GetImage("Branch_EN")
            End Get
        End Property

        Friend ReadOnly Property Branch_ES() As Global.System.Drawing.Bitmap
            Get
                Return GetImage("Branch_ES")
            End Get
        End Property

        Friend ReadOnly Property Branch_FR() As Global.System.Drawing.Bitmap
            Get
                Return GetImage("Branch_FR")
            End Get
        End Property

        Friend ReadOnly Property Branch_IT() As Global.System.Drawing.Bitmap
            Get
                Return GetImage("Branch_IT")
            End Get
        End Property

        Friend ReadOnly Property Branch_RU() As Global.System.Drawing.Bitmap
            Get
                Return GetImage("Branch_RU")
            End Get
        End Property

        Friend ReadOnly Property _file() As Global.System.Drawing.Bitmap
            Get
                Return GetImage("_file")
            End Get
        End Property

        Friend ReadOnly Property back() As Global.System.Drawing.Bitmap
            Get
                Return GetImage("back")
            End Get
        End Property

        Friend ReadOnly Property dlls() As Global.System.Drawing.Bitmap
            Get
                Return GetImage("dlls")
            End Get
        End Property

        Friend ReadOnly Property file_code() As Global.System.Drawing.Bitmap
            Get
                Return GetImage("file_code")
            End Get
        End Property

        Friend ReadOnly Property flag_franch() As Global.System.Drawing.Bitmap
            Get
                Return GetImage("flag_franch")
            End Get
        End Property

        Friend ReadOnly Property flag_german() As Global.System.Drawing.Bitmap
            Get
                Return GetImage("flag_german")
            End Get
        End Property

        Friend ReadOnly Property flag_italy() As Global.System.Drawing.Bitmap
            Get
                Return GetImage("flag_italy")
            End Get
        End Property

        Friend ReadOnly Property flag_polish() As Global.System.Drawing.Bitmap
            Get
                Return GetImage("flag_polish")
            End Get
        End Property

        Friend ReadOnly Property flag_scots() As Global.System.Drawing.Bitmap
            Get
                Return GetImage("flag_scots")
            End Get
        End Property

        Friend ReadOnly Property flag_spanish() As Global.System.Drawing.Bitmap
            Get
                Return GetImage("flag_spanish")
            End Get
        End Property

        Friend ReadOnly Property flag_uk() As Global.System.Drawing.Bitmap
            Get
                Return GetImage("flag_uk")
            End Get
        End Property

        Friend ReadOnly Property folder() As Global.System.Drawing.Bitmap
            Get
                Return GetImage("folder")
            End Get
        End Property

        Friend ReadOnly Property folders() As Global.System.Drawing.Bitmap
            Get
                Return GetImage("folders")
            End Get
        End Property

        Friend ReadOnly Property howAsNew() As Global.System.Drawing.Bitmap
            Get
                Return GetImage("howAsNew")
            End Get
        End Property

        Friend ReadOnly Property image_file() As Global.System.Drawing.Bitmap
            Get
                Return GetImage("image_file")
            End Get
        End Property

        Friend ReadOnly Property pdf() As Global.System.Drawing.Bitmap
            Get
                Return GetImage("pdf")
            End Get
        End Property

        Friend ReadOnly Property server_link() As Global.System.Drawing.Bitmap
            Get
                Return GetImage("server_link")
            End Get
        End Property

        Friend ReadOnly Property spKeyUser() As Global.System.Drawing.Bitmap
            Get
                Return GetImage("spKeyUser")
            End Get
        End Property

        Friend ReadOnly Property spUser() As Global.System.Drawing.Bitmap
            Get
                Return GetImage("spUser")
            End Get
        End Property

        Friend ReadOnly Property status_off() As Global.System.Drawing.Bitmap
            Get
                Return GetImage("status_off")
            End Get
        End Property

        Friend ReadOnly Property style() As Global.System.Drawing.Bitmap
            Get
                Return GetImage("style")
            End Get
        End Property

        Friend ReadOnly Property LanguageChange() As String
            Get
                Return ResourceManager.GetString("LanguageChange")
            End Get
        End Property

        Friend ReadOnly Property LanguageChangeTitle() As String
            Get
                Return ResourceManager.GetString("LanguageChangeTitle")
            End Get
        End Property

    End Module

End Namespace
