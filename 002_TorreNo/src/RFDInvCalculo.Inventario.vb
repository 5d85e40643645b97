''' <summary>
''' Fiscal inventory of the centralizer base (Diversos.ConnectionStringDB): the adjustments of a
''' month (TORROREXInvAjustes, frmRFDInvAjustes), the calculation runs with their parameters and
''' status (TORROREXInvParametros, frmTORROREXInvGestao), the stock they work out
''' (TORROREXInvCalculoItens) and the register H010 written from it into the SPED base.
''' Status of a run: A saved, E calculated (editable), F closed, H H010 generated.
''' </summary>
Partial Public Class RFDInvCalculo

#Region " REGRAS "

    ''' <summary>
    ''' The filter of the adjustments grid: "Existentes no Cadastro" / "Inexistentes no Cadastro"
    ''' keep the products that are / are not in Produtos; "Entradas" / "Saidas" keep one type of
    ''' entry; "&lt;todos&gt;" keeps everything.
    ''' </summary>
    Public Shared Function FiltroAjustes(ByVal OpcaoProdutos As String, ByVal Operacao As String) As String
        Dim Filtro As String = ""
        If OpcaoProdutos = "Existentes no Cadastro" Then
            Filtro &= " AND EXISTS (SELECT 1 FROM Produtos p WITH (NOLOCK) WHERE p.Produto = a.COD_ITEM)"
        ElseIf OpcaoProdutos = "Inexistentes no Cadastro" Then
            Filtro &= " AND NOT EXISTS (SELECT 1 FROM Produtos p WITH (NOLOCK) WHERE p.Produto = a.COD_ITEM)"
        End If
        If Operacao = "Entradas" Then
            Filtro &= " AND a.TipoLanc = 'E'"
        ElseIf Operacao = "Saidas" Then
            Filtro &= " AND a.TipoLanc = 'S'"
        End If
        Return Filtro
    End Function

    ''' <summary>A month is closed for adjustments once its run is closed (F) or has its H010 (H).</summary>
    Public Shared Function StatusFechado(ByVal Status As String) As Boolean
        Dim Letra As String = Mid(Status.Trim, 1, 1)
        Return Letra = "F" Or Letra = "H"
    End Function

    ''' <summary>"yyyyMM" shown as "MM/yyyy"; empty stays empty.</summary>
    Public Shared Function AnoMesTela(ByVal Ano As String, ByVal Mes As String) As String
        If Ano.Trim.Length = 0 Then Return ""
        Return Format(Val(Mes), "00") & "/" & Ano.Trim
    End Function

#End Region

#Region " BANCO "

    Private Function Executa(ByVal SQL As String, ByVal ParamArray Valores() As Object) As Boolean
        Try
            Using DB As New OleDb.OleDbConnection(ConnectionStringDB)
                Using cmd As New OleDb.OleDbCommand(SQL, DB)
                    For i As Integer = 0 To Valores.Length - 1
                        cmd.Parameters.AddWithValue("@p" & i, If(Valores(i), DBNull.Value))
                    Next
                    DB.Open()
                    cmd.ExecuteNonQuery()
                End Using
            End Using
            Return True
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
        Return False
    End Function

    Private Function Consulta(ByVal SQL As String, ByVal ParamArray Valores() As Object) As DataTable
        Dim Tabela As New DataTable
        Try
            Using DB As New OleDb.OleDbConnection(ConnectionStringDB)
                Using cmd As New OleDb.OleDbCommand(SQL, DB)
                    For i As Integer = 0 To Valores.Length - 1
                        cmd.Parameters.AddWithValue("@p" & i, If(Valores(i), DBNull.Value))
                    Next
                    Using da As New OleDb.OleDbDataAdapter(cmd)
                        da.Fill(Tabela)
                    End Using
                End Using
            End Using
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
        Return Tabela
    End Function

    Private Shared Function Usuario() As String
        Return My.Settings.UsuarioLogin
    End Function

#End Region

