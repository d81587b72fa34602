Namespace My.Resources

    ''' <summary>
    ''' The images of the project's Resources.resx, looked up by name.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("LormeLio.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property InsertHyperlinkHS() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("InsertHyperlinkHS"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Web() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Web"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RestartHS() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("RestartHS"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PrintPreviewHS() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PrintPreviewHS"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property EditInformationHS() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("EditInformationHS"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Delete() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Delete"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FontDialogHS() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FontDialogHS"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Bold() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Bold"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ItalicHS() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ItalicHS"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property underline() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("underline"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Forecolor() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Forecolor"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Color_font() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Color_font"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property AlignTableCellMiddleLeftJust() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("AlignTableCellMiddleLeftJust"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property AlignTableCellMiddleCenter() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("AlignTableCellMiddleCenter"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property AlignTableCellMiddleRight() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("AlignTableCellMiddleRight"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
