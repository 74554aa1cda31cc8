' Declares six more event-bound buttons for the menu form and two classes that XmlSerializer maps
' to XML. Empresa holds one Registro, written as a child Registro element with Servico and CNPJ as
' attributes and Nome as a nested element.
Imports Comandos.Enumeradores
Imports System.Xml
Imports System.Xml.Serialization


Partial Public Class frmMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses attach to these buttons' events.
    ''' </summary>
    Private WithEvents Button47 As System.Windows.Forms.Button
    Private WithEvents Button48 As System.Windows.Forms.Button
    Private WithEvents Button49 As System.Windows.Forms.Button
    Private WithEvents Button50 As System.Windows.Forms.Button
    Private WithEvents btnCustoProducao As System.Windows.Forms.Button
    Private WithEvents Button51 As System.Windows.Forms.Button

End Class

Public Class Empresa


    Private _Registro As Registro

    Public Sub New()
        ' A new Empresa starts with an empty Registro, so it stays non-null if XML lacks that
        ' element.
        Me.Registro = New Registro
    End Sub

    <XmlElement("Registro")>
    Public Property Registro As Registro
        Get
            Return Me._Registro
        End Get
        Set(ByVal value As Registro)
            Me._Registro = value
        End Set
    End Property


End Class

''' <summary>
''' XmlRoot applies only when Registro is serialized alone; inside Empresa, the property's
''' XmlElement name wins.
''' </summary>
<XmlRoot("Empresa")>
Public Class Registro


    Private _Servico As String

    <XmlAttribute("Servico")>
    Public Property Servico() As String
        Get
            Return Me._Servico
        End Get
        Set(ByVal value As String)
            Me._Servico = value
        End Set
    End Property


    Private _CNPJ As String

    <XmlAttribute("CNPJ")>
    Public Property CNPJ() As String
        Get
            Return Me._CNPJ
        End Get
        Set(ByVal value As String)
            Me._CNPJ = value
        End Set
    End Property


    Private _Nome As String

    <XmlElement("Nome")>
    Public Property Nome() As String
        Get
            Return Me._Nome
        End Get
        Set(ByVal value As String)
            Me._Nome = value
        End Set
    End Property


End Class
