' The settings of SolarTextBox2 and SolarTextBox_ under the namespace's own names
' (Solar.Core.TipoCampo.Valor, Solar.Core.Enumerations.WaterMarkOP.Sim, Solar.Core.bool.True): each
' name is a namespace whose module holds constants of SolarTextBox_'s enumerations, so that it hides
' neither those enumerations in a file that imports SolarTextBox_ nor any other type.

Namespace TipoCampo
    ''' <summary>
    ''' Visual Basic lifts a module's members into its enclosing namespace, so designer code can
    ''' write TipoCampo.Valor without naming TipoCampoNomes.
    ''' </summary>
    Public Module TipoCampoNomes
        ''' <summary>
        ''' Each constant is typed as the SolarTextBox_ enumeration itself, so it can be assigned
        ''' straight to MEUTipodeCampo with no conversion.
        ''' </summary>
        Public Const Normal As SolarTextBox_.TipoCampo = SolarTextBox_.TipoCampo.Normal
        Public Const Valor As SolarTextBox_.TipoCampo = SolarTextBox_.TipoCampo.Valor
        Public Const Alfanumerico_com_Ponto_Alem_Acento As SolarTextBox_.TipoCampo = SolarTextBox_.TipoCampo.Alfanumerico_com_Ponto_Alem_Acento
        Public Const Dinheiro As SolarTextBox_.TipoCampo = SolarTextBox_.TipoCampo.Dinheiro
        Public Const PERMITE_TUDO As SolarTextBox_.TipoCampo = SolarTextBox_.TipoCampo.PERMITE_TUDO
    End Module
End Namespace

Namespace BloqueiaDigitacao
    Public Module BloqueiaDigitacaoNomes
        Public Const Sim As SolarTextBox_.BloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.Sim
        Public Const Bloqueia_Sim As SolarTextBox_.BloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.Bloqueia_Sim
        Public Const Nao As SolarTextBox_.BloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.Nao
    End Module
End Namespace

Namespace Obrigatorio
    Public Module ObrigatorioNomes
        Public Const Nao As SolarTextBox_.Obrigatorio = SolarTextBox_.Obrigatorio.Nao
        Public Const Sim_Bloqueia As SolarTextBox_.Obrigatorio = SolarTextBox_.Obrigatorio.Sim_Bloqueia
    End Module
End Namespace

Namespace MetroTextBoxSize
    Public Module MetroTextBoxSizeNomes
        Public Const Small As SolarTextBox_.MetroTextBoxSize = SolarTextBox_.MetroTextBoxSize.Small
        Public Const Big As SolarTextBox_.MetroTextBoxSize = SolarTextBox_.MetroTextBoxSize.Big
        Public Const Medium As SolarTextBox_.MetroTextBoxSize = SolarTextBox_.MetroTextBoxSize.Medium
    End Module
End Namespace

Namespace Enumerations
Namespace WaterMarkOP
    ''' <summary>
    ''' Nesting this namespace inside Enumerations gives the two-level path
    ''' Enumerations.WaterMarkOP.Sim that the designers write.
    ''' </summary>
    Public Module WaterMarkOPNomes
        Public Const Sim As SolarTextBox_.WaterMarkOP = SolarTextBox_.WaterMarkOP.Sim
        ''' <summary>
        ''' The brackets are needed because On is a reserved word in Visual Basic.
        ''' </summary>
        Public Const [on] As SolarTextBox_.WaterMarkOP = SolarTextBox_.WaterMarkOP.[on]
        Public Const Mascara As SolarTextBox_.WaterMarkOP = SolarTextBox_.WaterMarkOP.Mascara
    End Module
End Namespace
End Namespace

Namespace bool
    Public Module boolNomes
        ''' <summary>
        ''' The name True is typed as Obrigatorio, not Boolean, so bool.True can only be assigned to
        ''' a property such as MEUObrigatorio, where it means Sim.
        ''' </summary>
        Public Const [True] As SolarTextBox_.Obrigatorio = SolarTextBox_.Obrigatorio.Sim
    End Module
End Namespace
