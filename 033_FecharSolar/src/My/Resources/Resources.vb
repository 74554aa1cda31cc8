Namespace My.Resources

    ''' <summary>
    ''' The images of My\Resources\Resources.resx under the names that the forms read: the two
    ''' buttons' pictures.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources
        Private ReadOnly resourceMan As New Global.System.Resources.ResourceManager("FecharSolar.Resources", GetType(Resources).Assembly)

        Friend ReadOnly Property database_icon() As System.Drawing.Bitmap
            Get
                Return CType(resourceMan.GetObject("database_icon"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property shutdown() As System.Drawing.Bitmap
            Get
                Return CType(resourceMan.GetObject("shutdown"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
