Imports System.Data.OleDb

Partial Public Class frmRFDMonitorValidacaoNova
    Inherits System.Windows.Forms.Form

    Private Sub btnSalvaClassificacao_Click(sender As System.Object, e As System.EventArgs) Handles btnSalvaClassificacao.Click

        Dim NaoValidarPorResponsabilidade As String = "N"
        Dim flagCommit As Boolean = False
        Dim flagCommitC As Boolean = False
        Dim flagCommitCancelada As Boolean = False
        Dim DataHoraCancelamento As String = ""
        Dim flagCommitManifestacaoDestinatarioConfirmacao As Boolean = False
        Dim DataHoraManifestacaoDestinatarioConfirmacao As String = ""
        Dim flagCommitManifestacaoDestinatarioCiencia As Boolean = False
        Dim DataHoraManifestacaoDestinatarioCiencia As String = ""
        Dim flagCommitManifestacaoDestinatarioNaoRealizada As Boolean = False
        Dim DataHoraManifestacaoDestinatarioNaoRealizada As String = ""
        Dim flagCommitManifestacaoDestinatarioDesconhecimento As Boolean = False
        Dim DataHoraManifestacaoDestinatarioDesconhecimento As String = ""
        Dim ManifestadaAnteriormente As Boolean = False
        Dim ManifestacaoNFECiencia As Boolean = False
        Dim ManifestacaoQueSeraFeita As String = ""
        Dim flagManifestou As Boolean = True
        Dim flagHouveJustificativa As Boolean = False
        Dim AbriuTicket As Boolean = False
        Dim NroTicket As String = ""
        Dim MsgErroParaLog As String = ""
        Dim bCommitDB3 As Boolean = False
        Dim etapaAbertura As String = ""
        Dim DataHoraCriacaoTicket As String = ""
        Dim COD_MOD As String = ""
        Dim Centralizador As String = ""
        Dim CaixaEntrada As String = ""
        Dim ChaveAcessoDOC As String = ""
        Dim Status As String = ""
        Dim ChaveReferenciada As String = ""
        Dim flagJaTinhaNotaReferenciada As String = "N"
        Dim flagNFReferenciadaPreenchidaManualmente As String = "S"
        Dim flagGuiaInformada As Boolean = False
        Dim flagTudoCerto As Boolean = False
        Dim SalvarComErro As Boolean = False

        Dim RFDFuncoesNFEEVE As New TORROREXFuncoes.NFEEVE(My.Settings.ConnectionStringDB2, ConnectionStringDBCentralizador, "S", Identificacao)
        Dim cmddb As OleDbCommand
        Dim cntdb As OleDbConnection
        Dim cmddb2 As OleDbCommand
        Dim cntdb2 As OleDbConnection
        Dim cmddb3 As OleDbCommand
        Dim cntdb3 As OleDbConnection
        Dim Etapa As String
        Dim rsdb As OleDbDataReader
        Dim varlogFileName As String
        Dim ObjTSPED As TORROREXFuncoes.TSPED
        Dim data As Date
        Dim RFDFuncoesTSPED As TORROREXFuncoes.TSPED

        Dim NFEspDb As DataSet
        Dim NFEspDt As DataTable
        Dim RFDFuncoesNFEEVE2 As TORROREXFuncoes.NFEEVE

        Dim CTEspDb As DataSet
        Dim CTEspDt As DataTable
        Dim RFDFuncoesCTEEVE As TORROREXFuncoes.CTEEVE

        Dim ClassificaNFRef As String

        'Variaveis Bool
        Dim flagOperacaoExigeReferencia As Boolean
        Dim flagOperacaoEVoltou As Boolean
        Dim flagFaltaClassificar As Boolean
        Dim flagNFReferenciadaDiferente As Boolean
        Dim flagBloqueioGNRE As Boolean
        Dim bBloqueioGNRE As Boolean

        'Variaveis String
        Dim ClassificaItem As String
        Dim ChaveReferenciadaClas9 As String
        Dim TSPEDStatusMesCompetenciaFederal As String
        Dim TSPEDStatusMesCompetenciaEstadual As String
        Dim LogOperacaoJustificativa As String
        Dim FileNameLogOperacao As String
        Dim LogOperacaoGeralDescricao As String

        If Me.cmbModalidade.Text = "Responsabilidade" Then
            Try
                Etapa = ""
                cmddb = New OleDbCommand
                cntdb = New OleDbConnection
                cntdb.ConnectionString = ConnectionStringDBCentralizador
                cmddb.Connection = cntdb
                If cntdb.State = ConnectionState.Closed Then
                    cntdb.Open()
                End If
                Etapa = "select NaoValidarPorResponsabilidade from [BRANCO].MYGASGER.dbo.RFDUsuariosAdmin with (NOLOCK) where CPF = " & Funcoes.aspas(My.Settings.UsuarioLogin)
                cmddb.CommandText = Etapa
                rsdb = cmddb.ExecuteReader
                If rsdb.Read Then
                    NaoValidarPorResponsabilidade = rsdb.Item("NaoValidarPorResponsabilidade").ToString
                End If
                rsdb.Close()
                If cntdb.State = ConnectionState.Open Then
                    cntdb.Close()
                End If
            Catch ex As Exception
                If cntdb IsNot Nothing AndAlso cntdb.State = ConnectionState.Open Then
                    cntdb.Close()
                End If
                MsgBox(ex.Message, vbCritical, "MENSAGEM")
                Exit Sub
            End Try
            If NaoValidarPorResponsabilidade.ToString.Trim = "S" Then
                MsgBox("Usuário Não Possui Permissão de Validar por Responsabilidade.", vbExclamation, "MENSAGEM")
                Exit Sub
            End If
        End If

        If VirarStatusC = True Then
        Else
            If Not IsDate(Me.txtDataEntradaSaida.Text) Then
                MsgBox("Data de Entrada Efetiva Inválida!", vbExclamation, "MENSAGEM")
                Exit Sub
            End If

            If Not IsDate(Me.txtDataEntradaSaidaApuracao.Text) Then
                MsgBox("Data da ApuraçãoInválida!", vbExclamation, "MENSAGEM")
                Exit Sub
            End If

            If CDate(Me.txtDataEntradaSaidaApuracao.Text) > Now.Date Then
                MsgBox("Data de Entrada Apuração não Deve Ser Superior ao Atual!", vbExclamation, "MENSAGEM")
                Exit Sub
            End If

            If My.Settings.ManifestacaoCiencia <> "S" Then
                MsgBox("Usuário Não Possui Permissão de Manifestação de Ciência.", vbExclamation, "MENSAGEM")
                Exit Sub
            End If

            If My.Settings.ManifestacaoConfirmacao <> "S" Then
                MsgBox("Usuário Não Possui Permissão de Manifestação de Confirmação.", vbExclamation, "MENSAGEM")
                Exit Sub
            End If

            If CDate(Me.txtDataEntradaSaida.Text) > CDate(Me.txtDataEntradaSaidaApuracao.Text) Then
                MsgBox("Data de Entrada Efetiva Não Pode Ser Menor Que a Data de Entrada da Mercadoria!", vbExclamation, "MENSAGEM")
                Exit Sub
            End If

            If CDate(Me.txtDataEntradaSaida.Text) < CDate(DataEmissaoNFE) Then
                MsgBox("Data de Entrada da Mercadoria Não Pode Ser Menor Que a Data de Emissão!", vbExclamation, "MENSAGEM")
                Exit Sub
            End If

            If Not IsDate(Me.txtDataEntradaSaidaApuracao.Text) Then
                MsgBox("Data de Entrada Efetiva Inválida ou não Informada!", vbExclamation, "MENSAGEM")
                Exit Sub
            End If

            If Me.txtDataEntradaSaidaApuracao.Text.ToUpper = "  /  /".ToUpper Then
                MsgBox("Data de Entrada Efetiva Inválida ou não Informada!", vbExclamation, "MENSAGEM")
                Exit Sub
            End If

            If CDate(Me.txtDataEntradaSaida.Text) > Now.Date Then
                MsgBox("Data de Entrada Efetiva não Deve Ser Superior ao Atual!", vbExclamation, "MENSAGEM")
                Exit Sub
            End If

            If Not IsDate(Me.txtDataEntradaSaida.Text) Then
                MsgBox("Data de Entrada Mercadoria Inválida ou não Informada!", vbExclamation, "MENSAGEM")
                Exit Sub
            End If

            If Me.txtDataEntradaSaida.Text.ToUpper = "  /  /".ToUpper Then
                MsgBox("Data de Entrada Mercadoria Inválida ou não Informada!", vbExclamation, "MENSAGEM")
                Exit Sub
            End If

            If CDate(Me.txtDataEntradaSaida.Text) > Now.Date Then
                MsgBox("Data de Entrada Mercadoria não Deve Ser Superior ao Atual!", vbExclamation, "MENSAGEM")
                Exit Sub
            End If

            If MySettingsINTE = "S" And (TipoXML = "NFE" Or TipoXML = "CTE") Then
                If Me.DataGridItens.Rows.Count = 0 And TipoXML <> "CTE" Then
                    MsgBox("Nota Fiscal Não Localizada no Database do Centralizador ou Chave de Acesso Não é de uma NFE de Entrada.", vbInformation, "MENSAGEM")
                    Exit Sub
                End If

                If Format(CDate(Me.txtDataEntradaSaidaApuracao.Text), "yyyy/MM/dd") < Format(CDate(DataEntradaSaidaOriginal), "yyyy/MM/dd") Then
                    MsgBox("Data de Entrada Não Pode Ser Inferior a Data de Emissão da NF-e (" & Format(CDate(DataEntradaSaidaOriginal), "dd/MM/yyyy") & ")", vbInformation, "MENSAGEM")
                    Exit Sub
                End If

                ' bug 6496
                ' se o cadastro do documento de arrecadação estiver preenchido, verificamos se todos os campos foram informados.
                If (Me.cmbC112_COD_DA.Text.Trim.Length <> 0 _
                    Or Me.cmbC112_UF.Text.Trim.Length <> 0 _
                    Or Me.txtC112_NUM_DA.Text.Trim.Length <> 0 _
                    Or Me.txtC112_COD_REC.Text.Trim.Length <> 0) Then

                    flagGuiaInformada = True

                    If Me.cmbC112_COD_DA.Text.Trim.Length = 0 Then
                        MsgBox("Modelo do Documento de Arrecadação Inválido.", vbInformation, "MENSAGEM")
                        Exit Sub
                    End If

                    If Me.cmbC112_UF.Text.Trim.Length = 0 Then
                        MsgBox("UF Beneficiária da Arrecadação Inválida.", vbInformation, "MENSAGEM")
                        Exit Sub
                    End If

                    If Val(Me.txtC112_VL_DA.Text.Replace(",", ".")) = 0 Then
                        MsgBox("Valor do Documento de Arrecadação Inválido.", vbInformation, "MENSAGEM")
                        Exit Sub
                    End If

                    If Me.txtC112_COD_AUT.Text.Trim.Length = 0 Then
                        MsgBox("Código da Autenticação Inválida.", vbInformation, "MENSAGEM")
                        Exit Sub
                    End If

                    If Me.txtC112_NUM_DA.Text.Trim.Length = 0 Then
                        MsgBox("Número Documento Arrecadação Inválida.", vbInformation, "MENSAGEM")
                        Exit Sub
                    End If

                    If Me.txtC112_COD_REC.Text.Trim.Length = 0 Then
                        MsgBox("Código da Receita Inválida.", vbInformation, "MENSAGEM")
                        Exit Sub
                    End If

                End If

                Dim DuplicataComErro As String = ""
                For x As Integer = 0 To Me.DataGridFaturas.Rows.Count - 1
                    If Me.DataGridFaturas.Rows(x).Cells("Numero").Value.ToString <> "" Then

                        If Not IsDate(Me.DataGridFaturas.Rows(x).Cells("Vencimento").Value) Then
                            DuplicataComErro = DuplicataComErro & "Data da fatura inválida na linha " & (x + 1).ToString & ";" & vbNewLine
                        End If

                        If Not IsNumeric(Me.DataGridFaturas.Rows(x).Cells("Valor").Value) _
                            Or InStr(Me.DataGridFaturas.Rows(x).Cells("Valor").Value.ToString, "..") > 0 Then
                            DuplicataComErro = DuplicataComErro & "Valor da Fatura inválido na linha " & (x + 1).ToString & ";" & vbNewLine
                        End If

                    End If
                Next

                If DuplicataComErro <> "" Then
                    MsgBox("XML com caracteres inválidos na aba 'Duplicatas': " & vbNewLine & DuplicataComErro & vbNewLine & "Corrija o XML e importe novamente no sistema.", vbExclamation, "ERRO")
                    Exit Sub
                End If

                Dim MsgProdutoCodigoProdutos As String = ""
                Dim MsgProdutoCodigoUsoNFEntrada As String = ""
                Dim MsgTotalCodigos As String = ""
                For x_ As Integer = 0 To Me.DataGridItens.Rows.Count - 1

                    If Me.DataGridItens.Rows(x_).Cells("CodigoProdutoEfetivado").Value.ToString.Trim.Length = 0 Then
                        MsgProdutoCodigoProdutos += Me.DataGridItens.Rows(x_).Cells("CodigoProduto").Value.ToString.Trim & ","
                    End If

                    If Val(Me.DataGridItens.Rows(x_).Cells("UsoNFEntrada").Value.ToString.Trim) = 0 Then
                        MsgProdutoCodigoUsoNFEntrada += Me.DataGridItens.Rows(x_).Cells("CodigoProduto").Value.ToString.Trim & ","
                    End If

                    If Val(Me.DataGridItens.Rows(x_).Cells("FatorConvEstoque").Value.ToString.Trim.Replace(",", ".")) <= 0 Then
                        Me.DataGridItens.Rows(x_).Cells("FatorConvEstoque").Value = "1.000000"
                    End If
                Next

                If MsgProdutoCodigoProdutos.Trim.Length = 0 And MsgProdutoCodigoUsoNFEntrada.Trim.Length = 0 Then
                    SalvarComErro = True
                Else
                    MsgTotalCodigos = ""
                    If MsgProdutoCodigoUsoNFEntrada.Trim.Length <> 0 Then
                        MsgTotalCodigos = "Inconsistências dos Itens:"
                        MsgProdutoCodigoUsoNFEntrada = MsgProdutoCodigoUsoNFEntrada.Trim.Substring(0, MsgProdutoCodigoUsoNFEntrada.Trim.Length - 1)
                        MsgTotalCodigos += vbNewLine & vbNewLine & "UsoNFEntrada do(s) produto(s) a ser(em) efetivado(s) inválido(s) para o(s) produto(s): " & MsgProdutoCodigoUsoNFEntrada
                        MsgBox(MsgTotalCodigos, vbExclamation, "MENSAGEM")
                        MsgBox("Impossível Salvar!", vbExclamation, "MENSAGEM")
                        Exit Sub
                    Else
                        If MsgProdutoCodigoProdutos.Trim.Length <> 0 Then
                            MsgTotalCodigos = "Inconsistências dos Itens:"
                            MsgProdutoCodigoProdutos = MsgProdutoCodigoProdutos.Trim.Substring(0, MsgProdutoCodigoProdutos.Trim.Length - 1)
                            MsgTotalCodigos += vbNewLine & vbNewLine & "Código(s) do(s) produto(s) a ser(em) efetivado(s) inválido(s) para o(s) produto(s): " & MsgProdutoCodigoProdutos
                        End If
                        If ObrigatorioProdutoValidacao = True Then
                            MsgTotalCodigos += vbNewLine & vbNewLine & "Impossível Salvar!"
                            MsgBox(MsgTotalCodigos, vbExclamation, "MENSAGEM")
                            Exit Sub
                        Else
                            If MySettingsINTE = "S" Then
                                MsgTotalCodigos += vbNewLine & vbNewLine & "Salvar assim mesmo?" & vbNewLine & "(Na integração fiscal será utilizado o Codigo do Produto do XML e a Uso/Aplicação Padrão do Cadastro)"
                            Else
                                MsgTotalCodigos += vbNewLine & vbNewLine & "Salvar como válido porém pendente para o SPED?"
                            End If
                            If MsgBox(MsgTotalCodigos, vbQuestion + vbDefaultButton2 + vbYesNo, "MENSAGEM") = vbNo Then
                                Exit Sub
                            Else
                                SalvarComErro = False
                            End If
                        End If
                    End If
                End If
            End If

        End If

        etapaAbertura = "Iniciar Salvar"
        If MySettingsTSPED = "S" Then

            etapaAbertura = "Executando FilaTicketTSPEDCompetenciaBloqueada()"
            RFDFuncoesTSPED = New TORROREXFuncoes.TSPED
            FuncaoTicket = "A"
            If RFDFuncoesTSPED.FilaTicketTSPEDCompetenciaBloqueada(ConnectionStringDB2, Identificacao, CDate(Me.txtDataEntradaSaidaApuracao.Text).Year, CDate(Me.txtDataEntradaSaidaApuracao.Text).Month) Then
                If MySettingsTicketCompetenciaFechada = "S" Then
                    FuncaoTicket = "W"
                End If
            End If

        Else

            ObjTSPED = New TORROREXFuncoes.TSPED
            If ObjTSPED.DataFechamentoNFE(ConnectionStringDBCentralizador, Identificacao, Me.txtCNPJCPFEmitente.Text, Me.txtSerie.Text, Me.txtNumero.Text, data, TipoDOCOperacao) Then
                If ObjTSPED.VerificaFechamentoMaloteNFEE(ConnectionStringDB2, Identificacao, data.Year, data.Month) Then
                    MsgBox("Impossível validar esta nota. Nota já validada no Malote do Período " & data.Month & "/" & data.Year & ". Para validar esta nota é necessário reabrir o Malote.", vbCritical, "MENSAGEM")
                    Exit Sub
                End If
            ElseIf ObjTSPED.VerificaFechamentoMaloteNFEE(ConnectionStringDB2, Identificacao, CDate(Me.txtDataEntradaSaidaApuracao.Text).Year, CDate(Me.txtDataEntradaSaidaApuracao.Text).Month) Then
                MsgBox("Impossível validar esta nota. Malote do Período " & CDate(Me.txtDataEntradaSaidaApuracao.Text).Month & "/" & CDate(Me.txtDataEntradaSaidaApuracao.Text).Year & " se encontra fechado. Para validar esta nota é necessário reabrir o Malote.", vbCritical, "MENSAGEM")
                Exit Sub
            End If

        End If

        If Me.chkSalvarXML.Checked = True Then

            If Me.lblPathSalvarXML.Text.Trim.Length = 0 Then
                MsgBox("Atenção! Pasta para Salvar o XML Validado Não Informado!", vbExclamation, "MENSAGEM")
                Exit Sub
            End If

            System.IO.File.WriteAllText(Me.lblPathSalvarXML.Text & Me.txtChaveAcessoNFE.Text.Trim & ".XML", ConteudoXML)

        End If

        Etapa = ""
        cntdb = New OleDbConnection
        cmddb = New OleDbCommand
        cntdb.ConnectionString = ConnectionStringDBCentralizador
        cmddb.Connection = cntdb
        cmddb.CommandTimeout = 60
        cntdb2 = New OleDbConnection
        cmddb2 = New OleDbCommand
        If UsarBaseFisicaSPED = True And (TipoXML = "NFE" Or TipoXML = "CTE") Then
            cntdb2.ConnectionString = MySettingsConnectionStringSPED
        Else
            cntdb2.ConnectionString = cntdb.ConnectionString
        End If
        cmddb2.Connection = cntdb2
        cmddb2.CommandTimeout = 60
        cntdb3 = New OleDbConnection
        cmddb3 = New OleDbCommand
        cntdb3.ConnectionString = ConnectionStringDB2
        cmddb3.Connection = cntdb3
        cmddb3.CommandTimeout = 60
        Try

            etapaAbertura = "Abrindo Conexao DB"
            If cntdb.State = ConnectionState.Closed Then
                cntdb.Open()
            End If

            etapaAbertura = "Abrindo Transacao DB"
            objTran = cntdb.BeginTransaction
            cmddb.Transaction = objTran

            'Bug#3969 Ao cadastrar a Classificação da Nota em 6.603 - Devolução de Venda de Produção do Estabelecimento Essa Última Atualização é Feita Apenas na DB2. Preciso de Transação DB2 em Todas as Importações.
            If MySettingsINTE = "S" And (TipoXML = "NFE" Or TipoXML = "CTE") Then
                etapaAbertura = "Abrindo Conexao DB2"
                If cntdb2.State = ConnectionState.Closed Then
                    cntdb2.Open()
                End If

                etapaAbertura = "Abrindo Transacao DB2"
                objTran2 = cntdb2.BeginTransaction
                cmddb2.Transaction = objTran2
            End If

            If TipoXML = "NFE" Then

                If DataGridEventos.Rows.Count > 0 Then

                    etapaAbertura = "Executando GravarEventosGeralNFE() para NFE"

                    NFEspDb = New DataSet
                    NFEspDb = Me.DataGridEventos.DataSource
                    NFEspDt = NFEspDb.Tables(0)

                    RFDFuncoesNFEEVE2 = New TORROREXFuncoes.NFEEVE(My.Settings.ConnectionStringDB2, ConnectionStringDBCentralizador, MySettingsNotaFiscalSQL, Identificacao)
                    RFDFuncoesNFEEVE2.GravarEventosGeralNFE(cmddb, NFEspDt)

                    If RFDFuncoesNFEEVE2.HouveRespostaEventoDeCancelamento Then
                        flagCommitCancelada = True
                        DataHoraCancelamento = RFDFuncoesNFEEVE2.DataHoraEnvioEventoDeCancelamento
                    End If

                    If RFDFuncoesNFEEVE2.HouveRespostaEventoDeManifestacaoConfirmacao Then
                        flagCommitManifestacaoDestinatarioConfirmacao = True
                        DataHoraManifestacaoDestinatarioConfirmacao = RFDFuncoesNFEEVE2.DataHoraEnvioEventoDeManifestacaoConfirmacao
                    End If

                    If RFDFuncoesNFEEVE2.HouveRespostaEventoDeManifestacaoCiencia Then
                        flagCommitManifestacaoDestinatarioCiencia = True
                        DataHoraManifestacaoDestinatarioCiencia = RFDFuncoesNFEEVE2.DataHoraEnvioEventoDeManifestacaoCiencia
                    End If

                    If RFDFuncoesNFEEVE2.HouveRespostaEventoDeManifestacaoNaoRealizada Then
                        flagCommitManifestacaoDestinatarioNaoRealizada = True
                        DataHoraManifestacaoDestinatarioNaoRealizada = RFDFuncoesNFEEVE2.DataHoraEnvioEventoDeManifestacaoNaoRealizada
                    End If

                    If RFDFuncoesNFEEVE2.HouveRespostaEventoDeManifestacaoDesconhecimento Then
                        flagCommitManifestacaoDestinatarioDesconhecimento = True
                        DataHoraManifestacaoDestinatarioDesconhecimento = RFDFuncoesNFEEVE2.DataHoraEnvioEventoDeManifestacaoDesconhecimento
                    End If
                End If

            ElseIf TipoXML = "CTE" Then

                If DataGridEventos.Rows.Count > 0 Then

                    etapaAbertura = "Executando GravarEventosGeralNFE() para CTE"

                    CTEspDb = New DataSet
                    CTEspDb = Me.DataGridEventos.DataSource
                    CTEspDt = CTEspDb.Tables(0)

                    RFDFuncoesCTEEVE = New TORROREXFuncoes.CTEEVE(ConnectionStringDBCentralizador, MySettingsNotaFiscalSQL, Identificacao)
                    RFDFuncoesCTEEVE.GravarEventosGeralCTE(cmddb, CTEspDt)

                    If RFDFuncoesCTEEVE.HouveRespostaEventoDeCancelamento Then
                        flagCommitCancelada = True
                    End If

                End If
            End If

            If MySettingsINTE = "S" And (TipoXML = "NFE" Or TipoXML = "CTE") Then

                TSPEDStatusMesCompetenciaEstadual = ""
                TSPEDStatusMesCompetenciaFederal = ""

                If MySettingsTSPED = "S" Then

                    etapaAbertura = "Executando RetornarStatusCompetencia()"

                    Dim tspedCompetencia As New TORROREXFuncoes.TSPEDCompetencia(ConnectionStringDBCentralizador)
                    tspedCompetencia.RetornarStatusCompetencia(Identificacao, CDate(Me.txtDataEntradaSaidaApuracao.Text).Year, CDate(Me.txtDataEntradaSaidaApuracao.Text).Month, TSPEDStatusMesCompetenciaFederal, TSPEDStatusMesCompetenciaEstadual, "", "")

                    If (TSPEDStatusMesCompetenciaEstadual.Trim.Length <> 0) Or (TSPEDStatusMesCompetenciaFederal.Trim.Length <> 0) Then
                        If TSPEDStatusMesCompetenciaEstadual.Trim = "F" Or TSPEDStatusMesCompetenciaFederal = "F" Then
                            Throw New Exception("Data Escolhida para Escrituração Pertence a Competência Ja Fechada (Federal e/ou Sefaz)!")
                        End If
                    End If

                End If

                Dim ValorICMSSTCalculado As String = ""
                If UsarBaseFisicaSPED = True Then

                    Dim MsgProdutoNovoCodigoProdutos As String = ""

                    If MySettingsPRD = "S" Then
                        ValorICMSSTCalculado = Funcoes.CalculaValorICMSSTComparaGNRE(MySettingsConnectionStringSPED,
                                                                                         IndAtiv,
                                                                                         Me.txtDataEntradaSaida.Text,
                                                                                         UFCaixaEntrada,
                                                                                         Me.txtCNPJCPFEmitente.Text.Trim,
                                                                                         Me.txtUFEmitente.Text.Trim,
                                                                                         Me.DataGridItens,
                                                                                         MsgProdutoNovoCodigoProdutos,
                                                                                         False)


                    End If

                    If (Val(Me.txtC112_VL_DA.Text.Replace(",", ".")) <> Val(0) _
                        And Me.cmbC112_COD_DA.Text.Trim.Length <> 0 _
                        And Me.cmbC112_UF.Text.Trim.Length <> 0 _
                        And Me.txtC112_NUM_DA.Text.Trim.Length <> 0 _
                        And Me.txtC112_COD_REC.Text.Trim.Length <> 0) Then

                        If Val(ValorICMSSTCalculado.Replace(",", ".")) <= 0 Then
                            Throw New Exception("ATENÇÃO: O Valor do ICMS ST Calculado, Não foi efetuado para ser comparado com os Dados da GNRE Informada." & vbNewLine & vbNewLine &
                                                "Tente novamente ou verifique as informações do Cadastro de Produtos utilizados para Este Calculo!")
                        End If

                        If Not MsgProdutoNovoCodigoProdutos.Trim.Length = 0 Then
                            MsgProdutoNovoCodigoProdutos = Mid(MsgProdutoNovoCodigoProdutos, 1, MsgProdutoNovoCodigoProdutos.Trim.Length - 1)
                            Throw New Exception("ATENÇÃO: A Nota Fiscal não pode ser Validada, pois não foi possível consultar os impostos SEFAZ para realizar o calculo da GNRE." & vbNewLine &
                                                "Verificar os códigos de Produtos abaixo:" & vbNewLine & vbNewLine &
                                                MsgProdutoNovoCodigoProdutos)
                        End If

                        If Val(ValorICMSSTCalculado.Replace(",", ".")) <> Val(Me.txtC112_VL_DA.Text.Replace(",", ".")) Then
                            MsgBox("ATENÇÃO: Valores do ICMS ST Calculados pelo IVA Ajustados DIVERGEM do Valor do Documento de Arrecadação (D.A.) Informada na Tela, conforme abaixo:" & vbNewLine & vbNewLine &
                                   " -> ICMS ST Calculado: " & ValorICMSSTCalculado & vbNewLine &
                                   " -> Valor DA Informado: " & Me.txtC112_VL_DA.Text, vbExclamation, "MENSAGEM")
                        End If
                        MsgBox("O Processo de salvamento continuará normalmente!", vbExclamation, "MENSAGEM")
                    End If
                End If

                If IIf(RelacionarProdutosNaoCadastrados = "", False, RelacionarProdutosNaoCadastrados) = False Then
                    If MySettingsPRD = "S" Then

                        etapaAbertura = "Verificando Existencia de Produtos"

                        Dim MsgProdutoNovoCodigoProdutos As String = ""

                        For x_ As Integer = 0 To Me.DataGridItens.Rows.Count - 1
                            If Me.DataGridItens.Rows(x_).Cells("CodigoProdutoEfetivado").Value.ToString.Trim.Length <> 0 Then
                                Etapa = "SELECT COUNT(*) FROM Produtos with (nolock) WHERE Produto = ? and isnull(Desativado, 'N') = 'N'"
                                cmddb2.CommandText = Etapa
                                cmddb2.Parameters.Clear()
                                cmddb2.Parameters.AddWithValue("Produto", Me.DataGridItens.Rows(x_).Cells("CodigoProdutoEfetivado").Value.ToString.Trim)
                                If Val(cmddb2.ExecuteScalar) = 0 Then
                                    MsgProdutoNovoCodigoProdutos += "- " + Me.DataGridItens.Rows(x_).Cells("CodigoProdutoEfetivado").Value.ToString.Trim & vbNewLine
                                End If
                                cmddb2.Parameters.Clear()
                            End If
                        Next

                        If Not MsgProdutoNovoCodigoProdutos.Trim = "" Then
                            MsgBox("Produto(s) Informado(s) na Validação não Existe(m) no Cadastro!" & vbNewLine & MsgProdutoNovoCodigoProdutos, vbExclamation, "ERRO")
                            Exit Sub
                        End If
                    End If
                End If
                'Bug 7018
                'Sobrescrito em caso de GNRE informada
                bBloqueioGNRE = False

                'Descobrindo se a Tab GNRE esta Ativada
                If TabControl1.TabPages.Contains(Me.tabDocReferenciado) = True Then

                    If MySettingsPRD = "S" Then

                        etapaAbertura = "Verificando Calculo da GNFE"

                        For x_ As Integer = 0 To Me.DataGridItens.Rows.Count - 1

                            If Me.DataGridItens.Rows(x_).Cells("CFOPItem").Value = "6411" Or Me.DataGridItens.Rows(x_).Cells("CFOPItem").Value = "6551" Then
                                bBloqueioGNRE = False
                                Exit For

                            ElseIf flagGuiaInformada = True And Me.DataGridItens.Rows(x_).Cells("CSTUsadoCalculo").Value = "60" And UF <> UFCaixaEntrada Then
                                'Bug 7018
                                If Val(Me.DataGridItens.Rows(x_).Cells("ValorICMSSubs").Value) > 0 Then
                                    bBloqueioGNRE = False
                                Else
                                    bBloqueioGNRE = True

                                    Exit For
                                End If

                            ElseIf BloqueiaSemGNRE = False And flagGuiaInformada = False And Me.DataGridItens.Rows(x_).Cells("CSTUsadoCalculo").Value = "60" And UF <> UFCaixaEntrada _
                                     And Val(Me.DataGridItens.Rows(x_).Cells("ValorICMSSubs").Value.ToString.Replace(",", ".")) = 0 Then

                                If Me.DataGridItens.Rows(x_).Cells("CFOPItem").Value.ToString.Trim <> "6923" Then
                                    MsgBox("Falta o lançamento da GNRE.", vbExclamation, "ERRO")
                                    Exit For
                                End If
                            ElseIf BloqueiaSemGNRE = True And flagGuiaInformada = False _
                                    And (Me.DataGridItens.Rows(x_).Cells("CSTUsadoCalculo").Value = "10" Or Me.DataGridItens.Rows(x_).Cells("CSTUsadoCalculo").Value = "60" Or Me.DataGridItens.Rows(x_).Cells("CSTUsadoCalculo").Value = "70") _
                                    And Me.DataGridItens.Rows(x_).Cells("UsoNFEntrada").Value.ToString.Trim = "1" _
                                    And UF <> UFCaixaEntrada _
                                    And Val(Me.DataGridItens.Rows(x_).Cells("ValorICMSSubs").Value.ToString.Replace(",", ".")) = 0 _
                                    And (UF <> "AM" And Me.DataGridItens.Rows(x_).Cells("CFOPItem").Value <> "6105") _
                                    And Mid(Me.DataGridItens.Rows(x_).Cells("CFOPItem").Value.ToString.Trim, 1, 2) <> "69" _
                                    And Me.DataGridItens.Rows(x_).Cells("CFOPItem").Value.ToString.Trim <> "6202" Then

                                Dim ClassificaParticipanteSN As String = ""
                                Dim TermoDeAcordo As String = ""

                                Etapa = "select Ativ39ICMS = isnull(Ativ39ICMS, ''),"
                                Etapa &= " TermoDeAcordo = isnull(TermoDeAcordo, 'N') "
                                Etapa &= " from Participante (NOLOCK)"

                                Etapa = Etapa + (" where cnpjcpf=" & Funcoes.aspas(Me.txtCNPJCPFEmitente.Text.Trim))
                                cmddb.CommandText = Etapa
                                rsdb = cmddb.ExecuteReader
                                If rsdb.Read Then
                                    ClassificaParticipanteSN = rsdb.Item("Ativ39ICMS").ToString.Trim
                                    TermoDeAcordo = rsdb.Item("TermoDeAcordo").ToString.Trim
                                End If
                                rsdb.Close()

                                If ClassificaParticipanteSN = "" Then
                                    If MsgBox("Participante não Cadastrado ou sem Atividade Informada." & vbNewLine & "Não é Possível Validar a Necessidade de GNRE!" & vbNewLine & vbNewLine & "Deseja Validar assim Mesmo?", vbInformation + vbYesNo, "MENSAGEM") = vbNo Then
                                        Exit Sub
                                    Else
                                        GoTo Parar_Processar_ST
                                    End If
                                End If

                                If ClassificaParticipanteSN <> "A" And ClassificaParticipanteSN <> "I" And ClassificaParticipanteSN <> "V" And ClassificaParticipanteSN <> "P" Then
                                    GoTo Parar_Processar_ST
                                Else

                                    etapaAbertura = "Buscando Protocolo do Produto"

                                    Etapa = "select ConvenioProtocolo = case when pp.Protocolo is null then 'N' else 'S' end "
                                    Etapa &= " from Produtos pr (NOLOCK), BRANCO.MYGASGER.dbo.EFDMatrizProtocolosProdutosUF ppu with (NOLOCK)"
                                    Etapa &= " left join BRANCO.MYGASGER.dbo.EFDMatrizProtocolos p with (NOLOCK) ON "
                                    Etapa &= " (  ppu.Protocolo = p.Protocolo"
                                    Etapa &= " and ppu.VigenciaInicio = p.VigenciaInicio"
                                    Etapa &= " )"
                                    Etapa &= " left join BRANCO.MYGASGER.dbo.EFDMatrizProtocolosProdutos pp with (NOLOCK) ON "
                                    Etapa &= " (  ppu.Protocolo = pp.Protocolo"
                                    Etapa &= " and ppu.VigenciaInicio = pp.VigenciaInicio"
                                    Etapa &= " and ppu.Produto = pp.Produto"
                                    Etapa &= " and ppu.VigenciaInicioProduto = pp.VigenciaInicioProduto"
                                    Etapa &= " )"
                                    Etapa &= " left join BRANCO.MYGASGER.dbo.EFDMatrizProtocolosUF pu with (NOLOCK) ON "
                                    Etapa &= " (  ppu.Protocolo = pu.Protocolo"
                                    Etapa &= " and ppu.VigenciaInicio = pu.VigenciaInicio"
                                    Etapa &= " and ppu.UFOrigem = pu.UFOrigem "
                                    Etapa &= " and ppu.UFDestino = pu.UFDestino "
                                    Etapa &= " and ppu.VigenciaInicioUF = pu.VigenciaInicioUF"
                                    Etapa &= " )"
                                    Etapa &= " where ppu.Produto = pr.ProdutoReferencialSPED"
                                    Etapa = Etapa + " and ppu.UFDestino = " & Funcoes.aspas(UFCaixaEntrada)
                                    Etapa = Etapa + " and ppu.UFOrigem = " & Funcoes.aspas(Me.txtUFEmitente.Text.Trim)
                                    Etapa = Etapa + " and " & Funcoes.aspas(Format(CDate(Me.DataEmissaoNFE.Trim), "yyyy-MM-dd")) & " BETWEEN p.VigenciaInicio AND p.VigenciaFinal"
                                    Etapa = Etapa + " and " & Funcoes.aspas(Format(CDate(Me.DataEmissaoNFE.Trim), "yyyy-MM-dd")) & " BETWEEN pu.VigenciaInicioUF AND pu.VigenciaFinalUF "
                                    If ClassificaParticipanteSN = "I" Then
                                        Etapa &= " and pu.Ind = 'S'"
                                    ElseIf ClassificaParticipanteSN = "V" Or ClassificaParticipanteSN = "P" Then
                                        Etapa &= " and pu.Var = 'S'"
                                    ElseIf ClassificaParticipanteSN = "A" Then
                                        Etapa &= " and pu.Atc ='S'"
                                    End If

                                    Etapa = Etapa + " and pr.Produto = " & Funcoes.aspas(Me.DataGridItens.Rows(x_).Cells("CodigoProdutoEfetivado").Value.ToString.Trim)

                                    cmddb.CommandText = Etapa
                                    rsdb = cmddb.ExecuteReader

                                    If TermoDeAcordo <> "S" Then
                                        If rsdb.Read Then
                                            If rsdb.Item("ConvenioProtocolo").ToString.Trim = "N" Then
                                                MsgBox("Essa Caixa de Entrada está Configurada para Bloquear notas sem Lançamento de GNRE.", vbExclamation, "ERRO")
                                                rsdb.Close()
                                                Exit Sub
                                            End If
                                        Else
                                            MsgBox("Essa Caixa de Entrada está Configurada para Bloquear notas sem Lançamento de GNRE.", vbExclamation, "ERRO")
                                            rsdb.Close()
                                            Exit Sub
                                        End If
                                        rsdb.Close()
                                    Else
                                        rsdb.Close()
                                    End If

                                End If
                            End If
                        Next

                        If flagGuiaInformada = True And bBloqueioGNRE = False Then
                            MsgBox("Este XML já possui ICMS-ST , GNRE não deve ser lançada.", vbExclamation, "ERRO")
                            Me.cmbC112_COD_DA.Text = ""
                            Me.cmbC112_UF.Text = ""
                            Me.txtC112_NUM_DA.Text = ""
                            Me.txtC112_COD_REC.Text = ""
                        End If
                    End If

                End If

                'Consistência com Nota Referenciada
                ClassificaItem = ""
                ChaveReferenciadaClas9 = ""
                flagFaltaClassificar = True
                flagOperacaoEVoltou = True
                flagBloqueioGNRE = False
                flagNFReferenciadaDiferente = False
                ClassificaNFRef = ""
                flagOperacaoExigeReferencia = True
                ChaveReferenciada = ""

                If BloqueiaSemReferenciada = True Then

                    etapaAbertura = "Consistência das Notas que possuem Notas Referênciadas"

                    Etapa = " SELECT NFeReferenciadas "
                    Etapa &= " from" & vbTab & "RFDNota1 n with (nolock) "
                    Etapa = Etapa + " where n.CaixaEntrada = " & Funcoes.aspas(Identificacao)
                    Etapa = Etapa + " and n.Numero = " & Funcoes.aspas(Me.txtNumero.Text)
                    Etapa = Etapa + " and n.Serie = " & Funcoes.aspas(Me.txtSerie.Text)
                    Etapa = Etapa + " and n.CNPJCPFEmitente = " & Funcoes.aspas(Me.txtCNPJCPFEmitente.Text)
                    Etapa = Etapa + " and n.ChaveAcessoNFE = " & Funcoes.aspas(Me.txtChaveAcessoNFE.Text.Trim)

                    cmddb.CommandText = Etapa
                    rsdb = cmddb.ExecuteReader

                    While rsdb.Read
                        ClassificaNFRef = rsdb.Item("NFeReferenciadas").ToString
                    End While
                    rsdb.Close()

                    For z_View As Integer = 0 To Me.DataGridItens.Rows.Count - 1

                        If ClassificaNFRef.Trim.Length > 0 Then
                            ChaveReferenciada = ClassificaNFRef
                            flagJaTinhaNotaReferenciada = "S"
                            flagNFReferenciadaPreenchidaManualmente = "N"
                            If flagNFReferenciadaDiferente = True Then
                                Exit For
                            End If
                        End If

                        flagOperacaoExigeReferencia = True
                        flagOperacaoEVoltou = True

                        ClassificaItem = Me.DataGridItens.Rows(z_View).Cells("CFOPItem").Value.ToString.Trim
                        ChaveReferenciadaClas9 = ""

                        'Operações 5916 e 6916 não exigem a conferência das referências
                        If ClassificaItem = "5916" Or ClassificaItem = "6916" Then
                            flagFaltaClassificar = False
                            flagOperacaoExigeReferencia = False
                        End If

                        Do
                            If flagOperacaoExigeReferencia = True Then

                                'Pegando a nota de Saida
                                Etapa = " select CaixaEntrada, CNPJCPFEmitente, Serie, Numero" & vbNewLine
                                Etapa &= " into #nf" & vbNewLine
                                Etapa &= " from" & vbTab & "RFDNota1 n with (nolock)" & vbNewLine
                                Etapa &= " where  n.TipoEntrada = 'X' " & vbNewLine
                                Etapa = Etapa + (" and n.CaixaEntrada = " & Funcoes.aspas(Identificacao) & vbNewLine)
                                Etapa = Etapa + " and n.NFEReferenciadas like '%" + Me.txtChaveAcessoNFE.Text.Trim.Replace("'", "''") + "%'" & vbNewLine & vbNewLine
                                'Pegando as CFOPs de Saida
                                Etapa &= " SELECT distinct CFOPItem from RFDNota1Item i with (nolock) " & vbNewLine
                                Etapa &= " where exists (" & vbTab & "select 1 from #nf n " & vbNewLine
                                Etapa &= " " & vbTab & vbTab & vbTab & vbTab & " where" & vbTab & "n.CaixaEntrada = i.CaixaEntrada " & vbNewLine
                                Etapa &= " " & vbTab & vbTab & vbTab & vbTab & " and n.CNPJCPFEmitente = i.CNPJCPFEmitente " & vbNewLine
                                Etapa &= " " & vbTab & vbTab & vbTab & vbTab & "and n.Numero  = i.Numero " & vbNewLine
                                Etapa &= " " & vbTab & vbTab & vbTab & vbTab & "and n.Serie = i.Serie )" & vbNewLine

                                cmddb.CommandText = Etapa
                                rsdb = cmddb.ExecuteReader

                                While rsdb.Read
                                    ChaveReferenciadaClas9 = ChaveReferenciadaClas9 & rsdb.Item("CFOPItem") & ","
                                End While

                                rsdb.Close()
                                Etapa = "Drop table #nf "
                                cmddb.CommandText = Etapa
                                cmddb.ExecuteNonQuery()

                                If (ClassificaItem = "5120" Or ClassificaItem = "6120") And (ChaveReferenciadaClas9.IndexOf("5923") < 0 And ChaveReferenciadaClas9.IndexOf("6923") < 0) Then

                                    flagFaltaClassificar = False

                                ElseIf (ClassificaItem = "5116" Or ClassificaItem = "6116" Or ClassificaItem = "5117" Or ClassificaItem = "6117") _
                                        And (ChaveReferenciadaClas9.IndexOf("5922") < 0 And ChaveReferenciadaClas9.IndexOf("6922") < 0 And ChaveReferenciadaClas9.IndexOf("5116") < 0 And ChaveReferenciadaClas9.IndexOf("5117") < 0) Then

                                    flagFaltaClassificar = False

                                ElseIf ClassificaItem = "5925" And (ChaveReferenciadaClas9.IndexOf("5124") < 0 _
                                        And ChaveReferenciadaClas9.IndexOf("5125") < 0 And ChaveReferenciadaClas9.IndexOf("5122") < 0 And ChaveReferenciadaClas9.IndexOf("6122") < 0 And ChaveReferenciadaClas9.IndexOf("5123") < 0 And ChaveReferenciadaClas9.IndexOf("6123") < 0) Then

                                    flagFaltaClassificar = False

                                ElseIf (ClassificaItem = "5923" Or ClassificaItem = "6923") And (ChaveReferenciadaClas9.IndexOf("5101") < 0 And ChaveReferenciadaClas9.IndexOf("5102") < 0 _
                                         And ChaveReferenciadaClas9.IndexOf("5401") < 0 And ChaveReferenciadaClas9.IndexOf("5405") < 0 And ChaveReferenciadaClas9.IndexOf("6101") < 0 And ChaveReferenciadaClas9.IndexOf("6102") < 0 _
                                         And ChaveReferenciadaClas9.IndexOf("6401") < 0 And ChaveReferenciadaClas9.IndexOf("6403") < 0 And ChaveReferenciadaClas9.IndexOf("5120") < 0 And ChaveReferenciadaClas9.IndexOf("6120") < 0 And ChaveReferenciadaClas9.Trim.Length = 0) Then

                                    flagFaltaClassificar = False
                                Else
                                    Exit Do
                                End If

                            End If

                            If (flagFaltaClassificar = False And flagOperacaoEVoltou = True) Or (flagBloqueioGNRE = True And flagFaltaClassificar = False) Then
                                If MsgBox("Não Existe Nota Referenciada de Acordo com a Regra de CFOPs!" & vbNewLine & vbNewLine &
                          "Deseja Relacionar Agora?", vbYesNo + vbExclamation + IIf(flagBloqueioGNRE = True, MsgBoxStyle.DefaultButton2, MsgBoxStyle.OkOnly), "ERRO") = vbNo Then

                                    If My.Settings.RespeitaDataLimite = "S" Then

                                        If flagBloqueioGNRE = True And flagFaltaClassificar = False Then
                                            If MsgBox("Deseja Salvar Assim Mesmo?", vbYesNo + vbCritical + vbQuestion, "MENSAGEM") = vbYes Then
                                                GoTo Salvando_Processamento
                                            Else
                                                Exit Sub
                                            End If
                                        Else
                                            Exit Sub
                                        End If

                                    Else

                                        If flagBloqueioGNRE = True And flagFaltaClassificar = False Then
                                            If MsgBox("Deseja Salvar Assim Mesmo?", vbYesNo + vbCritical + vbQuestion, "MENSAGEM") = vbYes Then
                                                GoTo Salvando_Processamento
                                            Else
                                                Exit Sub
                                            End If
                                        Else
                                            Exit Sub
                                        End If

                                    End If

                                ElseIf flagJaTinhaNotaReferenciada = "N" Then
                                    ChaveReferenciada = InputBox("Entre Com a Chave Referenciada para Pesquisar:", "Filtrar Chave de Acesso", "")
                                    flagJaTinhaNotaReferenciada = "N"
                                    flagNFReferenciadaPreenchidaManualmente = "S"
                                End If

                                flagNFReferenciadaDiferente = True

                                If ChaveReferenciada.ToString.Trim = "" Then
                                    ChaveReferenciada = ""
                                    MsgBox("Chave Não Informada", vbInformation, "MENSAGEM")
                                    Exit Sub
                                End If

                                If ChaveReferenciada.ToString.Trim = Me.txtChaveAcessoNFE.Text.Trim Then
                                    ChaveReferenciada = ""
                                    MsgBox("Chave Informada é Igual à Chave da Nota Validada.", vbInformation, "MENSAGEM")
                                    Exit Sub
                                End If

                                Dim Retorno_FreteOriginal As String = ""
                                Dim Retorno_TipoGNFE As String = ""
                                Dim Retorno_CodigoGNFE As String = ""
                                Dim Retorno_DESC_TP_GNRE As String = ""
                                Dim Retorno_CFOP As String = ""
                                Dim ChaveReferenciadaZALSALIX As String = ""
                                Dim ChaveAcesso() As String = ChaveReferenciada.Trim.Split(",")

                                Etapa = " SELECT Numero, Data = ISNULL(DataEntradaSaidaApuracao,DataEmissao) ,DataHoraImpSPED ,Serie, CnpjCPFEmitente,ChaveAcessoNFE "
                                Etapa &= " FROM RFDNOTA1 with (nolock) "

                                If ChaveAcesso.Count = 1 Then
                                    Etapa = Etapa + (" WHERE ChaveAcessoNFE = " & Funcoes.aspas(ChaveReferenciada))
                                Else
                                    For w As Integer = 0 To ChaveAcesso.Count - 1
                                        If Val(ChaveAcesso(w).Trim) <> 0 Then
                                            ChaveReferenciadaZALSALIX = ChaveReferenciadaZALSALIX & Funcoes.aspas(ChaveAcesso(w).Trim) & ","
                                        End If
                                    Next

                                    If ChaveReferenciadaZALSALIX.Trim.Length <> 0 Then
                                        ChaveReferenciadaZALSALIX = Mid(ChaveReferenciadaZALSALIX, 1, (Len(ChaveReferenciadaZALSALIX) - 1))
                                        Etapa &= " WHERE isnull(ChaveAcessoNFE, '') IN (" & ChaveReferenciadaZALSALIX & ")"
                                    End If
                                End If

                                cmddb.CommandText = Etapa
                                rsdb = cmddb.ExecuteReader

                                If rsdb.Read = False Then
                                    rsdb.Close()
                                    If flagNFReferenciadaPreenchidaManualmente = "S" Then
                                        ChaveReferenciada = ""
                                        MsgBox("Chave Inexistente no ZALSALIX ou Nota Referenciada Já Importada!", vbInformation, "MENSAGEM")
                                        Exit Sub
                                    End If
                                Else

                                    rsdb.Close()
                                    If ChaveAcesso.Count = 1 Then
                                        'Update do campo NFEReferenciadas na RFDNOTA1
                                        Etapa = "UPDATE RFDNOTA1 SET "
                                        Etapa &= " NFEReferenciadas =  isnull(NFEReferenciadas,'') + "
                                        Etapa &= "                    (case   when isnull(NFEReferenciadas,'') = '' "
                                        Etapa = Etapa + ("                                then " & Funcoes.aspas(Me.txtChaveAcessoNFE.Text.Trim))
                                        Etapa = Etapa + ("                            when isnull(NFEReferenciadas,'') like " & Funcoes.aspas("%" + Me.txtChaveAcessoNFE.Text.Trim + "%"))
                                        Etapa &= "                                then '' "
                                        Etapa = Etapa + ("                            else " & Funcoes.aspas("|" + Me.txtChaveAcessoNFE.Text.Trim))
                                        Etapa &= "                        end)"
                                        Etapa = Etapa + (" WHERE  ChaveAcessoNFE = " & Funcoes.aspas(ChaveReferenciada))
                                        cmddb.CommandText = Etapa
                                        cmddb.ExecuteNonQuery()

                                        Etapa = "UPDATE RFDNOTA1 SET NFEReferenciadas = " & Funcoes.aspas(ChaveReferenciada)
                                        Etapa = Etapa + (" WHERE  ChaveAcessoNFE = " & Funcoes.aspas(Me.txtChaveAcessoNFE.Text.Trim))
                                        cmddb.CommandText = Etapa
                                        cmddb.ExecuteNonQuery()
                                    Else
                                        'Bug #7063 - Chave Referenciada, preenchendo apenas a primeira
                                        Etapa = "UPDATE RFDNOTA1 SET NFEReferenciadas = " & Funcoes.aspas(ChaveReferenciada.Replace(",", "|"))
                                        Etapa = Etapa + (" WHERE ChaveAcessoNFE = " & Funcoes.aspas(Me.txtChaveAcessoNFE.Text))
                                        cmddb.CommandText = Etapa
                                        cmddb.ExecuteNonQuery()

                                        Dim ChavesReferenciadasPipe As String = ""

                                        'Bug #7387 - CTE Referenciada nos itens, não encontrando a chave de saida
                                        For y_Update As Integer = 0 To (ChaveAcesso.Count - 1)

                                            ChavesReferenciadasPipe = ChaveReferenciada.Replace(",", "|")

                                            Etapa = "UPDATE RFDNOTA1 SET NFEReferenciadas = NFEReferenciadas + Replace(" & Funcoes.aspas(ChavesReferenciadasPipe) & "," & Funcoes.aspas(ChaveAcesso(y_Update)) & "," & Funcoes.aspas(Me.txtChaveAcessoNFE.Text) & ")"
                                            Etapa = Etapa + (" WHERE ChaveAcessoNFE = " & Funcoes.aspas(ChaveAcesso(y_Update)))

                                            cmddb.CommandText = Etapa
                                            cmddb.ExecuteNonQuery()

                                        Next

                                    End If

                                    flagFaltaClassificar = True

                                    If flagOperacaoExigeReferencia = True Then
                                        Continue Do
                                    End If

                                    GoTo Salvando_Processamento

                                End If

                            End If
                            Exit Do
                        Loop

                    Next

                End If

