Imports TORROREXFuncoes
Imports System.Data.OleDb
Partial Public Class frmTurboSpedImpMovDOC
	Inherits Form

	''' <summary>
	''' Imports the selected grid rows into the competence's SPED tables, running one save procedure
	''' and one validate procedure per row, chosen by TipoDocumento, and then passes the matching
	''' last-integration column name to the competence status update. Control passes through several
	''' guards before any import: a closed competence, an empty selection, ticket-only mode, ECF
	''' qualification and existing adjustments. It then asks for confirmation, runs the per-row loop
	''' and updates the status. Ano, Mes, IND_OPER, CaixaEntrada and the shared DB, cmd and RS
	''' objects are read throughout. Any exception stops the loop at that row and is shown in a
	''' message box.
	''' </summary>
	Private Sub btnImportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportar.Click
		Dim mMsg As String
		' OperacaoProibida is checked first, so nothing else runs for a closed competence, not
		' even the selection check.
		If OperacaoProibida Then
			'Operação Não Permitida! Competência Selecionada JÁ se Encontra Fechada/Encerrada
			MsgBox("Operação Não Permitida! Competência Selecionada JÁ se Encontra Fechada/Encerrada", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
			Exit Sub
		End If
		' The loops below index SelectedRows from 0 to Count - 1, so an empty selection is
		' rejected here, before any database work.
		If Me.DataGridView1.SelectedRows.Count = 0 Then
			MsgBox("Nenhum Documento Selecionado Para a Importação", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
			Exit Sub
		End If

		' When any of these four conditions holds, the ticket check below is skipped entirely; the
		' login comparison is an exact string match against the three fixed values.
		If Me.optFiltroNFENaoValidadas.Checked Or _
		   MySettingsUsuarioLogin = "11111111111" Or _
		   MySettingsUsuarioLogin = "22222222222" Or _
		   MySettingsUsuarioLogin = "33333333333" Then
			'liberada a importação sem validação porque foi selecionado o filtro de importação de EFD antes da validação
			'liberada a importação sem validação porque o usuário é o DBA e pode importar mediante backup
			'liberada a importação sem validação porque os demais usuários estão efetuando testes

			'não faz absolutamente nada
		Else
			' Only these document models are subject to the ticket check; any other TipoDocumento
			' goes straight to the confirmation.
			If Me.TipoDocumento = "55" Or _
			   Me.TipoDocumento = "57" Or _
			   Me.TipoDocumento = "59" Or _
			   Me.TipoDocumento = "65" Or _
			   Me.TipoDocumento = "2D" Or _
			   Me.TipoDocumento = "67" Or _
			   Me.TipoDocumento = "66" Or _
			   Me.TipoDocumento = "62" Then
				'Verificações de Impedimentos de Tipos de Documentos Eletrônicos
				If Me.cmbStatus.Text = "<não importados>" Or _
				   Me.cmbStatus.Text = "<todos>" Then
					Dim T As New TSPED
					Dim mStatusTicket As String
					Dim mDenTipoTicket As String
					Dim mTipoTicket As String
					mStatusTicket = ""
					mDenTipoTicket = ""
					mTipoTicket = ""
					'verifica se não é operação de Importação de Documentos/Arquivos do TurboSped
					T.StatusTicketTSPEDAberturaTicket(Diversos.ConnectionStringDB2, Diversos.IDCentralizador, Me.CaixaEntrada, mStatusTicket, mDenTipoTicket, mTipoTicket)
					' This Exit Sub comes before the Try, so the progress bar and grid have not
					' been touched yet and nothing needs restoring.
					If mStatusTicket = "A" Then
						'Opção de Geração de Tickets para Importação de Documentos/Arquivos do TurboSped. Importações para TurboSped somente via Tickets de Importação!
						MsgBox("Opção de Geração de Tickets para Importação de Documentos/Arquivos do TurboSped. Importações para TurboSped somente via Tickets de Importação!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
						Exit Sub
					End If
				ElseIf Me.cmbStatus.Text = "<importados>" Or _
					   Me.cmbStatus.Text = "<excluidos não impedidos>" Then

				End If
			End If
		End If

		' mAviso holds the final confirmation text; for model 2D it is replaced below when some
		' rows are not qualified.
		Dim mAviso As String
		mAviso = "Deseja Importar os Documentos Selecionados ?"
		If Me.TipoDocumento = "2D" Then
			Dim mQtdeECFQualificada As Integer
			mQtdeECFQualificada = 0
			mMsg = ""
			' Counts the rows whose VisaoSitSPED is "V" or "B" and lists every other row by ECF
			' serial, date, sequence and status. Example: three rows with V, B and X give
			' mQtdeECFQualificada = 2 and a one-line list for the X row, and the prompt then
			' offers to import 2 files.
			For i As Integer = 0 To Me.DataGridView1.SelectedRows.Count - 1
				' A DBNull cell converts to an empty string here and so counts as not qualified.
				If Me.DataGridView1.SelectedRows(i).Cells.Item("VisaoSitSPED").Value.ToString.Trim = "V" Or _
				   Me.DataGridView1.SelectedRows(i).Cells.Item("VisaoSitSPED").Value.ToString.Trim = "B" Then
					mQtdeECFQualificada = mQtdeECFQualificada + 1
				Else
					mMsg = mMsg & "ECF=" & Me.DataGridView1.SelectedRows(i).Cells.Item("NroFabricacao").Value.ToString.Trim
					mMsg = mMsg & "  Data=" & Me.DataGridView1.SelectedRows(i).Cells.Item("DataMovimento").Value.ToString.Trim
					mMsg = mMsg & "  Seq=" & Me.DataGridView1.SelectedRows(i).Cells.Item("SeqRecepcao").Value.ToString.Trim
					mMsg = mMsg & "  VisaoSitSPED=" & Me.DataGridView1.SelectedRows(i).Cells.Item("VisaoSitSPED").Value.ToString.Trim & vbNewLine
				End If
			Next
			If mMsg.Trim.Length <> 0 Then
				mMsg = "AS ECF(s) Abaixo Não está(ão) qualificada(s) para ser(em) Importada(s):" & vbNewLine & vbNewLine & mMsg
				Dim f As New frmMsg
				f.Texto = mMsg
				f.ShowDialog()
				' If no row qualifies, the import stops once the list has been shown. Otherwise
				' the user is asked to continue with only the qualified rows, and the import loop
				' skips the others again using the same V/B test.
				If mQtdeECFQualificada = 0 Then
					MsgBox("Processamento Interrompido", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
					Exit Sub
				End If
				mAviso = "Deseja Prosseguir com a Importação de " & mQtdeECFQualificada & " Arquivos de ECFs qualificadas Ignorando as ECFs anteriormente mostradas ?"
			End If
		End If
		' Answering No leaves before the database connection is opened.
		If MsgBox(mAviso, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
			Exit Sub
		End If
		Try

			Dim mEE As String
			Dim mEEDoc As String
			' Maximum is Count - 1 because the loop sets Value to the zero-based row index. With
			' five rows the bar runs from 0 to 4; with one row, Maximum and Value are both 0.
			Me.ProgressBar1.Visible = True
			Me.ProgressBar1.Maximum = Me.DataGridView1.SelectedRows.Count - 1
			Me.lblStatus.Text = "Importando Registros do GFDE ..."
			Me.lblStatus.Visible = True
			' The grid is disabled while Application.DoEvents lets the form repaint, so the user
			' cannot change SelectedRows while the loops read it by index.
			Me.DataGridView1.Enabled = False
			Application.DoEvents()
			' The connection is opened only if it is closed; the Finally block closes it on
			' whatever path leaves the Try.
			If Me.DB.State = ConnectionState.Closed Then Me.DB.Open()

			'INICIO DE VERIFICAÇÃO DE NOTAS COM AJUSTE DE DOCUMENTO FISCAL ANTES DA IMPORTAÇÃO PARA TURBOSPED ATRAVÉS DO PREENCHIMENTO DO BLOCO C
			mMsg = ""
			mEE = ""
			mEEDoc = ""
			' The adjustment check runs only for model 55 with the "<importados>" filter.
			If Me.TipoDocumento = "55" And Me.cmbStatus.Text = "<importados>" Then
				For i As Integer = 0 To Me.DataGridView1.SelectedRows.Count - 1
					' For each selected note, one UNION query counts E113 and C197 adjustment rows
					' that share the same year, month, IND_OPER, CaixaEntrada, participant, model,
					' series and number. The counts are grouped by OrigemTela, and OrigemTela 98
					' and 99 are left out.
					SQL = "SELECT Registro = 'E113', OrigemTela, Qtde = COUNT(*) FROM E113"
					' Val reads the leading number of the text, so "2024" gives 2024 and an empty
					' Ano gives 0.
					SQL = SQL & " WHERE Ano = " & Val(Me.Ano)
					SQL = SQL & " AND   Mes = " & Val(Me.Mes)
					SQL = SQL & " AND   IND_OPER = " & aspas(Me.IND_OPER)
					SQL = SQL & " AND   CaixaEntrada = " & aspas(Me.CaixaEntrada)
					' The participant key comes from CNPJCPFEmitente when IND_OPER is "0" and from
					' CnpjCpf otherwise; the C197 half of the query makes the same choice.
					If Me.IND_OPER = "0" Then
						SQL = SQL & " AND   COD_PART = " & aspas(Me.DataGridView1.SelectedRows(i).Cells.Item("CNPJCPFEmitente").Value.ToString.Trim)
					Else
						SQL = SQL & " AND   COD_PART = " & aspas(Me.DataGridView1.SelectedRows(i).Cells.Item("CnpjCpf").Value.ToString.Trim)
					End If
					SQL = SQL & " AND   IND_OPER = " & aspas(Me.IND_OPER)
					SQL = SQL & " AND   COD_MOD = " & aspas(Me.TipoDocumento)
					SQL = SQL & " AND   SER = " & aspas(Me.DataGridView1.SelectedRows(i).Cells.Item("Serie").Value.ToString.Trim)
					SQL = SQL & " AND   NUM_DOC = " & aspas(Me.DataGridView1.SelectedRows(i).Cells.Item("Numero").Value.ToString.Trim)
					SQL = SQL & " AND OrigemTela not in ('98','99')"
					SQL = SQL & " group by OrigemTela"

					SQL = SQL & " UNION "

					SQL = SQL & " SELECT Registro = 'C197', OrigemTela, Qtde = COUNT(*) FROM C197"
					SQL = SQL & " WHERE Ano = " & Val(Me.Ano)
					SQL = SQL & " AND   Mes = " & Val(Me.Mes)
					SQL = SQL & " AND   IND_OPER = " & aspas(Me.IND_OPER)
					SQL = SQL & " AND   CaixaEntrada = " & aspas(Me.CaixaEntrada)
					If Me.IND_OPER = "0" Then
						SQL = SQL & " AND   COD_PART = " & aspas(Me.DataGridView1.SelectedRows(i).Cells.Item("CNPJCPFEmitente").Value.ToString.Trim)
					Else
						SQL = SQL & " AND   COD_PART = " & aspas(Me.DataGridView1.SelectedRows(i).Cells.Item("CnpjCpf").Value.ToString.Trim)
					End If
					SQL = SQL & " AND   IND_OPER = " & aspas(Me.IND_OPER)
					SQL = SQL & " AND   COD_MOD = " & aspas(Me.TipoDocumento)
					SQL = SQL & " AND   SER = " & aspas(Me.DataGridView1.SelectedRows(i).Cells.Item("Serie").Value.ToString.Trim)
					SQL = SQL & " AND   NUM_DOC = " & aspas(Me.DataGridView1.SelectedRows(i).Cells.Item("Numero").Value.ToString.Trim)
					SQL = SQL & " AND OrigemTela not in ('98','99')"
					SQL = SQL & " group by OrigemTela"

					Me.cmd.CommandTimeout = 600
					Me.cmd.CommandText = SQL
					Me.RS = Me.cmd.ExecuteReader()
					' Because of GROUP BY, each returned row has a count of at least one, so every
					' row read adds a line naming the note, the register (E113 or C197) and its
					' OrigemTela.
					While Me.RS.Read
						If Me.RS("Qtde") > 0 Then
							mEEDoc = mEEDoc & "NUM_DOC: " _
											& Me.DataGridView1.SelectedRows(i).Cells.Item("Numero").Value.ToString.Trim _
											& " - Ajuste: " & Me.RS("Registro") _
											& " - OrigemTela: " & Me.RS("OrigemTela") _
											& vbNewLine
						End If
					End While
					' The reader is closed before the next selected row, because the same command
					' and connection run the next query.
					Me.RS.Close()
				Next
				' If any note has adjustments, the list is shown and the user decides whether to
				' go on. An Exit Sub here still passes through Finally, which hides the progress
				' bar, re-enables the grid and closes the connection.
				If mEEDoc.Trim <> "" Then
					MsgBox("Aviso!" & vbNewLine & " Algumas Notas Selecionadas Possuem Lançamentos de Ajustes!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "AVISO")
					Dim f As New frmMsg
					f.Texto = mEEDoc
					f.ShowDialog()
					If MsgBox("Deseja Prosseguir com a Importação?", MsgBoxStyle.Exclamation Or MsgBoxStyle.Question Or MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.No Then
						Exit Sub
					End If
				End If
			End If
			'FINAL DE VERIFICAÇÃO DE NOTAS COM AJUSTE DE DOCUMENTO FISCAL ANTES DA IMPORTAÇÃO PARA TURBOSPED ATRAVÉS DO PREENCHIMENTO DO BLOCO C

			'INICIO DE IMPORTAÇÃO DOS DOCUMENTOS ELETRÔNICOS
			'faz verificações ANTES de chamar os itens
			For i As Integer = 0 To Me.DataGridView1.SelectedRows.Count - 1
				' Each branch runs a save procedure and then a validate procedure for the row. An
				' exception in any branch ends the loop at that row, so later selected rows are
				' not processed.
				If Me.TipoDocumento = "2D" Then
					' Rows that are not "V" or "B" are skipped silently here; they were already
					' listed to the user before the confirmation.
					If Me.DataGridView1.SelectedRows(i).Cells.Item("VisaoSitSPED").Value.ToString.Trim = "V" Or _
					   Me.DataGridView1.SelectedRows(i).Cells.Item("VisaoSitSPED").Value.ToString.Trim = "B" Then
						' In this nested Try, a validator failure is wrapped with "Erro na
						' PrTurboSPEDValidarECF", then caught by the outer handler and wrapped
						' again with "Erro na PrTurboSPEDSalvarECF". The final message therefore
						' names both procedures and contains the SQL text twice. Every branch
						' below uses the same nesting.
						Try
							'impede no TurboSPED
							SQL = "Exec PrTurboSPEDSalvarECF "
							SQL = SQL & "@CaixaEntrada = " & aspas(Me.CaixaEntrada) & ","
							' CDate parses the grid date with the current culture, and Format
							' rewrites it as yyyy/MM/dd. Under a day-first culture, "05/03/2024"
							' becomes "2024/03/05".
							SQL = SQL & "@DataEspecifica = " & aspas(Format(CDate(Me.DataGridView1.SelectedRows(i).Cells.Item("DataMovimento").Value.ToString.Trim), "yyyy/MM/dd")) & ","
							SQL = SQL & "@NroFabricacao = " & aspas(Me.DataGridView1.SelectedRows(i).Cells.Item("NroFabricacao").Value.ToString.Trim) & ","
							SQL = SQL & "@Ano = " & Val(Me.Ano) & ","
							SQL = SQL & "@Mes = " & Val(Me.Mes) & ","
							SQL = SQL & "@UsuarioImpSPED = " & aspas(Diversos.UsuarioLogin.Trim)
							Try
								Me.cmd.CommandTimeout = 600
								Me.cmd.CommandText = SQL
								Me.cmd.ExecuteNonQuery()
								' The validator receives the same CaixaEntrada, date and serial as
								' the save, with Origem "I"; here the serial is passed as @ECF_FAB
								' instead of @NroFabricacao.
								SQL = "Exec PrTurboSPEDValidarECF "
								SQL = SQL & "@CaixaEntrada = " & aspas(Me.CaixaEntrada) & ","
								SQL = SQL & "@DataEspecifica = " & aspas(Format(CDate(Me.DataGridView1.SelectedRows(i).Cells.Item("DataMovimento").Value.ToString.Trim), "yyyy/MM/dd")) & ","
								SQL = SQL & "@ECF_FAB = " & aspas(Me.DataGridView1.SelectedRows(i).Cells.Item("NroFabricacao").Value.ToString.Trim) & ","
								SQL = SQL & "@Ano = " & Val(Me.Ano) & ","
								SQL = SQL & "@Mes = " & Val(Me.Mes) & ","
								SQL = SQL & "@Origem = " & aspas("I")
								Me.cmd.CommandTimeout = 600
								Me.cmd.CommandText = SQL
								Me.cmd.ExecuteNonQuery()
							Catch ex As Exception
								' Wrapping turns database errors into plain Exception, so they
								' reach the general handler at the end rather than the
								' OleDbException one.
								Throw New Exception("Erro na PrTurboSPEDValidarECF: " & ex.Message & " - " & SQL)
							End Try
						Catch ex As Exception
							Throw New Exception("Erro na PrTurboSPEDSalvarECF: " & ex.Message & " - " & SQL)
						End Try
					End If
				ElseIf Me.TipoDocumento = "57" Or Me.TipoDocumento = "67" Then
					' These four values are filled from the first row returned by
					' PrTurboSPEDSalvarCTE and passed on to PrTurboSPEDValidarDOC. They start
					' empty, so a result with no rows sends empty strings and a NUM_DOC of 0.
					Dim mCOD_PART As String
					Dim mSER As String
					Dim mNUM_DOC As String
					Dim mIND_EMIT As String
					mCOD_PART = ""
					mSER = ""
					mNUM_DOC = ""
					mIND_EMIT = ""

					SQL = "Exec PrTurboSPEDSalvarCTE "
					SQL = SQL & "@CaixaEntrada = " & aspas(Me.CaixaEntrada) & ","
					SQL = SQL & "@Ano = " & Val(Me.Ano) & ","
					SQL = SQL & "@Mes = " & Val(Me.Mes) & ","
					SQL = SQL & "@IND_OPER = " & aspas(Me.IND_OPER) & ","
					SQL = SQL & "@COD_MOD = " & aspas(Me.TipoDocumento) & ","
					SQL = SQL & "@CNPJCPFEmitente = " & aspas(Me.DataGridView1.SelectedRows(i).Cells.Item("CNPJCPFEmitente").Value.ToString.Trim) & ","
					SQL = SQL & "@Serie = " & aspas(Me.DataGridView1.SelectedRows(i).Cells.Item("Serie").Value.ToString.Trim) & ","
					' The CT-e number comes from the NumeroCTE column rather than Numero, and Val
					' sends it unquoted as a number, so "000123" is passed as 123.
					SQL = SQL & "@Numero = " & Val(Me.DataGridView1.SelectedRows(i).Cells.Item("NumeroCTE").Value.ToString.Trim) & ","
					SQL = SQL & "@UsuarioImpSPED = " & aspas(Diversos.UsuarioLogin.Trim)
					Try
						Me.cmd.CommandTimeout = 600
						Me.cmd.CommandText = SQL
						Me.RS = Me.cmd.ExecuteReader

						If Me.RS.Read Then
							mCOD_PART = Me.RS.Item("COD_PART").ToString.Trim
							mSER = Me.RS.Item("SER").ToString.Trim
							mNUM_DOC = Me.RS.Item("NUM_DOC").ToString.Trim
							mIND_EMIT = Me.RS.Item("IND_EMIT").ToString.Trim
						End If

						' The reader is closed before ExecuteNonQuery reuses the same command for
						' the validator.
						Me.RS.Close()
						Try
							SQL = "Exec PrTurboSPEDValidarDOC "
							SQL = SQL & "@CaixaEntrada = " & aspas(Me.CaixaEntrada) & ","
							SQL = SQL & "@Ano = " & Val(Me.Ano) & ","
							SQL = SQL & "@Mes = " & Val(Me.Mes) & ","
							SQL = SQL & "@IND_OPER = " & aspas(Me.IND_OPER) & ","
							SQL = SQL & "@COD_MOD = " & aspas(Me.TipoDocumento) & ","
							SQL = SQL & "@IND_EMIT = " & aspas(mIND_EMIT) & ","
							SQL = SQL & "@COD_PART = " & aspas(mCOD_PART) & ","
							SQL = SQL & "@SER = " & aspas(mSER) & ","
							SQL = SQL & "@NUM_DOC = " & Val(mNUM_DOC) & ","
							SQL = SQL & "@Origem  = 'I'"
							Me.cmd.CommandTimeout = 600
							Me.cmd.CommandText = SQL
							Me.cmd.ExecuteNonQuery()
						Catch ex As Exception
							Throw New Exception("Erro na PrTurboSPEDValidarDOC: " & ex.Message & " - " & SQL)
						End Try
					Catch ex As Exception
						Throw New Exception("Erro na PrTurboSPEDSalvarCTE: " & ex.Message & " - " & SQL)
					End Try
				ElseIf Me.TipoDocumento = "59" Then
					' For model 59, the key CHV_CFE identifies the row in the save, the validator
					' and the buffer cleanup; nothing is read back from the save.
					SQL = "Exec PrTurboSPEDSalvarSAT "
					SQL = SQL & "@CaixaEntrada = " & aspas(Me.CaixaEntrada) & ","
					SQL = SQL & "@Ano = " & Val(Me.Ano) & ","
					SQL = SQL & "@Mes = " & Val(Me.Mes) & ","
					SQL = SQL & "@CHV_CFE = " & aspas(Me.DataGridView1.SelectedRows(i).Cells.Item("CHV_CFE").Value.ToString.Trim) & ","
					SQL = SQL & "@UsuarioImpSPED = " & aspas(Diversos.UsuarioLogin.Trim) & ","
					SQL = SQL & "@Origem = " & aspas("I")
					Try
						Me.cmd.CommandTimeout = 600
						Me.cmd.CommandText = SQL
						Me.cmd.ExecuteNonQuery()
						Try
							SQL = "Exec PrTurboSPEDValidarSAT "
							SQL = SQL & "@CaixaEntrada = " & aspas(Me.CaixaEntrada) & ","
							SQL = SQL & "@Ano = " & Val(Me.Ano) & ","
							SQL = SQL & "@Mes = " & Val(Me.Mes) & ","
							SQL = SQL & "@CHV_CFE = " & aspas(Me.DataGridView1.SelectedRows(i).Cells.Item("CHV_CFE").Value.ToString.Trim) & ","
							SQL = SQL & "@Origem  = 'I',"
							SQL = SQL & "@PRD = " & aspas(PRD) & ","
							SQL = SQL & "@UsuarioImpSPED = " & aspas(Diversos.UsuarioLogin.Trim)
							Me.cmd.CommandTimeout = 600
							Me.cmd.CommandText = SQL
							Me.cmd.ExecuteNonQuery()

							' After a successful validation, the row for this CHV_CFE in
							' Buffer_C800_Alteracao_Escrituracao is deleted for the competence.
							' This runs inside the validator's Try, so a failure here is reported
							' as a PrTurboSPEDValidarSAT error.
							SQL = "DELETE Buffer_C800_Alteracao_Escrituracao "
							SQL = SQL & "WHERE  Ano = " & Val(Me.Ano)
							SQL = SQL & "AND    Mes = " & Val(Me.Mes)
							SQL = SQL & "AND    CaixaEntrada = " & aspas(Me.CaixaEntrada)
							SQL = SQL & "AND    CHV_CFE = " & aspas(Me.DataGridView1.SelectedRows(i).Cells.Item("CHV_CFE").Value.ToString.Trim)
							Me.cmd.CommandText = SQL
							Me.cmd.ExecuteNonQuery()

						Catch ex As Exception
							Throw New Exception("Erro na PrTurboSPEDValidarSAT: " & ex.Message & " - " & SQL)
						End Try
					Catch ex As Exception
						Throw New Exception("Erro na PrTurboSPEDValidarSAT: " & ex.Message & " - " & SQL)
					End Try
				ElseIf Me.TipoDocumento = "65" Then
					' For model 65 the save runs with ExecuteNonQuery, so nothing is read back.
					' The validator instead receives IND_EMIT "0", an empty COD_PART, and the
					' series and number taken straight from the grid.
					SQL = "Exec PrTurboSPEDSalvarNFC "
					SQL = SQL & "@CaixaEntrada = " & aspas(Me.CaixaEntrada) & ","
					SQL = SQL & "@Ano = " & Val(Me.Ano) & ","
					SQL = SQL & "@Mes = " & Val(Me.Mes) & ","
					SQL = SQL & "@IND_OPER = " & aspas(Me.IND_OPER) & ","
					SQL = SQL & "@COD_MOD = " & aspas(Me.TipoDocumento) & ","
					SQL = SQL & "@CNPJCPFEmitente = " & aspas(Me.DataGridView1.SelectedRows(i).Cells.Item("CNPJCPFEmitente").Value.ToString.Trim) & ","
					SQL = SQL & "@Serie = " & aspas(Me.DataGridView1.SelectedRows(i).Cells.Item("Serie").Value.ToString.Trim) & ","
					SQL = SQL & "@NumeroNFE = " & Val(Me.DataGridView1.SelectedRows(i).Cells.Item("Numero").Value.ToString.Trim) & ","
					SQL = SQL & "@UsuarioImpSPED = " & aspas(Diversos.UsuarioLogin.Trim)
					Try
						Me.cmd.CommandTimeout = 600
						Me.cmd.CommandText = SQL
						Me.cmd.ExecuteNonQuery()

						Try
							SQL = "Exec PrTurboSPEDValidarDOC "
							SQL = SQL & "@CaixaEntrada = " & aspas(Me.CaixaEntrada) & ","
							SQL = SQL & "@Ano = " & Val(Me.Ano) & ","
							SQL = SQL & "@Mes = " & Val(Me.Mes) & ","
							SQL = SQL & "@IND_OPER = " & aspas(Me.IND_OPER) & ","
							SQL = SQL & "@COD_MOD = " & aspas(Me.TipoDocumento) & ","
							SQL = SQL & "@IND_EMIT = " & aspas("0") & ","
							SQL = SQL & "@COD_PART = '',"
							SQL = SQL & "@SER = " & aspas(Me.DataGridView1.SelectedRows(i).Cells.Item("Serie").Value.ToString.Trim) & ","
							SQL = SQL & "@NUM_DOC = " & Val(Me.DataGridView1.SelectedRows(i).Cells.Item("Numero").Value.ToString.Trim) & ","
							SQL = SQL & "@Origem  = 'I'"
							Me.cmd.CommandTimeout = 600
							Me.cmd.CommandText = SQL
							Me.cmd.ExecuteNonQuery()
						Catch ex As Exception
							Throw New Exception("Erro na PrTurboSPEDValidarDOC: " & ex.Message & " - " & SQL)
						End Try
					Catch ex As Exception
						Throw New Exception("Erro na PrTurboSPEDSalvarNFC: " & ex.Message & " - " & SQL)
					End Try
				ElseIf Me.TipoDocumento = "66" Then
					Dim mCOD_PART As String
					Dim mSER As String
					Dim mNUM_DOC As String
					Dim mIND_EMIT As String
					mCOD_PART = ""
					mSER = ""
					mNUM_DOC = ""
					mIND_EMIT = ""
					' For model 66, the key from the CHV_NFE column is passed as @CHV_NF3e; this
					' branch and the ones after it use a 1200-second timeout instead of 600.
					SQL = "Exec PrTurboSPEDSalvarNF3e "
					SQL = SQL & "@CaixaEntrada = " & aspas(Me.CaixaEntrada) & ","
					SQL = SQL & "@Ano = " & Val(Me.Ano) & ","
					SQL = SQL & "@Mes = " & Val(Me.Mes) & ","
					SQL = SQL & "@CHV_NF3e = " & aspas(Me.DataGridView1.SelectedRows(i).Cells.Item("CHV_NFE").Value.ToString.Trim) & ","
					SQL = SQL & "@UsuarioImpSPED = " & aspas(Diversos.UsuarioLogin.Trim)
					Try
						Me.cmd.CommandTimeout = 1200
						Me.cmd.CommandText = SQL
						Me.RS = Me.cmd.ExecuteReader
						If Me.RS.Read Then
							mCOD_PART = Me.RS.Item("COD_PART").ToString.Trim
							mSER = Me.RS.Item("SER").ToString.Trim
							mNUM_DOC = Me.RS.Item("NUM_DOC").ToString.Trim
							mIND_EMIT = Me.RS.Item("IND_EMIT").ToString.Trim
						End If
						Me.RS.Close()
						Try
							SQL = "Exec PrTurboSPEDValidarDOC "
							SQL = SQL & "@CaixaEntrada = " & aspas(Me.CaixaEntrada) & ","
							SQL = SQL & "@Ano = " & Val(Me.Ano) & ","
							SQL = SQL & "@Mes = " & Val(Me.Mes) & ","
							SQL = SQL & "@IND_OPER = " & aspas(Me.IND_OPER) & ","
							SQL = SQL & "@COD_MOD = " & aspas(Me.TipoDocumento) & ","
							SQL = SQL & "@IND_EMIT = " & aspas(mIND_EMIT) & ","
							SQL = SQL & "@COD_PART = " & aspas(mCOD_PART) & ","
							SQL = SQL & "@SER = " & aspas(mSER) & ","
							SQL = SQL & "@NUM_DOC = " & Val(mNUM_DOC) & ","
							SQL = SQL & "@Origem  = 'I'"
							Me.cmd.CommandTimeout = 1200
							Me.cmd.CommandText = SQL
							Me.cmd.ExecuteNonQuery()

							' The buffer row is matched on the COD_PART, SER and NUM_DOC returned
							' by the save procedure, not on grid values, so it targets the same
							' document the validator just processed.
							SQL = "DELETE Buffer_C100_Alteracao_Escrituracao"
							SQL = SQL & " WHERE Ano = " & Val(Me.Ano)
							SQL = SQL & " AND Mes = " & Val(Me.Mes)
							SQL = SQL & " AND IND_OPER = " & aspas(Me.IND_OPER)
							SQL = SQL & " AND COD_PART = " & aspas(mCOD_PART)
							SQL = SQL & " AND COD_MOD = " & aspas(Me.TipoDocumento)
							SQL = SQL & " AND SER = " & aspas(mSER)
							SQL = SQL & " AND NUM_DOC = " & Val(mNUM_DOC)
							SQL = SQL & " AND CaixaEntrada = " & aspas(Me.CaixaEntrada)
							Me.cmd.CommandText = SQL
							Me.cmd.ExecuteNonQuery()

						Catch ex As Exception
							Throw New Exception("Erro na PrTurboSPEDValidarDOC: " & ex.Message & " - " & SQL)
						End Try
					Catch ex As Exception
						Throw New Exception("Erro na PrTurboSPEDSalvarNF3e: " & ex.Message & " - " & SQL)
					End Try
				ElseIf Me.TipoDocumento = "62" Then
					Dim mCOD_PART As String
					Dim mSER As String
					Dim mNUM_DOC As String
					Dim mIND_EMIT As String
					mCOD_PART = ""
					mSER = ""
					mNUM_DOC = ""
					mIND_EMIT = ""
					' Follows the same flow as model 66, with the CHV_NFE column passed as
					' @CHV_NFCom and errors labelled PrTurboSPEDSalvarNFCom.
					SQL = "Exec PrTurboSPEDSalvarNFCom "
					SQL = SQL & "@CaixaEntrada = " & aspas(Me.CaixaEntrada) & ","
					SQL = SQL & "@Ano = " & Val(Me.Ano) & ","
					SQL = SQL & "@Mes = " & Val(Me.Mes) & ","
					SQL = SQL & "@CHV_NFCom = " & aspas(Me.DataGridView1.SelectedRows(i).Cells.Item("CHV_NFE").Value.ToString.Trim) & ","
					SQL = SQL & "@UsuarioImpSPED = " & aspas(Diversos.UsuarioLogin.Trim)
					Try
						Me.cmd.CommandTimeout = 1200
						Me.cmd.CommandText = SQL
						Me.RS = Me.cmd.ExecuteReader
						If Me.RS.Read Then
							mCOD_PART = Me.RS.Item("COD_PART").ToString.Trim
							mSER = Me.RS.Item("SER").ToString.Trim
							mNUM_DOC = Me.RS.Item("NUM_DOC").ToString.Trim
							mIND_EMIT = Me.RS.Item("IND_EMIT").ToString.Trim
						End If
						Me.RS.Close()
						Try
							SQL = "Exec PrTurboSPEDValidarDOC "
							SQL = SQL & "@CaixaEntrada = " & aspas(Me.CaixaEntrada) & ","
							SQL = SQL & "@Ano = " & Val(Me.Ano) & ","
							SQL = SQL & "@Mes = " & Val(Me.Mes) & ","
							SQL = SQL & "@IND_OPER = " & aspas(Me.IND_OPER) & ","
							SQL = SQL & "@COD_MOD = " & aspas(Me.TipoDocumento) & ","
							SQL = SQL & "@IND_EMIT = " & aspas(mIND_EMIT) & ","
							SQL = SQL & "@COD_PART = " & aspas(mCOD_PART) & ","
							SQL = SQL & "@SER = " & aspas(mSER) & ","
							SQL = SQL & "@NUM_DOC = " & Val(mNUM_DOC) & ","
							SQL = SQL & "@Origem  = 'I'"
							Me.cmd.CommandTimeout = 1200
							Me.cmd.CommandText = SQL
							Me.cmd.ExecuteNonQuery()

							SQL = "DELETE Buffer_C100_Alteracao_Escrituracao"
							SQL = SQL & " WHERE Ano = " & Val(Me.Ano)
							SQL = SQL & " AND Mes = " & Val(Me.Mes)
							SQL = SQL & " AND IND_OPER = " & aspas(Me.IND_OPER)
							SQL = SQL & " AND COD_PART = " & aspas(mCOD_PART)
							SQL = SQL & " AND COD_MOD = " & aspas(Me.TipoDocumento)
							SQL = SQL & " AND SER = " & aspas(mSER)
							SQL = SQL & " AND NUM_DOC = " & Val(mNUM_DOC)
							SQL = SQL & " AND CaixaEntrada = " & aspas(Me.CaixaEntrada)
							Me.cmd.CommandText = SQL
							Me.cmd.ExecuteNonQuery()

						Catch ex As Exception
							Throw New Exception("Erro na PrTurboSPEDValidarDOC: " & ex.Message & " - " & SQL)
						End Try
					Catch ex As Exception
						Throw New Exception("Erro na PrTurboSPEDSalvarNFCom: " & ex.Message & " - " & SQL)
					End Try
				Else
					Dim mCOD_PART As String
					Dim mSER As String
					Dim mNUM_DOC As String
					Dim mIND_EMIT As String
					mCOD_PART = ""
					mSER = ""
					mNUM_DOC = ""
					mIND_EMIT = ""

					' Every other model, including 55, goes through PrTurboSPEDSalvarDOC with
					' emitter, series and number from the grid, then through the same validate and
					' buffer-clearing steps as models 66 and 62.
					SQL = "Exec PrTurboSPEDSalvarDOC "
					SQL = SQL & "@CaixaEntrada = " & aspas(Me.CaixaEntrada) & ","
					SQL = SQL & "@Ano = " & Val(Me.Ano) & ","
					SQL = SQL & "@Mes = " & Val(Me.Mes) & ","
					SQL = SQL & "@IND_OPER = " & aspas(Me.IND_OPER) & ","
					SQL = SQL & "@COD_MOD = " & aspas(Me.TipoDocumento) & ","
					SQL = SQL & "@CNPJCPFEmitente = " & aspas(Me.DataGridView1.SelectedRows(i).Cells.Item("CNPJCPFEmitente").Value.ToString.Trim) & ","
					SQL = SQL & "@Serie = " & aspas(Me.DataGridView1.SelectedRows(i).Cells.Item("Serie").Value.ToString.Trim) & ","
					SQL = SQL & "@Numero = " & Val(Me.DataGridView1.SelectedRows(i).Cells.Item("Numero").Value.ToString.Trim) & ","
					SQL = SQL & "@UsuarioImpSPED = " & aspas(Diversos.UsuarioLogin.Trim)
					Try
						Me.cmd.CommandTimeout = 1200
						Me.cmd.CommandText = SQL
						Me.RS = Me.cmd.ExecuteReader

						If Me.RS.Read Then
							mCOD_PART = Me.RS.Item("COD_PART").ToString.Trim
							mSER = Me.RS.Item("SER").ToString.Trim
							mNUM_DOC = Me.RS.Item("NUM_DOC").ToString.Trim
							mIND_EMIT = Me.RS.Item("IND_EMIT").ToString.Trim
						End If
						Me.RS.Close()
						Try
							SQL = "Exec PrTurboSPEDValidarDOC "
							SQL = SQL & "@CaixaEntrada = " & aspas(Me.CaixaEntrada) & ","
							SQL = SQL & "@Ano = " & Val(Me.Ano) & ","
							SQL = SQL & "@Mes = " & Val(Me.Mes) & ","
							SQL = SQL & "@IND_OPER = " & aspas(Me.IND_OPER) & ","
							SQL = SQL & "@COD_MOD = " & aspas(Me.TipoDocumento) & ","
							SQL = SQL & "@IND_EMIT = " & aspas(mIND_EMIT) & ","
							SQL = SQL & "@COD_PART = " & aspas(mCOD_PART) & ","
							SQL = SQL & "@SER = " & aspas(mSER) & ","
							SQL = SQL & "@NUM_DOC = " & Val(mNUM_DOC) & ","
							SQL = SQL & "@Origem  = 'I'"
							Me.cmd.CommandTimeout = 1200
							Me.cmd.CommandText = SQL
							Me.cmd.ExecuteNonQuery()

							SQL = "DELETE Buffer_C100_Alteracao_Escrituracao"
							SQL = SQL & " WHERE Ano = " & Val(Me.Ano)
							SQL = SQL & " AND Mes = " & Val(Me.Mes)
							SQL = SQL & " AND IND_OPER = " & aspas(Me.IND_OPER)
							SQL = SQL & " AND COD_PART = " & aspas(mCOD_PART)
							SQL = SQL & " AND COD_MOD = " & aspas(Me.TipoDocumento)
							SQL = SQL & " AND SER = " & aspas(mSER)
							SQL = SQL & " AND NUM_DOC = " & Val(mNUM_DOC)
							SQL = SQL & " AND CaixaEntrada = " & aspas(Me.CaixaEntrada)
							Me.cmd.CommandText = SQL
							Me.cmd.ExecuteNonQuery()

						Catch ex As Exception
							Throw New Exception("Erro na PrTurboSPEDValidarDOC: " & ex.Message & " - " & SQL)
						End Try
					Catch ex As Exception
						Throw New Exception("Erro na PrTurboSPEDSalvarDOC: " & ex.Message & " - " & SQL)
					End Try
				End If
				' Value follows the zero-based index, so it equals Maximum on the last row.
				Me.ProgressBar1.Value = i
				Application.DoEvents()
			Next

			' A non-empty mMsg is shown and then an exception is thrown, which sends control to
			' the general handler with "Processamento Interrompido" and skips the competence
			' update.
			If mMsg.Trim.Length <> 0 Then
				Dim f As New frmMsg
				f.Texto = mMsg
				f.ShowDialog()
				Throw New Exception("Processamento Interrompido")
			End If
			Me.lblStatus.Text = "Validando os Registros ..."
			Application.DoEvents()

			' One TSPEDCompetencia call passes a column name chosen by model and direction. Models
			' 2D and 65 use DtUltIntegracaoECF, 55 uses the XML entry or exit column according to
			' IND_OPER, and 59 uses the ECF column. Models 57 and 67 update only when IND_OPER is
			' "0", and all remaining models, including 62 and 66, use the NF entry or exit column.
			If Me.TipoDocumento = "2D" Or Me.TipoDocumento = "65" Then
				Dim MyTSPEDCompetencia As New TORROREXFuncoes.TSPEDCompetencia(Diversos.ConnectionStringDB)
				MyTSPEDCompetencia.AtualizaStatusAcaoCompetencia(Me.CaixaEntrada, Me.Ano, Me.Mes, Diversos.UsuarioLogin, True, False, "DtUltIntegracaoECF")
			ElseIf Me.TipoDocumento = "55" Or Me.TipoDocumento = "59" Then

				Me.ProgressBar1.Visible = True
				Me.ProgressBar1.Maximum = Me.DataGridView1.SelectedRows.Count - 1
				Me.lblStatus.Text = "Gerando registros E111/E113 ..."
				Me.lblStatus.Visible = True
				Application.DoEvents()
				' Before the status update, models 55 and 59 may rebuild E111 records for the
				' competence.
				Dim mE111 As New TORROREXFuncoes.E111(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB, Diversos.ConnectionStringDB, Me.CaixaEntrada)
				mE111.ANO = Me.Ano
				mE111.MES = Me.Mes
				' ReconstituiRegistroE111Geral runs only when at least one of the six adjustment
				' codes is non-blank; if all six are blank, it is skipped.
				If Me.COD_AJ_APUR_ENTRADA.Trim <> "" Or _
				   Me.COD_AJ_APUR.Trim <> "" Or _
				   Me.COD_AJ_APUR_13.Trim <> "" Or _
				   Me.COD_AJ_APUR_19.Trim <> "" Or _
				   Me.COD_AJ_APUR_36.Trim <> "" Or _
				   Me.COD_AJ_APUR_37.Trim <> "" Then
					mE111.ReconstituiRegistroE111Geral()

				End If
				If Me.TipoDocumento = "59" Then
					Dim MyTSPEDCompetencia As New TORROREXFuncoes.TSPEDCompetencia(Diversos.ConnectionStringDB)
					MyTSPEDCompetencia.AtualizaStatusAcaoCompetencia(Me.CaixaEntrada, Me.Ano, Me.Mes, Diversos.UsuarioLogin, True, False, "DtUltIntegracaoECF")
				ElseIf Me.IND_OPER = "0" Then
					Dim MyTSPEDCompetencia As New TORROREXFuncoes.TSPEDCompetencia(Diversos.ConnectionStringDB)
					MyTSPEDCompetencia.AtualizaStatusAcaoCompetencia(Me.CaixaEntrada, Me.Ano, Me.Mes, Diversos.UsuarioLogin, True, False, "DtUltIntegracaoXMLEnt")
				Else
					Dim MyTSPEDCompetencia As New TORROREXFuncoes.TSPEDCompetencia(Diversos.ConnectionStringDB)
					MyTSPEDCompetencia.AtualizaStatusAcaoCompetencia(Me.CaixaEntrada, Me.Ano, Me.Mes, Diversos.UsuarioLogin, True, False, "DtUltIntegracaoXMLSai")
				End If
			ElseIf Me.TipoDocumento = "57" Or Me.TipoDocumento = "67" Then
				' For models 57 and 67 with any IND_OPER other than "0", no competence status is
				' updated.
				If Me.IND_OPER = "0" Then
					Dim MyTSPEDCompetencia As New TORROREXFuncoes.TSPEDCompetencia(Diversos.ConnectionStringDB)
					MyTSPEDCompetencia.AtualizaStatusAcaoCompetencia(Me.CaixaEntrada, Me.Ano, Me.Mes, Diversos.UsuarioLogin, True, False, "DtUltIntegracaoCTEEnt")
				End If
			Else
				If Me.IND_OPER = "0" Then
					Dim MyTSPEDCompetencia As New TORROREXFuncoes.TSPEDCompetencia(Diversos.ConnectionStringDB)
					MyTSPEDCompetencia.AtualizaStatusAcaoCompetencia(Me.CaixaEntrada, Me.Ano, Me.Mes, Diversos.UsuarioLogin, True, False, "DtUltIntegracaoNFEnt")
				Else
					Dim MyTSPEDCompetencia As New TORROREXFuncoes.TSPEDCompetencia(Diversos.ConnectionStringDB)
					MyTSPEDCompetencia.AtualizaStatusAcaoCompetencia(Me.CaixaEntrada, Me.Ano, Me.Mes, Diversos.UsuarioLogin, True, False, "DtUltIntegracaoNFSai")
				End If
			End If
			Me.Cursor = Cursors.Default
			MsgBox("Fim do Processamento", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
			' Both handlers are called directly to refresh the form after a successful import;
			' cmbStatus_SelectedIndexChanged receives Nothing for sender and e.
			btnStatusTipoDocumento_Click(sender, e)
			Call Me.cmbStatus_SelectedIndexChanged(Nothing, Nothing)
		Catch ex As OleDb.OleDbException
			MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")
			Exit Sub
		Catch ex As Exception
			MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")
			Exit Sub
		Finally
			Me.Cursor = Cursors.Default
			Me.ProgressBar1.Visible = False
			Me.lblStatus.Text = ""
			Me.lblStatus.Visible = False
			Me.DataGridView1.Enabled = True
			If Me.DB.State = ConnectionState.Open Then Me.DB.Close()
		End Try
	End Sub
End Class
