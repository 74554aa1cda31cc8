''' <summary>
''' Groups three enums: the return status of a web service call, the state of a document, and the
''' NFS-e environment, where Homologacao is 0 and Producao is 1.
''' </summary>
Public Class Enums
	Public Enum StatusRetorno
		Autorizado = 0
		CancelamentoProtocolado = 1
		AguardandoCancelamento = 2
		ErroCancelamento = 3
		Cancelado = 4
		Consulta = 5
		DadosIncorretos = 6
		ErroBanco = 7
		ErroMontagem = 8
		ErroInesperado = 9
		Erro = 10
		ISSQNRetido = 11
		LoteRecebido = 12
	End Enum

	Public Enum Situacao
		Pendente = 0
		Autorizada = 1
		Cancelada = 2
		AguardandoCancelamento = 3
		Excluida = 4
	End Enum

	Public Enum TipoAmbienteNFSe
		Homologacao = 0
		Producao = 1
	End Enum
End Class