Salvando_Processamento:
Parar_Processar_ST:
                Dim ManifestacaoCienciaMensagem As String = ""
                flagHouveJustificativa = False

                etapaAbertura = "Manisfestação do Destinatario"

                If TipoXML = "NFE" And (SPK = "S" Or Manifestacao = "S") And (VinculaManifestacaoValidacao = "S" Or VinculaManifestacaoValidacao = "M") Then

                    If Me.cmbModalidade.Text = "Responsabilidade" And Me.txtProtocoloSefaz.Text.Trim = "" Then
                        If MsgBox("Esta Caixa de Entrada esta configurada para realizar a Manifestação na Validação da NF-e." & vbNewLine &
                                  "Porém, as informações da NF-e não foram retornadas pela SEFAZ, possivelmente por algum problema Técnico na SEFAZ." & vbNewLine & vbNewLine &
                                  "Deseja pular o Processo de Manifestação e continuar a Validação da NF-e?", vbYesNo + vbQuestion, "VALIDAÇÃO POR RESPONSABILIDADE") = vbYes Then
                            GoTo ProsseguirXMLNaoManifestado
                        End If
                    End If

                    'Percorrendo GRID para verificar se já houve manifestação anteriormente (para a Chave Validada)
                    For x_ As Integer = 0 To Me.DataGridEventos.Rows.Count - 1
                        If Me.DataGridEventos.Rows(x_).Cells("tpEvento").Value = "210200" Then
                            ManifestadaAnteriormente = True
                        ElseIf Me.DataGridEventos.Rows(x_).Cells("tpEvento").Value = "210220" Or Me.DataGridEventos.Rows(x_).Cells("tpEvento").Value = "210240" Then
                            ManifestadaAnteriormente = True
                            ManifestacaoNFECiencia = True
                        End If
                    Next

                    If My.Settings.RespeitaDataLimite = "N" And Not ValidacaoNegativaPrevia = True _
                        And Not (flagCommitManifestacaoDestinatarioConfirmacao = True And My.Settings.ManifestacaoDestinatario = "S") _
                        And Not (flagCommitManifestacaoDestinatarioCiencia = True And My.Settings.ManifestacaoDestinatario = "C") Then

                        'Impede a validação da NF-e quando o Limite de Dias da Manifestação foi atingido
                        If Val(LimiteDiasManifestValidEstadual) <> 0 Or Val(LimiteDiasManifestValidInterEstadual) <> 0 Then
                            ' Se a Diferença é menor que 0, existe erro de configuração de datas
                            If DateDiff(DateInterval.Day, CDate(Me.DataEmissaoNFE), Now) < 0 Then
                                MsgBox("Atenção existe um erro de configuração de datas em seu computador. Entre em contato com o suporte." & vbNewLine & "Data Calculada: " & CDate(Me.DataEmissaoNFE).ToString(), vbExclamation, "MENSAGEM")
                                Exit Sub
                            Else
                                If txtUFEmitente.Text = UFCaixaEntrada Then
                                    If Val(LimiteDiasManifestValidEstadual) <> 0 Then
                                        If DateDiff(DateInterval.Day, CDate(Me.DataEmissaoNFE), Now) >= Val(LimiteDiasManifestValidEstadual - 1) Then
                                            MsgBox("Validação Configurada pra Manifestação Conjunta, porém o Limite de Dias para a Manifestação da Operação Estadual foi atingido." & vbNewLine & vbNewLine & "Validação Não Será Efetivada!", vbExclamation + vbOKOnly, "MENSAGEM")
                                            Exit Sub
                                        End If
                                    End If
                                Else
                                    If Val(LimiteDiasManifestValidInterEstadual) <> 0 Then
                                        If DateDiff(DateInterval.Day, CDate(Me.DataEmissaoNFE), Now) >= Val(LimiteDiasManifestValidInterEstadual - 1) Then
                                            MsgBox("Validação Configurada pra Manifestação Conjunta, porém o Limite de Dias para a Manifestação da Operação Interestadual foi atingido." & vbNewLine & vbNewLine & "Validação Não Será Efetivada!", vbExclamation + vbOKOnly, "MENSAGEM")
                                            Exit Sub
                                        End If
                                    End If

                                End If

                            End If
                        End If


                    ElseIf My.Settings.RespeitaDataLimite = "S" Then
                        'Salva a Validação da NF-e sem Impedir por prazo vencido

                        If Val(LimiteDiasManifestValidEstadual) <> 0 Or Val(LimiteDiasManifestValidInterEstadual) <> 0 Then
                            ' Se a Diferença é menor que 0, existe erro de configuração de datas
                            If DateDiff(DateInterval.Day, CDate(Me.DataEmissaoNFE), Now) < 0 Then
                                MsgBox("Atenção existe um erro de configuração de datas em seu computador. Entre em contato com o suporte." & vbNewLine & "Data Calculada: " & CDate(Me.DataEmissaoNFE).ToString(), vbExclamation, "MENSAGEM")
                                Exit Sub
                            Else
                                If txtUFEmitente.Text = UFCaixaEntrada Then
                                    If Val(LimiteDiasManifestValidEstadual) <> 0 Then
                                        If DateDiff(DateInterval.Day, CDate(Me.DataEmissaoNFE), Now) >= Val(LimiteDiasManifestValidEstadual - 1) Then
                                            ManifestacaoCienciaMensagem = "S"
                                        End If
                                    End If
                                Else
                                    If Val(LimiteDiasManifestValidInterEstadual) <> 0 Then
                                        If DateDiff(DateInterval.Day, CDate(Me.DataEmissaoNFE), Now) >= Val(LimiteDiasManifestValidInterEstadual - 1) Then
                                            ManifestacaoCienciaMensagem = "S"
                                        End If
                                    End If
                                End If
                            End If
                        End If


                        If ManifestacaoNFECiencia = False Then
                            ManifestacaoCienciaMensagem = ""
                        Else


                            If ManifestacaoCienciaMensagem = "S" Then

                                If flagManifestou = False Then
                                    ManifestacaoCienciaMensagem = ""
                                Else

                                    If flagCommitManifestacaoDestinatarioNaoRealizada = True Or flagCommitManifestacaoDestinatarioDesconhecimento = True Then
                                        If flagCommitManifestacaoDestinatarioConfirmacao = True Then
                                            MsgBox("Já Existe uma Evento de Manifestação", MsgBoxStyle.Critical, "MENSAGEM")
                                        Else
                                            ManifestacaoCienciaMensagem = InputBox("Nota com manifestação de operação não realizada." & vbNewLine & vbNewLine &
                                         "Para realizar a confirmação da opareção entre com a justificativa (max. 250 caracteres)", "ATENÇÃO", "")
                                            If ManifestacaoCienciaMensagem.Trim.Length = 0 Or ManifestacaoCienciaMensagem = "S" Then
                                                MsgBox("É obrigatório justificar o atraso na manifestação. Reinicie o processo de Validação.", vbExclamation, "MENSAGEM")
                                                Exit Sub
                                            End If
                                            If ManifestacaoCienciaMensagem.Trim.Length > 250 Then
                                                MsgBox("Justificativa tem " & ManifestacaoCienciaMensagem.Trim.Length & " e não pode ultrapassar a 250 caracteres", vbExclamation, "MENSAGEM")
                                                Exit Sub
                                            End If
                                            flagHouveJustificativa = True

                                            FileNameLogOperacao = "LogOperacao_Justificativa_" & Format(Now, "yyyyMMdd") & ".txt"
                                            LogOperacaoJustificativa = "Justificativa = " & ManifestacaoCienciaMensagem.Trim & " | "
                                            LogOperacaoJustificativa &= "ChaveAcessoNFE = " & Me.txtChaveAcessoNFE.Text.Trim & " | "
                                            LogOperacaoJustificativa &= "Usuario = " & MySettingsUsuarioLogin & " | "
                                            LogOperacaoJustificativa &= "Data Alteração = " & Format(DateTime.Now, "") & " | "

                                            Funcoes.GravaLogOperacao("", Identificacao, LogOperacaoJustificativa, FileNameLogOperacao)
                                        End If
                                    End If
                                End If

                            End If
                        End If

                    End If

                    'Caso exista uma Operação não Realizada ou Desconhecimento
                    If flagCommitManifestacaoDestinatarioNaoRealizada = True Or flagCommitManifestacaoDestinatarioDesconhecimento = True Then

                        If flagCommitManifestacaoDestinatarioNaoRealizada = True Then
                            If flagCommitManifestacaoDestinatarioConfirmacao = False Then
                                If My.Settings.RespeitaDataLimite = "N" Or Not Dormenia Then
                                    MsgBox("Ja Houve Manifestação de Operação Não Realizada. Impossível Efetuar a Validação.", vbExclamation, "MENSAGEM")
                                    Exit Sub
                                End If
                                ValidacaoNegativaPrevia = True
                            Else
                                If Format(CDate(DataHoraManifestacaoDestinatarioConfirmacao), "yyyyMMddHHmmss") < Format(CDate(DataHoraManifestacaoDestinatarioNaoRealizada), "yyyyMMddHHmmss") Then
                                    If My.Settings.RespeitaDataLimite = "N" Or Not Dormenia Then
                                        MsgBox("Ja Houve Manifestação de Operação Não Realizada. Impossível Efetuar a Validação.", vbExclamation, "MENSAGEM")
                                        Exit Sub
                                    End If
                                    ValidacaoNegativaPrevia = True
                                End If
                            End If
                        End If

                        If flagCommitManifestacaoDestinatarioDesconhecimento = True Then
                            If flagCommitManifestacaoDestinatarioConfirmacao = False Then
                                MsgBox("Ja Houve Manifestação de Desconhecimento da Operação. Impossível Efetuar a Validação.", vbExclamation, "MENSAGEM")
                                Exit Sub
                            End If
                            If Format(CDate(DataHoraManifestacaoDestinatarioConfirmacao), "yyyyMMddHHmmss") < Format(CDate(DataHoraManifestacaoDestinatarioDesconhecimento), "yyyyMMddHHmmss") Then
                                MsgBox("Ja Houve Manifestação de Desconhecimento da Operação. Impossível Efetuar a Validação.", vbExclamation, "MENSAGEM")
                                Exit Sub
                            End If
                        End If

                    End If

                    If flagCommitManifestacaoDestinatarioConfirmacao = True Or flagCommitCancelada = True Then
                        GoTo ProsseguirXMLNaoManifestado
                    End If

                    If flagCommitManifestacaoDestinatarioCiencia = False Then
                        If My.Settings.ManifestacaoDestinatario = "C" Then
                            ManifestacaoQueSeraFeita = "C"
                        Else
                            ManifestacaoQueSeraFeita = "M"
                        End If

                    Else
                        If My.Settings.ManifestacaoDestinatario = "S" Then
                            ManifestacaoQueSeraFeita = "M"
                        End If

                    End If

                    ' Caso seja vazio NÃO manifestar.
                    If ManifestacaoQueSeraFeita.Trim.Length = 0 Then
                        If VinculaManifestacaoValidacao = "M" Then
                            MsgBox("Não foi possível Manifestar a Nota por instabilidade na SEFAZ. Por favor, tente novamente.", vbExclamation + vbOKOnly, "MENSAGEM")
                            Exit Sub
                        End If
                    Else
                        flagManifestou = False

                        Dim varlteTPEVENTO As String = ""
                        Dim varlteDESCEVENTO As String = ""

                        If ManifestacaoQueSeraFeita = "C" Then
                            varlteTPEVENTO = "210210"
                            varlteDESCEVENTO = "Ciencia da Operacao"
                        ElseIf ManifestacaoQueSeraFeita = "M" Then
                            varlteTPEVENTO = "210200"
                            varlteDESCEVENTO = "Confirmacao da Operacao"
                        End If

                        If ManifestacaoNFECiencia = True Then
                            If flagCommitManifestacaoDestinatarioNaoRealizada = True Or flagCommitManifestacaoDestinatarioDesconhecimento = True Then
                                If flagCommitManifestacaoDestinatarioConfirmacao = False Then
                                    If ManifestacaoCienciaMensagem.Trim.Length = 0 Then
                                        MsgBox("Não Foi Possivel Realizar a Manifestação, Favor Realizar o Processo Novamente.", vbCritical, "MENSAGEM DE ERRO")
                                        Exit Sub
                                    End If
                                End If
                            End If
                        End If

                        etapaAbertura = "Executando TransmitirEvento()"

                        Try

                            Dim verWSDL As String = ""
                            Dim verLayout As String = ""
                            Dim verDadosRecebedor As String = ""
                            Dim verPesquisaIE As String = ""

                            RFDFuncoesNFEEVE.DefineParametrosVersaoWebServiceManifestacao(verWSDL, verLayout, verDadosRecebedor, verPesquisaIE)
                            RFDFuncoesNFEEVE.TransmitirEvento(Identificacao, "",
                                                                verWSDL,
                                                                UFCaixaEntrada,
                                                                Me.txtNumero.Text.Trim,
                                                                Me.txtChaveAcessoNFE.Text.Trim,
                                                                0,
                                                                "",
                                                                0,
                                                                "",
                                                                varlteTPEVENTO,
                                                                "1",
                                                                varlteDESCEVENTO, "",
                                                                My.Settings.PathNFeWSDL,
                                                                My.Settings.PathNFeXML,
                                                                verDadosRecebedor, verLayout, verPesquisaIE, "", "", "", "", "", "", "", MySettingsCertificadoSerial, oCertificadoManifestacao, My.Settings.UsuarioLogin, "", ManifestacaoCienciaMensagem, "", "ZALSALIX-Validacao", "", "", "", "")

                            MsgBox("Mensagem da Sefaz: " & vbNewLine & vbNewLine & RFDFuncoesNFEEVE.WServ.CodigoResposta.Trim + "-" + RFDFuncoesNFEEVE.WServ.MensagemResposta.Trim, vbExclamation, "MENSAGEM")

                            If Not RFDFuncoesNFEEVE.WServ.ProtocoloSefaz Is Nothing Then
                                If RFDFuncoesNFEEVE.WServ.ProtocoloSefaz.Trim.Length <> 0 Then
                                    flagManifestou = True
                                ElseIf RFDFuncoesNFEEVE.WServ.CodigoResposta = "573" Then
                                    flagManifestou = True
                                End If
                            End If

                            If RFDFuncoesNFEEVE.WServ.ProtocoloSefaz = "" Or ManifestacaoQueSeraFeita = "" Then
                                If RFDFuncoesNFEEVE.WServ.CodigoResposta <> "573" Then
                                    MsgBox("Não foi Possível Realizar a Manifestar de Confirmação, Tente Novamente.", vbCritical + vbOKOnly, "MENSAGEM DE ERRO.")
                                    Exit Sub
                                Else
                                    MsgBox("Não foi Possível Realizar a Manifestar de Confirmação, Pois Já existe um Evento de Confirmação Vinculado a Essa Nota.", vbCritical + vbOKOnly, "MENSAGEM DE ERRO.")
                                End If
                            End If


                        Catch ex As Exception
                            flagManifestou = False
                        End Try

                        If VinculaManifestacaoValidacao = "M" And flagManifestou = False Then
                            Me.Cursor = System.Windows.Forms.Cursors.Default
                            MsgBox("Não é possível concluir o processo de validação da DANFE Recebida!", vbInformation, "MENSAGEM")
                            Exit Sub
                        ElseIf VinculaManifestacaoValidacao = "M" And flagManifestou = False And RFDFuncoesNFEEVE.WServ.ProtocoloSefaz = "" Then
                            Me.Cursor = System.Windows.Forms.Cursors.Default
                            MsgBox("Não é possível concluir o processo de validação da DANFE Recebida!", vbInformation, "MENSAGEM")
                            Exit Sub
                        End If


                    End If

                End If

