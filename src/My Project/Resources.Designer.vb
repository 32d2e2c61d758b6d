Namespace My.Resources

    ''' <summary>
    ''' The images of Resources.resx, read by name.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleName()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Private Function Image(ByVal name As String) As Global.System.Drawing.Bitmap
            Return CType(ResourceManager.GetObject(name), Global.System.Drawing.Bitmap)
        End Function

        Friend ReadOnly Property add32() As Global.System.Drawing.Bitmap
            Get
                Return Image("add32")
            End Get
        End Property

        Friend ReadOnly Property remove24() As Global.System.Drawing.Bitmap
            Get
                Return Image("remove24")
            End Get
        End Property

        Friend ReadOnly Property empty24() As Global.System.Drawing.Bitmap
            Get
                Return Image("empty24")
            End Get
        End Property

        Friend ReadOnly Property view24() As Global.System.Drawing.Bitmap
            Get
                Return Image("view24")
            End Get
        End Property

        Friend ReadOnly Property lang24() As Global.System.Drawing.Bitmap
            Get
                Return Image("lang24")
            End Get
        End Property

        Friend ReadOnly Property help24() As Global.System.Drawing.Bitmap
            Get
                Return Image("help24")
            End Get
        End Property

        Friend ReadOnly Property license24() As Global.System.Drawing.Bitmap
            Get
                Return Image("license24")
            End Get
        End Property

        Friend ReadOnly Property convert100() As Global.System.Drawing.Bitmap
            Get
                Return Image("convert100")
            End Get
        End Property

        Friend ReadOnly Property locked24() As Global.System.Drawing.Bitmap
            Get
                Return Image("locked24")
            End Get
        End Property

        Friend ReadOnly Property pdf24() As Global.System.Drawing.Bitmap
            Get
                Return Image("pdf24")
            End Get
        End Property
    End Module
End Namespace
