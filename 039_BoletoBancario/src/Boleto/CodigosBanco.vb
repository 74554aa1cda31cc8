' Data types for one bank's coding of three lists: document species, standard instructions and
' remittance commands, each an interface with one plain class behind it. EspecieDocumento and
' CodigoOcorrencia take the program's own key in their constructor and keep it read-only. The
' bank's code, description and abbreviation stay settable, so a lookup can create the object for a
' key and then fill in the bank's side. InstrucaoPadronizada has no fixed key, and all its members
' are settable.
Namespace Boleto

    ''' <summary>A document species as one bank codes it (Caixa.ObtemEspecieDocumento).</summary>
    Public Interface IEspecieDocumento
        ReadOnly Property Especie As Enumeradores.EnumEspecieDocumento
        Property Codigo As Integer
        Property Descricao As String
        Property Sigla As String
    End Interface

    Public Class EspecieDocumento
        Implements IEspecieDocumento

        Public Sub New(ByVal especie As Enumeradores.EnumEspecieDocumento)
            _especie = especie
        End Sub

        ''' <summary>
        ''' Set once by the constructor and exposed read-only, so the species a record stands for
        ''' can't change after the bank's code and texts are filled in.
        ''' </summary>
        Private ReadOnly _especie As Enumeradores.EnumEspecieDocumento
        Public ReadOnly Property Especie As Enumeradores.EnumEspecieDocumento Implements IEspecieDocumento.Especie
            Get
                Return _especie
            End Get
        End Property

        Public Property Codigo As Integer Implements IEspecieDocumento.Codigo
        Public Property Descricao As String Implements IEspecieDocumento.Descricao
        Public Property Sigla As String Implements IEspecieDocumento.Sigla
    End Class

    ''' <summary>A standard instruction as one bank codes it (Caixa.ObtemInstrucaoPadronizada).</summary>
    Public Interface IInstrucao
        Property Codigo As Integer
        Property QtdDias As Integer
        Property Valor As Double
        Property TextoInstrucao As String
    End Interface

    Public Class InstrucaoPadronizada
        Implements IInstrucao

        Public Property Codigo As Integer Implements IInstrucao.Codigo
        Public Property QtdDias As Integer Implements IInstrucao.QtdDias
        Public Property Valor As Double Implements IInstrucao.Valor
        Public Property TextoInstrucao As String Implements IInstrucao.TextoInstrucao
    End Class

    ''' <summary>A remittance command as one bank codes it (Caixa.ObtemCodigoOcorrencia):
    ''' CodigoOcorrencia is the program's own value, Codigo the bank's.</summary>
    Public Interface ICodigoOcorrencia
        ReadOnly Property CodigoOcorrencia As Integer
        Property Codigo As Integer
        Property Descricao As String
    End Interface

    Public Class CodigoOcorrencia
        Implements ICodigoOcorrencia

        ''' <summary>
        ''' The program's command value is fixed here; Codigo and Descricao, the bank's side, are
        ''' assigned afterwards.
        ''' </summary>
        Public Sub New(ByVal codigoOcorrencia As Integer)
            _codigoOcorrencia = codigoOcorrencia
        End Sub

        Private ReadOnly _codigoOcorrencia As Integer
        Public ReadOnly Property CodigoOcorrencia As Integer Implements ICodigoOcorrencia.CodigoOcorrencia
            Get
                Return _codigoOcorrencia
            End Get
        End Property

        Public Property Codigo As Integer Implements ICodigoOcorrencia.Codigo
        Public Property Descricao As String Implements ICodigoOcorrencia.Descricao
    End Class

End Namespace
