Imports System.Data
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports TORROREXFuncoes
Imports System.Security.Permissions

Partial Public Class CalculoSimplesNacional
#Region "Criar tabelas"

#Region "SALVAR ANEXO 1"
    Public Function SalvaAnexo1(datagrid As DataGridView, CaixaEntrada As String, Ano As String, Mes As String,
                                Aba As String, Anexo As String)
        SalvaAnexo1 = False

        DB.ConnectionString = Diversos.ConnectionStringDB
        cmd.Connection = DB

        If DB.State = ConnectionState.Closed Then DB.Open()
        ' The delete and the inserts share one transaction: closing DB without Commit rolls both back.
        cmd.Transaction = DB.BeginTransaction

        If ApagaTabela(CaixaEntrada, Ano, Mes, Anexo, Aba) = False Then
            DB.Close()
            Exit Function
        End If

        Try
            cmd.Parameters.Clear()
            For a = 0 To datagrid.Rows.Count - 1

                Dim RelacaoImpostosLocal As String =
                        CStr(datagrid.Rows(a).Cells("rOpcaoCofins").Value)
                Dim OpcaoCSLL As String = CStr(datagrid.Rows(a).Cells("rOpcaoCSLL").Value)
                Dim OpcaoICMS As String = CStr(datagrid.Rows(a).Cells("rOpcaoICMS").Value)
                Dim OpcaoCPP As String = CStr(datagrid.Rows(a).Cells("rOpcaoCPP").Value)
                Dim OpcaoIRPJ As String = CStr(datagrid.Rows(a).Cells("rOpcaoIRPJ").Value)
                Dim OpcaoPIS As String = CStr(datagrid.Rows(a).Cells("rOpcaoPIS").Value)
                Dim OpcaoIPI As String = CStr(datagrid.Rows(a).Cells("rOpcaoIPI").Value)
                Dim OpcaoISS As String = CStr(datagrid.Rows(a).Cells("rOpcaoISS").Value)
                Dim UF As String = CStr(datagrid.Rows(a).Cells("rUF").Value)
                Dim Municipio As String = CStr(datagrid.Rows(a).Cells("rMunicipio").Value)
                Dim BaseCalculo As Double = CDbl(datagrid.Rows(a).Cells("rBaseCalculo").Value)
                Dim AliquotaGeral As Double = CDbl(datagrid.Rows(a).Cells("rAliquotaGeral").Value)
                Dim ValorTotalApurado As Double = CDbl(datagrid.Rows(a).Cells("rValorTotalImposto").Value)
                Dim Origem As String = CStr(datagrid.Rows(a).Cells("rOrigem").Value)
                Dim UsuarioCalculo As String = CStr(datagrid.Rows(a).Cells("rUsuarioCalculo").Value)


                If BaseCalculo = 0 Then Continue For

                Dim OpcaoCofinsSuspensaoMotivo As String = ""
                Dim OpcaoCofinsSuspensaoProcesso As String = ""
                Dim OpcaoCofinsSuspensaoVara As String = ""
                Dim OpcaoCofinsSuspensaoUF As String = ""
                Dim OpcaoCofinsSuspensaoCodigoCidade As String = ""
                Dim OpcaoCofinsSuspensaoCertificadoTanque As String = ""
                If RelacaoImpostosLocal = "Exigibilidade Suspensa" Then
                    OpcaoCofinsSuspensaoMotivo =
                        CStr(IIf(IsDBNull(datagrid.Rows(a).Cells("rOpcaoCofinsSuspensaoMotivo").Value), "",
                                 datagrid.Rows(a).Cells("rOpcaoCofinsSuspensaoMotivo").Value))
                    OpcaoCofinsSuspensaoProcesso =
                        CStr(IIf(IsDBNull(datagrid.Rows(a).Cells("rOpcaoCofinsSuspensaoProcesso").Value), "",
                                 datagrid.Rows(a).Cells("rOpcaoCofinsSuspensaoProcesso").Value))
                    OpcaoCofinsSuspensaoVara =
                        CStr(IIf(IsDBNull(datagrid.Rows(a).Cells("rOpcaoCofinsSuspensaoVara").Value), "",
                                 datagrid.Rows(a).Cells("rOpcaoCofinsSuspensaoVara").Value))
                    OpcaoCofinsSuspensaoUF =
                        CStr(IIf(IsDBNull(datagrid.Rows(a).Cells("rOpcaoCofinsSuspensaoUF").Value), "",
                                 datagrid.Rows(a).Cells("rOpcaoCofinsSuspensaoUF").Value))
                    OpcaoCofinsSuspensaoCodigoCidade =
                        CStr(IIf(IsDBNull(datagrid.Rows(a).Cells("rOpcaoCofinsSuspensaoCodigoCidade").Value), "",
                                 datagrid.Rows(a).Cells("rOpcaoCofinsSuspensaoCodigoCidade").Value))
                    OpcaoCofinsSuspensaoCertificadoTanque = CStr(0)
                    If IsDBNull(datagrid.Rows(a).Cells("rOpcaoCofinsSuspensaoComDeposito").Value) = False Then
                        If datagrid.Rows(a).Cells("rOpcaoCofinsSuspensaoComDeposito").Value = True Then _
                            OpcaoCofinsSuspensaoCertificadoTanque = CStr(1)
                    End If
                End If

                Dim OpcaoCSLLSuspensaoMotivo As String = ""
                Dim OpcaoCSLLSuspensaoProcesso As String = ""
                Dim OpcaoCSLLSuspensaoVara As String = ""
                Dim OpcaoCSLLSuspensaoUF As String = ""
                Dim OpcaoCSLLSuspensaoCodigoCidade As String = ""
                Dim OpcaoCSLLSuspensaoCertificadoTanque As String = ""
                If OpcaoCSLL = "Exigibilidade Suspensa" Then
                    OpcaoCSLLSuspensaoMotivo =
                        CStr(IIf(IsDBNull(datagrid.Rows(a).Cells("rOpcaoCSLLSuspensaoMotivo").Value), "",
                                 datagrid.Rows(a).Cells("rOpcaoCSLLSuspensaoMotivo").Value))
                    OpcaoCSLLSuspensaoProcesso =
                        CStr(IIf(IsDBNull(datagrid.Rows(a).Cells("rOpcaoCSLLSuspensaoProcesso").Value), "",
                                 datagrid.Rows(a).Cells("rOpcaoCSLLSuspensaoProcesso").Value))
                    OpcaoCSLLSuspensaoVara =
                        CStr(IIf(IsDBNull(datagrid.Rows(a).Cells("rOpcaoCSLLSuspensaoVara").Value), "",
                                 datagrid.Rows(a).Cells("rOpcaoCSLLSuspensaoVara").Value))
                    OpcaoCSLLSuspensaoUF =
                        CStr(IIf(IsDBNull(datagrid.Rows(a).Cells("rOpcaoCSLLSuspensaoUF").Value), "",
                                 datagrid.Rows(a).Cells("rOpcaoCSLLSuspensaoUF").Value))
                    OpcaoCSLLSuspensaoCodigoCidade =
                        CStr(IIf(IsDBNull(datagrid.Rows(a).Cells("rOpcaoCSLLSuspensaoCodigoCidade").Value), "",
                                 datagrid.Rows(a).Cells("rOpcaoCSLLSuspensaoCodigoCidade").Value))
                    OpcaoCSLLSuspensaoCertificadoTanque = CStr(0)
                    If IsDBNull(datagrid.Rows(a).Cells("rOpcaoCSLLSuspensaoComDeposito").Value) = False Then
                        If datagrid.Rows(a).Cells("rOpcaoCSLLSuspensaoComDeposito").Value = True Then _
                            OpcaoCSLLSuspensaoCertificadoTanque = CStr(1)
                    End If
                End If

                Dim OpcaoICMSSuspensaoMotivo As String = ""
                Dim OpcaoICMSSuspensaoProcesso As String = ""
                Dim OpcaoICMSSuspensaoVara As String = ""
                Dim OpcaoICMSSuspensaoUF As String = ""
                Dim OpcaoICMSSuspensaoCodigoCidade As String = ""
                Dim OpcaoICMSSuspensaoCertificadoTanque As String = ""
                If OpcaoICMS = "Exigibilidade Suspensa" Then
                    OpcaoICMSSuspensaoMotivo =
                        CStr(IIf(IsDBNull(datagrid.Rows(a).Cells("rOpcaoICMSSuspensaoMotivo").Value), "",
                                 datagrid.Rows(a).Cells("rOpcaoICMSSuspensaoMotivo").Value))
                    OpcaoICMSSuspensaoProcesso =
                        CStr(IIf(IsDBNull(datagrid.Rows(a).Cells("rOpcaoICMSSuspensaoProcesso").Value), "",
                                 datagrid.Rows(a).Cells("rOpcaoICMSSuspensaoProcesso").Value))
                    OpcaoICMSSuspensaoVara =
                        CStr(IIf(IsDBNull(datagrid.Rows(a).Cells("rOpcaoICMSSuspensaoVara").Value), "",
                                 datagrid.Rows(a).Cells("rOpcaoICMSSuspensaoVara").Value))
                    OpcaoICMSSuspensaoUF =
                        CStr(IIf(IsDBNull(datagrid.Rows(a).Cells("rOpcaoICMSSuspensaoUF").Value), "",
                                 datagrid.Rows(a).Cells("rOpcaoICMSSuspensaoUF").Value))
                    OpcaoICMSSuspensaoCodigoCidade =
                        CStr(IIf(IsDBNull(datagrid.Rows(a).Cells("rOpcaoICMSSuspensaoCodigoCidade").Value), "",
                                 datagrid.Rows(a).Cells("rOpcaoICMSSuspensaoCodigoCidade").Value))
                    OpcaoICMSSuspensaoCertificadoTanque = CStr(0)
                    If IsDBNull(datagrid.Rows(a).Cells("rOpcaoICMSSuspensaoComDeposito").Value) = False Then
                        If datagrid.Rows(a).Cells("rOpcaoICMSSuspensaoComDeposito").Value = True Then _
                            OpcaoICMSSuspensaoCertificadoTanque = CStr(1)
                    End If
                End If

                Dim OpcaoCPPSuspensaoMotivo As String = ""
                Dim OpcaoCPPSuspensaoProcesso As String = ""
                Dim OpcaoCPPSuspensaoVara As String = ""
                Dim OpcaoCPPSuspensaoUF As String = ""
                Dim OpcaoCPPSuspensaoCodigoCidade As String = ""
                Dim OpcaoCPPSuspensaoCertificadoTanque As String = ""
                If OpcaoCPP = "Exigibilidade Suspensa" Then
                    OpcaoCPPSuspensaoMotivo =
                        CStr(IIf(IsDBNull(datagrid.Rows(a).Cells("rOpcaoCPPSuspensaoMotivo").Value), "",
                                 datagrid.Rows(a).Cells("rOpcaoCPPSuspensaoMotivo").Value))
                    OpcaoCPPSuspensaoProcesso =
                        CStr(IIf(IsDBNull(datagrid.Rows(a).Cells("rOpcaoCPPSuspensaoProcesso").Value), "",
                                 datagrid.Rows(a).Cells("rOpcaoCPPSuspensaoProcesso").Value))
                    OpcaoCPPSuspensaoVara =
                        CStr(IIf(IsDBNull(datagrid.Rows(a).Cells("rOpcaoCPPSuspensaoVara").Value), "",
                                 datagrid.Rows(a).Cells("rOpcaoCPPSuspensaoVara").Value))
                    OpcaoCPPSuspensaoUF =
                        CStr(IIf(IsDBNull(datagrid.Rows(a).Cells("rOpcaoCPPSuspensaoUF").Value), "",
                                 datagrid.Rows(a).Cells("rOpcaoCPPSuspensaoUF").Value))
                    OpcaoCPPSuspensaoCodigoCidade =
                        CStr(IIf(IsDBNull(datagrid.Rows(a).Cells("rOpcaoCPPSuspensaoCodigoCidade").Value), "",
                                 datagrid.Rows(a).Cells("rOpcaoCPPSuspensaoCodigoCidade").Value))
                    OpcaoCPPSuspensaoCertificadoTanque = CStr(0)
                    If IsDBNull(datagrid.Rows(a).Cells("rOpcaoCPPSuspensaoComDeposito").Value) = False Then
                        If datagrid.Rows(a).Cells("rOpcaoCPPSuspensaoComDeposito").Value = True Then _
                            OpcaoCPPSuspensaoCertificadoTanque = CStr(1)
                    End If
                End If

                Dim OpcaoIRPJSuspensaoMotivo As String = ""
                Dim OpcaoIRPJSuspensaoProcesso As String = ""
                Dim OpcaoIRPJSuspensaoVara As String = ""
                Dim OpcaoIRPJSuspensaoUF As String = ""
                Dim OpcaoIRPJSuspensaoCodigoCidade As String = ""
                Dim OpcaoIRPJSuspensaoCertificadoTanque As String = ""
                If OpcaoIRPJ = "Exigibilidade Suspensa" Then
                    OpcaoIRPJSuspensaoMotivo =
                        CStr(IIf(IsDBNull(datagrid.Rows(a).Cells("rOpcaoIRPJSuspensaoMotivo").Value), "",
                                 datagrid.Rows(a).Cells("rOpcaoIRPJSuspensaoMotivo").Value))
                    OpcaoIRPJSuspensaoProcesso =
                        CStr(IIf(IsDBNull(datagrid.Rows(a).Cells("rOpcaoIRPJSuspensaoProcesso").Value), "",
                                 datagrid.Rows(a).Cells("rOpcaoIRPJSuspensaoProcesso").Value))
                    OpcaoIRPJSuspensaoVara =
                        CStr(IIf(IsDBNull(datagrid.Rows(a).Cells("rOpcaoIRPJSuspensaoVara").Value), "",
                                 datagrid.Rows(a).Cells("rOpcaoIRPJSuspensaoVara").Value))
                    OpcaoIRPJSuspensaoUF =
                        CStr(IIf(IsDBNull(datagrid.Rows(a).Cells("rOpcaoIRPJSuspensaoUF").Value), "",
                                 datagrid.Rows(a).Cells("rOpcaoIRPJSuspensaoUF").Value))
                    OpcaoIRPJSuspensaoCodigoCidade =
                        CStr(IIf(IsDBNull(datagrid.Rows(a).Cells("rOpcaoIRPJSuspensaoCodigoCidade").Value), "",
                                 datagrid.Rows(a).Cells("rOpcaoIRPJSuspensaoCodigoCidade").Value))
                    OpcaoIRPJSuspensaoCertificadoTanque = CStr(0)
                    If IsDBNull(datagrid.Rows(a).Cells("rOpcaoIRPJSuspensaoComDeposito").Value) = False Then
                        If datagrid.Rows(a).Cells("rOpcaoIRPJSuspensaoComDeposito").Value = True Then _
                            OpcaoIRPJSuspensaoCertificadoTanque = CStr(1)
                    End If
                End If

                Dim OpcaoPISSuspensaoMotivo As String = ""
                Dim OpcaoPISSuspensaoProcesso As String = ""
                Dim OpcaoPISSuspensaoVara As String = ""
                Dim OpcaoPISSuspensaoUF As String = ""
                Dim OpcaoPISSuspensaoCodigoCidade As String = ""
                Dim OpcaoPISSuspensaoCertificadoTanque As String = ""
                If OpcaoPIS = "Exigibilidade Suspensa" Then
                    OpcaoPISSuspensaoMotivo =
                        CStr(IIf(IsDBNull(datagrid.Rows(a).Cells("rOpcaoPISSuspensaoMotivo").Value), "",
                                 datagrid.Rows(a).Cells("rOpcaoPISSuspensaoMotivo").Value))
                    OpcaoPISSuspensaoProcesso =
                        CStr(IIf(IsDBNull(datagrid.Rows(a).Cells("rOpcaoPISSuspensaoProcesso").Value), "",
                                 datagrid.Rows(a).Cells("rOpcaoPISSuspensaoProcesso").Value))
                    OpcaoPISSuspensaoVara =
                        CStr(IIf(IsDBNull(datagrid.Rows(a).Cells("rOpcaoPISSuspensaoVara").Value), "",
                                 datagrid.Rows(a).Cells("rOpcaoPISSuspensaoVara").Value))
                    OpcaoPISSuspensaoUF =
                        CStr(IIf(IsDBNull(datagrid.Rows(a).Cells("rOpcaoPISSuspensaoUF").Value), "",
                                 datagrid.Rows(a).Cells("rOpcaoPISSuspensaoUF").Value))
                    OpcaoPISSuspensaoCodigoCidade =
                        CStr(IIf(IsDBNull(datagrid.Rows(a).Cells("rOpcaoPISSuspensaoCodigoCidade").Value), "",
                                 datagrid.Rows(a).Cells("rOpcaoPISSuspensaoCodigoCidade").Value))
                    OpcaoPISSuspensaoCertificadoTanque = CStr(0)
                    If IsDBNull(datagrid.Rows(a).Cells("rOpcaoPISSuspensaoComDeposito").Value) = False Then
                        If datagrid.Rows(a).Cells("rOpcaoPISSuspensaoComDeposito").Value = True Then _
                            OpcaoPISSuspensaoCertificadoTanque = CStr(1)
                    End If
                End If

                Dim OpcaoIPISuspensaoMotivo As String = ""
                Dim OpcaoIPISuspensaoProcesso As String = ""
                Dim OpcaoIPISuspensaoVara As String = ""
                Dim OpcaoIPISuspensaoUF As String = ""
                Dim OpcaoIPISuspensaoCodigoCidade As String = ""
                Dim OpcaoIPISuspensaoCertificadoTanque As String = ""
                If OpcaoIPI = "Exigibilidade Suspensa" Then
                    OpcaoIPISuspensaoMotivo =
                        CStr(IIf(IsDBNull(datagrid.Rows(a).Cells("rOpcaoIPISuspensaoMotivo").Value), "",
                                 datagrid.Rows(a).Cells("rOpcaoIPISuspensaoMotivo").Value))
                    OpcaoIPISuspensaoProcesso =
                        CStr(IIf(IsDBNull(datagrid.Rows(a).Cells("rOpcaoIPISuspensaoProcesso").Value), "",
                                 datagrid.Rows(a).Cells("rOpcaoIPISuspensaoProcesso").Value))
                    OpcaoIPISuspensaoVara =
                        CStr(IIf(IsDBNull(datagrid.Rows(a).Cells("rOpcaoIPISuspensaoVara").Value), "",
                                 datagrid.Rows(a).Cells("rOpcaoIPISuspensaoVara").Value))
                    OpcaoIPISuspensaoUF =
                        CStr(IIf(IsDBNull(datagrid.Rows(a).Cells("rOpcaoIPISuspensaoUF").Value), "",
                                 datagrid.Rows(a).Cells("rOpcaoIPISuspensaoUF").Value))
                    OpcaoIPISuspensaoCodigoCidade =
                        CStr(IIf(IsDBNull(datagrid.Rows(a).Cells("rOpcaoIPISuspensaoCodigoCidade").Value), "",
                                 datagrid.Rows(a).Cells("rOpcaoIPISuspensaoCodigoCidade").Value))
                    OpcaoIPISuspensaoCertificadoTanque = CStr(0)
                    If IsDBNull(datagrid.Rows(a).Cells("rOpcaoIPISuspensaoComDeposito").Value) = False Then
                        If datagrid.Rows(a).Cells("rOpcaoIPISuspensaoComDeposito").Value = True Then _
                            OpcaoIPISuspensaoCertificadoTanque = CStr(1)
                    End If
                End If

                Dim OpcaoISSSuspensaoMotivo As String = ""
                Dim OpcaoISSSuspensaoProcesso As String = ""
                Dim OpcaoISSSuspensaoVara As String = ""
                Dim OpcaoISSSuspensaoUF As String = ""
                Dim OpcaoISSSuspensaoCodigoCidade As String = ""
                Dim OpcaoISSSuspensaoCertificadoTanque As String = ""
                If OpcaoISS = "Exigibilidade Suspensa" Then
                    OpcaoISSSuspensaoMotivo =
                        CStr(IIf(IsDBNull(datagrid.Rows(a).Cells("rOpcaoISSSuspensaoMotivo").Value), "",
                                 datagrid.Rows(a).Cells("rOpcaoISSSuspensaoMotivo").Value))
                    OpcaoISSSuspensaoProcesso =
                        CStr(IIf(IsDBNull(datagrid.Rows(a).Cells("rOpcaoISSSuspensaoProcesso").Value), "",
                                 datagrid.Rows(a).Cells("rOpcaoISSSuspensaoProcesso").Value))
                    OpcaoISSSuspensaoVara =
                        CStr(IIf(IsDBNull(datagrid.Rows(a).Cells("rOpcaoISSSuspensaoVara").Value), "",
                                 datagrid.Rows(a).Cells("rOpcaoISSSuspensaoVara").Value))
                    OpcaoISSSuspensaoUF =
                        CStr(IIf(IsDBNull(datagrid.Rows(a).Cells("rOpcaoISSSuspensaoUF").Value), "",
                                 datagrid.Rows(a).Cells("rOpcaoISSSuspensaoUF").Value))
                    OpcaoISSSuspensaoCodigoCidade =
                        CStr(IIf(IsDBNull(datagrid.Rows(a).Cells("rOpcaoISSSuspensaoCodigoCidade").Value), "",
                                 datagrid.Rows(a).Cells("rOpcaoISSSuspensaoCodigoCidade").Value))
                    OpcaoISSSuspensaoCertificadoTanque = CStr(0)
                    If IsDBNull(datagrid.Rows(a).Cells("rOpcaoISSSuspensaoComDeposito").Value) = False Then
                        If datagrid.Rows(a).Cells("rOpcaoISSSuspensaoComDeposito").Value = True Then _
                            OpcaoISSSuspensaoCertificadoTanque = CStr(1)
                    End If
                End If

                'VERIFICA SE NÃO OCORREU ALGUM LANÇAMENTO ITENS IGUAIS NO ANEXO
                If ValidaChaves(datagrid, RelacaoImpostosLocal, OpcaoCSLL, OpcaoICMS, OpcaoCPP, OpcaoIRPJ, OpcaoPIS,
                                OpcaoIPI, OpcaoISS, CStr(BaseCalculo)) = False Then
                    MsgBox(
                        "Existem dois registros de receita com as mesmas opções de impostos. " & vbNewLine &
                        " A receita de " & BaseCalculo.ToString.Replace(".", ",") &
                        " NÃO será salva." & vbNewLine &
                        "Reveja as opções e tente novamente.", vbCritical, "MENSAGEM DE ERRO")

                    Continue For
                End If

                SQL = "insert into TORROREXImpostoSN ("
                SQL &= "CaixaEntrada, "
                SQL &= "Ano, "
                SQL &= "Mes, "
                SQL &= "Anexo, "
                SQL &= "Aba, "
                SQL &= "UF, "
                SQL &= "CodigoCidade, "
                SQL &= "OpcaoCofins, "
                SQL &= "OpcaoCSLL, "
                SQL &= "OpcaoICMS, "
                SQL &= "OpcaoCPP, "
                SQL &= "OpcaoIRPJ, "
                SQL &= "OpcaoPIS, "
                SQL &= "OpcaoIPI, "
                SQL &= "OpcaoISS, "
                SQL &= "BaseCalculo, "
                SQL &= "AliquotaGeral, "
                SQL &= "ValorTotalImposto, "
                SQL &= "Origem, "
                SQL &= "UsuarioCalculo, "
                SQL &= "DataHoraCalculo,"
                SQL &= "OpcaoCofinsSuspensaoMotivo,"
                SQL &= "OpcaoCofinsSuspensaoProcesso,"
                SQL &= "OpcaoCofinsSuspensaoVara,"
                SQL &= "OpcaoCofinsSuspensaoUF,"
                SQL &= "OpcaoCofinsSuspensaoCodigoCidade,"
                SQL &= "OpcaoCofinsSuspensaoComDeposito,"
                SQL &= "OpcaoCSLLSuspensaoMotivo,"
                SQL &= "OpcaoCSLLSuspensaoProcesso,"
                SQL &= "OpcaoCSLLSuspensaoVara,"
                SQL &= "OpcaoCSLLSuspensaoUF,"
                SQL &= "OpcaoCSLLSuspensaoCodigoCidade,"
                SQL &= "OpcaoCSLLSuspensaoComDeposito,"
                SQL &= "OpcaoICMSSuspensaoMotivo,"
                SQL &= "OpcaoICMSSuspensaoProcesso,"
                SQL &= "OpcaoICMSSuspensaoVara,"
                SQL &= "OpcaoICMSSuspensaoUF,"
                SQL &= "OpcaoICMSSuspensaoCodigoCidade,"
                SQL &= "OpcaoICMSSuspensaoComDeposito,"
                SQL &= "OpcaoCPPSuspensaoMotivo,"
                SQL &= "OpcaoCPPSuspensaoProcesso,"
                SQL &= "OpcaoCPPSuspensaoVara,"
                SQL &= "OpcaoCPPSuspensaoUF,"
                SQL &= "OpcaoCPPSuspensaoCodigoCidade,"
                SQL &= "OpcaoCPPSuspensaoComDeposito,"
                SQL &= "OpcaoIRPJSuspensaoMotivo,"
                SQL &= "OpcaoIRPJSuspensaoProcesso,"
                SQL &= "OpcaoIRPJSuspensaoVara,"
                SQL &= "OpcaoIRPJSuspensaoUF,"
                SQL &= "OpcaoIRPJSuspensaoCodigoCidade,"
                SQL &= "OpcaoIRPJSuspensaoComDeposito,"
                SQL &= "OpcaoPISSuspensaoMotivo,"
                SQL &= "OpcaoPISSuspensaoProcesso,"
                SQL &= "OpcaoPISSuspensaoVara,"
                SQL &= "OpcaoPISSuspensaoUF,"
                SQL &= "OpcaoPISSuspensaoCodigoCidade,"
                SQL &= "OpcaoPISSuspensaoComDeposito,"
                SQL &= "OpcaoIPISuspensaoMotivo,"
                SQL &= "OpcaoIPISuspensaoProcesso,"
                SQL &= "OpcaoIPISuspensaoVara,"
                SQL &= "OpcaoIPISuspensaoUF,"
                SQL &= "OpcaoIPISuspensaoCodigoCidade,"
                SQL &= "OpcaoIPISuspensaoComDeposito,"
                SQL &= "OpcaoISSSuspensaoMotivo,"
                SQL &= "OpcaoISSSuspensaoProcesso,"
                SQL &= "OpcaoISSSuspensaoVara,"
                SQL &= "OpcaoISSSuspensaoUF,"
                SQL &= "OpcaoISSSuspensaoCodigoCidade,"
                SQL &= "OpcaoISSSuspensaoComDeposito"
                SQL &= ") values ("
                SQL += Funcoes.aspas(CaixaEntrada) & ","
                SQL += Funcoes.aspas(Ano) & ","
                SQL += Funcoes.aspas(Mes) & ","
                SQL += Funcoes.aspas(Anexo) & ","
                SQL += Funcoes.aspas(Aba) & ","
                SQL += Funcoes.aspas(UF) & ","
                SQL += Funcoes.aspas(Municipio) & ","
                SQL += Funcoes.aspas(RelacaoImpostosLocal) & ","
                SQL += Funcoes.aspas(OpcaoCSLL) & ","
                SQL += Funcoes.aspas(OpcaoICMS) & ","
                SQL += Funcoes.aspas(OpcaoCPP) & ","
                SQL += Funcoes.aspas(OpcaoIRPJ) & ","
                SQL += Funcoes.aspas(OpcaoPIS) & ","
                SQL += Funcoes.aspas(OpcaoIPI) & ","
                SQL += Funcoes.aspas(OpcaoISS) & ","
                SQL += Funcoes.aspas(BaseCalculo.ToString.Replace(",", ".")) & ","
                SQL += Funcoes.aspas(AliquotaGeral.ToString.Replace(",", ".")) & ","
                SQL += Funcoes.aspas(ValorTotalApurado.ToString.Replace(",", ".")) & ","
                SQL += Funcoes.aspas(Origem) & ","
                SQL += Funcoes.aspas(UsuarioCalculo) & ","
                SQL += "GETDATE(),"
                SQL += Funcoes.aspas(OpcaoCofinsSuspensaoMotivo) & ","
                SQL += Funcoes.aspas(OpcaoCofinsSuspensaoProcesso) & ","
                SQL += Funcoes.aspas(OpcaoCofinsSuspensaoVara) & ","
                SQL += Funcoes.aspas(OpcaoCofinsSuspensaoUF) & ","
                SQL += Funcoes.aspas(OpcaoCofinsSuspensaoCodigoCidade) & ","
                SQL += Funcoes.aspas(OpcaoCofinsSuspensaoCertificadoTanque) & ","
                SQL += Funcoes.aspas(OpcaoCSLLSuspensaoMotivo) & ","
                SQL += Funcoes.aspas(OpcaoCSLLSuspensaoProcesso) & ","
                SQL += Funcoes.aspas(OpcaoCSLLSuspensaoVara) & ","
                SQL += Funcoes.aspas(OpcaoCSLLSuspensaoUF) & ","
                SQL += Funcoes.aspas(OpcaoCSLLSuspensaoCodigoCidade) & ","
                SQL += Funcoes.aspas(OpcaoCSLLSuspensaoCertificadoTanque) & ","
                SQL += Funcoes.aspas(OpcaoICMSSuspensaoMotivo) & ","
                SQL += Funcoes.aspas(OpcaoICMSSuspensaoProcesso) & ","
                SQL += Funcoes.aspas(OpcaoICMSSuspensaoVara) & ","
                SQL += Funcoes.aspas(OpcaoICMSSuspensaoUF) & ","
                SQL += Funcoes.aspas(OpcaoICMSSuspensaoCodigoCidade) & ","
                SQL += Funcoes.aspas(OpcaoICMSSuspensaoCertificadoTanque) & ","
                SQL += Funcoes.aspas(OpcaoCPPSuspensaoMotivo) & ","
                SQL += Funcoes.aspas(OpcaoCPPSuspensaoProcesso) & ","
                SQL += Funcoes.aspas(OpcaoCPPSuspensaoVara) & ","
                SQL += Funcoes.aspas(OpcaoCPPSuspensaoUF) & ","
                SQL += Funcoes.aspas(OpcaoCPPSuspensaoCodigoCidade) & ","
                SQL += Funcoes.aspas(OpcaoCPPSuspensaoCertificadoTanque) & ","
                SQL += Funcoes.aspas(OpcaoIRPJSuspensaoMotivo) & ","
                SQL += Funcoes.aspas(OpcaoIRPJSuspensaoProcesso) & ","
                SQL += Funcoes.aspas(OpcaoIRPJSuspensaoVara) & ","
                SQL += Funcoes.aspas(OpcaoIRPJSuspensaoUF) & ","
                SQL += Funcoes.aspas(OpcaoIRPJSuspensaoCodigoCidade) & ","
                SQL += Funcoes.aspas(OpcaoIRPJSuspensaoCertificadoTanque) & ","
                SQL += Funcoes.aspas(OpcaoPISSuspensaoMotivo) & ","
                SQL += Funcoes.aspas(OpcaoPISSuspensaoProcesso) & ","
                SQL += Funcoes.aspas(OpcaoPISSuspensaoVara) & ","
                SQL += Funcoes.aspas(OpcaoPISSuspensaoUF) & ","
                SQL += Funcoes.aspas(OpcaoPISSuspensaoCodigoCidade) & ","
                SQL += Funcoes.aspas(OpcaoPISSuspensaoCertificadoTanque) & ","
                SQL += Funcoes.aspas(OpcaoIPISuspensaoMotivo) & ","
                SQL += Funcoes.aspas(OpcaoIPISuspensaoProcesso) & ","
                SQL += Funcoes.aspas(OpcaoIPISuspensaoVara) & ","
                SQL += Funcoes.aspas(OpcaoIPISuspensaoUF) & ","
                SQL += Funcoes.aspas(OpcaoIPISuspensaoCodigoCidade) & ","
                SQL += Funcoes.aspas(OpcaoIPISuspensaoCertificadoTanque) & ","
                SQL += Funcoes.aspas(OpcaoISSSuspensaoMotivo) & ","
                SQL += Funcoes.aspas(OpcaoISSSuspensaoProcesso) & ","
                SQL += Funcoes.aspas(OpcaoISSSuspensaoVara) & ","
                SQL += Funcoes.aspas(OpcaoISSSuspensaoUF) & ","
                SQL += Funcoes.aspas(OpcaoISSSuspensaoCodigoCidade) & ","
                SQL += Funcoes.aspas(OpcaoISSSuspensaoCertificadoTanque)
                SQL += ")"

                cmd.CommandTimeout = 0
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()
            Next
            cmd.Transaction.Commit()

            SalvaAnexo1 = True


        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Function
#End Region

#End Region


End Class
