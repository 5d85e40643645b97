' Handles eight buttons that let the user pick several fiscal XML files (NFe model 55 or 65, CT-e
' 57, SAT 59) and pass each one to BACALHAU_ProcessarXML.ProcessaXMLNFe for the selected inbox.
' Before the file dialog it checks screen permission (for buttons without the _BaseARC suffix
' only), whether an inbox is selected and whether it is blocked, and it deletes the day's ad hoc
' log. Each file then goes through a chain of checks: extension, parsing, model, environment,
' cStat, inbox ownership and, for buttons without the suffix, a lookup for an existing record. Any
' failed check logs a reason, counts the file as not transmitted and moves on to the next file. At
' the end it reports both counts and can open the log in Notepad.
Imports System.Web.Mail
Imports System.IO
Imports System.Data.SqlClient
Imports TORROREXFuncoes
Imports System.Data.OleDb
Imports System.Runtime.InteropServices


Partial Public Class frmMenu
    Inherits System.Windows.Forms.Form

    Private Sub btnEnviaMultiplosXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnviaMultiplosXML55.Click,
                                                                                                           btnEnviaMultiplosXML59.Click,
                                                                                                           btnEnviaMultiplosXML65.Click,
                                                                                                           btnEnviaMultiplosXML57.Click,
                                                                                                           btnEnviaMultiplosXML55_BaseARC.Click,
                                                                                                           btnEnviaMultiplosXML59_BaseARC.Click,
                                                                                                           btnEnviaMultiplosXML65_BaseARC.Click,
                                                                                                           btnEnviaMultiplosXML57_BaseARC.Click
        ' sender is late-bound, so .name is read at run time. Each model flag is true for both the
        ' plain button and its _BaseARC variant. Or evaluates both sides, which is harmless here.
        Dim EhModelo55 As Boolean = sender.name = "btnEnviaMultiplosXML55" Or sender.name = "btnEnviaMultiplosXML55_BaseARC"
        Dim EhModelo65 As Boolean = sender.name = "btnEnviaMultiplosXML65" Or sender.name = "btnEnviaMultiplosXML65_BaseARC"
        Dim EhModelo59 As Boolean = sender.name = "btnEnviaMultiplosXML59" Or sender.name = "btnEnviaMultiplosXML59_BaseARC"
        Dim EhModelo57 As Boolean = sender.name = "btnEnviaMultiplosXML57" Or sender.name = "btnEnviaMultiplosXML57_BaseARC"
        ' Despite its name, this flag is true for every _BaseARC button, including 59 and 65. It
        ' decides whether the permission check and the existing-record lookup run, and it is
        ' passed on to ProcessaXMLNFe.
        Dim EhModelo57Ou55 As Boolean = sender.name = "btnEnviaMultiplosXML55_BaseARC" Or sender.name = "btnEnviaMultiplosXML65_BaseARC" Or sender.name = "btnEnviaMultiplosXML57_BaseARC" Or sender.name = "btnEnviaMultiplosXML59_BaseARC"
        ' Buttons with the _BaseARC suffix skip the screen authorization check entirely.
        If Not EhModelo57Ou55 Then
            Try
                Dim objSeguranca As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
                ' The clicked button itself is passed as the screen identifier. A denied user gets
                ' a message and nothing else happens.
                If Not objSeguranca.TelaAutorizada(My.Settings.ConnectionStringDB2, sender, My.Settings.PerfilUsuario) Then
                    MsgBox("Usuário Sem Permissão de Acesso!", vbExclamation, "MENSAGEM")
                    Exit Sub

                End If
            Catch objErr As Exception
                ' Any failure while checking permission, such as a database error, also aborts the
                ' whole operation rather than letting the user in.
                MsgBox(objErr.Message, vbCritical, "MENSAGEM")
                Exit Sub

            End Try
        End If

        ' Rejects both "nothing selected" and the catch-all entry, because each file's ownership
        ' is compared against one specific inbox.
        If cmbCaixaEntrada.SelectedIndex = -1 Or Me.cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", vbInformation, "MENSAGEM")
            Exit Sub

        End If

        ' A second guard on the value that the later checks actually compare against.
        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", vbInformation, "MENSAGEM")
            Exit Sub

        End If

        ' Exits without a message of its own when the selected inbox is blocked.
        If CaixaEntradaBloqueada Then _
                          Exit Sub

        ' NumeroTransmitidos and NumeroNaoTransmitidos are the two counters shown in the final
        ' summary. Their sum is also the number of files handled so far.
        Dim Arquivo As String = "", NumeroTransmitidos As Integer = 0, NumeroNaoTransmitidos As Integer = 0,
            ArquivoLog As String

        ofd.FileName = ""
        ' Multiselect lets one click process a batch. The filter limits the dialog to *.XML,
        ' although each name is still checked below.
        ofd.Multiselect = True
        ofd.DefaultExt = "XML"
        ofd.Filter = "XML|*.XML"

        ' The log name is the current day as ddMMyyyy followed by LOG_AdHoc.TXT, under LogOperacao
        ' in the application folder. The per-file GravaLogOperacao calls build the same file name.
        ArquivoLog = System.AppDomain.CurrentDomain.BaseDirectory & "LogOperacao\" & _
                Format(Now(), "ddMMyyyy") & "LOG_AdHoc.TXT"

        ' The log is deleted before the dialog opens, so each run starts the day's log afresh. A
        ' second run on the same day loses the first run's entries, even if the dialog is then
        ' cancelled.
        If File.Exists(ArquivoLog) Then _
            File.Delete(ArquivoLog)


        If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then

            For Each Arquivo In ofd.FileNames

                ' The ordinal is the count of files already handled plus one. After 2 transmitted
                ' and 1 rejected, the fourth file logs " 4o.", because Str adds a leading space
                ' for positive numbers.
                Funcoes.GravaLogOperacao(Arquivo, CaixaEntradaSelecionada, " ---------> Iniciando a Validacao do " & Str(NumeroTransmitidos + NumeroNaoTransmitidos + 1) & "o. Arquivo: " & Arquivo _
                                               , Format(Now(), "ddMMyyyy") & "LOG_AdHoc.TXT")

                ' A blank name is skipped without touching either counter, so it does not appear
                ' in the summary totals.
                If Arquivo.Trim.Length = 0 Then
                    Continue For

                Else

                    ' Files whose trimmed, upper-cased name does not give "XML" from MyRight with
                    ' length 3 are counted as not transmitted.
                    If Funcoes.MyRight(Arquivo.Trim.ToUpper, 3) <> "XML" Then
                        NumeroNaoTransmitidos = NumeroNaoTransmitidos + 1
                        Funcoes.GravaLogOperacao(Arquivo, CaixaEntradaSelecionada, "Arquivo Selecionado Não Tem a Extensão XML.", Format(Now(), "ddMMyyyy") & "LOG_AdHoc.TXT")
                        Funcoes.GravaLogOperacao(Arquivo, CaixaEntradaSelecionada, "---- Fim da Validacao ----", Format(Now(), "ddMMyyyy") & "LOG_AdHoc.TXT")
                        Continue For
                    End If

                End If

                Dim ChaveAcesso As String = ""
                Dim cnpj_cpfEmitente As String = ""
                Dim TipoDocumentoFiscal As String = ""
                Dim Serie As String = ""
                Dim Numero As String = ""
                Dim CNPJCPFRemetente As String = ""
                Dim TipoFatura As String = ""
                Dim StrDadosCliente As String
                Dim TipoMonitoramento As String
                Dim NomeArquivoSip As String
                Dim CaixaEntrada As String
                Dim DataDhRet As String
                Dim ComIbgeFim As String
                Dim ComIbgeIni As String
                Dim serverTaldaToGer As String
                Dim ComNomeFim As String
                Dim StringConexaoDB As String
                Dim StringConexaoDB2 As String
                Dim ComNomeIni As String
                Dim NumeroProtocolo As String
                Dim RecuperaDataLista As String
                Dim CodigoSCP As String
                Dim ChaveSCP As String
                Dim CFOP As String
                Dim CodStatusReceita As String
                Dim DescStatusReceita As String
                Dim CodStatusPagto As String
                Dim DescSktatusPagto As String
                Dim NumeroCaixa As String
                Dim ChaveEletronica As String
                Dim Nome_Arquivo As String
                Dim ValorMercadoria As String
                Dim CodigoResposta As String
                Dim DataEnvioSefaz As String
                Dim NumeroRecibo As String
                Dim FaturasCTE As String
                Dim DataHoraRecImpresso As String
                Dim VerificaNota As Boolean
                Dim PossuiDACTEImpresso As Boolean

                ' A new connection and command are created for each file, so parameters added to
                ' cmd below never build up from one file to the next.
                Dim con As New OleDbConnection
                Dim cmd As New OleDbCommand
                Dim sql As String = ""

                con.ConnectionString = My.Settings.ConnectionStringDB
                cmd.Connection = con


                Dim objNFELido As New NFELida
                Dim objCTELido As New CTELido
                Dim objSATLido As New SATLido

                ' Only the reader that matches the clicked model is used. The other two objects
                ' stay unread, which is why each branch below checks only its own header.
                Try
                    If EhModelo55 Or EhModelo65 Then
                        objNFELido.LeituraXML(Arquivo.Trim, "")
                    Else
                        If EhModelo57 Then
                            objCTELido.LeituraXML(Arquivo.Trim, "")
                        Else
                            If EhModelo59 Then
                                objSATLido.LeituraXML(Arquivo.Trim, "")

                            End If
                        End If
                    End If

                Catch objerr As Exception
                    ' A file that cannot be parsed is counted and logged, and the loop goes on
                    ' with the next file instead of stopping the batch.
                    NumeroNaoTransmitidos = NumeroNaoTransmitidos + 1
                    Funcoes.GravaLogOperacao(Arquivo, CaixaEntradaSelecionada, "Erro: XML tem problemas na estrutura e Não pode ser aberto!", Format(Now(), "ddMMyyyy") & "LOG_AdHoc.TXT")
                    Funcoes.GravaLogOperacao(Arquivo, CaixaEntradaSelecionada, "---- Fim da Validacao ----", Format(Now(), "ddMMyyyy") & "LOG_AdHoc.TXT")
                    Continue For

                End Try

                Try
                    If EhModelo55 Or EhModelo65 Then
                        ' For example, a model 65 XML chosen from a model 55 button fails here.
                        ' The next check covers the opposite case.
                        If EhModelo55 And objNFELido.nfeHeader.ModeloDocumento <> "55" Then
                            NumeroNaoTransmitidos = NumeroNaoTransmitidos + 1
                            Funcoes.GravaLogOperacao(Arquivo, CaixaEntradaSelecionada, "Funcionalidade Apenas Para XML da NFE - Modelo 55.", Format(Now(), "ddMMyyyy") & "LOG_AdHoc.TXT")
                            Funcoes.GravaLogOperacao(Arquivo, CaixaEntradaSelecionada, "---- Fim da Validacao ----", Format(Now(), "ddMMyyyy") & "LOG_AdHoc.TXT")
                            Continue For


                        End If

                        If EhModelo65 And objNFELido.nfeHeader.ModeloDocumento <> "65" Then
                            NumeroNaoTransmitidos = NumeroNaoTransmitidos + 1
                            Funcoes.GravaLogOperacao(Arquivo, CaixaEntradaSelecionada, "Funcionalidade Apenas Para XML da NFE - Modelo 65.", Format(Now(), "ddMMyyyy") & "LOG_AdHoc.TXT")
                            Funcoes.GravaLogOperacao(Arquivo, CaixaEntradaSelecionada, "---- Fim da Validacao ----", Format(Now(), "ddMMyyyy") & "LOG_AdHoc.TXT")
                            Continue For

                        End If

                        ' Not binds more loosely than =, so this reads as "not logged in to
                        ' homologation, and environment is not 1". A production XML (1) always
                        ' passes, while homologation XMLs pass only when LogadoAmbienteHomologacao
                        ' is "S".
                        If Not LogadoAmbienteHomologacao = "S" And objNFELido.nfeHeader.AmbienteSubmetido <> "1" Then
                            NumeroNaoTransmitidos = NumeroNaoTransmitidos + 1
                            Funcoes.GravaLogOperacao(Arquivo, CaixaEntradaSelecionada, "Ambiente da SEFAZ no XML NÃO É 1=Produção e Voce Não esta Logado na Homologação do e-Malote.", Format(Now(), "ddMMyyyy") & "LOG_AdHoc.TXT")
                            Funcoes.GravaLogOperacao(Arquivo, CaixaEntradaSelecionada, "---- Fim da Validacao ----", Format(Now(), "ddMMyyyy") & "LOG_AdHoc.TXT")
                            Continue For

                        End If

                        ' An empty cStat gets its own message. Any other value that is not "100"
                        ' is rejected by the next check.
                        If objNFELido.nfeHeader.CodigoResposta.Trim.Length = 0 Then
                            NumeroNaoTransmitidos = NumeroNaoTransmitidos + 1
                            Funcoes.GravaLogOperacao(Arquivo, CaixaEntradaSelecionada, "Tags <cStat> não encontrada no XML.", Format(Now(), "ddMMyyyy") & "LOG_AdHoc.TXT")
                            Funcoes.GravaLogOperacao(Arquivo, CaixaEntradaSelecionada, "---- Fim da Validacao ----", Format(Now(), "ddMMyyyy") & "LOG_AdHoc.TXT")
                            Continue For

                        End If

                        If objNFELido.nfeHeader.CodigoResposta <> "100" Then
                            NumeroNaoTransmitidos = NumeroNaoTransmitidos + 1
                            Funcoes.GravaLogOperacao(Arquivo, CaixaEntradaSelecionada, "Status encontrado em <cStat> Inexiste ou é Inválido.", Format(Now(), "ddMMyyyy") & "LOG_AdHoc.TXT")
                            Funcoes.GravaLogOperacao(Arquivo, CaixaEntradaSelecionada, "---- Fim da Validacao ----", Format(Now(), "ddMMyyyy") & "LOG_AdHoc.TXT")
                            Continue For

                        End If

                        ' The NFe belongs to the inbox if either CnpjCpf or CNPJCPFEmitente equals
                        ' the selected inbox. It is rejected only when neither matches.
                        If objNFELido.nfeHeader.CnpjCpf <> CaixaEntradaSelecionada And objNFELido.nfeHeader.CNPJCPFEmitente <> CaixaEntradaSelecionada Then
                            NumeroNaoTransmitidos = NumeroNaoTransmitidos + 1
                            Funcoes.GravaLogOperacao(Arquivo, CaixaEntradaSelecionada, "Arquivo XML Não Pertence a Caixa de Entrada Selecionada!", Format(Now(), "ddMMyyyy") & "LOG_AdHoc.TXT")
                            Funcoes.GravaLogOperacao(Arquivo, CaixaEntradaSelecionada, "---- Fim da Validacao ----", Format(Now(), "ddMMyyyy") & "LOG_AdHoc.TXT")
                            Continue For

                        End If


                        ' Emitter, series and number become the key of the existing-record query
                        ' below for models 55 and 65.
                        cnpj_cpfEmitente = objNFELido.nfeHeader.CNPJCPFEmitente
                        Serie = objNFELido.nfeHeader.Serie
                        Numero = objNFELido.nfeHeader.NumeroNFE

                        ' A header marked as output is switched to input on the parsed object.
                        ' TipoEntrada is set only when TipoSaida was true.
                        If objNFELido.nfeHeader.TipoSaida Then
                            objNFELido.nfeHeader.TipoSaida = False

                            objNFELido.nfeHeader.TipoEntrada = True

                        End If

                    Else
                        If EhModelo57 Then
                            ' CT-e follows the same order of checks as NFe: model, environment,
                            ' then cStat present and equal to "100".
                            If objCTELido.cteHeader.ModeloCT <> "57" Then
                                NumeroNaoTransmitidos = NumeroNaoTransmitidos + 1
                                Funcoes.GravaLogOperacao(Arquivo, CaixaEntradaSelecionada, "Funcionalidade Apenas Para XML da NFE - Modelo 57.", Format(Now(), "ddMMyyyy") & "LOG_AdHoc.TXT")
                                Funcoes.GravaLogOperacao(Arquivo, CaixaEntradaSelecionada, "---- Fim da Validacao ----", Format(Now(), "ddMMyyyy") & "LOG_AdHoc.TXT")
                                Continue For

                            End If

                            If Not LogadoAmbienteHomologacao = "S" And objCTELido.cteHeader.AmbienteSubmetido <> "1" Then
                                NumeroNaoTransmitidos = NumeroNaoTransmitidos + 1
                                Funcoes.GravaLogOperacao(Arquivo, CaixaEntradaSelecionada, "Ambiente da SEFAZ no XML NÃO É 1=Produção e Voce Não esta Logado na Homologação do e-Malote.", Format(Now(), "ddMMyyyy") & "LOG_AdHoc.TXT")
                                Funcoes.GravaLogOperacao(Arquivo, CaixaEntradaSelecionada, "---- Fim da Validacao ----", Format(Now(), "ddMMyyyy") & "LOG_AdHoc.TXT")
                                Continue For

                            End If

                            If objCTELido.cteHeader.CodigoResposta.Trim.Length = 0 Then
                                NumeroNaoTransmitidos = NumeroNaoTransmitidos + 1
                                Funcoes.GravaLogOperacao(Arquivo, CaixaEntradaSelecionada, "Tags <cStat> não encontrada no XML.", Format(Now(), "ddMMyyyy") & "LOG_AdHoc.TXT")
                                Funcoes.GravaLogOperacao(Arquivo, CaixaEntradaSelecionada, "---- Fim da Validacao ----", Format(Now(), "ddMMyyyy") & "LOG_AdHoc.TXT")
                                Continue For

                            End If

                            If objCTELido.cteHeader.CodigoResposta <> "100" Then
                                NumeroNaoTransmitidos = NumeroNaoTransmitidos + 1
                                Funcoes.GravaLogOperacao(Arquivo, CaixaEntradaSelecionada, "Status encontrado em <cStat> Inexiste ou é Inválido.", Format(Now(), "ddMMyyyy") & "LOG_AdHoc.TXT")
                                Funcoes.GravaLogOperacao(Arquivo, CaixaEntradaSelecionada, "---- Fim da Validacao ----", Format(Now(), "ddMMyyyy") & "LOG_AdHoc.TXT")
                                Continue For

                            End If

                            cnpj_cpfEmitente = objCTELido.cteHeader.CNPJCPFEmitente
                            cnpj_cpfEmitente = objCTELido.cteHeader.CNPJCPFEmitente
                            ' For CT-e the existing-record lookup uses the access key instead of
                            ' emitter, series and number.
                            ChaveAcesso = objCTELido.cteHeader.ChaveAcessoCTE

                            Dim QualEhTomador As String = ""
                            ' PapelTomador picks which party is the payer: 0 sender, 1 shipper, 2
                            ' receiver, 3 recipient, 4 "other". An empty role with a filled
                            ' "other" document also takes the "other" document. Any other value
                            ' leaves QualEhTomador empty, so only the emitter can then match the
                            ' inbox.
                            If objCTELido.cteHeader.PapelTomador = "0" Then
                                QualEhTomador = objCTELido.cteHeader.CNPJCPFRemetente
                            Else
                                If objCTELido.cteHeader.PapelTomador = "1" Then
                                    QualEhTomador = objCTELido.cteHeader.CNPJCPFExpedidor
                                Else
                                    If objCTELido.cteHeader.PapelTomador = "2" Then
                                        QualEhTomador = objCTELido.cteHeader.CNPJCPFRecebedor
                                    Else
                                        If objCTELido.cteHeader.PapelTomador = "3" Then
                                            QualEhTomador = objCTELido.cteHeader.CNPJCPFDestinatario
                                        Else
                                            If objCTELido.cteHeader.PapelTomador = "4" Then
                                                QualEhTomador = objCTELido.cteHeader.CNPJCPFTomadorOutros
                                            Else
                                                If objCTELido.cteHeader.PapelTomador = "" And objCTELido.cteHeader.CNPJCPFTomadorOutros <> "" Then
                                                    QualEhTomador = objCTELido.cteHeader.CNPJCPFTomadorOutros

                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If

                            ' The CT-e is accepted if either the payer or the emitter is the
                            ' selected inbox.
                            If QualEhTomador <> CaixaEntradaSelecionada And cnpj_cpfEmitente <> CaixaEntradaSelecionada Then
                                NumeroNaoTransmitidos = NumeroNaoTransmitidos + 1
                                Funcoes.GravaLogOperacao(Arquivo, CaixaEntradaSelecionada, "Arquivo XML Não Pertence a Caixa de Entrada Selecionada!", Format(Now(), "ddMMyyyy") & "LOG_AdHoc.TXT")
                                Funcoes.GravaLogOperacao(Arquivo, CaixaEntradaSelecionada, "---- Fim da Validacao ----", Format(Now(), "ddMMyyyy") & "LOG_AdHoc.TXT")
                                Continue For

                            End If

                        Else
                            If EhModelo59 Then
                                ' No cStat check is made for SAT. Ownership is judged only by the
                                ' header's CaixaEntrada field.
                                If objSATLido.nfeHeader.ModeloDocumento <> "59" Then


                                    NumeroNaoTransmitidos = NumeroNaoTransmitidos + 1
                                    Funcoes.GravaLogOperacao(Arquivo, CaixaEntradaSelecionada, "Funcionalidade Apenas Para XML da NFE - Modelo 59.", Format(Now(), "ddMMyyyy") & "LOG_AdHoc.TXT")
                                    Funcoes.GravaLogOperacao(Arquivo, CaixaEntradaSelecionada, "---- Fim da Validacao ----", Format(Now(), "ddMMyyyy") & "LOG_AdHoc.TXT")
                                    Continue For

                                End If

                                If Not LogadoAmbienteHomologacao = "S" And objSATLido.nfeHeader.AmbienteSubmetido <> "1" Then
                                    NumeroNaoTransmitidos = NumeroNaoTransmitidos + 1
                                    Funcoes.GravaLogOperacao(Arquivo, CaixaEntradaSelecionada, "Ambiente da SEFAZ no XML NÃO É 1=Produção e Voce Não esta Logado na Homologação do e-Malote.", Format(Now(), "ddMMyyyy") & "LOG_AdHoc.TXT")
                                    Funcoes.GravaLogOperacao(Arquivo, CaixaEntradaSelecionada, "---- Fim da Validacao ----", Format(Now(), "ddMMyyyy") & "LOG_AdHoc.TXT")
                                    Continue For

                                End If

                                If objSATLido.nfeHeader.CaixaEntrada <> CaixaEntradaSelecionada Then
                                    NumeroNaoTransmitidos = NumeroNaoTransmitidos + 1
                                    Funcoes.GravaLogOperacao(Arquivo, CaixaEntradaSelecionada, "Arquivo XML Não Pertence a Caixa de Entrada Selecionada!", Format(Now(), "ddMMyyyy") & "LOG_AdHoc.TXT")
                                    Funcoes.GravaLogOperacao(Arquivo, CaixaEntradaSelecionada, "---- Fim da Validacao ----", Format(Now(), "ddMMyyyy") & "LOG_AdHoc.TXT")
                                    Continue For

                                End If

                                ' For SAT, the emitter variable takes the header's inbox value,
                                ' and the access key drives the lookup below.
                                cnpj_cpfEmitente = objSATLido.nfeHeader.CaixaEntrada
                                ChaveAcesso = objSATLido.nfeHeader.ChaveAcessoNFE


                            End If
                        End If

                    End If

                    ' The existing-record lookup runs only for buttons without the _BaseARC
                    ' suffix. Files from _BaseARC buttons go straight to processing once they pass
                    ' the checks above.
                    If Not EhModelo57Ou55 Then

                        Dim DataHoraImpresso1 As String = ""
                        Dim CTEAntesTransmitido As Boolean = False

                        Try

                            ' The connection is opened only for this lookup and is closed in
                            ' Finally, whether or not the query succeeds.
                            If con.State = ConnectionState.Closed Then _
                                con.Open()

                            ' OleDb binds "?" placeholders by position, not by name. Each
                            ' AddWithValue must therefore follow the same order as its "?" in the
                            ' SQL, and the "@" names are only labels.
                            If EhModelo55 Then
                                ' NOLOCK makes SQL Server read without taking shared locks, so the
                                ' lookup does not wait on rows that other sessions are writing.
                                sql = "select DataEmissao, DataHoraImpSPED from TORROREXNota1 n with (NOLOCK)"
                                sql = sql & " where CaixaEntrada = ?"
                                cmd.Parameters.AddWithValue("@CaixaEntrada", CaixaEntradaSelecionada)
                                sql = sql & " and  CNPJCPFEmitente = ?"
                                cmd.Parameters.AddWithValue("@CNPJCPFEmitente", cnpj_cpfEmitente)
                                sql = sql & " and  Serie = ?"
                                cmd.Parameters.AddWithValue("@Serie", Serie)
                                sql = sql & " and  Numero = ?"
                                cmd.Parameters.AddWithValue("@Numero", Numero)

                            Else
                                If EhModelo57 Then
                                    sql = "select DataEmissao, DataHoraImpSPED from RFDCTE n with (NOLOCK)"
                                    sql = sql & " where CaixaEntrada = ?"
                                    cmd.Parameters.AddWithValue("@CaixaEntrada", CaixaEntradaSelecionada)
                                    sql = sql & " and  ChaveAcessoCTE = ?"
                                    cmd.Parameters.AddWithValue("@ChaveAcessoCTE", ChaveAcesso)

                                Else
                                    If EhModelo59 Then
                                        ' SAT is looked up by inbox and access key only. Serie and
                                        ' Numero stay empty for this model.
                                        sql = "select DataEmissao, DataHoraImpSPED from RFDSAT n with (NOLOCK)"
                                        sql = sql & " where CaixaEntrada = ?"
                                        cmd.Parameters.AddWithValue("@CaixaEntrada", CaixaEntradaSelecionada)
                                        sql = sql & " and  ChaveAcessoNFE = ?"
                                        cmd.Parameters.AddWithValue("@ChaveAcessoNFE", ChaveAcesso)

                                    Else
                                        If EhModelo65 Then
                                            ' Model 65 is looked up in a separate table, and its
                                            ' number column is NumeroNFE rather than Numero.
                                            sql = "select DataEmissao, DataHoraImpSPED from RFDNFC n with (NOLOCK)"
                                            sql = sql & " where CaixaEntrada = ?"
                                            cmd.Parameters.AddWithValue("@CaixaEntrada", CaixaEntradaSelecionada)
                                            sql = sql & " and  CNPJCPFEmitente = ?"
                                            cmd.Parameters.AddWithValue("@CNPJCPFEmitente", cnpj_cpfEmitente)
                                            sql = sql & " and  Serie = ?"
                                            cmd.Parameters.AddWithValue("@Serie", Serie)
                                            sql = sql & " and  NumeroNFE = ?"
                                            cmd.Parameters.AddWithValue("@NumeroNFE", Numero)

                                        End If
                                    End If
                                End If
                            End If
                            cmd.CommandText = sql


                            Dim r As OleDbDataReader = cmd.ExecuteReader()
                            ' Finding any row is enough to treat the document as already in the
                            ' system. Only the first row's DataHoraImpSPED is read.
                            If r.Read Then
                                CTEAntesTransmitido = True
                                ' A null DataHoraImpSPED becomes an empty string, which fails
                                ' IsDate below and so allows re-processing.
                                DataHoraImpresso1 = r.Item("DataHoraImpSPED").ToString.Trim


                            End If

                        Catch objerr As Exception
                            ' The exception is rethrown to the outer Catch, which shows it and
                            ' leaves the whole routine. The remaining files are not processed and
                            ' no summary appears.
                            Throw

                        Finally
                            If con.State = ConnectionState.Open Then _
                                con.Close()
                        End Try

                        ' For a document that is already stored: without the SubirXMLAdHoc setting
                        ' equal to "S" it is rejected. With the setting, it is rejected only if a
                        ' valid SPED date was recorded; otherwise it is processed again.
                        If CTEAntesTransmitido Then
                            If My.Settings.SubirXMLAdHoc.Trim <> "S" Then
                                NumeroNaoTransmitidos = NumeroNaoTransmitidos + 1
                                Funcoes.GravaLogOperacao(Arquivo, CaixaEntradaSelecionada, "Esta Nota Já se Encontra no e-Malote e Seu Usuário Não Tem Permissão Para Subir Novamente o XML!", Format(Now(), "ddMMyyyy") & "LOG_AdHoc.TXT")
                                Funcoes.GravaLogOperacao(Arquivo, CaixaEntradaSelecionada, "---- Fim da Validacao ----", Format(Now(), "ddMMyyyy") & "LOG_AdHoc.TXT")
                                Continue For

                            Else
                                If IsDate(DataHoraImpresso1) Then
                                    NumeroNaoTransmitidos = NumeroNaoTransmitidos + 1
                                    ' The stored SPED timestamp is reformatted as dd/MM/yyyy
                                    ' HH:mm:ss in the log so the user can see since when the note
                                    ' is there.
                                    Funcoes.GravaLogOperacao(Arquivo, CaixaEntradaSelecionada, "ATENÇÃO: Esta Nota Já Se encontra no SPED desde " & Format(CDate(DataHoraImpresso1), "dd/MM/yyyy HH:mm:ss") & ".", Format(Now(), "ddMMyyyy") & "LOG_AdHoc.TXT")
                                    Funcoes.GravaLogOperacao(Arquivo, CaixaEntradaSelecionada, "---- Fim da Validacao ----", Format(Now(), "ddMMyyyy") & "LOG_AdHoc.TXT")
                                    Continue For

                                End If
                            End If
                        End If
                    End If

                Catch oErr As Exception
                    ' Errors from the checks or the lookup end the batch immediately. Files
                    ' processed before this one keep their results.
                    MsgBox(oErr.Message, vbCritical, "MENSAGEM")
                    Exit Sub

                End Try


                ' DoEvents lets the form repaint with the wait cursor before the long processing
                ' call blocks the UI thread.
                Me.Cursor = Cursors.WaitCursor
                Application.DoEvents()

                ' In VB a local declared inside a loop without an initializer keeps its value from
                ' the previous iteration. Each of these is therefore reset here before being
                ' passed, so no file sees data left over from the previous one.
                StrDadosCliente = ""
                TipoMonitoramento = ""
                NomeArquivoSip = ""
                CaixaEntrada = ""
                DataDhRet = ""
                ComIbgeFim = ""
                ComIbgeIni = ""
                serverTaldaToGer = My.Settings.ServidorTaldaToGer
                ComNomeFim = ""
                StringConexaoDB = My.Settings.ConnectionStringDB
                StringConexaoDB2 = My.Settings.ConnectionStringDB2
                ComNomeIni = ""
                NumeroProtocolo = ""
                RecuperaDataLista = ""
                CodigoSCP = ""
                ChaveSCP = ""
                CFOP = ""
                CodStatusReceita = ""
                DescStatusReceita = ""
                CodStatusPagto = ""
                DescSktatusPagto = ""
                NumeroCaixa = ""
                ChaveEletronica = ""
                Nome_Arquivo = ""
                ValorMercadoria = ""
                CodigoResposta = ""
                DataEnvioSefaz = ""
                NumeroRecibo = ""
                FaturasCTE = ""
                DataHoraRecImpresso = ""
                VerificaNota = False
                PossuiDACTEImpresso = False

                ' The success entry is written before processing, so it marks a file that passed
                ' validation, not one that finished processing.
                Funcoes.GravaLogOperacao(Arquivo, CaixaEntradaSelecionada, "----Arquivo Validado com Sucesso! ----", Format(Now(), "ddMMyyyy") & "LOG_AdHoc.TXT")
                Dim objProcessaXML As New BACALHAU_ProcessarXML

                ' The second-to-last numeric argument is the zero-based position of this file in
                ' the batch. It is 0 for the first file handled, including files rejected earlier.
                objProcessaXML.ProcessaXMLNFe(Arquivo, "S", False, "", "", StrDadosCliente, My.Settings.RodandoLocalmenteTelveza,
                                              TipoMonitoramento, NomeArquivoSip, CaixaEntrada, DataDhRet, ComIbgeFim,
                                              ComIbgeIni, serverTaldaToGer, ComNomeFim, StringConexaoDB, StringConexaoDB2, "",
                                              ComNomeIni, NumeroProtocolo, RecuperaDataLista, CodigoSCP, ChaveSCP, CFOP,
                                              CodStatusReceita, DescStatusReceita, CodStatusPagto, DescSktatusPagto,
                                              NumeroCaixa, ChaveEletronica, Nome_Arquivo, ValorMercadoria, CodigoResposta,
                                              DataEnvioSefaz, NumeroRecibo, FaturasCTE, DataHoraRecImpresso,
                                              VerificaNota, PossuiDACTEImpresso, True,
                                              NumeroTransmitidos + NumeroNaoTransmitidos, "N", EhModelo57Ou55, False)

                ' Any file that reaches this point counts as transmitted, since the call returns
                ' no result here.
                NumeroTransmitidos = NumeroTransmitidos + 1

                ' End stops the whole application at once: no summary is shown and the cursor is
                ' not restored.
                If objProcessaXML.BaseCentralizadorEmManutencao Then End


                Me.Cursor = Cursors.Default
                Application.DoEvents()

            Next

            Dim mensagem As String

            mensagem = ""
            ' For example, 5 files with 2 rejected produce "Não Transmitidos: 2" and
            ' "Transmitidos: 3" before the question.
            mensagem = "Resultado da Operação: " & vbNewLine
            mensagem = mensagem & " - Não Transmitidos: " & NumeroNaoTransmitidos.ToString & vbNewLine
            mensagem = mensagem & " - Transmitidos: " & NumeroTransmitidos.ToString & vbNewLine & vbNewLine
            mensagem = mensagem & "Deseja Visualizar o LOG da Transmissão?"

            If MsgBox(mensagem, vbInformation + vbYesNo, "LOG") = vbYes Then
                Try
                    ' The path is quoted so folders with spaces still open. Passing True for the
                    ' wait argument blocks this form until Notepad is closed.
                    Shell("notepad """ & ArquivoLog & """", AppWinStyle.MaximizedFocus, True)
                Catch objerr As Exception
                    MsgBox("Erro Na Visualização do LOG: " & objerr.Message, vbCritical, "MENSAGEM")

                End Try
            End If
        End If

    End Sub

End Class
