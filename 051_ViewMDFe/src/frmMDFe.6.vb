' Helpers for the MDF-e form: completing the document's identity before signing, managing the
' reserved document number, loading IBGE city data and city lists, reading user permissions, and
' placing the window on screen. NovoCodigoMDFe fetches the next number into ultimaMDFe and txtDoc
' and clears blUsouNumero. LIBERANUMERO releases that number only while blUsouNumero is False.
' ExcluirUltimoNumeroUsadoMDFe deletes it only once blUsouNumero is True. Each business object is
' created per call, shown errors go through frmModalGlobal, and the Finally blocks clear the
' object field and force a collection.
Imports Solar.Fiscal.CTe
Imports Loguin.Entidades
Imports Key.Entidades
Imports Compras.BLL
Imports Key.BLL
Imports Cadastro.BLL
Imports Solar.Core
Imports MDFe.Classes.Informacoes
Imports Vendas.BLL
Imports View.Cadastros

Partial Public Class frmMDFe
    Inherits System.Windows.Forms.Form

#Region "CHAMADA DE FORMS FILHOS"
#End Region


#Region "CHAMADA DE CLASSES DE PERMISSÕES"


#End Region

#Region "VARIÁVEIS PÚBLICAS"

#End Region

    Public Function ParaDataHoraStringUtc(ByVal data As DateTime) As String
        ' A DateTime can't be null, so this compares with DateTime.MinValue; an unset date returns
        ' Nothing rather than a text. The "zzz" specifier appends the local UTC offset, such as
        ' -03:00.
        If data = Nothing Then Return Nothing
        ' http://msdn.microsoft.com/pt-br/library/8kb3ddd4.aspx#Roundtrip
        Return data.ToString("yyyy-MM-ddTHH:mm:sszzz")
    End Function

    ''' <summary>
    ''' Doesn't sign anything: it rebuilds the access key from the Ide and Emit fields, then writes
    ''' the Id, layout version and check digit back into the same object and returns it. Change
    ''' those fields before this call, or the Id no longer matches them.
    ''' </summary>
    Public Function Assina(ByVal mdfe As Global.MDFe.Classes.Informacoes.MDFe) As Global.MDFe.Classes.Informacoes.MDFe

        If mdfe Is Nothing Then
            Throw New ArgumentException("Erro de assinatura, MDFe esta null")
        End If

        Dim mod1 = mdfe.InfMDFe.Ide.Mod

        Dim tpEmis = CInt(mdfe.InfMDFe.Ide.TpEmis)
        Dim cMDF = mdfe.InfMDFe.Ide.CMDF
        Dim uf = mdfe.InfMDFe.Ide.CUF
        Dim dhEmi = mdfe.InfMDFe.Ide.DhEmi
        Dim numeroDoc = mdfe.InfMDFe.Ide.NMDF
        Dim serie = mdfe.InfMDFe.Ide.Serie
        ' CNPJ wins and CPF is the fallback; if both are Nothing, the Trim below raises an
        ' exception.
        Dim cPF As String = mdfe.InfMDFe.Emit.CNPJ
        If cPF Is Nothing Then cPF = mdfe.InfMDFe.Emit.CPF

        ' The key needs a 14-character emitter document, so an 11-digit CPF gets "000" in front to
        ' reach 14. A CNPJ shorter than 14 is also replaced by "000" plus the CPF.
        If cPF.Trim.Length < 14 Then cPF = "000" & mdfe.InfMDFe.Emit.CPF

        ' ObterChave returns both the key text and its check digit, and both are used below.
        Dim chaveAcesso = DFe.Utils.ChaveFiscal.ObterChave(uf, dhEmi, cPF, mod1, serie, numeroDoc, tpEmis, cMDF)

        ' Altera infMDF
        mdfe.InfMDFe.Id = "MDFe" + chaveAcesso.Chave
        ' The version is read from the shared MDF-e configuration, not from the document.
        mdfe.InfMDFe.Versao = Global.MDFe.Utils.Configuracoes.MDFeConfiguracao.VersaoWebService.VersaoLayout

        ' Altera Ide
        mdfe.InfMDFe.Ide.CDV = chaveAcesso.DigitoVerificador

        Return mdfe

    End Function

    ''' <summary>
    ''' Deletes the number only when the box is filled, a number was fetched and blUsouNumero marks
    ''' it as used. Only ObterUltimaNFeExceptions is caught here; any other exception reaches the
    ''' caller.
    ''' </summary>
    Public Sub ExcluirUltimoNumeroUsadoMDFe()
        Try
            If txtDoc.Text.Trim <> "" Then
                If ultimaMDFe > 0 Then
                    If blUsouNumero = True Then
                        _ExcluirUltimoNumeroUsadoMDFe = New ExcluirUltimoNumeroUsadoMDFeBo
                        _ExcluirUltimoNumeroUsadoMDFe.ExcluirUltimoNumeroUsadoCTe(ultimaMDFe)

                    End If

                End If
            End If
        Catch ex As ObterUltimaNFeExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Não conseguimos Excluir o Numerador : ." & ultimaMDFe, ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ExcluirUltimoNumeroUsadoMDFe = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' On success the number is shown in txtDoc and marked unused, so LIBERANUMERO can still
    ''' release it.
    ''' </summary>
    Public Sub NovoCodigoMDFe()
        Try
            _ObterUltimoMDFe = New ObterUltimoMDFeBo()
            ultimaMDFe = _ObterUltimoMDFe.ObterUltimoMDfe()
            txtDoc.Text = ultimaMDFe.ToString
            blUsouNumero = False

        Catch ex As ObterUltimaMDfeExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Não conseguimos recuperar o Ultimo número disponível para seu novo Documento de MDFe." & vbNewLine & "Informe o problema ao Suporte.!!!", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

            ' A failed fetch clears the form through the Limpar button handler, so no stale number
            ' stays on screen.
            btnLimpar_Click(Nothing, Nothing)
        Finally
            _ObterUltimoMDFe = Nothing
            GC.Collect()
        End Try
    End Sub

    Public Sub LIBERANUMERO()
        Try

            ' "And" doesn't short-circuit, so both tests always run. A Tag other than "nao" skips
            ' the release.
            If txtDoc.Text.Trim <> "" And btnPesquisar.Tag = "nao" Then
                If ultimaMDFe > 0 Then
                    If blUsouNumero = False Then
                        _ModificoStatusUltimoNUmeroMDFe = New AlterarSituacaoUltimoNumeroUsadoMDFeBo
                        ' Status 0 is passed for a number that was fetched but never used.
                        _ModificoStatusUltimoNUmeroMDFe.AlterarSituacaoUltimoNumeroUsadoMDFe(ultimaMDFe, 0)
                    End If
                End If
            End If
        Catch ex As ObterUltimaNFeExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Não conseguimos liberar o Numerador : ." & ultimaMDFe, ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ModificoStatusUltimoNUmeroMDFe = Nothing
            GC.Collect()
        End Try
    End Sub


    Private Sub CarregaDadosIBGE(ByVal strUF As String, ByVal strCidade As String, Optional ByVal ocultarMensagem As Boolean = False, Optional ByVal qualVariavel As Byte = 0)
        Try
            ' Both outputs are cleared first, so blank input or a failed lookup leaves them empty
            ' whichever one qualVariavel picks.
            xCibgeCarr = ""
            xCibgeDesCarr = ""
            If strUF.Trim = "" Then Exit Sub
            If strCidade.Trim = "" Then Exit Sub
            Try
                _ObterDadosCidadesIBGE = New Cadastro.BLL.ObterCodigoIBGEBo()
                DadosIBGE = _ObterDadosCidadesIBGE.ObterCodigoIBGE(strUF.Trim, strCidade.Trim, "")
                If DadosIBGE IsNot Nothing Then
                    ' qualVariavel 0 fills xCibgeCarr; any other value fills xCibgeDesCarr.
                    If qualVariavel = 0 Then
                        xCibgeCarr = DadosIBGE.CCid.Trim
                    Else
                        xCibgeDesCarr = DadosIBGE.CCid.Trim
                    End If
                End If
            Catch ex As Cadastro.BLL.ObterCodigoIBGEExceprions
                ' ocultarMensagem lets callers run the lookup silently; the fields simply stay
                ' empty.
                If ocultarMensagem = False Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Dados IBGE", "Problemas em Carregar Dados do IBGE", 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If
            End Try


        Catch ex As Exception
            If ocultarMensagem = False Then

                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Dados IBGE", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        End Try
    End Sub

    Private Sub CarregaLIstadeCidades(ByVal controle As Control, Optional controleUF As Control = Nothing)
        Try
            Try
                _ObterRelacaoCidades = New ObterRelacaoCidadesBo()
                If controleUF IsNot Nothing Then
                    _ObterRelacaoCidades.ObterRelacaoCidades(controle, controleUF.Text.Trim)
                Else
                    _ObterRelacaoCidades.ObterRelacaoCidades(controle, "")
                End If
            Catch ex As ObterRelacaoCidadesExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", "Problemas em Carregar Relação de Cidades", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro ao montar relação de Cidades.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    Public Function ChecarPermissaoUsuarioModulo() As DataTable
        ' Reset first, so any failure returns Nothing rather than an earlier result.
        permissaoUsuario = Nothing
        Try
            Try
                _ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo()
                ' The module name is fixed as "CLIENTES" whatever form calls this.
                permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "CLIENTES", 0)
            Catch ex As ObterPermissaoUsuarioAoModuloExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterPermissaoUsuario = Nothing
            GC.Collect()

        End Try

        Return permissaoUsuario
    End Function


    Public Sub fade_in()

        Dim contador As Double = 0.0
        Dim intervalo As Double = 0.5
        ' With step 0.5 the opacity goes 0, 0.5, 1.0; the counter then reaches 1.5 and passes 1.1,
        ' so there are three steps. It blocks the UI thread for about 6 ms.
        Do

            Me.Opacity = contador
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
            contador += intervalo
        Loop Until contador > 1.1

    End Sub

    Public Sub CentralizaForm()
        'obter resolução da tela: width e height
        Dim height As Integer = Screen.PrimaryScreen.Bounds.Height
        Dim width As Integer = Screen.PrimaryScreen.Bounds.Width
        'obter altura e largura do form
        Dim heightForm As Integer = Me.Height
        Dim widthForm As Integer = Me.Width

        'fazer calculos para obter o valor Top e Left
        Me.Top = CInt((height - heightForm) / 2)
        Me.Left = CInt((width - widthForm) / 2)
    End Sub

    Private Sub Maximizar()
        ' Picks the screen under the form's top-left corner, takes its working-area size, then
        ' moves the form to the origin.
        Dim s As Screen = Screen.FromPoint(Me.Location)
        Me.Size = s.WorkingArea.Size
        Me.Location = System.Drawing.Point.Empty
    End Sub


End Class
