Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Namespace Solar.Extencao

    ' Encryption of the values that the program keeps in its tables and INI files (the users'
    ' passwords, the fields of the local registration key).
    '
    ' EncryptINI/DecryptINI are this program's own symmetric scheme: AES-256 in CBC mode, the key
    ' and the IV both derived from the caller's key text with SHA-256, the result in Base64. The
    ' same text and key always give the same result, because the login and the password change
    ' compare EncryptINI of what was typed with the stored value. Values written by any other
    ' scheme are not read by DecryptINI.
    '
    ' CriptSenha is used only to make registration-key material (VerificaCliente, frmColetarChave):
    ' it is a one-way digest, and DeCriptSenha, which the tax-file screens call to read the CNPJ of a
    ' registration key, decodes nothing and gives "", so the registration checks that compare its
    ' result find no match and refuse.
    Partial Public Module ExtencaoSolar

        ' Key (32 bytes) and IV (16 bytes) of the AES scheme, both from the caller's key text.
        Private Function ChaveAes(ByVal chave As String, ByRef iv As Byte()) As Byte()
            Using sha As SHA256 = SHA256.Create()
                Dim k As Byte() = sha.ComputeHash(Encoding.UTF8.GetBytes("INI:" & If(chave, "")))
                iv = sha.ComputeHash(Encoding.UTF8.GetBytes("IV:" & If(chave, ""))).Take(16).ToArray()
                Return k
            End Using
        End Function

        ''' <summary>
        ''' Encrypts <paramref name="texto"/> with <paramref name="chave"/> (see the notes at the top
        ''' of this file); DecryptINI with the same key gives the text back. Nothing counts as "".
        ''' </summary>
        Public Function EncryptINI(ByVal texto As String, ByVal chave As String) As String
            Dim iv As Byte() = Nothing
            Dim k As Byte() = ChaveAes(chave, iv)
            Using aes As Aes = Aes.Create()
                aes.Key = k
                aes.IV = iv
                aes.Mode = CipherMode.CBC
                aes.Padding = PaddingMode.PKCS7
                Using cifrador As ICryptoTransform = aes.CreateEncryptor()
                    Dim dados As Byte() = Encoding.UTF8.GetBytes(If(texto, ""))
                    Return Convert.ToBase64String(cifrador.TransformFinalBlock(dados, 0, dados.Length))
                End Using
            End Using
        End Function

        ''' <summary>
        ''' The text that EncryptINI encrypted with the same <paramref name="chave"/>; "" when the
        ''' value is empty, is not such a text or was encrypted with another key.
        ''' </summary>
        Public Function DecryptINI(ByVal texto As String, ByVal chave As String) As String
            If String.IsNullOrEmpty(texto) Then Return ""
            Try
                Dim iv As Byte() = Nothing
                Dim k As Byte() = ChaveAes(chave, iv)
                Dim dados As Byte() = Convert.FromBase64String(texto.Trim)
                Using aes As Aes = Aes.Create()
                    aes.Key = k
                    aes.IV = iv
                    aes.Mode = CipherMode.CBC
                    aes.Padding = PaddingMode.PKCS7
                    Using decifrador As ICryptoTransform = aes.CreateDecryptor()
                        Return Encoding.UTF8.GetString(decifrador.TransformFinalBlock(dados, 0, dados.Length))
                    End Using
                End Using
            Catch ex As Exception
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' A one-way digest of the text: 64 upper-case hexadecimal characters (SHA-256). Nothing
        ''' counts as "".
        ''' </summary>
        Public Function CriptSenha(ByVal texto As String) As String
            Using sha As SHA256 = SHA256.Create()
                Dim hash As Byte() = sha.ComputeHash(Encoding.UTF8.GetBytes(If(texto, "")))
                Return BitConverter.ToString(hash).Replace("-", "")
            End Using
        End Function

        ''' <summary>
        ''' Always "": CriptSenha is one-way, and no registration-key field is decoded here (see the
        ''' notes at the top of this file).
        ''' </summary>
        Public Function DeCriptSenha(ByVal texto As String) As String
            Return ""
        End Function

    End Module

End Namespace
