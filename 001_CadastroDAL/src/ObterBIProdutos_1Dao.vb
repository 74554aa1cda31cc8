' Counts products in four stock and price situations with one query and returns them as a DataSet.
' Its table has one row per situation, with the count in Quantidade and the label in XValor. The
' method opens the shared Loguin.DAL connection, fills the DataSet through an OleDbDataAdapter,
' and releases the adapter, command and connection in Finally.
Imports System.Data.OleDb
Imports Key.Entidades

Public Class ObterBIProdutos_1Dao

    Dim Ds As DataSet
    Dim Command = New OleDbCommand()
    Dim _oledap As OleDbDataAdapter = Nothing


    Public Function ObterBIProdutos_1() As DataSet
        Try
            Ds = Nothing
            Dim _sqlAuxiliar As String = ""
            Dim _DAtaAuxiliar As Date = DateValue(DateTime.Now)
            _sqlAuxiliar = "#" & _DAtaAuxiliar.ToString("MM/dd/yyyy") & "#"
            Loguin.DAL.Conexao.Conectar()
            Command.Connection = Loguin.DAL.Conexao.connection
            Dim _SQL As String = ""
            ' Each branch counts on its own, so one product can appear in several rows. Fisico 3
            ' with QMinimo 5 counts as Abaixo do Mínimo, while Fisico 0 is not counted there
            ' because that branch needs Fisico above 0.
            _SQL = " SELECT Count(PRODUTO.CProd) AS Quantidade , 'Sem Estoque' as XValor  FROM PRODUTO  WHERE  PRODUTO.Fisico =0 " & _
                    "  UNION " & _
                   " SELECT Count(PRODUTO.CProd) AS Quantidade , 'Estoque Negativo' as XValor  FROM PRODUTO WHERE  PRODUTO.Fisico <0  " & _
                   "  UNION  " & _
                   "  SELECT Count(PRODUTO.CProd) AS Quantidade , 'Abaixo do Mínimo' as XValor  FROM PRODUTO   WHERE  PRODUTO.Fisico>0  and PRODUTO.QMinimo >0 and (PRODUTO.Fisico < PRODUTO.QMinimo)    " & _
                   "  UNION  " & _
                   " Select Count(PRODUTO.CProd) As Quantidade , 'Sem Valor de Venda' as XValor  FROM PRODUTO  WHERE  PRODUTO.Venda <=0 "
            Command.CommandText = _SQL
            _oledap = New OleDbDataAdapter(Command)
            Ds = New DataSet
            _oledap.Fill(Ds)
            Return Ds
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            If _oledap IsNot Nothing Then
                _oledap.Dispose()
                _oledap = Nothing
            End If
            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Loguin.DAL.Conexao.Desconectar()
        End Try
    End Function
End Class
