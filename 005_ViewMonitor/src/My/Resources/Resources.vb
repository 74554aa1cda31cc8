' Exposes six icons stored in this assembly's resources as typed read-only properties. Every read
' calls GetObject on one shared ResourceManager with the property's own name.
Namespace My.Resources

    ''' <summary>
    ''' The images of My\Resources\Resources.resx under the names that the forms read: the six
    ''' frames of the tray icon's animation.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources
        ''' <summary>
        ''' Created once, when the module is first used. It looks names up in the resource set
        ''' "View.Monitor.Resources" of this assembly.
        ''' </summary>
        Private ReadOnly resourceMan As New Global.System.Resources.ResourceManager("View.Monitor.Resources", GetType(Resources).Assembly)

        ''' <summary>
        ''' A name absent from a found resource set makes GetObject return Nothing, so the property
        ''' returns Nothing instead of throwing.
        ''' </summary>
        Friend ReadOnly Property monitor0() As System.Drawing.Icon
            Get
                Return CType(resourceMan.GetObject("monitor0"), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property monitor1() As System.Drawing.Icon
            Get
                Return CType(resourceMan.GetObject("monitor1"), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property monitor2() As System.Drawing.Icon
            Get
                Return CType(resourceMan.GetObject("monitor2"), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property monitor3() As System.Drawing.Icon
            Get
                Return CType(resourceMan.GetObject("monitor3"), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property monitor4() As System.Drawing.Icon
            Get
                Return CType(resourceMan.GetObject("monitor4"), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property monitor5() As System.Drawing.Icon
            Get
                Return CType(resourceMan.GetObject("monitor5"), System.Drawing.Icon)
            End Get
        End Property
    End Module
End Namespace