ProsseguirXMLNaoManifestado:

                ' ----> Fim Manifestação
                If TipoXML = "CTE" Then

                    etapaAbertura = "Atualizando Dados RFDCTE"

                    Etapa = "update RFDCTE set "
                    If Mid(txtMensagemResposta.Text.Trim, 1, 3) = "101" Or Mid(txtMensagemResposta.Text.Trim, 1, 3) = "151" Or flagCommitCancelada = True Then
                        Etapa = Etapa + "DataHoraImpSPED = " & Funcoes.aspas(Format(Now, "yyyy/MM/dd")) & ","
                        Etapa &= "UsuarioImpSPED = 'CANCELADA'"
                    Else
                        Etapa &= "DataHoraImpSPED = NULL,"
                        Etapa &= "UsuarioImpSPED = NULL,"
                        Etapa = Etapa + "DataEntradaSaidaApuracao = " & Funcoes.aspas(Format(CDate(Me.txtDataEntradaSaidaApuracao.Text), "yyyy/MM/dd"))
                    End If
                    Etapa = Etapa + " where ChaveAcessoCTE = " & Funcoes.aspas(Me.txtChaveAcessoNFE.Text)
                    Etapa = Etapa + " and CaixaEntrada = " & Funcoes.aspas(Identificacao)
                    Etapa = Etapa + " and SeqRecepcao = 1"

                Else

                    'BUG#7504
                    'A TELA PERMITE SALVAR SEM DUPLICATAS INFORMADAS
                    If ObrigatorioValidarDuplicata = True Then
                        If Me.txtFaturas.Text.Trim.Length = 0 And Me.chkNaoPossuiDuplicatas.Checked = False Then
                            MsgBox("É necessário haver a validação das duplicatas.", vbInformation, "ERRO")
                            Exit Sub
                        End If
                    End If

                    etapaAbertura = "Atualizando Dados RFDNota1"

                    Etapa = "update RFDNota1 set "
                    If Me.cmbC112_COD_DA.Text.Trim.Length <> 0 And
                        Me.cmbC112_UF.Text.Trim.Length <> 0 And
                        Me.txtC112_NUM_DA.Text.Trim.Length <> 0 And
                        Me.txtC112_COD_REC.Text.Trim.Length <> 0 Then

                        Etapa = Etapa + "C112_COD_DA = " & Funcoes.aspas(Me.cmbC112_COD_DA.SelectedValue) & ","
                        Etapa = Etapa + "C112_UF = " & Funcoes.aspas(Me.cmbC112_UF.SelectedValue) & ","
                        Etapa = Etapa + "C112_NUM_DA  = " & Funcoes.aspas(Me.txtC112_NUM_DA.Text.Trim) & ","
                        Etapa = Etapa + "C112_COD_REC  = " & Funcoes.aspas(Me.txtC112_COD_REC.Text.Trim) & ","
                        Etapa = Etapa + "C112_DT_VCTO = " & Funcoes.aspas(Format(Me.txtC112_DT_VCTO.Value, "yyyy/MM/dd")) & ","
                        Etapa = Etapa + "C112_DT_PGTO = " & Funcoes.aspas(Format(Me.txtC112_DT_PGTO.Value, "yyyy/MM/dd")) & ","
                        Etapa = Etapa + "C112_VL_DA = " + Funcoes.SQLDecimal(Me.txtC112_VL_DA.Text.Trim) + ","
                        Etapa = Etapa + "C112_COD_AUT = " & Funcoes.aspas(Me.txtC112_COD_AUT.Text.Trim) & ","
                        Etapa = Etapa + "C112_VL_TOT_DA = " + Funcoes.SQLDecimal(Me.txtC112_VL_TOT_DA.Text.Trim) + ","
                        Etapa = Etapa + "C112_VL_JUROS_DA = " + Funcoes.SQLDecimal(Me.txtC112_VL_JUROS_DA.Text.Trim) + ","
                        Etapa = Etapa + "C112_VL_MULTA_DA = " + Funcoes.SQLDecimal(Me.txtC112_VL_MULTA_DA.Text.Trim) + ","

                    Else
                        Etapa &= "C112_COD_DA = NULL,"
                        Etapa &= "C112_UF = NULL,"
                        Etapa &= "C112_NUM_DA  = NULL,"
                        Etapa &= "C112_COD_REC = NULL,"
                        Etapa &= "C112_DT_VCTO = NULL,"
                        Etapa &= "C112_DT_PGTO = NULL,"
                        Etapa &= "C112_VL_DA = NULL,"
                        Etapa &= "C112_COD_AUT = NULL,"
                        Etapa &= "C112_VL_TOT_DA = NULL,"
                        Etapa &= "C112_VL_JUROS_DA = NULL,"
                        Etapa &= "C112_VL_MULTA_DA = NULL,"
                    End If

                    Etapa &= "DuplicataValidada = 'S',"

                    Etapa = Etapa + "EmitenteSNac = " & Funcoes.aspas(IIf(Me.chkEmitenteSNac.Checked = True, "S", "N")) & ","
                    Etapa = Etapa + "Faturas = " & Funcoes.aspas(Me.txtFaturas.Text.Trim) & ","
                    Etapa = Etapa + "ComputadorValidacao = " & Funcoes.aspas(WorkStation) & ","

                    If Mid(txtMensagemResposta.Text.Trim, 1, 3) = "101" Or Mid(txtMensagemResposta.Text.Trim, 1, 3) = "151" Or Mid(txtMensagemResposta.Text.Trim, 1, 3) = "155" Then
                        Etapa = Etapa + "DataHoraImpSPED = " & Funcoes.aspas(Format(Now, "yyyy/MM/dd")) & ","
                        Etapa &= "UsuarioImpSPED = 'CANCELADA'"
                    Else
                        Etapa &= "DataHoraImpSPED = NULL,"
                        Etapa &= "UsuarioImpSPED = NULL,"
                        Etapa = Etapa + "DataEntradaSaidaApuracao = " & Funcoes.aspas(Format(CDate(Me.txtDataEntradaSaidaApuracao.Text), "yyyy/MM/dd")) & ","
                        Etapa = Etapa + "DataEntradaSaida = " & Funcoes.aspas(Format(CDate(Me.txtDataEntradaSaida.Text), "yyyy/MM/dd")) & ","
                        Etapa = Etapa + "TudoCertoParaSPED = " & Funcoes.aspas(IIf(SalvarComErro = True, "S", "N"))
                    End If

                    Etapa = Etapa + " where CaixaEntrada = " & Funcoes.aspas(Identificacao)
                    Etapa = Etapa + " and CNPJCPFEmitente = " & Funcoes.aspas(Me.txtCNPJCPFEmitente.Text)
                    Etapa = Etapa + " and Numero  = " & Val(Me.txtNumero.Text)
                    Etapa = Etapa + " and Serie = " & Funcoes.aspas(Me.txtSerie.Text)

                End If

                cmddb.CommandText = Etapa
                cmddb.ExecuteNonQuery()

                If VirarStatusC = True And (TipoXML = "NFE" Or TipoXML = "CTE") Then
                    GoTo IrNasNotasGerais
                End If

                For yX As Integer = 0 To Me.DataGridItens.Rows.Count - 1

                    Etapa = "update RFDNota1Item set "
                    Etapa = Etapa + "CodigoProdutoEfetivado = " & Funcoes.aspas(Mid(Me.DataGridItens.Rows(yX).Cells("CodigoProdutoEfetivado").Value.ToString.Trim, 1, 25)) & ","
                    Etapa = Etapa + "UsoNFEntrada = " & Funcoes.aspas(Me.DataGridItens.Rows(yX).Cells("UsoNFEntrada").Value.ToString.Trim) & ","
                    Etapa = Etapa + "FatorConvEstoque = " + Funcoes.SQLDecimal(Me.DataGridItens.Rows(yX).Cells("FatorConvEstoque").Value.ToString.Trim) + ","
                    Etapa = Etapa + "AuxCli1 = " & Funcoes.aspas(Me.DataGridItens.Rows(yX).Cells("AuxCli1").Value.ToString.Trim)

                    If MySettingsPRD = "S" Then
                        Etapa &= ", ValorBaseICMSCalculado = " + Funcoes.SQLDecimal(Me.DataGridItens.Rows(yX).Cells("ValorBaseICMSCalculado").Value.ToString.Trim)
                        Etapa &= ", ValorICMSCalculado = " + Funcoes.SQLDecimal(Me.DataGridItens.Rows(yX).Cells("ValorICMSCalculado").Value.ToString.Trim)
                        Etapa &= ", ValorBaseICMSSubsCalculado = " + Funcoes.SQLDecimal(Me.DataGridItens.Rows(yX).Cells("ValorBaseICMSSubsCalculado").Value.ToString.Trim)
                        Etapa &= ", ValorICMSSubsCalculado = " + Funcoes.SQLDecimal(Me.DataGridItens.Rows(yX).Cells("ValorICMSSubsCalculado").Value.ToString.Trim)
                        Etapa &= ", ICMSReducOpeIntUsadoCalculo = " + Funcoes.SQLDecimal(Me.DataGridItens.Rows(yX).Cells("ICMSReducOpeIntUsadoCalculo").Value.ToString.Trim)
                        Etapa &= ", ICMSAliqOpeIntUsadoCalculo = " + Funcoes.SQLDecimal(Me.DataGridItens.Rows(yX).Cells("ICMSAliqOpeIntUsadoCalculo").Value.ToString.Trim)
                        Etapa &= ", ICMSAliqFinalOpeIntUsadoCalculo = " + Funcoes.SQLDecimal(Me.DataGridItens.Rows(yX).Cells("ICMSAliqFinalOpeIntUsadoCalculo").Value.ToString.Trim)
                        Etapa &= ", IVAAjustadoUsadoCalculo = " + Funcoes.SQLDecimal(Me.DataGridItens.Rows(yX).Cells("IVAAjustadoUsadoCalculo").Value.ToString.Trim)
                        Etapa &= ", IVAOpeIntUsadoCalculo = " + Funcoes.SQLDecimal(Me.DataGridItens.Rows(yX).Cells("IVAOpeIntUsadoCalculo").Value.ToString.Trim)
                        Etapa &= ", CSTUsadoCalculo = " + Funcoes.SQLDecimal(Me.DataGridItens.Rows(yX).Cells("CSTUsadoCalculo").Value.ToString.Trim)
                        Etapa &= ", ICMSValorPautaOpeIntUsadoCalculo = " + Funcoes.SQLDecimal(Me.DataGridItens.Rows(yX).Cells("ICMSValorPautaOpeIntUsadoCalculo").Value.ToString.Trim)
                    End If


                    Etapa = Etapa + " where CaixaEntrada = " & Funcoes.aspas(Identificacao)
                    Etapa = Etapa + " and CNPJCPFEmitente = " & Funcoes.aspas(Me.txtCNPJCPFEmitente.Text)
                    Etapa = Etapa + " and Numero  = " & Val(Me.txtNumero.Text)
                    Etapa = Etapa + " and Serie = " & Funcoes.aspas(Me.txtSerie.Text)
                    Etapa = Etapa + " and CFOPItem = " & Funcoes.aspas(Me.DataGridItens.Rows(yX).Cells("CFOPItem").Value.ToString.Trim)
                    Etapa = Etapa + " and CodigoProduto = " & Funcoes.aspas(Me.DataGridItens.Rows(yX).Cells("CodigoProduto").Value.ToString.Trim)
                    Etapa = Etapa + " and Sequencial = " & Val(Me.DataGridItens.Rows(yX).Cells("Sequencial").Value.ToString.Trim)
                    cmddb.CommandText = Etapa
                    cmddb.ExecuteNonQuery()

                    If VeioCFOP = False Then

                        etapaAbertura = "Verificando se o Produto Existe na ProdutoEmitente"

                        Dim vProd As String = ""
                        Dim vFator As String = ""
                        Dim vUsoNF As String = ""
                        Dim AchouProduto As Boolean = False
                        If Me.txtCNPJCPFEmitente.Text.Trim.Length <> 0 And
                            Me.DataGridItens.Rows(yX).Cells("CodigoProduto").Value.ToString.Trim.Length <> 0 And
                            Me.DataGridItens.Rows(yX).Cells("Unidade").Value.ToString.Trim.Length <> 0 And
                            Me.DataGridItens.Rows(yX).Cells("CodigoProdutoEfetivado").Value.ToString.Trim.Length <> 0 Then

                            Etapa = "select Produto, FatorConvEstoque = isnull(FatorConvEstoque,0), UsoNFEntrada"
                            Etapa = Etapa + " from ProdutoEmitente with (NOLOCK)"
                            Etapa = Etapa + " where cnpjcpfMandatorio = '99999999999999'"
                            Etapa = Etapa + (" and cnpjcpf = " & Funcoes.aspas(Me.txtCNPJCPFEmitente.Text))
                            Etapa = Etapa + (" and ProdutoEmitente = " & Funcoes.aspas(Me.DataGridItens.Rows(yX).Cells("CodigoProduto").Value.ToString.Trim))
                            'bug-5116
                            If UsarBaseFisicaSPED = False Then
                                If MinhaCaixaEntradaBaseRelacionaProduto.Trim.Length = 0 Then
                                    Etapa = Etapa + (" and CaixaEntrada = " & Funcoes.aspas(Identificacao))
                                Else
                                    Etapa = Etapa + (" and CaixaEntrada = " & Funcoes.aspas(MinhaCaixaEntradaBaseRelacionaProduto))
                                End If
                            End If

                            cmddb2.CommandText = Etapa
                            rsdb = cmddb2.ExecuteReader
                            If rsdb.Read = True Then
                                AchouProduto = True
                                vProd = rsdb.Item("Produto").ToString.Trim
                                vFator = rsdb.Item("FatorConvEstoque").ToString.Trim
                                vUsoNF = rsdb.Item("UsoNFEntrada").ToString.Trim
                            End If
                            rsdb.Close()

                            If AchouProduto = True Then

                                etapaAbertura = "Atualizando a ProdutoEmitente"

                                Dim flagAtualizarProdutoEmitente As Boolean = False
                                If vProd.Trim.ToUpper <> Mid(Me.DataGridItens.Rows(yX).Cells("CodigoProdutoEfetivado").Value.ToString.Trim, 1, 25).ToUpper.Trim _
                                        Or Funcoes.SQLDecimal(vFator) <> Funcoes.SQLDecimal(Me.DataGridItens.Rows(yX).Cells("FatorConvEstoque").Value.ToString.Trim) _
                                        Or vUsoNF <> Me.DataGridItens.Rows(yX).Cells("UsoNFEntrada").Value.ToString.Trim Then
                                    flagAtualizarProdutoEmitente = True
                                End If

                                Etapa = "update ProdutoEmitente set "
                                Etapa = Etapa + ("Produto = " & Funcoes.aspas(Mid(Me.DataGridItens.Rows(yX).Cells("CodigoProdutoEfetivado").Value.ToString.Trim, 1, 25)) & ",")
                                Etapa = Etapa + "DataHoraRelacionamento = GetDate(),"
                                Etapa = Etapa + ("Usuario = " & Funcoes.aspas(MySettingsUsuarioLogin) & ",")
                                Etapa = Etapa + ("UnidadeCompra = " & Funcoes.aspas(Me.DataGridItens.Rows(yX).Cells("Unidade").Value.ToString.Trim) & ",")
                                Etapa = Etapa + "FatorConvEstoque = " + Funcoes.SQLDecimal(Me.DataGridItens.Rows(yX).Cells("FatorConvEstoque").Value.ToString.Trim) + ","
                                Etapa = Etapa + ("UsoNFEntrada = " & Funcoes.aspas(Me.DataGridItens.Rows(yX).Cells("UsoNFEntrada").Value.ToString.Trim) & ",")
                                Etapa = Etapa + "UltimoNFE = " & Val(Me.txtNumero.Text) & ","
                                Etapa = Etapa + ("Microcomputador = " & Funcoes.aspas(WorkStation))
                                If flagAtualizarProdutoEmitente = True Then
                                    Etapa = Etapa + (", UsuarioAlteracao = " & Funcoes.aspas(MySettingsUsuarioLogin))
                                End If

                                Etapa = Etapa + " where cnpjcpfMandatorio = '99999999999999'"
                                Etapa = Etapa + (" and cnpjcpf = " & Funcoes.aspas(Me.txtCNPJCPFEmitente.Text))
                                Etapa = Etapa + (" and ProdutoEmitente = " & Funcoes.aspas(Me.DataGridItens.Rows(yX).Cells("CodigoProduto").Value.ToString.Trim))
                                'bug-5116
                                If UsarBaseFisicaSPED = False Then
                                    If MinhaCaixaEntradaBaseRelacionaProduto.Trim.Length = 0 Then
                                        Etapa = Etapa + (" and CaixaEntrada = " & Funcoes.aspas(Identificacao))
                                    Else
                                        Etapa = Etapa + (" and CaixaEntrada = " & Funcoes.aspas(MinhaCaixaEntradaBaseRelacionaProduto))
                                    End If
                                End If
                            Else

                                etapaAbertura = "Inserindo o Produto na ProdutoEmitente"

                                Etapa = "insert into ProdutoEmitente ("
                                Etapa = Etapa + "cnpjcpf,"
                                Etapa = Etapa + "ProdutoEmitente,"
                                Etapa = Etapa + "cnpjcpfMandatorio,"
                                Etapa = Etapa + "Produto,"
                                Etapa = Etapa + "DataHoraRelacionamento,"
                                Etapa = Etapa + "Usuario,"
                                Etapa = Etapa + "UsuarioAlteracao,"
                                Etapa = Etapa + "UnidadeCompra,"
                                Etapa = Etapa + "FatorConvEstoque,"
                                Etapa = Etapa + "UsoNFEntrada,"
                                Etapa = Etapa + "UltimoNFE,"
                                'Bug-6037
                                Etapa = Etapa + "Microcomputador,"
                                Etapa = Etapa + "Desativado"
                                'bug-5116
                                If UsarBaseFisicaSPED = False Then
                                    Etapa = Etapa + ",CaixaEntrada"
                                End If
                                Etapa = Etapa + ") values ("
                                Etapa = Etapa + (Funcoes.aspas(Me.txtCNPJCPFEmitente.Text) & ",")
                                Etapa = Etapa + (Funcoes.aspas(Me.DataGridItens.Rows(yX).Cells("CodigoProduto").Value.ToString.Trim) & ",")
                                Etapa = Etapa + "'99999999999999',"
                                Etapa = Etapa + (Funcoes.aspas(Mid(Me.DataGridItens.Rows(yX).Cells("CodigoProdutoEfetivado").Value.ToString.Trim, 1, 25)) & ",")
                                Etapa = Etapa + "GetDate(),"
                                Etapa = Etapa + (Funcoes.aspas(MySettingsUsuarioLogin) & ",")
                                Etapa = Etapa + (Funcoes.aspas(MySettingsUsuarioLogin) & ",")
                                Etapa = Etapa + (Funcoes.aspas(Me.DataGridItens.Rows(yX).Cells("Unidade").Value.ToString.Trim) & ",")
                                Etapa = Etapa + Funcoes.SQLDecimal(Me.DataGridItens.Rows(yX).Cells("FatorConvEstoque").Value.ToString.Trim) + ","
                                Etapa = Etapa + (Funcoes.aspas(Me.DataGridItens.Rows(yX).Cells("UsoNFEntrada").Value.ToString.Trim) & ",")
                                Etapa = Etapa & Val(Me.txtNumero.Text) & ","
                                Etapa = Etapa + (Funcoes.aspas(WorkStation) & ",")
                                Etapa = Etapa + Funcoes.aspas("N")
                                'bug-5116
                                If UsarBaseFisicaSPED = False Then
                                    If MinhaCaixaEntradaBaseRelacionaProduto.Trim.Length = 0 Then
                                        Etapa = Etapa + ("," & Funcoes.aspas(Identificacao))
                                    Else
                                        Etapa = Etapa + ("," & Funcoes.aspas(MinhaCaixaEntradaBaseRelacionaProduto))
                                    End If
                                End If
                                Etapa = Etapa + ")"
                            End If

                            System.Threading.Thread.Sleep(10)
                            cmddb2.CommandText = Etapa
                            cmddb2.ExecuteNonQuery()
                        End If
                    End If

                    If Me.DataGridItens.Rows(yX).Cells("DataHoraImpSPED").Value.ToString.Trim.Length > 0 And My.Settings.RespeitaDataLimite = "N" And Dormenia = True Then
                        flagTudoCerto = True
                    End If
                Next

            End If

