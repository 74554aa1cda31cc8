' Implements this part of the price calculation form: dragging the borderless window, filling the
' group, subgroup and section autocomplete boxes, choosing a product through the search dialog,
' positioning and fading the window, and reading the user's permissions for the "ENTRADAS" module.
' Each Carregar method empties its table, binds, fetches rows through
' ObterRelacaoGrupoSubGrupoSecaoBo and binds again. Its Bind method turns those rows into "code -
' name" strings. The three drag handler sets share the drag flag and the mousex/mousey offsets.
' Errors are shown through the shared frmModalGlobal message box, and each loader closes the Wait
' window in its Finally block.
Imports System.Threading
Imports Solar
Imports Solar.Core
Imports System.Drawing.Printing
Imports System.Drawing

Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports ns.Controles

Imports Compras.BLL
Imports Cadastro.BLL
Imports ImportarNFe.BLL
Imports Key.BLL
Imports Loguin.Entidades
Imports Key.Entidades
Imports VIew.Cadastros

Partial Public Class frmCalcularPreco
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Variaveis Globais do form"
    ''' <summary>
    ''' Holds whichever error or failure message box a method here last displayed; each use replaces
    ''' it with a new MetroMessageBox.
    ''' </summary>
    Dim frmModalGlobal As New Form
    Dim qRowSelecionada As Integer = 99999
    Dim filtro As String = String.Empty
    Dim clientePUTO As Boolean = False
    Dim manter As Boolean = False
    Dim parar As Boolean = False
    Dim jaPergunteiisso As Boolean = False


    ''' <summary>
    ''' dtProduto is replaced by ChamaFormPesquisaProduto only when a product is actually chosen in
    ''' the search dialog.
    ''' </summary>
    Dim dtPessoa As New DataTable, dtProduto As New DataTable, dtEntradas As New DataTable
    ''' <summary>
    ''' dtGrupos, dtSubGrupos and dtSecao are each rebuilt by the matching Carregar method and read
    ''' only by the matching Bind method.
    ''' </summary>
    Dim dtGrupos As New DataTable
    Dim dtSubGrupos As New DataTable
    Dim dtSecao As New DataTable

    Dim dtProdutoOperacao As New DataTable
    Dim dtProdutosDGV As New DataTable

    Dim dgvProdutosTMP As New DataGridView
    Dim sAlicPISN As Double = 0
    Dim sAlicCOFINSN As Double = 0
    Dim dblagSTPadaro As Double = 0
    Dim dblASimples As Double = 0
    Dim dblAComis As Double = 0
    Dim dblOutro As Double = 0
    Dim dblICMSUF As Double = 0
    Dim dblMAV As Double = 0
    Dim dblMAP As Double = 0
    Dim dblMPromo As Double = 0
    Dim dblMin As Double = 0
    Dim bc5295DE As Double = 0, bc5295FE As Double = 0 'valor de BC antes de reduzir
    Dim bytOptanteSimplesNacional As Boolean = False

#End Region

