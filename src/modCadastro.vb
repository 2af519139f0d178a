' Declares the modCadastro module, which holds no members.
Imports Apoio.UI
Imports Modulos.classPrincipal
Imports ADODB
Imports Modulos.classMySQL

Module modCadastro

End Module
