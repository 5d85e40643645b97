' Runs a Windows form for keeping SPED adjustment records (E111), and their E112/E113/E115/E116
' child sections, for one competence month of the current inbox (CaixaEntrada). Load sets up the
' competence date and fills the code combos. New switches the form into insert mode. Save builds a
' TORROREXFuncoes.E111 object from the screen and inserts or alters it, depending on the shared
' Acao flag. Delete removes the record and logs the removal. Refresh rebuilds the grid, limited to
' the codes in the adjustment combo. Save, Delete and Refresh all read dtpCompetencia and
' txtOrigemTela, so those controls carry the record key between the handlers.
Imports TORROREXFuncoes
Imports System.Data.SqlClient
Imports ValdaNo.BaseDadosValdaNo

Partial Public Class frmE111
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prepares the form, unless the inbox is flagged to ignore Sefaz, in which case the form
    ''' closes at once and nothing below the check runs.
    ''' </summary>
    Private Sub frmE111_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim bln_IgnorarSefaz As Boolean
        Dim Ufe_Sped As String
        Dim TabelasSped As TORROREXFuncoes.Tabelas
        Dim DadosSped As TORROREXFuncoes.DadosSPED
        Dim cToolStripComboBox As System.Windows.Forms.ToolStripComboBox

        Dim Observacoes As TORROREXFuncoes.TORROREXObservacoes
        Dim auxUF As String
        Dim Versao As String
        Dim IND_ESCRI As String
        Dim Gravar_TermoCompromisso_E100 As String
        Dim CRT As String
        Dim CST_ICMS As String
        Dim Industria_TTD_481 As String
        Dim Industria_TTD_Aliq As String

        Dim tDescricao As String

        ' This instance is used only for the Sefaz check; a second DadosSPED instance fills the
        ' combos further down.
        Dim DadosSPEDSefaz As New TORROREXFuncoes.DadosSPED(Me.MySettingsConnectionStringMYGASGER, Me.MySettingsConnectionStringCENTRALIZADOR, Me.ConnectionStringSPED, CaixaEntrada)

        Feriado = New Feriados(Me.MySettingsConnectionStringMYGASGER, Me.MySettingsConnectionStringCENTRALIZADOR)

        bln_IgnorarSefaz = DadosSPEDSefaz.VerificarSeIgnoraSefaz(CaixaEntrada)

        If bln_IgnorarSefaz Then
            Beep()
            MsgBox("Caixa de Entrada Esta Com o Indicador 'Ignorar Sefaz' como 'SIM'." & vbCrLf & "Impossível Operar Esta Funcionalidade!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Me.Close()

        Else
            ' On the historical server with a chosen exercise, the picker is locked to that year,
            ' from 01/01 to 31/12 of the exercise. Val returning 0 (an empty or non-numeric
            ' exercise) falls through to the normal path.
            If Me.MySettingsEstaServidorHistorico = "S" And Val(Me.MySettingsExercicioEscolhido) <> 0 Then
                Me.dtpCompetencia.Value = CDate("01/01/" & Me.MySettingsExercicioEscolhido)
                Me.dtpCompetencia.MinDate = CDate("01/01/" & Me.MySettingsExercicioEscolhido)
                Me.dtpCompetencia.MaxDate = CDate("31/12/" & Me.MySettingsExercicioEscolhido)

            Else

                ' Defaults to the first day of the current month. When TSPED is "S",
                ' CompetenciaAtual is expected to fill Ano and Mes with the open competence for
                ' the inbox, and that value replaces the default.
                Me.CompetenciaInicial = "01/" & Format(Now(), "MM/yyyy")

                If TSPED = "S" Then
                    Dim Ano As String = ""
                    Dim Mes As String = ""

                    Dim TSPEDCompetencia As TORROREXFuncoes.TSPEDCompetencia

                    TSPEDCompetencia = New TORROREXFuncoes.TSPEDCompetencia(Me.MySettingsConnectionStringCENTRALIZADOR)
                    TSPEDCompetencia.CompetenciaAtual(CaixaEntrada, Ano, Mes)

                    Me.CompetenciaInicial = "01/" & Mes & "/" & Ano
                End If

                Me.dtpCompetencia.Value = Me.CompetenciaInicial
            End If


            ' A competence handed in by the caller overrides both branches above.
            If Me.CompetenciaHerdada = "" Then
            Else
                Me.dtpCompetencia.Value = CDate(Me.CompetenciaHerdada)
            End If

            ' The E113 document date and the E116 due date start on the competence date.
            Me.dtpE113DtDoc.Value = Me.dtpCompetencia.Value
            Me.dtpE116DtVencimento.Value = Me.dtpCompetencia.Value
            Me.txtFundamentacaoLegalParaGIA.Enabled = False

            ' These locals are cleared before being passed to RecuperaFlagsTributarias to be
            ' filled. Of the values it returns, only the form's UF is used again in this file, to
            ' pick the adjustment codes and the FEEF table.
            Ufe_Sped = ""
            auxUF = ""
            Versao = ""
            IND_ESCRI = ""
            Gravar_TermoCompromisso_E100 = ""
            CRT = ""
            CST_ICMS = ""
            Industria_TTD_481 = ""
            Industria_TTD_Aliq = ""
            tDescricao = ""

            Me.Funcoes.RecuperaFlagsTributarias(Me.MySettingsConnectionStringCENTRALIZADOR, CaixaEntrada, Ufe_Sped, auxUF, UF, Versao, IND_ESCRI, Gravar_TermoCompromisso_E100, CRT, CST_ICMS, Industria_TTD_481, Industria_TTD_Aliq, False, tDescricao)

            TabelasSped = New TORROREXFuncoes.Tabelas
            TabelasSped.CriaTabelaObrigacoes(cmbE116Obrigacao)
            TabelasSped.CriaTabelaOrigemProcessos(cmbE116iOrigem)
            TabelasSped.CriaTabelaOrigemProcessos(cmbE112iOrigem)
            TabelasSped.CriaTabelaModeloDocumentos(cmbE113Modelo)

            DadosSped = New TORROREXFuncoes.DadosSPED(Me.MySettingsConnectionStringMYGASGER, Me.MySettingsConnectionStringCENTRALIZADOR, Me.ConnectionStringSPED, CaixaEntrada)

            ' The adjustment code combo is filled for the UF and register E111 and then pruned by
            ' FiltroC3/FiltroC4. Refresh later builds its SQL filter from whatever items are left,
            ' so this order decides which records the grid can show.
            DadosSped.CriaTabela8Digitos(cmbE111CodigoAjuste, UF, "E111")

            DadosSped.CriarTabelaFEEF(cmbE115COD_INF_ADIC, UF)

            Funcoes.RemoveCodigosNaoAplicaveis(cmbE111CodigoAjuste, FiltroC3, FiltroC4)

            ' All edit groups stay disabled until New is pressed.
            Me.gpE111.Enabled = False
            Me.gpE112.Enabled = False
            Me.gpE113.Enabled = False
            Me.gpE115.Enabled = False
            Me.gpE116.Enabled = False

            Me.tcE111_Papis.TabPages.Item(0).Enabled = True
            Me.tcE111_Papis.TabPages.Item(1).Enabled = True
            Me.tcE111_Papis.TabPages.Item(2).Enabled = True

            ' Child tabs stay disabled until Refresh finds at least one E111 row.
            Me.tcE111_Filho.TabPages.Item(0).Enabled = False
            Me.tcE111_Filho.TabPages.Item(1).Enabled = False

            Observacoes = New TORROREXFuncoes.TORROREXObservacoes(Me.MySettingsConnectionStringMYGASGER, Me.MySettingsConnectionStringCENTRALIZADOR, Me.MySettingsConnectionStringCENTRALIZADOR, CaixaEntrada)
            ' Fills the observations combo that Save copies into E111.Observacoes.
            Observacoes.PopulaCombo(cToolStripComboBox, cmbObservacoes, False)

        End If

    End Sub

    Private Sub btnE111Sair_Click(sender As System.Object, e As System.EventArgs) Handles btnE111Sair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Puts the form into insert mode. It is refused on the historical server, because that
    ''' database is read-only here.
    ''' </summary>
    Private Sub btnE111Novo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnE111Novo.Click

        If Me.MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
        Else
            ' "I" tells Save to call IncluirRegistroE111 instead of AlterarRegistroE111.
            Me.Acao = "I"

            Me.gpE111.Enabled = True

            LimpaTela("E111")
            LimpaTela("E112")
            LimpaTela("E113")
            LimpaTela("E115")
            LimpaTela("E116")

            ' Grid columns are cleared only when a grid has rows, so an empty grid keeps its
            ' columns.
            If Me.dtgE112.RowCount > 0 Then Me.dtgE112.Columns.Clear()
            If Me.dtgE113.RowCount > 0 Then Me.dtgE113.Columns.Clear()
            If Me.dtgE115.RowCount > 0 Then Me.dtgE115.Columns.Clear()
            If Me.dtgE116.RowCount > 0 Then Me.dtgE116.Columns.Clear()

            ' The other parent tabs are disabled so the user stays on the E111 entry until it is
            ' saved.
            Me.tcE111_Papis.TabPages.Item(1).Enabled = False
            Me.tcE111_Papis.TabPages.Item(2).Enabled = False

            Me.tcE111_Filho.TabPages.Item(0).Enabled = False
            Me.tcE111_Filho.TabPages.Item(1).Enabled = False

            Me.cmbE111CodigoAjuste.Focus()

            Me.TrataCamposChave("E111", False)

            ' New manual entries carry OrigemTela "000". Save passes this to the insert, and
            ' Delete checks it against 17/20 and fOrigemTela.
            Me.txtOrigemTela.Text = "000"

        End If
    End Sub

    ''' <summary>
    ''' Saves the E111 on screen. It stops on the historical server, when no competence is open,
    ''' when Consistencias fails, or when the user answers No.
    ''' </summary>
    Private Sub btnE111Salvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnE111Salvar.Click

        Dim resposta As Integer
        Dim E111 As TORROREXFuncoes.E111
        Dim E112 As TORROREXFuncoes.E111

        If Me.MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
        Else

            If Me.OperacaoProibida Then
                MsgBox("Nenhuma Competência Está Aberta. Nenhum Valor Poderá Ser Calculado", MsgBoxStyle.Exclamation, "MENSAGEM")
            Else

                If Not Consistencias("E111") Then
                    Exit Sub
                End If

                ' 4 + 32 is Yes/No buttons with the question icon.
                resposta = MsgBox("Deseja Salvar o Registro?", 4 + 32, "MENSAGEM")

                If resposta = vbNo Then
                    Exit Sub
                End If

                E111 = New TORROREXFuncoes.E111(Me.MySettingsConnectionStringMYGASGER, Me.MySettingsConnectionStringCENTRALIZADOR, Me.ConnectionStringSPED, CaixaEntrada)
                E111.REG = "E111"
                E111.MES = Format(Me.dtpCompetencia.Value.Month, "00")
                E111.ANO = Me.dtpCompetencia.Value.Year
                ' The code is the first 8 characters of the combo text; an item reading "SP000220
                ' - description" is stored as "SP000220".
                E111.COD_AJ_APUR = Mid(cmbE111CodigoAjuste.Text, 1, 8)
                E111.DESCR_COMPL_AJ = Me.txtE111DescricaoComplementar.Text
                E111.VL_AJ_APUR = Me.txtE111VlrAjuste.Text

                E111.Observacoes = Me.cmbObservacoes.Text
                E111.FundamentacaoLegalParaGIA = ""

                ' The GIA legal basis is saved only for codes whose 7th and 8th characters are
                ' "99". For every other code it stays empty even when the textbox holds text.
                If Mid(Me.cmbE111CodigoAjuste.Text, 7, 2) = "99" Then
                    E111.FundamentacaoLegalParaGIA = Me.txtFundamentacaoLegalParaGIA.Text.Trim
                End If

                E111.OrigemTela = Me.txtOrigemTela.Text
                E111.VistoEletronico = Me.txtVistoEletronico.Text

                ' This is only a warning; the save goes ahead either way.
                If E111.ExisteE111ComE113GeradosAutomaticamente Then
                    MsgBox("ATENÇÃO: Este código que você está lançando possui E113 que foram gerados automaticamente." & vbCrLf & vbCrLf & "Você precisa lançar um Registro E113 para este lançamento no E111", MsgBoxStyle.Exclamation, "MENSAGEM")
                End If

                ' When Acao is neither "I" nor "A", nothing is written, but the grid is still
                ' refreshed and the group disabled.
                If Me.Acao = "I" Then
                    If Not E111.IncluirRegistroE111(Me.txtOrigemTela.Text, Me.UF) Then
                        MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
                    Else

                        'Para os COD_AJ_APUR "SP000220/SP000221/SP000223/SP020740/SP020741/SP020744/SP020745/SP020749", gerar registro pai/filhos E112/E113
                        If Mid(Me.cmbE111CodigoAjuste.Text, 1, 8) = "SP000220" Or
                           Mid(Me.cmbE111CodigoAjuste.Text, 1, 8) = "SP000221" Or
                           Mid(Me.cmbE111CodigoAjuste.Text, 1, 8) = "SP000223" Or
                           Mid(Me.cmbE111CodigoAjuste.Text, 1, 8) = "SP020740" Or
                           Mid(Me.cmbE111CodigoAjuste.Text, 1, 8) = "SP020741" Or
                           Mid(Me.cmbE111CodigoAjuste.Text, 1, 8) = "SP020744" Or
                           Mid(Me.cmbE111CodigoAjuste.Text, 1, 8) = "SP020745" Or
                           Mid(Me.cmbE111CodigoAjuste.Text, 1, 8) = "SP020749" Then

                            ' For the listed codes, a successful E111 insert is followed by an
                            ' E112 built on a second E111 object, with REG "112" and NUM_PROC
                            ' taken from the electronic visa field. If the E112 insert fails, only
                            ' a message is shown and the E111 already inserted stays.
                            E112 = New TORROREXFuncoes.E111(Me.MySettingsConnectionStringMYGASGER, Me.MySettingsConnectionStringCENTRALIZADOR, Me.ConnectionStringSPED, CaixaEntrada)

                            E112.REG = "112"
                            E112.MES = Format(Me.dtpCompetencia.Value.Month, "00")
                            E112.ANO = Me.dtpCompetencia.Value.Year
                            E112.COD_AJ_APUR = Mid(Me.cmbE111CodigoAjuste.Text, 1, 8)
                            E112.NUM_PROC = Me.txtVistoEletronico.Text
                            E112.OrigemTela = Me.txtOrigemTela.Text.Trim

                            If Not E112.IncluirRegistroE112(E112.OrigemTela) Then
                                MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
                            End If

                        End If

                    End If
                ElseIf Me.Acao = "A" Then
                    If Not E111.AlterarRegistroE111(Me.txtOrigemTela.Text, Me.UF) Then
                        MsgBox("Alteração Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
                    End If
                End If

                ' Reloads the grid from the database and locks the entry group again until the
                ' next New.
                btnE111Refresh_Click(sender, e)

                Me.gpE111.Enabled = False

                TrataCamposChave("E111", False)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the E111 on screen together with its related records, after the same historical and
    ''' open-competence checks as Save.
    ''' </summary>
    Private Sub btnE111Excluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnE111Excluir.Click

        Dim resposta As Integer
        Dim E111 As TORROREXFuncoes.E111
        Dim DadosSPED As TORROREXFuncoes.DadosSPED

        If Me.MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
        Else

            If Me.OperacaoProibida Then
                MsgBox("Nenhuma Competência Está Aberta. Nenhum Valor Poderá Ser Calculado", MsgBoxStyle.Exclamation, "MENSAGEM")
            Else
                resposta = MsgBox("Deseja Excluir o Registro? Os registros relacionados serão excluídos...", 4 + 32, "MENSAGEM")

                If resposta = vbNo Then
                    Exit Sub
                End If

                ' Records with OrigemTela 17 or 20 can never be deleted from this form.
                If Me.txtOrigemTela.Text.Trim = "17" Or
                   Me.txtOrigemTela.Text.Trim = "20" Then

                    MsgBox("Não é possível excluir registros de OrigemTela 17 ou 20.")

                Else

                    ' For origins that fOrigemTela flags, a second confirmation warns that the
                    ' apportionment changes and only re-importing documents restores it.
                    If fOrigemTela(Me.txtOrigemTela.Text) Then

                        If MsgBox("Atenção!" & vbCrLf & "Esse procedimento afetará a apuração, e poderá ser corrigido apenas mediante reimportação de documentos. Deseja prosseguir?", vbQuestion + vbYesNo, "MENSAGEM") = vbNo Then
                            Exit Sub
                        End If
                    End If

                    E111 = New TORROREXFuncoes.E111(Me.MySettingsConnectionStringMYGASGER, Me.MySettingsConnectionStringCENTRALIZADOR, Me.ConnectionStringSPED, CaixaEntrada)
                    E111.MES = Format(Me.dtpCompetencia.Value.Month, "00")
                    E111.ANO = Me.dtpCompetencia.Value.Year
                    E111.COD_AJ_APUR = Mid(Me.cmbE111CodigoAjuste.Text, 1, 8)
                    E111.OrigemTela = Me.txtOrigemTela.Text.Trim

                    ' The operation log is written only after a successful delete, with operation
                    ' "E", recording the origin and the adjustment code.
                    If Not E111.ExcluirRegistroE111(OrigemTela) Then
                        MsgBox("Exclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
                    Else
                        DadosSPED = New TORROREXFuncoes.DadosSPED(Me.MySettingsConnectionStringMYGASGER, Me.MySettingsConnectionStringCENTRALIZADOR, Me.ConnectionStringSPED, CaixaEntrada)
                        DadosSPED.LEVAR_GravaLogOperacoes(Now, Me.MySettingsUsuarioLogin, "E111/E113", "E", "E111 - OrigemTela=" & E111.OrigemTela & " Cod. Ajuste= " & E111.COD_AJ_APUR)
                    End If

                    ' All three grids are reloaded even when the delete failed, because related
                    ' E112/E113 rows may have been removed with it.
                    btnE111Refresh_Click(sender, e)
                    btnE112Refresh_Click(sender, e)
                    btnE113Refresh_Click(sender, e)

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Reloads dtgE111 for the competence month, restricted to the codes currently in the
    ''' adjustment combo.
    ''' </summary>
    Private Sub btnE111Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnE111Refresh.Click

        Dim E111 As TORROREXFuncoes.E111
        Dim Filtro As String
        Dim qte As Integer

        LimpaTela("E111")

        E111 = New TORROREXFuncoes.E111(Me.MySettingsConnectionStringMYGASGER, Me.MySettingsConnectionStringCENTRALIZADOR, Me.ConnectionStringSPED, CaixaEntrada)
        ' Builds an SQL IN list from the first 8 characters of each combo item, doubling any
        ' quote. With two items "SP000220 - x" and "SP000221 - y", Filtro becomes
        ' ('SP000220','SP000221'). With an empty combo the loop never runs and Filtro stays "(".
        Filtro = "("
        For qte = 0 To Me.cmbE111CodigoAjuste.Items.Count - 1
            Filtro = Filtro & "'" & Replace(Mid(Me.cmbE111CodigoAjuste.Items.Item(qte).ToString, 1, 8), "'", "''") & "'"
            If qte = Me.cmbE111CodigoAjuste.Items.Count - 1 Then
                Filtro = Filtro & ")"
            Else
                Filtro = Filtro & ","
            End If
        Next

        E111.ANO = Me.dtpCompetencia.Value.Year
        E111.MES = Format(Me.dtpCompetencia.Value.Month, "00")

        ' Rebuilds the general E111 data before showing it, except on the historical server. ANO
        ' and MES must already be set on E111 at this point.
        If Not (My.Settings.EstaServidorHistorico = "S") Then
            'Chamada de Procedimento para Reconstituir E111Geral Antes de Exibir ...
            E111.ReconstituiRegistroE111Geral()
        End If

        E111.PopulaGridE111(Me.dtgE111, Format(Me.dtpCompetencia.Value.Month, "00"), Me.dtpCompetencia.Value.Year, Filtro)

        ' Child tabs are enabled only when rows came back; with no rows they keep whatever state
        ' they had before.
        If Me.dtgE111.RowCount > 0 Then

            Me.FormataDataGridView(Me.dtgE111)

            Me.tcE111_Papis.TabPages.Item(1).Enabled = True
            Me.tcE111_Papis.TabPages.Item(2).Enabled = True

            Me.tcE111_Filho.TabPages.Item(0).Enabled = True
            Me.tcE111_Filho.TabPages.Item(1).Enabled = True

        End If

    End Sub

End Class
