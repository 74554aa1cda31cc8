''' <summary>
''' Holds one record as eight private backing fields, each exposed through a read-write property
''' that returns or stores the value unchanged, with no checks or conversion. Until a property is
''' set, its Date fields hold Date's minimum value, the numbers hold zero and the strings hold
''' Nothing, so a caller can't tell an unset field from one that was stored with that value.
''' Concluido_periodo is a Byte and only accepts 0 to 255. The brackets around GUI only escape the
''' identifier and do not change the property name.
''' </summary>
Public Class Registros_OnlineDto
    Private mID As Integer
    Private mCNPJ As String
    Private mDVenc As Date
    Private mDias As Integer
    Private mExpira As Date
    Private mConcluido_periodo As Byte
    Private mDPGTO As Date
    Private mGUI As String

    Property ID() As Integer
        Get
            Return mID

        End Get
        Set(value As Integer)
            mID = value
        End Set
    End Property
    Property CNPJ() As String
        Get
            Return mCNPJ

        End Get
        Set(value As String)
            mCNPJ = value
        End Set
    End Property
    Property DVenc() As Date
        Get
            Return mDVenc

        End Get
        Set(value As Date)
            mDVenc = value
        End Set
    End Property
    Property Dias() As Integer
        Get
            Return mDias

        End Get
        Set(value As Integer)
            mDias = value
        End Set
    End Property
    Property Expira() As Date
        Get
            Return mExpira
        End Get
        Set(value As Date)
            mExpira = value
        End Set
    End Property
    Property Concluido_periodo() As Byte
        Get
            Return mConcluido_periodo
        End Get
        Set(value As Byte)
            mConcluido_periodo = value
        End Set
    End Property
    Property DPGTO() As Date
        Get
            Return mDPGTO
        End Get
        Set(value As Date)
            mDPGTO = value
        End Set
    End Property
    Property [GUI]() As String
        Get
            Return mGUI
        End Get
        Set(value As String)
            mGUI = value
        End Set
    End Property

End Class
