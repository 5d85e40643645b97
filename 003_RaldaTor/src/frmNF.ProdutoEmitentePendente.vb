' Runs several actions of the notes form against selected grid rows. One action fills unrelated
' note items from saved emitter-product mappings and marks notes with no pending items as ready
' for SPED. Another retrieves SEFAZ events for each selected note with a digital certificate. A
' third opens the XML of one event. The search buttons store a filter in a form field, call
' btnRefresh_Click while it is set and clear it afterwards, so the filter applies to that single
' refresh.
Imports TORROREXFuncoes.TORROREXMonitorDTO
Imports System.Security.Cryptography.X509Certificates
Imports System.IO
Imports System.Xml
Imports System.Data.OleDb
Imports System.Windows.Forms

Partial Public Class frmNF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The three guards run before any database work: the historical database connection, an empty
    ''' selection and an inbox whose INTE value is neither "S" nor "T" each stop the handler with a
    ''' message. The user must then confirm. Every selected row goes through the same steps on one
    ''' shared connection and command, and the pending items of all notes are collected into one
    ''' report.
    ''' </summary>
    Private Sub btnAplicarProdutoEmitentePendente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAplicarProdutoEmitentePendente.Click
        If My.Settings.EstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If DataGridView1.SelectedRows.Count = 0 Then
            MsgBox("Nenhuma Nota Fiscal Selecionada Para Validação", 64, "MENSAGEM")
            Exit Sub
        End If
        If INTE <> "S" And INTE <> "T" Then
            MsgBox("Caixa de Entrada Não Configurado Para Serviço SPED!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        Dim Mensagem As String = "Todas Notas Selecionadas serão processadas se estiverem com a seguinte condição:" & vbNewLine
        Mensagem &= vbNewLine & "  a) Completo p/ SPED = 'N'"
        Mensagem &= vbNewLine & "  b) StatusConsultaNFe = 'V'"
        Mensagem &= vbNewLine
        Mensagem &= vbNewLine & "IMPORTANTE 1: Os Produtos não relacionados mas que forem encontrados relacionamentos existentes e salvos, receberão a respectiva atribuição incluindo o Uso Item."
        Mensagem &= vbNewLine
        Mensagem &= vbNewLine & "IMPORTANTE 2: Os Produtos não relacionados que não forem encontrados relacionamentos continuarão na condição de pendente."
        If MsgBox(Mensagem & vbNewLine & vbNewLine & "Confirma?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim CON As New OleDbConnection
        Dim COM As New OleDbCommand
        Dim Comando As String = ""
        CON.ConnectionString = ConnectionStringSPED
        COM.Connection = CON
        Try
            If CON.State = ConnectionState.Closed Then
                CON.Open()
            End If
            Dim dr As OleDbDataReader
            Dim OK As Boolean
            Dim TemPendencia As String = ""
            Dim InseridoAlgumaNota As Boolean = False
            For I As Integer = 0 To DataGridView1.SelectedRows.Count - 1

                ' Only rows with TudoCertoParaSPED = "N" and StatusConsultaNFe = "V" are
                ' processed. InseridoAlgumaNota records whether at least one row qualified, so the
                ' run can tell "nothing matched" apart from "matched but still pending".
                If DataGridView1.SelectedRows(I).Cells("TudoCertoParaSPED").Value.ToString.Trim = "N" And DataGridView1.SelectedRows(I).Cells("StatusConsultaNFe").Value.ToString.Trim = "V" Then
                    InseridoAlgumaNota = True

                    ' OleDb binds "?" markers by position. Each AddWithValue must therefore follow
                    ' the same order as its marker in the text: default use, inbox, emitter,
                    ' series. Moving a clause without moving its parameter would bind the wrong
                    ' values.
                    COM.Parameters.Clear()
                    Comando = "update TORROREXNota1Item set "
                    Comando &= "CodigoProdutoEfetivado = pe.Produto,"
                    ' When the matched mapping has no UsoNFEntrada, the default DefaulUsoNFEntrada
                    ' is written instead. If that default is Nothing, an empty string is written.
                    Comando &= "UsoNFEntrada = isnull(pe.UsoNFEntrada,?)"
                    COM.Parameters.AddWithValue("?", If(DefaulUsoNFEntrada, ""))
                    Comando &= " from ProdutoEmitente pe (nolock)"
                    Comando &= " where TORROREXNota1Item.CaixaEntrada = ?"
                    COM.Parameters.AddWithValue("?", If(Identificacao, ""))
                    Comando &= " and TORROREXNota1Item.CNPJCPFEmitente = ?"
                    COM.Parameters.AddWithValue("?", DataGridView1.SelectedRows(I).Cells("CNPJCPFEmitente").Value.ToString.Trim)
                    Comando &= " and TORROREXNota1Item.Serie = ?"
                    COM.Parameters.AddWithValue("?", DataGridView1.SelectedRows(I).Cells("Serie").Value.ToString.Trim)
                    ' Numero is placed into the text as a number through Val rather than as a
                    ' parameter, so non-numeric cell text becomes 0.
                    Comando &= " and TORROREXNota1Item.Numero = " & Val(DataGridView1.SelectedRows(I).Cells("Numero").Value.ToString.Trim)
                    ' Only items that have no effective product yet are touched, so assignments
                    ' that already exist are never overwritten by a mapping.
                    Comando &= " and isnull(TORROREXNota1Item.CodigoProdutoEfetivado,'') = ''"
                    Comando &= " and pe.cnpjcpfMandatorio = '99999999999999'"
                    Comando &= " and pe.cnpjcpf = TORROREXNota1Item.CNPJCPFEmitente"
                    Comando &= " and pe.ProdutoEmitente = TORROREXNota1Item.CodigoProduto"

                    COM.CommandText = Comando
                    COM.ExecuteNonQuery()

                    ' OK starts as True for each note. Any item of that note still missing either
                    ' the effective product or the use value sets it to False. The item is also
                    ' added to TemPendencia as "emitter / series / number / product", for example
                    ' "X / 1 / 123 / P9".
                    OK = True
                    COM.Parameters.Clear()
                    Comando = "select CodigoProduto"
                    Comando &= " from TORROREXNota1Item (nolock)"
                    Comando &= " where CaixaEntrada = ?"
                    COM.Parameters.AddWithValue("?", If(Identificacao, ""))
                    Comando &= " and CNPJCPFEmitente = ?"
                    COM.Parameters.AddWithValue("?", DataGridView1.SelectedRows(I).Cells("CNPJCPFEmitente").Value.ToString.Trim)
                    Comando &= " and Serie = ?"
                    COM.Parameters.AddWithValue("?", DataGridView1.SelectedRows(I).Cells("Serie").Value.ToString.Trim)
                    Comando &= " and Numero = " & Val(DataGridView1.SelectedRows(I).Cells("Numero").Value.ToString.Trim)
                    Comando &= " and ("
                    Comando &= " isnull(CodigoProdutoEfetivado,'') = ''"
                    Comando &= " OR isnull(UsoNFEntrada,'') = ''"
                    Comando &= ")"
                    COM.CommandText = Comando
                    dr = COM.ExecuteReader

                    Do While dr.Read
                        OK = False
                        TemPendencia &= "Emitente/Serie/Numero/Produto: " & DataGridView1.SelectedRows(I).Cells("CNPJCPFEmitente").Value.ToString.Trim & " / "
                        TemPendencia &= DataGridView1.SelectedRows(I).Cells("Serie").Value.ToString.Trim & " / "
                        TemPendencia &= DataGridView1.SelectedRows(I).Cells("Numero").Value.ToString.Trim & " / "
                        TemPendencia &= dr("CodigoProduto").ToString.Trim & vbNewLine
                    Loop
                    ' The reader must be closed before the same connection runs the next command.
                    dr.Close()

                    ' Only notes for which the select returned no rows reach this update to
                    ' TudoCertoParaSPED.
                    If OK Then 'Não há pendência

                        Comando &= "update TORROREXNota1 set TudoCertoParaSPED = 'S'"
                        Comando &= " where CaixaEntrada = ?"
                        COM.Parameters.AddWithValue("?", If(Identificacao, ""))
                        Comando &= " and CNPJCPFEmitente = ?"
                        COM.Parameters.AddWithValue("?", DataGridView1.SelectedRows(I).Cells("CNPJCPFEmitente").Value.ToString.Trim)
                        Comando &= " and Serie = ?"
                        COM.Parameters.AddWithValue("?", DataGridView1.SelectedRows(I).Cells("Serie").Value.ToString.Trim)
                        Comando &= " and Numero = " & Val(DataGridView1.SelectedRows(I).Cells("Numero").Value.ToString.Trim)
                        Comando &= " and ChaveAcessoNFE = ?"
                        COM.Parameters.AddWithValue("?", DataGridView1.SelectedRows(I).Cells("ChaveAcessoNFE").Value.ToString.Trim)

                        COM.CommandText = Comando
                        COM.ExecuteNonQuery()

                    End If

                End If

            Next

            ' No selected row met both conditions, so nothing was changed and no report is shown.
            If Not InseridoAlgumaNota Then
                MsgBox("Nenhuma das notas selecionadas satisfizeram as condições para processamento!", MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub
            End If

            ' An empty pending list means every note that qualified is now complete. The grid is
            ' not reloaded here, which is why the user is asked to refresh it.
            If TemPendencia.Trim.Length = 0 Then
                MsgBox("Todas as Notas Processadas Se Encontram Sem Pendencias Para o SPED!" & vbNewLine & "Faça o Refresh da Grid!", MsgBoxStyle.Information, "MENSAGEM")
            Else

                Dim frmMsg As New TORROREXFuncoes.frmMsg
                frmMsg.Texto = "As Seguinte Notas Continuam Com os Itens abaixo Não Relacionados:" & vbNewLine & vbNewLine & TemPendencia
                frmMsg.ShowDialog()

                Exit Sub

            End If
            Exit Sub

        Catch ex As OleDb.OleDbException
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, 16, "MENSAGEM")
            Exit Sub
        Finally
            ' The Finally block closes the connection on every exit path, including the Exit Sub
            ' statements inside Try and the error handlers.
            If CON.State = ConnectionState.Open Then
                CON.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Needs exactly one selected event. Its EventoXML text goes to the viewer dialog. After the
    ''' dialog closes, tmp_doc.XML is deleted from the application folder. File.Delete raises no
    ''' error when that file is absent.
    ''' </summary>
    Private Sub btnVisualizarXMLEvento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVisualizarXMLEvento.Click

        If DataGridEventos.SelectedRows.Count <> 1 Then
            MsgBox("Selecione Um Evento Para Visualizar o XML", 64, "MENSAGEM")
            Exit Sub
        End If

        Dim frm As New TORROREXFuncoes.frmTORROREXBrowseIE
        frm.ConteudoPaginaXML = DataGridEventos.SelectedRows(0).Cells("EventoXML").Value.ToString
        frm.ShowDialog()
        File.Delete(AppDomain.CurrentDomain.BaseDirectory & "tmp_doc.XML")

    End Sub

    ''' <summary>
    ''' Handles both event-search buttons. The certificate is obtained first, then each selected
    ''' note is queried at SEFAZ in turn. A failure on one note lets the user choose between going
    ''' on and stopping.
    ''' </summary>
    Private Sub btnBuscarEventosSefaz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscarEventosSefaz.Click, btnBuscarEventosSefazZALSALIXLight.Click
        If My.Settings.EstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If DataGridView1.SelectedRows.Count = 0 Then
            MsgBox("Nenhuma Nota Fiscal Selecionada Para Visualização do XML", 64, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Deseja Buscar Eventos/Ocorrencias para as NFE(s) Selecionadas? ", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim CertificadoSefaz As New X509Certificate2

        ' When GCD is "S", the public-certificate option is forced to "N", so the branch below
        ' always picks the company's own certificate.
        If GCD = "S" Then
            My.Settings.OpcaoCertificadoPublico = "N"
        End If

        ' The certificate variable is reset to Nothing before one of the two retrieval routines is
        ' called, depending on OpcaoCertificadoPublico.
        CertificadoSefaz = Nothing

        If My.Settings.OpcaoCertificadoPublico = "S" Then
            Funcoes.RecuperaCertificadoPublicoTelveza(CertificadoSefaz, "", My.Settings.ConnectionStringDB2)
        Else
            Try
                ' The first 8 characters of Identificacao are passed as the company key. For
                ' example, a 14-digit identifier beginning "12345678" gives "12345678".
                Dim Cnpj As String = Mid(Identificacao, 1, 8)

                Funcoes.RecuperaCertificadoProprioNoServidor(GCD, CertificadoSefaz, My.Settings.IDCentralizador, Cnpj, "", My.Settings.ConnectionStringDB2, Identificacao)

            Catch ex As Exception
                ' If the certificate cannot be obtained, the whole form is closed, not just this
                ' action.
                MsgBox(ex.Message, 16, "MENSAGEM")
                Me.Close()
                Exit Sub
            End Try
        End If

        Dim CON As New OleDbConnection
        Dim COM As New OleDbCommand
        Dim Comando As String = ""
        CON.ConnectionString = My.Settings.ConnectionStringDB
        COM.Connection = CON

        Try

            Cursor = Cursors.WaitCursor
            If CON.State = ConnectionState.Closed Then
                CON.Open()
            End If

            Dim Disp As Integer

            ' The progress bar counts selected rows: its maximum is the row count and its value is
            ' I + 1. Application.DoEvents lets the bar repaint during the long loop.
            lblStatusProgressBar.Maximum = DataGridView1.SelectedRows.Count
            lblStatusProgressBar.Visible = True
            Dim ChaveNFE As String
            Dim cnpj As String
            Dim Serie As String
            Dim NumeroNota As String
            Dim TotalProcessado As Integer = 0

            For I As Integer = 0 To DataGridView1.SelectedRows.Count - 1

                lblStatusProgressBar.Value = I + 1
                Application.DoEvents()

                ChaveNFE = DataGridView1.SelectedRows(I).Cells("ChaveAcessoNFE").Value.ToString.Trim
                cnpj = DataGridView1.SelectedRows(I).Cells("CNPJCPFEmitente").Value.ToString.Trim
                Serie = DataGridView1.SelectedRows(I).Cells("Serie").Value.ToString.Trim
                NumeroNota = DataGridView1.SelectedRows(I).Cells("Numero").Value.ToString.Trim

                Try
                    Dim NFEEVE As New TORROREXFuncoes.NFEEVE(My.Settings.ConnectionStringDB2, My.Settings.ConnectionStringDB, My.Settings.NotaFiscalSQL, Identificacao)

                    ' The first character of the status combo text is passed as the status code. A
                    ' nonzero result counts the note in TotalProcessado; a result of 0 does not.
                    Disp = NFEEVE.NovaConsultarEventosXML(CertificadoSefaz, My.Settings.OpcaoCertificadoPublico, cnpj, Serie, NumeroNota, ChaveNFE, Mid(cmbStatus.Text, 1, 1),
                        My.Settings.PathNFeWSDL, My.Settings.CertificadoSerial, My.Settings.PathNFeXML, My.Settings.ConnectionStringDB2, My.Settings.IDCentralizador, TSPED)
                    If Disp <> 0 Then
                        TotalProcessado += 1
                    End If
                    ' The search is recorded only when the query call above did not throw.
                    NFEEVE.RegistraPesquisaEvento(cnpj, Serie, NumeroNota, ChaveNFE)

                Catch ex As Exception
                    ' Answering No raises "Processo Interrompido". The outer Catch shows that
                    ' message and ends the loop, so the summary message is skipped.
                    If MsgBox(ex.Message.Trim & vbNewLine & vbNewLine & "Deseja Continuar/Prosseguir ?", 32 + vbYesNo, "MENSAGEM") = MsgBoxResult.No Then
                        Throw New Exception("Processo Interrompido")
                    End If
                End Try

            Next

            Dim msg As String = ""

            ' TotalProcessado = 0 covers both the case where no note returned events and the case
            ' where every note failed and the user chose to continue.
            If TotalProcessado = 0 Then
                msg = "Neste momento a SEFAZ não retornou nenhuma observação, por gentileza verificar se o prazo da consulta já foi excedido."
            Else
                msg = "Processamento Concluído! Das das NFEs Selecionadas " & TotalProcessado & " Tiveram Eventos/Ocorrencias Buscadas na SEFAZ"
            End If

            MsgBox(msg, MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub

        Catch ex As Exception
            MsgBox(ex.Message, 16, "MENSAGEM")
            Exit Sub
        Finally
            ' The cursor, the connection and the progress bar are restored whether the loop ends
            ' normally, is stopped by the user or fails.
            Cursor = Cursors.Default
            If CON.State = ConnectionState.Open Then
                CON.Close()
            End If
            lblStatusProgressBar.Visible = False
        End Try

    End Sub

    ''' <summary>
    ''' Any change to the start date also sets the end date to the same value. The range becomes a
    ''' single day until the end date is changed again.
    ''' </summary>
    Private Sub txtDe_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDe.ValueChanged
        txtAte.Value = txtDe.Value
    End Sub

    ''' <summary>
    ''' Resets the filter fields, then asks for part of the company name. The prompt depends on
    ''' whether the movement type is "Entrada" or "Saída". Any other movement text leaves GrupoRazao
    ''' empty, and the handler stops.
    ''' </summary>
    Private Sub btnFiltroRazao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFiltroRazao.Click

        FiltroRazaoSocial = ""
        NumeroEspecifico = ""
        ChaveEspecifica = ""
        ProdutoEfetivado = ""
        Dim Mensagem As String = ""
        Dim GrupoRazao As String = ""

        If cmbTipoMovimento.Text = "Entrada" Then
            GrupoRazao = "Filtrar Emitente da NFE"
            Mensagem = "Entre Com a Razão Social do Emitente da NFE para Pesquisar:" & vbNewLine & vbNewLine & "(utilize asterisco (*) como caracter 'coringa')"
        ElseIf cmbTipoMovimento.Text = "Saída" Then
            GrupoRazao = "Filtrar Destinatário da NFE"
            Mensagem = "Entre Com a Razão Social do Destinatário da NFE para Pesquisar:" & vbNewLine & vbNewLine & "(utilize asterisco (*) como caracter 'coringa')"
        End If

        If GrupoRazao.Trim.Length = 0 Then
            MsgBox("Selecione o Tipo dos Documentos Entre Entrada e/ou Sáida Especificamente", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' InputBox returns an empty string when cancelled, so cancelling is caught by the length
        ' check below.
        FiltroRazaoSocial = InputBox(Mensagem, GrupoRazao)

        If FiltroRazaoSocial.Trim.Length = 0 Then
            FiltroRazaoSocial = ""
            MsgBox("Nome Inválido Ou Não Informado", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        ' The length is counted after trimming and includes the '*'. For example, "a*" has length
        ' 2 and is rejected, while "ab*" has length 3 and passes.
        If FiltroRazaoSocial.Trim.Length <= 2 Then
            FiltroRazaoSocial = ""
            MsgBox("Informe Pelo menos 2 caracteres além do caracter '*' (coringa)", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If


        ' The pattern must contain at least one '*'. Text without one is rejected rather than
        ' searched as an exact name.
        Dim p As Integer = FiltroRazaoSocial.IndexOf("*")
        If p < 0 Then
            FiltroRazaoSocial = ""
            MsgBox("Caracter '*' (coringa) Não Utilizado. Utilize o caracter '*' (coringa) na posição desejada no nome!", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        ' The filter holds the typed value only during this btnRefresh_Click call. It is cleared
        ' right after, so later refreshes run without it.
        btnRefresh_Click(sender, e)

        FiltroRazaoSocial = ""

        ' An empty grid after the filtered refresh means no name matched within the current date
        ' range and movement type. The cursor is reset and the form repainted before the message
        ' is shown.
        If DataGridView1.Rows.Count = 0 Then
            Me.Cursor = Cursors.Default
            Me.Refresh()
            Application.DoEvents()
            MsgBox("Não Há Registros para a Parte da Razão Social Informada Nesta Faixa de Data e Tipo de Movimento Específicados !", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        Else

        End If

    End Sub

    Private Sub btnNumero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNumero.Click

        FiltroRazaoSocial = ""
        FiltroInformacaoAdicional = ""
        NumeroEspecifico = ""
        ChaveEspecifica = ""
        ProdutoEfetivado = ""

        NumeroEspecifico = InputBox("Entre Com o Número da NFE para Pesquisar:", "Filtrar Número NFE")

        ' Empty, cancelled, zero or non-numeric input has Val = 0 and is rejected here, and so is
        ' a number with a comma.
        If Val(NumeroEspecifico) = 0 Or InStr(NumeroEspecifico, ",") > 0 Then
            NumeroEspecifico = ""
            MsgBox("Número Inválido Ou Não Informado", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        ' As in the name filter, NumeroEspecifico is set only for this refresh and cleared right
        ' after. An empty grid is reported to the user.
        btnRefresh_Click(sender, e)

        NumeroEspecifico = ""

        If DataGridView1.Rows.Count = 0 Then
            Me.Cursor = Cursors.Default
            Me.Refresh()
            Application.DoEvents()
            MsgBox("Não Há Registros para o Número Informado Nesta Faixa de Data e Tipo de Movimento Específicados !", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        Else

        End If

    End Sub

End Class
