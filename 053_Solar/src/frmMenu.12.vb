' Handles the main menu buttons that open other screens and programs, as part of the frmMenu form.
' Most handlers follow one sequence. They refuse with a message box when ClienteBloqueado is set,
' then show the wait indicator and create the target form. Next they find the company's
' UniNfeConfig.xml under pastaUninfedaEmpresaSelecionada and load its Empresa table into the
' target form type's dt_uninfeEmpresaSelecionada. They copy the shared session values onto the
' form, show it modelessly, close the wait indicator and call controlaPanelsSubMenu. The two SPED
' buttons instead start a separate executable from the application folder, several buttons only
' forward to another handler, and a Ctrl+X key handler deletes monitor control files and logs out
' after confirmation.
Imports Key.BLL
Imports Key.Entidades
Imports Loguin.Entidades
Imports System.Data.SqlClient
Imports Solar.Extencao.Funcoes
Imports Solar.Core
Imports System.Threading
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Reflection
Imports Wait.BLL.Wait
Imports System.Net.Http
Imports System.Xml


Partial Public Class frmMenu
    Inherits System.Windows.Forms.Form

#Region "Variáveis"

#End Region

#Region "BOTÕES SPEDS"

    ''' <summary>
    ''' Starts Sped.Fiscal.exe from the folder that holds the running assembly and reads nothing
    ''' from the UniNfe folder. Button30 reaches this code by calling it with Nothing for both
    ''' arguments, which the body never reads.
    ''' </summary>
    Private Sub btnSpedFiscal_Click(sender As Object, e As EventArgs) Handles btnSpedFiscal.Click

        ' The same gate as most launchers here: a blocked client sees the permission message, and
        ' the handler returns before anything is started, read or shown.
        If ClienteBloqueado = True Then
            ' frmModalGlobal is a form-level field, so each new MetroMessageBox replaces the box
            ' it referenced before. ShowDialog blocks until the user closes the message.
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", TIPO_MESSAGEBOX.OK_, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub

        End If

        ' The directory comes from the executing assembly's Location, trimmed and upper-cased. For
        ' example, an install at c:\app\ yields C:\APP\Sped.Fiscal.exe, which Windows still
        ' resolves because its file paths ignore case.
        Dim path As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location.Trim.ToUpper()) & "\Sped.Fiscal.exe"

        ' The full path goes onto the clipboard before the launch, replacing whatever text the
        ' user had copied there, and it stays there even if the start fails.
        Clipboard.SetText(path)
        ' Shell starts the program asynchronously with a hidden window style and returns a process
        ' id, which is discarded here. A missing file makes Shell raise FileNotFoundException out
        ' of this handler, so controlaPanelsSubMenu is then not reached.
        Shell(path, AppWinStyle.Hide)
        ' Runs last, after the launch, with Nothing as its argument; every launcher in this class
        ' that reaches its end finishes with this call.
        Me.controlaPanelsSubMenu(Nothing)
    End Sub

    ''' <summary>
    ''' Mirrors btnSpedFiscal_Click, but for Sped.Contribuicoes.exe in the same application folder;
    ''' Button29 forwards here.
    ''' </summary>
    Private Sub btnSpedContribuicoes_Click(sender As Object, e As EventArgs) Handles btnSpedContribuicoes.Click

        If ClienteBloqueado = True Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", TIPO_MESSAGEBOX.OK_, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub

        End If

        Dim path As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location.Trim.ToUpper()) & "\Sped.Contribuicoes.exe "

        ' As in the fiscal handler, the clipboard is written before Shell runs, so the copied text
        ' does not depend on whether the program starts.
        Clipboard.SetText(path)
        Shell(path, AppWinStyle.Hide)
        Me.controlaPanelsSubMenu(Nothing)
    End Sub


#End Region

#Region "Botões Relatórios"
    ''' <summary>
    ''' Delegates to btnSpedFiscal_Click, so this button gets the same blocked-client check,
    ''' clipboard copy and launch with no code of its own.
    ''' </summary>
    Private Sub Button30_Click(sender As Object, e As EventArgs) Handles Button30.Click
        btnSpedFiscal_Click(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Delegates to btnSpedContribuicoes_Click in the same way that Button30 delegates to the
    ''' fiscal handler.
    ''' </summary>
    Private Sub Button29_Click(sender As Object, e As EventArgs) Handles Button29.Click
        btnSpedContribuicoes_Click(Nothing, Nothing)
    End Sub
#End Region

    ''' <summary>
    ''' Builds and shows a frmParametro from the Financeiro.MovBanc namespace after preparing its
    ''' UniNfe data. It is the only launcher here that also sets parametrosPelaTela to True on the
    ''' new form.
    ''' </summary>
    Private Sub Button32_Click(sender As Object, e As EventArgs) Handles Button32.Click

        If (ClienteBloqueado) Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", TIPO_MESSAGEBOX.OK_, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        ' The wait indicator goes up before the form is built and the XML is read, and it comes
        ' down only after Show returns. Everything between these two calls runs while it is
        ' visible.
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim formParam As New Solar.RPT.Financeiro.MovBanc.frmParametro()

        ' complementoPastaUninfe is a form-level field. It is set to \nfse only when
        ' serviconouninfe is "02", and none of these handlers clears it, so once set it stays part
        ' of every later config path that uses it, even if serviconouninfe changes.
        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If
        ' Example: with pastaUninfedaEmpresaSelecionada C:\UNINFE, CGC 123 and serviconouninfe
        ' "02", this gives C:\UNINFE\123\nfse\UniNfeConfig.xml. The executable on the next line is
        ' looked for directly in C:\UNINFE, without the CGC or the suffix.
        Dim arquivoConfigUninfe As String = pastaUninfedaEmpresaSelecionada & "\" & Me.CGC & complementoPastaUninfe & "\UniNfeConfig.xml"
        Dim executavel As String = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

        ' The folder is checked first and the file second, because the folder can exist without
        ' the config file. Either missing piece leaves the target table as Nothing instead of
        ' raising an error.
        Dim temPasta As Boolean = funcoes.VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada)
        '#PODE TER PASTA MAIS NAO TER O ARQUIVO DE CONFIG.
        If temPasta Then
            Dim temArquivoConfig As Boolean = System.IO.File.Exists(arquivoConfigUninfe)
            If temArquivoConfig Then

                Dim ds As New DataSet
                Dim dtUninfeEmpFilSele As New DataTable
                ' DTD declarations are skipped and no resolver is set, so reading the file fetches
                ' no external entity or schema. The Using block closes the file before the form
                ' opens.
                Using leitorXml As XmlReader = XmlReader.Create(arquivoConfigUninfe, New XmlReaderSettings With {.DtdProcessing = DtdProcessing.Ignore, .XmlResolver = Nothing})
                    ' ReadXml infers a schema from the document and turns repeated elements into
                    ' DataTables named after them. This is how the company entries of
                    ' UniNfeConfig.xml end up in a table called Empresa.
                    ds.ReadXml(leitorXml)
                End Using
                ' Looking up a table by name returns Nothing when the XML has no Empresa element.
                ' The target form can therefore receive Nothing even when the config file exists.
                dtUninfeEmpFilSele = ds.Tables("Empresa")


                ' executavelUninfe is assigned only in the branch where the config file was read;
                ' when the folder or file is missing it is not assigned here.
                formParam.executavelUninfe = executavel
                Solar.RPT.Financeiro.MovBanc.frmParametro.dt_uninfeEmpresaSelecionada = New DataTable
                ' The table is set through the type name, not on formParam. It is therefore in
                ' place before Show and stays until the next assignment through that name, from
                ' this handler or any other.
                Solar.RPT.Financeiro.MovBanc.frmParametro.dt_uninfeEmpresaSelecionada = dtUninfeEmpFilSele

            Else
                ' With the folder present but no config file, the type-level table is set to
                ' Nothing, so a table loaded by an earlier opening does not carry over.
                Solar.RPT.Financeiro.MovBanc.frmParametro.dt_uninfeEmpresaSelecionada = Nothing
            End If
            '# não tem pasta, null
        Else
            Solar.RPT.Financeiro.MovBanc.frmParametro.dt_uninfeEmpresaSelecionada = Nothing
        End If
        '#fim do começo do preenchimento dtuninfeempresaSeleciona

        formParam.parametrosPelaTela = True
        ' The session values are copied from frmMenu in the same order in each launcher. All of
        ' them are assigned before Show, so they are already set when showing the form raises its
        ' Load event.
        formParam.dtConfigGeral = dtConfigGeral
        formParam._pathApp = _pathApp
        formParam.permissaoUsuario = permissaoUsuario
        formParam.usuario = usuario
        formParam.DadosEmpresaLogada = Me.DadosEmpresaLogada
        formParam.LinhaConexao = LinhaConexao
        formParam.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        ' Show is modeless, so control returns at once. The wait indicator closes and the menu
        ' responds while the report form stays open.
        formParam.Show()

        Wait.BLL.Wait.Close()
        Me.controlaPanelsSubMenu(Nothing)
    End Sub

    ''' <summary>
    ''' Opens frmCadastroServicos with the same preparation as the other launchers, except that its
    ''' config path never includes complementoPastaUninfe.
    ''' </summary>
    Private Sub Button31_Click(sender As Object, e As EventArgs) Handles Button31.Click
        If (ClienteBloqueado) Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", TIPO_MESSAGEBOX.OK_, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim form As New Solar.VIew.Cadastros.frmCadastroServicos
        ' Example: C:\UNINFE and CGC 123 give C:\UNINFE\123\UniNfeConfig.xml, even when
        ' serviconouninfe is "02" and other handlers would look under \nfse.
        Dim arquivoConfigUninfe As String = pastaUninfedaEmpresaSelecionada & "\" & Me.CGC & "\UniNfeConfig.xml"
        Dim executavel As String = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

        ' The Boolean from VerificaPastaUninfe alone decides whether the file check runs. When it
        ' returns False, the file path built above is never tested.
        Dim temPasta As Boolean = funcoes.VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada)
        '#PODE TER PASTA MAIS NAO TER O ARQUIVO DE CONFIG.
        If temPasta Then
            Dim temArquivoConfig As Boolean = System.IO.File.Exists(arquivoConfigUninfe)
            If temArquivoConfig Then

                Dim ds As New DataSet
                Dim dtUninfeEmpFilSele As New DataTable
                Using leitorXml As XmlReader = XmlReader.Create(arquivoConfigUninfe, New XmlReaderSettings With {.DtdProcessing = DtdProcessing.Ignore, .XmlResolver = Nothing})
                    ds.ReadXml(leitorXml)
                End Using
                ' The Empresa table read here may hold several company rows; this handler passes
                ' the whole table on without choosing one.
                dtUninfeEmpFilSele = ds.Tables("Empresa")


                form.executavelUninfe = executavel
                Solar.VIew.Cadastros.frmCadastroServicos.dt_uninfeEmpresaSelecionada = New DataTable
                ' Set through the frmCadastroServicos type name, so the value is there before Show
                ' is called below.
                Solar.VIew.Cadastros.frmCadastroServicos.dt_uninfeEmpresaSelecionada = dtUninfeEmpFilSele

            Else
                Solar.VIew.Cadastros.frmCadastroServicos.dt_uninfeEmpresaSelecionada = Nothing
            End If
            '# não tem pasta, null
        Else
            ' Both negative branches have the same result: frmCadastroServicos sees Nothing for
            ' the UniNfe table.
            Solar.VIew.Cadastros.frmCadastroServicos.dt_uninfeEmpresaSelecionada = Nothing
        End If
        '#fim do começo do preenchimento dtuninfeempresaSeleciona

        form.dtConfigGeral = dtConfigGeral
        form._pathApp = _pathApp
        form.permissaoUsuario = permissaoUsuario
        form.usuario = usuario
        form.DadosEmpresaLogada = Me.DadosEmpresaLogada
        form.LinhaConexao = LinhaConexao
        form.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        ' Shown modelessly; the wait indicator is closed right after, whether or not the form has
        ' finished its own loading work.
        form.Show()
        Wait.BLL.Wait.Close()
        Me.controlaPanelsSubMenu(Nothing)
    End Sub

    ''' <summary>
    ''' Opens the frmParametros form from the Vendas.Generic namespace, using the suffix-aware
    ''' config path like Button32_Click.
    ''' </summary>
    Private Sub Button33_Click(sender As Object, e As EventArgs) Handles Button33.Click
        If (ClienteBloqueado) Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", TIPO_MESSAGEBOX.OK_, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim form As New Solar.RPT.Vendas.Generic.frmParametros
        ' Checked before the path is built, so the suffix from "02" applies to this click's path.
        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If
        Dim arquivoConfigUninfe As String = pastaUninfedaEmpresaSelecionada & "\" & Me.CGC & complementoPastaUninfe & "\UniNfeConfig.xml"
        Dim executavel As String = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

        Dim temPasta As Boolean = funcoes.VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada)
        '#PODE TER PASTA MAIS NAO TER O ARQUIVO DE CONFIG.
        If temPasta Then
            Dim temArquivoConfig As Boolean = System.IO.File.Exists(arquivoConfigUninfe)
            If temArquivoConfig Then

                Dim ds As New DataSet
                Dim dtUninfeEmpFilSele As New DataTable
                Using leitorXml As XmlReader = XmlReader.Create(arquivoConfigUninfe, New XmlReaderSettings With {.DtdProcessing = DtdProcessing.Ignore, .XmlResolver = Nothing})
                    ds.ReadXml(leitorXml)
                End Using
                ' A file that exists but lacks an Empresa element yields Nothing here, the same
                ' value the missing-file branches assign.
                dtUninfeEmpFilSele = ds.Tables("Empresa")


                form.executavelUninfe = executavel
                Solar.RPT.Vendas.Generic.frmParametros.dt_uninfeEmpresaSelecionada = New DataTable
                ' The type-level table is replaced on every click that finds the file, so a config
                ' edited between clicks is picked up on the next opening.
                Solar.RPT.Vendas.Generic.frmParametros.dt_uninfeEmpresaSelecionada = dtUninfeEmpFilSele

            Else
                Solar.RPT.Vendas.Generic.frmParametros.dt_uninfeEmpresaSelecionada = Nothing
            End If
            '# não tem pasta, null
        Else
            Solar.RPT.Vendas.Generic.frmParametros.dt_uninfeEmpresaSelecionada = Nothing
        End If
        '#fim do começo do preenchimento dtuninfeempresaSeleciona

        form.dtConfigGeral = dtConfigGeral
        form._pathApp = _pathApp
        form.permissaoUsuario = permissaoUsuario
        form.usuario = usuario
        form.DadosEmpresaLogada = Me.DadosEmpresaLogada
        form.LinhaConexao = LinhaConexao
        form.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        ' All session values are assigned before this call; a value assigned after Show would not
        ' be set yet when the form's Load event runs.
        form.Show()
        Wait.BLL.Wait.Close()
        Me.controlaPanelsSubMenu(Nothing)
    End Sub

    ''' <summary>
    ''' Opens frmParametroInvent from the Etiqueta.Produto namespace through the same blocked-client
    ''' check, config lookup and session hand-off.
    ''' </summary>
    Private Sub Button34_Click(sender As Object, e As EventArgs) Handles Button34.Click
        If (ClienteBloqueado) Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", TIPO_MESSAGEBOX.OK_, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        ' The form is created before the config is read, so executavelUninfe can be set on this
        ' instance inside the branch below.
        Dim formParam As New Solar.RPT.Etiqueta.Produto.frmParametroInvent
        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If
        Dim arquivoConfigUninfe As String = pastaUninfedaEmpresaSelecionada & "\" & Me.CGC & complementoPastaUninfe & "\UniNfeConfig.xml"
        Dim executavel As String = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

        Dim temPasta As Boolean = funcoes.VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada)
        '#PODE TER PASTA MAIS NAO TER O ARQUIVO DE CONFIG.
        If temPasta Then
            Dim temArquivoConfig As Boolean = System.IO.File.Exists(arquivoConfigUninfe)
            If temArquivoConfig Then

                Dim ds As New DataSet
                Dim dtUninfeEmpFilSele As New DataTable
                Using leitorXml As XmlReader = XmlReader.Create(arquivoConfigUninfe, New XmlReaderSettings With {.DtdProcessing = DtdProcessing.Ignore, .XmlResolver = Nothing})
                    ds.ReadXml(leitorXml)
                End Using
                dtUninfeEmpFilSele = ds.Tables("Empresa")


                formParam.executavelUninfe = executavel
                Solar.RPT.Etiqueta.Produto.frmParametroInvent.dt_uninfeEmpresaSelecionada = New DataTable
                ' Assigned through the frmParametroInvent type name, so it is already in place
                ' when the instance created above is shown.
                Solar.RPT.Etiqueta.Produto.frmParametroInvent.dt_uninfeEmpresaSelecionada = dtUninfeEmpFilSele

            Else
                Solar.RPT.Etiqueta.Produto.frmParametroInvent.dt_uninfeEmpresaSelecionada = Nothing
            End If
            '# não tem pasta, null
        Else
            Solar.RPT.Etiqueta.Produto.frmParametroInvent.dt_uninfeEmpresaSelecionada = Nothing
        End If
        '#fim do começo do preenchimento dtuninfeempresaSeleciona

        formParam.dtConfigGeral = dtConfigGeral
        formParam._pathApp = _pathApp
        formParam.permissaoUsuario = permissaoUsuario
        formParam.usuario = usuario
        formParam.DadosEmpresaLogada = Me.DadosEmpresaLogada
        formParam.LinhaConexao = LinhaConexao
        formParam.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        ' Shown without waiting, after which the wait indicator and submenu call run immediately.
        formParam.Show()

        Wait.BLL.Wait.Close()
        Me.controlaPanelsSubMenu(Nothing)
    End Sub

    ''' <summary>
    ''' Reads the config like the other launchers but hands only four values to frmParametrosCo:
    ''' dtConfigGeral, executavelUninfe, usuario and DadosEmpresaLogada.
    ''' </summary>
    Private Sub Button35_Click(sender As Object, e As EventArgs) Handles Button35.Click
        If (ClienteBloqueado) Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", TIPO_MESSAGEBOX.OK_, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim formParam As New Solar.RPT.Compras.Comparativo.LANNOTIA.frmParametrosCo
        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If
        Dim arquivoConfigUninfe As String = pastaUninfedaEmpresaSelecionada & "\" & Me.CGC & complementoPastaUninfe & "\UniNfeConfig.xml"
        Dim executavel As String = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

        Dim temPasta As Boolean = funcoes.VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada)
        '#PODE TER PASTA MAIS NAO TER O ARQUIVO DE CONFIG.
        If temPasta Then
            Dim temArquivoConfig As Boolean = System.IO.File.Exists(arquivoConfigUninfe)
            If temArquivoConfig Then
                Dim ds As New DataSet
                Dim dtUninfeEmpFilSele As New DataTable
                Using leitorXml As XmlReader = XmlReader.Create(arquivoConfigUninfe, New XmlReaderSettings With {.DtdProcessing = DtdProcessing.Ignore, .XmlResolver = Nothing})
                    ds.ReadXml(leitorXml)
                End Using
                ' The Empresa lookup follows the same rule as elsewhere and yields Nothing when
                ' the XML has no such element.
                dtUninfeEmpFilSele = ds.Tables("Empresa")

            End If
            '# não tem pasta, null
        End If
        '#fim do começo do preenchimento dtuninfeempresaSeleciona

        formParam.dtConfigGeral = dtConfigGeral
        ' executavelUninfe is assigned whether or not the folder or config file exists. The form
        ' always receives the uninfe.exe path built from pastaUninfedaEmpresaSelecionada.
        formParam.executavelUninfe = executavel
        formParam.usuario = usuario
        formParam.DadosEmpresaLogada = Me.DadosEmpresaLogada
        ' Shown modelessly like the other report forms, with no connection string or permissions
        ' assigned to this form here.
        formParam.Show()
        Wait.BLL.Wait.Close()
        Me.controlaPanelsSubMenu(Nothing)
    End Sub

    ''' <summary>
    ''' Opens frmInventatio from View.Compras, following the full preparation sequence with the
    ''' suffix-aware config path.
    ''' </summary>
    Private Sub Button37_Click(sender As Object, e As EventArgs) Handles Button37.Click
        If (ClienteBloqueado) Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", TIPO_MESSAGEBOX.OK_, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim form As New Solar.View.Compras.frmInventatio
        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If
        ' Example: when an earlier click already set the suffix, C:\UNINFE and CGC 123 give
        ' C:\UNINFE\123\nfse\UniNfeConfig.xml, even if serviconouninfe is no longer "02".
        Dim arquivoConfigUninfe As String = pastaUninfedaEmpresaSelecionada & "\" & Me.CGC & complementoPastaUninfe & "\UniNfeConfig.xml"
        Dim executavel As String = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

        Dim temPasta As Boolean = funcoes.VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada)
        '#PODE TER PASTA MAIS NAO TER O ARQUIVO DE CONFIG.
        If temPasta Then
            Dim temArquivoConfig As Boolean = System.IO.File.Exists(arquivoConfigUninfe)
            If temArquivoConfig Then

                Dim ds As New DataSet
                Dim dtUninfeEmpFilSele As New DataTable
                Using leitorXml As XmlReader = XmlReader.Create(arquivoConfigUninfe, New XmlReaderSettings With {.DtdProcessing = DtdProcessing.Ignore, .XmlResolver = Nothing})
                    ds.ReadXml(leitorXml)
                End Using
                dtUninfeEmpFilSele = ds.Tables("Empresa")


                form.executavelUninfe = executavel
                Solar.View.Compras.frmInventatio.dt_uninfeEmpresaSelecionada = New DataTable
                ' Set on the type before Show, so the inventory form has the company table from
                ' its first load onward.
                Solar.View.Compras.frmInventatio.dt_uninfeEmpresaSelecionada = dtUninfeEmpFilSele

            Else
                Solar.View.Compras.frmInventatio.dt_uninfeEmpresaSelecionada = Nothing
            End If
            '# não tem pasta, null
        Else
            Solar.View.Compras.frmInventatio.dt_uninfeEmpresaSelecionada = Nothing
        End If
        '#fim do começo do preenchimento dtuninfeempresaSeleciona

        form.dtConfigGeral = dtConfigGeral
        form._pathApp = _pathApp
        form.permissaoUsuario = permissaoUsuario
        form.usuario = usuario
        form.DadosEmpresaLogada = Me.DadosEmpresaLogada
        form.LinhaConexao = LinhaConexao
        form.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        ' Modeless, so several inventory windows can be opened by repeated clicks, and each later
        ' click replaces the shared type-level table.
        form.Show()
        Wait.BLL.Wait.Close()
        Me.controlaPanelsSubMenu(Nothing)
    End Sub

    ''' <summary>
    ''' Opens frmProdutosAgrupados and prepares its UniNfe table and session values in the same
    ''' order as the other cadastro launchers.
    ''' </summary>
    Private Sub Button38_Click(sender As Object, e As EventArgs) Handles Button38.Click
        If (ClienteBloqueado) Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", TIPO_MESSAGEBOX.OK_, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim form As New VIew.Cadastros.frmProdutosAgrupados
        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If
        Dim arquivoConfigUninfe As String = pastaUninfedaEmpresaSelecionada & "\" & Me.CGC & complementoPastaUninfe & "\UniNfeConfig.xml"
        Dim executavel As String = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

        Dim temPasta As Boolean = funcoes.VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada)
        '#PODE TER PASTA MAIS NAO TER O ARQUIVO DE CONFIG.
        If temPasta Then
            Dim temArquivoConfig As Boolean = System.IO.File.Exists(arquivoConfigUninfe)
            If temArquivoConfig Then

                Dim ds As New DataSet
                Dim dtUninfeEmpFilSele As New DataTable
                Using leitorXml As XmlReader = XmlReader.Create(arquivoConfigUninfe, New XmlReaderSettings With {.DtdProcessing = DtdProcessing.Ignore, .XmlResolver = Nothing})
                    ds.ReadXml(leitorXml)
                End Using
                dtUninfeEmpFilSele = ds.Tables("Empresa")


                form.executavelUninfe = executavel
                Solar.VIew.Cadastros.frmProdutosAgrupados.dt_uninfeEmpresaSelecionada = New DataTable
                ' Assigned through the fully qualified type name, so a later opening replaces this
                ' table for every reader of that name.
                Solar.VIew.Cadastros.frmProdutosAgrupados.dt_uninfeEmpresaSelecionada = dtUninfeEmpFilSele

            Else
                Solar.VIew.Cadastros.frmProdutosAgrupados.dt_uninfeEmpresaSelecionada = Nothing
            End If
            '# não tem pasta, null
        Else
            Solar.VIew.Cadastros.frmProdutosAgrupados.dt_uninfeEmpresaSelecionada = Nothing
        End If
        '#fim do começo do preenchimento dtuninfeempresaSeleciona

        form.dtConfigGeral = dtConfigGeral
        form._pathApp = _pathApp
        form.permissaoUsuario = permissaoUsuario
        form.usuario = usuario
        form.DadosEmpresaLogada = Me.DadosEmpresaLogada
        form.LinhaConexao = LinhaConexao
        form.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        ' Shown without blocking; the handler then closes the wait indicator and calls the submenu
        ' routine.
        form.Show()
        Wait.BLL.Wait.Close()
        Me.controlaPanelsSubMenu(Nothing)
    End Sub

    ''' <summary>
    ''' Opens frmProdutosSimilares with the same preparation as Button38_Click.
    ''' </summary>
    Private Sub Button39_Click(sender As Object, e As EventArgs) Handles Button39.Click
        If (ClienteBloqueado) Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", TIPO_MESSAGEBOX.OK_, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim form As New VIew.Cadastros.frmProdutosSimilares
        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If
        Dim arquivoConfigUninfe As String = pastaUninfedaEmpresaSelecionada & "\" & Me.CGC & complementoPastaUninfe & "\UniNfeConfig.xml"
        Dim executavel As String = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

        Dim temPasta As Boolean = funcoes.VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada)
        '#PODE TER PASTA MAIS NAO TER O ARQUIVO DE CONFIG.
        If temPasta Then
            Dim temArquivoConfig As Boolean = System.IO.File.Exists(arquivoConfigUninfe)
            If temArquivoConfig Then

                Dim ds As New DataSet
                Dim dtUninfeEmpFilSele As New DataTable
                Using leitorXml As XmlReader = XmlReader.Create(arquivoConfigUninfe, New XmlReaderSettings With {.DtdProcessing = DtdProcessing.Ignore, .XmlResolver = Nothing})
                    ds.ReadXml(leitorXml)
                End Using
                dtUninfeEmpFilSele = ds.Tables("Empresa")


                form.executavelUninfe = executavel
                Solar.VIew.Cadastros.frmProdutosSimilares.dt_uninfeEmpresaSelecionada = New DataTable
                ' Set through the type name; the previous click's table, or Nothing, is
                ' overwritten here.
                Solar.VIew.Cadastros.frmProdutosSimilares.dt_uninfeEmpresaSelecionada = dtUninfeEmpFilSele

            Else
                Solar.VIew.Cadastros.frmProdutosSimilares.dt_uninfeEmpresaSelecionada = Nothing
            End If
            '# não tem pasta, null
        Else
            Solar.VIew.Cadastros.frmProdutosSimilares.dt_uninfeEmpresaSelecionada = Nothing
        End If
        '#fim do começo do preenchimento dtuninfeempresaSeleciona

        form.dtConfigGeral = dtConfigGeral
        form._pathApp = _pathApp
        form.permissaoUsuario = permissaoUsuario
        form.usuario = usuario
        form.DadosEmpresaLogada = Me.DadosEmpresaLogada
        form.LinhaConexao = LinhaConexao
        form.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        form.Show()
        Wait.BLL.Wait.Close()
        Me.controlaPanelsSubMenu(Nothing)
    End Sub

    ''' <summary>
    ''' On Ctrl+X, asks for confirmation, then removes the monitor control files from the
    ''' application folder and logs the user out.
    ''' </summary>
    Private Sub frmMenu_KeyDown(sender As Object, e As KeyEventArgs)
        ' e.Control is True whenever Ctrl is held, so Ctrl+Shift+X also matches, while X alone
        ' does nothing.
        If e.KeyCode = Windows.Forms.Keys.X AndAlso e.Control = True Then
            ' The YESNO_ box has to be shown modally first, because its DialogResult is read only
            ' after ShowDialog returns.
            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Isso fechará todas instâncias do MONITOR do Solar e alguns recursos do Sistema dependem dele rodando." & vbNewLine & "Quer mesmo fazer isso ?", TIPO_MESSAGEBOX.YESNO_, 1, "", "", False, True, "")
            Me.frmModalGlobal.ShowDialog()
            Dim retorno As DialogResult = Me.frmModalGlobal.DialogResult
            ' Only an explicit No cancels, returning focus to the menu form; any other result goes
            ' on to the cleanup and logout.
            If retorno = DialogResult.No Then
                Me.Select()
                Exit Sub
            End If

            'se tiver o monitor aberto, apaga os arquivos de controle
            Dim files As String() = System.IO.Directory.GetFiles(System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location.Trim.ToUpper()) & "\", "*.txt")
            ' GetFiles returns paths that start with the upper-cased directory, and Contains is
            ' case-sensitive. A file therefore qualifies only when its own name holds lower-case
            ' monitortxt, for example C:\APP\monitortxt1.txt.
            For Each s As String In files
                ' Each deletion has its own Try with an empty Catch, so a locked or already
                ' removed file is skipped and the loop continues with the remaining files.
                Try
                    If s.Trim.Contains("monitortxt") Then
                        If System.IO.File.Exists(s) Then System.IO.File.Delete(s)
                    End If
                Catch ex As Exception

                End Try
            Next

            ' Logout runs after the loop, whatever happened to each individual file.
            Me.LogOut()

        End If

    End Sub

    ''' <summary>
    ''' Opens frmOrdemDeServico from View.NaoFiscal; Button42 forwards here, so both buttons share
    ''' this check and preparation.
    ''' </summary>
    Private Sub Button40_Click(sender As Object, e As EventArgs) Handles Button40.Click
        If (ClienteBloqueado) Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", TIPO_MESSAGEBOX.OK_, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim form As New Solar.View.NaoFiscal.frmOrdemDeServico
        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If
        ' This path uses the suffix field like most launchers. Example: CGC 123 with the suffix
        ' set gives C:\UNINFE\123\nfse\UniNfeConfig.xml.
        Dim arquivoConfigUninfe As String = pastaUninfedaEmpresaSelecionada & "\" & Me.CGC & complementoPastaUninfe & "\UniNfeConfig.xml"
        Dim executavel As String = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

        Dim temPasta As Boolean = funcoes.VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada)
        '#PODE TER PASTA MAIS NAO TER O ARQUIVO DE CONFIG.
        If temPasta Then
            Dim temArquivoConfig As Boolean = System.IO.File.Exists(arquivoConfigUninfe)
            If temArquivoConfig Then

                Dim ds As New DataSet
                Dim dtUninfeEmpFilSele As New DataTable
                Using leitorXml As XmlReader = XmlReader.Create(arquivoConfigUninfe, New XmlReaderSettings With {.DtdProcessing = DtdProcessing.Ignore, .XmlResolver = Nothing})
                    ds.ReadXml(leitorXml)
                End Using
                dtUninfeEmpFilSele = ds.Tables("Empresa")


                form.executavelUninfe = executavel
                Solar.View.NaoFiscal.frmOrdemDeServico.dt_uninfeEmpresaSelecionada = New DataTable
                ' Set through the type name before Show, with the same persistence across openings
                ' as in the other launchers.
                Solar.View.NaoFiscal.frmOrdemDeServico.dt_uninfeEmpresaSelecionada = dtUninfeEmpFilSele

            Else
                Solar.View.NaoFiscal.frmOrdemDeServico.dt_uninfeEmpresaSelecionada = Nothing
            End If
            '# não tem pasta, null
        Else
            Solar.View.NaoFiscal.frmOrdemDeServico.dt_uninfeEmpresaSelecionada = Nothing
        End If
        '#fim do começo do preenchimento dtuninfeempresaSeleciona

        form.dtConfigGeral = dtConfigGeral
        form._pathApp = _pathApp
        form.permissaoUsuario = permissaoUsuario
        form.usuario = usuario
        form.DadosEmpresaLogada = Me.DadosEmpresaLogada
        form.LinhaConexao = LinhaConexao
        form.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        ' Modeless; control returns at once, and the wait indicator and submenu call follow.
        form.Show()
        Wait.BLL.Wait.Close()
        Me.controlaPanelsSubMenu(Nothing)
    End Sub

    ''' <summary>
    ''' Opens frmAniversariantesDIA without the blocked-client check or the wait indicator, and
    ''' without reading the UniNfe config. It passes frmMenu's own dt_uninfeEmpresaSelecionada table
    ''' through the type name instead.
    ''' </summary>
    Private Sub btnAnversariantes_Click(sender As Object, e As EventArgs) Handles btnAnversariantes.Click
        Dim form As New frmAniversariantesDIA
        frmAniversariantesDIA.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        form.dtConfigGeral = dtConfigGeral
        form._pathApp = _pathApp
        form.permissaoUsuario = permissaoUsuario
        form.usuario = usuario
        form.DadosEmpresaLogada = Me.DadosEmpresaLogada
        form.LinhaConexao = LinhaConexao
        ' ShowInTaskbar gives the dialog its own taskbar button, since it is shown modally below.
        form.ShowInTaskbar = True
        ' ShowDialog makes this the only launcher here that blocks: the menu waits until the
        ' dialog closes, and no controlaPanelsSubMenu call follows.
        form.ShowDialog()
    End Sub

