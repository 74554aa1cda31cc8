' Checks how the NF-e generator totals a note, through a subclass that exposes its protected
' GetTotal. The Item helper builds an item with ICMS00 tax values and non-taxed PIS and COFINS.
' The test writes a versions file into a temporary folder, builds the generator with an executable
' path in that folder and totals two items. It then serializes the total to XML and reads the
' ICMSTot fields, and the folder is deleted afterwards.
Imports System.IO
Imports NFe.Classes.Informacoes.Detalhe
Imports NFe.Classes.Informacoes.Detalhe.Tributacao
Imports NFe.Classes.Informacoes.Detalhe.Tributacao.Estadual
Imports NFe.Classes.Informacoes.Detalhe.Tributacao.Federal
Imports Solar.Fiscal
Imports Xunit

Public Class SolarFiscalTests

    ''' <summary>Opens the protected totalling of the NF-e generator.</summary>
    Private Class Gerador
        Inherits GerarXMLNF
        Public Sub New(executavel As String)
            MyBase.New(executavel)
        End Sub
        Public Function Total(produtos As List(Of det)) As NFe.Classes.Informacoes.Total.total
            Return GetTotal(produtos)
        End Function
    End Class

    Private Shared Function Item(vProd As Decimal, vDesc As Decimal?, vBC As Decimal, vICMS As Decimal) As det
        Return New det With {
            .prod = New prod With {.vProd = vProd, .vDesc = vDesc},
            .imposto = New imposto With {
                .ICMS = New ICMS With {.TipoICMS = New ICMS00 With {.vBC = vBC, .vICMS = vICMS}},
                .PIS = New PIS With {.TipoPIS = New PISNT()},
                .COFINS = New COFINS With {.TipoCOFINS = New COFINSNT()}}}
    End Function

    <Fact>
    Public Sub NFeTotalsSumTheItemsAndTakeTheDiscountOffTheNote()
        Dim pasta = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(pasta)
        Try
            ' The versions file goes in the same folder as the executable path handed to the
            ' generator below.
            File.WriteAllText(Path.Combine(pasta, "VersoesPadrao.xml"), "<Versoes><VersaoP1>4.00</VersaoP1></Versoes>")
            ' Two items: 100 with a discount of 10 and ICMS 18, and 50 with no discount and ICMS
            ' 9.
            Dim total = New Gerador(Path.Combine(pasta, "uninfe.exe")).Total(New List(Of det) From {Item(100D, 10D, 100D, 18D), Item(50D, Nothing, 50D, 9D)})
            Dim xml = XElement.Parse(FuncoesXml.ClasseParaXmlString(total))
            Dim tot = xml.Descendants().First(Function(e) e.Name.LocalName = "ICMSTot")
            ' Looks up one child of ICMSTot by local name, ignoring the XML namespace.
            Dim v = Function(nome As String) tot.Elements().Single(Function(e) e.Name.LocalName = nome).Value
            ' vProd is 100 plus 50, which gives 150. vDesc only counts the 10, since the second
            ' item has none.
            Assert.Equal("150.00", v("vProd"))
            Assert.Equal("10.00", v("vDesc"))
            Assert.Equal("150.00", v("vBC"))
            Assert.Equal("27.00", v("vICMS"))
            ' vNF is 150 minus the 10 discount, which gives 140. vICMS is 18 plus 9, which gives
            ' 27.
            Assert.Equal("140.00", v("vNF"))
        Finally
            Directory.Delete(pasta, True)
        End Try
    End Sub
End Class
