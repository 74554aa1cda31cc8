<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmBoleto1
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.GridBoleto = New System.Windows.Forms.DataGridView()
        Me.GridRetorno = New System.Windows.Forms.DataGridView()
        Me.Pessoa_s = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CpfCNPJ_s = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nome_s = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.seunumero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumeroDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.carteira = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Vencimento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NossoNUmero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorDespesaCobranca = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OcorrenciaOriginal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MotivoRejeicaoComando = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescricaoMotivoRejeicaoComando = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorIOF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorAbatimento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorDesconto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorMoraJuros = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorOutrosCreditos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorRecebido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorOutrasDespesas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataOcorrencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataCredito = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.logo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoMora = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.numero_banco = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.digito_banco = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nome_cedente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Codigo_Cedente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoTransmissao_Cedente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Agencia_Cedente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AgenciaDigito_Cedente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Conta_Cedente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContaDigito_Cedente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Modalidade_Cedente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Convenio_Cedente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ResponEmissao_Cedente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CNPJCPF_Cedente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoInscricao_Cedente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Logradouro_Cedente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Logradouro_Sacado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumeroRes_Cedente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Complemento_Cedente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bairro_Cedente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cidade_Cedente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UF_Cedente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CEP_Cedente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Telefone_Cedente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Mensagem_Titulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NossoNum_Titulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodCedente_Titulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodBarras_Titulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LinhaDigitavel_Tutulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoDoc_Titulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Vencimento_Titulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataDocumento_Titulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumeroDocumento_Titulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalParcelas_Titulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Parcela_Titulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EspecieMod_Titulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EspecieDoc_Titulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Aceite_Titulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataProcessamento_Titulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NossoNumero_Titulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Carteira_Titulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorDocumento_Titulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LocalPagamento_Titulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorMoraJuros_Titulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorDesconto_Titulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorAbatimento_Titulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataMoraJuros_Titulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataDesconto_Titulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataProtesto_Titulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataAbatimento_Titulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PercentualMulta_Titulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MensagensPadroes_Titulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OcorrenciaOriginal_Titulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Instrucao1_Titulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Instrucao2_Titulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TextoLivre_Titulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nome_Sacado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CEP_Sacado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CNPJCPF_Sacado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Numero_Sacado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Complemento_Sacado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bairro_Sacado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cidade_Sacado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UF_Sacado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Email_Sacado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fone_Sacado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CaracTitulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Pessoa_Sacado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dv_NossoNUmero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.numeroSequencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.origem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.postocob = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.GridBoleto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridRetorno, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridBoleto
        '
        Me.GridBoleto.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridBoleto.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.logo, Me.CodigoMora, Me.numero_banco, Me.digito_banco, Me.Nome_cedente, Me.Codigo_Cedente, Me.CodigoTransmissao_Cedente, Me.Agencia_Cedente, Me.AgenciaDigito_Cedente, Me.Conta_Cedente, Me.ContaDigito_Cedente, Me.Modalidade_Cedente, Me.Convenio_Cedente, Me.ResponEmissao_Cedente, Me.CNPJCPF_Cedente, Me.TipoInscricao_Cedente, Me.Logradouro_Cedente, Me.Logradouro_Sacado, Me.NumeroRes_Cedente, Me.Complemento_Cedente, Me.Bairro_Cedente, Me.Cidade_Cedente, Me.UF_Cedente, Me.CEP_Cedente, Me.Telefone_Cedente, Me.Mensagem_Titulo, Me.NossoNum_Titulo, Me.CodCedente_Titulo, Me.CodBarras_Titulo, Me.LinhaDigitavel_Tutulo, Me.TipoDoc_Titulo, Me.Vencimento_Titulo, Me.DataDocumento_Titulo, Me.NumeroDocumento_Titulo, Me.TotalParcelas_Titulo, Me.Parcela_Titulo, Me.EspecieMod_Titulo, Me.EspecieDoc_Titulo, Me.Aceite_Titulo, Me.DataProcessamento_Titulo, Me.NossoNumero_Titulo, Me.Carteira_Titulo, Me.ValorDocumento_Titulo, Me.LocalPagamento_Titulo, Me.ValorMoraJuros_Titulo, Me.ValorDesconto_Titulo, Me.ValorAbatimento_Titulo, Me.DataMoraJuros_Titulo, Me.DataDesconto_Titulo, Me.DataProtesto_Titulo, Me.DataAbatimento_Titulo, Me.PercentualMulta_Titulo, Me.MensagensPadroes_Titulo, Me.OcorrenciaOriginal_Titulo, Me.Instrucao1_Titulo, Me.Instrucao2_Titulo, Me.TextoLivre_Titulo, Me.Nome_Sacado, Me.CEP_Sacado, Me.CNPJCPF_Sacado, Me.Numero_Sacado, Me.Complemento_Sacado, Me.Bairro_Sacado, Me.Cidade_Sacado, Me.UF_Sacado, Me.Email_Sacado, Me.Fone_Sacado, Me.CaracTitulo, Me.Pessoa_Sacado, Me.dv_NossoNUmero, Me.numeroSequencia, Me.origem, Me.postocob})
        Me.GridBoleto.Location = New System.Drawing.Point(0, 0)
        Me.GridBoleto.Name = "GridBoleto"
        Me.GridBoleto.Size = New System.Drawing.Size(1187, 291)
        Me.GridBoleto.TabIndex = 0
        '
        'GridRetorno
        '
        Me.GridRetorno.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridRetorno.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Pessoa_s, Me.CpfCNPJ_s, Me.nome_s, Me.seunumero, Me.NumeroDocumento, Me.carteira, Me.Vencimento, Me.ValorDocumento, Me.NossoNUmero, Me.ValorDespesaCobranca, Me.OcorrenciaOriginal, Me.MotivoRejeicaoComando, Me.DescricaoMotivoRejeicaoComando, Me.ValorIOF, Me.ValorAbatimento, Me.ValorDesconto, Me.ValorMoraJuros, Me.ValorOutrosCreditos, Me.ValorRecebido, Me.ValorOutrasDespesas, Me.DataOcorrencia, Me.DataCredito})
        Me.GridRetorno.Location = New System.Drawing.Point(0, 297)
        Me.GridRetorno.Name = "GridRetorno"
        Me.GridRetorno.Size = New System.Drawing.Size(1187, 296)
        Me.GridRetorno.TabIndex = 1
        '
        'Pessoa_s
        '
        Me.Pessoa_s.HeaderText = "Pessoa_s"
        Me.Pessoa_s.Name = "Pessoa_s"
        '
        'CpfCNPJ_s
        '
        Me.CpfCNPJ_s.HeaderText = "CpfCNPJ_s"
        Me.CpfCNPJ_s.Name = "CpfCNPJ_s"
        '
        'nome_s
        '
        Me.nome_s.HeaderText = "nome_s"
        Me.nome_s.Name = "nome_s"
        '
        'seunumero
        '
        Me.seunumero.HeaderText = "seunumero"
        Me.seunumero.Name = "seunumero"
        '
        'NumeroDocumento
        '
        Me.NumeroDocumento.HeaderText = "NumeroDocumento"
        Me.NumeroDocumento.Name = "NumeroDocumento"
        '
        'carteira
        '
        Me.carteira.HeaderText = "carteira"
        Me.carteira.Name = "carteira"
        '
        'Vencimento
        '
        Me.Vencimento.HeaderText = "Vencimento"
        Me.Vencimento.Name = "Vencimento"
        '
        'ValorDocumento
        '
        Me.ValorDocumento.HeaderText = "ValorDocumento"
        Me.ValorDocumento.Name = "ValorDocumento"
        '
        'NossoNUmero
        '
        Me.NossoNUmero.HeaderText = "NossoNUmero"
        Me.NossoNUmero.Name = "NossoNUmero"
        '
        'ValorDespesaCobranca
        '
        Me.ValorDespesaCobranca.HeaderText = "ValorDespesaCobranca"
        Me.ValorDespesaCobranca.Name = "ValorDespesaCobranca"
        '
        'OcorrenciaOriginal
        '
        Me.OcorrenciaOriginal.HeaderText = "OcorrenciaOriginal"
        Me.OcorrenciaOriginal.Name = "OcorrenciaOriginal"
        '
        'MotivoRejeicaoComando
        '
        Me.MotivoRejeicaoComando.HeaderText = "MotivoRejeicaoComando"
        Me.MotivoRejeicaoComando.Name = "MotivoRejeicaoComando"
        '
        'DescricaoMotivoRejeicaoComando
        '
        Me.DescricaoMotivoRejeicaoComando.HeaderText = "DescricaoMotivoRejeicaoComando"
        Me.DescricaoMotivoRejeicaoComando.Name = "DescricaoMotivoRejeicaoComando"
        '
        'ValorIOF
        '
        Me.ValorIOF.HeaderText = "ValorIOF"
        Me.ValorIOF.Name = "ValorIOF"
        '
        'ValorAbatimento
        '
        Me.ValorAbatimento.HeaderText = "ValorAbatimento"
        Me.ValorAbatimento.Name = "ValorAbatimento"
        '
        'ValorDesconto
        '
        Me.ValorDesconto.HeaderText = "ValorDesconto"
        Me.ValorDesconto.Name = "ValorDesconto"
        '
        'ValorMoraJuros
        '
        Me.ValorMoraJuros.HeaderText = "ValorMoraJuros"
        Me.ValorMoraJuros.Name = "ValorMoraJuros"
        '
        'ValorOutrosCreditos
        '
        Me.ValorOutrosCreditos.HeaderText = "ValorOutrosCreditos"
        Me.ValorOutrosCreditos.Name = "ValorOutrosCreditos"
        '
        'ValorRecebido
        '
        Me.ValorRecebido.HeaderText = "ValorRecebido"
        Me.ValorRecebido.Name = "ValorRecebido"
        '
        'ValorOutrasDespesas
        '
        Me.ValorOutrasDespesas.HeaderText = "ValorOutrasDespesas"
        Me.ValorOutrasDespesas.Name = "ValorOutrasDespesas"
        '
        'DataOcorrencia
        '
        Me.DataOcorrencia.HeaderText = "DataOcorrencia"
        Me.DataOcorrencia.Name = "DataOcorrencia"
        '
        'DataCredito
        '
        Me.DataCredito.HeaderText = "DataCredito"
        Me.DataCredito.Name = "DataCredito"
        '
        'logo
        '
        Me.logo.HeaderText = "logo"
        Me.logo.Name = "logo"
        '
        'CodigoMora
        '
        Me.CodigoMora.HeaderText = "CodigoMora"
        Me.CodigoMora.Name = "CodigoMora"
        '
        'numero_banco
        '
        Me.numero_banco.HeaderText = "numero_banco"
        Me.numero_banco.Name = "numero_banco"
        '
        'digito_banco
        '
        Me.digito_banco.HeaderText = "digito_banco"
        Me.digito_banco.Name = "digito_banco"
        '
        'Nome_cedente
        '
        Me.Nome_cedente.HeaderText = "Nome_cedente"
        Me.Nome_cedente.Name = "Nome_cedente"
        '
        'Codigo_Cedente
        '
        Me.Codigo_Cedente.HeaderText = "Codigo_Cedente"
        Me.Codigo_Cedente.Name = "Codigo_Cedente"
        '
        'CodigoTransmissao_Cedente
        '
        Me.CodigoTransmissao_Cedente.HeaderText = "CodigoTransmissao_Cedente"
        Me.CodigoTransmissao_Cedente.Name = "CodigoTransmissao_Cedente"
        '
        'Agencia_Cedente
        '
        Me.Agencia_Cedente.HeaderText = "Agencia_Cedente"
        Me.Agencia_Cedente.Name = "Agencia_Cedente"
        '
        'AgenciaDigito_Cedente
        '
        Me.AgenciaDigito_Cedente.HeaderText = "AgenciaDigito_Cedente"
        Me.AgenciaDigito_Cedente.Name = "AgenciaDigito_Cedente"
        '
        'Conta_Cedente
        '
        Me.Conta_Cedente.HeaderText = "Conta_Cedente"
        Me.Conta_Cedente.Name = "Conta_Cedente"
        '
        'ContaDigito_Cedente
        '
        Me.ContaDigito_Cedente.HeaderText = "ContaDigito_Cedente"
        Me.ContaDigito_Cedente.Name = "ContaDigito_Cedente"
        '
        'Modalidade_Cedente
        '
        Me.Modalidade_Cedente.HeaderText = "Modalidade_Cedente"
        Me.Modalidade_Cedente.Name = "Modalidade_Cedente"
        '
        'Convenio_Cedente
        '
        Me.Convenio_Cedente.HeaderText = "Convenio_Cedente"
        Me.Convenio_Cedente.Name = "Convenio_Cedente"
        '
        'ResponEmissao_Cedente
        '
        Me.ResponEmissao_Cedente.HeaderText = "ResponEmissao_Cedente"
        Me.ResponEmissao_Cedente.Name = "ResponEmissao_Cedente"
        '
        'CNPJCPF_Cedente
        '
        Me.CNPJCPF_Cedente.HeaderText = "CNPJCPF_Cedente"
        Me.CNPJCPF_Cedente.Name = "CNPJCPF_Cedente"
        '
        'TipoInscricao_Cedente
        '
        Me.TipoInscricao_Cedente.HeaderText = "TipoInscricao_Cedente"
        Me.TipoInscricao_Cedente.Name = "TipoInscricao_Cedente"
        '
        'Logradouro_Cedente
        '
        Me.Logradouro_Cedente.HeaderText = "Logradouro_Cedente"
        Me.Logradouro_Cedente.Name = "Logradouro_Cedente"
        '
        'Logradouro_Sacado
        '
        Me.Logradouro_Sacado.HeaderText = "Logradouro_Sacado"
        Me.Logradouro_Sacado.Name = "Logradouro_Sacado"
        '
        'NumeroRes_Cedente
        '
        Me.NumeroRes_Cedente.HeaderText = "NumeroRes_Cedente"
        Me.NumeroRes_Cedente.Name = "NumeroRes_Cedente"
        '
        'Complemento_Cedente
        '
        Me.Complemento_Cedente.HeaderText = "Complemento_Cedente"
        Me.Complemento_Cedente.Name = "Complemento_Cedente"
        '
        'Bairro_Cedente
        '
        Me.Bairro_Cedente.HeaderText = "Bairro_Cedente"
        Me.Bairro_Cedente.Name = "Bairro_Cedente"
        '
        'Cidade_Cedente
        '
        Me.Cidade_Cedente.HeaderText = "Cidade_Cedente"
        Me.Cidade_Cedente.Name = "Cidade_Cedente"
        '
        'UF_Cedente
        '
        Me.UF_Cedente.HeaderText = "UF_Cedente"
        Me.UF_Cedente.Name = "UF_Cedente"
        '
        'CEP_Cedente
        '
        Me.CEP_Cedente.HeaderText = "CEP_Cedente"
        Me.CEP_Cedente.Name = "CEP_Cedente"
        '
        'Telefone_Cedente
        '
        Me.Telefone_Cedente.HeaderText = "Telefone_Cedente"
        Me.Telefone_Cedente.Name = "Telefone_Cedente"
        '
        'Mensagem_Titulo
        '
        Me.Mensagem_Titulo.HeaderText = "Mensagem_Titulo"
        Me.Mensagem_Titulo.Name = "Mensagem_Titulo"
        '
        'NossoNum_Titulo
        '
        Me.NossoNum_Titulo.HeaderText = "NossoNum_Titulo"
        Me.NossoNum_Titulo.Name = "NossoNum_Titulo"
        '
        'CodCedente_Titulo
        '
        Me.CodCedente_Titulo.HeaderText = "CodCedente_Titulo"
        Me.CodCedente_Titulo.Name = "CodCedente_Titulo"
        '
        'CodBarras_Titulo
        '
        Me.CodBarras_Titulo.HeaderText = "CodBarras_Titulo"
        Me.CodBarras_Titulo.Name = "CodBarras_Titulo"
        '
        'LinhaDigitavel_Tutulo
        '
        Me.LinhaDigitavel_Tutulo.HeaderText = "LinhaDigitavel_Tutulo"
        Me.LinhaDigitavel_Tutulo.Name = "LinhaDigitavel_Tutulo"
        '
        'TipoDoc_Titulo
        '
        Me.TipoDoc_Titulo.HeaderText = "TipoDoc_Titulo"
        Me.TipoDoc_Titulo.Name = "TipoDoc_Titulo"
        '
        'Vencimento_Titulo
        '
        Me.Vencimento_Titulo.HeaderText = "Vencimento_Titulo"
        Me.Vencimento_Titulo.Name = "Vencimento_Titulo"
        '
        'DataDocumento_Titulo
        '
        Me.DataDocumento_Titulo.HeaderText = "DataDocumento_Titulo"
        Me.DataDocumento_Titulo.Name = "DataDocumento_Titulo"
        '
        'NumeroDocumento_Titulo
        '
        Me.NumeroDocumento_Titulo.HeaderText = "NumeroDocumento_Titulo"
        Me.NumeroDocumento_Titulo.Name = "NumeroDocumento_Titulo"
        '
        'TotalParcelas_Titulo
        '
        Me.TotalParcelas_Titulo.HeaderText = "TotalParcelas_Titulo"
        Me.TotalParcelas_Titulo.Name = "TotalParcelas_Titulo"
        '
        'Parcela_Titulo
        '
        Me.Parcela_Titulo.HeaderText = "Parcela_Titulo"
        Me.Parcela_Titulo.Name = "Parcela_Titulo"
        '
        'EspecieMod_Titulo
        '
        Me.EspecieMod_Titulo.HeaderText = "EspecieMod_Titulo"
        Me.EspecieMod_Titulo.Name = "EspecieMod_Titulo"
        '
        'EspecieDoc_Titulo
        '
        Me.EspecieDoc_Titulo.HeaderText = "EspecieDoc_Titulo"
        Me.EspecieDoc_Titulo.Name = "EspecieDoc_Titulo"
        '
        'Aceite_Titulo
        '
        Me.Aceite_Titulo.HeaderText = "Aceite_Titulo"
        Me.Aceite_Titulo.Name = "Aceite_Titulo"
        '
        'DataProcessamento_Titulo
        '
        Me.DataProcessamento_Titulo.HeaderText = "DataProcessamento_Titulo"
        Me.DataProcessamento_Titulo.Name = "DataProcessamento_Titulo"
        '
        'NossoNumero_Titulo
        '
        Me.NossoNumero_Titulo.HeaderText = "NossoNumero_Titulo"
        Me.NossoNumero_Titulo.Name = "NossoNumero_Titulo"
        '
        'Carteira_Titulo
        '
        Me.Carteira_Titulo.HeaderText = "Carteira_Titulo"
        Me.Carteira_Titulo.Name = "Carteira_Titulo"
        '
        'ValorDocumento_Titulo
        '
        Me.ValorDocumento_Titulo.HeaderText = "ValorDocumento_Titulo"
        Me.ValorDocumento_Titulo.Name = "ValorDocumento_Titulo"
        '
        'LocalPagamento_Titulo
        '
        Me.LocalPagamento_Titulo.HeaderText = "LocalPagamento_Titulo"
        Me.LocalPagamento_Titulo.Name = "LocalPagamento_Titulo"
        '
        'ValorMoraJuros_Titulo
        '
        Me.ValorMoraJuros_Titulo.HeaderText = "ValorMoraJuros_Titulo"
        Me.ValorMoraJuros_Titulo.Name = "ValorMoraJuros_Titulo"
        '
        'ValorDesconto_Titulo
        '
        Me.ValorDesconto_Titulo.HeaderText = "ValorDesconto_Titulo"
        Me.ValorDesconto_Titulo.Name = "ValorDesconto_Titulo"
        '
        'ValorAbatimento_Titulo
        '
        Me.ValorAbatimento_Titulo.HeaderText = "ValorAbatimento_Titulo"
        Me.ValorAbatimento_Titulo.Name = "ValorAbatimento_Titulo"
        '
        'DataMoraJuros_Titulo
        '
        Me.DataMoraJuros_Titulo.HeaderText = "DataMoraJuros_Titulo"
        Me.DataMoraJuros_Titulo.Name = "DataMoraJuros_Titulo"
        '
        'DataDesconto_Titulo
        '
        Me.DataDesconto_Titulo.HeaderText = "DataDesconto_Titulo"
        Me.DataDesconto_Titulo.Name = "DataDesconto_Titulo"
        '
        'DataProtesto_Titulo
        '
        Me.DataProtesto_Titulo.HeaderText = "DataProtesto_Titulo"
        Me.DataProtesto_Titulo.Name = "DataProtesto_Titulo"
        '
        'DataAbatimento_Titulo
        '
        Me.DataAbatimento_Titulo.HeaderText = "DataAbatimento_Titulo"
        Me.DataAbatimento_Titulo.Name = "DataAbatimento_Titulo"
        '
        'PercentualMulta_Titulo
        '
        Me.PercentualMulta_Titulo.HeaderText = "PercentualMulta_Titulo"
        Me.PercentualMulta_Titulo.Name = "PercentualMulta_Titulo"
        '
        'MensagensPadroes_Titulo
        '
        Me.MensagensPadroes_Titulo.HeaderText = "MensagensPadroes_Titulo"
        Me.MensagensPadroes_Titulo.Name = "MensagensPadroes_Titulo"
        '
        'OcorrenciaOriginal_Titulo
        '
        Me.OcorrenciaOriginal_Titulo.HeaderText = "OcorrenciaOriginal_Titulo"
        Me.OcorrenciaOriginal_Titulo.Name = "OcorrenciaOriginal_Titulo"
        '
        'Instrucao1_Titulo
        '
        Me.Instrucao1_Titulo.HeaderText = "Instrucao1_Titulo"
        Me.Instrucao1_Titulo.Name = "Instrucao1_Titulo"
        '
        'Instrucao2_Titulo
        '
        Me.Instrucao2_Titulo.HeaderText = "Instrucao2_Titulo"
        Me.Instrucao2_Titulo.Name = "Instrucao2_Titulo"
        '
        'TextoLivre_Titulo
        '
        Me.TextoLivre_Titulo.HeaderText = "TextoLivre_Titulo"
        Me.TextoLivre_Titulo.Name = "TextoLivre_Titulo"
        '
        'Nome_Sacado
        '
        Me.Nome_Sacado.HeaderText = "Nome_Sacado"
        Me.Nome_Sacado.Name = "Nome_Sacado"
        '
        'CEP_Sacado
        '
        Me.CEP_Sacado.HeaderText = "CEP_Sacado"
        Me.CEP_Sacado.Name = "CEP_Sacado"
        '
        'CNPJCPF_Sacado
        '
        Me.CNPJCPF_Sacado.HeaderText = "CNPJCPF_Sacado"
        Me.CNPJCPF_Sacado.Name = "CNPJCPF_Sacado"
        '
        'Numero_Sacado
        '
        Me.Numero_Sacado.HeaderText = "Numero_Sacado"
        Me.Numero_Sacado.Name = "Numero_Sacado"
        '
        'Complemento_Sacado
        '
        Me.Complemento_Sacado.HeaderText = "Complemento_Sacado"
        Me.Complemento_Sacado.Name = "Complemento_Sacado"
        '
        'Bairro_Sacado
        '
        Me.Bairro_Sacado.HeaderText = "Bairro_Sacado"
        Me.Bairro_Sacado.Name = "Bairro_Sacado"
        '
        'Cidade_Sacado
        '
        Me.Cidade_Sacado.HeaderText = "Cidade_Sacado"
        Me.Cidade_Sacado.Name = "Cidade_Sacado"
        '
        'UF_Sacado
        '
        Me.UF_Sacado.HeaderText = "UF_Sacado"
        Me.UF_Sacado.Name = "UF_Sacado"
        '
        'Email_Sacado
        '
        Me.Email_Sacado.HeaderText = "Email_Sacado"
        Me.Email_Sacado.Name = "Email_Sacado"
        '
        'Fone_Sacado
        '
        Me.Fone_Sacado.HeaderText = "Fone_Sacado"
        Me.Fone_Sacado.Name = "Fone_Sacado"
        '
        'CaracTitulo
        '
        Me.CaracTitulo.HeaderText = "CaracTitulo"
        Me.CaracTitulo.Name = "CaracTitulo"
        '
        'Pessoa_Sacado
        '
        Me.Pessoa_Sacado.HeaderText = "Pessoa_Sacado"
        Me.Pessoa_Sacado.Name = "Pessoa_Sacado"
        '
        'dv_NossoNUmero
        '
        Me.dv_NossoNUmero.HeaderText = "dv_NossoNUmero"
        Me.dv_NossoNUmero.Name = "dv_NossoNUmero"
        '
        'numeroSequencia
        '
        Me.numeroSequencia.HeaderText = "numeroSequencia"
        Me.numeroSequencia.Name = "numeroSequencia"
        '
        'origem
        '
        Me.origem.HeaderText = "origem"
        Me.origem.Name = "origem"
        '
        'postocob
        '
        Me.postocob.HeaderText = "postocob"
        Me.postocob.Name = "postocob"
        '
        'frmBoleto1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1187, 591)
        Me.Controls.Add(Me.GridRetorno)
        Me.Controls.Add(Me.GridBoleto)
        Me.Name = "frmBoleto1"
        Me.Text = "frmBoleto"
        CType(Me.GridBoleto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridRetorno, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Public WithEvents GridBoleto As System.Windows.Forms.DataGridView
    Friend WithEvents GridRetorno As System.Windows.Forms.DataGridView
    Friend WithEvents Pessoa_s As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CpfCNPJ_s As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nome_s As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents seunumero As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumeroDocumento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents carteira As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Vencimento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValorDocumento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NossoNUmero As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValorDespesaCobranca As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OcorrenciaOriginal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MotivoRejeicaoComando As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescricaoMotivoRejeicaoComando As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValorIOF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValorAbatimento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValorDesconto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValorMoraJuros As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValorOutrosCreditos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValorRecebido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValorOutrasDespesas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataOcorrencia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataCredito As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents logo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoMora As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents numero_banco As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents digito_banco As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nome_cedente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Codigo_Cedente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoTransmissao_Cedente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Agencia_Cedente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AgenciaDigito_Cedente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Conta_Cedente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContaDigito_Cedente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Modalidade_Cedente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Convenio_Cedente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ResponEmissao_Cedente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CNPJCPF_Cedente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoInscricao_Cedente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Logradouro_Cedente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Logradouro_Sacado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumeroRes_Cedente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Complemento_Cedente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bairro_Cedente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cidade_Cedente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UF_Cedente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CEP_Cedente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Telefone_Cedente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Mensagem_Titulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NossoNum_Titulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodCedente_Titulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodBarras_Titulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LinhaDigitavel_Tutulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoDoc_Titulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Vencimento_Titulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataDocumento_Titulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumeroDocumento_Titulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalParcelas_Titulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Parcela_Titulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EspecieMod_Titulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EspecieDoc_Titulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Aceite_Titulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataProcessamento_Titulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NossoNumero_Titulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Carteira_Titulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValorDocumento_Titulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LocalPagamento_Titulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValorMoraJuros_Titulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValorDesconto_Titulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValorAbatimento_Titulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataMoraJuros_Titulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataDesconto_Titulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataProtesto_Titulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataAbatimento_Titulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PercentualMulta_Titulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MensagensPadroes_Titulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OcorrenciaOriginal_Titulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Instrucao1_Titulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Instrucao2_Titulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TextoLivre_Titulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nome_Sacado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CEP_Sacado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CNPJCPF_Sacado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Numero_Sacado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Complemento_Sacado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bairro_Sacado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cidade_Sacado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UF_Sacado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Email_Sacado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fone_Sacado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CaracTitulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Pessoa_Sacado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dv_NossoNUmero As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents numeroSequencia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents origem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents postocob As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
