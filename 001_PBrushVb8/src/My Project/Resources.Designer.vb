Namespace My.Resources

    '''<summary>
    '''  A strongly typed resource module for looking up the pipe brush bitmaps.
    '''</summary>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("PBrushVb8.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property PipeLS() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PipeLS"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PipeTr() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PipeTr"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
