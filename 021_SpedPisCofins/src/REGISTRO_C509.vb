''' <summary>
''' Writes one C509 line: "|C509|", then NUM_PROC and IND_PROC (the latter converted through CStr),
''' each followed by "|".
''' </summary>
Public Class REGISTRO_C509

#Region "Declaração das Variáveis"
    Public Property NUM_PROC As String
    Public Property IND_PROC As T_IND_PROC

#End Region

#Region "Funções Públicas"


    Public Function RetornaRegistro() As String
        Dim Aux As String = ""

        Aux &= "|C509|"
        Aux &= Me.NUM_PROC & "|"
        Aux &= CStr(Me.IND_PROC) & "|"

        Return Aux
    End Function

#End Region
End Class
