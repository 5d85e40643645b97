' Marks the single NF-e selected in the grid so that SPED will import it again. The handler first
' checks the server setting, the user's permission, the movement type, that exactly one row is
' selected, and that the user confirms. It then opens one OleDb connection to the main database
' and one to the SPED database. For each selected row it looks in Buffer_C100 on the SPED side,
' and stops if the note is already there. Otherwise it resets the import fields in RFDNota1 and
' writes a log entry through frmSPEDConsultaLOG. The Finally block closes both connections and
' hides the progress bar on every exit path.
Imports System.Data.OleDb

Imports HtmlAgilityPack

Partial Public Class frmNF
    Inherits System.Windows.Forms.Form


    Private Sub btnMarcarReimportarSPED_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMarcarReimportarSPED.Click
        If My.Settings.EstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' Only the exact value "S" allows the action; an empty or any other value is refused.
        If My.Settings.MarcarNFEImpSPED <> "S" Then
            MsgBox("Seu Usuário Não Tem Permissão de Executar Esta Funcionalidade", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If cmbTipoMovimento.Text = "<todos>" Then
            MsgBox("Selecione um Tipo de Movimento Específico (Entrada e/ou Saída)!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' Because exactly one row must be selected, the loop below runs a single time, even though
        ' it is written to walk all selected rows.
        If Me.DataGridView1.SelectedRows.Count <> 1 Then
            MsgBox("Selecione apenas uma Única Nota Fiscal Para Ser Marcada Para Re-Importação pelo SPED", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If


        'IMPORTANTE: Ao ser a Nota Marcada Para Re-importar a informação atual de Data/hora da Importação ja feita será eliminada uma vez a mesma deverá re-importada novamente.
        'A informação original permanecerá no LOG.

        Dim msg As String = "Deseja Marcar as Notas Fiscais Selecionadas para Serem Re-importadas para o SPED?"
        msg = msg & vbNewLine & vbNewLine & "IMPORTANTE: Ao ser a Nota Marcada Para Re-importar a informação atual de Data/hora da Importação ja feita será eliminada uma vez a mesma deverá re-importada novamente."
        msg = msg & vbNewLine & "A informação original permanecerá no LOG."


        ' Answering No exits before any connection is created or opened.
        If MsgBox(msg & vbNewLine & vbNewLine & "Confirma?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = vbNo Then
            Exit Sub
        End If

        Dim oConn As System.Data.OleDb.OleDbConnection = New System.Data.OleDb.OleDbConnection
        Dim oComm As System.Data.OleDb.OleDbCommand = New System.Data.OleDb.OleDbCommand()

        Dim msgSql As String = ""

        Dim oConnSPED As System.Data.OleDb.OleDbConnection = New System.Data.OleDb.OleDbConnection
        Dim oCommandSPED As System.Data.OleDb.OleDbCommand = New System.Data.OleDb.OleDbCommand()

        oConn.ConnectionString = My.Settings.ConnectionStringDB
        oComm.Connection = oConn

        oConnSPED.ConnectionString = ConnectionStringSPED
        oCommandSPED.Connection = oConnSPED

        Try

            ' Both connections are opened before the loop and stay open across all rows. They are
            ' closed only in Finally.
            If oConn.State = ConnectionState.Closed Then
                oConn.Open()
            End If

            If oConnSPED.State = ConnectionState.Closed Then
                oConnSPED.Open()
            End If

            'Prepara a Barra de Progresso
            lblStatusProgressBar.Maximum = DataGridView1.SelectedRows.Count
            lblStatusProgressBar.Visible = True
            For i = 0 To Me.DataGridView1.SelectedRows.Count - 1

                ' The value is i + 1, so with one row it moves to Maximum (1) on the first pass.
                ' DoEvents lets the bar repaint while the queries run.
                lblStatusProgressBar.Value = i + 1
                System.Windows.Forms.Application.DoEvents()

                'Verificar se a Nota Fiscal Já Está Sendo Importada no SPED (CASO SIM NÃO MARCA PARA REIMPORTAÇÃO!)
                msgSql = "select Ano, Mes from Buffer_C100 c with (nolock)"
                ' OleDb binds "?" placeholders by position. The parameters must be added in the
                ' same order the placeholders appear (CaixaEntrada, CHV_NFE, SER); the names given
                ' to AddWithValue are not used for matching.
                msgSql = msgSql & " where	c.CaixaEntrada = ?"
                msgSql = msgSql & " and	c.CHV_NFE = ?"
                msgSql = msgSql & " and	c.IND_OPER = '" & If(Mid(cmbTipoMovimento.Text, 1, 1) = "E", "0", "1") & "'"
                msgSql = msgSql & " and	c.COD_MOD = '55'"
                msgSql = msgSql & " and	c.SER = ?"
                ' NUM_DOC is written into the text through Val. For example, "00123" becomes 123,
                ' and non-numeric text becomes 0.
                msgSql = msgSql & " and	c.NUM_DOC = " & Val(Me.DataGridView1.SelectedRows(i).Cells("Numero").Value.ToString.Trim)
                oCommandSPED.CommandText = msgSql
                oCommandSPED.Parameters.Clear()
                ' When Identificacao is Nothing, an empty string is bound instead.
                oCommandSPED.Parameters.AddWithValue("CaixaEntrada", If(Me.Identificacao, ""))
                oCommandSPED.Parameters.AddWithValue("CHV_NFE", Me.DataGridView1.SelectedRows(i).Cells("ChaveAcessoNFE").Value.ToString.Trim)
                oCommandSPED.Parameters.AddWithValue("SER", Me.DataGridView1.SelectedRows(i).Cells("Serie").Value.ToString.Trim)
                oCommandSPED.CommandTimeout = 120
                Dim drSPED As OleDb.OleDbDataReader = oCommandSPED.ExecuteReader
                ' Any matching row means the note is already in the SPED buffer, so RFDNota1 is
                ' left unchanged. The month is padded, so Mes "3" shows as "03". Exit Sub still
                ' runs Finally.
                If drSPED.Read() Then
                    MsgBox("Nota Fiscal Ja Se encontra Importada No SPED na Competência " & Format(Val(drSPED("Mes").ToString.Trim), "00") & "/" & drSPED("Ano").ToString.Trim & ". Faça a re-importação Direta no SPED com a opção de Importar as Já Importadas!", MsgBoxStyle.Exclamation, "MENSAGEM")
                    Exit Sub
                End If

                ' The import date is cleared and UsuarioImpSPED gets the marker
                ' 'MARCADO_IMP_SPED'. DataEntradaSaidaApuracao keeps its value, or takes
                ' DataEmissao if it is null.
                msgSql = "update RFDNota1 set "
                msgSql = msgSql & "DataHoraImpSPED = null"
                msgSql = msgSql & ", UsuarioImpSPED = 'MARCADO_IMP_SPED'"
                msgSql = msgSql & ", DataEntradaSaidaApuracao = case when DataEntradaSaidaApuracao is not null then DataEntradaSaidaApuracao else DataEmissao end"
                ' The placeholder order is CaixaEntrada, CNPJCPFEmitente, Serie, ChaveAcessoNFE,
                ' matching the Add calls below. Numero is written into the text through Val.
                msgSql = msgSql & " where CaixaEntrada = ?"
                msgSql = msgSql & " and CNPJCPFEmitente = ?"
                msgSql = msgSql & " and Serie = ?"
                msgSql = msgSql & " and Numero = " & Val(Me.DataGridView1.SelectedRows(i).Cells("Numero").Value.ToString.Trim)
                msgSql = msgSql & " and ChaveAcessoNFE = ?"
                oComm.CommandText = msgSql
                oComm.Parameters.Clear()
                oComm.Parameters.AddWithValue("CaixaEntrada", If(Me.Identificacao, ""))
                oComm.Parameters.AddWithValue("CNPJCPFEmitente", Me.DataGridView1.SelectedRows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim)
                oComm.Parameters.AddWithValue("Serie", Me.DataGridView1.SelectedRows(i).Cells("Serie").Value.ToString.Trim)
                oComm.Parameters.AddWithValue("ChaveAcessoNFE", Me.DataGridView1.SelectedRows(i).Cells("ChaveAcessoNFE").Value.ToString.Trim)
                oComm.ExecuteNonQuery()

                ' The log form gets three connection strings, and each property is set before
                ' GravarLogBuffer_C100 is called.
                Dim frmSPEDConsultaLOG As New TORROREXFuncoes.frmSPEDConsultaLOG(My.Settings.ConnectionStringDB2, My.Settings.ConnectionStringDB, ConnectionStringSPED)
                frmSPEDConsultaLOG.CaixaEntrada = Me.Identificacao
                frmSPEDConsultaLOG.CNPJCPFEmitente = Me.DataGridView1.SelectedRows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim
                frmSPEDConsultaLOG.Serie = Me.DataGridView1.SelectedRows(i).Cells("Serie").Value.ToString.Trim
                frmSPEDConsultaLOG.Numero = Me.DataGridView1.SelectedRows(i).Cells("Numero").Value.ToString.Trim
                frmSPEDConsultaLOG.Usuario = My.Settings.UsuarioLogin

                If Mid(cmbTipoMovimento.Text, 1, 1) = "E" Then
                    frmSPEDConsultaLOG.IND_OPER = "0"
                Else
                    frmSPEDConsultaLOG.IND_OPER = "1"
                End If

                frmSPEDConsultaLOG.TipoDocumento = "55"
                ' Ano and Mes come from the txtDe filter date, not from the note itself. For
                ' example, a txtDe in March gives Mes "03".
                frmSPEDConsultaLOG.Ano = Format(txtDe.Value, "yyyy")
                frmSPEDConsultaLOG.Mes = Format(txtDe.Value, "MM")

                ' This runs only after the update has executed, and there is no transaction
                ' joining the two, so the update stays in place whatever the log call does.
                frmSPEDConsultaLOG.GravarLogBuffer_C100("M")

            Next

            MsgBox("Registros Foram Marcados Com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")

        Catch excBanco As OleDbException
            ' OleDbException is caught first, so database errors get the prefix; other exceptions
            ' show their plain message.
            MsgBox("Aviso do Banco de Dados: " & excBanco.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Finally
            ' The state checks allow for a connection that never opened because an earlier step
            ' threw.
            If oConn.State = ConnectionState.Open Then
                oConn.Close()
            End If

            If oConnSPED.State = ConnectionState.Open Then
                oConnSPED.Close()
            End If

            lblStatusProgressBar.Visible = False

        End Try



    End Sub

End Class
