' Holds event handlers for the people registration form and a CNPJ lookup. Entering the trade-name
' field reformats the CPF/CNPJ and IE boxes. F8 moves the category radio selection forward one
' step. ConsultarCPNJAsync queries the public receitaws service and turns its JSON reply into a
' CNPJResult.
Imports Key.Entidades
Imports Solar.Core.Consulta.CNPJ
Imports Solar.Core.Consulta.CNPJ.Models
Imports DAO
Imports System.Net.Http
Imports Newtonsoft.Json
Partial Public Class frmPessoas
    Inherits System.Windows.Forms.Form

    Private Sub txtxFant_Enter(sender As Object, e As EventArgs) Handles txtxFant.Enter
        Try
            ' Each box is rebuilt from the value PegaNUmerodeumaString extracts from it. Any
            ' exception is swallowed, so moving focus into the field never fails.
            txtCPF_CNPJ.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString(txtCPF_CNPJ.Text), True, True)
            txtxIE.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString(txtxIE.Text), True, True)
        Catch ex As Exception
        End Try
    End Sub


    Private Sub txtxMun_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtxMun.TextChanged

    End Sub

    Private Sub frmPessoas_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' The ElseIf chain advances exactly one step per press, in the order optCli, optFor,
        ' optFun, OPTtUDO and back to optCli. If no option is checked, the press does nothing.
        If e.KeyCode = Keys.F8 Then
            If optCli.Checked Then
                optFor.Checked = True
            ElseIf optFor.Checked Then
                optFun.Checked = True
            ElseIf optFun.Checked Then
                OPTtUDO.Checked = True
            ElseIf OPTtUDO.Checked Then
                optCli.Checked = True
            End If
        End If
    End Sub

    Public Async Function ConsultarCPNJAsync(cnpj As String) As Task(Of CNPJResult)
        ' The argument is trimmed but not otherwise cleaned before it is appended to the URL.
        Dim url As String = "https://www.receitaws.com.br/v1/cnpj/" & cnpj.Trim()
        Try
            Using client As New HttpClient()
                Using response As HttpResponseMessage = Await client.GetAsync(url)
                    Using content As HttpContent = response.Content
                        If response.IsSuccessStatusCode Then
                            Dim result As String = Await response.Content.ReadAsStringAsync()
                            ' The result is also stored in ConsultarCPNJ.
                            ConsultarCPNJ = JsonConvert.DeserializeObject(Of CNPJResult)(result)
                            Return ConsultarCPNJ
                        Else
                            ' A non-success HTTP status gives Nothing.
                            Return Nothing
                        End If
                    End Using
                End Using
            End Using
        Catch ex As Exception
        End Try
        ' Reached only after an exception, so it returns whatever ConsultarCPNJ currently holds.
        Return ConsultarCPNJ
    End Function

    Public Enum OqueBusco
        NCLifor
        Fant
    End Enum
End Class
