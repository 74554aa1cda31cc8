''' <summary>
''' The main menu's weather box for the company's town (CIdade, UF). No weather service is
''' reachable from the program, so once Ligado it shows the town with "Previsão indisponível"
''' and DEURUIM (the forecast failed) is set.
''' </summary>
Public Class PrevisaoDoTempo
    Inherits UserControl

    Private ReadOnly _lblPrevisao As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter,
                                                     .AutoEllipsis = True, .BackColor = Color.Transparent}
    Private _cidade As String = ""
    Private _uf As String = ""
    Private _ligado As Boolean

    Public Sub New()
        Controls.Add(_lblPrevisao)
    End Sub

    ''' <summary>The town of the forecast.</summary>
    Public Property CIdade As String
        Get
            Return _cidade
        End Get
        Set(value As String)
            _cidade = If(value, "")
            Atualizar()
        End Set
    End Property

    ''' <summary>The state (UF) of the town.</summary>
    Public Property UF As String
        Get
            Return _uf
        End Get
        Set(value As String)
            _uf = If(value, "")
            Atualizar()
        End Set
    End Property

    ''' <summary>Whether the box looks the forecast up.</summary>
    Public Property Ligado As Boolean
        Get
            Return _ligado
        End Get
        Set(value As Boolean)
            _ligado = value
            Atualizar()
        End Set
    End Property

    ''' <summary>Whether the last look-up failed.</summary>
    Public Property DEURUIM As Boolean

    Private Sub Atualizar()
        Dim local As String = (_cidade.Trim & If(_uf.Trim <> "", " - " & _uf.Trim, "")).Trim
        If _ligado Then
            DEURUIM = True
            _lblPrevisao.Text = local & If(local <> "", vbCrLf, "") & "Previsão indisponível"
        Else
            _lblPrevisao.Text = local
        End If
    End Sub

End Class