#Region "movimentar form sem barra de Titulo"

    ''' <summary>
    ''' drag is True from a mouse-down until a mouse-up on any of the three title surfaces; while it
    ''' is set, mouse moves reposition the form.
    ''' </summary>
    Private drag As Boolean = False
    Private RETORNOAT As Boolean = False
    Private mesmoValor As Boolean = False

    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub
    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub
    ''' <summary>
    ''' Stores the cursor's offset from the form's top-left corner so the grab point stays under the
    ''' cursor; e.g. Left 100 and cursor X 150 give mousex 50, and moving the cursor to X 300 sets
    ''' Left to 250.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Same drag handling repeated for the title label, so a press that lands on the text still
    ''' moves the window.
    ''' </summary>
    Private Sub NsLabel1_MouseUp(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub
    Private Sub NsLabel1_MouseMove(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub NsLabel1_MouseDown(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Despite the SolarPanel1 names, these handlers are wired to SolarBarraMenu.
    ''' </summary>
    Private Sub SolarPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub
    Private Sub SolarPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub SolarPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub
#End Region

#Region "funçao Agua para combos grupos subgrupos e sessões"

    ''' <summary>
    ''' With zero rows nothing is built and only the Finally block runs, so the first call from
    ''' CarregarRelacaoGrupos just closes any open Wait window.
    ''' </summary>
    Public Sub BindComboGrupos()

        Try
            If dtGrupos.Rows.Count > 0 Then
                Wait.BLL.Wait.Close()
                Wait.BLL.Wait.Show("Aguarde!!!" & vbCrLf & "Carregando Relação de Grupos na memória.")
                Dim ArrayCategories As New List(Of String)

                ' The list is handed to the control before it is filled and again after the loop,
                ' so the control ends with the complete list.
                txtGrupo.AutoCompleteList = ArrayCategories
                For Each r As DataRow In dtGrupos.Rows
                    ' DoEvents keeps the window painting during long lists, but it also lets other
                    ' UI events run mid-loop.
                    Application.DoEvents()
                    ' Right("00000" & code, 5) pads the code to five digits: 42 becomes "00042 -
                    ' Name"; a six-digit code keeps only its last five digits.
                    ArrayCategories.Add(Microsoft.VisualBasic.Right("00000" & r("CGru").ToString, 5) + " - " + r("NGru").ToString)
                Next
                txtGrupo.AutoCompleteList = ArrayCategories
            End If
        Catch ex As Exception
            Wait.BLL.Wait.Close()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    Public Sub CarregarRelacaoGrupos()
        Dim G As New GRUSUBSEC
        Try
            ' The table is reset to an empty one first, so if the fetch throws, it stays empty and
            ' no stale rows remain.
            dtGrupos = Nothing
            dtGrupos = New DataTable

            BindComboGrupos()

            _ObterRelacaoGrupoSubGrupoSecao = New ObterRelacaoGrupoSubGrupoSecaoBo
            G.nOme = ""
            _ObterRelacaoGrupoSubGrupoSecao._GRUSUBSEC = G
            ' Fetches the rows of Tipo.Grupos with an empty nOme on the criteria object, then
            ' rebinds so the autocomplete reflects the new rows.
            dtGrupos = _ObterRelacaoGrupoSubGrupoSecao.ObterRelacaoGrupoSubGrupoSecao(ObterRelacaoGrupoSubGrupoSecaoBo.Tipo.Grupos)
            BindComboGrupos()
        Catch ex As Exception
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.MessageIcons.Erro)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
            ' The business object is released and a collection forced whether the load succeeded
            ' or failed.
            _ObterRelacaoGrupoSubGrupoSecao = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as BindComboGrupos using the CSub/NSub columns; the Wait text still says
    ''' "Grupos".
    ''' </summary>
    Public Sub BindComboSubGrupos()

        Try
            If dtSubGrupos.Rows.Count > 0 Then
                Wait.BLL.Wait.Close()
                Wait.BLL.Wait.Show("Aguarde!!!" & vbCrLf & "Carregando Relação de Grupos na memória.")
                Dim ArrayCategories As New List(Of String)

                txtSubGrupo.AutoCompleteList = ArrayCategories
                For Each r As DataRow In dtSubGrupos.Rows
                    Application.DoEvents()
                    ArrayCategories.Add(Microsoft.VisualBasic.Right("00000" & r("CSub").ToString, 5) + " - " + r("NSub").ToString)
                Next
                txtSubGrupo.AutoCompleteList = ArrayCategories
            End If
        Catch ex As Exception
            Wait.BLL.Wait.Close()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same sequence as CarregarRelacaoGrupos, requesting Tipo.SubGrupos.
    ''' </summary>
    Public Sub CarregarRelacaoSubGrupos()
        Dim G As New GRUSUBSEC
        Try
            dtSubGrupos = Nothing
            dtSubGrupos = New DataTable

            BindComboSubGrupos()

            _ObterRelacaoGrupoSubGrupoSecao = New ObterRelacaoGrupoSubGrupoSecaoBo
            G.nOme = ""
            _ObterRelacaoGrupoSubGrupoSecao._GRUSUBSEC = G
            dtSubGrupos = _ObterRelacaoGrupoSubGrupoSecao.ObterRelacaoGrupoSubGrupoSecao(ObterRelacaoGrupoSubGrupoSecaoBo.Tipo.SubGrupos)
            BindComboSubGrupos()
        Catch ex As Exception
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.MessageIcons.Erro)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
            _ObterRelacaoGrupoSubGrupoSecao = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as BindComboGrupos using the CSec/NSec columns.
    ''' </summary>
    Public Sub BindComboSecao()

        Try
            If dtSecao.Rows.Count > 0 Then
                Wait.BLL.Wait.Close()
                Wait.BLL.Wait.Show("Aguarde!!!" & vbCrLf & "Carregando Relação de Grupos na memória.")
                Dim ArrayCategories As New List(Of String)

                txtSecao.AutoCompleteList = ArrayCategories
                For Each r As DataRow In dtSecao.Rows
                    Application.DoEvents()
                    ArrayCategories.Add(Microsoft.VisualBasic.Right("00000" & r("CSec").ToString, 5) + " - " + r("NSec").ToString)
                Next
                txtSecao.AutoCompleteList = ArrayCategories
            End If
        Catch ex As Exception
            Wait.BLL.Wait.Close()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same sequence as CarregarRelacaoGrupos, requesting Tipo.Secao.
    ''' </summary>
    Public Sub CarregarRelacaoSecao()
        Dim G As New GRUSUBSEC
        Try
            dtSecao = Nothing
            dtSecao = New DataTable

            BindComboSecao()

            _ObterRelacaoGrupoSubGrupoSecao = New ObterRelacaoGrupoSubGrupoSecaoBo
            G.nOme = ""
            _ObterRelacaoGrupoSubGrupoSecao._GRUSUBSEC = G
            dtSecao = _ObterRelacaoGrupoSubGrupoSecao.ObterRelacaoGrupoSubGrupoSecao(ObterRelacaoGrupoSubGrupoSecaoBo.Tipo.Secao)
            BindComboSecao()
        Catch ex As Exception
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.MessageIcons.Erro)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
            _ObterRelacaoGrupoSubGrupoSecao = Nothing
            GC.Collect()
        End Try
    End Sub
#End Region


#Region "Botão Pesquisa Produto"

    ''' <summary>
    ''' Opens the product search modally with the current configuration, user, company and
    ''' connection, then loads the chosen product into dtProduto.
    ''' </summary>
    Public Sub ChamaFormPesquisaProduto()
        Dim oProduto As Cadastro.BLL.ObterRelacaoProdutos_2Bo
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormProduto = New frmConsultaProdutos
            oFormProduto.dtConfigGeral = dtConfigGeral
            oFormProduto.usuario = usuario
            oFormProduto.DadosEmpresaLogada = DadosEmpresaLogada
            oFormProduto.LinhaConexao = LinhaConexao
            ' The Wait window is closed before ShowDialog, because the dialog blocks until the
            ' user closes it.
            Wait.BLL.Wait.Close()
            oFormProduto.ShowDialog()
            ' Val yields 0 for an empty or non-numeric code, so cancelling the search leaves
            ' txtCProd and dtProduto unchanged.
            If Val(oFormProduto._CProd) > 0 Then
                ' Display text is ZeroFill of the code to width 5, two spaces, then the product
                ' name.
                txtCProd.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(oFormProduto._CProd.ToString, 5) & "  " + oFormProduto._NProd.ToString
                oProduto = New Cadastro.BLL.ObterRelacaoProdutos_2Bo
                ' Only the product code is passed meaningfully here; CInt(Val(...)) takes the
                ' leading numeric part of _CProd.
                dtProduto = oProduto.ObterRelacaoProdutos(LinhaConexao, "", CInt(Val(oFormProduto._CProd)), "", "", "", "", "M", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)

                oProduto = Nothing
                GC.Collect()
            End If

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.MessageIcons.Erro)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' The division gives a Double that is rounded when assigned to Top and Left; e.g. screen
    ''' height 1080 and form height 601 give 239.5, stored as 240.
    ''' </summary>
    Sub CentralizaForm()
        Me.Top = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
        Me.Left = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
    End Sub
    ''' <summary>
    ''' Opacity steps through 0, 0.5 and 1.0 with a 2 ms pause each; at 1.5 the loop stops, so the
    ''' fade lasts only a few milliseconds.
    ''' </summary>
    Sub fade_in()
        Dim f As Double = 0
        Do
            Me.Opacity = f
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
            f = f + 0.5
        Loop Until f > 1.1
    End Sub

    ''' <summary>
    ''' Sizes the form to the working area (screen minus taskbar) of the screen holding the form's
    ''' location, then moves it to (0,0).
    ''' </summary>
    Private Sub Maximizar()
        Dim Tela = Screen.FromPoint(Me.Location)
        Me.Size = Tela.WorkingArea.Size
        Me.Location = Point.Empty
    End Sub

    ''' <summary>
    ''' Returns the permission table for module "ENTRADAS", or Nothing when the query fails. The
    ''' specific permission exception shows a failure message; any other error shows its own text.
    ''' </summary>
    Function ChecarPermissaoUsuarioModulo() As DataTable
        ' Cleared first, so a failed query cannot return a result left from an earlier call.
        permissaoUsuario = Nothing
        Try
            Try
                _ObterPermissaoUsuario = New Key.BLL.ObterPermissaoUsuarioAoModuloBo
                permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "ENTRADAS", 0)
            Catch ex As Key.BLL.ObterPermissaoUsuarioAoModuloExceptions
                frmModalGlobal = New MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar As permissões Do usuário para o módulo selecionado.", MetroMessageBox.MessageIcons.Falha)
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.MessageIcons.Erro)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try
        Return permissaoUsuario
    End Function

End Class
