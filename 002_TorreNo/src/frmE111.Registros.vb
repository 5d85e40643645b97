''' <summary>
''' The child registers of frmE111 (E112 processes, E113 documents, E115 additional information and
''' E116 obligations): New, Save, Delete, Refresh and the row entered in each grid, in the same way
''' as the E111 section. The adjustment (code, origin) comes from the E111 combo and origin field.
''' </summary>
Partial Public Class frmE111

#Region "Apoio"
    ''' <summary>The SPED base when one is named, else the centralizer base (as the E111 class reads).</summary>
    Private Function BaseE111() As String
        If Me.ConnectionStringSPED.Trim.Length > 0 Then Return Me.ConnectionStringSPED
        Return Me.MySettingsConnectionStringCENTRALIZADOR
    End Function

    ''' <summary>Runs a change in the base; False after the message when the base refuses it.</summary>
    Private Function GravaE111(ByVal SQL As String, ByVal ParamArray Valores() As Object) As Boolean
        Try
            Using Conexao As New System.Data.OleDb.OleDbConnection(BaseE111())
                Using Comando As New System.Data.OleDb.OleDbCommand(SQL, Conexao)
                    For i As Integer = 0 To Valores.Length - 1
                        Comando.Parameters.AddWithValue("@p" & i, If(Valores(i), DBNull.Value))
                    Next
                    Conexao.Open()
                    Comando.ExecuteNonQuery()
                End Using
            End Using
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Return False
        End Try
    End Function

    ''' <summary>The rows of a query; Nothing after the message when the base cannot be read.</summary>
    Private Function LeE111(ByVal SQL As String, ByVal ParamArray Valores() As Object) As DataTable
        Try
            Dim Tabela As New DataTable("Tabela")
            Using Conexao As New System.Data.OleDb.OleDbConnection(BaseE111())
                Using Comando As New System.Data.OleDb.OleDbCommand(SQL, Conexao)
                    For i As Integer = 0 To Valores.Length - 1
                        Comando.Parameters.AddWithValue("@p" & i, If(Valores(i), DBNull.Value))
                    Next
                    Conexao.Open()
                    Using Adaptador As New System.Data.OleDb.OleDbDataAdapter(Comando)
                        Adaptador.Fill(Tabela)
                    End Using
                End Using
            End Using
            Return Tabela
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Return Nothing
        End Try
    End Function

    ''' <summary>CaixaEntrada, year and month of the competence on screen, code and origin of the E111 shown.</summary>
    Private Function ChaveDoAjuste() As Object()
        Return New Object() {Me.CaixaEntrada, Me.dtpCompetencia.Value.Year, Me.dtpCompetencia.Value.Month, Mid(Me.cmbE111CodigoAjuste.Text, 1, 8), CInt(Val(Me.txtOrigemTela.Text))}
    End Function

    Private Function Junta(ByVal Primeiros() As Object, ByVal ParamArray Outros() As Object) As Object()
        Dim Lista As New List(Of Object)(Primeiros)
        Lista.AddRange(Outros)
        Return Lista.ToArray
    End Function

    Private Function NovoE111() As TORROREXFuncoes.E111
        Dim Registro As New TORROREXFuncoes.E111(Me.MySettingsConnectionStringMYGASGER, Me.MySettingsConnectionStringCENTRALIZADOR, Me.ConnectionStringSPED, Me.CaixaEntrada)
        Registro.MES = Format(Me.dtpCompetencia.Value.Month, "00")
        Registro.ANO = Me.dtpCompetencia.Value.Year
        Registro.COD_AJ_APUR = Mid(Me.cmbE111CodigoAjuste.Text, 1, 8)
        Registro.OrigemTela = Me.txtOrigemTela.Text.Trim
        Return Registro
    End Function

    ''' <summary>False (after the message) on the history base or when no competence is open.</summary>
    Private Function PodeGravar() As Boolean
        If Me.MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Return False
        End If
        If Me.OperacaoProibida Then
            MsgBox("Nenhuma Competência Está Aberta. Nenhum Valor Poderá Ser Calculado", MsgBoxStyle.Exclamation, "MENSAGEM")
            Return False
        End If
        Return True
    End Function

    Private Function Novo(ByVal Tabela As String, ByVal Grupo As GroupBox, ByVal Foco As Control) As Boolean
        If Me.MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Return False
        End If
        Me.Acao = "I"
        Grupo.Enabled = True
        LimpaTela(Tabela)
        Foco.Focus()
        TrataCamposChave(Tabela, False)
        Return True
    End Function

    Private Shared Function Celula(ByVal Grade As DataGridView, ByVal Linha As Integer, ByVal Coluna As String) As String
        If Not Grade.Columns.Contains(Coluna) Then Return ""
        Return If(Grade.Rows(Linha).Cells(Coluna).Value, "").ToString.Trim
    End Function

    Private Shared Sub SelecionaPeloInicio(ByVal Combo As ComboBox, ByVal Codigo As String)
        If Codigo.Length = 0 Then Exit Sub
        For i As Integer = 0 To Combo.Items.Count - 1
            If Combo.GetItemText(Combo.Items(i)).StartsWith(Codigo) Then
                Combo.SelectedIndex = i
                Exit Sub
            End If
        Next
    End Sub
#End Region

#Region "E111 - linha escolhida"
    Private Sub dtgE111_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgE111.CellEnter
        If e.RowIndex < 0 Then Exit Sub
        Me.gpE111.Enabled = True
        Me.Acao = "A"
        LimpaTela("E111")

        Dim Tabela As DataTable = LeE111("SELECT * FROM E111 WITH (NOLOCK) WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND COD_AJ_APUR = ? AND OrigemTela = ?",
                                         Me.CaixaEntrada, Me.dtpCompetencia.Value.Year, Me.dtpCompetencia.Value.Month, Celula(dtgE111, e.RowIndex, "COD_AJ_APUR"), CInt(Val(Celula(dtgE111, e.RowIndex, "OrigemTela"))))
        If Tabela Is Nothing OrElse Tabela.Rows.Count = 0 Then Exit Sub
        Dim Linha As DataRow = Tabela.Rows(0)
        Dim Campo = Function(Nome As String) If(Tabela.Columns.Contains(Nome), Linha(Nome).ToString.Trim, "")

        SelecionaPeloInicio(Me.cmbE111CodigoAjuste, Campo("COD_AJ_APUR"))
        Me.txtE111DescricaoComplementar.Text = Campo("DESCR_COMPL_AJ")
        Me.txtE111VlrAjuste.Text = Campo("VL_AJ_APUR")
        Me.txtFundamentacaoLegalParaGIA.Text = Campo("FundamentacaoLegalParaGIA")
        Me.txtVistoEletronico.Text = Campo("VistoEletronico")
        Me.txtOrigemTela.Text = Format(CInt(Val(Campo("OrigemTela"))), "000")
        SelecionaPeloInicio(Me.cmbObservacoes, Campo("Observacoes"))

        ' Adjustments the system generates keep their value and origin.
        If fOrigemTela(Campo("OrigemTela")) Then
            Me.txtE111VlrAjuste.Enabled = False
            Me.txtOrigemTela.Enabled = False
        End If
        btnE111Excluir.Enabled = True
        TrataCamposChave("E111", True)

        btnE112Refresh_Click(sender, e)
        btnE113Refresh_Click(sender, e)
    End Sub
#End Region

#Region "E112 - processos"
    Private Sub btnE112Novo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnE112Novo.Click
        Novo("E112", Me.gpE112, Me.txtE112NroDA)
    End Sub

    Private Sub btnE112Salvar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnE112Salvar.Click
        If Not PodeGravar() Then Exit Sub
        If Not Consistencias("E112") Then Exit Sub
        If MsgBox("Deseja Salvar o Registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        Dim E112 As TORROREXFuncoes.E111 = NovoE111()
        E112.REG = "112"
        E112.NUM_DA = Me.txtE112NroDA.Text
        E112.NUM_PROC = Me.txtE112NroProcesso.Text
        E112.IND_PROC = Mid(Me.cmbE112iOrigem.Text, 1, 1)
        E112.PROCESSO = Me.txtE112Processo.Text
        E112.TXT_COMPL = Me.txtE112Complemento.Text
        ' The E112 of the code and origin is replaced, so a change is saved as an inclusion.
        If Not E112.IncluirRegistroE112(E112.OrigemTela) Then
            MsgBox(If(Me.Acao = "A", "Alteração Não Efetuada!", "Inclusão Não Efetuada!"), MsgBoxStyle.Information, "MENSAGEM")
        End If
        btnE112Refresh_Click(sender, e)
        Me.gpE112.Enabled = False
        TrataCamposChave("E112", False)
    End Sub

    Private Sub btnE112Excluir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnE112Excluir.Click
        If Not PodeGravar() Then Exit Sub
        If MsgBox("Deseja Excluir o Registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub
        If Not GravaE111("DELETE FROM E112 WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND COD_AJ_APUR = ? AND OrigemTela = ? AND NUM_DA = ?", Junta(ChaveDoAjuste(), Me.txtE112NroDA.Text)) Then
            MsgBox("Exclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        End If
        btnE112Refresh_Click(sender, e)
    End Sub

    Private Sub dtgE112_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgE112.CellEnter
        If e.RowIndex < 0 Then Exit Sub
        Me.gpE112.Enabled = True
        Me.Acao = "A"
        LimpaTela("E112")
        Me.txtE112NroDA.Text = Celula(dtgE112, e.RowIndex, "NUM_DA")
        Me.txtE112NroProcesso.Text = Celula(dtgE112, e.RowIndex, "NUM_PROC")
        SelecionaPeloInicio(Me.cmbE112iOrigem, Celula(dtgE112, e.RowIndex, "IND_PROC"))
        Me.txtE112Processo.Text = Celula(dtgE112, e.RowIndex, "PROC")
        Me.txtE112Complemento.Text = Celula(dtgE112, e.RowIndex, "TXT_COMPL")
        btnE112Excluir.Enabled = True
        TrataCamposChave("E112", True)
    End Sub
#End Region

#Region "E113 - documentos"
    Private Sub btnE113Novo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnE113Novo.Click
        Novo("E113", Me.gpE113, Me.txtE113Participante)
    End Sub

    Private Sub btnE113Salvar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnE113Salvar.Click
        If Not PodeGravar() Then Exit Sub
        If Not Consistencias("E113") Then Exit Sub
        If MsgBox("Deseja Salvar o Registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        Dim E113 As TORROREXFuncoes.E111 = NovoE111()
        E113.REG = "113"
        E113.COD_PART = Me.txtE113Participante.Text
        E113.COD_MOD = Mid(Me.cmbE113Modelo.Text, 1, 2)
        E113.SER = Me.txtE113Serie.Text
        E113.oSUB = Me.txtE113Sub.Text
        E113.NUM_DOC = Me.txtE113NroDoc.Text
        E113.DT_DOC = Me.dtpE113DtDoc.Text
        E113.COD_ITEM = Me.txtE113Item.Text
        E113.NUM_ITEM = Me.txtE113NUM_ITEM.Text
        E113.VL_AJ_ITEM = Me.txtE113VlrAjuste.Text
        E113.IND_OPER = CStr(Math.Max(Me.cmbIND_OPER.SelectedIndex, 0))
        E113.CHV_DOC = Me.txtE113CHV_DOC.Text
        Try
            ' The E113 of the same document item is replaced, so a change is saved as an inclusion.
            E113.IncluirRegistroE113(E113.OrigemTela)
        Catch ex As Exception
            MsgBox(If(Me.Acao = "A", "Alteração Não Efetuada!", "Inclusão Não Efetuada!") & vbCrLf & ex.Message, MsgBoxStyle.Information, "MENSAGEM")
        End Try
        btnE113Refresh_Click(sender, e)
        Me.gpE113.Enabled = False
        TrataCamposChave("E113", False)
    End Sub

    Private Sub btnE113Excluir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnE113Excluir.Click
        If Not PodeGravar() Then Exit Sub
        If MsgBox("Deseja Excluir o Registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub
        If Not GravaE111("DELETE FROM E113 WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND COD_AJ_APUR = ? AND OrigemTela = ? AND COD_PART = ? AND COD_MOD = ? AND SER = ? AND SUB = ? AND NUM_DOC = ? AND NUM_ITEM = ?",
                         Junta(ChaveDoAjuste(), Me.txtE113Participante.Text, Mid(Me.cmbE113Modelo.Text, 1, 2), Me.txtE113Serie.Text, Me.txtE113Sub.Text, Me.txtE113NroDoc.Text, Me.txtE113NUM_ITEM.Text)) Then
            MsgBox("Exclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        End If
        btnE113Refresh_Click(sender, e)
    End Sub

    Private Sub dtgE113_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgE113.CellEnter
        If e.RowIndex < 0 Then Exit Sub
        Me.gpE113.Enabled = True
        Me.Acao = "A"
        LimpaTela("E113")
        Me.txtE113Participante.Text = Celula(dtgE113, e.RowIndex, "COD_PART")
        SelecionaPeloInicio(Me.cmbE113Modelo, Celula(dtgE113, e.RowIndex, "COD_MOD"))
        Me.txtE113Serie.Text = Celula(dtgE113, e.RowIndex, "SER")
        Me.txtE113Sub.Text = Celula(dtgE113, e.RowIndex, "SUB")
        Me.txtE113NroDoc.Text = Celula(dtgE113, e.RowIndex, "NUM_DOC")
        Dim Data As Date
        If Date.TryParse(Celula(dtgE113, e.RowIndex, "DT_DOC"), Data) Then Me.dtpE113DtDoc.Value = Data
        Me.txtE113Item.Text = Celula(dtgE113, e.RowIndex, "COD_ITEM")
        Me.txtE113NUM_ITEM.Text = Celula(dtgE113, e.RowIndex, "NUM_ITEM")
        Me.txtE113VlrAjuste.Text = Celula(dtgE113, e.RowIndex, "VL_AJ_ITEM")
        Me.txtE113CHV_DOC.Text = Celula(dtgE113, e.RowIndex, "CHV_DOCe")
        btnE113Excluir.Enabled = True
        TrataCamposChave("E113", True)
    End Sub
#End Region

#Region "E115 - informações adicionais"
    Private Sub btnE115Novo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnE115Novo.Click
        Novo("E115", Me.gpE115, Me.cmbE115COD_INF_ADIC)
    End Sub

    Private Sub btnE115Salvar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnE115Salvar.Click
        If Not PodeGravar() Then Exit Sub
        If Not Consistencias("E115") Then Exit Sub
        If MsgBox("Deseja Salvar o Registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        Dim E115 As TORROREXFuncoes.E111 = NovoE111()
        E115.REG = "115"
        E115.COD_INF_ADIC = Mid(Me.cmbE115COD_INF_ADIC.Text, 1, 8)
        E115.VL_INF_ADIC = Me.txtE115VlrReferencia.Text
        E115.DESCR_COMPL_AJ = ""
        ' A change replaces the information of the code.
        If Me.Acao = "A" Then E115.ExcluirRegistroE115()
        If Not E115.IncluirRegistroE115() Then
            MsgBox(If(Me.Acao = "A", "Alteração Não Efetuada!", "Inclusão Não Efetuada!"), MsgBoxStyle.Information, "MENSAGEM")
        End If
        btnE115Refresh_Click(sender, e)
        Me.gpE115.Enabled = False
        TrataCamposChave("E115", False)
    End Sub

    Private Sub btnE115Excluir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnE115Excluir.Click
        If Not PodeGravar() Then Exit Sub
        If MsgBox("Deseja Excluir o Registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub
        Dim E115 As TORROREXFuncoes.E111 = NovoE111()
        E115.COD_INF_ADIC = Mid(Me.cmbE115COD_INF_ADIC.Text, 1, 8)
        If Not E115.ExcluirRegistroE115() Then MsgBox("Exclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        btnE115Refresh_Click(sender, e)
    End Sub

    Private Sub btnE115Refresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnE115Refresh.Click
        LimpaTela("E115")
        Me.dtgE115.Columns.Clear()
        Dim Tabela As DataTable = LeE111("SELECT COD_INF_ADIC, VL_INF_ADIC, DESCR_COMPL_AJ FROM E115 WITH (NOLOCK) WHERE CaixaEntrada = ? AND ANO = ? AND MES = ?",
                                         Me.CaixaEntrada, Me.dtpCompetencia.Value.Year, Me.dtpCompetencia.Value.Month)
        If Tabela Is Nothing Then Exit Sub
        Me.dtgE115.DataSource = Tabela
        If Me.dtgE115.RowCount > 0 Then FormataDataGridView(Me.dtgE115)
    End Sub

    Private Sub dtgE115_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgE115.CellEnter
        If e.RowIndex < 0 Then Exit Sub
        Me.gpE115.Enabled = True
        Me.Acao = "A"
        LimpaTela("E115")
        SelecionaPeloInicio(Me.cmbE115COD_INF_ADIC, Celula(dtgE115, e.RowIndex, "COD_INF_ADIC"))
        Me.txtE115VlrReferencia.Text = Celula(dtgE115, e.RowIndex, "VL_INF_ADIC")
        btnE115Excluir.Enabled = True
        TrataCamposChave("E115", True)
    End Sub
#End Region

#Region "E116 - obrigações a recolher"
    Private Sub btnE116Novo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnE116Novo.Click
        Novo("E116", Me.gpE116, Me.cmbE116Obrigacao)
    End Sub

    Private Sub btnE116Salvar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnE116Salvar.Click
        If Not PodeGravar() Then Exit Sub
        If Not Consistencias("E116") Then Exit Sub
        If MsgBox("Deseja Salvar o Registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        Dim E116 As TORROREXFuncoes.E111 = NovoE111()
        E116.REG = "116"
        E116.COD_OR = Mid(Me.cmbE116Obrigacao.Text, 1, 3)
        E116.VL_OR = Me.txtE116VlrObrigacao.Text
        E116.DT_VCTO = Me.dtpE116DtVencimento.Text
        E116.COD_REC = Me.txtE116CodigoReceita.Text
        E116.NUM_PROC = Me.txtE116NroProcesso.Text
        E116.IND_PROC = Mid(Me.cmbE116iOrigem.Text, 1, 1)
        E116.PROCESSO = Me.txtE116Processo.Text
        E116.TXT_COMPL = Me.txtE116Complemento.Text
        E116.OrigemTela = "0"

        Dim Gravou As Boolean
        If Me.Acao = "A" Then
            Dim DataVencimento As Object = DBNull.Value
            Dim Data As Date
            If Date.TryParse(E116.DT_VCTO, Data) Then DataVencimento = Data
            Gravou = GravaE111("UPDATE E116 SET VL_OR = ?, DT_VCTO = ?, COD_REC = ?, NUM_PROC = ?, IND_PROC = ?, PROCESSO = ?, TXT_COMPL = ? WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND COD_OR = ? AND Sequencial = ?",
                               CDec(TORROREXFuncoes.TORROREXMonitorFuncoes.MyVal(E116.VL_OR)), DataVencimento, E116.COD_REC, E116.NUM_PROC, E116.IND_PROC, E116.PROCESSO, E116.TXT_COMPL,
                               Me.CaixaEntrada, Me.dtpCompetencia.Value.Year, Me.dtpCompetencia.Value.Month, E116.COD_OR, Me.lblSequencial.Text.Trim)
        Else
            Gravou = E116.IncluirRegistroE116()
        End If
        If Not Gravou Then MsgBox(If(Me.Acao = "A", "Alteração Não Efetuada!", "Inclusão Não Efetuada!"), MsgBoxStyle.Information, "MENSAGEM")

        btnE116Refresh_Click(sender, e)
        Me.gpE116.Enabled = False
        TrataCamposChave("E116", False)
    End Sub

    Private Sub btnE116Excluir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnE116Excluir.Click
        If Not PodeGravar() Then Exit Sub
        If MsgBox("Deseja Excluir o Registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub
        If Not GravaE111("DELETE FROM E116 WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND COD_OR = ? AND Sequencial = ?",
                         Me.CaixaEntrada, Me.dtpCompetencia.Value.Year, Me.dtpCompetencia.Value.Month, Mid(Me.cmbE116Obrigacao.Text, 1, 3), Me.lblSequencial.Text.Trim) Then
            MsgBox("Exclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        End If
        btnE116Refresh_Click(sender, e)
    End Sub

    Private Sub btnE116Refresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnE116Refresh.Click
        LimpaTela("E116")
        Me.dtgE116.Columns.Clear()
        Dim Tabela As DataTable = LeE111("SELECT Sequencial, COD_OR, VL_OR, DT_VCTO, COD_REC, NUM_PROC, OrigemTela FROM E116 WITH (NOLOCK) WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? ORDER BY COD_OR, Sequencial",
                                         Me.CaixaEntrada, Me.dtpCompetencia.Value.Year, Me.dtpCompetencia.Value.Month)
        If Tabela Is Nothing Then Exit Sub
        Me.dtgE116.DataSource = Tabela
        If Me.dtgE116.RowCount > 0 Then FormataDataGridView(Me.dtgE116)
    End Sub
#End Region

End Class
