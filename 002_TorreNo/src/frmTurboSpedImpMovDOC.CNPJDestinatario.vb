' Clears one kind of validation intervention on the document-import form and then revalidates the
' affected records through stored procedures. The C100 button and the SAT routine follow the same
' order: reset matching rows to Status "N" with an UPDATE, read the rows to process, then run a
' validation procedure once per row. Both share the form's connection DB, the command cmd, the SQL
' string and the filters CaixaEntrada, Ano and Mes. The C100 path also uses IND_OPER and
' TipoDocumento. The last handler exports the result of SelectExclusaoICMS_BasePisCofins to a file
' the user picks.
Imports System.Data.OleDb
Imports TORROREXFuncoes

Partial Public Class frmTurboSpedImpMovDOC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works only on C100 documents whose error collection holds the '&lt;Erro:A:013&gt;' marker,
    ''' then refreshes the status views so the change becomes visible.
    ''' </summary>
    Private Sub btnIgnorarIntervencaoCNPJDestinatario_Click(sender As Object, e As EventArgs) Handles btnIgnorarIntervencaoCNPJDestinatario.Click

        ' This check runs before the cursor, the connection or any data is touched, so a closed
        ' period leaves everything as it was.
        If OperacaoProibida Then
            MsgBox("Operação Não Permitida! Competência Selecionada JÁ se Encontra Fechada/Encerrada", MsgBoxStyle.Exclamation, "MENSAGEM")
            Return
        End If

        ' The profile restriction applies only when the clicked control's caption is exactly this
        ' text and PerfilUsuario is "6". Any other caption skips the check.
        If sender.text = "Ignorar Intervenção CNPJ do destinatário (Participante) não podem ser igual ao CNPJ da caixa de entrada." And PerfilUsuario = "6" Then
            MsgBox("Usuario não tem permissão a essa Funcionalidade!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Return
        End If


        ' The Finally block puts the default cursor back whether processing succeeds or fails.
        cursor = Cursors.WaitCursor

        Dim DS As New DataSet
        Dim DA As New OleDbDataAdapter

        Try

            ' The connection is opened only if it is closed. Finally closes it anyway, so it is
            ' closed on exit even if it was open on entry.
            If DB.State = ConnectionState.Closed Then DB.Open()

            cmd.CommandTimeout = 1200

            lblStatus.Text = "Inicializando os Registros ..."
            lblStatus.Visible = True
            Application.DoEvents()

            ' Matches each document to its error row on the full key (inbox, year, month,
            ' IND_OPER, IND_EMIT, COD_PART, COD_MOD, SER, NUM_DOC). Only rows with that marker are
            ' set to "N".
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
            SQL += " and    Buffer_C100_Erros.ColecaoErros like '%<Erro:A:013>%'"
            SQL += " )"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' Reads every distinct document now in Status "N" for these filters. This includes
            ' documents that were already "N" before the UPDATE, not only the ones just reset.
            SQL = " select distinct IND_EMIT, COD_PART, SER, NUM_DOC "
            SQL += " from Buffer_C100"
            SQL += " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL += " and Ano = " & Val(Ano)
            SQL += " and Mes = " & Val(Mes)
            SQL += " and Status = " & Funcoes.aspas("N")
            SQL += " and IND_OPER = " & Funcoes.aspas(IND_OPER)
            SQL += " and COD_MOD = " & Funcoes.aspas(TipoDocumento)

            cmd.CommandText = SQL
            ' A timeout of 0 removes the limit for the fill. The per-document execution below sets
            ' its own 600-second limit on the same command.
            cmd.CommandTimeout = 0

            DA.SelectCommand = cmd
            DA.Fill(DS, "Tabela")

            ' Maximum is the row count minus one, so X reaches it on the last row. With 4 rows,
            ' Maximum is 3 and X runs 0 to 3. With no rows the bar stays hidden and the loop does
            ' nothing.
            If DS.Tables("Tabela").Rows.Count > 0 Then
                ProgressBar1.Visible = True
                ProgressBar1.Maximum = DS.Tables("Tabela").Rows.Count - 1
            End If
            Application.DoEvents()

            Dim X As Integer
            For X = 0 To DS.Tables("Tabela").Rows.Count - 1

                ProgressBar1.Value = X
                lblStatus.Text = "Validando o Registro: NF: " & DS.Tables("Tabela").Rows(X)("NUM_DOC") & "/" & DS.Tables("Tabela").Rows(X)("SER")
                Application.DoEvents()

                ' NUM_DOC goes through Val, so leading zeros are dropped: "000123" is sent as 123.
                ' The other key parts are sent quoted.
                SQL = "Exec PrTurboSPEDValidarDOC "
                SQL += "@CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & ","
                SQL += "@Ano = " & Val(Ano) & ","
                SQL += "@Mes = " & Val(Mes) & ","
                SQL += "@IND_OPER = " & Funcoes.aspas(IND_OPER) & ","
                SQL += "@COD_MOD = " & Funcoes.aspas(TipoDocumento) & ","
                SQL += "@IND_EMIT = " & Funcoes.aspas(DS.Tables("Tabela").Rows(X)("IND_EMIT")) & ","
                SQL += "@COD_PART = " & Funcoes.aspas(DS.Tables("Tabela").Rows(X)("COD_PART")) & ","
                SQL += "@SER = " & Funcoes.aspas(DS.Tables("Tabela").Rows(X)("SER")) & ","
                SQL += "@NUM_DOC = " & Val(DS.Tables("Tabela").Rows(X)("NUM_DOC")) & ","
                SQL += "@Origem  = " & "'N'"

                cmd.CommandTimeout = 600
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

            Next

            Me.Cursor = Cursors.Default
            MsgBox("Fim do Processamento", MsgBoxStyle.Information, "MENSAGEM")

            ' The status-type view is always refreshed. The grid is reloaded only when the status
            ' filter currently shows "Intervenção".
            Call btnStatusTipoDocumento_Click(sender, e)

            If cmbStatus.Text = "Intervenção" Then
                '---------------------------------------------------------------------------
                'chamada ao botão Atualizar para dar Refresh no grid
                '---------------------------------------------------------------------------
                Call btnRefresh_Click(sender, e)
            End If

        Catch myerror As OleDbException

            ' Exit Sub still runs the Finally block, which hides the progress controls and closes
            ' the connection.
            MsgBox("Mensagem do Banco de Dados: " & myerror.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub

        Catch myerror As Exception

            MsgBox("Mensagem: " & myerror.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub

        Finally

            Me.Cursor = Cursors.Default
            ProgressBar1.Visible = False

            lblStatus.Text = ""
            lblStatus.Visible = False

            If DB.State = ConnectionState.Open Then DB.Close()

        End Try

    End Sub

    ''' <summary>
    ''' SAT counterpart of the C100 flow. There is no Try here, so a database error propagates to
    ''' the caller, and the connection opened here is not closed by this routine.
    ''' </summary>
    Private Sub ReprocessarSAT_IgnorarIntervencao(sender As Object)
        Dim DS As New DataSet
        Dim DA As OleDbDataAdapter
        Dim DI As String
        Dim DF As String

        Dim DA2 As New OleDbDataAdapter

        If DB.State = ConnectionState.Closed Then DB.Open()

        cmd.CommandTimeout = 1200

        lblStatus.Text = "Inicializando os Registros ..."
        lblStatus.Visible = True
        Application.DoEvents()

        ' Resets only coupons in Status 'I' or 'N' that have an error row on the same inbox, year,
        ' month, CHV_CFE and NUM_CFE containing the conversion-factor text.
        SQL = "update Buffer_C800 with (rowlock) set "
        SQL += " Status = " & Funcoes.aspas("N")
        SQL += " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
        SQL += " and Ano = " & Val(Ano)
        SQL += " and Mes = " & Val(Mes)
        SQL += " and Status in ('I','N')"
        SQL += " and exists ( select 1 from Buffer_C800_Erros e (nolock)"
        SQL += " where e.Ano = Buffer_C800.Ano"
        SQL += " and e.Mes = Buffer_C800.Mes"
        SQL += " and e.CaixaEntrada = Buffer_C800.CaixaEntrada"
        SQL += " and e.CHV_CFE	= Buffer_C800.CHV_CFE"
        SQL += " and e.NUM_CFE	= Buffer_C800.NUM_CFE"
        SQL += " and e.ColecaoErros like '%Fator de Conversão do cadastro divergente do Fator calculado (QTrib / Qcom XML)%')"
        cmd.CommandText = SQL
        cmd.ExecuteNonQuery()

        DI = ""
        DF = ""

        ' The query below applies CDate to DI and DF, so they must hold parseable dates once this
        ' call returns.
        DefineRangeDatas(DI, DF)

        Dim DT As New DataTable
        DA = New OleDbDataAdapter

        lblStatus.Visible = True
        ProgressBar1.Visible = True
        lblStatus.Text = "Inventariando SATs do Período..."
        Application.DoEvents()

        DT.Clear()

        ' Selects every coupon not in Status 'C' inside the date window, not only the ones reset
        ' above. The bounds are written as four-digit year/month/day text.
        SQL = " select distinct CHV_CFE, NUM_CFE, NR_SAT from Buffer_c800 (nolock) "
        SQL += " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
        SQL += " and Ano = " & Val(Ano)
        SQL += " and Mes = " & Val(Mes)
        SQL += " and Status <> 'C'"
        SQL += " and DT_DOC >= " & Funcoes.aspas(Format(CDate(DI), "yyyy/MM/dd"))
        SQL += " and DT_DOC <= " & Funcoes.aspas(Format(CDate(DF), "yyyy/MM/dd"))


        cmd.CommandTimeout = 0
        cmd.CommandText = SQL
        DA.SelectCommand = cmd
        DA.Fill(DT)

        If DT.Rows.Count > 0 Then
            ProgressBar1.Maximum = DT.Rows.Count - 1
            ProgressBar1.Value = 0
            For X = 0 To DT.Rows.Count - 1
                ProgressBar1.Value = X
                Application.DoEvents()
                lblStatus.Text = "Revalidando Cupom ... " & DT.Rows(X)("NUM_CFE") & "        - SAT: " & DT.Rows(X)("NR_SAT")
                Application.DoEvents()
                ' Each coupon is revalidated by CHV_CFE together with the form's PRD value.
                ' NUM_CFE and NR_SAT are used only for the status text.
                SQL = "Exec PrTurboSPEDValidarSAT "
                SQL += "@CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & ","
                SQL += "@Ano = " & Val(Ano) & ","
                SQL += "@Mes = " & Val(Mes) & ","
                SQL += "@CHV_CFE = " & Funcoes.aspas(DT.Rows(X)("CHV_CFE")) & ","
                SQL += "@PRD = " & Funcoes.aspas(PRD) & ","
                SQL += "@Origem  = " & "'N'"
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()
            Next
        End If
        Me.Cursor = Cursors.Default
        MsgBox("Fim do Processamento", MsgBoxStyle.Information, "MENSAGEM")
    End Sub



    ''' <summary>
    ''' A throwaway TextBox only carries the chosen path into the export call. The query is built
    ''' from the form's current IND_OPER and TipoDocumento.
    ''' </summary>
    Private Sub ToolStripMenuItem49_Click(sender As Object, e As EventArgs) Handles btnExclusaoICMS_BasePisCofins.Click

        Dim tb359 As New TextBox

        sfd.FileName = ""
        sfd.DefaultExt = ""
        sfd.Filter = "Planilha Excel|*.XLS*|CSV|*.CSV|(texto)|*.TXT"
        If sfd.ShowDialog = Windows.Forms.DialogResult.OK Then
            tb359.Text = sfd.FileName
        Else
            tb359.Text = ""
        End If
        Funcoes.ExportSQL2XLS(Nothing, Me.ConnectionStringSPED, tb359.Text, SelectExclusaoICMS_BasePisCofins(Me.IND_OPER, Me.TipoDocumento), False)
        MsgBox("Planilha Gerada Com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")
    End Sub

End Class
