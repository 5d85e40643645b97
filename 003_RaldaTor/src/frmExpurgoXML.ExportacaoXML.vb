Partial Public Class frmExpurgoXML
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Acrescenta Texto, com a data e hora, ao txtLOG da tela e ao arquivo ArquivoLOG (criado se não
    ''' existir). Sem ArquivoLOG só a tela recebe a linha.
    ''' </summary>
    Private Sub GravaLOG(ByVal Texto As String, ByVal ArquivoLOG As String)
        Dim Linha As String = Format(Now, "dd/MM/yyyy HH:mm:ss") & " - " & Texto
        txtLOG.AppendText(Linha & vbNewLine)
        If ArquivoLOG.Trim.Length <> 0 Then
            System.IO.File.AppendAllText(ArquivoLOG, Linha & vbNewLine)
        End If
        Application.DoEvents()
    End Sub

    Private Sub btnBrowseDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseDownload.Click
        fbd.Description = "Selecione a Pasta Para Receber a Extração dos Arquivos"
        If fbd.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtDiretorio.Text = fbd.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Lê para a GRID os documentos da Caixa de Entrada do modelo escolhido emitidos no período
    ''' (ECF: os arquivos do período, na última recepção de cada um) e guarda a hora da leitura.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        LimpaTela()
        If cmbModelo.Text.Trim.Length = 0 Then
            MsgBox("Selecione o Modelo do Documento!", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        Select Case cmbModelo.Text
            Case "NFE" : SQL = "select TipoDocumento = 'NFE', ChaveAcessoNFE, DataEmissao, QtdeEventos = (select count(*) from RFDNFEEVE v with (nolock) where v.CaixaEntrada = d.CaixaEntrada and v.ChaveAcessoNFE = d.ChaveAcessoNFE) from RFDNFE d with (nolock)"
            Case "NF3e" : SQL = "select TipoDocumento = 'NF3e', ChaveAcessoNFE, DataEmissao, QtdeEventos = 0 from RFDNF3e d with (nolock)"
            Case "NFCom" : SQL = "select TipoDocumento = 'NFCom', ChaveAcessoNFE, DataEmissao, QtdeEventos = 0 from RFDNFCom d with (nolock)"
            Case "CTE" : SQL = "select TipoDocumento = 'CTE', ChaveAcessoNFE = ChaveAcessoCTE, DataEmissao, QtdeEventos = (select count(*) from RFDCTEEVE v with (nolock) where v.CaixaEntrada = d.CaixaEntrada and v.ChaveAcessoCTE = d.ChaveAcessoCTE) from RFDCTE d with (nolock)"
            Case "NFC" : SQL = "select TipoDocumento = 'NFC', ChaveAcessoNFE, DataEmissao, QtdeEventos = (select count(*) from RFDNFCEVE v with (nolock) where v.CaixaEntrada = d.CaixaEntrada and v.ChaveAcessoNFC = d.ChaveAcessoNFE) from RFDNFC d with (nolock)"
            Case "SAT" : SQL = "select TipoDocumento = 'SAT', ChaveAcessoNFE, DataEmissao, QtdeEventos = 0 from RFDSAT d with (nolock)"
            Case "ECF" : SQL = "select TipoDocumento = 'ECF', Identificacao, NroFabricacao, DataMovimento, DataMovimentoAte, SeqRecepcao = max(SeqRecepcao) from RFDArquivos d with (nolock)"
        End Select
        If cmbModelo.Text = "ECF" Then
            SQL = SQL & " where Identificacao = ? and Modelo = 'ECF' and DataMovimento >= ? and DataMovimento < DATEADD(day, 1, ?)"
            SQL = SQL & " group by Identificacao, NroFabricacao, DataMovimento, DataMovimentoAte order by DataMovimento, NroFabricacao"
        Else
            SQL = SQL & " where CaixaEntrada = ? and DataEmissao >= ? and DataEmissao < DATEADD(day, 1, ?) order by DataEmissao"
        End If

        Me.Cursor = Cursors.WaitCursor
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("?", CaixaEntrada)
            cmd.Parameters.AddWithValue("?", Format(txtDe.Value, "yyyy/MM/dd"))
            cmd.Parameters.AddWithValue("?", Format(txtAte.Value, "yyyy/MM/dd"))
            Dim Tabela As New DataTable
            Tabela.Load(cmd.ExecuteReader)
            cmd.Parameters.Clear()
            DataHoraChavesLidaParaProcessamentoDBAExpurgo = Format(Now, "dd/MM/yyyy HH:mm:ss")
            DataGridView1.DataSource = Tabela
            DataGridView1.ReadOnly = True
            DataGridView1.AllowUserToAddRows = False
            lblQtde.Text = "Qtde Registros na GRID: " & Tabela.Rows.Count
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub ExportaNFE(ByRef Tabela As ZALSALIX_Relatorios.ZALSALIX_RelExpurgoXMLECFDataTable, ByRef msgErro As Boolean)
        ExportaXML(Tabela, msgErro, "NFE", "NFE", "", "RFDNFEEVE", "ChaveAcessoNFE", "NFE")
    End Sub

    Private Sub ExportaNF3e(ByRef Tabela As ZALSALIX_Relatorios.ZALSALIX_RelExpurgoXMLECFDataTable, ByRef msgErro As Boolean)
        ExportaXML(Tabela, msgErro, "NF3e", "NF3e", "", "", "", "N3E")
    End Sub

    Private Sub ExportaNFC(ByRef Tabela As ZALSALIX_Relatorios.ZALSALIX_RelExpurgoXMLECFDataTable, ByRef msgErro As Boolean)
        ExportaXML(Tabela, msgErro, "NFC", "NFC", "", "RFDNFCEVE", "ChaveAcessoNFC", "NFC")
    End Sub

    Private Sub ExportaSAT(ByRef Tabela As ZALSALIX_Relatorios.ZALSALIX_RelExpurgoXMLECFDataTable, ByRef msgErro As Boolean)
        ExportaXML(Tabela, msgErro, "SAT", "SAT", "ConteudoXMLCancel", "", "", "SAT")
    End Sub

    ''' <summary>
    ''' O mesmo fluxo de ExportaNFCom para o modelo Tipo: grava o ConteudoXML de cada chave da GRID
    ''' (e o XML de cancelamento, ColunaCancel, quando houver) e os eventos da TabelaEventos, uma linha
    ''' do relatório por arquivo, e registra a extração em TbDBAExpurgoGDFELOG com TipoLog.
    ''' </summary>
    Private Sub ExportaXML(ByRef Tabela As ZALSALIX_Relatorios.ZALSALIX_RelExpurgoXMLECFDataTable, ByRef msgErro As Boolean, ByVal Tipo As String, ByVal TabelaXML As String, ByVal ColunaCancel As String, ByVal TabelaEventos As String, ByVal ChaveEventos As String, ByVal TipoLog As String)
        Dim cmdEventos As New OleDb.OleDbCommand
        cmdEventos.Connection = DB
        cmdEventos.CommandTimeout = 0
        msgErro = False

        If DB.State = ConnectionState.Closed Then DB.Open()

        GravaLOG("Iniciando Extração " & Tipo & " de " & DataGridView1.Rows.Count & " Chaves Selecionadas de " & DataGridView1.Rows.Count & " presentes na Grid", ArquivoLOG)

        For i As Integer = 0 To DataGridView1.Rows.Count - 1
            If SemaforProcesso = "R" AndAlso Semaforo = "E" Then
                If MsgBox("Processamento PAUSADO! Deseja Prosseguir ?", vbQuestion + vbYesNo, "MENSAGEM") = vbNo Then
                    Exit For
                Else
                    Semaforo = ""
                End If
            End If
            If DataGridView1.Rows(i).Cells("TipoDocumento").Value.ToString().Trim() <> Tipo Then Continue For

            Dim Chave As String = DataGridView1.Rows(i).Cells("ChaveAcessoNFE").Value.ToString().Trim
            Dim Dia As String = Format(CDate(DataGridView1.Rows(i).Cells("DataEmissao").Value.ToString().Trim()), "dd/MM/yyyy")
            GravaLOG("Chave de Acesso: " & Chave & "  - Dia: " & Dia & " ...", ArquivoLOG)
            Dim RSEventos As OleDb.OleDbDataReader = Nothing
            Try
                ProgressBar1.Value = i + 1
                Application.DoEvents()

                cmd.CommandText = "select ConteudoXML" & If(ColunaCancel = "", "", ", " & ColunaCancel) & " from " & TabelaXML & " with (nolock) where ChaveAcessoNFE = ?"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("?", Chave)
                RS = cmd.ExecuteReader
                Do While RS.Read()
                    GravaArquivoExtraido(Tabela, msgErro, RS("ConteudoXML").ToString, Chave & "-" & Tipo & ".XML", Chave, Dia, Tipo)
                    If ColunaCancel <> "" Then
                        GravaArquivoExtraido(Tabela, msgErro, RS(ColunaCancel).ToString, Chave & "-" & Tipo & "-Cancel.XML", Chave, Dia, Tipo)
                    End If
                Loop
                RS.Close()
                cmd.Parameters.Clear()

                If TabelaEventos <> "" AndAlso Val(DataGridView1.Rows(i).Cells("QtdeEventos").Value.ToString().Trim) > 0 Then
                    cmdEventos.CommandText = "select tpEvento, nSeqEvento, EventoXML from " & TabelaEventos & " with (nolock) where CaixaEntrada = ? and " & ChaveEventos & " = ?"
                    cmdEventos.Parameters.Clear()
                    cmdEventos.Parameters.AddWithValue("?", CaixaEntrada)
                    cmdEventos.Parameters.AddWithValue("?", Chave)
                    RSEventos = cmdEventos.ExecuteReader
                    Do While RSEventos.Read()
                        GravaArquivoExtraido(Tabela, msgErro, RSEventos("EventoXML").ToString, Chave & "-" & Tipo & "-Eve-" & RSEventos("tpEvento").ToString.Trim & "_" & RSEventos("nSeqEvento").ToString.Trim & ".XML", Chave, Dia, Tipo)
                    Loop
                    RSEventos.Close()
                End If
            Catch ex As Exception
                GravaLOG("Erro no XML: " & Chave & "  - Dia: " & Dia & " -> " & ex.Message.Trim, ArquivoLOG)
                msgErro = True
                If RSEventos IsNot Nothing AndAlso Not RSEventos.IsClosed Then RSEventos.Close()
                If RS IsNot Nothing AndAlso Not RS.IsClosed Then RS.Close()
            End Try
        Next i
        Semaforo = ""

        RegistraExtracao(Tabela, msgErro, TipoLog)
    End Sub

    ''' <summary>
    ''' Grava na pasta de extração cada arquivo ECF da GRID, refeito dos registros recebidos
    ''' (Arquivos.LerConteudoArquivo), e registra a extração com o tipo "ECF".
    ''' </summary>
    Private Sub ExportaECF(ByRef Tabela As ZALSALIX_Relatorios.ZALSALIX_RelExpurgoXMLECFDataTable, ByRef msgErro As Boolean)
        msgErro = False
        GravaLOG("Iniciando Extração ECF de " & DataGridView1.Rows.Count & " Arquivos Selecionados de " & DataGridView1.Rows.Count & " presentes na Grid", ArquivoLOG)

        For i As Integer = 0 To DataGridView1.Rows.Count - 1
            If SemaforProcesso = "R" AndAlso Semaforo = "E" Then
                If MsgBox("Processamento PAUSADO! Deseja Prosseguir ?", vbQuestion + vbYesNo, "MENSAGEM") = vbNo Then
                    Exit For
                Else
                    Semaforo = ""
                End If
            End If
            If DataGridView1.Rows(i).Cells("TipoDocumento").Value.ToString().Trim() <> "ECF" Then Continue For

            Dim Fabricacao As String = DataGridView1.Rows(i).Cells("NroFabricacao").Value.ToString().Trim
            Dim Dia As String = Format(CDate(DataGridView1.Rows(i).Cells("DataMovimento").Value.ToString().Trim()), "dd/MM/yyyy")
            GravaLOG("Nro. Fabricação: " & Fabricacao & "  - Dia: " & Dia & " ...", ArquivoLOG)
            Try
                ProgressBar1.Value = i + 1
                Application.DoEvents()

                Dim Arq As New Arquivos
                Arq.Identificacao = DataGridView1.Rows(i).Cells("Identificacao").Value.ToString().Trim
                Arq.Modelo = "ECF"
                Arq.NroFabricacao = Fabricacao
                Arq.DataMovimento = DataGridView1.Rows(i).Cells("DataMovimento").Value.ToString().Trim
                Arq.DataMovimentoAte = DataGridView1.Rows(i).Cells("DataMovimentoAte").Value.ToString().Trim
                Arq.SeqRecepcao = DataGridView1.Rows(i).Cells("SeqRecepcao").Value.ToString().Trim
                Dim Conteudo As String = ""
                If Arq.LerConteudoArquivo(Conteudo) Then
                    GravaArquivoExtraido(Tabela, msgErro, Conteudo, Fabricacao & "_" & Format(CDate(Dia), "yyyyMMdd") & "-ECF.TXT", Fabricacao, Dia, "ECF")
                Else
                    GravaLOG("Erro na Leitura dos Registros: " & Fabricacao & "  - Dia: " & Dia, ArquivoLOG)
                    msgErro = True
                End If
            Catch ex As Exception
                GravaLOG("Erro no Arquivo: " & Fabricacao & "  - Dia: " & Dia & " -> " & ex.Message.Trim, ArquivoLOG)
                msgErro = True
            End Try
        Next i
        Semaforo = ""

        RegistraExtracao(Tabela, msgErro, "ECF")
    End Sub

    ''' <summary>Grava um arquivo extraído (conteúdo em branco não gera arquivo) e a sua linha no relatório.</summary>
    Private Sub GravaArquivoExtraido(ByRef Tabela As ZALSALIX_Relatorios.ZALSALIX_RelExpurgoXMLECFDataTable, ByRef msgErro As Boolean, ByVal Conteudo As String, ByVal Arquivo As String, ByVal Chave As String, ByVal Dia As String, ByVal Tipo As String)
        Conteudo = Conteudo.Replace(vbCr, "").Replace(vbLf, "")
        If Conteudo.Trim.Length = 0 Then Exit Sub
        Try
            System.IO.File.WriteAllText(txtDiretorio.Text & "\" & Arquivo, Conteudo)
            Dim TabelaRow As ZALSALIX_Relatorios.ZALSALIX_RelExpurgoXMLECFRow = DirectCast(Tabela.NewRow, ZALSALIX_Relatorios.ZALSALIX_RelExpurgoXMLECFRow)
            TabelaRow.DataMovimento = Dia
            TabelaRow.NroFabricacao = Chave
            TabelaRow.NomeArquivoPasta = Arquivo
            TabelaRow.TipoArquivo = Tipo
            Tabela.Rows.Add(TabelaRow)
        Catch ex As Exception
            GravaLOG("Erro no Arquivo: " & Arquivo & " -> " & ex.Message.Trim, ArquivoLOG)
            msgErro = True
        End Try
    End Sub

    ''' <summary>Registra a extração em TbDBAExpurgoGDFELOG (ConnectionStringDB2), como ExportaNFCom.</summary>
    Private Sub RegistraExtracao(ByRef Tabela As ZALSALIX_Relatorios.ZALSALIX_RelExpurgoXMLECFDataTable, ByRef msgErro As Boolean, ByVal TipoLog As String)
        GravaLOG("Registrando o Processamento de Extração no Contrato...", ArquivoLOG)
        Dim conecta As New OleDb.OleDbConnection
        Dim insert As New OleDb.OleDbCommand
        conecta.ConnectionString = My.Settings.ConnectionStringDB2
        insert.Connection = conecta
        Try
            If conecta.State = ConnectionState.Closed Then conecta.Open()
            insert.CommandText = "insert TbDBAExpurgoGDFELOG (Centralizador, CaixaEntrada, DataHoraProcessamento, Tipo, DataInicioUtilizada, DataFinalUtilizada, Usuario, Msg) values (?, ?, ?, ?, ?, ?, ?, ?)"
            insert.Parameters.AddWithValue("?", My.Settings.IDCentralizador)
            insert.Parameters.AddWithValue("?", CaixaEntrada)
            insert.Parameters.AddWithValue("?", Format(CDate(DataHoraInicioExtracao), "yyyy/MM/dd HH:mm:ss"))
            insert.Parameters.AddWithValue("?", TipoLog)
            insert.Parameters.AddWithValue("?", Format(txtDe.Value, "yyyy/MM/dd"))
            insert.Parameters.AddWithValue("?", Format(txtAte.Value, "yyyy/MM/dd"))
            insert.Parameters.AddWithValue("?", My.Settings.UsuarioLogin)
            insert.Parameters.AddWithValue("?", "Qtde de Registros Extraidos:  " & Tabela.Rows.Count &
                                                " - Selecionados: " & DataGridView1.Rows.Count &
                                                " - Existente na Grid: " & DataGridView1.Rows.Count &
                                                " - Lidos p/ Grid em: " & Format(CDate(DataHoraChavesLidaParaProcessamentoDBAExpurgo), "dd/MM/yyyy HH:mm:ss"))
            insert.ExecuteNonQuery()
        Catch ex As Exception
            GravaLOG("Erro na Inclusão da Tabela de Log TaldaToGER..TbDBAExpurgoGDFELOG:  -> " & ex.Message.Trim, ArquivoLOG)
            msgErro = True
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
            If conecta.State = ConnectionState.Open Then conecta.Close()
        End Try
    End Sub

End Class
