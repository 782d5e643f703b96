Namespace My.Resources
    ''' <summary>
    ''' Strongly typed access to My Project/Resources.resx.
    ''' </summary>
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Tottokun.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Logo_AW() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Logo_AW"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Logo_WEL() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Logo_WEL"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Tottokun() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Tottokun"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
