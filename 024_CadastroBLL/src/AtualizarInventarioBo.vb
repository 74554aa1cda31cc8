' Records a movement for product Cprod, passing old, moved and resulting physical and fiscal
' quantities to a new AtualizarInventarioDao; a False result or any error becomes
' AtualizarInventarioExceptions.
Imports System.Data.SqlClient


Imports Key.Entidades
Imports Cadastro.DAL

Public Class AtualizarInventarioBo
    Dim _AlterarInventario As AtualizarInventarioDao
    Function AtualizarInventario(Cprod As Integer, DEmis As DateTime, Doc As String, Tipo As String, FisicoOLD As Double, FiscalOlD As Double, FisicoMOV As Double, FiscalMOV As Double, FisicoAT As Double, FiscalAT As Double, Optional _odoc As String = "") As Boolean
        Dim bln As Boolean = False
        Try
            _AlterarInventario = New AtualizarInventarioDao()
            ' A non-blank _odoc replaces Doc, so Doc "123" with _odoc "NF-9" sends "NF-9" in both
            ' arguments; blank keeps Doc.
            If _odoc.Trim <> "" Then Doc = _odoc
            bln = _AlterarInventario.AtualizarInventario(Cprod, DEmis, Doc, Tipo, FisicoOLD, FiscalOlD, FisicoMOV, FiscalMOV, FisicoAT, FiscalAT, _odoc)

            If bln = False Then Throw New AtualizarInventarioExceptions
            Return bln
        Catch ex As Exception
            Throw New AtualizarInventarioExceptions(ex.Message)
        Finally
            _AlterarInventario = Nothing
            GC.Collect()
        End Try
    End Function
End Class
