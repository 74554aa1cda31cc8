' Looks up items of the ISS service list (Lei Complementar 116) stored in the ItemLei116 table and
' returns them as a DataTable filtered by code prefix and description text. A single method does
' all the work in two phases over a connection obtained from Conexao. First it probes the table
' with a plain select; if that probe throws, it creates the table and seeds it with the full list
' inside two committed transactions. Then it normalises the requested code, builds a parameterised
' WHERE clause from whichever filters were given, and fills a fresh DataTable. The class-level
' command, adapter and table fields are reassigned within each call and released in the final
' cleanup.
Imports System.Data
Imports System.Data.OleDb
Imports Loguin.DAL

Public Class ObterItemLeiDao
    ''' <summary>
    ''' Transaction used only during setup: one for the CREATE TABLE and then a new one for the
    ''' batch of seed inserts.
    ''' </summary>
    Private _transacao As OleDbTransaction = Nothing
    ''' <summary>
    ''' Result table. It is first filled by the existence probe and then replaced by the filtered
    ''' query, and that second table is what the method returns.
    ''' </summary>
    Private Dt As DataTable
    ''' <summary>
    ''' Shared command object. The probe uses it through the alias cmd. It is replaced by new
    ''' instances for the seed inserts and for the final query, and the Finally block disposes
    ''' whichever instance it holds last.
    ''' </summary>
    Dim Command As New OleDbCommand
    ''' <summary>
    ''' Adapter over the current Command. It is rebuilt before each Fill so it always wraps the
    ''' command that carries the current SQL and parameters.
    ''' </summary>
    Dim da As OleDbDataAdapter = New OleDbDataAdapter

    ''' <summary>
    ''' Returns ItemLei116 rows whose code starts with Item and whose description contains
    ''' Descricao, ordered by code. An empty or blank argument drops that filter, so calling with no
    ''' arguments returns the whole table. Any failure reaches the caller as a new Exception
    ''' carrying only the original message.
    ''' </summary>
    Public Function ObterItemLei(Optional Item As String = "", Optional Descricao As String = "") As DataTable
        Dim Desconectar As Boolean = False
        Try
            Dim cmd As OleDbCommand
            Dim _SQL As String = ""
            ' Opens the connection that the probe, and if needed the table creation, run on.
            Conexao.Conectar()
            cmd = Command
            ' The inner Try exists to detect a missing table. Any exception raised by the probe
            ' below is treated as "table absent" and sends control to the Catch, which builds and
            ' seeds the table.
            Try
                '************Se Tabela Não Existir Cria********************
                cmd.Connection = Conexao.connection
                cmd.CommandType = CommandType.Text
                ' Existence probe. It reads every row only to find out whether the query succeeds;
                ' the rows themselves are discarded later when Dt is replaced by the filtered
                ' result.
                _SQL = "Select * From ItemLei116"
                cmd.CommandText = _SQL
                ' The adapter wraps Command, which is the same object as cmd at this point, so it
                ' runs the probe SQL just assigned.
                da = New OleDbDataAdapter(Command)
                Dt = New DataTable
                da.Fill(Dt)
                If Dt Is Nothing Then
                    Throw New Exception("")
                End If
            Catch ex As Exception
                ' First setup transaction, holding only the DDL. It is committed on its own so
                ' that the table exists before the separate insert transaction starts.
                _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

                ' Two columns: the item code as short text (ten characters is enough for codes
                ' like "17.24 " including the stored trailing space) and the description as Memo,
                ' because several descriptions run well past ordinary text field lengths.
                _SQL = "CREATE TABLE ItemLei116 (" & _
                        "ItemLei Text(10) ," & _
                        "Descricao Memo" & _
                        ")"
                cmd.CommandText = _SQL
                ' The command must be enlisted in the open transaction; a command on a connection
                ' with a pending transaction cannot execute without it.
                cmd.Transaction = _transacao
                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()
                ' Commits the CREATE TABLE. If the DDL fails, this line is never reached and the
                ' exception leaves through the outer Catch.
                _transacao.Commit()

                ' Prepares a brand-new command and a second transaction for the seed inserts,
                ' bound to the connection from Conexao.
                Conexao.Conectar()
                Command = New OleDbCommand
                _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
                Command.Connection = Conexao.connection
                Command.CommandType = CommandType.Text

                ' Seed data as one long string of INSERT statements separated by semicolons. Each
                ' section heading has a bare number such as '1', and subitems have a dotted code
                ' such as '1.01 ', mostly with a trailing space in the code and a leading space in
                ' the description. The insert order does not matter because the query below sorts
                ' by code. Any row added here must not contain a semicolon, or the split below
                ' would cut it in two, and must not contain an unescaped single quote, or the
                ' literal would break.
                _SQL = "INSERT INTO ITEMLei116 VALUES ('3.03 ',' Exploração de salões de festas, centro de convenções, escritórios virtuais, stands , quadras esportivas, estádios, ginásios, auditórios, casas de espetáculos, parques de diversões, canchas e congêneres, para realização de eventos ou negócios de qualquer natureza.');" & _
                "INSERT INTO ITEMLei116 VALUES ('7.02 ',' Execução, por administração, empreitada ou subempreitada, de obras de construção civil, hidráulica ou elétrica e de outras obras semelhantes, inclusive sondagem, perfuração de poços, escavação, drenagem e irrigação, terraplanagem, pavimentação, concretagem e a instalação e montagem de produtos, peças e equipamentos (exceto o fornecimento de mercadorias produzidas pelo prestador de serviços fora do local da prestação dos serviços, que fica sujeito ao ICMS).');" & _
                "INSERT INTO ITEMLei116 VALUES ('9.01 ',' Hospedagem de qualquer natureza em hotéis, apart hotéis, hotéis residência, residence service condominiais, flat , apart service , suite service , hotelaria marítima, motéis, pensões e congêneres ocupação por temporada com fornecimento de serviço (o valor da alimentação e gorjeta, quando incluído no preço da diária, fica sujeito ao Imposto Sobre Serviços).');" & _
                "INSERT INTO ITEMLei116 VALUES ('14.01 ',' Lubrificação, limpeza, lustração, revisão, carga e recarga, conserto, restauração, blindagem, manutenção e conservação de máquinas, veículos, aparelhos, equipamentos, motores, elevadores ou de qualquer objeto (exceto peças e partes empregadas, que ficam sujeitas ao ICMS).');" & _
                "INSERT INTO ITEMLei116 VALUES ('15.06 ',' Emissão, reemissão e fornecimento de avisos, comprovantes e documentos em geral abono de firmas coleta e entrega de documentos, bens e valores comunicação com outra agência ou com a administração central licenciamento eletrônico de veículos transferência de veículos agenciamento fiduciário ou depositário devolução de bens em custódia.');" & _
                "INSERT INTO ITEMLei116 VALUES ('15.07 ',' Acesso, movimentação, atendimento e consulta a contas em geral, por qualquer meio ou processo, inclusive por telefone, facsímile, internet e telex, acesso a terminais de atendimento, inclusive vinte e quatro horas acesso a outro banco e a rede compartilhada fornecimento de saldo, extrato e demais informações relativas a contas em geral, por qualquer meio ou processo.');" & _
                "INSERT INTO ITEMLei116 VALUES ('15.08 ',' Emissão, reemissão, alteração, cessão, substituição, cancelamento e registro de contrato de crédito estudo, análise e avaliação de operações de crédito emissão, concessão, alteração ou contratação de aval, fiança, anuência e congêneres serviços relativos a abertura de crédito, para quaisquer fins.');" & _
                "INSERT INTO ITEMLei116 VALUES ('15.10 ',' Serviços relacionados a cobranças, recebimentos ou pagamentos em geral, de títulos quaisquer, de contas ou carnês, de câmbio, de tributos e por conta de terceiros, inclusive os efetuados por meio eletrônico, automático ou por máquinas de atendimento fornecimento de posição de cobrança, recebimento ou pagamento emissão de carnês, fichas de compensação, impressos e documentos em geral.');" & _
                "INSERT INTO ITEMLei116 VALUES ('15.13 ',' Serviços relacionados a operações de câmbio em geral, edição, alteração, prorrogação, cancelamento e baixa de contrato de câmbio emissão de registro de exportação ou de crédito cobrança ou depósito no exterior emissão, fornecimento e cancelamento de cheques de viagem fornecimento, transferência, cancelamento e demais serviços relativos a carta de crédito de importação, exportação e garantias recebidas envio e recebimento de mensagens em geral relacionadas a operações de câmbio.');" & _
                "INSERT INTO ITEMLei116 VALUES ('15.16 ',' Emissão, reemissão, liquidação, alteração, cancelamento e baixa de ordens de pagamento, ordens de crédito e similares, por qualquer meio ou processo serviços relacionados à transferência de valores, dados, fundos, pagamentos e similares, inclusive entre contas em geral.');" & _
                "INSERT INTO ITEMLei116 VALUES ('15.18 ',' Serviços relacionados a crédito imobiliário, avaliação e vistoria de imóvel ou obra, análise técnica e jurídica, emissão, reemissão, alteração, transferência e renegociação de contrato, emissão e reemissão do termo de quitação e demais serviços relacionados a crédito imobiliário.');" & _
                "INSERT INTO ITEMLei116 VALUES ('20.01 ',' Serviços portuários, ferroportuários, utilização de porto, movimentação de passageiros, reboque de embarcações, rebocador escoteiro, atracação, desatracação, serviços de praticagem, capatazia, armazenagem de qualquer natureza, serviços acessórios, movimentação de mercadorias, serviços de apoio marítimo, de movimentação ao largo, serviços de armadores, estiva, conferência, logística e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('20.02 ',' Serviços aeroportuários, utilização de aeroporto, movimentação de passageiros, armazenagem de qualquer natureza, capatazia, movimentação de aeronaves, serviços de apoio aeroportuários, serviços acessórios, movimentação de mercadorias, logística e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('22.01 ',' Serviços de exploração de rodovia mediante cobrança de preço ou pedágio dos usuários, envolvendo execução de serviços de conservação, manutenção, melhoramentos para adequação de capacidade e segurança de trânsito, operação, monitoração, assistência aos usuários e outros serviços definidos em contratos, atos de concessão ou de permissão ou em normas oficiais.');" & _
                "INSERT INTO ITEMLei116 VALUES ('25.01 ',' Funerais, inclusive fornecimento de caixão, urna ou esquifes aluguel de capela transporte do corpo cadavérico fornecimento de flores, coroas e outros paramentos desembaraço de certidão de óbito fornecimento de véu, essa e outros adornos embalsamento, embelezamento, conservação ou restauração de cadáveres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('1','Serviços de informática e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('1.01 ',' Análise e desenvolvimento de sistemas.');" & _
                "INSERT INTO ITEMLei116 VALUES ('1.02 ',' Programação.');" & _
                "INSERT INTO ITEMLei116 VALUES ('1.03 ',' Processamento de dados e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('1.04 ',' Elaboração de programas de computadores, inclusive de jogos eletrônicos.');" & _
                "INSERT INTO ITEMLei116 VALUES ('1.05 ',' Licenciamento ou cessão de direito de uso de programas de computação.');" & _
                "INSERT INTO ITEMLei116 VALUES ('1.06 ',' Assessoria e consultoria em informática.');" & _
                "INSERT INTO ITEMLei116 VALUES ('1.07 ',' Suporte técnico em informática, inclusive instalação, configuração e manutenção de programas de computação e bancos de dados.');" & _
                "INSERT INTO ITEMLei116 VALUES ('1.08 ',' Planejamento, confecção, manutenção e atualização de páginas eletrônicas.');" & _
                "INSERT INTO ITEMLei116 VALUES ('2',' Serviços de pesquisas e desenvolvimento de qualquer natureza.');" & _
                "INSERT INTO ITEMLei116 VALUES ('2.01 ',' Serviços de pesquisas e desenvolvimento de qualquer natureza.');" & _
                "INSERT INTO ITEMLei116 VALUES ('3',' Serviços prestados mediante locação, cessão de direito de uso e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('3.01 ',' Vetado na Lei Complementar 116, de 31 de julho de 2003.');" & _
                "INSERT INTO ITEMLei116 VALUES ('3.02 ',' Cessão de direito de uso de marcas e de sinais de propaganda.');" & _
                "INSERT INTO ITEMLei116 VALUES ('3.04 ',' Locação, sublocação, arrendamento, direito de passagem ou permissão de uso, compartilhado ou não, de ferrovia, rodovia, postes, cabos, dutos e condutos de qualquer natureza.');" & _
                "INSERT INTO ITEMLei116 VALUES ('3.05 ',' Cessão de andaimes, palcos, coberturas e outras estruturas de uso temporário.');" & _
                "INSERT INTO ITEMLei116 VALUES ('4',' Serviços de saúde, assistência médica e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('4.01 ',' Medicina e biomedicina.');" & _
                "INSERT INTO ITEMLei116 VALUES ('4.02 ','Análises clínicas, patologia, eletricidade médica, radioterapia, quimioterapia, ultrasonografia, ressonância magnética, radiologia, tomografia e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('4.03 ','Hospitais, clínicas, laboratórios, sanatórios, manicômios, casas de saúde, prontossocorros, ambulatórios e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('4.04 ',' Instrumentação cirúrgica.');" & _
                "INSERT INTO ITEMLei116 VALUES ('4.05 ',' Acupuntura.');" & _
                "INSERT INTO ITEMLei116 VALUES ('4.06 ',' Enfermagem, inclusive serviços auxiliares.');" & _
                "INSERT INTO ITEMLei116 VALUES ('4.07 ',' Serviços farmacêuticos.');" & _
                "INSERT INTO ITEMLei116 VALUES ('4.08 ',' Terapia ocupacional, fisioterapia e fonoaudiologia.');" & _
                "INSERT INTO ITEMLei116 VALUES ('4.09 ',' Terapias de qualquer espécie destinadas ao tratamento físico, orgânico e mental.');" & _
                "INSERT INTO ITEMLei116 VALUES ('4.10 ',' Nutrição.');" & _
                "INSERT INTO ITEMLei116 VALUES ('4.11 ',' Obstetrícia.');" & _
                "INSERT INTO ITEMLei116 VALUES ('4.12 ',' Odontologia.');" & _
                "INSERT INTO ITEMLei116 VALUES ('4.13 ',' Ortóptica.');" & _
                "INSERT INTO ITEMLei116 VALUES ('4.14 ',' Próteses sob encomenda.');" & _
                "INSERT INTO ITEMLei116 VALUES ('4.15 ',' Psicanálise.');" & _
                "INSERT INTO ITEMLei116 VALUES ('4.16 ',' Psicologia.');" & _
                "INSERT INTO ITEMLei116 VALUES ('4.17 ',' Casas de repouso e de recuperação, creches, asilos e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('4.18 ',' Inseminação artificial, fertilização in vitro e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('4.19 ',' Bancos de sangue, leite, pele, olhos, óvulos, sêmen e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('4.20 ',' Coleta de sangue, leite, tecidos, sêmen, órgãos e materiais biológicos de qualquer espécie.');" & _
                "INSERT INTO ITEMLei116 VALUES ('4.21 ',' Unidade de atendimento, assistência ou tratamento móvel e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('4.22 ',' Planos de medicina de grupo ou individual e convênios para prestação de assistência médica, hospitalar, odontológica e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('4.23 ',' Outros planos de saúde que se cumpram através de serviços de terceiros contratados, credenciados, cooperados ou apenas pagos pelo operador do plano mediante indicação do beneficiário.');" & _
                "INSERT INTO ITEMLei116 VALUES ('5',' Serviços de medicina e assistência veterinária e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('5.01 ',' Medicina veterinária e zootecnia.');" & _
                "INSERT INTO ITEMLei116 VALUES ('5.02 ',' Hospitais, clínicas, ambulatórios, prontossocorros e congêneres, na área veterinária.');" & _
                "INSERT INTO ITEMLei116 VALUES ('5.03 ',' Laboratórios de análise na área veterinária.');" & _
                "INSERT INTO ITEMLei116 VALUES ('5.04 ',' Inseminação artificial, fertilização in vitro e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('5.05 ',' Bancos de sangue e de órgãos e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('5.06 ',' Coleta de sangue, leite, tecidos, sêmen, órgãos e materiais biológicos de qualquer espécie.');" & _
                "INSERT INTO ITEMLei116 VALUES ('5.07 ',' Unidade de atendimento, assistência ou tratamento móvel e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('5.08 ',' Guarda, tratamento, amestramento, embelezamento, alojamento e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('5.09 ',' Planos de atendimento e assistência médico veterinária.');" & _
                "INSERT INTO ITEMLei116 VALUES ('6',' Serviços de cuidados pessoais, estética, atividades físicas e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('6.01 ',' Barbearia, cabeleireiros, manicuros, pedicuros e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('6.02 ',' Esteticistas, tratamento de pele, depilação e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('6.03 ',' Banhos, duchas, sauna, massagens e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('6.04 ',' Ginástica, dança, esportes, natação, artes marciais e demais atividades físicas.');" & _
                "INSERT INTO ITEMLei116 VALUES ('6.05 ',' Centros de emagrecimento, spa e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('7',' Serviços relativos a engenharia, arquitetura, geologia, urbanismo, construção civil, manutenção, limpeza, meio ambiente, saneamento e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('7.01 ',' Engenharia, agronomia, agrimensura, arquitetura, geologia, urbanismo, paisagismo e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('7.03 ',' Elaboração de planos diretores, estudos de viabilidade, estudos organizacionais e outros, relacionados com obras e serviços de engenharia elaboração de anteprojetos, projetos básicos e projetos executivos para trabalhos de engenharia.');" & _
                "INSERT INTO ITEMLei116 VALUES ('7.04 ',' Demolição.');" & _
                "INSERT INTO ITEMLei116 VALUES ('7.05 ',' Reparação, conservação e reforma de edifícios, estradas, pontes, portos e congêneres (exceto o fornecimento de mercadorias produzidas pelo prestador dos serviços, fora do local da prestação dos serviços, que fica sujeito ao ICMS).');" & _
                "INSERT INTO ITEMLei116 VALUES ('7.06 ',' Colocação e instalação de tapetes, carpetes, assoalhos, cortinas, revestimentos de parede, vidros, divisórias, placas de gesso e congêneres, com material fornecido pelo tomador do serviço.');" & _
                "INSERT INTO ITEMLei116 VALUES ('7.07 ',' Recuperação, raspagem, polimento e lustração de pisos e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('7.08 ',' Calafetação.');" & _
                "INSERT INTO ITEMLei116 VALUES ('7.09 ',' Varrição, coleta, remoção, incineração, tratamento, reciclagem, separação e destinação final de lixo, rejeitos e outros resíduos quaisquer.');" & _
                "INSERT INTO ITEMLei116 VALUES ('7.10 ',' Limpeza, manutenção e conservação de vias e logradouros públicos, imóveis, chaminés, piscinas, parques, jardins e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('7.11 ',' Decoração e jardinagem, inclusive corte e poda de árvores.');" & _
                "INSERT INTO ITEMLei116 VALUES ('7.12 ',' Controle e tratamento de efluentes de qualquer natureza e de agentes físicos, químicos e biológicos.');" & _
                "INSERT INTO ITEMLei116 VALUES ('7.13 ',' Dedetização, desinfecção, desinsetização, imunização, higienização, desratização, pulverização e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('7.14 ',' Vetado na Lei Complementar 116, de 31 de julho de 2003.');" & _
                "INSERT INTO ITEMLei116 VALUES ('7.15 ',' Vetado na Lei Complementar 116, de 31 de julho de 2003.');" & _
                "INSERT INTO ITEMLei116 VALUES ('7.16 ',' Florestamento, reflorestamento, semeadura, adubação e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('7.17 ',' Escoramento, contenção de encostas e serviços congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('7.18 ',' Limpeza e dragagem de rios, portos, canais, baías, lagos, lagoas, represas, açudes e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('7.19 ',' Acompanhamento e fiscalização da execução de obras de engenharia, arquitetura e urbanismo.');" & _
                "INSERT INTO ITEMLei116 VALUES ('7.20 ',' Aerofotogrametria (inclusive interpretação), cartografia, mapeamento, levantamentos topográficos, batimétricos, geográficos, geodésicos, geológicos, geofísicos e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('7.21 ',' Pesquisa, perfuração, cimentação, mergulho, perfilagem, concretação, testemunhagem, pescaria, estimulação e outros serviços relacionados com a exploração e explotação de petróleo, gás natural e de outros recursos minerais.');" & _
                "INSERT INTO ITEMLei116 VALUES ('7.22 ',' Nucleação e bombardeamento de nuvens e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('8',' Serviços de educação, ensino, orientação pedagógica e educacional, instrução, treinamento e avaliação pessoal de qualquer grau ou natureza.');" & _
                "INSERT INTO ITEMLei116 VALUES ('8.01 ',' Ensino regular pré escolar, fundamental, médio e superior.');" & _
                "INSERT INTO ITEMLei116 VALUES ('8.02 ',' Instrução, treinamento, orientação pedagógica e educacional, avaliação de conhecimentos de qualquer natureza.');" & _
                "INSERT INTO ITEMLei116 VALUES ('9',' Serviços relativos a hospedagem, turismo, viagens e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('9.02 ',' Agenciamento, organização, promoção, intermediação e execução de programas de turismo, passeios, viagens, excursões, hospedagens e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('9.03 ',' Guias de turismo.');" & _
                "INSERT INTO ITEMLei116 VALUES ('10',' Serviços de intermediação e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('10.01 ',' Agenciamento, corretagem ou intermediação de câmbio, de seguros, de cartões de crédito, de planos de saúde e de planos de previdência privada.');" & _
                "INSERT INTO ITEMLei116 VALUES ('10.02 ',' Agenciamento, corretagem ou intermediação de títulos em geral, valores mobiliários e contratos quaisquer.');" & _
                "INSERT INTO ITEMLei116 VALUES ('10.03 ',' Agenciamento, corretagem ou intermediação de direitos de propriedade industrial, artística ou literária.');" & _
                "INSERT INTO ITEMLei116 VALUES ('10.04 ',' Agenciamento, corretagem ou intermediação de contratos de arrendamento mercantil ( leasing ), de franquia ( franchising ) e de faturização ( factoring ).');" & _
                "INSERT INTO ITEMLei116 VALUES ('10.05 ',' Agenciamento, corretagem ou intermediação de bens móveis ou imóveis, não abrangidos em outros itens ou subitens, inclusive aqueles realizados no âmbito de Bolsas de Mercadorias e Futuros, por quaisquer meios.');" & _
                "INSERT INTO ITEMLei116 VALUES ('10.06 ',' Agenciamento marítimo.');" & _
                "INSERT INTO ITEMLei116 VALUES ('10.07 ',' Agenciamento de notícias.');" & _
                "INSERT INTO ITEMLei116 VALUES ('10.08 ',' Agenciamento de publicidade e propaganda, inclusive o agenciamento de veiculação por quaisquer meios.');" & _
                "INSERT INTO ITEMLei116 VALUES ('10.09 ',' Representação de qualquer natureza, inclusive comercial.');" & _
                "INSERT INTO ITEMLei116 VALUES ('10.10 ',' Distribuição de bens de terceiros.');" & _
                "INSERT INTO ITEMLei116 VALUES ('11',' Serviços de guarda, estacionamento, armazenamento, vigilância e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('11.01 ',' Guarda e estacionamento de veículos terrestres automotores, de aeronaves e de embarcações.');" & _
                "INSERT INTO ITEMLei116 VALUES ('11.02 ',' Vigilância, segurança ou monitoramento de bens e pessoas.');" & _
                "INSERT INTO ITEMLei116 VALUES ('11.03 ',' Escolta, inclusive de veículos e cargas.');" & _
                "INSERT INTO ITEMLei116 VALUES ('11.04 ',' Armazenamento, depósito, carga, descarga, arrumação e guarda de bens de qualquer espécie.');" & _
                "INSERT INTO ITEMLei116 VALUES ('12',' Serviços de diversões, lazer, entretenimento e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('12.01 ',' Espetáculos teatrais.');" & _
                "INSERT INTO ITEMLei116 VALUES ('12.02 ',' Exibições cinematográficas.');" & _
                "INSERT INTO ITEMLei116 VALUES ('12.03 ',' Espetáculos circenses.');" & _
                "INSERT INTO ITEMLei116 VALUES ('12.04 ',' Programas de auditório.');" & _
                "INSERT INTO ITEMLei116 VALUES ('12.05 ',' Parques de diversões, centros de lazer e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('12.06 ',' Boates, taxi dancing e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('12.07 ',' Shows , ballet , danças, desfiles, bailes, óperas, concertos, recitais, festivais e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('12.08 ',' Feiras, exposições, congressos e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('12.09 ',' Bilhares, boliches e diversões eletrônicas ou não.');" & _
                "INSERT INTO ITEMLei116 VALUES ('12.10 ',' Corridas e competições de animais.');" & _
                "INSERT INTO ITEMLei116 VALUES ('12.11 ',' Competições esportivas ou de destreza física ou intelectual, com ou sem a participação do espectador.');" & _
                "INSERT INTO ITEMLei116 VALUES ('12.12 ',' Execução de música.');" & _
                "INSERT INTO ITEMLei116 VALUES ('12.13 ',' Produção, mediante ou sem encomenda prévia, de eventos, espetáculos, entrevistas, shows , ballet, danças, desfiles, bailes, teatros, óperas, concertos, recitais, festivais e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('12.14 ',' Fornecimento de música para ambientes fechados ou não, mediante transmissão por qualquer processo.');" & _
                "INSERT INTO ITEMLei116 VALUES ('12.15 ',' Desfiles de blocos carnavalescos ou folclóricos, trios elétricos e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('12.16 ',' Exibição de filmes, entrevistas, musicais, espetáculos, shows , concertos, desfiles, óperas, competições esportivas, de destreza intelectual ou congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('12.17 ',' Recreação e animação, inclusive em festas e eventos de qualquer natureza.');" & _
                "INSERT INTO ITEMLei116 VALUES ('13',' Serviços relativos a fonografia, fotografia, cinematografia e reprografia.');" & _
                "INSERT INTO ITEMLei116 VALUES ('13.01 ',' Vetado na Lei Complementar 116, de 31 de julho de 2003.');" & _
                "INSERT INTO ITEMLei116 VALUES ('13.02 ',' Fonografia ou gravação de sons, inclusive trucagem, dublagem, mixagem e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('13.03 ',' Fotografia e cinematografia, inclusive revelação, ampliação, cópia, reprodução, trucagem e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('13.04 ',' Reprografia, microfilmagem e digitalização.');" & _
                "INSERT INTO ITEMLei116 VALUES ('13.05 ',' Composição gráfica, fotocomposição, clicheria, zincografia, litografia, fotolitografia.');" & _
                "INSERT INTO ITEMLei116 VALUES ('14',' Serviços relativos a bens de terceiros.');" & _
                "INSERT INTO ITEMLei116 VALUES ('14.02 ',' Assistência técnica.');" & _
                "INSERT INTO ITEMLei116 VALUES ('14.03 ',' Recondicionamento de motores (exceto peças e partes empregadas, que ficam sujeitas ao ICMS).');" & _
                "INSERT INTO ITEMLei116 VALUES ('14.04 ',' Recauchutagem ou regeneração de pneus.');" & _
                "INSERT INTO ITEMLei116 VALUES ('14.05 ',' Restauração, recondicionamento, acondicionamento, pintura, beneficiamento, lavagem, secagem, tingimento, galvanoplastia, anodização, corte, recorte, polimento, plastificação e congêneres, de objetos quaisquer.');" & _
                "INSERT INTO ITEMLei116 VALUES ('14.06 ',' Instalação e montagem de aparelhos, máquinas e equipamentos, inclusive montagem industrial, prestados ao usuário final, exclusivamente com material por ele fornecido.');" & _
                "INSERT INTO ITEMLei116 VALUES ('14.07 ',' Colocação de molduras e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('14.08 ',' Encadernação, gravação e douração de livros, revistas e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('14.09 ',' Alfaiataria e costura, quando o material for fornecido pelo usuário final, exceto aviamento.');" & _
                "INSERT INTO ITEMLei116 VALUES ('14.10 ',' Tinturaria e lavanderia.');" & _
                "INSERT INTO ITEMLei116 VALUES ('14.11 ',' Tapeçaria e reforma de estofamentos em geral.');" & _
                "INSERT INTO ITEMLei116 VALUES ('14.12 ',' Funilaria e lanternagem.');" & _
                "INSERT INTO ITEMLei116 VALUES ('14.13 ',' Carpintaria e serralheria.');" & _
                "INSERT INTO ITEMLei116 VALUES ('15',' Serviços relacionados ao setor bancário ou financeiro, inclusive aqueles prestados por instituições financeiras autorizadas a funcionar pela União ou por quem de direito.');" & _
                "INSERT INTO ITEMLei116 VALUES ('15.01 ',' Administração de fundos quaisquer, de consórcio, de cartão de crédito ou débito e congêneres, de carteira de clientes, de cheques pré datados e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('15.02 ',' Abertura de contas em geral, inclusive conta corrente, conta de investimentos e aplicação e caderneta de poupança, no País e no exterior, bem como a manutenção das referidas contas ativas e inativas.');" & _
                "INSERT INTO ITEMLei116 VALUES ('15.03 ',' Locação e manutenção de cofres particulares, de terminais eletrônicos, de terminais de atendimento e de bens e equipamentos em geral.');" & _
                "INSERT INTO ITEMLei116 VALUES ('15.04 ',' Fornecimento ou emissão de atestados em geral, inclusive atestado de idoneidade, atestado de capacidade financeira e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('15.05 ',' Cadastro, elaboração de ficha cadastral, renovação cadastral e congêneres, inclusão ou exclusão no Cadastro de Emitentes de Cheques sem Fundos CCF ou em quaisquer outros bancos cadastrais.');" & _
                "INSERT INTO ITEMLei116 VALUES ('15.09 ',' Arrendamento mercantil ( leasing ) de quaisquer bens, inclusive cessão de direitos e obrigações, substituição de garantia, alteração, cancelamento e registro de contrato, e demais serviços relacionados ao arrendamento mercantil ( leasing ).');" & _
                "INSERT INTO ITEMLei116 VALUES ('15.11 ',' Devolução de títulos, protesto de títulos, sustação de protesto, manutenção de títulos, reapresentação de títulos, e demais serviços a eles relacionados.');" & _
                "INSERT INTO ITEMLei116 VALUES ('15.12 ',' Custódia em geral, inclusive de títulos e valores mobiliários.');" & _
                "INSERT INTO ITEMLei116 VALUES ('15.14 ',' Fornecimento, emissão, reemissão, renovação e manutenção de cartão magnético, cartão de crédito, cartão de débito, cartão salário e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('15.15 ',' Compensação de cheques e títulos quaisquer serviços relacionados a depósito, inclusive depósito identificado, a saque de contas quaisquer, por qualquer meio ou processo, inclusive em terminais eletrônicos e de atendimento.');" & _
                "INSERT INTO ITEMLei116 VALUES ('15.17 ',' Emissão, fornecimento, devolução, sustação, cancelamento e oposição de cheques quaisquer, avulso ou por talão.');" & _
                "INSERT INTO ITEMLei116 VALUES ('16',' Serviços de transporte de natureza municipal.');" & _
                "INSERT INTO ITEMLei116 VALUES ('16.01 ',' Serviços de transporte de natureza municipal.');" & _
                "INSERT INTO ITEMLei116 VALUES ('17',' Serviços de apoio técnico, administrativo, jurídico, contábil, comercial e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('17.01 ',' Assessoria ou consultoria de qualquer natureza, não contida em outros itens desta lista análise, exame, pesquisa, coleta, compilação e fornecimento de dados e informações de qualquer natureza, inclusive cadastro e similares.');" & _
                "INSERT INTO ITEMLei116 VALUES ('17.02 ',' Datilografia, digitação, estenografia, expediente, secretaria em geral, resposta audível, redação, edição, interpretação, revisão, tradução, apoio e infra estrutura administrativa e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('17.03 ',' Planejamento, coordenação, programação ou organização técnica, financeira ou administrativa.');" & _
                "INSERT INTO ITEMLei116 VALUES ('17.04 ',' Recrutamento, agenciamento, seleção e colocação de mão de obra.');" & _
                "INSERT INTO ITEMLei116 VALUES ('17.05 ',' Fornecimento de mão de obra, mesmo em caráter temporário, inclusive de empregados ou trabalhadores, avulsos ou temporários, contratados pelo prestador de serviço');" & _
                "INSERT INTO ITEMLei116 VALUES ('17.06 ',' Propaganda e publicidade, inclusive promoção de vendas, planejamento de campanhas ou sistemas de publicidade, elaboração de desenhos, textos e demais materiais publicitários.');" & _
                "INSERT INTO ITEMLei116 VALUES ('17.07 ',' Vetado na Lei Complementar 116, de 31 de julho de 2003.');" & _
                "INSERT INTO ITEMLei116 VALUES ('17.08 ',' Franquia ( franchising ).');" & _
                "INSERT INTO ITEMLei116 VALUES ('17.09 ',' Perícias, laudos, exames técnicos e análises técnicas.');" & _
                "INSERT INTO ITEMLei116 VALUES ('17.10 ',' Planejamento, organização e administração de feiras, exposições, congressos e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('17.11 ',' Organização de festas e recepções bufê (exceto o fornecimento de alimentação e bebidas, que fica sujeito ao ICMS).');" & _
                "INSERT INTO ITEMLei116 VALUES ('17.12 ',' Administração em geral, inclusive de bens e negócios de terceiros.');" & _
                "INSERT INTO ITEMLei116 VALUES ('17.13 ',' Leilão e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('17.14 ',' Advocacia.');" & _
                "INSERT INTO ITEMLei116 VALUES ('17.15 ',' Arbitragem de qualquer espécie, inclusive jurídica.');" & _
                "INSERT INTO ITEMLei116 VALUES ('17.16 ',' Auditoria.');" & _
                "INSERT INTO ITEMLei116 VALUES ('17.17 ',' Análise de Organização e Métodos.');" & _
                "INSERT INTO ITEMLei116 VALUES ('17.18 ',' Atuária e cálculos técnicos de qualquer natureza.');" & _
                "INSERT INTO ITEMLei116 VALUES ('17.19 ',' Contabilidade, inclusive serviços técnicos e auxiliares.');" & _
                "INSERT INTO ITEMLei116 VALUES ('17.20 ',' Consultoria e assessoria econômica ou financeira.');" & _
                "INSERT INTO ITEMLei116 VALUES ('17.21 ',' Estatística.');" & _
                "INSERT INTO ITEMLei116 VALUES ('17.22 ',' Cobrança em geral.');" & _
                "INSERT INTO ITEMLei116 VALUES ('17.23 ',' Assessoria, análise, avaliação, atendimento, consulta, cadastro, seleção, gerenciamento de informações, administração de contas a receber ou a pagar e em geral, relacionados a operações de faturização ( factoring ).');" & _
                "INSERT INTO ITEMLei116 VALUES ('17.24 ',' Apresentação de palestras, conferências, seminários e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('18',' Serviços de regulação de sinistros vinculados a contratos de seguros inspeção e avaliação de riscos para cobertura de contratos de seguros prevenção e gerência de riscos seguráveis e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('18.01 ',' Serviços de regulação de sinistros vinculados a contratos de seguros inspeção e avaliação de riscos para cobertura de contratos de seguros prevenção e gerência de riscos seguráveis e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('19',' Serviços de distribuição e venda de bilhetes e demais produtos de loteria, bingos, cartões, pules ou cupons de apostas, sorteios, prêmios, inclusive os decorrentes de títulos de capitalização e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('19.01 ',' Serviços de distribuição e venda de bilhetes e demais produtos de loteria, bingos, cartões, pules ou cupons de apostas, sorteios, prêmios, inclusive os decorrentes de títulos de capitalização e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('20',' Serviços portuários, aeroportuários, ferroportuários, de terminais rodoviários, ferroviários e metroviários.');" & _
                "INSERT INTO ITEMLei116 VALUES ('20.03 ',' Serviços de terminais rodoviários, ferroviários, metroviários, movimentação de passageiros, mercadorias, inclusive suas operações, logística e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('21',' Serviços de registros públicos, cartorários e notariais.');" & _
                "INSERT INTO ITEMLei116 VALUES ('21.01 ',' Serviços de registros públicos, cartorários e notariais.');" & _
                "INSERT INTO ITEMLei116 VALUES ('22',' Serviços de exploração de rodovia. ');" & _
                "INSERT INTO ITEMLei116 VALUES ('23',' Serviços de programação e comunicação visual, desenho industrial e congêneres. ');" & _
                "INSERT INTO ITEMLei116 VALUES ('23.01 ',' Serviços de programação e comunicação visual, desenho industrial e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('24',' Serviços de chaveiros, confecção de carimbos, placas, sinalização visual, banners , adesivos e congêneres. ');" & _
                "INSERT INTO ITEMLei116 VALUES ('24.01 ',' Serviços de chaveiros, confecção de carimbos, placas, sinalização visual, banners , adesivos e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('25',' Serviços funerários. ');" & _
                "INSERT INTO ITEMLei116 VALUES ('25.02 ',' Cremação de corpos e partes de corpos cadavéricos.');" & _
                "INSERT INTO ITEMLei116 VALUES ('25.03 ',' Planos ou convênio funerários.');" & _
                "INSERT INTO ITEMLei116 VALUES ('25.04 ',' Manutenção e conservação de jazigos e cemitérios.');" & _
                "INSERT INTO ITEMLei116 VALUES ('26',' Serviços de coleta, remessa ou entrega de correspondências, documentos, objetos, bens ou valores, inclusive pelos correios e suas agências franqueadas courrier e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('26.01 ',' Serviços de coleta, remessa ou entrega de correspondências, documentos, objetos, bens ou valores, inclusive pelos correios e suas agências franqueadas courrier e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('27',' Serviços de assistência social.');" & _
                "INSERT INTO ITEMLei116 VALUES ('27.01 ',' Serviços de assistência social.');" & _
                "INSERT INTO ITEMLei116 VALUES ('28',' Serviços de avaliação de bens e serviços de qualquer natureza.');" & _
                "INSERT INTO ITEMLei116 VALUES ('28.01 ',' Serviços de avaliação de bens e serviços de qualquer natureza.');" & _
                "INSERT INTO ITEMLei116 VALUES ('29',' Serviços de biblioteconomia.');" & _
                "INSERT INTO ITEMLei116 VALUES ('29.01 ',' Serviços de biblioteconomia.');" & _
                "INSERT INTO ITEMLei116 VALUES ('30',' Serviços de biologia, biotecnologia e química.');" & _
                "INSERT INTO ITEMLei116 VALUES ('30.01 ',' Serviços de biologia, biotecnologia e química.');" & _
                "INSERT INTO ITEMLei116 VALUES ('31',' Serviços técnicos em edificações, eletrônica, eletrotécnica, mecânica, telecomunicações e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('31.01 ',' Serviços técnicos em edificações, eletrônica, eletrotécnica, mecânica, telecomunicações e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('32',' Serviços de desenhos técnicos.');" & _
                "INSERT INTO ITEMLei116 VALUES ('32.01 ',' Serviços de desenhos técnicos.');" & _
                "INSERT INTO ITEMLei116 VALUES ('33',' Serviços de desembaraço aduaneiro, comissários, despachantes e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('33.01 ',' Serviços de desembaraço aduaneiro, comissários, despachantes e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('34',' Serviços de investigações particulares, detetives e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('34.01 ',' Serviços de investigações particulares, detetives e congêneres.');" & _
                "INSERT INTO ITEMLei116 VALUES ('35',' Serviços de reportagem, assessoria de imprensa, jornalismo e relações públicas.');" & _
                "INSERT INTO ITEMLei116 VALUES ('35.01 ',' Serviços de reportagem, assessoria de imprensa, jornalismo e relações públicas.');" & _
                "INSERT INTO ITEMLei116 VALUES ('36',' Serviços de meteorologia.');" & _
                "INSERT INTO ITEMLei116 VALUES ('36.01 ',' Serviços de meteorologia.');" & _
                "INSERT INTO ITEMLei116 VALUES ('37',' Serviços de artistas, atletas, modelos e manequins.');" & _
                "INSERT INTO ITEMLei116 VALUES ('37.01 ',' Serviços de artistas, atletas, modelos e manequins.');" & _
                "INSERT INTO ITEMLei116 VALUES ('38',' Serviços de museologia.');" & _
                "INSERT INTO ITEMLei116 VALUES ('38.01 ',' Serviços de museologia.');" & _
                "INSERT INTO ITEMLei116 VALUES ('39',' Serviços de ourivesaria e lapidação.');" & _
                "INSERT INTO ITEMLei116 VALUES ('39.01 ',' Serviços de ourivesaria e lapidação (quando o material for fornecido pelo tomador do serviço).');" & _
                "INSERT INTO ITEMLei116 VALUES ('40',' Serviços relativos a obras de arte sob encomenda.');" & _
                "INSERT INTO ITEMLei116 VALUES ('40.01 ',' Obras de arte sob encomenda.')"

                Dim vaux() As String

                ' Each statement runs as a separate command. Because the last INSERT has no
                ' trailing semicolon, Split yields exactly one piece per statement. For example,
                ' "A;B" gives two pieces, while "A;B;" would give a third, empty piece that would
                ' also be executed.
                vaux = Split(_SQL, ";")

                ' Runs every insert inside the same transaction. If one throws, the loop stops,
                ' Commit below is not reached, and the exception leaves through the outer Catch.
                For Each coman As String In vaux
                    Command.CommandText = coman.ToString
                    Command.Transaction = _transacao
                    Command.ExecuteNonQuery()
                Next
                ' Commits all seed rows at once, only after every insert has succeeded.
                _transacao.Commit()
            Finally

            End Try
            '************************************************************************
            cmd = Nothing
            ' From here on the actual query runs, whether the table already existed or was just
            ' created. A fresh adapter and command keep it independent of the probe and setup
            ' state.
            da = New OleDbDataAdapter
            Command = New OleDbCommand

            ' cm is only another reference to the new Command. Parameters and SQL set through cm
            ' are therefore on the same object that the adapter runs below.
            Dim cm As OleDbCommand = Command
            ' Connects again before the query, because the setup path may have replaced or reused
            ' the connection; the command is then bound to whatever Conexao.connection now holds.
            Conexao.Conectar()
            Command.Connection = Conexao.connection
            cm.CommandType = CommandType.Text

            ' Filter table, one row per possible filter. Column 0 holds the column name with its
            ' LIKE operator. Column 1 holds the parameter placeholder, or "" when that filter is
            ' not used. The loop below turns the filled rows into the WHERE clause.
            Dim vParam(2, 1)
            Dim vCont As Integer = 0
            ' Accumulates the WHERE text as it is built and stays "" when no filter is given,
            ' which later means no WHERE clause at all.
            Dim vWhere As Object = ""
            ' Converts a code typed without a dot into the stored dotted form. Three characters
            ' split after the first: "101" becomes "1.01". Four or more split after the second,
            ' and only two characters are kept after the dot: "1401" becomes "14.01", and "14015"
            ' also becomes "14.01". One or two characters, such as "7" or "14", stay as they are
            ' and later match the heading and all its subitems by prefix.
            If Not Item.Trim.Contains(".") Then
                Dim passos = Item.Trim.Length
                If passos = 3 Then
                    Item = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(Item, 1) & "." & Mid(Item, 2, 2)
                ElseIf passos > 3 Then
                    Item = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(Item, 2) & "." & Mid(Item, 3, 2)
                End If
            End If
            ' Removes leading zeros so that zero-padded codes match the stored codes. For example,
            ' "0101" first becomes "01.01" through the step above and then "1.01" here. Only a
            ' value whose first trimmed character is "0" is touched.
            If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(Item.Trim, 1) = "0" Then
                Item = Item.TrimStart("0")
            End If


            ' The code filter is a prefix match: "1.01" becomes "1.01%" and still matches the
            ' stored "1.01 " with its trailing space. A bare "1" matches "1", "1.01 " and also
            ' "10", "11" and so on, since all of them start with that character.
            vParam(0, 0) = "ItemLei Like"
            If Not Item.Trim = "" Then
                vParam(0, 1) = "@Item"
                ' OleDb binds parameters by position, not by name. This parameter is added first
                ' because its condition is written first in the WHERE clause; the two orders must
                ' stay in step if filters are added or reordered.
                cm.Parameters.Add("@Item", OleDbType.Char).Value = Item.Trim & "%"
            Else
                vParam(0, 1) = ""
            End If

            ' The description filter is a substring match, with wildcards on both sides, so
            ' "Psico" finds both "Psicanálise." and "Psicologia.".
            vParam(1, 0) = "Descricao Like"
            If Not Descricao.Trim = "" Then
                vParam(1, 1) = "@Descricao"
                ' Added second, matching its position as the second condition in the WHERE clause.
                cm.Parameters.Add("@Descricao", OleDbType.Char).Value = "%" & Descricao.Trim() & "%"
            Else
                vParam(1, 1) = ""
            End If

            ' Walks the filter rows in order and appends each used filter followed by " AND ".
            ' Rows whose placeholder is "" are skipped, so the clause holds only the conditions
            ' whose parameters were actually added.
            For X = 0 To 2
                If Not vParam(X, 1) = "" Then
                    vCont += 1 'Verificar se existe parametros a serem usados
                    vWhere = vWhere & vParam(X, 0) & vParam(X, 1) & " AND "
                End If
            Next
            ' Removes the trailing " AND " (five characters) and prefixes WHERE. With both filters
            ' the text "ItemLei Like@Item AND Descricao Like@Descricao AND " becomes "WHERE
            ' ItemLei Like@Item AND Descricao Like@Descricao". With no filters vWhere stays "" and
            ' the query returns every row.
            If vWhere.ToString <> "" Then
                vWhere = "WHERE " & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(vWhere, Len(vWhere) - 5)
            End If
            ' Sorting is on the text code, not numerically, so headings and subitems interleave as
            ' text: "1", "1.01 " … "1.08 ", then "10", "10.01 " …, and "2" comes after the "19"
            ' group.
            _SQL = "Select * From ItemLei116 " & vWhere & " order By ItemLei116.ItemLei"
            cm.CommandText = _SQL
            ' Only the alias is dropped. Command still references the configured command, which
            ' the adapter uses next.
            cm = Nothing
            ' Fills a new DataTable from the parameterised query. The adapter runs the command on
            ' the connection opened above.
            da = New OleDbDataAdapter(Command)
            Dt = New DataTable
            da.Fill(Dt)

            ' The Finally block still runs after this Return, so the connection is closed and the
            ' adapter and command are disposed before the caller gets the table.
            Return Dt
        Catch ex As Exception
            ' Any failure, from the probe fallback, the seeding or the query, is rethrown as a
            ' plain Exception carrying only the message; the original exception type and stack are
            ' not passed on.
            Throw New Exception(ex.Message)
        Finally
            ' Cleanup runs on success and on failure. The adapter is disposed and the field is
            ' cleared so the instance holds no adapter after the call.
            If Not da Is Nothing Then
                da.Dispose()
                da = Nothing
            End If
            If Not Command Is Nothing Then
                ' Cancels any pending execution before disposing the command, then clears the
                ' field.
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            ' Forces a full garbage collection after releasing the data objects, at the cost of a
            ' collection pause on every call.
            GC.Collect()
            ' Closes the connection through Conexao whatever the outcome, so every call opens and
            ' closes its own connection.
            Conexao.Desconectar()
        End Try
    End Function
End Class
