Option Strict On
Option Explicit On

Namespace My.Resources

    ''' <summary>
    ''' The project's images, read from My Project/Resources.resx (blank placeholder images).
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("WriterPad.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property NewDocumentHS() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("NewDocumentHS", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property openfolderHS() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("openfolderHS", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property saveHS() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("saveHS", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PrintHS() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PrintHS", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PrintPreviewHS() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PrintPreviewHS", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PrintSetupHS() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PrintSetupHS", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Edit_UndoHS() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Edit_UndoHS", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Edit_RedoHS() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Edit_RedoHS", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CutHS() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CutHS", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CopyHS() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CopyHS", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PasteHS() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PasteHS", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DeleteHS() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("DeleteHS", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FindHS() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FindHS", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FindNextHS() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FindNextHS", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FontHS() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FontHS", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property boldhs() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("boldhs", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ItalicHS() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ItalicHS", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property textcase() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("textcase", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property text_align_left() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("text_align_left", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property text_align_center() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("text_align_center", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property text_align_right() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("text_align_right", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property IndentHS() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("IndentHS", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property OutdentHS() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("OutdentHS", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PageWidthHS() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PageWidthHS", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property List_BulletsHS() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("List_BulletsHS", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property preferences() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("preferences", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Help() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Help", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NewFolderHS() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("NewFolderHS", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DeleteFolderHS() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("DeleteFolderHS", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property document_new() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("document_new", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property document_delete() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("document_delete", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property information() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("information", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
