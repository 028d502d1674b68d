' My.Resources for the images that the screens read by name (placeholders in Resources\).
Namespace My.Resources

    Friend Module Resources

        Private _manager As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager As Global.System.Resources.ResourceManager
            Get
                If _manager Is Nothing Then _manager = New Global.System.Resources.ResourceManager("calbeLor.Resources", GetType(Resources).Assembly)
                Return _manager
            End Get
        End Property

        Friend ReadOnly Property out_minuscol As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("out_minuscol"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property out_pluscol As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("out_pluscol"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property chkBlack0 As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("chkBlack0"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property chkBlack1 As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("chkBlack1"), Global.System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
