Option Strict On
Option Explicit On

Namespace My.Resources

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("FO2MM.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property wrench() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("wrench"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property folder_explore() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("folder_explore"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property us() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("us"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property de() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("de"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property folder() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("folder"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property application_edit() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("application_edit"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property help() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("help"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property world_link() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("world_link"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cog() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cog"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cross() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cross"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property controller() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("controller"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property arrow_down() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("arrow_down"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property arrow_up() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("arrow_up"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cog_add() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cog_add"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cog_delete() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cog_delete"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property arrow_refresh() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("arrow_refresh"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
