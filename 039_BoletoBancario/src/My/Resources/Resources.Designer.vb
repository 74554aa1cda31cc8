Namespace My.Resources

    ''' <summary>
    ''' The images that the code reads as My.Resources.X, from My\Resources\Resources.resx (blank
    ''' placeholders).
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("BoletoBancario.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Private Function Imagem(ByVal nome As String) As System.Drawing.Bitmap
            Return CType(ResourceManager.GetObject(nome), System.Drawing.Bitmap)
        End Function

        Friend ReadOnly Property mail_send() As System.Drawing.Bitmap
            Get
                Return Imagem("mail_send")
            End Get
        End Property

        Friend ReadOnly Property add16Preto() As System.Drawing.Bitmap
            Get
                Return Imagem("add16Preto")
            End Get
        End Property

        Friend ReadOnly Property lixeira16Preto() As System.Drawing.Bitmap
            Get
                Return Imagem("lixeira16Preto")
            End Get
        End Property

        Friend ReadOnly Property buscarAnexosPastaPreto16() As System.Drawing.Bitmap
            Get
                Return Imagem("buscarAnexosPastaPreto16")
            End Get
        End Property

        Friend ReadOnly Property anexopreto16() As System.Drawing.Bitmap
            Get
                Return Imagem("anexopreto16")
            End Get
        End Property

    End Module

End Namespace
