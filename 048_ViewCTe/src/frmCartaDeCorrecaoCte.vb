' Lets the user build and send a correction letter for a CT-e, then open the authorized event file
' for printing. The user picks a group and a member from the ListaCCe.ElementosCCes catalogue,
' types the corrected text and adds it as a grid row. The combo handlers keep the chosen group and
' member tags in gPai and gFilho, and AdicionainfQNoGrid writes them into the row. TransmiteCCe
' turns the grid rows into infCorrecao items and passes them to GerarXML_CartadeCorrecaoCTe. It
' shows the returned status, then starts unidanfe.exe on the protocol XML. The caller must set the
' public fields, such as the key, _Cte, the configuration tables and the user, before the form is
' shown.
Imports Solar.Fiscal
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao
Imports CTe.Classes
Imports CTe.Classes.Servicos.Tipos
Imports System.Xml
Imports System.IO
Imports System.Reflection
Imports CTe.Classes.Informacoes
Imports CTe.Classes.Servicos
Imports CTe.Classes.Servicos.Evento
Imports CTe.Classes.Servicos.Enumeracao

Imports Solar.Fiscal.Uteis.UteisCTe
Imports Solar.Fiscal.Uteis.UteisCTeDaConfiguracao
Imports CTe.Classes.Informacoes.Identificacao.Enderecos

Public Class frmCartaDeCorrecaoCte
    Public sCaminProt As String
    Public sChave As String
    Public _Cte As Global.CTe.Classes.CTe
    ''' <summary>
    ''' Catalogue of correctable fields. Each entry has a description and a tag, and a Pai entry
    ''' with its own description and tag; the combos use these entries to turn descriptions into
    ''' tags.
    ''' </summary>
    Dim s = ListaCCe.ElementosCCes

    ''' <summary>
    ''' gPai and gFilho hold the tags of the selected group and member, and AdicionainfQNoGrid
    ''' copies them into new rows; dgPai and dgFilho mirror them.
    ''' </summary>
    Dim gPai As String = ""
    Dim gFilho As String = ""
    Dim dgPai As String = ""
    Dim dgFilho As String = ""

    ''' <summary>
    ''' These public fields are set by the opener before the form is shown, and TransmiteCCe copies
    ''' most of them into the XML generator.
    ''' </summary>
    Public dtConfigGeral As DataTable
    Public _pathApp As String
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Public LinhaConexao As String
    ''' <summary>
    ''' Folder that holds unidanfe.exe, which is launched after a successful transmission.
    ''' </summary>
    Public pastaUninfedaEmpresaSelecionada As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public permissaoUsuario As DataTable
    Public executavelUninfe As String
    Public uninfeJaAberto As Boolean

    ''' <summary>
    ''' A new instance is made on each transmission; after the call its cStat, xMotivo and
    ''' erroRetorno are read for the user messages.
    ''' </summary>
    Private _FiscalCCCte As GerarXML_CartadeCorrecaoCTe