#Region " AJUSTES "

    ''' <summary>
    ''' The month's adjustments (quantity and value signed by type: exits negative, as they are
    ''' typed), filtered as FiltroAjustes says.
    ''' </summary>
    Public Sub PopulaGridAjustes(ByVal Grid As DataGridView, ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String,
                                 ByVal OpcaoProdutos As String, ByVal Operacao As String)
        Dim SQL As String = "SELECT a.COD_ITEM," &
            " QTD_Ajustes = CASE a.TipoLanc WHEN 'S' THEN -a.QTD_Ajustes ELSE a.QTD_Ajustes END," &
            " VAL_Ajustes = CASE a.TipoLanc WHEN 'S' THEN -a.VAL_Ajustes ELSE a.VAL_Ajustes END," &
            " a.Historico, a.Sequencial" &
            " FROM TORROREXInvAjustes a WITH (NOLOCK)" &
            " WHERE a.CaixaEntrada = ? AND a.Ano = ? AND a.Mes = ?" & FiltroAjustes(OpcaoProdutos, Operacao) &
            " ORDER BY a.COD_ITEM, a.Sequencial"
        Grid.DataSource = Consulta(SQL, CaixaEntrada, Ano, Mes)
    End Sub

    ''' <summary>True when the product moved in the month (documents whose CFOP moves the inventory).</summary>
    Public Function SelectCod_ItemAjuste(ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String, ByVal COD_ITEM As String) As Boolean
        Dim SQL As String = "SELECT TOP 1 COD_ITEM FROM TORROREXInvMovimento WITH (NOLOCK)" &
            " WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ? AND COD_ITEM = ?"
        Return Consulta(SQL, CaixaEntrada, Ano, Mes, COD_ITEM.Trim).Rows.Count > 0
    End Function

    ''' <summary>True when the run of the month is closed (see StatusFechado).</summary>
    Public Function VerificaStatusMovimento(ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String) As Boolean
        Dim SQL As String = "SELECT Status FROM TORROREXInvParametros WITH (NOLOCK) WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ?"
        For Each Linha As DataRow In Consulta(SQL, CaixaEntrada, Ano, Mes).Rows
            If StatusFechado(Linha("Status").ToString) Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Inserts the adjustment (Sequencial empty: the next number of the month) or updates the one
    ''' of Sequencial. Quantity and value come positive; TipoLanc carries the sign.
    ''' </summary>
    Public Function SalvarAjuste(ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String, ByVal Sequencial As String,
                                 ByVal COD_ITEM As String, ByVal QTD_Ajustes As String, ByVal VAL_Ajustes As String,
                                 ByVal Historico As String, ByVal TipoLanc As String, ByVal Origem As String) As Boolean
        Dim Quantidade As Double = TORROREXFuncoes.TORROREXMonitorFuncoes.MyVal(QTD_Ajustes)
        Dim Valor As Double = TORROREXFuncoes.TORROREXMonitorFuncoes.MyVal(VAL_Ajustes)
        If Sequencial.Trim.Length = 0 Then
            Return Executa("INSERT INTO TORROREXInvAjustes (CaixaEntrada, Ano, Mes, Sequencial, COD_ITEM, QTD_Ajustes, VAL_Ajustes, Historico, TipoLanc, Origem, Usuario, DataHora)" &
                           " SELECT ?, ?, ?, ISNULL(MAX(Sequencial), 0) + 1, ?, ?, ?, ?, ?, ?, ?, GETDATE()" &
                           " FROM TORROREXInvAjustes WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ?",
                           CaixaEntrada, Ano, Mes, COD_ITEM.Trim, Quantidade, Valor, Historico, TipoLanc, Origem, Usuario(), CaixaEntrada, Ano, Mes)
        End If
        Return Executa("UPDATE TORROREXInvAjustes SET QTD_Ajustes = ?, VAL_Ajustes = ?, Historico = ?, TipoLanc = ?, Origem = ?, Usuario = ?, DataHora = GETDATE()" &
                       " WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ? AND Sequencial = ?",
                       Quantidade, Valor, Historico, TipoLanc, Origem, Usuario(), CaixaEntrada, Ano, Mes, Val(Sequencial))
    End Function

    Public Function ExcluirAjuste(ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String, ByVal Sequencial As String) As Boolean
        Return Executa("DELETE FROM TORROREXInvAjustes WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ? AND Sequencial = ?",
                       CaixaEntrada, Ano, Mes, Val(Sequencial))
    End Function

#End Region

