' The users' screen of the main program (frmCadUsuarios) declares fields of these types and calls
' no member of them, so they hold none.

Public Class ListarTodosUsuarioBo
End Class

Public Class ObterDadosUsuarioBo
End Class

Public Class AlterarDadosUsuarioBo
End Class

Public Class IncluirDadosUsuarioBo
End Class

Public Class IncluirHistoricoSenhaBo
End Class

Public Class EnviarDadosUsuarioAoSincronizarBo
End Class

Public Class AlterarDadosUsuarioSincronizacaoSHBo
End Class

Public Class ObterIdUsuarioNovoBo
End Class

Public Class AlterarDadosUsuarioCloudBo
End Class
