''' <summary>
''' Holds two strings, CIdToken and Csc, stored exactly as given. The public constructor sets both,
''' and the private parameterless one keeps outside code from creating an instance without passing
''' them.
''' </summary>
Public Class ConfiguracaoCsc

    Private m_CIdToken As String
    Public Property CIdToken() As String
        Get
            Return m_CIdToken
        End Get
        Set(ByVal value As String)
            m_CIdToken = value
        End Set
    End Property

    Private m_Csc As String
    Public Property Csc() As String
        Get
            Return m_Csc
        End Get
        Set(ByVal value As String)
            m_Csc = value
        End Set
    End Property

    Public Sub New(ByVal cIdToken As String, ByVal csc__1 As String)
        Me.CIdToken = cIdToken
        Me.Csc = csc__1
    End Sub

    Private Sub New()
    End Sub
End Class
