' Checks the EFD PIS/COFINS text writer. GeraArquivo builds an EFD aimed at a temporary file, lets
' the caller fill its registers, writes the file and returns its lines after deleting it. One test
' nests a SAT summary under an establishment and checks where its child lines land and how block 9
' counts them. The other checks that single registers render as pipe-delimited lines that start
' with their own code.
Imports System.IO
Imports SpedPisCofins
Imports Xunit

Public Class SpedPisCofinsTests
    Private Shared Function GeraArquivo(preenche As Action(Of EFD)) As String()
        Dim arquivo As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".txt")
        Dim efd As New EFD(arquivo)
        preenche(efd)
        ' The file is written only here, after the caller has filled every register.
        efd.GeraArquivo()
        Dim linhas As String() = File.ReadAllLines(arquivo)
        File.Delete(arquivo)
        Return linhas
    End Function

    <Fact>
    Public Sub SatSummaryWritesItsItemsAndProcessesAndCountsThemInBlock9()
        Dim linhas = GeraArquivo(Sub(efd)
                                     Dim c010 As New REGISTRO_C010 With {.CNPJ = "12345678000195"}
                                     Dim c860 As New REGISTRO_C860 With {.COD_MOD = "59", .NR_SAT = "1"}
                                     c860.REG_C880.Add(New REGISTRO_C880 With {.COD_ITEM = "001", .CFOP = "5102", .CST_PIS = "04", .CST_COFINS = "04"})
                                     c860.REG_C890.Add(New REGISTRO_C890 With {.NUM_PROC = "77"})
                                     c010.REG_C860.Add(c860)
                                     efd.BLC_C.REG_C010.Add(c010)
                                 End Sub)
        Dim c860At = Array.FindIndex(linhas, Function(l) l.StartsWith("|C860|"))
        ' Greater than zero means C860 was found and is not the first line.
        Assert.True(c860At > 0)
        ' The C880 item and the C890 process line follow directly after their C860 parent.
        Assert.StartsWith("|C880|001|5102|", linhas(c860At + 1))
        Assert.StartsWith("|C890|77|", linhas(c860At + 2))
        Assert.Single(linhas, Function(l) l.StartsWith("|C880|"))
        ' Each 9900 line names a register and how many times it appears, which here is once each.
        Assert.Contains("|9900|C890|1|", linhas)
        Assert.Contains("|9900|C880|1|", linhas)
        ' The closing 9999 line counts every line in the file, itself included.
        Assert.Equal("|9999|" & linhas.Length & "|", linhas.Last())
    End Sub

    <Fact>
    Public Sub RegisterLinesStartWithTheirOwnCode()
        Assert.StartsWith("|C120|", New REGISTRO_C120().RetornaRegistro())
        Assert.StartsWith("|C381|", New REGISTRO_C381().RetornaRegistro())
        ' Fields come out in order between pipes, with a pipe at each end.
        Assert.Equal("|0190|UN|UNIDADE|", New REGISTRO_0190 With {.UNID = "UN", .DESCR = "UNIDADE"}.RetornaRegistro())
    End Sub
End Class
