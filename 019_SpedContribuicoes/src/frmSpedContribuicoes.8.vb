' Declares some of the form's controls, held WithEvents so handlers elsewhere in the partial class
' can bind through Handles, plus three nested property holders for CST/CFOP code pairs and
' document entries.
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports System.Drawing.Imaging
Imports System.Security.Cryptography
Imports System.Threading
Imports System.Threading.Thread
Imports Cadastros
Imports Cadastros.CadastroClienteBLL
Imports Solar.Core
Imports Utils
Imports VendasBLL
Imports VendasBLL.VendaBLL
Imports Vendas.Entidades
Imports _0015
Imports SpedPisCofins
Imports Sped
Imports Wait.BLL.Wait

Partial Public Class frmSpedContribuicoes
    Inherits System.Windows.Forms.Form

    Public WithEvents SolarPanel1 As Solar.Core.SolarPanel
    Public WithEvents SolarBarraMenu As Solar.Core.SolarPanel
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Private WithEvents SolarUIButtonRodape1 As Solar.Core.SolarUIButtonRodape
    Private WithEvents btnBuscarFoto As Solar.Core.SolarUIButtonRodape

    ''' <summary>
    ''' Every property starts at an empty string or zero, so an unset instance never returns
    ''' Nothing.
    ''' </summary>
    Public Class CSTCFOP
        Property CST As String = ""
        Property CCFOP As String = ""
        Property ALIQICMS As Double = 0
    End Class
    Public Class NOTASC100
        Property DOC As String = ""
        Property CCLIFOR As Integer = 0
    End Class
    ''' <summary>
    ''' Same two codes as CSTCFOP, without the ALIQICMS rate.
    ''' </summary>
    Public Class _CSTCFOP
        Property CST As String = ""
        Property CCFOP As String = ""
    End Class

End Class
