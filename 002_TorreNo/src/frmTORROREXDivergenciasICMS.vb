Imports System.Data.OleDb

Partial Public Class frmTORROREXDivergenciasICMS


    'Para os botões de Relatórios somente quebras, mas manter sua situação
    'Para pegar o caption dos botões dos menus em string
    'Para gerar numeração dos ajustes
    'SINALIZADOR QUE PERMITE MONTAR DIVERGENCIAS PARA BOTOES DE SAT
    'ESSA VARIAVEL GUARDA A CONDICAO DE SOMENTE DIVERGENCIA SOLICITADA PELO USUARIO NO MONITOR DE NFS EMITIDAS (SAIDAS)
    'RELATORIO DE AJUSTES PARA COMBUSTÍVEL (REG. C181) E PARA REG. C111 (DIFERIMENTO)
    'Caso a marca seja STHIHL essa lista deverá sair somente itens ST da tributação garantindo o crédito do ICMS ST
End Class