#Region " CALCULO "

    ''' <summary>
    ''' Works out the stock of the run of the month (the procedure applies its parameters: period,
    ''' unit-value criterion and markup, with the month's adjustments) and marks it calculated (E).
    ''' </summary>
    Public Function ExecutarCalculo(ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String) As Boolean
        If Not Executa("EXEC PrTORROREXInvCalculo ?, ?, ?", CaixaEntrada, Ano, Mes) Then Return False
        Return Executa("UPDATE TORROREXInvParametros SET Status = 'E', UsuarioCalculo = ?, DataHoraCalculo = GETDATE()" &
                       " WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ?", Usuario(), CaixaEntrada, Ano, Mes)
    End Function

    ''' <summary>The runs of the inbox, newest first, with the columns frmTORROREXInvGestao formats.</summary>
    Public Sub PopulaGrid(ByVal Grid As DataGridView, ByVal CaixaEntrada As String)
        Dim SQL As String = "SELECT AnoMes = Ano + Mes," &
            " AnoMesIni = MesIni + '/' + AnoIni, AnoMesFim = MesFim + '/' + AnoFim," &
            " AnoMesH010 = CASE WHEN ISNULL(AnoH010, '') = '' THEN '' ELSE MesH010 + '/' + AnoH010 END," &
            " TipoBaseValUni, Status, UsuarioCalculo, DataHoraCalculo, UsuarioEdicao, DataHoraEdicao," &
            " UsuarioFechamento, DataHoraFechamento, UsuarioH010, DataHoraH010," &
            " TipoMarkup, MarkupGeral, MarkupDefault, Ano, Mes, AnoIni, MesIni, AnoFim, MesFim" &
            " FROM TORROREXInvParametros WITH (NOLOCK) WHERE CaixaEntrada = ? ORDER BY Ano DESC, Mes DESC"
        Grid.DataSource = Consulta(SQL, CaixaEntrada)
    End Sub

    ''' <summary>
    ''' Saves the parameters of a run. The run is keyed by its end month; saving again a run not
    ''' yet closed replaces its parameters and sets it back to A.
    ''' </summary>
    Public Function SalvarParametros(ByVal CaixaEntrada As String, ByVal AnoIni As String, ByVal MesIni As String,
                                     ByVal AnoFim As String, ByVal MesFim As String, ByVal AnoH010 As String, ByVal MesH010 As String,
                                     ByVal TipoBaseValUni As String, ByVal TipoMarkup As String,
                                     ByVal MarkupGeral As String, ByVal MarkupDefault As String) As Boolean
        Dim Geral As Double = TORROREXFuncoes.TORROREXMonitorFuncoes.MyVal(MarkupGeral)
        Dim Padrao As Double = TORROREXFuncoes.TORROREXMonitorFuncoes.MyVal(MarkupDefault)
        Return Executa("DELETE FROM TORROREXInvParametros WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ? AND Status = 'A';" &
                       " INSERT INTO TORROREXInvParametros (CaixaEntrada, Ano, Mes, AnoIni, MesIni, AnoFim, MesFim, AnoH010, MesH010," &
                       " TipoBaseValUni, TipoMarkup, MarkupGeral, MarkupDefault, Status, UsuarioEdicao, DataHoraEdicao)" &
                       " VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, 'A', ?, GETDATE())",
                       CaixaEntrada, AnoFim, MesFim,
                       CaixaEntrada, AnoFim, MesFim, AnoIni, MesIni, AnoFim, MesFim, AnoH010, MesH010,
                       TipoBaseValUni, TipoMarkup, Geral, Padrao, Usuario())
    End Function

    ''' <summary>Deletes the run of the month with the stock it worked out.</summary>
    Public Function ExcluirCalculo(ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String) As Boolean
        Return Executa("DELETE FROM TORROREXInvCalculoItens WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ?;" &
                       " DELETE FROM TORROREXInvParametros WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ?",
                       CaixaEntrada, Ano, Mes, CaixaEntrada, Ano, Mes)
    End Function

    ''' <summary>Status "F" closes the run, "A" reopens it; who and when are kept.</summary>
    Public Function AlterarStatusFechamento(ByVal CaixaEntrada As String, ByVal Status As String, ByVal Ano As String, ByVal Mes As String) As Boolean
        Return Executa("UPDATE TORROREXInvParametros SET Status = ?, UsuarioFechamento = ?, DataHoraFechamento = GETDATE()" &
                       " WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ?", Status, Usuario(), CaixaEntrada, Ano, Mes)
    End Function

    ''' <summary>
    ''' The month of the last H010 generated before Data, as "01/MM/yyyy" (empty when none).
    ''' </summary>
    Public Sub BuscaH010Anterior(ByRef AnoMes As String, ByVal CaixaEntrada As String, ByVal Data As Date)
        AnoMes = ""
        Dim SQL As String = "SELECT TOP 1 AnoH010, MesH010 FROM TORROREXInvParametros WITH (NOLOCK)" &
            " WHERE CaixaEntrada = ? AND Status = 'H' AND AnoH010 + MesH010 < ? ORDER BY AnoH010 DESC, MesH010 DESC"
        For Each Linha As DataRow In Consulta(SQL, CaixaEntrada, Format(Data, "yyyyMM")).Rows
            AnoMes = "01/" & Linha("MesH010").ToString.Trim & "/" & Linha("AnoH010").ToString.Trim
        Next
    End Sub

    ''' <summary>The end month ("yyyyMM") of the last run of the inbox, empty when there is none.</summary>
    Public Sub BuscaUltimaCompetenciaFechada(ByRef AnoMes As String, ByVal CaixaEntrada As String)
        AnoMes = ""
        Dim SQL As String = "SELECT AnoMes = MAX(AnoFim + MesFim) FROM TORROREXInvParametros WITH (NOLOCK) WHERE CaixaEntrada = ?"
        For Each Linha As DataRow In Consulta(SQL, CaixaEntrada).Rows
            AnoMes = Linha("AnoMes").ToString.Trim
        Next
    End Sub

    ''' <summary>The stock worked out by the run of the month, per product.</summary>
    Public Function SelectCalculoItens(ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String) As DataTable
        Return Consulta("SELECT COD_ITEM, UNID, QTD, VL_UNIT, VL_ITEM FROM TORROREXInvCalculoItens WITH (NOLOCK)" &
                        " WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ? ORDER BY COD_ITEM", CaixaEntrada, Ano, Mes)
    End Function

    ''' <summary>
    ''' Writes H005 (inventory date and total) and H010 (one line per product with stock) of the
    ''' month AnoH010/MesH010 into the SPED base NomeDatabaseSPED from the run of Ano/Mes, and marks
    ''' the run H.
    ''' </summary>
    Public Function GerarH010(ByVal CaixaEntrada As String, ByVal NomeDatabaseSPED As String, ByVal Ano As String, ByVal Mes As String,
                              ByVal AnoH010 As String, ByVal MesH010 As String, ByVal DT_INV As Date) As Boolean
        Dim Base As String = If(NomeDatabaseSPED.Trim.Length > 0, NomeDatabaseSPED.Trim & ".dbo.", "")
        If Not Executa("INSERT INTO " & Base & "H005 (CaixaEntrada, Ano, Mes, REG, DT_INV, VL_INV, MOT_INV)" &
                       " SELECT ?, ?, ?, 'H005', ?, ISNULL(SUM(VL_ITEM), 0), '01' FROM TORROREXInvCalculoItens WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ?;" &
                       " INSERT INTO " & Base & "H010 (CaixaEntrada, Ano, Mes, REG, COD_ITEM, UNID, QTD, VL_UNIT, VL_ITEM, IND_PROP)" &
                       " SELECT ?, ?, ?, 'H010', COD_ITEM, UNID, QTD, VL_UNIT, VL_ITEM, '0' FROM TORROREXInvCalculoItens" &
                       " WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ? AND QTD > 0",
                       CaixaEntrada, AnoH010, MesH010, DT_INV, CaixaEntrada, Ano, Mes,
                       CaixaEntrada, AnoH010, MesH010, CaixaEntrada, Ano, Mes) Then Return False
        Return Executa("UPDATE TORROREXInvParametros SET Status = 'H', UsuarioH010 = ?, DataHoraH010 = GETDATE()" &
                       " WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ?", Usuario(), CaixaEntrada, Ano, Mes)
    End Function

    ''' <summary>
    ''' Removes H005 and H010 of AnoH010/MesH010 from the SPED base NomeDatabaseSPED and sets the
    ''' run of AnoINV/MesINV back to closed (F).
    ''' </summary>
    Public Function ExcluirH010(ByVal CaixaEntrada As String, ByVal TSPED As String, ByVal PRD As String, ByVal INTE As String,
                                ByVal NomeDatabaseSPED As String, ByVal AnoINV As String, ByVal MesINV As String,
                                ByVal AnoH010 As String, ByVal MesH010 As String) As Boolean
        Dim Base As String = If(NomeDatabaseSPED.Trim.Length > 0, NomeDatabaseSPED.Trim & ".dbo.", "")
        If Not Executa("DELETE FROM " & Base & "H010 WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ?;" &
                       " DELETE FROM " & Base & "H005 WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ?",
                       CaixaEntrada, AnoH010, MesH010, CaixaEntrada, AnoH010, MesH010) Then Return False
        Return Executa("UPDATE TORROREXInvParametros SET Status = 'F', UsuarioH010 = NULL, DataHoraH010 = NULL" &
                       " WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ?", CaixaEntrada, AnoINV, MesINV)
    End Function

#End Region

End Class
