' Looks up a postal code and a municipality code for a state and city by calling the ViaCEP web
' service and reading its JSON array reply, as part of the frmMDFe form.
Imports System.IO
Imports DFe.Classes.Entidades
Imports DFe.Utils
Imports MDFe.Classes
Imports MDFe.Classes.Entidades
Imports MDFe.Utils
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmMDFe
    Inherits System.Windows.Forms.Form

    Function ObterCEPpelaCIDADE(uf As String, cidade As String) As retornoviacep
        Dim resp As New retornoviacep
        Try
            ' Sets TLS 1.2 for the whole process before the HTTPS request is created.
            System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12

            Dim DefinirUrl As String = "https://viacep.com.br/ws/" + uf + "/" + cidade + "/json"
            Dim uriString As System.Uri = New System.Uri(DefinirUrl)
            Dim requestObj As System.Net.HttpWebRequest = DirectCast(System.Net.WebRequest.Create(uriString), System.Net.HttpWebRequest)
            requestObj.Method = "get"
            Dim responseObj As System.Net.HttpWebResponse = DirectCast(requestObj.GetResponse(), System.Net.HttpWebResponse)
            Dim sr As New System.IO.StreamReader(responseObj.GetResponseStream())
            Dim result As String = sr.ReadToEnd()
            ' The reply is parsed as a JSON array of key-value objects, so each Dado below is
            ' indexed by key name.
            Dim Dados As Object = New System.Web.Script.Serialization.JavaScriptSerializer().Deserialize(Of List(Of Object))(result)
            Dim p As String = New System.Web.Script.Serialization.JavaScriptSerializer().Serialize(Dados)

            ' Each element overwrites cep and cMuni, so the result carries the last element's
            ' values, and an empty array leaves resp unchanged.
            For Each Dado As Object In Dados
                resp.cep = ExtencaoSolar.PegaNUmerodeumaString(Dado("cep").ToString)
                resp.cMuni = ExtencaoSolar.PegaNUmerodeumaString(Dado("ibge").ToString)
            Next
        Catch ex As Exception
        End Try
        ' Because the Catch is empty, any failure still returns resp with whatever fields were set
        ' before it.
        Return resp
    End Function

End Class
