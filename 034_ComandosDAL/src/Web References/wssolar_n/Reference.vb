Imports System.Web.Services
Imports System.Web.Services.Description
Imports System.Web.Services.Protocols

' Client of the company's web service (SOAP over HTTP), at the address held in the setting
' Comandos_DAL_wssolar_n_GC. Only the operations that the DAO classes call are declared.
Namespace wssolar_n

    <WebServiceBinding(Name:="GCSoap", [Namespace]:="http://tempuri.org/")>
    Partial Public Class GC
        Inherits SoapHttpClientProtocol

        Public Sub New()
            MyBase.New()
            Me.Url = Global.Comandos.DAL.My.MySettings.Default.Comandos_DAL_wssolar_n_GC
        End Sub

        <SoapDocumentMethod("http://tempuri.org/AdicionarDFe", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
        Public Function AdicionarDFe(CNPJ_CLIENTE As String, CNPJ_CONTADOR As String, DATA_MOVIMENTO As String, MODELO_DOCUMENTO As String, TIPO_DOCUMENTO As String, XMLSTRING As String) As Boolean
            Dim results() As Object = Me.Invoke("AdicionarDFe", New Object() {CNPJ_CLIENTE, CNPJ_CONTADOR, DATA_MOVIMENTO, MODELO_DOCUMENTO, TIPO_DOCUMENTO, XMLSTRING})
            Return CType(results(0), Boolean)
        End Function

        <SoapDocumentMethod("http://tempuri.org/AlterarPrintCNPJ", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
        Public Function AlterarPrintCNPJ(CNPJ As String, <Global.System.Xml.Serialization.XmlElement(DataType:="base64Binary")> print() As Byte) As Boolean
            Dim results() As Object = Me.Invoke("AlterarPrintCNPJ", New Object() {CNPJ, print})
            Return CType(results(0), Boolean)
        End Function

        <SoapDocumentMethod("http://tempuri.org/AlterarStatusDoComando", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
        Public Function AlterarStatusDoComando(id As String, Executado As Boolean) As Boolean
            Dim results() As Object = Me.Invoke("AlterarStatusDoComando", New Object() {id, Executado})
            Return CType(results(0), Boolean)
        End Function

        <SoapDocumentMethod("http://tempuri.org/AlterarStatusUserCNPJ", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
        Public Function AlterarStatusUserCNPJ(CNPJ As String, User As String, AliasEmpresa As String, Conectado As Boolean, DataHora As String) As Boolean
            Dim results() As Object = Me.Invoke("AlterarStatusUserCNPJ", New Object() {CNPJ, User, AliasEmpresa, Conectado, DataHora})
            Return CType(results(0), Boolean)
        End Function

        <SoapDocumentMethod("http://tempuri.org/AlterarTeamviewerCNPJ", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
        Public Function AlterarTeamviewerCNPJ(CNPJ As String, idteamviewer As String, senha As String) As Boolean
            Dim results() As Object = Me.Invoke("AlterarTeamviewerCNPJ", New Object() {CNPJ, idteamviewer, senha})
            Return CType(results(0), Boolean)
        End Function

        <SoapDocumentMethod("http://tempuri.org/VerificarSeExistemComandos", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
        Public Function VerificarSeExistemComandos(CNPJ As String, User As String) As DataSet
            Dim results() As Object = Me.Invoke("VerificarSeExistemComandos", New Object() {CNPJ, User})
            Return CType(results(0), DataSet)
        End Function

    End Class

End Namespace
