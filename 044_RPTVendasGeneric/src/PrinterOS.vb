' Gathers the data for one printable sales or service document through many string properties that
' the caller sets one value at a time, then builds an XSolar.Printer.Documento from them. The
' header takes the issuer from DadosEmpresaLogada, the recipient from the destinatario properties,
' and a logo path found on disk. Item details and installments pile up in two private lists: each
' GetDetalhe call adds one item built from the current product properties, and each GetDuplicata
' call adds one installment from nDup, dVenc and vDup. Documento should therefore be called last,
' once every item and installment has been added and the footer totals are set. ImprimirDocumento
' works apart from all of this and hands its own arguments to a new frmPrinter.
Imports System.Reflection
Imports RPT.Vendas.Generic.XSolar.Printer
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao
Imports Loguin.Entidades
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao.Funcoes

Public Class PrinterOS

    ''' <summary>
    ''' Set only by ImprimirDocumento, which keeps here the form it constructs.
    ''' </summary>
    Private oFormVB6 As frmPrinter
    ''' <summary>
    ''' Every installment built by GetDuplicata is added here and nothing in this class clears the
    ''' list, so one instance keeps adding across documents. Documento hands this same list object
    ''' to the document instead of a copy, so later additions also show up in documents already
    ''' built.
    ''' </summary>
    Private duplicatas As New List(Of XSolar.Printer.dup.dup)
    ''' <summary>
    ''' Replaced with a new object on each GetDuplicata call, so entries already in duplicatas are
    ''' not overwritten.
    ''' </summary>
    Private duplicata As New XSolar.Printer.dup.dup
    ''' <summary>
    ''' Replaced on each GetProduto call and then attached to the current dets.
    ''' </summary>
    Private prod As New XSolar.Printer.OSproduto.OSprod
    ''' <summary>
    ''' Item details added by GetDetalhe. Like duplicatas, it is never cleared here and is shared by
    ''' reference with every document that Documento builds.
    ''' </summary>
    Private det As New List(Of XSolar.Printer.Detalhes.Detalhe)
    ''' <summary>
    ''' Current detail entry. Once GetDetalhe has added it to det it is also an element of that
    ''' list, so a separate GetProduto call afterwards replaces the prod of the last item already in
    ''' the list.
    ''' </summary>
    Private dets As New XSolar.Printer.Detalhes.Detalhe


    ''' <summary>
    ''' Replaced by each Documento call with the document it just built.
    ''' </summary>
    Public infDoc As New XSolar.Printer.Documento
    Public _linhasPular As Int32 = 0
    Public executavelUninfe As String
    Public _pathApp As String
    Public LinhaConexao As String

    Public pastaUninfedaEmpresaSelecionada As String
    Public usuario As Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable
    ''' <summary>
    ''' Shared, so all PrinterOS instances see one and the same table.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable

    Dim _CPFDestinatario As String
    ''' <summary>
    ''' GetDestinatario checks this first: if its trimmed value is not blank the recipient gets a
    ''' CPF and an empty CNPJ. It must not be Nothing, because .Trim is called on it and the
    ''' resulting error comes back wrapped by GetDestinatario's catch.
    ''' </summary>
    Public Property CPFDestinatario() As String
        Get
            Return _CPFDestinatario
        End Get
        Set(ByVal value As String)
            _CPFDestinatario = value
        End Set
    End Property

    Dim _CNPJDestinatario As String
    ''' <summary>
    ''' Used only when CPFDestinatario is blank, after passing through FormataCPF's counterpart
    ''' FormataCNPJ.
    ''' </summary>
    Public Property CNPJDestinatario() As String
        Get
            Return _CNPJDestinatario
        End Get
        Set(ByVal value As String)
            _CNPJDestinatario = value
        End Set
    End Property

    Dim _IEDestinatario As String
    Public Property IEDestinatario() As String
        Get
            Return _IEDestinatario
        End Get
        Set(ByVal value As String)
            _IEDestinatario = value
        End Set
    End Property

    Dim _xNomeDestinatario As String
    Public Property xNomeDestinatario() As String
        Get
            Return _xNomeDestinatario
        End Get
        Set(ByVal value As String)
            _xNomeDestinatario = value
        End Set
    End Property

    Dim _xFantasiaDestinatario As String
    Public Property xFantasiaDestinatario() As String
        Get
            Return _xFantasiaDestinatario
        End Get
        Set(ByVal value As String)
            _xFantasiaDestinatario = value
        End Set
    End Property

    Dim _emailDest As String
    Public Property emailDest() As String
        Get
            Return _emailDest
        End Get
        Set(ByVal value As String)
            _emailDest = value
        End Set
    End Property

    Dim _nroDest As String
    ''' <summary>
    ''' Must not be Nothing whenever xLgrDest is set, because it is trimmed. A blank value prints as
    ''' "S/N".
    ''' </summary>
    Public Property nroDest() As String
        Get
            Return _nroDest
        End Get
        Set(ByVal value As String)
            _nroDest = value
        End Set
    End Property

    Dim _xLgrDest As String
    ''' <summary>
    ''' Controls whether the recipient has an address at all. When it is Nothing,
    ''' GetEnderecoDestinatario returns Nothing, but an empty string still produces an address.
    ''' </summary>
    Public Property xLgrDest() As String
        Get
            Return _xLgrDest
        End Get
        Set(ByVal value As String)
            _xLgrDest = value
        End Set
    End Property

    Dim _xCplDest As String
    Public Property xCplDest() As String
        Get
            Return _xCplDest
        End Get
        Set(ByVal value As String)
            _xCplDest = value
        End Set
    End Property

    Dim _xBairroDest As String
    ''' <summary>
    ''' Must not be Nothing when xLgrDest is set. A blank value becomes "CENTRO" in the printed
    ''' address.
    ''' </summary>
    Public Property xBairroDest() As String
        Get
            Return _xBairroDest
        End Get
        Set(ByVal value As String)
            _xBairroDest = value
        End Set
    End Property

    Dim _cMunDest As String
    Public Property cMunDest() As String
        Get
            Return _cMunDest
        End Get
        Set(ByVal value As String)
            _cMunDest = value
        End Set
    End Property

    Dim _xRegApur As String
    Public Property xRegApur() As String
        Get
            Return _xRegApur
        End Get
        Set(ByVal value As String)
            _xRegApur = value
        End Set
    End Property

    Dim _UFDestinatario As String
    ''' <summary>
    ''' Trimmed before copying, so it must not be Nothing when xLgrDest is set. The other address
    ''' parts are copied as they are.
    ''' </summary>
    Public Property UFDestinatario() As String
        Get
            Return _UFDestinatario
        End Get
        Set(ByVal value As String)
            _UFDestinatario = value
        End Set
    End Property

    Dim _xMunDest As String
    Public Property xMunDest() As String
        Get
            Return _xMunDest
        End Get
        Set(ByVal value As String)
            _xMunDest = value
        End Set
    End Property

    Dim _CEPDest As String
    Public Property CEPDest() As String
        Get
            Return _CEPDest
        End Get
        Set(ByVal value As String)
            _CEPDest = value
        End Set
    End Property


    Dim _nDup As String
    ''' <summary>
    ''' Together with dVenc and vDup, GetDuplicata reads this at call time, so set all three again
    ''' before each installment is added.
    ''' </summary>
    Public Property nDup() As String
        Get
            Return _nDup
        End Get
        Set(ByVal value As String)
            _nDup = value
        End Set
    End Property

    Dim _dVenc As String
    Public Property dVenc() As String
        Get
            Return _dVenc
        End Get
        Set(ByVal value As String)
            _dVenc = value
        End Set
    End Property

    Dim _vDup As String
    Public Property vDup() As String
        Get
            Return _vDup
        End Get
        Set(ByVal value As String)
            _vDup = value
        End Set
    End Property


    Dim _cProd As String
    ''' <summary>
    ''' GetProduto left-pads this with zeros to five characters, so "42" becomes "00042". Longer
    ''' codes are kept whole, because PadLeft never cuts. Nothing here would throw.
    ''' </summary>
    Public Property cProd() As String
        Get
            Return _cProd
        End Get
        Set(ByVal value As String)
            _cProd = value
        End Set
    End Property

    Dim _item As Int32
    Public Property item() As Int32
        Get
            Return _item
        End Get
        Set(ByVal value As Int32)
            _item = value
        End Set
    End Property

    Dim _ref As String
    Public Property ref() As String
        Get
            Return _ref
        End Get
        Set(ByVal value As String)
            _ref = value
        End Set
    End Property

    Dim _xProd As String
    Public Property xProd() As String
        Get
            Return _xProd
        End Get
        Set(ByVal value As String)
            _xProd = value
        End Set
    End Property

    Dim _NCM As String
    Public Property NCM() As String
        Get
            Return _NCM
        End Get
        Set(ByVal value As String)
            _NCM = value
        End Set
    End Property

    Dim _uCom As String
    Public Property uCom() As String
        Get
            Return _uCom
        End Get
        Set(ByVal value As String)
            _uCom = value
        End Set
    End Property

    Dim _qCom As String
    Public Property qCom() As String
        Get
            Return _qCom
        End Get
        Set(ByVal value As String)
            _qCom = value
        End Set
    End Property

    Dim _vUnCom As String
    Public Property vUnCom() As String
        Get
            Return _vUnCom
        End Get
        Set(ByVal value As String)
            _vUnCom = value
        End Set
    End Property

    Dim _vProd As String
    ''' <summary>
    ''' Serves two roles: GetProduto reads it as the item value when tipo is "M", and GetRodape
    ''' reads it as the footer total. The footer value therefore has to be set after the last item
    ''' has been added and before Documento is called.
    ''' </summary>
    Public Property vProd() As String
        Get
            Return _vProd
        End Get
        Set(ByVal value As String)
            _vProd = value
        End Set
    End Property

    Dim _vServ As String
    ''' <summary>
    ''' Same double role as vProd: the item service value when tipo is not "M", and later the footer
    ''' service total.
    ''' </summary>
    Public Property vServ() As String
        Get
            Return _vServ
        End Get
        Set(ByVal value As String)
            _vServ = value
        End Set
    End Property

    Dim _tProd As String
    ''' <summary>
    ''' Copied to the item only when tipo is "M"; otherwise the item gets "0".
    ''' </summary>
    Public Property tProd() As String
        Get
            Return _tProd
        End Get
        Set(ByVal value As String)
            _tProd = value
        End Set
    End Property

    Dim _tServ As String
    ''' <summary>
    ''' Copied to the item only when tipo is not "M"; otherwise the item gets "0".
    ''' </summary>
    Public Property tServ() As String
        Get
            Return _tServ
        End Get
        Set(ByVal value As String)
            _tServ = value
        End Set
    End Property
    Dim _vDesc As String
    ''' <summary>
    ''' vDesc, vOutro, vFrete, vSeg and vAcres are each copied both into every item by GetProduto
    ''' and into the footer by GetRodape, with the same timing rule as vProd.
    ''' </summary>
    Public Property vDesc() As String
        Get
            Return _vDesc
        End Get
        Set(ByVal value As String)
            _vDesc = value
        End Set
    End Property

    Dim _vOutro As String
    Public Property vOutro() As String
        Get
            Return _vOutro
        End Get
        Set(ByVal value As String)
            _vOutro = value
        End Set
    End Property

    Dim _vFrete As String
    Public Property vFrete() As String
        Get
            Return _vFrete
        End Get
        Set(ByVal value As String)
            _vFrete = value
        End Set
    End Property

    Dim _vSeg As String
    Public Property vSeg() As String
        Get
            Return _vSeg
        End Get
        Set(ByVal value As String)
            _vSeg = value
        End Set
    End Property

    Dim _vAcres As String
    Public Property vAcres() As String
        Get
            Return _vAcres
        End Get
        Set(ByVal value As String)
            _vAcres = value
        End Set
    End Property

    Dim _vDoc As String
    Public Property vDoc() As String
        Get
            Return _vDoc
        End Get
        Set(ByVal value As String)
            _vDoc = value
        End Set
    End Property

    Dim _RetVN As String
    Public Property RetVN() As String
        Get
            Return _RetVN
        End Get
        Set(ByVal value As String)
            _RetVN = value
        End Set
    End Property

    Dim _qEmb As String
    Public Property qEmb() As String
        Get
            Return _qEmb
        End Get
        Set(ByVal value As String)
            _qEmb = value
        End Set
    End Property

    Dim _locacao As String
    Public Property locacao() As String
        Get
            Return _locacao
        End Get
        Set(ByVal value As String)
            _locacao = value
        End Set
    End Property

    Dim _tipo As String
    ''' <summary>
    ''' After trimming, "M" selects the product value fields and anything else selects the service
    ''' fields. It must not be Nothing, because GetProduto trims it.
    ''' </summary>
    Public Property tipo() As String
        Get
            Return _tipo
        End Get
        Set(ByVal value As String)
            _tipo = value
        End Set
    End Property

    Dim _vendedor As String
    ''' <summary>
    ''' Printed twice, once in the header and once in the footer.
    ''' </summary>
    Public Property vendedor() As String
        Get
            Return _vendedor
        End Get
        Set(ByVal value As String)
            _vendedor = value
        End Set
    End Property


    Dim _observacao As String
    Public Property observacao() As String
        Get
            Return _observacao
        End Get
        Set(ByVal value As String)
            _observacao = value
        End Set
    End Property

    Dim _oDocumento As String
    ''' <summary>
    ''' Copied to the header's Documento field as it stands.
    ''' </summary>
    Public Property oDocumento() As String
        Get
            Return _oDocumento
        End Get
        Set(ByVal value As String)
            _oDocumento = value
        End Set
    End Property

    Dim _validade As Date
    ''' <summary>
    ''' Passed through FormatDateTime with its default general format, so how the date looks depends
    ''' on the current culture.
    ''' </summary>
    Public Property validade() As Date
        Get
            Return _validade
        End Get
        Set(ByVal value As Date)
            _validade = value
        End Set
    End Property

    Dim _emissao As Date
    Public Property emissao() As Date
        Get
            Return _emissao
        End Get
        Set(ByVal value As Date)
            _emissao = value
        End Set
    End Property

    Dim _ParcelaLiteral As String
    Public Property ParcelaLiteral() As String
        Get
            Return _ParcelaLiteral
        End Get
        Set(ByVal value As String)
            _ParcelaLiteral = value
        End Set
    End Property

    Dim _SubTotal As String
    Public Property SubTotal() As String
        Get
            Return _SubTotal
        End Get
        Set(ByVal value As String)
            _SubTotal = value
        End Set
    End Property


    ''' <summary>
    ''' Builds the header by choosing a logo, formatting the two dates and calling GetEmitente and
    ''' GetDestinatario. DadosEmpresaLogada must be set before the call, since both the logo lookup
    ''' and the issuer read it.
    ''' </summary>
    Public Function GetCabecalho() As XSolar.Printer.Cabecalho.Cabecalho
        Try
            ' The logo is searched for next to the running assembly, in its Imagens subfolder.
            Dim raiz As String = System.IO.Path.GetDirectoryName(Assembly.GetExecutingAssembly.Location.Trim.ToUpper)
            Dim RutaImage As String = ""
            ' A bitmap named after the company's CGC comes first; for example, CGC "123" looks for
            ' Imagens\123.bmp, falls back to minhaLogo.bmp, and if neither exists the logo path
            ' stays an empty string.
            If System.IO.File.Exists(raiz & "\Imagens\" & DadosEmpresaLogada.CGC & ".bmp") Then
                RutaImage = raiz & "\Imagens\" & DadosEmpresaLogada.CGC & ".bmp"
            Else
                If System.IO.File.Exists(raiz & "\Imagens\minhaLogo.bmp") Then
                    RutaImage = raiz & "\Imagens\minhaLogo.bmp"
                End If

            End If
            Dim Cabecalho As New XSolar.Printer.Cabecalho.Cabecalho
            With Cabecalho
                .Documento = oDocumento
                .ParcelaLiteral = ParcelaLiteral
                .Emissao = FormatDateTime(emissao)
                .Logomarca = RutaImage
                .Validade = FormatDateTime(validade)
                .Vendedor = vendedor
                .Emitente = GetEmitente()
                .Destinatario = GetDestinatario()
            End With

            Return Cabecalho

        Catch ex As Exception
            ' Rethrows as a plain Exception whose message carries the original message and stack
            ' trace; the original exception type and inner exception are not kept. The other
            ' methods follow the same pattern.
            Throw New Exception(ex.Message & vbNewLine & "Detalhes : " & vbNewLine & vbNewLine & ex.StackTrace)
        End Try

    End Function

    ''' <summary>
    ''' Returns Nothing when xLgrDest is Nothing, so a document can have a recipient without an
    ''' address.
    ''' </summary>
    Function GetEnderecoDestinatario() As XSolar.Printer.OSdestinatario.endereco.OSenderDest
        Dim ret As XSolar.Printer.OSdestinatario.endereco.OSenderDest = Nothing
        Try
            If xLgrDest IsNot Nothing Then
                Dim end_Destinatario As New XSolar.Printer.OSdestinatario.endereco.OSenderDest
                end_Destinatario.xLgr = xLgrDest
                ' IIf evaluates both branches before choosing one. Here both are plain values, so
                ' it has no side effects.
                end_Destinatario.nro = IIf(nroDest.Trim = "", "S/N", nroDest)
                end_Destinatario.xCpl = xCplDest
                end_Destinatario.xBairro = xBairroDest
                If xBairroDest.Trim = "" Then
                    end_Destinatario.xBairro = "CENTRO"
                End If
                end_Destinatario.xMun = xMunDest
                end_Destinatario.UF = UFDestinatario.Trim
                end_Destinatario.CEP = CEPDest
                ret = end_Destinatario
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message & vbNewLine & vbNewLine & "Detalhes : " & ex.StackTrace)
        End Try
        Return ret
    End Function


    ''' <summary>
    ''' Exactly one of CPF or CNPJ is filled, and the other is set to an empty string, not left
    ''' unset.
    ''' </summary>
    Function GetDestinatario() As XSolar.Printer.OSdestinatario.OSdest
        Try

            Dim dest As New XSolar.Printer.OSdestinatario.OSdest
            If CPFDestinatario.Trim <> "" Then
                dest.CPF = FormataCPF(CPFDestinatario)
                dest.CNPJ = ""
            Else
                dest.CNPJ = FormataCNPJ(CNPJDestinatario)
                dest.CPF = ""
            End If

            dest.IE = IEDestinatario
            dest.xNome = xNomeDestinatario

            ' The email is always blank here, whatever emailDest holds.
            dest.email = ""

            ' Either an address or Nothing, depending on xLgrDest.
            dest.enderDest = GetEnderecoDestinatario()


            Return dest
        Catch ex As Exception
            Throw New Exception(ex.Message & vbNewLine & vbNewLine & "Detalhes : " & ex.StackTrace)
        End Try
    End Function


    ''' <summary>
    ''' Copies the logged company's identification straight across; only the municipal registration
    ''' is checked before it is copied.
    ''' </summary>
    Function GetEmitente() As XSolar.Printer.OSemitente.OSemit
        Try

            Dim emit As New XSolar.Printer.OSemitente.OSemit

            emit.CNPJ = DadosEmpresaLogada.CGC
            emit.xNome = DadosEmpresaLogada.NEmpr
            emit.xFant = DadosEmpresaLogada.Fant
            emit.IE = DadosEmpresaLogada.IE

            ' IM is set only when it is neither Nothing nor whitespace. Otherwise emit.IM keeps
            ' whatever default OSemit gives it.
            If Not String.IsNullOrEmpty(DadosEmpresaLogada.IM) AndAlso DadosEmpresaLogada.IM.Trim <> "" Then
                emit.IM = DadosEmpresaLogada.IM
            End If

            emit.enderEmit = GetEnderecoEmitente()

            Return emit

        Catch ex As Exception
            Throw New Exception(ex.Message & vbNewLine & vbNewLine & "Detalhes : " & ex.StackTrace)
        End Try

    End Function

    ''' <summary>
    ''' Takes the issuer's address from the logged company. The number and complement are always
    ''' empty, since the company record's street field is used on its own.
    ''' </summary>
    Function GetEnderecoEmitente() As XSolar.Printer.OSemitente.endereco.OSenderEmit
        Try

            Dim endee As New XSolar.Printer.OSemitente.endereco.OSenderEmit
            endee.xLgr = DadosEmpresaLogada.End
            endee.nro = ""
            endee.xCpl = ""
            endee.xBairro = DadosEmpresaLogada.Bair
            endee.cMun = DadosEmpresaLogada.CCid
            endee.xMun = DadosEmpresaLogada.Cid
            endee.UF = DadosEmpresaLogada.UF
            endee.CEP = DadosEmpresaLogada.Cep
            endee.fone = DadosEmpresaLogada.Fone

            Return endee

        Catch ex As Exception
            Throw New Exception(ex.Message & vbNewLine & vbNewLine & "Detalhes : " & ex.StackTrace)
        End Try

    End Function

    ''' <summary>
    ''' Copies the current totals, the note and the seller as they are. Its values therefore reflect
    ''' whatever the properties held last, including values left over from the last item.
    ''' </summary>
    Function GetRodape() As XSolar.Printer.Rodape.Rodape

        Try

            Dim rodape As New XSolar.Printer.Rodape.Rodape

            With rodape
                .vProd = vProd
                .vServ = vServ
                .vDesc = vDesc
                .vFrete = vFrete
                .vOutro = vOutro
                .vSeg = vSeg
                .vAcres = vAcres
                .observacao = observacao
                .vDoc = vDoc
                .vendedor = vendedor
            End With

            Return rodape

        Catch ex As Exception
            Throw New Exception(ex.Message & vbNewLine & vbNewLine & "Detalhes : " & ex.StackTrace)
        End Try

    End Function

    ''' <summary>
    ''' Call once per installment after setting nDup, dVenc and vDup. The object it returns is the
    ''' same one that was just added to the list.
    ''' </summary>
    Public Function GetDuplicata() As XSolar.Printer.dup.dup
        Try
            duplicata = New XSolar.Printer.dup.dup
            duplicata.nDup = nDup
            duplicata.dVenc = dVenc
            duplicata.vDup = vDup
            duplicatas.Add(duplicata)
            Return duplicata
        Catch ex As Exception
            Throw New Exception(ex.Message & vbNewLine & "Detalhes : " & vbNewLine & vbNewLine & ex.StackTrace)
        End Try
    End Function

    ''' <summary>
    ''' i is a zero-based index, so i = 0 gives item number 1. Returns the whole list collected so
    ''' far, not just the new entry.
    ''' </summary>
    Public Overridable Function GetDetalhe(ByVal i As Int32) As List(Of XSolar.Printer.Detalhes.Detalhe)

        Try

            ' A new dets has to exist before GetProduto runs, because GetProduto writes its
            ' product into whatever dets currently holds.
            dets = New XSolar.Printer.Detalhes.Detalhe
            dets.nItem = i + 1
            ' Its return value is ignored: the product reaches the detail through the shared dets
            ' field.
            GetProduto()
            det.Add(dets)

            Return det
        Catch ex As Exception
            Throw New Exception(ex.Message & vbNewLine & "Detalhes : " & vbNewLine & vbNewLine & ex.StackTrace)
        End Try
    End Function

    ''' <summary>
    ''' Builds one item from the current product properties and attaches it to dets. cProd, tipo and
    ''' the copied strings must already be set.
    ''' </summary>
    Public Function GetProduto() As XSolar.Printer.Detalhes.Detalhe
        Try
            prod = New XSolar.Printer.OSproduto.OSprod
            prod.cProd = cProd.PadLeft(5, "0"c)
            prod.xProd = xProd
            prod.uCom = uCom
            prod.ref = ref
            prod.qCom = qCom
            prod.vUnCom = vUnCom

            ' Only one value pair is kept per item. With tipo "M", vProd = "10" and vServ = "5",
            ' the item gets vProd "10", tProd as set, and "0" for both service fields.
            If tipo.Trim = "M" Then
                prod.vProd = vProd
                prod.tProd = tProd
                prod.vServ = "0"
                prod.tServ = "0"
            Else
                prod.vServ = vServ
                prod.tServ = tServ
                prod.vProd = "0"
                prod.tProd = "0"
            End If

            prod.vDesc = vDesc
            prod.vFrete = vFrete
            prod.vOutro = vOutro
            prod.vSeg = vSeg
            prod.vAcres = vAcres
            prod.locacao = locacao
            prod.tipo = tipo
            dets.prod = prod
            Return dets
        Catch ex As Exception
            Throw New Exception(ex.Message & vbNewLine & "Detalhes : " & vbNewLine & vbNewLine & ex.StackTrace)
        End Try

    End Function

    ''' <summary>
    ''' Builds the header first, so the logo lookup, issuer and recipient are read at this moment.
    ''' It then attaches the two collected lists by reference and builds the footer last.
    ''' </summary>
    Public Function Documento() As XSolar.Printer.Documento
        Try
            Dim ret As New XSolar.Printer.Documento

            ret.Doc = GetCabecalho()

            ' Two Documento calls on one instance give documents that share the same installment
            ' and detail lists.
            ret.Doc.dup = duplicatas
            ret.Doc.Detalhe = det
            ret.Doc.rodape = GetRodape()
            infDoc = ret
            Return infDoc
        Catch ex As Exception
            Throw New Exception(ex.Message & vbNewLine & "Detalhes : " & vbNewLine & vbNewLine & ex.StackTrace)
        End Try
    End Function

    ''' <summary>
    ''' Passes every argument straight into a new frmPrinter. Parameters such as _pathApp and
    ''' LinhaConexao have the same names as fields but do not set them, and the document built by
    ''' Documento is used only if the caller passes it as oClass.
    ''' </summary>
    Public Sub ImprimirDocumento(_pathApp As String,
                                    _usuario As Loguin.Entidades.Key_Usuario,
                                    _DadosEmpresaLogada As Key.Entidades.Key_Empresa,
                                      LinhaConexao As String,
                                        _lblRotuloValue1 As String,
                                        _lblRotuloValue2 As String,
                                        _rotuloRelatorio As String,
                                        _Visualisar As Boolean,
                                         _referenteA As String,
                                         Optional _oListaEmailsdestino As ToolStripComboBox = Nothing,
                                        Optional _dtConfigGeral As DataTable = Nothing,
                                         Optional _TipoDeImpressora As Enums.ImpressoraPadrao = Enums.ImpressoraPadrao.A4,
                                           Optional ByVal oClass As RPT.Vendas.Generic.XSolar.Printer.Documento = Nothing,
                                           Optional ByVal _modeloImpressaoPedidoLazer As Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer = Enums.ModeloImpressaoPedidoLazer.ModeloRetrato,
                                           Optional ByVal _modeloImpressaoPedidoDraft As Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoDraft = Enums.ModeloImpressaoPedidoDraft.ModeloRetrato
                                        )
        Try

            oFormVB6 = New frmPrinter(_pathApp,
                                    _usuario,
                                    _DadosEmpresaLogada, LinhaConexao,
                                            _lblRotuloValue1,
                                            _lblRotuloValue2,
                                            _rotuloRelatorio,
                                            _Visualisar,
                                            _referenteA, _oListaEmailsdestino, _dtConfigGeral, _TipoDeImpressora, oClass, _modeloImpressaoPedidoLazer, _modeloImpressaoPedidoDraft)
        Catch ex As Exception
            ' Unlike the other methods, only the message is kept here; the stack trace of the
            ' original error is dropped.
            Throw New Exception(ex.Message)
        End Try
    End Sub


End Class
