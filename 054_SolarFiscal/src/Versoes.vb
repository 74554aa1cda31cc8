''' <summary>
''' Holds seven independent strings, VersaoP1 through VersaoP7, with no logic, defaults or
''' validation. Each property reads and writes only its own field, so setting one never changes
''' another. Any value, including Nothing or an empty string, is stored as given.
''' </summary>
Public Class Versoes
    ''' <summary>
    ''' None of the seven fields has an initializer, so every property reads as Nothing, not an
    ''' empty string, until assigned; code that concatenates or compares them has to allow for that.
    ''' </summary>
    Private m_VersaoP1 As String
    Private m_VersaoP2 As String
    Private m_VersaoP3 As String
    Private m_VersaoP4 As String
    Private m_VersaoP5 As String
    Private m_VersaoP6 As String
    Private m_VersaoP7 As String

    Public Property VersaoP1() As String
        Get
            Return m_VersaoP1
        End Get
        Set(ByVal value As String)
            m_VersaoP1 = value
        End Set
    End Property

    Public Property VersaoP2() As String
        Get
            Return m_VersaoP2
        End Get
        Set(ByVal value As String)
            m_VersaoP2 = value
        End Set
    End Property

    Public Property VersaoP3() As String
        Get
            Return m_VersaoP3
        End Get
        Set(ByVal value As String)
            m_VersaoP3 = value
        End Set
    End Property

    Public Property VersaoP4() As String
        Get
            Return m_VersaoP4
        End Get
        Set(ByVal value As String)
            m_VersaoP4 = value
        End Set
    End Property

    Public Property VersaoP5() As String
        Get
            Return m_VersaoP5
        End Get
        Set(ByVal value As String)
            m_VersaoP5 = value
        End Set
    End Property

    Public Property VersaoP6() As String
        Get
            Return m_VersaoP6
        End Get
        Set(ByVal value As String)
            m_VersaoP6 = value
        End Set
    End Property

    Public Property VersaoP7() As String
        Get
            Return m_VersaoP7
        End Get
        Set(ByVal value As String)
            m_VersaoP7 = value
        End Set
    End Property
End Class
