' Two button handlers on the order-import form: one opens a participant registration dialog, and
' one marks flagged documents in Buffer_C100 for revalidation. The revalidation handler works in
' three steps. It sets Status "N" on document headers whose rows in Buffer_C100_Erros match a
' chosen error text. It then reads back every header with Status "N". It then runs
' PrTurboSPEDValidarDOC once per document. Both handlers share the form's DB connection, cmd
' command and SQL string, and the revalidation refreshes the screen through
' btnStatusTipoDocumento_Click and btnRefresh_Click.
Imports System.Data.OleDb
Partial Public Class frmTurboSpedImpMovDOC

    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Copies connection strings, login and inbox values into the participant form before showing
    ''' it, so the dialog works against the same databases and inbox as this form.
    ''' </summary>
    Private Sub btnParticipante_Click(sender As Object, e As EventArgs) Handles btnParticipante.Click

        Dim frm As New TORROREXFuncoes.frmTORROREXParticipante


        frm.MySettingsConnectionStringMYGASGER = Diversos.ConnectionStringDB2
        frm.MySettingsConnectionStringCENTRALIZADOR = Diversos.ConnectionStringDB
        frm.MySettingsIDCentralizador = Diversos.IDCentralizador
        frm.MySettingsUsuarioLogin = Diversos.UsuarioLogin
        frm.EstaServidorHistorico = My.Settings.EstaServidorHistorico
        frm.MySettingsPathNFeXML = My.Settings.PathNFeXML

        frm.GCD = GCD

        frm.Text = "Cadastro de Participantes -     (" + NomeCaixaEntrada + ")"

        frm.CaixaEntrada = CaixaEntrada

        ' The SPED connection string is passed only when TSPED is "S"; any other value leaves it
        ' empty.
        If TSPED = "S" Then
            frm.ConnectionStringSPED = Diversos.ConnectionStringDB
        Else
            frm.ConnectionStringSPED = ""
        End If

        frm.TSPED = TSPED

        ' DoEvents lets the wait cursor repaint before the modal dialog takes over.
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        frm.ShowDialog()


    End Sub

    ''' <summary>
    ''' Handles three buttons, and the error filter is chosen from the sender's Name and, for the
    ''' C113 button, its exact Text. Renaming a button or changing its caption silently changes
    ''' which documents get marked.
    ''' </summary>
    Private Sub btnAssumirDifTotSomaItens_Click(sender As Object, e As EventArgs) Handles btnAssumirDifTotSomaItens.Click, btnIgnorarIntervencaoCSTICMS20_70.Click, btnIgnorarIntervencaoC113.Click

        If OperacaoProibida Then
            MsgBox("Operação Não Permitida! Competência Selecionada JÁ se Encontra Fechada/Encerrada", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim ds As New DataSet
        Dim da As New OleDbDataAdapter



        ' Document type "59" goes to a separate reprocess routine and returns before the Try. The
        ' DB is neither opened nor closed here, and the cursor is reset before the refresh calls.
        If TipoDocumento = "59" Then
            Me.ReprocessarSAT_IgnorarIntervencao(sender)
            Me.Cursor = Cursors.Default
            Call btnStatusTipoDocumento_Click(sender, e) 'After refresh at columns pendentes and Erros 

            If cmbStatus.Text = "Intervenção" Then
                Call btnRefresh_Click(sender, e)
            End If

            Exit Sub

        End If


        Try

            ' The connection is opened only if closed. The Finally block closes it on every exit
            ' from the Try.
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            cmd.CommandTimeout = 1200

            lblStatus.Text = "Inicializando os Registros ..."
            lblStatus.Visible = True
            Application.DoEvents()

            ' The EXISTS subquery ties each header to its error rows on all nine key columns. Only
            ' headers with at least one matching error row are reset to "N".
            SQL = "update Buffer_C100 with (rowlock) set "
            SQL += "Status = " & Funcoes.aspas("N")
            SQL += " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL += " and Ano = " & Val(Ano)
            SQL += " and Mes = " & Val(Mes)
            SQL += " and IND_OPER = " & Funcoes.aspas(IND_OPER)
            SQL += " and COD_MOD = " & Funcoes.aspas(TipoDocumento)
            SQL += " and exists (select 1 from Buffer_C100_Erros with (NOLOCK)"
            SQL += " where	Buffer_C100.CaixaEntrada = Buffer_C100_Erros.CaixaEntrada"
            SQL += " and    Buffer_C100.Ano			= Buffer_C100_Erros.Ano"
            SQL += " and    Buffer_C100.Mes			= Buffer_C100_Erros.Mes"
            SQL += " and    Buffer_C100.IND_OPER    = Buffer_C100_Erros.IND_OPER"
            SQL += " and    Buffer_C100.IND_EMIT    = Buffer_C100_Erros.IND_EMIT"
            SQL += " and    Buffer_C100.COD_PART    = Buffer_C100_Erros.COD_PART"
            SQL += " and    Buffer_C100.COD_MOD		= Buffer_C100_Erros.COD_MOD"
            SQL += " and    Buffer_C100.SER			= Buffer_C100_Erros.SER"
            SQL += " and    Buffer_C100.NUM_DOC		= Buffer_C100_Erros.NUM_DOC"

            If sender.Name = "btnAssumirDifTotSomaItens" Then
                SQL += " and    Buffer_C100_Erros.ColecaoErros like '%O campo Ind_tot deste item está%'"

            ElseIf sender.Name = "btnIgnorarIntervencaoCSTICMS20_70" And cmbFiltroErros.Text.Contains("diferente de 20 e 70") Then

                SQL += " and    Buffer_C100_Erros.ColecaoErros like '%diferente de 20 e 70 Possui Valor de Reducao na Base de Calculo ICMS%'"

            ElseIf sender.Name = "btnIgnorarIntervencaoCSTICMS20_70" And cmbFiltroErros.Text.Contains("igual a 20 ou 70") Then

                SQL += " and    Buffer_C100_Erros.ColecaoErros like '%igual a 20 ou 70 Sem Reducao na Base de Calculo ICMS%'"
            ElseIf sender.Name = "btnIgnorarIntervencaoC113" Then

                ' The caption comparisons are exact. The second caption includes its trailing
                ' space, and any other caption falls through to the generic C113 filter.
                If sender.text = "Ignorar Intervenção de Divergência entre o Fator de Conversão e Fator Calculado" Then

                    SQL += " and    Buffer_C100_Erros.ColecaoErros like '%Fator de Conversão do cadastro divergente do Fator calculado (QTrib / Qcom XML)%'"

                ElseIf sender.text = "Ignorar Intervenção CNPJ do destinatário (Participante) não podem ser igual ao CNPJ da caixa de entrada. " Then

                    SQL += " and    Buffer_C100_Erros.ColecaoErros like '%CNPJ  do destinatário (Participante) não podem ser igual ao CNPJ da caixa de entrada.%'"

                Else

                    ' In a SQL Server LIKE, "[[]" matches a literal "[", so this finds the text
                    ' "[C113]" anywhere in ColecaoErros.
                    SQL += " and    Buffer_C100_Erros.ColecaoErros like '%[[]C113]%'"

                End If


            End If


            SQL += " )"


            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' This selects every Status "N" header for the period, operation and model, so headers
            ' already at "N" before the update are revalidated too.
            SQL = " select distinct IND_EMIT, COD_PART, SER, NUM_DOC "
            SQL += " from Buffer_C100"
            SQL += " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL += " and Ano = " & Val(Ano)
            SQL += " and Mes = " & Val(Mes)
            SQL += " and Status = " & Funcoes.aspas("N")
            SQL += " and IND_OPER = " & Funcoes.aspas(IND_OPER)
            SQL += " and COD_MOD = " & Funcoes.aspas(TipoDocumento)


            cmd.CommandText = SQL
            ' A timeout of 0 lets the fill wait without limit.
            cmd.CommandTimeout = 0



            da.SelectCommand = cmd

            da.Fill(ds, "Tabela")

            If ds.Tables("Tabela").Rows.Count > 0 Then
                ProgressBar1.Visible = True
                ' The maximum is count minus 1 because the loop index starts at 0. For example, 5
                ' rows give a maximum of 4 and values 0 to 4. With no rows, the bar stays hidden
                ' and the loop is skipped.
                ProgressBar1.Maximum = ds.Tables("Tabela").Rows.Count - 1
            End If

            Application.DoEvents()

            Dim c As Integer

            For c = 0 To ds.Tables("Tabela").Rows.Count - 1

                ProgressBar1.Value = c


                lblStatus.Text = "Validando o Registro: NF: " & ds.Tables("Tabela").Rows(c)("NUM_DOC") & "/" & ds.Tables("Tabela").Rows(c)("SER")
                Application.DoEvents()

                ' Validates one document per call, keyed by the same columns used in the EXISTS
                ' match, with @Origem fixed to 'N'.
                SQL = "Exec PrTurboSPEDValidarDOC "
                SQL += "@CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & ","
                SQL += "@Ano = " & Val(Ano) & ","
                SQL += "@Mes = " & Val(Mes) & ","
                SQL += "@IND_OPER = " & Funcoes.aspas(IND_OPER) & ","
                SQL += "@COD_MOD = " & Funcoes.aspas(TipoDocumento) & ","
                SQL += "@IND_EMIT = " & Funcoes.aspas(ds.Tables("Tabela").Rows(c)("IND_EMIT")) & ","
                SQL += "@COD_PART = " & Funcoes.aspas(ds.Tables("Tabela").Rows(c)("COD_PART")) & ","
                SQL += "@SER = " & Funcoes.aspas(ds.Tables("Tabela").Rows(c)("SER")) & ","
                SQL += "@NUM_DOC = " & Val(ds.Tables("Tabela").Rows(c)("NUM_DOC")) & ","
                SQL += "@Origem  = 'N'"

                ' The timeout is set again on each pass because the fill above left it at 0.
                cmd.CommandTimeout = 600
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

            Next


            Me.Cursor = Cursors.Default


            MsgBox("Fim do Processamento", MsgBoxStyle.Information, "MENSAGEM")

            ' Refreshes the pending and error counts. The grid reloads only while the status
            ' filter shows "Intervenção".
            Call btnStatusTipoDocumento_Click(sender, e) 'After refresh at columns pendentes and Erros 

            If cmbStatus.Text = "Intervenção" Then
                Call btnRefresh_Click(sender, e)
            End If


        Catch ex As OleDbException
            ' Exit Sub still runs the Finally block, so the cursor, progress bar, label and
            ' connection are reset on errors as well.
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub

        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally

            Me.Cursor = Cursors.Default

            ProgressBar1.Visible = False
            lblStatus.Text = ""
            lblStatus.Visible = False

            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If

        End Try


    End Sub



End Class