#Region "Propriedades de Tela"
    Private frmModalGlobal As New Form
    Private drag As Boolean = False
    Private mousex As Integer
    Private mousey As Integer

    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = MousePosition.X - mousex
            Me.Top = MousePosition.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Keeps the offset from the form corner to the cursor. For example, form at Left 100 and
    ''' cursor at X 130 gives 30; moving the cursor to 200 puts the form at 170, so the grip point
    ''' stays under the cursor.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = MousePosition.X - Me.Left
        mousey = MousePosition.Y - Me.Top
    End Sub


    Private Sub NsLabel1_MouseUp(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = MousePosition.X - mousex
            Me.Top = MousePosition.Y - mousey
        End If
    End Sub

    Private Sub NsLabel1_MouseDown(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = MousePosition.X - Me.Left
        mousey = MousePosition.Y - Me.Top
    End Sub
    Private Sub SolarPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = MousePosition.X - mousex
            Me.Top = MousePosition.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = MousePosition.X - Me.Left
        mousey = MousePosition.Y - Me.Top
    End Sub

#End Region

#Region "ENUM"
    ''' <summary>
    ''' Passed through to XML_CartadeCorrecaoCTe to choose the sending path; the button click uses
    ''' the default, Zeus.
    ''' </summary>
    Enum UsarQuem
        Uninfe = 0
        Zeus = 1
    End Enum
#End Region

    ''' <summary>
    ''' Sends every grid correction in one event, with the sequence number from NumericUpDown1. On
    ''' success the button stays disabled, so the same form cannot send twice; any failure
    ''' re-enables it.
    ''' </summary>
    Sub TransmiteCCe(Optional UsarQuem As frmCartaDeCorrecaoCte.UsarQuem = frmCartaDeCorrecaoCte.UsarQuem.Zeus)
        btnGravar.Enabled = False

        Try
            If dgDocumentos.Rows.Count = 0 Then Throw New Exception("Não existem correções para prosseguir com sua solicitação.")

            Wait.BLL.Wait.Show("Aguarde!!!" & vbNewLine & _
                                    "Gerando arquivo XML para Validação...")
            ' Sets the layout version on the shared configuration singleton before the XML is
            ' built.
            ConfiguracaoServico.Instancia.VersaoLayout = versao.ve300


            '##### CAPTURANDO TODAS AS CORREÇÕES DIGITADAS PELO USUÁRIO #####
            Dim lst As New List(Of infCorrecao)
            Dim inf As New infCorrecao

            For i As Integer = 0 To dgDocumentos.RowCount - 1
                ' Collection stops at the first row without a group, so any rows after it are not
                ' sent.
                If dgDocumentos.Rows(i).Cells("grupoAlterado").Value Is Nothing Then Exit For

                inf = New infCorrecao
                inf.campoAlterado = dgDocumentos.Rows(i).Cells("campoAlterado").Value.ToString
                inf.grupoAlterado = dgDocumentos.Rows(i).Cells("grupoAlterado").Value.ToString
                inf.valorAlterado = dgDocumentos.Rows(i).Cells("valorAlterado").Value.ToString
                lst.Add(inf)
            Next

            _FiscalCCCte = New GerarXML_CartadeCorrecaoCTe(executavelUninfe)

            ' This field is shared, so it is assigned on the class and holds for every generator
            ' instance.
            GerarXML_CartadeCorrecaoCTe.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
            _FiscalCCCte.dtConfigGeral = dtConfigGeral
            _FiscalCCCte._pathApp = _pathApp
            _FiscalCCCte.executavelUninfe = executavelUninfe
            _FiscalCCCte.permissaoUsuario = permissaoUsuario
            _FiscalCCCte.usuario = usuario
            _FiscalCCCte.DadosEmpresaLogada = DadosEmpresaLogada
            _FiscalCCCte.LinhaConexao = LinhaConexao
            Dim bRetorno As Boolean
            bRetorno = _FiscalCCCte.XML_CartadeCorrecaoCTe(sChave, CInt(NumericUpDown1.Value), lst, UsarQuem, _Cte)
            ' A failed call ends up in the outer Catch, which shows the generator's own error text
            ' and re-enables the button.
            If bRetorno = False Then Throw New Exception(_FiscalCCCte.erroRetorno)

            Wait.BLL.Wait.Close()

            frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", _FiscalCCCte.cStat & "-" & _FiscalCCCte.xMotivo, 0, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

            'Ler o protocolo para ver se foi autorizado.
            Dim sData As String = ""
            ' The short date string is parsed back by Month and Year. For example, month 3 gives
            ' "03", followed by the four-digit year, which names the monthly Autorizados
            ' subfolder.
            sData = FormatDateTime(Date.Now, DateFormat.ShortDate)

            'mês + ano ex: 012018
            sData = ExtencaoSolar.ZeroFill(DateAndTime.Month(sData).ToString, 2) & ExtencaoSolar.ZeroFill(DateAndTime.Year(sData).ToString, 4)

            ' Requires at least one row in dt_uninfeEmpresaSelecionada. The file name is the key
            ' followed by a fixed event suffix inside the current month's folder, so an event
            ' authorized in another month is looked up in the wrong folder.
            Dim sPathXMLprotocolo As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnviado").ToString & "\Autorizados\" & sData & "\" & sChave & "_110110_01-procEventoCTe.xml"
            Dim sMotivoUnidanfe As String = ""
            Dim iValor As Integer = 0

            Dim OEmail As New EmailUnidanfe.BLL.emailExt
            OEmail.DadosEmpresaLogada = DadosEmpresaLogada
            ' Creates the auxiliary file in the temp folder; the au argument below is built from
            ' the same temp path and key.
            OEmail.CriarArquivoAuxiliar(Path.GetTempPath, sChave.Trim, "aux.XML", 1, "RETRATO", "")
            OEmail.executavelUninfe = executavelUninfe

            Try
                btnGravar.Enabled = False

                Dim sCmdG As String = ""

                sCmdG = pastaUninfedaEmpresaSelecionada & "\unidanfe.exe a=" & sPathXMLprotocolo & " p=1 au=" & Path.GetTempPath.ToString & sChave.Trim & "_aux.XML"
                ' Shell is called with Wait False, so it returns at once and problems in unidanfe
                ' itself are not seen here.
                Shell(sCmdG, AppWinStyle.NormalFocus, False, -1)

            Catch ex As Exception
                frmModalGlobal = New MetroMessageBox("Erro Inesperado !!!.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                btnGravar.Enabled = True
            Finally
                OEmail = Nothing
                GC.Collect()
                ' Clears the protocol path after the print attempt, whether or not it succeeded.
                sCaminProt = ""
            End Try

        Catch ex As Exception
            btnGravar.Enabled = True
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Ocorreu um erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Closing the wait box again here covers the success path, where it was already
            ' closed, and the error path alike.
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Shows the empty-grid hint only while the grid has no rows.
    ''' </summary>
    Private Sub VerificaDadosDataGrid_InfQ()
        If dgDocumentos.RowCount = 0 Then
            lblMensagem.Visible = True
        Else
            lblMensagem.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Both checks run before the Try, so their exceptions go to the caller instead of the message
    ''' box below.
    ''' </summary>
    Sub AdicionainfQNoGrid()
        If cboMembro.Text.Trim = "" OrElse cboGrupo.Text.Trim = "" Then Throw New Exception("Você precisa OBRIGATÓRIAMENTE informar um Grupo e um Membro do Grupo.")
        If txtProdutoP.Text.Trim = "" Then Throw New Exception("Você precisa OBRIGATÓRIAMENTE informar uma Correção descritiva para prosseguir..")
        Try
            ' Rows.Add returns the index of the new row, which is used to fill its cells.
            Dim len As Integer = dgDocumentos.Rows.Add()
            dgDocumentos.Rows(len).Cells("RemoveCarga").Value = My.Resources.lixeira16Preto
            dgDocumentos.Rows(len).Cells("grupoAlterado").Value = gPai.Trim
            dgDocumentos.Rows(len).Cells("campoAlterado").Value = gFilho.Trim
            dgDocumentos.Rows(len).Cells("valorAlterado").Value = txtProdutoP.Text.Trim
            dgDocumentos.Rows(len).Cells("_dgPai").Value = dgPai.Trim
            dgDocumentos.Rows(len).Cells("_dGFilho").Value = gFilho.Trim

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Only the member selection is cleared, so the same group can take another member
            ' without being chosen again.
            gFilho = ""
            dgFilho = ""
            VerificaDadosDataGrid_InfQ()
        End Try
    End Sub
    ''' <summary>
    ''' Only styles the grid; AutoGenerateColumns False keeps the columns made in the designer.
    ''' </summary>
    Private Sub PFormataGridView_InfQ()
        With dgDocumentos
            .AutoGenerateColumns = False
            'Cabeçalho Padrão da Grid
            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 10.0!, FontStyle.Bold)
            End With
            .GridColor = Color.Blue
            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10.0!, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black
            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
            .GridColor = Color.Silver
            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 10.0!, FontStyle.Bold)
            End With
        End With
    End Sub

    Private Sub dgDocumentos_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgDocumentos.CellMouseLeave
        ' Column 0 holds the trash icon. Leaving it restores the black icon, and entering it
        ' (below) shows the red one.
        If (e.RowIndex >= 0 AndAlso Me.dgDocumentos.Rows(e.RowIndex).IsNewRow = False) AndAlso e.ColumnIndex >= 0 Then
            If e.ColumnIndex = 0 Then
                Me.dgDocumentos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Preto
            End If
        End If
    End Sub

    Private Sub dgDocumentos_CellMouseEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgDocumentos.CellMouseEnter
        If (e.RowIndex >= 0 AndAlso Me.dgDocumentos.Rows(e.RowIndex).IsNewRow = False) AndAlso e.ColumnIndex >= 0 Then
            If e.ColumnIndex = 0 Then
                Me.dgDocumentos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Vermeho
            End If
        End If
    End Sub

    Private Sub dgDocumentos_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgDocumentos.CellClick
        ' Clicking column 0 asks for confirmation; every dialog result except No deletes the
        ' current row. Clicking any other column copies the row's stored values back into the
        ' editors, and the row stays, so adding again makes a second row.
        If (e.RowIndex >= 0 AndAlso Me.dgDocumentos.Rows(e.RowIndex).IsNewRow = False) AndAlso e.ColumnIndex >= 0 Then
            If e.ColumnIndex = 0 Then
                If dgDocumentos.CurrentRow.IsNewRow = False Then
                    frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Registro ?", 5, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    Select Case frmModalGlobal.DialogResult
                        Case Windows.Forms.DialogResult.No
                            MyBase.Select()
                            Exit Sub
                        Case Else
                    End Select
                    Me.dgDocumentos.Rows.RemoveAt(Me.dgDocumentos.CurrentRow.Index)
                    Me.dgDocumentos.Refresh()
                    cboMembro.Focus()
                    VerificaDadosDataGrid_InfQ()
                End If
            Else
                ' Setting the combo Text can raise its SelectedIndexChanged handler, which resets
                ' the tag fields; the dgPai and dgFilho assignments after each Text line run after
                ' that.
                cboGrupo.Text = dgDocumentos.Rows(e.RowIndex).Cells("_dgPai").Value.ToString
                dgPai = dgDocumentos.Rows(e.RowIndex).Cells("_dgPai").Value.ToString

                cboMembro.Text = dgDocumentos.Rows(e.RowIndex).Cells("_dgFilho").Value.ToString
                dgFilho = dgDocumentos.Rows(e.RowIndex).Cells("_dgFilho").Value.ToString

                txtProdutoP.Text = dgDocumentos.Rows(e.RowIndex).Cells("valorAlterado").Value.ToString.Trim

            End If
        End If
    End Sub
    ''' <summary>
    ''' One-shot timer started at the end of Load, so the focus moves to the group combo only once
    ''' the form is up.
    ''' </summary>
    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        cboGrupo.Focus()
    End Sub

    Public Sub fade_in()
        Dim i As Double

        ' With a step of 0.5 the opacity takes 0.0, 0.5 and 1.0; the next value, 1.5, is past 1.1,
        ' so the form ends fully opaque.
        For i = 0.0 To 1.1 Step 0.5
            Me.Opacity = i
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
        Next
    End Sub

    ''' <summary>
    ''' A new group clears the member list and all four tag fields. It then fills the members with
    ''' the descriptions of the catalogue entries whose parent tag matches the chosen group's tag,
    ''' and skips duplicates.
    ''' </summary>
    Private Sub cboGrupo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboGrupo.SelectedIndexChanged
        cboMembro.Items.Clear()
        gPai = ""
        gFilho = ""
        dgPai = ""
        dgFilho = ""

        Dim Pai As String = cboGrupo.Text.Trim
        If Pai.Trim = "" Then Exit Sub
        Dim sValPai As String = ""

        ' The inner loop runs on every outer pass, so members are added once sValPai has been set
        ' from the matching parent description.
        For Each item In s
            If Pai.Trim = item.pai.descricao.trim Then
                sValPai = item.pai.tag.trim
                gPai = sValPai
                dgPai = sValPai
            End If
            For Each item1 In s
                Dim sTag As String = item1.pai.tag.trim
                If sValPai = sTag Then
                    If cboMembro.Items.Contains(item1.descricao.trim) = False Then
                        cboMembro.Items.Add(item1.Descricao.trim)
                    End If
                End If
            Next
        Next
    End Sub

    Private Sub cboMembro_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMembro.SelectedIndexChanged
        ' With no group tag the selection is ignored and the tags stay empty, so adding a row has
        ' no group.
        If gPai.Trim = "" Then
            gPai = ""
            gFilho = ""
            dgPai = ""
            dgFilho = ""
        Else

            Dim Filho As String = cboMembro.Text.Trim
            If Filho.Trim = "" Then Exit Sub
            Dim sValFilho As String = ""

            ' The search covers the whole catalogue, not only the chosen group; if two entries
            ' share a description, the later entry's tag is kept.
            For Each item In s
                If Filho.Trim = item.descricao.trim Then
                    sValFilho = item.tag.trim
                    gFilho = sValFilho
                    dgFilho = sValFilho
                End If
            Next
        End If
    End Sub

    Private Sub btnGravar_Click(sender As Object, e As EventArgs) Handles btnGravar.Click
        TransmiteCCe()
    End Sub

    Private Sub SolarUIButtonRodape2_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape2.Click
        AdicionainfQNoGrid()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The user label is filled outside the Try, while the version label falls back to the version
    ''' alone if reading the company data fails.
    ''' </summary>
    Private Sub frmCartaDeCorrecaoCte_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblUsuario.Text &= usuario.NUsuario.ToString()
        Try
            Dim ver As Version
            ver = My.Application.Info.Version
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            ver = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Try

        ' Fills the group combo with each distinct non-empty parent description from the
        ' catalogue.
        For Each item In s
            If item.Pai.Descricao.trim <> "" Then
                If cboGrupo.Items.Contains(item.Pai.Descricao.trim) = False Then
                    cboGrupo.Items.Add(item.Pai.Descricao.trim)
                End If
            End If
        Next

        PFormataGridView_InfQ()
        VerificaDadosDataGrid_InfQ()
        txtCaminProt.Text = sCaminProt
        fade_in()
        tm1.Enabled = True
    End Sub

End Class
