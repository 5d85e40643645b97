' Generates one declaration text file for the competence month picked in dtpCompetencia. The click
' handler validates the month, builds the output path from the first filled folder box, deletes
' any old file and may recalculate through TORROREXGia. It then runs a stored procedure into
' DataSet and hands off to a writer chosen by CaixaEntradaUF. The ST folder takes a separate path
' that skips the database. Shared variables such as ANO, MES, ArquivoSaida, DB, cmd, SQL and
' DataSet are set here before the writer routines are called.
Imports TORROREXFuncoes
Imports System.Data.OleDb
Imports System.IO

Partial Public Class frmGia2
    Inherits System.Windows.Forms.Form

#Region "DECLARATIONS"

#End Region

#Region "EVENTOS"

    ''' <summary>
    ''' Handles both the generate button and the no-movement menu item. Later steps pass sender.Name
    ''' to the writers, and the ST branch uses it to choose its routine.
    ''' </summary>
    Private Sub btnGerar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGerar.Click, mnuGiaSemMovimento.Click
        ANO = Format(Val(dtpCompetencia.Value.Year), "0000")
        MES = Format(dtpCompetencia.Value.Month, "00")
        ' Only competences up to March 2015 run VerificaTotaisGIA, which can block generation
        ' through ImpedeGeracao. For example, 2015/03/01 is checked, but 2015/04/01 skips the
        ' check.
        If CDate(ANO & "/" & MES & "/01") <= #3/1/2015# Then
            VerificaTotaisGIA()

            If ImpedeGeracao = True Then
                Exit Sub
            End If
        End If
        If MsgBox("Deseja gerar o Arquivo da GIA da Competência " & Format(dtpCompetencia.Value, "MM-yyyy") & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If
        ' At least one of the four folder boxes must be filled, or nothing is generated.
        If txtArquivoSP.Text.Trim.Length = 0 And txtArquivoMG.Text.Trim.Length = 0 And txtArquivoRJ.Text.Trim.Length = 0 And txtArquivoST.Text.Trim.Length = 0 Then
            MsgBox("Pasta para geração dos arquivos não informado!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        ConnectionString = ConnectionStringDB.Trim

        ' Only the first non-empty box is used, in the order SP, MG, RJ, ST, and the prefix
        ' depends on that box. The folder text is joined as is, so it must end with a separator.
        ' Example: "C:\Saida\", March 2015 and CaixaEntrada "001" give
        ' "C:\Saida\GIA_201503_001.TXT".
        If txtArquivoSP.Text.Trim.Length <> 0 Then
            ArquivoSaida = txtArquivoSP.Text.Trim & "GIA_" & Format(dtpCompetencia.Value, "yyyyMM") & "_" & CaixaEntrada.Trim & ".TXT"
        ElseIf txtArquivoMG.Text.Trim.Length <> 0 Then
            ArquivoSaida = txtArquivoMG.Text.Trim & "DAPI_" & Format(dtpCompetencia.Value, "yyyyMM") & "_" & CaixaEntrada.Trim & ".TXT"
        ElseIf txtArquivoRJ.Text.Trim.Length <> 0 Then
            ArquivoSaida = txtArquivoRJ.Text.Trim & "GIA_" & Format(dtpCompetencia.Value, "yyyyMM") & "_" & CaixaEntrada.Trim & ".TXT"
        ElseIf txtArquivoST.Text.Trim.Length <> 0 Then
            ArquivoSaida = txtArquivoST.Text.Trim & "GIAST_" & Format(dtpCompetencia.Value, "yyyyMM") & "_" & CaixaEntrada.Trim & ".TXT"
        End If
        ' A new TORROREXGia is built on each click. TSPED and CampoUltimoCalculo are set before
        ' Calcular can be called.
        TORROREXGia = New TORROREXGia(ConnectionString, CaixaEntrada, ANO, MES)
        Dim Campo As String = ""
        Campo = "DtUltGIACalculo"
        TORROREXGia.TSPED = TSPED
        TORROREXGia.CampoUltimoCalculo = Campo
        Try
            ' The old file is removed before any database work. If the delete fails, for example
            ' because the file is open elsewhere, the handler stops here.
            If System.IO.File.Exists(ArquivoSaida) = True Then
                System.IO.File.Delete(ArquivoSaida)
            End If
        Catch ex As Exception
            MsgBox("Erro ao excluir o arquivo. Verifique se o mesmo não se encontra aberto por outro programa/aplicativo", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End Try
        lblStatus.Text = "Buscando os registros para a montagem do arquivo. Operação pode demorar vários minutos."
        ' DoEvents lets the status label repaint before the long work that follows on the UI
        ' thread.
        Application.DoEvents()

        If txtArquivoSP.Text.Trim.Length <> 0 Or txtArquivoMG.Text.Trim.Length <> 0 Or txtArquivoRJ.Text.Trim.Length <> 0 Then
            Try
                ' Recalculation runs only when OperacaoProibida is False and RecalculaApuracao
                ' returns True. If Calcular("G") returns False, AlteraDataRecalculoApuracao is
                ' called.
                If OperacaoProibida = False Then

                    If TORROREXGia.RecalculaApuracao = True Then
                        lblStatus.Text = " Cálculo da Apuração de ICMS. Operação pode demorar vários minutos."
                        Application.DoEvents()

                        If TORROREXGia.Calcular("G") = False Then
                            TORROREXGia.AlteraDataRecalculoApuracao()
                        End If
                    End If
                End If

                DB.ConnectionString = ConnectionString
                cmd.Connection = DB
                If DB.State = ConnectionState.Closed Then
                    DB.Open()
                End If

                ' Each value is wrapped by Funcoes.aspas before being joined into the EXEC text,
                ' and the month is padded to two digits. A CommandTimeout of 0 lets the procedure
                ' run without a time limit.
                SQL = "EXEC PrTORROREXApuracaoICMS" & Space(1)
                SQL = SQL & "@Funcao = 'G'," & Space(1)
                SQL = SQL & "@SubFuncao = 'G'," & Space(1)
                SQL = SQL & "@Ano = " & Funcoes.aspas(dtpCompetencia.Value.Year) & "," & Space(1)
                SQL = SQL & "@Mes = " & Funcoes.aspas(Format(Val(dtpCompetencia.Value.Month), "00")) & "," & Space(1)
                SQL = SQL & "@CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & "," & Space(1)
                SQL = SQL & "@Status = 'C'," & Space(1)
                SQL = SQL & "@Data = NULL," & Space(1)
                SQL = SQL & "@UF = " & Funcoes.aspas(CaixaEntradaUF) & "," & Space(1)
                SQL = SQL & "@Centralizador = " & Funcoes.aspas(Centralizador)
                cmd.CommandText = SQL
                cmd.CommandTimeout = 0

                DataSet = New DataSet
                dtAdapter.SelectCommand = cmd
                dtAdapter.Fill(DataSet)

                ' With no result tables the handler exits quietly. The Finally block still closes
                ' the connection, but the status reset at the end is skipped.
                If DataSet.Tables.Count = 0 Then
                    Exit Sub
                End If

                ' The writer is chosen by CaixaEntradaUF, not by which folder box was filled.
                Select Case CaixaEntradaUF
                    Case "SP"
                        GIA_SP(sender.Name)
                    Case "RJ"
                        ' RJ needs the representative and accountant fields filled before a
                        ' sequence number is taken.
                        If Consistencias() = False Then
                            Exit Sub
                        End If

                        Dim UltimoIDGiaRJ As String = ""
                        Try
                            ' UPDLOCK inside a transaction makes the read, increment and store of
                            ' the counter one unit. For example, a stored 41 returns 42, and NULL
                            ' returns 1.
                            objTran = DB.BeginTransaction
                            cmd.Transaction = objTran
                            SQL = "DECLARE @u BIGINT" & Space(1)
                            SQL = SQL & "SELECT @u = ISNULL(UltimoIdGiaRJ,0) + 1" & Space(1)
                            SQL = SQL & "FROM TORROREXCaixaEntrada WITH (UPDLOCK)" & Space(1)
                            SQL = SQL & "WHERE Identificacao = " & Funcoes.aspas(CaixaEntrada) & Space(1)
                            SQL = SQL & "UPDATE TORROREXCaixaEntrada" & Space(1)
                            SQL = SQL & "SET UltimoIdGiaRJ = @u" & Space(1)
                            SQL = SQL & "WHERE Identificacao = " & Funcoes.aspas(CaixaEntrada) & Space(1)
                            SQL = SQL & "SELECT ProximoNumero = @u" & Space(1)
                            cmd.CommandText = SQL
                            RS = cmd.ExecuteReader
                            If RS.Read Then
                                UltimoIDGiaRJ = RS.Item("ProximoNumero")
                                RS.Close()
                                objTran.Commit()
                            End If
                        Catch ex As Exception
                            ' On failure, the error is first passed to TSPEDMalote when TSPED is
                            ' "S". The transaction is then rolled back and the exception rethrown.
                            If TSPED = "S" Then
                                Dim TSPEDMalte As New TSPEDMalote(ConnectionStringMyGASGER, ConnectionStringCENTRALIZADOR)
                                TSPEDMalte.ProcessarMaloteEntrega(CaixaEntrada, ANO, MES, "GIA", ex.ToString, MySettingsUsuarioLogin)
                            End If
                            objTran.Rollback()
                            Throw
                        End Try
                        ' A numbering failure is passed on to the handlers below, so this is
                        ' not reached in that case.
                        GIA_RJ(sender.Name, UltimoIDGiaRJ)
                    Case "MG"
                        GIA_MG(sender.Name)
                End Select
            Catch ex As OleDbException
                MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Catch ex As Exception
                MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Finally
                ' This runs on every exit from the Try, including the early Exit Sub calls, so the
                ' connection is closed.
                If DB.State = ConnectionState.Open Then
                    DB.Close()
                End If
            End Try
        ElseIf txtArquivoST.Text.Trim.Length <> 0 Then
            ' The ST path needs a target UF, and sender.Name decides between the no-movement
            ' routine and the normal one.
            If cmbUF.Text.Length = 0 Then
                MsgBox("UF para geração não informada!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
            If sender.Name = "mnuGiaSemMovimento" Then
                GIA_ST_SemMovimento()
            Else
                GIA_ST()
            End If

        End If

        ' Resets the status label and progress bar after a run. Early exits above skip this reset.
        lblStatus.Text = ""
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = 0
        ProgressBar1.Value = 0
        ProgressBar1.Visible = False
    End Sub

#End Region

#Region "FUNCOES"

    ''' <summary>
    ''' Checks six fields in a fixed order and stops at the first one that is blank after trimming.
    ''' That field gets a message and focus, or the contador combo is dropped down, and the function
    ''' returns False. It returns True only when all six are filled.
    ''' </summary>
    Private Function Consistencias() As Boolean
        Consistencias = False
        If txtRepresentanteLegalNome.Text.Trim.Length = 0 Then
            MsgBox("Preencha corretamente o Representante Legal", MsgBoxStyle.Critical, "MENSAGEM")
            txtRepresentanteLegalNome.Focus()

        ElseIf txtRepresentanteLegalDDD.Text.Trim.Length = 0 Then
            MsgBox("Preencha corretamente o campo DDD do Representante Legal", MsgBoxStyle.Critical, "MENSAGEM")
            txtRepresentanteLegalDDD.Focus()

        ElseIf txtRepresentanteLegalTelefone.Text.Trim.Length = 0 Then
            MsgBox("Preencha corretamente o campo Telefone do Representante Legal", MsgBoxStyle.Critical, "MENSAGEM")
            txtRepresentanteLegalTelefone.Focus()

        ElseIf cmbContador.Text.Trim.Length = 0 Then
            MsgBox("Selecione corretamente um Contador", MsgBoxStyle.Critical, "MENSAGEM")
            cmbContador.DroppedDown = True

        ElseIf txtContabilistaDDD.Text.Trim.Length = 0 Then
            MsgBox("Preencha corretamente o campo DDD do Contabilista", MsgBoxStyle.Critical, "MENSAGEM")
            txtContabilistaDDD.Focus()

        ElseIf txtContabilistaTelefone.Text.Trim.Length = 0 Then
            MsgBox("Preencha corretamente o campo Telefone do Contabilista", MsgBoxStyle.Critical, "MENSAGEM")
            txtContabilistaTelefone.Focus()

        Else
            Consistencias = True
        End If

    End Function

    ''' <summary>
    ''' Same first-blank-wins pattern for nine declarant fields, but it only shows a message and
    ''' moves no focus. It returns True only when every field has text after trimming.
    ''' </summary>
    Private Function ConsistenciasDeclaranteGIAST() As Boolean
        ConsistenciasDeclaranteGIAST = False
        If txtNomeDeclarante.Text.Trim.Length = 0 Then
            MsgBox("Nome do Declarante não informado!", MsgBoxStyle.Exclamation, "MENSAGEM")
        ElseIf txtCPFDeclarante.Text.Trim.Length = 0 Then
            MsgBox("CPF do Declarante não informado!", MsgBoxStyle.Exclamation, "MENSAGEM")
        ElseIf txtCargoDeclante.Text.Trim.Length = 0 Then
            MsgBox("Cargo do Declarante não informado!", MsgBoxStyle.Exclamation, "MENSAGEM")
        ElseIf txtDDDeclarante.Text.Trim.Length = 0 Then
            MsgBox("DDD do Declarante não informado!", MsgBoxStyle.Exclamation, "MENSAGEM")
        ElseIf txtTelefoneDeclarente.Text.Trim.Length = 0 Then
            MsgBox("Telefone do Declarante não informado!", MsgBoxStyle.Exclamation, "MENSAGEM")
        ElseIf txtDDDFaxDeclarante.Text.Trim.Length = 0 Then
            MsgBox("DDD do FAX do Declarante não informado!", MsgBoxStyle.Exclamation, "MENSAGEM")
        ElseIf txtFaxDeclarante.Text.Trim.Length = 0 Then
            MsgBox("FAX do Declarante não informado!", MsgBoxStyle.Exclamation, "MENSAGEM")
        ElseIf txtEmailDeclarante.Text.Trim.Length = 0 Then
            MsgBox("E-mail do Declarante não informado!", MsgBoxStyle.Exclamation, "MENSAGEM")
        ElseIf txtLocalDeclarante.Text.Trim.Length = 0 Then
            MsgBox("Local do Declarante não informado!", MsgBoxStyle.Exclamation, "MENSAGEM")
        Else
            ConsistenciasDeclaranteGIAST = True
        End If
    End Function

#End Region

End Class
