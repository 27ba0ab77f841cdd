Option Strict On
Option Explicit On

Namespace My.Resources

    ''' <summary>
    ''' Strongly typed access to My/Resources.resx. The bitmaps are stored as PNG bytes and a new
    ''' Bitmap is made on each read, so callers may draw on and dispose it.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("OBREREN.MediaManagement.MMShared.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Private Function GetBitmap(name As String) As Global.System.Drawing.Bitmap
            Return New Global.System.Drawing.Bitmap(New Global.System.IO.MemoryStream(CType(ResourceManager.GetObject(name), Byte())))
        End Function

        ''' <summary>Blank A4 portrait template, 1414 x 2000 pixels.</summary>
        Friend ReadOnly Property master_pdf_portrait() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("master_pdf_portrait")
            End Get
        End Property

        ''' <summary>Blank A4 landscape template, 2000 x 1414 pixels.</summary>
        Friend ReadOnly Property master_pdf_landscape() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("master_pdf_landscape")
            End Get
        End Property
    End Module
End Namespace
