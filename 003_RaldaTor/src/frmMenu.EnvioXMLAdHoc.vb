' Handles the six ad hoc XML upload buttons of the main menu form. An authorized user picks one
' fiscal document XML from disk and sends it to the central repository. A single click handler
' checks screen permission and the selected inbox, then loads the file with the reader that
' matches the clicked button (models 55, 65, 59, 57, 66 or 62). It validates model, environment,
' status and ownership, then queries the matching table to see whether the document is already
' stored. After confirmation it hands the file to ProcessarXML.ProcessaXMLNFe and, depending on
' the NotaExiste flag, offers or forces a view of the day's log file in Notepad.
Imports System
Imports System.Xml
Imports System.Data
Imports System.Data.OleDb
Imports System.Net.Security
Imports System.Net.Sockets
Imports System.Security.Cryptography.X509Certificates
Imports System.Data.SqlTypes
Imports TORROREXFuncoes
Imports RFDFuncoesConfig
Imports RaldaTor.MDIParent_Relatorio
Imports CrystalDecisions.Windows
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Linq
Imports CrystalDecisions.Shared
Imports System.Runtime.InteropServices
Imports System.Data.SqlClient
Imports RalvaNia.ServicosFiscais
Imports HtmlAgilityPack



Partial Public Class frmMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' All six buttons share this handler, and sender decides both the permission check and which
    ''' document type is processed. A new button must be added to the Handles list and to the name
    ''' comparisons further down.
    ''' </summary>
    Private Sub btnEnviarXMLAdHoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnviarXMLAdHoc57.Click, btnEnviarXMLAdHoc55.Click, btnEnviarXMLAdHoc59.Click, btnEnviarXMLAdHoc65.Click, btnEnviarXMLAdHoc66.Click, btnEnviarXMLAdHoc62.Click

        Try
            Dim Seguranca As New Seguranca(My.Settings.UsuarioLogin)

            ' Permission is checked per clicked control, since sender is passed to TelaAutorizada
            ' with the user profile. Any exception here is shown and the click is abandoned rather
            ' than letting the user through.
            If Not Seguranca.TelaAutorizada(My.Settings.ConnectionStringDB2, sender, My.Settings.PerfilUsuario) Then

                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")

                Exit Sub

            End If

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM")

            Exit Sub

        End Try

        ' Rejects both no selection (index -1) and the placeholder entry that stands for all
        ' inboxes, because the ownership checks below compare the XML against one specific inbox
        ' value.
        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then

            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")

            Exit Sub

        End If

        ' Guards the stored inbox value itself, which all later comparisons and queries use; a
        ' blank value means there is no usable inbox even if the combo shows text.
        If CaixaEntradaSelecionada.Trim.Length = 0 Then

            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")

            Exit Sub

        End If

        ' A blocked inbox ends the click silently, with no message.
        If CaixaEntradaBloqueada Then

            Exit Sub

        End If

        Dim ArquivoSEL As String = ""

        ' The file name is reset on each use so a previous choice is not offered again; the filter
        ' only limits what the dialog lists, so the extension is checked again below.
        ofd.FileName = ""
        ofd.DefaultExt = "XML"
        ofd.Filter = "XML|*.XML"

        If ofd.ShowDialog() = DialogResult.OK Then

            ArquivoSEL = ofd.FileName

        Else

            ArquivoSEL = ""

        End If


        If ArquivoSEL.Trim.Length = 0 Then

            MsgBox("Nenhum Arquivo Foi Selecionado", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")

            Exit Sub

        End If

        ' The name is upper-cased before Funcoes.MyRight is applied with 3, so letter case in the
        ' file name does not affect the comparison with "XML".
        If Funcoes.MyRight(ArquivoSEL.Trim.ToUpper, 3) <> "XML" Then

            MsgBox("Arquivo Selecionado Não Tem a Extensão XML", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")

            Exit Sub

        End If

        ' Each flag is true only for its own button. Because sender is typed Object, .name is
        ' resolved late-bound at run time, and since the handler only fires for these six
        ' controls, exactly one flag is true per click.
        Dim NFE As Boolean = sender.name = "btnEnviarXMLAdHoc55"
        Dim NFE65 As Boolean = sender.name = "btnEnviarXMLAdHoc65"
        Dim SAT As Boolean = sender.name = "btnEnviarXMLAdHoc59"
        Dim CTE As Boolean = sender.name = "btnEnviarXMLAdHoc57"
        Dim NF3e As Boolean = sender.name = "btnEnviarXMLAdHoc66"
        Dim NFCom As Boolean = sender.name = "btnEnviarXMLAdHoc62"


        Dim tagemi As String = ""
        Dim ChaveAcesso As String = ""
        Dim B_idImpressora As String = ""
        Dim Ide_cMod As String = ""
        Dim B_serie As String = ""
        Dim B_cNF As String = ""
        Dim B_nNF As String = ""
        Dim E_dest As String = ""
        Dim B_nBoletos As String = ""
        Dim DH_Imp As String = ""
        Dim DataEmissao As String = ""

        Dim Encontrado As Boolean = False

        ' One connection and one command serve the single existence query below; parameters are
        ' added to Comando only in the branch that builds the matching SQL text.
        Dim ConexaoDB As New OleDbConnection
        Dim Comando As New OleDbCommand

        Dim Cmd2 As String = ""

        ConexaoDB.ConnectionString = My.Settings.ConnectionStringDB
        Comando.Connection = ConexaoDB

        ' A reader is created for every document type, but only the one matching the flags has
        ' LeituraXML called on it.
        Dim NotaLida As New NFELida

        Dim CTE_Lido As New CTELido

        Dim Sat_Leido As New SATLido

        Dim NF3e_Lido As New NF3eLida

        Dim NFCom_Leido As New NFComLida

        Try

            ' Any exception while parsing is reported as a structural problem and ends the click,
            ' so the checks below only ever see a reader that finished loading.
            If NFE Or NFE65 Then

                NotaLida.LeituraXML(ArquivoSEL.Trim(), "")

            Else

                If CTE Then

                    CTE_Lido.LeituraXML(ArquivoSEL.Trim(), "")

                Else

                    If SAT Then

                        Sat_Leido.LeituraXML(ArquivoSEL.Trim(), "")

                    Else

                        If NF3e Then

                            NF3e_Lido.LeituraXML(ArquivoSEL.Trim(), "")

                        Else

                            If NFCom Then

                                NFCom_Leido.LeituraXML(ArquivoSEL.Trim(), "")

                            End If

                        End If

                    End If

                End If

            End If

        Catch ex As Exception

            ' The exception text is appended after a fixed explanation, and Exit Sub follows so no
            ' check runs on a partially read file.
            MsgBox("Erro: XML tem problemas na estrutura e Não pode ser aberto!" + vbCrLf + vbCrLf + _
                   "Erro: " + ex.Message.Trim, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM")

            Exit Sub

        End Try

        Try

            If NFE Or NFE65 Then

                ' NFE and NFE65 share one reader, so the model in the file must match the button:
                ' a model 65 file sent through the 55 button is refused here, and the reverse case
                ' is refused by the next check.
                If NFE And Not NotaLida.nfeHeader.ModeloDocumento = "55" Then

                    MsgBox("Funcionalidade Apenas Para XML da NFE - Modelo 55", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")

                    Exit Sub

                End If

                If NFE65 And Not NotaLida.nfeHeader.ModeloDocumento = "65" Then

                    MsgBox("Funcionalidade Apenas Para XML da NFE - Modelo 65", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")

                    Exit Sub

                End If

                ' Upload is allowed when the user is logged into homologation or the XML
                ' environment code is "1". For example, with LogadoAmbienteHomologacao "N" and
                ' environment "2", both Not terms are True and the click stops; with "S" the first
                ' term is False and any environment passes. The same rule repeats for every type
                ' below.
                If Not LogadoAmbienteHomologacao = "S" And Not NotaLida.nfeHeader.AmbienteSubmetido = "1" Then

                    MsgBox("Ambiente da SEFAZ no XML NÃO É 1=Produção e Voce Não esta Logado na Homologação do e-Malote.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")

                    Exit Sub

                End If

                ' An empty status is caught apart from a wrong one so the user learns the tag is
                ' missing; only status "100" passes the next check.
                If NotaLida.nfeHeader.CodigoResposta.Trim.Length = 0 Then

                    MsgBox("Tags <cStat> não encontrada no XML. Possivelmente Não é um XML de Cancelamento Válido!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")

                    Exit Sub

                End If

                If NotaLida.nfeHeader.CodigoResposta <> "100" Then

                    MsgBox("Status encontrado em <cStat> Inexiste ou é Inválido", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")

                    Exit Sub

                End If

                ' The file belongs to the inbox when either the recipient's or the issuer's tax ID
                ' equals the selected inbox, so both incoming and outgoing documents can be
                ' uploaded.
                If Not NotaLida.nfeHeader.CnpjCpf = CaixaEntradaSelecionada And Not NotaLida.nfeHeader.CNPJCPFEmitente = CaixaEntradaSelecionada Then

                    MsgBox("Arquivo XML Não Pertence a Caixa de Entrada Selecionada!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")

                    Exit Sub

                End If

                ' Issuer, series and number become the lookup key for the model 55 and 65 queries;
                ' these two types are not looked up by access key.
                B_idImpressora = NotaLida.nfeHeader.CNPJCPFEmitente

                B_serie = NotaLida.nfeHeader.Serie

                B_nNF = NotaLida.nfeHeader.NumeroNFE

            Else

                If CTE Then

                    If Not CTE_Lido.cteHeader.ModeloCT = "57" Then

                        MsgBox("Funcionalidade Apenas Para XML da NFE - Modelo 55", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")

                        Exit Sub

                    End If

                    If Not LogadoAmbienteHomologacao = "S" And Not CTE_Lido.cteHeader.AmbienteSubmetido = "1" Then

                        MsgBox("Ambiente da SEFAZ no XML NÃO É 1=Produção e Voce Não esta Logado na Homologação do e-Malote.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")

                        Exit Sub

                    End If

                    If CTE_Lido.cteHeader.CodigoResposta.Trim.Length = 0 Then

                        MsgBox("Tags <cStat> não encontrada no XML.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")

                        Exit Sub

                    End If

                    If CTE_Lido.cteHeader.CodigoResposta <> "100" Then

                        MsgBox("Status encontrado em <cStat> Inexiste ou é Inválido", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")

                        Exit Sub

                    End If

                    B_idImpressora = CTE_Lido.cteHeader.CNPJCPFEmitente

                    B_idImpressora = CTE_Lido.cteHeader.CNPJCPFEmitente

                    ' The CT-e query below uses only inbox and access key.
                    ChaveAcesso = CTE_Lido.cteHeader.ChaveAcessoCTE

                    ' Ownership for CT-e uses the service taker, chosen by the role code in the
                    ' file: 0 sender, 1 shipper, 2 receiver, 3 addressee, 4 other. For example,
                    ' role "2" takes CNPJCPFRecebedor. An empty role with a filled "other" ID uses
                    ' that ID; any other combination leaves Tomador empty, so only the issuer can
                    ' match.
                    Dim Tomador As String = ""

                    If CTE_Lido.cteHeader.PapelTomador = "0" Then

                        Tomador = CTE_Lido.cteHeader.CNPJCPFRemetente

                    Else

                        If CTE_Lido.cteHeader.PapelTomador = "1" Then

                            Tomador = CTE_Lido.cteHeader.CNPJCPFExpedidor

                        Else

                            If CTE_Lido.cteHeader.PapelTomador = "2" Then

                                Tomador = CTE_Lido.cteHeader.CNPJCPFRecebedor

                            Else

                                If CTE_Lido.cteHeader.PapelTomador = "3" Then

                                    Tomador = CTE_Lido.cteHeader.CNPJCPFDestinatario

                                Else

                                    If CTE_Lido.cteHeader.PapelTomador = "4" Then

                                        Tomador = CTE_Lido.cteHeader.CNPJCPFTomadorOutros

                                    Else

                                        If CTE_Lido.cteHeader.PapelTomador = "" And CTE_Lido.cteHeader.CNPJCPFTomadorOutros <> "" Then

                                            Tomador = CTE_Lido.cteHeader.CNPJCPFTomadorOutros

                                        End If

                                    End If

                                End If

                            End If

                        End If

                    End If

                    ' Passes when either the taker or the issuer equals the selected inbox.
                    If Not Tomador = CaixaEntradaSelecionada And Not B_idImpressora = CaixaEntradaSelecionada Then

                        MsgBox("Arquivo XML Não Pertence a Caixa de Entrada Selecionada!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")

                        Exit Sub

                    End If

                Else

                    If SAT Then

                        If Not Sat_Leido.nfeHeader.ModeloDocumento = "59" Then

                            MsgBox("Funcionalidade Apenas Para XML da NFE - Modelo 55", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")

                            Exit Sub

                        End If

                        If Not LogadoAmbienteHomologacao = "S" And Not Sat_Leido.nfeHeader.AmbienteSubmetido = "1" Then

                            MsgBox("Ambiente da SEFAZ no XML NÃO É 1=Produção e Voce Não esta Logado na Homologação do e-Malote.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")

                            Exit Sub

                        End If

                        ' SAT ownership compares the reader's single CaixaEntrada value, which
                        ' also becomes the issuer key; no status check is made for this type.
                        If Not Sat_Leido.nfeHeader.CaixaEntrada = CaixaEntradaSelecionada Then

                            MsgBox("Arquivo XML Não Pertence a Caixa de Entrada Selecionada!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")

                            Exit Sub

                        End If

                        B_idImpressora = Sat_Leido.nfeHeader.CaixaEntrada

                        ' SAT is looked up by access key only, so series and number stay empty for
                        ' it.
                        ChaveAcesso = Sat_Leido.nfeHeader.ChaveAcessoNFE


                    Else

                        If NF3e Then

                            If Not NF3e_Lido.Dados.ModeloDocumento = "66" Then

                                MsgBox("Funcionalidade Apenas Para XML da NF3E - Modelo 66", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")

                                Exit Sub

                            End If

                            If Not LogadoAmbienteHomologacao = "S" And Not NF3e_Lido.Dados.AmbienteSubmetido = "1" Then

                                MsgBox("Ambiente da SEFAZ no XML NÃO É 1=Produção e Voce Não esta Logado na Homologação do e-Malote.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")

                                Exit Sub

                            End If

                            If Not NF3e_Lido.Dados.CNPJCPFDestinatario = CaixaEntradaSelecionada And Not NF3e_Lido.Dados.CNPJCPFEmitente = CaixaEntradaSelecionada Then

                                MsgBox("Arquivo XML Não Pertence a Caixa de Entrada Selecionada!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")

                                Exit Sub

                            End If

                            ' NF3e keeps issuer, key, number and series, but its query uses
                            ' issuer, series and number; NFCom in the next branch is queried by
                            ' access key instead.
                            B_idImpressora = NF3e_Lido.Dados.CNPJCPFEmitente

                            ChaveAcesso = NF3e_Lido.Dados.ChaveAcessoNF3e

                            B_nNF = NF3e_Lido.Dados.NumeroNF3e

                            B_serie = NF3e_Lido.Dados.Serie

                        Else

                            If NFCom Then

                                If Not NFCom_Leido.DadosNFComLida.ModeloDocumento = "62" Then

                                    MsgBox("Funcionalidade Apenas Para XML da NFCom - Modelo 62", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")

                                    Exit Sub

                                End If

                                If Not LogadoAmbienteHomologacao = "S" And Not NFCom_Leido.DadosNFComLida.AmbienteSubmetido = "1" Then

                                    MsgBox("Ambiente da SEFAZ no XML NÃO É 1=Produção e Voce Não esta Logado na Homologação do e-Malote.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")

                                    Exit Sub

                                End If

                                If Not NFCom_Leido.DadosNFComLida.CNPJCPFDestinatario = CaixaEntradaSelecionada And Not NFCom_Leido.DadosNFComLida.CNPJCPFEmitente = CaixaEntradaSelecionada Then

                                    MsgBox("Arquivo XML Não Pertence a Caixa de Entrada Selecionada!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")

                                    Exit Sub

                                End If

                                B_idImpressora = NFCom_Leido.DadosNFComLida.CNPJCPFEmitente

                                ChaveAcesso = NFCom_Leido.DadosNFComLida.ChaveAcessoNFCom

                                B_nNF = NFCom_Leido.DadosNFComLida.NumeroNFCom

                                B_serie = NFCom_Leido.DadosNFComLida.Serie

                            End If

                        End If

                    End If

                End If

            End If

            Try

                ' Opened only if closed and closed in the Finally, so the connection is released
                ' whether the query succeeds or throws.
                If ConexaoDB.State = ConnectionState.Closed Then ConexaoDB.Open()

                If NFE Then

                    ' OleDb binds parameters by position to the ? markers, not by the names given,
                    ' so each AddWithValue must follow the order of its ? in the text. If(x, "")
                    ' sends an empty string instead of Nothing. NOLOCK reads without shared locks,
                    ' so uncommitted rows from other sessions may be seen.
                    Cmd2 = "select DataEmissao, DataHoraImpSPED from RFDNota1 n with (NOLOCK)"
                    Cmd2 = Cmd2 + " where CaixaEntrada = ?"
                    Comando.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntradaSelecionada, ""))
                    Cmd2 = Cmd2 + " and  CNPJCPFEmitente = ?"
                    Comando.Parameters.AddWithValue("@CNPJCPFEmitente", If(B_idImpressora, ""))
                    Cmd2 = Cmd2 + " and  Serie = ?"
                    Comando.Parameters.AddWithValue("@Serie", If(B_serie, ""))
                    Cmd2 = Cmd2 + " and  Numero = ?"
                    Comando.Parameters.AddWithValue("@Numero", If(B_nNF, ""))

                Else

                    If CTE Then

                        Cmd2 = "select DataEmissao, DataHoraImpSPED from RFDCTE n with (NOLOCK)"
                        Cmd2 = Cmd2 + " where CaixaEntrada = ?"
                        Comando.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntradaSelecionada, ""))
                        Cmd2 = Cmd2 + " and  ChaveAcessoCTE = ?"
                        Comando.Parameters.AddWithValue("@ChaveAcessoCTE", If(ChaveAcesso, ""))

                    Else

                        If SAT Then

                            Cmd2 = "select DataEmissao, DataHoraImpSPED from RFDSAT n with (NOLOCK)"
                            Cmd2 = Cmd2 + " where CaixaEntrada = ?"
                            Comando.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntradaSelecionada, ""))
                            Cmd2 = Cmd2 + " and  ChaveAcessoNFE = ?"
                            Comando.Parameters.AddWithValue("@ChaveAcessoNFE", If(ChaveAcesso, ""))

                        Else

                            If NFE65 Then

                                Cmd2 = "select DataEmissao, DataHoraImpSPED from RFDNFC n with (NOLOCK)"
                                Cmd2 = Cmd2 + " where CaixaEntrada = ?"
                                Comando.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntradaSelecionada, ""))
                                Cmd2 = Cmd2 + " and  CNPJCPFEmitente = ?"
                                Comando.Parameters.AddWithValue("@CNPJCPFEmitente", If(B_idImpressora, ""))
                                Cmd2 = Cmd2 + " and  Serie = ?"
                                Comando.Parameters.AddWithValue("@Serie", If(B_serie, ""))
                                Cmd2 = Cmd2 + " and  NumeroNFE = ?"
                                Comando.Parameters.AddWithValue("@NumeroNFE", If(B_nNF, ""))

                            Else

                                If NF3e Then

                                    ' The emission column is aliased to DataEmissao here and for
                                    ' NFCom so the reader below can use one column name for every
                                    ' table.
                                    Cmd2 = "select DataEmissao = DataHoraEmissao, DataHoraImpSPED from RFDNF3e n with (NOLOCK)"
                                    Cmd2 = Cmd2 + " where CaixaEntrada = ?"
                                    Comando.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntradaSelecionada, ""))
                                    Cmd2 = Cmd2 + " and  CNPJCPFEmitente = ?"
                                    Comando.Parameters.AddWithValue("@CNPJCPFEmitente", If(B_idImpressora, ""))
                                    Cmd2 = Cmd2 + " and  Serie = ?"
                                    Comando.Parameters.AddWithValue("@Serie", If(B_serie, ""))
                                    Cmd2 = Cmd2 + " and  NumeroNF3e = ?"
                                    Comando.Parameters.AddWithValue("@NumeroNF3e", If(B_nNF, ""))

                                Else

                                    If NFCom Then

                                        Cmd2 = "select DataEmissao = DataHoraEmissao, DataHoraImpSPED from RFDNFCom n with (NOLOCK)"
                                        Cmd2 = Cmd2 + " where CaixaEntrada = ?"
                                        Comando.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntradaSelecionada, ""))
                                        Cmd2 = Cmd2 + " and  ChaveAcessoNFCom = ?"
                                        Comando.Parameters.AddWithValue("@ChaveAcessoNFCom", If(ChaveAcesso, ""))

                                    End If

                                End If

                            End If

                        End If

                    End If

                End If

                Comando.CommandText = Cmd2

                ' Only the first row is used: a match sets Encontrado and captures the import
                ' timestamp as text, while no row leaves Encontrado False and the upload proceeds
                ' as new.
                Dim DB As OleDbDataReader = Comando.ExecuteReader

                If DB.Read() Then

                    Encontrado = True

                    DH_Imp = DB.Item("DataHoraImpSPED").ToString.Trim

                    DataEmissao = DB.Item("DataEmissao").ToString.Trim


                End If

            Catch ex As Exception

                ' Rethrowing sends the error to the outer handler, which shows it and ends the
                ' click, while Finally still closes the connection.
                Throw

            Finally

                If ConexaoDB.State = ConnectionState.Open Then ConexaoDB.Close()

            End Try

            If Encontrado Then

                ' A document already stored can be sent again only when the SubirXMLAdHoc setting
                ' is "S".
                If Not My.Settings.SubirXMLAdHoc.Trim = "S" Then

                    MsgBox("Esta Nota Já se Encontra no e-Malote e Seu Usuário Não Tem Permissão Para Subir Novamente o XML!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")

                    Exit Sub

                End If

                ' Even with that permission, a DataHoraImpSPED that parses as a date means the
                ' document was already imported, and the user must delete it there first; an empty
                ' or non-date value lets the upload continue.
                If IsDate(DH_Imp) Then

                    tagemi = "ATENÇÃO: Esta Nota Já Se encontra no SPED desde " + Format(CDate(DH_Imp), "dd/MM/yyyy HH:mm:ss") + " (DataHoraImpSPED)" + vbCrLf

                    tagemi = tagemi + vbCrLf + "Para Subir o XML Novamente é necessário que se faça a Exclusão da mesma no SPED."

                    MsgBox(tagemi, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")

                    Exit Sub

                End If

            End If

        Catch ex As Exception

            ' Any exception in the checks or the query, including the rethrown one, ends the click
            ' here before confirmation is asked.
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM")

            Exit Sub

        End Try

        tagemi = "O XML Abaixo Será Transmitido Agora ao Centralizador:"

        tagemi = tagemi + vbCrLf + vbCrLf + ArquivoSEL

        tagemi = tagemi + vbCrLf + vbCrLf + "Confirma a Transmissão?"

        ' Answering No cancels; up to this point the code has only read the file and queried the
        ' database.
        If MsgBox(tagemi, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then

            Exit Sub

        End If

        ' The wait cursor is set and DoEvents lets the form repaint before the long synchronous
        ' call below blocks the UI thread.
        Me.Cursor = Cursors.WaitCursor

        System.Windows.Forms.Application.DoEvents()

        ' Built from the application's base folder, the LogOperacao subfolder and today's date as
        ' ddMMyyyy, so all ad hoc uploads of one day share one file; this method only opens it for
        ' viewing.
        Dim NomeArquivoLog As String = System.AppDomain.CurrentDomain.BaseDirectory & "LogOperacao\" + Format(Now, "ddMMyyyy") + "LOG_AdHoc.TXT"

        Dim ArqLog As String = ""
        Dim Most_infNFe_Chave As String = ""
        Dim IdResp As String = ""
        Dim TAGHREFSaida As String = ""
        Dim Base_Centralizador As String = ""
        Dim A_Versao_XML As String = ""
        Dim AutorizadoMySEFAZTaldaToGer As String = ""
        Dim ServidorTaldaToGer = My.Settings.ServidorTaldaToGer
        Dim InfNfe_Versao = ""
        Dim B_ConnectionString = My.Settings.ConnectionStringDB
        Dim B_ConnectionString2 = My.Settings.ConnectionStringDB2
        Dim DIR_PDF = ""
        Dim A_compet = ""
        Dim IdResp_Temp As String = ""
        Dim Most_infNFe_Id As String = ""
        Dim ID_NFE_MALOTE As String = ""
        Dim infNfe_dest_idEstrangeiro As String = ""
        Dim percentualAproximadoTributosFederais As String = ""
        Dim percentualAproximadoTributosEstaduais As String = ""
        Dim percentualAproximadoTributosMunicipais As String = ""
        Dim infCpl1 As String = ""
        Dim infCpl2 As String = ""
        Dim infCpl3 As String = ""
        Dim infNFe_protNFe_versao As String = ""
        Dim A_tpAmbiente As String = ""
        Dim infNfe_dest_idOutros As String = ""
        Dim infNFE_ide_cDV As String = ""
        Dim infNFE_ide_dEmi As String = ""
        Dim RetornoAuxiliar1 As String = ""
        Dim RetornoAuxiliar2 As String = ""

        Dim NotaDevolvidaErrada As Boolean = False
        Dim ErroConsultaNota As Boolean = False
        Dim QtdReenvio As Integer = 0
        Dim NotaExiste As Boolean = False

        ' ProcessaXMLNFe is called for every document type, not only models 55 and 65. Most locals
        ' above exist only to be passed as its arguments, and NotaExiste is read afterwards as the
        ' outcome of the transmission.
        Dim ProcessarXML As New BACALHAU_ProcessarXML

        ProcessarXML.ProcessaXMLNFe(ArquivoSEL, "S", False, "", _
         "", ArqLog, My.Settings.RodandoLocalmenteTelveza, Most_infNFe_Chave, IdResp, TAGHREFSaida, Base_Centralizador, A_Versao_XML, _
         AutorizadoMySEFAZTaldaToGer, ServidorTaldaToGer, InfNfe_Versao, B_ConnectionString, B_ConnectionString2, "", _
         DIR_PDF, A_compet, IdResp_Temp, Most_infNFe_Id, ID_NFE_MALOTE, infNfe_dest_idEstrangeiro, _
         percentualAproximadoTributosFederais, percentualAproximadoTributosEstaduais, percentualAproximadoTributosMunicipais, _
         infCpl1, infCpl2, infCpl3, infNFe_protNFe_versao, A_tpAmbiente, infNfe_dest_idOutros, infNFE_ide_cDV, infNFE_ide_dEmi, _
         RetornoAuxiliar1, RetornoAuxiliar2, NotaDevolvidaErrada, ErroConsultaNota, False, QtdReenvio, "N", False, NotaExiste)

        ' When the processor reports the central base as under maintenance, End terminates the
        ' whole application at once, skipping the messages and log display below.
        If ProcessarXML.BaseCentralizadorEmManutencao Then

            End

        End If

        Me.Cursor = Cursors.Default

        System.Windows.Forms.Application.DoEvents()

        Dim VerIDLOG As Boolean = False

        ' On success the log is optional; on failure it is always shown so the user can see the
        ' reason.
        If NotaExiste Then

            VerIDLOG = MsgBox("Arquivo Transmitido Com Sucesso ao Centralizador" & vbCrLf & vbCrLf & "Deseja Ver o LOG Desta Transmissão?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.Yes

        Else

            MsgBox("Houve Erro Na Transmissão e o LOG Será Apresentado", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM")

            VerIDLOG = True

        End If

        If VerIDLOG Then

            Try

                ' Shell runs with Wait set to True, so this method does not return until Notepad
                ' is closed; a failure to start it is reported instead of propagating.
                Shell("notepad " & NomeArquivoLog, AppWinStyle.MaximizedFocus, True)

            Catch ex As Exception

                MsgBox("Erro Na Visualização do LOG: " & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM")

            End Try

        End If

        ' The cursor is restored again after the Notepad session so the form is left in its normal
        ' state.
        Me.Cursor = Cursors.Default

        System.Windows.Forms.Application.DoEvents()

    End Sub

End Class
