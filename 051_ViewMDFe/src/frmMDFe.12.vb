Imports Compras.BLL
Imports Cadastro.BLL
Imports Solar.Core
Imports Vendas.BLL
Imports Key.BLL
Imports Key.Entidades
Imports MDFe.Classes.Extensoes
Imports EmailUnidanfe.BLL
Imports Wait
Imports System.Xml
Imports MDFe.Classes
Imports MDFe.Classes.ConsultaStatus
Imports MDFe.Utils
Imports Extencoes_Solar
Partial Public Class frmMDFe
    Inherits System.Windows.Forms.Form

    Private WithEvents SolarUIButtonRodape5 As Solar.Core.SolarUIButtonRodape
    Private WithEvents SolarUIButtonRodape4 As Solar.Core.SolarUIButtonRodape
    Private WithEvents SolarUIButtonRodape7 As Solar.Core.SolarUIButtonRodape
    Private WithEvents SolarUIButtonRodape6 As Solar.Core.SolarUIButtonRodape
    ''' <summary>
    ''' Public rather than Friend, so this box, like the two postal-code boxes, can be reached from
    ''' outside this assembly, unlike most controls here.
    ''' </summary>
    Public WithEvents txtpPred As Solar.Core.SolarTextBox_
    ''' <summary>
    ''' Takes the postal code where loading happens; txtCEPDescarrega takes the one where unloading
    ''' happens.
    ''' </summary>
    Public WithEvents txtCEPCarrega As Solar.Core.SolarTextBox_
    Public WithEvents txtCEPDescarrega As Solar.Core.SolarTextBox_

    ''' <summary>
    ''' Holds the fields kept from a postal-code lookup. Being nested, other code refers to it as
    ''' frmMDFe.retornoviacep.
    ''' </summary>
    Public Class retornoviacep

        ''' <summary>
        ''' Pega o retorno da consulta do cep pela API do link => http://viacep.com.br/ws/15470-000/xml/
        ''' </summary>
        ''' <remarks> To trazendo o cep e o codigo do municipio </remarks>
        Public Property cep As String

        Public Property cMuni As String

        Public Property localidade As String

    End Class

    ''' <summary>
    ''' Each member is pinned to an explicit Integer, so reordering or adding members never changes
    ''' the number that Uninfe (0) or Zeus (1) converts to.
    ''' </summary>
    Public Enum UsarQuem As Integer
        Uninfe = 0
        Zeus = 1
    End Enum
End Class
