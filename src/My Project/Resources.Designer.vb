Namespace My.Resources

    'the images of Form1, kept in My Project\Resources.resx
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Aldatra.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property help() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("help"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property settings() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("settings"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property status1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("status1"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property logo() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("logo"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property close20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("close20"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property minB2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("minB2"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property refresh() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("refresh"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property background_m_ar() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("background_m_ar"), System.Drawing.Bitmap)
            End Get
        End Property

    End Module
End Namespace
