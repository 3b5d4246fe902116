Namespace My.Resources

    ''' <summary>
    ''' The project's images, read from Resources.resx.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("garreRen.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property cancel_black() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cancel_black"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cancel_highlight() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cancel_highlight"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property edit_blue() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("edit_blue"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property edit_highlight() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("edit_highlight"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property lock() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("lock"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property lock_unlock() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("lock_unlock"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MoveDown() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("MoveDown"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property movedown_14() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("movedown_14"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property movedown_highlight() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("movedown_highlight"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Refresh_18x18() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Refresh_18x18"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property trash2_24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("trash2_24"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
