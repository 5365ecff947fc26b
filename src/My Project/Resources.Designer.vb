'------------------------------------------------------------------------------
' Strongly typed access to My Project\Resources.resx, in the form Visual Studio generates it.
'------------------------------------------------------------------------------

Namespace My.Resources

    ''' <summary>
    ''' The project's images, read from its Resources.resx.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Falcon_Ger.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property process32x32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("process32x32"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property home() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("home"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Excel32x32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Excel32x32"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Impressora32x32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Impressora32x32"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property folder_process() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("folder_process"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Filter_Remove32x32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Filter_Remove32x32"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _13() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_13"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property grade16x16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("grade16x16"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property application_view_tile() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("application_view_tile"), Global.System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