#Region "AULAS 2017 "

    Private Sub PictureBox15_Click(sender As Object, e As EventArgs) Handles PictureBox15.Click
        ' Opens a fixed web address through the shell, so the user's default browser shows it. No
        ' login or permission check applies.
        System.Diagnostics.Process.Start(New System.Diagnostics.ProcessStartInfo("https://www.youtube.com/playlist?list=PLexemploAulas2017"))
    End Sub

#End Region

    ''' <summary>
    ''' The only launcher that first requires a logged-in user. When usuario is Nothing it shows the
    ''' login message and returns before the blocked-client check.
    ''' </summary>
    Private Sub PictureBox16_Click(sender As Object, e As EventArgs) Handles PictureBox16.Click
        If Me.usuario Is Nothing Then
            frmModalGlobal = New MetroMessageBox("Você precisa Entrar antes.", "Faça o Loguin antes de tentar utilizar este recurso !!!", TIPO_MESSAGEBOX.OK_, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub


        End If

        If (ClienteBloqueado) Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", TIPO_MESSAGEBOX.OK_, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        ' The form is created only after both checks pass, so a refused click builds nothing and
        ' shows no wait indicator.
        Dim form As New frmXMLCOntador
        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If
        Dim arquivoConfigUninfe As String = pastaUninfedaEmpresaSelecionada & "\" & Me.CGC & complementoPastaUninfe & "\UniNfeConfig.xml"
        Dim executavel As String = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

        Dim temPasta As Boolean = funcoes.VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada)
        '#PODE TER PASTA MAIS NAO TER O ARQUIVO DE CONFIG.
        If temPasta Then
            Dim temArquivoConfig As Boolean = System.IO.File.Exists(arquivoConfigUninfe)
            If temArquivoConfig Then

                Dim ds As New DataSet
                Dim dtUninfeEmpFilSele As New DataTable
                Using leitorXml As XmlReader = XmlReader.Create(arquivoConfigUninfe, New XmlReaderSettings With {.DtdProcessing = DtdProcessing.Ignore, .XmlResolver = Nothing})
                    ds.ReadXml(leitorXml)
                End Using
                dtUninfeEmpFilSele = ds.Tables("Empresa")


                form.executavelUninfe = executavel
                frmXMLCOntador.dt_uninfeEmpresaSelecionada = New DataTable
                ' Assigned through the frmXMLCOntador type name, so the table is in place before
                ' Show below.
                frmXMLCOntador.dt_uninfeEmpresaSelecionada = dtUninfeEmpFilSele

            Else
                frmXMLCOntador.dt_uninfeEmpresaSelecionada = Nothing
            End If
            '# não tem pasta, null
        Else
            frmXMLCOntador.dt_uninfeEmpresaSelecionada = Nothing
        End If
        '#fim do começo do preenchimento dtuninfeempresaSeleciona

        form.dtConfigGeral = dtConfigGeral
        form._pathApp = _pathApp
        form.permissaoUsuario = permissaoUsuario
        form.usuario = usuario
        form.DadosEmpresaLogada = Me.DadosEmpresaLogada
        form.LinhaConexao = LinhaConexao
        form.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        form.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        ' Shown modelessly after all session values have been assigned.
        form.Show()
        Wait.BLL.Wait.Close()
        Me.controlaPanelsSubMenu(Nothing)
    End Sub

    ''' <summary>
    ''' Forwards to Button40_Click, so this button opens the same order-of-service form with the
    ''' same checks.
    ''' </summary>
    Private Sub Button42_Click(sender As Object, e As EventArgs) Handles Button42.Click
        Button40_Click(Nothing, Nothing)
    End Sub

    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click

    End Sub


    ''' <summary>
    ''' Bound to btnSenso despite its method name. It opens frmDB with the usual preparation and
    ''' also passes on the UniNfe-open flag.
    ''' </summary>
    Private Sub Button41_Click(sender As Object, e As EventArgs) Handles btnSenso.Click
        If (ClienteBloqueado) Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", TIPO_MESSAGEBOX.OK_, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim form As New frmDB
        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If
        Dim arquivoConfigUninfe As String = pastaUninfedaEmpresaSelecionada & "\" & Me.CGC & complementoPastaUninfe & "\UniNfeConfig.xml"
        Dim executavel As String = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

        Dim temPasta As Boolean = funcoes.VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada)
        '#PODE TER PASTA MAIS NAO TER O ARQUIVO DE CONFIG.
        If temPasta Then
            Dim temArquivoConfig As Boolean = System.IO.File.Exists(arquivoConfigUninfe)
            If temArquivoConfig Then

                Dim ds As New DataSet
                Dim dtUninfeEmpFilSele As New DataTable
                Using leitorXml As XmlReader = XmlReader.Create(arquivoConfigUninfe, New XmlReaderSettings With {.DtdProcessing = DtdProcessing.Ignore, .XmlResolver = Nothing})
                    ds.ReadXml(leitorXml)
                End Using
                dtUninfeEmpFilSele = ds.Tables("Empresa")


                form.executavelUninfe = executavel
                frmDB.dt_uninfeEmpresaSelecionada = New DataTable
                frmDB.dt_uninfeEmpresaSelecionada = dtUninfeEmpFilSele

            Else
                frmDB.dt_uninfeEmpresaSelecionada = Nothing
            End If
            '# não tem pasta, null
        Else
            frmDB.dt_uninfeEmpresaSelecionada = Nothing
        End If
        '#fim do começo do preenchimento dtuninfeempresaSeleciona
        If FuncoesLocal.uninfeJaAberto Then

            ' This handler only raises the flag on frmMenu and never sets it back to False. After
            ' one click that sees FuncoesLocal.uninfeJaAberto as True, the flag stays True as far
            ' as this code is concerned.
            frmMenu.uninfeJaAberto = True
        End If

        ' Session values follow the flag update, and all of them are set before Show.
        form.dtConfigGeral = dtConfigGeral
        form._pathApp = _pathApp
        form.permissaoUsuario = permissaoUsuario
        form.usuario = usuario
        form.DadosEmpresaLogada = Me.DadosEmpresaLogada
        form.LinhaConexao = LinhaConexao
        form.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        form.Show()
        Wait.BLL.Wait.Close()
        Me.controlaPanelsSubMenu(Nothing)
    End Sub

    ''' <summary>
    ''' Opens frmFolhadePagamento; like Button31_Click, its config path ignores
    ''' complementoPastaUninfe.
    ''' </summary>
    Private Sub btnFolha_Click(sender As Object, e As EventArgs) Handles btnFolha.Click
        If (ClienteBloqueado) Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", TIPO_MESSAGEBOX.OK_, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim form As New VIew.Cadastros.frmFolhadePagamento
        ' Example: C:\UNINFE and CGC 123 give C:\UNINFE\123\UniNfeConfig.xml, whatever
        ' serviconouninfe holds.
        Dim arquivoConfigUninfe As String = pastaUninfedaEmpresaSelecionada & "\" & Me.CGC & "\UniNfeConfig.xml"
        Dim executavel As String = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

        Dim temPasta As Boolean = funcoes.VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada)
        '#PODE TER PASTA MAIS NAO TER O ARQUIVO DE CONFIG.
        If temPasta Then
            Dim temArquivoConfig As Boolean = System.IO.File.Exists(arquivoConfigUninfe)
            If temArquivoConfig Then

                Dim ds As New DataSet
                Dim dtUninfeEmpFilSele As New DataTable
                Using leitorXml As XmlReader = XmlReader.Create(arquivoConfigUninfe, New XmlReaderSettings With {.DtdProcessing = DtdProcessing.Ignore, .XmlResolver = Nothing})
                    ds.ReadXml(leitorXml)
                End Using
                dtUninfeEmpFilSele = ds.Tables("Empresa")


                form.executavelUninfe = executavel
                Solar.VIew.Cadastros.frmFolhadePagamento.dt_uninfeEmpresaSelecionada = New DataTable
                ' Set through the type name before Show; a missing folder or file leaves Nothing
                ' instead.
                Solar.VIew.Cadastros.frmFolhadePagamento.dt_uninfeEmpresaSelecionada = dtUninfeEmpFilSele

            Else
                Solar.VIew.Cadastros.frmFolhadePagamento.dt_uninfeEmpresaSelecionada = Nothing
            End If
            '# não tem pasta, null
        Else
            Solar.VIew.Cadastros.frmFolhadePagamento.dt_uninfeEmpresaSelecionada = Nothing
        End If
        '#fim do começo do preenchimento dtuninfeempresaSeleciona

        form.dtConfigGeral = dtConfigGeral
        form._pathApp = _pathApp
        form.permissaoUsuario = permissaoUsuario
        form.usuario = usuario
        form.DadosEmpresaLogada = Me.DadosEmpresaLogada
        form.LinhaConexao = LinhaConexao
        form.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        ' Shown modelessly, after which the wait indicator closes and the submenu routine runs, as
        ' in the other launchers.
        form.Show()
        Wait.BLL.Wait.Close()
        Me.controlaPanelsSubMenu(Nothing)
    End Sub

End Class
