''' <summary>
''' Classe de dados usada para configurar o Certificado Digital usar nas assinaturas, na conexão
''' mútua TLS e na comunicação com o Web Service da SEFAZ.
''' </summary>
Public Class ConfigCertificadoDigital
    ''' <summary>
    ''' Nº de série do certificado digital que será utilizado. 
    ''' Caso o certificado seja A1 a senha não será usada, caso o certificado seja A3 será solicitado um PIN para o usuário;
    ''' Para certificados, do tipo A3 é exigido que ele esteja devidamente instalado no computador/smartcard/etc.
    ''' </summary>
    Public Property NumeroDeSerie As String

    ''' <summary>
    ''' Caminho do arquivo do certificado, necessário apenas para certificados A1, o arquivo de certificado
    ''' deve ser acessível a aplicação, logo deve ter as devidas permissões para ser executado
    ''' </summary>
    Public Property CaminhoArquivo As String

    ''' <summary>
    ''' É usado para certificados do tipo A1. Caso esteja em branco ou ausente a senha do certificado A1 será solicitada ao usuário
    ''' Para certificados do tipo A3 foi definido um serviço de callback para solicitar o "PIN" do dispositivo, 
    ''' </summary>
    Public Property Senha As String

    ''' <summary>
    ''' Caso o sistema seja Desktop e fique em memória (cache) é mais rápido
    ''' porem caso o sistema exija o uso de outras mídias ou seja multiusuario/terminal/web
    ''' o certificado deve ser importado a cada transação
    ''' </summary>
    Public Property ManterEmCache As Boolean

End Class
