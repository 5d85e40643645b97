Partial Public Class frmLivrosFiscais
    Inherits LivrosFiscaisBase

    ''' <summary>The base of the book queries (C195 observations of the Registro de Entradas).</summary>
    Protected Overrides ReadOnly Property ConexaoDoLivro As String
        Get
            Return ConnectionString
        End Get
    End Property

#Region "Cálculo da Apuração de ICMS"
    ''' <summary>
    ''' Recalculates the ICMS assessment of the month (PrTORROREXApuracaoICMS, function C) and records
    ''' the date of the book's calculation; nothing is done when the competence is closed
    ''' (OperacaoProibida). True when the calculation ran.
    ''' </summary>
    Private Function CalculaApuracaoICMS(ByVal Periodo As Date) As Boolean
        If OperacaoProibida Then Return False
        Dim TORROREXGia As New TORROREXGia(ConnectionString, CaixaEntrada, Format(Periodo.Year, "0000"), Format(Periodo.Month, "00"))
        TORROREXGia.TSPED = Me.TSPED
        TORROREXGia.CampoUltimoCalculo = "DtUltCalculoLivroICMS"
        lblStatus.Text = "Cálculo da Apuração de ICMS. Operação pode demorar vários minutos."
        Application.DoEvents()
        If TORROREXGia.Calcular("S") Then
            TORROREXGia.AlteraDataRecalculoApuracao()
            Return True
        End If
        Return False
    End Function

    Private Sub btnCalc_Click(sender As Object, e As EventArgs) Handles btnCalc.Click
        If OperacaoProibida Then
            MsgBox("Nenhuma Competência Está Aberta. Nenhum Valor Poderá Ser Calculado", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If MsgBox("Deseja calcular a Apuração de ICMS no Período entre " & Format(txtCompetenciaDe.Value, "MM-yyyy") & " e " & Format(txtCompetenciaAte.Value, "MM-yyyy") & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        ConnectionString = ConnectionStringDB.Trim
        Dim Periodo As Date = txtCompetenciaDe.Value
        Dim Calculou As Boolean = True
        While Format(Periodo, "yyyy-MM") <= Format(txtCompetenciaAte.Value, "yyyy-MM")
            If Not CalculaApuracaoICMS(Periodo) Then Calculou = False
            Periodo = Periodo.AddMonths(1)
        End While
        lblStatus.Text = ""
        If Calculou Then MsgBox("Apuração Calculada com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")
    End Sub
#End Region

#Region "Livro de Registro de Entradas"
    ''' <summary>The Registro de Entradas of the period, from the book's base, after each month's calculation.</summary>
    Private Sub RegistroDeEntradas()
        RegistroDeEntradas_Livro(ConnectionString)
    End Sub

    Protected Overrides Sub RegistroDeEntradas_AntesDoMes(ByVal Periodo As Date)
        CalculaApuracaoICMS(Periodo)
    End Sub

    Protected Overrides Sub MostraProgresso(ByVal Texto As String, ByVal Valor As Integer, ByVal Maximo As Integer)
        lblStatus.Text = Texto
        If Maximo < 0 Then
            ProgressBar1.Minimum = 0 : ProgressBar1.Maximum = 0 : ProgressBar1.Value = 0 : ProgressBar1.Visible = False
        Else
            ProgressBar1.Visible = True : ProgressBar1.Minimum = 0 : ProgressBar1.Maximum = Maximo : ProgressBar1.Value = Math.Min(Valor, Maximo)
        End If
        Application.DoEvents()
    End Sub
#End Region

#Region "Livro de Registro de Apuração do ICMS"
    ''' <summary>
    ''' Calculates the ICMS assessment of each month from PeriodoDe to PeriodoAte (unless the
    ''' competence is closed) and shows the book: entries and exits by CFOP (sheets 1 and 2) and the
    ''' assessment with its adjustments (sheet 3), from PrTORROREXApuracaoICMS function A, followed,
    ''' when IncluirSTLivroFiscal is "S", by the ICMS ST sheets (RegistroApuracaoICMSST).
    ''' </summary>
    Public Sub RegistroApuracaoICMS()
        If ConnectionString.Trim.Length = 0 Then ConnectionString = ConnectionStringDB.Trim
        Dim Periodo As Date = PeriodoDe
        Dim TabelaRegistroApuracaoICMS As New Relatorio.Livro_RegistroApuracaoICMSDataTable
        TabelaRegistroApuracaoICMS.Namespace = "Livro_RegistroApuracaoICMS"

        Try
            While Format(Periodo, "yyyy-MM") <= Format(PeriodoAte, "yyyy-MM")
                Competencia = Format(Periodo.Month, "00") & "/" & Format(Periodo.Year, "0000")
                CalculaApuracaoICMS(Periodo)

                lblStatus.Text = Format(Periodo, "MM/yyyy") & " - Preparando a pré-visualização da Apuração de ICMS"
                Application.DoEvents()

                If DB.State = ConnectionState.Closed Then
                    DB.ConnectionString = ConnectionString
                    cmd.Connection = DB
                    DB.Open()
                End If
                cmd.CommandText = "EXEC PrTORROREXApuracaoICMS @Funcao='A', @CaixaEntrada=?, @Ano=?, @Mes=?"
                cmd.CommandTimeout = 360
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, ""))
                cmd.Parameters.AddWithValue("@Ano", Format(Periodo.Year, "0000"))
                cmd.Parameters.AddWithValue("@Mes", Format(Periodo.Month, "00"))
                Dim ds As New DataSet
                Dim dat As New OleDb.OleDbDataAdapter
                dat.SelectCommand = cmd
                dat.Fill(ds)
                cmd.Parameters.Clear()
                If DB.State = ConnectionState.Open Then DB.Close()

                For index As Integer = 0 To Math.Min(ds.Tables.Count, 3) - 1
                    For Each Linha As DataRow In ds.Tables(index).Rows
                        TabelaRegistroApuracaoICMS.Rows.Add(LinhaDoLivroICMS(TabelaRegistroApuracaoICMS, index, Linha, Periodo))
                    Next
                Next

                If IncluirSTLivroFiscal = "S" Then
                    ProgressBar1.Minimum = 0
                    ProgressBar1.Maximum = 4
                    RegistroApuracaoICMSST(Totalizado, TabelaRegistroApuracaoICMS, Periodo)
                End If

                Periodo = Periodo.AddMonths(1)
            End While

            Dim DSICMS As New DataSet
            DSICMS.Tables.Add(TabelaRegistroApuracaoICMS)
            Dim Rpt As New rpt_Livro_RegistroApuracaoICMS
            Rpt.SetDataSource(DSICMS.Tables(0))
            Rpt.DataDefinition.FormulaFields("CaixaEntradaCNPJ").Text = "'" & CaixaEntrada & "'"
            Rpt.DataDefinition.FormulaFields("CaixaEntradaNome").Text = "'" & CaixaEntradaNome.Replace("'", "") & "'"
            Rpt.DataDefinition.FormulaFields("CaixaEntradaIE").Text = "'" & CaixaEntradaIE & "'"
            Rpt.DataDefinition.FormulaFields("TermoUtilizado").Text = "'" & TermoUtilizado.ToUpper & "'"
            Dim VIEW As New rptViewer
            VIEW.rptDocument = Rpt
            VIEW.ShowDialog()

        Catch ex As OleDb.OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
            lblStatus.Text = ""
            ProgressBar1.Minimum = 0
            ProgressBar1.Maximum = 0
            ProgressBar1.Value = 0
            ProgressBar1.Visible = False
        End Try
    End Sub

    ''' <summary>
    ''' One row of the ICMS book from row Linha of result set Conjunto: 0 entries by CFOP (layout 1,
    ''' sheet 1), 1 exits by CFOP (layout 2, sheet 2), 2 assessment topics and adjustments (layout 3,
    ''' sheet 3).
    ''' </summary>
    Friend Shared Function LinhaDoLivroICMS(ByVal Tabela As Relatorio.Livro_RegistroApuracaoICMSDataTable, ByVal Conjunto As Integer, ByVal Linha As DataRow, ByVal Periodo As Date) As Relatorio.Livro_RegistroApuracaoICMSRow
        Dim DR As Relatorio.Livro_RegistroApuracaoICMSRow = Tabela.NewLivro_RegistroApuracaoICMSRow
        DR.MES = Periodo
        DR.Competencia = Format(Periodo, "MM/yyyy")
        If Conjunto = 0 Or Conjunto = 1 Then
            DR.Layout = CStr(Conjunto + 1)
            DR.Folha = CStr(Conjunto + 1)
            DR.GRU01 = GrupoDoCFOP(Campo(Linha, "CFOP"))
            DR.GRU02 = Campo(Linha, "CFOP")
            DR.COL10 = Campo(Linha, "ValorContabil")
            DR.COL11 = Campo(Linha, "ValorBase")
            DR.COL12 = Campo(Linha, "ValorImposto")
            DR.COL13 = Campo(Linha, "ValorIsentas")
            DR.COL14 = Campo(Linha, "ValorOutras")
        Else
            DR.Layout = "3"
            DR.Folha = "3"
            DR.GRU01 = Campo(Linha, "GRU01")
            DR.GRU02 = Campo(Linha, "GRU02")
            DR.Topico = Campo(Linha, "DescGru01")
            DR.DescricaoComplementar = Campo(Linha, "DescricaoComplementar").ToUpper
            DR.COL10 = Campo(Linha, "ValorAjuste")
            DR.COL11 = Campo(Linha, "ValorTopico")
        End If
        Return DR
    End Function

    ''' <summary>The CFOP group heading of the books, from the CFOP's first digit ("" for another digit).</summary>
    Friend Shared Function GrupoDoCFOP(ByVal CFOP As String) As String
        Select Case Mid(CFOP, 1, 1)
            Case "1" : Return "1000 - Entradas e/ou Aquisição de Serviços no Estado"
            Case "2" : Return "2000 - Entradas e/ou Aquisição de Serviços de outros Estados"
            Case "3" : Return "3000 - Entradas e/ou Aquisição de Serviços no Exterior"
            Case "5" : Return "5000 - Saídas e/ou Aquisição de Serviços no Estado"
            Case "6" : Return "6000 - Saídas e/ou Aquisição de Serviços de outros Estados"
            Case "7" : Return "7000 - Saídas e/ou Aquisição de Serviços no Exterior"
        End Select
        Return ""
    End Function

    Private Shared Function Campo(ByVal Linha As DataRow, ByVal Coluna As String) As String
        If Not Linha.Table.Columns.Contains(Coluna) Then Return ""
        Return Linha.Item(Coluna).ToString.Trim
    End Function
#End Region

#Region "Termos dos Livros de Apuração"
    ''' <summary>
    ''' Prints the opening and closing terms of an assessment book (Titulo, model Modelo: P9 for the
    ''' ICMS, P8 for the IPI) on the closing sheet typed on screen, and shows them.
    ''' </summary>
    Private Sub RegistroDeApuracao_Termos(ByVal Titulo As String, ByVal Modelo As String)
        Pagina = Val(txtFolhaEncerramento.Text.Trim)
        UltimaFolha = Val(txtFolhaEncerramento.Text.Trim)
        Relatorio = Titulo
        ModeloDoTermo = "Modelo " & Modelo
        Try
            RegistroDe_E_S_TermosDe_A_E()
            Dim Dataset As New DataSet
            Dataset.Tables.Add(Tabela)
            Dim Documento As New rpt_Livro
            Documento.SetDataSource(Dataset)
            Dim Apresentar As New rptViewer
            Apresentar.CrystalReportViewer1.DisplayGroupTree = False
            Apresentar.rptDocument = Documento
            Apresentar.ShowDialog()
            Dataset.Tables.Remove(Tabela)
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            ModeloDoTermo = ""
            Pagina = 0
        End Try
    End Sub
#End Region

End Class
