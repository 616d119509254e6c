Namespace My.Resources
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("ObraVel.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property curvewhite() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("curvewhite"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property options() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("options"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icons8_uninstall_programs_24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("icons8_uninstall_programs_24"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property if_sign_out_298869() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("if_sign_out_298869"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icons8_help_24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("icons8_help_24"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icons8_close_window_24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("icons8_close_window_24"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