IrNasNotasGerais:
            Etapa = ""
            If TipoXML = "NFE" Then

                etapaAbertura = "Atualizando a RFDNFE"

                Etapa = "update RFDNFE set "
                If Me.cmbModalidade.Text = "Responsabilidade" Then
                    Etapa &= "TipoValidacao = 'R', "
                Else
                    Etapa &= "TipoValidacao = null,"
                End If
                If VirarStatusC = True Then
                    Etapa = Etapa + "Status = 'C',"
                ElseIf flagCommitCancelada = True Then
                    Etapa = Etapa + "Status = 'E',"
                ElseIf Me.txtStatus.Text = "X" Then
                    Etapa &= "Status = case WHEN CodigoResposta = '100' then '4' else '7' end, "
                    Etapa = Etapa + "LogObs = " & Funcoes.aspas("Movido do Status [X] - " & My.Settings.UsuarioLogin.Trim & " - " & Format(Now, "dd/MM/yyyy HH:mm") & " (Revalidação)") & ","
                End If
            ElseIf TipoXML = "CTE" Then

                etapaAbertura = "Atualizando a RFDCTE"

                Etapa = "update RFDCTE set "
                If VirarStatusC = True Then
                    Etapa = Etapa + "CodigoResposta = 'C',"
                ElseIf flagCommitCancelada = True Then
                    Etapa = Etapa + "CodigoResposta = 'E',"
                End If

            End If

            Etapa = Etapa + "StatusConsultaNFe = " & Funcoes.aspas(StatusConsultaNFe) & ","

            If TipoXML = "NFE" Then
                If StatusConsultaNFe = "I" Then
                    Etapa = Etapa + "CodMsgSefaz = " & Funcoes.aspas(CodMsgSefaz) & ","
                    Etapa = Etapa + "MsgSefaz = " & Funcoes.aspas(MsgSefaz) & ","
                Else
                    Etapa &= "CodMsgSefaz = '',"
                    Etapa &= "MsgSefaz = '',"
                End If
            End If

            Etapa = Etapa + "UsuarioConsultaNFe = " & Funcoes.aspas(MySettingsUsuarioLogin) & ","
            Etapa &= "DataHoraConsultaNFe = Getdate(),"
            Etapa = Etapa + "ConsultaXML = " & Funcoes.aspas(NfeXMLInnerXml.Trim)

            If TipoXML = "NFE" Then
                Etapa = Etapa + " where ChaveAcessoNFE = " & Funcoes.aspas(Me.txtChaveAcessoNFE.Text)
            ElseIf TipoXML = "CTE" Then
                Etapa = Etapa + " where ChaveAcessoCTE = " & Funcoes.aspas(Me.txtChaveAcessoNFE.Text)
            End If

            Etapa = Etapa + " and CaixaEntrada = " & Funcoes.aspas(Identificacao)
            Etapa &= " and SeqRecepcao = 1"
            cmddb.CommandText = Etapa
            cmddb.ExecuteNonQuery()

            If MySettingsTSPED = "S" And SalvarComErro = True Then
                Try
                    etapaAbertura = "Abrindo conexão  DB3"

                    If cntdb3.State = ConnectionState.Closed Then
                        cntdb3.Open()
                    End If

                    etapaAbertura = "Abrindo Transacao DB3"

                    objTran3 = cntdb3.BeginTransaction
                    cmddb3.Transaction = objTran3

                    If flagTudoCerto = True Then
                        ObjTSPED = New TORROREXFuncoes.TSPED
                        If ObjTSPED.FilaTicketTSPEDCompetenciaBloqueada(ConnectionStringDB2, Identificacao, CDate(Me.txtDataEntradaSaidaApuracao.Text).Year, CDate(Me.txtDataEntradaSaidaApuracao.Text).Month) Then
                            MsgBox("Esta Chave de Acesso Se Encontra Escriturada no SPED em Competência que a fila de Tickes de Importação está Bloqueada. Impossível Re-validar!", vbCritical, "MENSAGEM")
                            Exit Sub
                        End If
                        FuncaoTicket = "H"
                    End If


                    etapaAbertura = "Abertura do Ticket"

                    Etapa = "EXEC PrRFDTurboSpedTicket "
                    Etapa += " @Funcao = " & Funcoes.aspas(FuncaoTicket) & ","
                    Etapa += " @TipoArquivo = " & Funcoes.aspas(TipoXML) & ","
                    Etapa += " @COD_MOD = " & Funcoes.aspas(Mid(Me.txtChaveAcessoNFE.Text, 21, 2)) & ","
                    Etapa += " @IND_OPER = " & Funcoes.aspas("0") & ","
                    Etapa += " @Centralizador = " & Funcoes.aspas(My.Settings.IDCentralizador) & ","
                    Etapa += " @CaixaEntrada = " & Funcoes.aspas(Identificacao) & ","
                    Etapa += " @DataMovimento = " & Funcoes.aspas(Format(CDate(Me.txtDataEntradaSaidaApuracao.Text), "yyyy/MM/dd")) & ","
                    Etapa += " @NroFabricacao = NULL,"
                    Etapa += " @SeqRecepcao = NULL,"
                    Etapa += " @CNPJCPFEmitente = " & Funcoes.aspas(Me.txtCNPJCPFEmitente.Text) & ","
                    Etapa += " @Serie = " & Funcoes.aspas(Me.txtSerie.Text) & ","
                    Etapa = Etapa + " @Numero = " & Val(Me.txtNumero.Text) & ","
                    Etapa += " @ChaveAcessoDOC = " & Funcoes.aspas(Me.txtChaveAcessoNFE.Text)

                    cmddb3.CommandText = Etapa
                    cmddb3.CommandTimeout = 60
                    cmddb3.ExecuteNonQuery()

                    AbriuTicket = True
                Catch ex As Exception

                    Throw New Exception("Não Foi Possivel Abrir o Ticket de Integração Automatica do TurboSped. Erro: " + ex.Message)

                End Try
            End If

            etapaAbertura = "Comitando Transacao DB"

            objTran.Commit()
            flagCommit = True


            If MySettingsINTE = "S" And (TipoXML = "NFE" Or TipoXML = "CTE") Then

                etapaAbertura = "Comitando Transacao DB2"

                objTran2.Commit()
                flagCommitC = True
            End If

            If MySettingsTSPED = "S" And SalvarComErro = True Then

                etapaAbertura = "Comitando Transacao DB3"

                objTran3.Commit()
                bCommitDB3 = True
                If AbriuTicket = True Then
                    'Recupera a Numeração do Ticket para Gravar no LOG
                    etapaAbertura = "Recuperando o Numero do Ticket para Gravar no LOG"

                    Etapa = "select Ticket, DataHoraCriacaoTicket, COD_MOD, Centralizador, CaixaEntrada, ChaveAcessoDOC, Status"
                    Etapa = Etapa + " from RFDTurboSpedTicket with (NOLOCK)"
                    Etapa = Etapa + " where CaixaEntrada = " & Funcoes.aspas(Identificacao)
                    Etapa = Etapa + " and ChaveAcessoDOC = " & Funcoes.aspas(Me.txtChaveAcessoNFE.Text)
                    cmddb3.CommandText = Etapa
                    rsdb = cmddb3.ExecuteReader

                    If rsdb.Read = True Then
                        NroTicket = rsdb.Item("Ticket").ToString.Trim
                        DataHoraCriacaoTicket = rsdb.Item("DataHoraCriacaoTicket").ToString.Trim
                        COD_MOD = rsdb.Item("COD_MOD").ToString.Trim
                        Centralizador = rsdb.Item("Centralizador").ToString.Trim
                        CaixaEntrada = rsdb.Item("CaixaEntrada").ToString.Trim
                        ChaveAcessoDOC = rsdb.Item("ChaveAcessoDOC").ToString.Trim
                        Status = rsdb.Item("Status").ToString.Trim
                    End If

                    rsdb.Close()

                End If
            End If

            If flagCommitCancelada = True Then
                MsgBox("XML Foi Cancelado via Evento e se encontra agora no Status 'E-Canceladas via Evento'", vbInformation, "MENSAGEM")
            End If

            If VirarStatusC = True Then
                MsgBox("Status Atualizado Como C-Canceladas Ainda Sem XML", vbInformation, "MENSAGEM")
            Else
                MsgBox("Status Atualizado Como " & IIf(StatusConsultaNFe = "I", "INVÁLIDA", "VÁLIDA"), vbInformation, "MENSAGEM")
            End If


            'Caso não tenha encontrado o Evento de Confirmação efetua uma nova consulta para atualizar o XML do SEFAZ.
            If TipoXML = "NFE" Then
                If flagCommitManifestacaoDestinatarioConfirmacao = False Then

                    etapaAbertura = "Executando NovaConsultarEventosXML()"

                    Try
                        Dim RFDFuncoesNFEEVENegativaPosteriori As New TORROREXFuncoes.NFEEVE(My.Settings.ConnectionStringDB2, My.Settings.ConnectionStringDB, My.Settings.NotaFiscalSQL, Identificacao)
                        Dim DocumentosTotalizados As Integer = RFDFuncoesNFEEVENegativaPosteriori.NovaConsultarEventosXML(oCertificadoConsulta, OpcaoCertificadoPublico, Me.txtCNPJCPFEmitente.Text, Me.txtSerie.Text, Me.txtNumero.Text, Me.txtChaveAcessoNFE.Text, Me.txtStatus.Text, My.Settings.PathNFeWSDL, My.Settings.CertificadoSerial, My.Settings.PathNFeXML, My.Settings.ConnectionStringDB2, My.Settings.IDCentralizador, MySettingsTSPED)

                    Catch ex As Exception
                        If MsgBox(ex.Message.Trim() + vbNewLine + vbNewLine + "Deseja Continuar/Prosseguir ?", vbQuestion + vbYesNo, "MENSAGEM") = vbNo Then
                            Throw New Exception("Processo Interrompido ao Efetuar a Consulta de Eventos Para Confirmar o Evento de Manifestacao")
                        End If
                    End Try

                End If
            End If

            etapaAbertura = "Fim da Validacao"

        Catch ex As OleDbException

            Dim MsgOleDbException As String = ex.Message
            MsgErroParaLog = MsgOleDbException

            If Not objTran Is Nothing And flagCommit = False Then
                objTran.Rollback()
                MsgErroParaLog = MsgErroParaLog + " - objTran.Rollback Efetuado"
            End If

            If MySettingsINTE = "S" Then
                If Not objTran2 Is Nothing And flagCommitC = False Then
                    objTran2.Rollback()
                    MsgErroParaLog = MsgErroParaLog + " - objTran2.Rollback Efetuado"
                End If
            End If

            If MySettingsTSPED = "S" And SalvarComErro = True Then
                If Not objTran3 Is Nothing And bCommitDB3 = False Then
                    objTran3.Rollback()
                    MsgErroParaLog = MsgErroParaLog + " - objTran3.Rollback Efetuado"
                End If
            End If

            MsgBox("Mensagem do Banco de Dados: " & MsgOleDbException, vbCritical, "MENSAGEM")
            Exit Sub
        Catch ex As Exception
            Dim MsgException As String = ex.Message
            MsgErroParaLog = MsgException

            If Not objTran Is Nothing And flagCommit = False Then
                objTran.Rollback()
                MsgErroParaLog = MsgErroParaLog + " - objTran.Rollback Efetuado"
            End If
            If MySettingsINTE = "S" Then
                If Not objTran2 Is Nothing And flagCommitC = False Then
                    objTran2.Rollback()
                    MsgErroParaLog = MsgErroParaLog + " - objTran2.Rollback Efetuado"
                End If
            End If
            If MySettingsTSPED = "S" And SalvarComErro = True Then
                If Not objTran3 Is Nothing And bCommitDB3 = False Then
                    objTran3.Rollback()
                    MsgErroParaLog = MsgErroParaLog + " - objTran3.Rollback Efetuado"
                End If
            End If
            MsgBox(MsgException, vbCritical, "MENSAGEM")
            Exit Sub
        Finally
            If cntdb.State = ConnectionState.Open Then
                cntdb.Close()
            End If
            If MySettingsINTE = "S" Then
                If cntdb2.State = ConnectionState.Open Then
                    cntdb2.Close()
                End If
            End If

            If MySettingsTSPED = "S" And SalvarComErro = True Then
                If cntdb3.State = ConnectionState.Open Then
                    cntdb3.Close()
                End If
            End If

            varlogFileName = "LogOperacao_Validacao_" + Format(Now, "yyyyMMdd") + ".txt"

            LogOperacaoGeralDescricao = "Validacao de XML do TipoXML = " + TipoXML.Trim + " | "
            LogOperacaoGeralDescricao += "ChaveAcessoNFE = " + Me.txtChaveAcessoNFE.Text.Trim + " | "
            LogOperacaoGeralDescricao += "VinculaManifestacaoValidacao = " + VinculaManifestacaoValidacao.ToString.Trim + " | "
            LogOperacaoGeralDescricao += "My.Settings.ManifestacaoDestinatario = " + My.Settings.ManifestacaoDestinatario.Trim + " | "
            LogOperacaoGeralDescricao += "My.Settings.RespeitaDataLimite = " + My.Settings.RespeitaDataLimite.Trim + " | "
            LogOperacaoGeralDescricao += "LimiteDiasManifestValidEstadual = " + LimiteDiasManifestValidEstadual.ToString.Trim + " | "
            LogOperacaoGeralDescricao += "LimiteDiasManifestValidInterEstadual = " + LimiteDiasManifestValidInterEstadual.ToString.Trim + " | "
            LogOperacaoGeralDescricao += "ManifestadaAnteriormente = " + ManifestadaAnteriormente.ToString.Trim + " | "
            LogOperacaoGeralDescricao += "flagHouveRespostaEventoDeManifestacaoConfirmacao = " + flagCommitManifestacaoDestinatarioConfirmacao.ToString.Trim + " | "
            LogOperacaoGeralDescricao += "flagHouveRespostaEventoDeManifestacaoCiencia = " + flagCommitManifestacaoDestinatarioCiencia.ToString.Trim + " | "
            LogOperacaoGeralDescricao += "flagHouveRespostaEventoDeManifestacaoNaoRealizada = " + flagCommitManifestacaoDestinatarioNaoRealizada.ToString.Trim + " | "
            LogOperacaoGeralDescricao += "flagHouveRespostaEventoDeManifestacaoDesconhecimento = " + flagCommitManifestacaoDestinatarioDesconhecimento.ToString.Trim + " | "
            LogOperacaoGeralDescricao += "ManifestacaoQueSeraFeita = " + ManifestacaoQueSeraFeita.ToString.Trim + " | "
            LogOperacaoGeralDescricao += "Manifestou = " + flagManifestou.ToString.Trim + " | "
            LogOperacaoGeralDescricao += "HouveJustificativa = " + flagHouveJustificativa.ToString.Trim + " | "
            LogOperacaoGeralDescricao += "ObrigatorioValidarDuplicata = " + ObrigatorioValidarDuplicata.ToString.Trim + " | "
            LogOperacaoGeralDescricao += "ProtocoloSefaz = " + RFDFuncoesNFEEVE.WServ.ProtocoloSefaz + " | "
            LogOperacaoGeralDescricao += "AbriuTicket = " + AbriuTicket.ToString.Trim + " | "
            LogOperacaoGeralDescricao += "NroTicketAberto = " + NroTicket.Trim + " | "
            LogOperacaoGeralDescricao += "DataHoraCriacaoTicketNoTicket = " + DataHoraCriacaoTicket.Trim + " | "
            LogOperacaoGeralDescricao += "COD_MODNoTicket = " + COD_MOD.Trim + " | "
            LogOperacaoGeralDescricao += "CentralizadorNoTicket = " + Centralizador.Trim + " | "
            LogOperacaoGeralDescricao += "CaixaEntradaNoTicket = " + CaixaEntrada.Trim + " | "
            LogOperacaoGeralDescricao += "ChaveAcessoDOCNoTicket = " + ChaveAcessoDOC.Trim + " | "
            LogOperacaoGeralDescricao += "StatusNoTicket = " + Status.Trim + " | "
            LogOperacaoGeralDescricao += "MySettingsTicketCompetenciaFechada = " + MySettingsTicketCompetenciaFechada.ToString.Trim + " | "

            LogOperacaoGeralDescricao += "HouveCommitDB = " + flagCommit.ToString.Trim + " | "
            LogOperacaoGeralDescricao += "HouveCommitDB2 = " + flagCommitC.ToString.Trim + " | "
            LogOperacaoGeralDescricao += "HouveCommitDB3 = " + bCommitDB3.ToString.Trim + " | "
            LogOperacaoGeralDescricao += "UltimaEtapa = " + etapaAbertura.Trim + " | "
            LogOperacaoGeralDescricao = LogOperacaoGeralDescricao + "MensagemErroParaLog = " & IIf(MsgErroParaLog.Trim.Length = 0, "<sem erro>", MsgErroParaLog.Trim + " - SQL: " + Etapa)

            LogOperacaoGeralDescricao = LogOperacaoGeralDescricao & "VersaoSistema: " & TORROREXFuncoes.Diversos.VersaoExecutavel & "  -  Ultimo Setup: " & Funcoes.DataHoraUltimoPacoteSetupAtualizacao

            For x_1 As Integer = 0 To Me.DataGridItens.Rows.Count - 1

                LogOperacaoGeralDescricao += vbNewLine & "CodigoProduto : " & Me.DataGridItens.Rows(x_1).Cells("CodigoProduto").Value.ToString.Trim + " | "
                LogOperacaoGeralDescricao += "CodigoProdutoEfetivado : " & Me.DataGridItens.Rows(x_1).Cells("CodigoProdutoEfetivado").Value.ToString.Trim + " | "
                LogOperacaoGeralDescricao += "UsoNFEntrada : " & Me.DataGridItens.Rows(x_1).Cells("UsoNFEntrada").Value.ToString.Trim + " | "
                LogOperacaoGeralDescricao += "FatorConvEstoque : " & Me.DataGridItens.Rows(x_1).Cells("FatorConvEstoque").Value.ToString.Trim + " | "
                LogOperacaoGeralDescricao += "VeioSalvo : " & Me.DataGridItens.Rows(x_1).Cells("VeioSalvo").Value.ToString.Trim + " | "

            Next

            LogOperacaoGeralDescricao += "DataApuracao = " & Me.txtDataEntradaSaidaApuracao.Text.ToString.Trim + " | "
            LogOperacaoGeralDescricao += "DataEntradaMercadoria = " & Me.txtDataEntradaSaida.Text.ToString.Trim + " | "
            LogOperacaoGeralDescricao += "DataHoraEstacao = " & Format(Now(), "dd/MM/yyyy HH:mm:ss") + " | "
            LogOperacaoGeralDescricao += "NomeIPEstacao = " & NomeComputador.ToString.Trim + " | "
            LogOperacaoGeralDescricao += "NomeDoUsuario = " & My.Settings.UsuarioNome

            If ChaveReferenciada <> "" Then
                LogOperacaoGeralDescricao += " | JaTinhaNotaReferenciada = " & flagJaTinhaNotaReferenciada.ToString.Trim
                LogOperacaoGeralDescricao += " | NotaReferenciadaPreenchidaManuamente = " & flagNFReferenciadaPreenchidaManualmente.ToString.Trim

            End If

            Funcoes.GravaLogOperacao("", Identificacao, LogOperacaoGeralDescricao, varlogFileName)

            ' The screen is cleared only once the note is saved; a stop or error before the commit
            ' leaves what was entered, to be corrected.
            If flagCommit Then
                LimparTela()

                Me.txtChaveAcessoNFE.Text = ""
                TipoXML = ""
                cmbModalidade.SelectedIndex = 0
            End If
        End Try

        If OrigemChamada = "VisualizacaoNF" Or OrigemChamada = "Valida-CTE" Then
            Me.Close()
            Me.Dispose()
        End If

    End Sub

End Class
