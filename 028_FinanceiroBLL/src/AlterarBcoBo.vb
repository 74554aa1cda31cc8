Imports Key.Entidades
Imports Financeiro.DAL

''' <summary>
''' Updates a bank account through AlterarBcoDao. Errors surface as AlterarBcoExceptions.
''' </summary>
Public Class AlterarBcoBo

    Public _Bco As Bco

    Dim _AlterarBco As AlterarBcoDao

    Public Function AlterarBco() As Boolean
        Try
            _AlterarBco = New AlterarBcoDao
            _AlterarBco._Bco = _Bco

            AlterarBco = _AlterarBco.AlterarBco()

        Catch ex As Exception
            Throw New AlterarBcoExceptions(ex.Message)
        Finally
            _AlterarBco = Nothing
            GC.Collect()
        End Try
    End Function
End Class
