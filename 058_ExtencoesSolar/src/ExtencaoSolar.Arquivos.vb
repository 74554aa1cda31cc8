Imports System.IO
Imports System.Net
Imports System.Net.NetworkInformation
Imports System.Runtime.CompilerServices
Imports System.Text

Namespace Solar.Extencao

    ' Paths and files (folders of the fiscal service, XML answers, CSV tables), the program's other
    ' processes and the check for a network connection.
    Partial Public Module ExtencaoSolar

        ' Position of the last folder separator of a path ("\" as the program writes them, or "/").
        Private Function UltimaBarra(ByVal caminho As String) As Integer
            Return caminho.LastIndexOfAny({"\"c, "/"c})
        End Function

        ''' <summary>
        ''' The folder of a file, with its final separator: "C:\Uninfe\uninfe.exe" gives
        ''' "C:\Uninfe\", so the caller can append another file's name. A text without a separator
        ''' gives "".
        ''' </summary>
        <Extension()>
        Public Function PegarPastadeumArquivo_PATH(ByVal caminho As String) As String
            If caminho Is Nothing Then Return ""
            Dim pos As Integer = UltimaBarra(caminho)
            If pos < 0 Then Return ""
            Return caminho.Substring(0, pos + 1)
        End Function

        ''' <summary>
        ''' The name of a file with its extension: "C:\XML\123-nfe.xml" gives "123-nfe.xml"; a text
        ''' without a separator is already a name and comes back whole.
        ''' </summary>
        <Extension()>
        Public Function PegarArquivodeumCaminho_FILE(ByVal caminho As String) As String
            If caminho Is Nothing Then Return ""
            Return caminho.Substring(UltimaBarra(caminho) + 1)
        End Function

        ''' <summary>
        ''' The extension of a file with its point: "C:\Fotos\logo.JPG" gives ".JPG"; a name without
        ''' an extension gives "".
        ''' </summary>
        <Extension()>
        Public Function PegarExtencaodeUmArquivoemUmCaminho_FILE(ByVal caminho As String) As String
            Dim nome As String = PegarArquivodeumCaminho_FILE(caminho)
            Dim pos As Integer = nome.LastIndexOf("."c)
            If pos < 0 Then Return ""
            Return nome.Substring(pos)
        End Function

        ''' <summary>
        ''' The text of the first element named <paramref name="nomeDoNode"/> (whatever its XML
        ''' namespace) in the XML file <paramref name="arquivoXml"/>, as the answers of the fiscal
        ''' services are read ("cStat" gives "100"); "" when the file has no such element.
        ''' </summary>
        Public Function ObterNodeDeArquivoXml(ByVal nomeDoNode As String, ByVal arquivoXml As String) As String
            Dim xml As XDocument = XDocument.Load(arquivoXml)
            Dim elemento As XElement = xml.Descendants().FirstOrDefault(Function(x) x.Name.LocalName = nomeDoNode)
            If elemento Is Nothing Then Return ""
            Return elemento.Value
        End Function

        ''' <summary>The whole text of an XML file.</summary>
        Public Function ObterStringdeXML(ByVal arquivoXml As String) As String
            Return File.ReadAllText(arquivoXml)
        End Function

        ''' <summary>
        ''' True when the file that <paramref name="url"/> names exists: a local or network path is
        ''' looked up on disk; an http(s) address is asked for with a HEAD request that waits at
        ''' most <paramref name="tempoLimite"/> milliseconds. Any failure gives False.
        ''' </summary>
        Public Function VerifyFileExists(ByVal url As Uri, ByVal tempoLimite As Integer) As Boolean
            Try
                If url Is Nothing Then Return False
                If url.IsFile OrElse url.IsUnc Then Return File.Exists(url.LocalPath)
                Dim pedido As HttpWebRequest = CType(WebRequest.Create(url), HttpWebRequest)
                pedido.Method = "HEAD"
                pedido.Timeout = tempoLimite
                Using resposta As HttpWebResponse = CType(pedido.GetResponse(), HttpWebResponse)
                    Return resposta.StatusCode = HttpStatusCode.OK
                End Using
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Reads a CSV table (such as the tax-burden tables, TabelaIBPTax&lt;UF&gt;.csv) from
        ''' <paramref name="pasta"/> + <paramref name="arquivo"/> into a DataTable: the first line
        ''' names the columns, fields are separated by ";" (or by "," when the first line has no
        ''' ";"), quoted fields may hold the separator, and every value is text. A missing file gives
        ''' Nothing.
        ''' </summary>
        Public Function LerArquivo_CVS(ByVal pasta As String, ByVal arquivo As String) As DataTable
            Dim caminho As String = If(pasta, "")
            If caminho <> "" AndAlso Not caminho.EndsWith("\") AndAlso Not caminho.EndsWith("/") Then caminho &= "\"
            caminho &= arquivo
            If Not File.Exists(caminho) Then Return Nothing

            Dim tabela As New DataTable(Path.GetFileNameWithoutExtension(arquivo))
            Using leitor As New StreamReader(caminho, Encoding.GetEncoding("ISO-8859-1"), True)
                Dim cabecalho As String = leitor.ReadLine()
                If cabecalho Is Nothing Then Return tabela
                Dim separador As Char = If(cabecalho.Contains(";"), ";"c, ","c)
                For Each nome As String In DividirLinhaCsv(cabecalho, separador)
                    Dim coluna As String = nome.Trim
                    If coluna = "" OrElse tabela.Columns.Contains(coluna) Then coluna = "Coluna" & (tabela.Columns.Count + 1)
                    tabela.Columns.Add(coluna, GetType(String))
                Next
                Dim linha As String = leitor.ReadLine()
                Do While linha IsNot Nothing
                    If linha.Trim <> "" Then
                        Dim campos As List(Of String) = DividirLinhaCsv(linha, separador)
                        Dim registro As DataRow = tabela.NewRow()
                        For i As Integer = 0 To Math.Min(campos.Count, tabela.Columns.Count) - 1
                            registro(i) = campos(i)
                        Next
                        tabela.Rows.Add(registro)
                    End If
                    linha = leitor.ReadLine()
                Loop
            End Using
            Return tabela
        End Function

        ' The fields of one CSV line; "" inside a quoted field is one quote.
        Private Function DividirLinhaCsv(ByVal linha As String, ByVal separador As Char) As List(Of String)
            Dim campos As New List(Of String)
            Dim atual As New StringBuilder
            Dim entreAspas As Boolean = False
            Dim i As Integer = 0
            Do While i < linha.Length
                Dim ch As Char = linha(i)
                If entreAspas Then
                    If ch = """"c Then
                        If i + 1 < linha.Length AndAlso linha(i + 1) = """"c Then
                            atual.Append(""""c)
                            i += 1
                        Else
                            entreAspas = False
                        End If
                    Else
                        atual.Append(ch)
                    End If
                ElseIf ch = """"c Then
                    entreAspas = True
                ElseIf ch = separador Then
                    campos.Add(atual.ToString)
                    atual.Clear()
                Else
                    atual.Append(ch)
                End If
                i += 1
            Loop
            campos.Add(atual.ToString)
            Return campos
        End Function

        ' The other processes whose name or main window title passes the test; the program's own
        ' process is never among them.
        Private Function ProcessosAlvo(ByVal corresponde As Func(Of String, Boolean)) As List(Of Process)
            Dim alvos As New List(Of Process)
            Dim atual As Integer = Process.GetCurrentProcess().Id
            For Each p As Process In Process.GetProcesses()
                Try
                    If p.Id = atual Then Continue For
                    If corresponde(p.ProcessName) OrElse corresponde(p.MainWindowTitle) Then alvos.Add(p)
                Catch ex As Exception
                    ' A process that ended or is not ours to read is left alone.
                End Try
            Next
            Return alvos
        End Function

        ' Ends the processes: killed at once when forcar is True, asked to close their main window
        ' otherwise.
        Private Sub EncerrarProcessos(ByVal alvos As List(Of Process), ByVal forcar As Boolean)
            For Each p As Process In alvos
                Try
                    If forcar Then
                        p.Kill()
                    Else
                        p.CloseMainWindow()
                    End If
                Catch ex As Exception
                    ' Already ended, or not allowed: nothing more to do for this one.
                End Try
            Next
        End Sub

        ''' <summary>
        ''' Ends the program's other running processes whose name or main window title is
        ''' <paramref name="nomeProcesso"/> (case is ignored; "view.libera" ends View.Libera):
        ''' killed when <paramref name="forcar"/> is True, asked to close otherwise. The current
        ''' process is never ended.
        ''' </summary>
        Public Sub EliminarProcesso_Windows(ByVal nomeProcesso As String, Optional ByVal forcar As Boolean = True)
            If String.IsNullOrEmpty(nomeProcesso) Then Exit Sub
            EncerrarProcessos(ProcessosAlvo(Function(n) String.Equals(n, nomeProcesso, StringComparison.OrdinalIgnoreCase)), forcar)
        End Sub

        ''' <summary>
        ''' As EliminarProcesso_Windows, for every process whose name or main window title contains
        ''' <paramref name="parteDoNome"/> (case is ignored).
        ''' </summary>
        Public Sub EliminarProcesso_Windows_2(ByVal parteDoNome As String, Optional ByVal forcar As Boolean = True)
            If String.IsNullOrEmpty(parteDoNome) Then Exit Sub
            EncerrarProcessos(ProcessosAlvo(Function(n) n IsNot Nothing AndAlso n.IndexOf(parteDoNome, StringComparison.OrdinalIgnoreCase) >= 0), forcar)
        End Sub

        ''' <summary>As EliminarProcesso_Windows, for the updater's process.</summary>
        Public Sub EliminarProcesso_WindowsAtualizador(ByVal nomeProcesso As String, Optional ByVal forcar As Boolean = True)
            EliminarProcesso_Windows(nomeProcesso, forcar)
        End Sub

        ''' <summary>
        ''' True when the machine has a working network connection; with an
        ''' <paramref name="endereco"/> (an http(s) address), also when that address answers within
        ''' five seconds, through <paramref name="proxy"/> and <paramref name="credenciais"/> where
        ''' given. Any failure gives False.
        ''' </summary>
        Public Function Verificar_conexion_a_internet(ByVal endereco As String,
                                                      Optional ByVal proxy As IWebProxy = Nothing,
                                                      Optional ByVal credenciais As ICredentials = Nothing) As Boolean
            Try
                If Not NetworkInterface.GetIsNetworkAvailable() Then Return False
                If String.IsNullOrEmpty(endereco) Then Return True
                Dim pedido As HttpWebRequest = CType(WebRequest.Create(endereco), HttpWebRequest)
                pedido.Method = "HEAD"
                pedido.Timeout = 5000
                If proxy IsNot Nothing Then pedido.Proxy = proxy
                If credenciais IsNot Nothing Then pedido.Credentials = credenciais
                Using resposta As WebResponse = pedido.GetResponse()
                    Return True
                End Using
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Writes <paramref name="chave"/>=<paramref name="valor"/> in the section [<paramref name="secao"/>]
        ''' of the INI file <paramref name="arquivo"/>, as the Windows profile functions do: the key's
        ''' line is replaced where it exists (section and key names ignore case), the key is added at
        ''' the end of its section otherwise, and the section and the file are created where missing.
        ''' </summary>
        Public Sub WriteINI(ByVal secao As String, ByVal chave As String, ByVal valor As String, ByVal arquivo As String)
            Dim linhas As New List(Of String)
            If File.Exists(arquivo) Then linhas.AddRange(File.ReadAllLines(arquivo, Encoding.Default))
            Dim inicio As Integer = -1
            For i As Integer = 0 To linhas.Count - 1
                If String.Equals(linhas(i).Trim, "[" & secao & "]", StringComparison.OrdinalIgnoreCase) Then inicio = i : Exit For
            Next
            Dim novaLinha As String = chave & "=" & If(valor, "")
            If inicio < 0 Then
                linhas.Add("[" & secao & "]")
                linhas.Add(novaLinha)
            Else
                Dim fim As Integer = linhas.Count
                For i As Integer = inicio + 1 To linhas.Count - 1
                    If linhas(i).Trim.StartsWith("[") Then fim = i : Exit For
                Next
                Dim achou As Boolean = False
                For i As Integer = inicio + 1 To fim - 1
                    Dim igual As Integer = linhas(i).IndexOf("="c)
                    If igual > 0 AndAlso String.Equals(linhas(i).Substring(0, igual).Trim, chave, StringComparison.OrdinalIgnoreCase) Then
                        linhas(i) = novaLinha
                        achou = True
                        Exit For
                    End If
                Next
                If Not achou Then
                    ' After the section's last non-blank line.
                    Dim pos As Integer = fim
                    Do While pos - 1 > inicio AndAlso linhas(pos - 1).Trim = ""
                        pos -= 1
                    Loop
                    linhas.Insert(pos, novaLinha)
                End If
            End If
            File.WriteAllLines(arquivo, linhas, Encoding.Default)
        End Sub

    End Module

End Namespace
