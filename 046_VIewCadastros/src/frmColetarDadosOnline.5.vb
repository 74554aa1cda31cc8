' Drives a form that looks up registration data online. The CNPJ and I.E options share one text
' box and change only its label and watermark. Changing tabs moves focus to the input of the
' selected tab. Two buttons close or minimize the window. ConsultarCPNJAsync fetches a CNPJ record
' from the public ReceitaWS service and deserializes the JSON into CNPJResult.
Imports Solar.Core
Imports System.Net.Http
Imports Solar.Core.Consulta
Imports Solar.Core.Consulta.CPF.Models
Imports Newtonsoft.Json
Imports Solar.Core.Consulta.CNPJ.Models
Imports Solar.Core.Consulta.IE.Models

Partial Public Class frmColetarDadosOnline
    Inherits System.Windows.Forms.Form

    Public Enum UsarQuem
        Uninfe
        Zeus
    End Enum


    Public Enum ConsultaCadastroTipoDocumento
        Ie
        Cnpj
        Cpf
    End Enum


    Private Sub chkIE_Click(sender As Object, e As EventArgs) Handles chkIE.Click
        Escolha()
    End Sub

    Private Sub txtOQ_Leave(sender As Object, e As EventArgs) Handles txtOQ.Leave

    End Sub

    ''' <summary>
    ''' The same box txtCNPJJuridicaSC is used for both CNPJ and I.E entry, so its text alone does
    ''' not show which kind of document was typed.
    ''' </summary>
    Private Sub optCNPJ_Click(sender As Object, e As EventArgs) Handles optCNPJ.Click
        SolarLabel3.Text = "CNPJ:"
        txtCNPJJuridicaSC.WaterMarkText = "DIGITE O CNPJ"
        txtCNPJJuridicaSC.Focus()
    End Sub


    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()

    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub


    Private Sub btnTrocarImagem_Click(sender As Object, e As EventArgs) Handles btnTrocarImagem.Click

    End Sub

    Private Sub optIE_Click(sender As Object, e As EventArgs) Handles optIE.Click
        SolarLabel3.Text = "I.E:"
        ' In I.E mode the registration number and the state are entered together in this one
        ' field.
        txtCNPJJuridicaSC.WaterMarkText = "DIGITE A INSCRIÇÃO / UF"
        txtCNPJJuridicaSC.Focus()
    End Sub

    Private Sub txtCNPJJuridicaSC_TextChanged(sender As Object, e As EventArgs) Handles txtCNPJJuridicaSC.TextChanged

    End Sub

    Private Sub tabOpcoes_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabOpcoes.SelectedIndexChanged
        ' Index 0 has no case, so selecting the first tab leaves focus where it was.
        Select Case tabOpcoes.SelectedIndex
            Case 1
                txtCNPJJuridicaSC.Focus()
            Case 2
                txtOQ.Focus()
        End Select
    End Sub

    Public Async Function ConsultarCPNJAsync(cnpj As String) As Task(Of CNPJResult)

        ' The CNPJ is only trimmed, not reformatted, so any dots, slashes or dashes the user typed
        ' are sent in the path as they are.
        Dim URL As String = "https://www.receitaws.com.br/v1/cnpj/" & cnpj.Trim
        Try
            ' A new HttpClient is created and disposed on every call.
            Using client = New HttpClient
                Using response As HttpResponseMessage = Await (client.GetAsync(URL))
                    Using content As HttpContent = response.Content
                        If response.IsSuccessStatusCode Then
                            Dim mycontent = Await response.Content.ReadAsStringAsync()
                            ConsultarCPNJ = JsonConvert.DeserializeObject(Of CNPJResult)(mycontent)
                            Return ConsultarCPNJ
                        Else
                            ' A non-success status gives Nothing without reading the body.
                            Return Nothing
                        End If
                    End Using
                End Using
            End Using

        Catch ex As Exception


        End Try

        ' Only reached after an exception, which the empty Catch swallows, so the caller gets
        ' ConsultarCPNJ's current value instead of an error.
        Return ConsultarCPNJ

    End Function

    Private Sub txtCNPJJuridicaSC_Leave(sender As Object, e As EventArgs) Handles txtCNPJJuridicaSC.Leave

    End Sub
End Class
