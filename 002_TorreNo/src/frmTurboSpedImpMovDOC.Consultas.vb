' Handles the refresh button by checking the selected document type, status and filters, then
' following one of two paths. For most statuses it builds a query and loads the rows into
' DataGridView1 through PopularGrid. For the "Intervenção" status it counts rows per error
' collection in the buffer error tables and fills cmbFiltroErros with those groups. Both paths
' share the form-level DB connection, the cmd command and the RS reader, opening the connection
' when needed and closing it in Finally.
Imports System.Data.OleDb

Partial Public Class frmTurboSpedImpMovDOC
    Inherits System.Windows.Forms.Form

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
		Dim DataInicialPatametro As String = ""
		Dim DataFinalPatametro As String = ""
		Dim i As Integer
		Dim Msg As String
		Dim NF As String = ""
		Dim aNF() As String

		' Runs the txtAte leave handler before any filter is read, so whatever it does to the date
		' boxes is applied first; DoEvents lets pending UI messages run.
		txtAte_Leave_LostFocus(sender, e)

		Application.DoEvents()

		' An empty TipoDocumento or the "<produtos & regras>" entry ends the click silently,
		' without a query or a message.
		If TipoDocumento.Trim.Length = 0 Then
			Exit Sub
		End If

		If cmbTipoDocumento.Text = "<produtos & regras>" Then
			Exit Sub
		End If

        ' Compares the Val of the two day boxes, so a non-numeric box counts as 0. With De 1 and
        ' Até 5 the gap is 4 > 2, so the message shows when every filter box is blank; with Até 3
        ' the gap is 2 and the query runs.
        If (TipoDocumento = "2D" Or TipoDocumento = "59" Or TipoDocumento = "65") And cmbStatus.Text = "Corretos" Then
			If (Val(txtAte.Text) - Val(txtDe.Text) > 2) And txtCodItem.Text.Trim.Length = 0 And txtNroNF.Text.Trim.Length = 0 And txtCHV_DOC.Text.Trim.Length = 0 And txtNR_SAT.Text.Trim.Length = 0 And txtCFOP.Text.Trim.Length = 0 And txtCSTPisCofins.Text.Trim.Length = 0 And txtNatRecFiltro.Text.Trim.Length = 0 And txtNCM.Text.Trim.Length = 0 Then
                MsgBox("Selecione Pelo Menos Um Filtro (Código Produto, Número do Documento, Chave de Acesso" & IIf(TipoDocumento = "59", ", Número do SAT ", "") & ", CFOP ou Natureza da Receita) ou uma faixa de no máximo 2 Dias no Filtro!", MsgBoxStyle.Exclamation, "MENSAGEM")
				Exit Sub
			End If
		End If

		' Type 2D requires txtDe whatever status is selected.
		If TipoDocumento = "2D" Then
			If txtDe.Text.Trim.Length = 0 Then
				MsgBox("Operações com ECFs exige um Dia ou Faixa de Dias no Filtro", MsgBoxStyle.Exclamation, "MENSAGEM")
				Exit Sub
			End If
		End If

		If cmbStatus.Text <> "Intervenção" Then

			' The four bracketed statuses pick a query builder by document type; any other
			' non-Intervenção status uses MontaSelectBuffer.
			If cmbStatus.Text = "<não importados>" Or cmbStatus.Text = "<importados>" Or cmbStatus.Text = "<excluidos não impedidos>" Or cmbStatus.Text = "<todos>" Then
				If TipoDocumento = "2D" Then
					SQL = MontaSelectECFs()
				ElseIf TipoDocumento = "59" Then
					SQL = MontaSelectSATs()
				Else

					' Types other than 2D and 59 need one of the two validation options checked
					' before MontaSelectNFs is called.
					If optFiltroNFENaoValidadas.Checked = False And optFiltroNFEValidadas.Checked = False Then
						MsgBox("Selecione Pelo Menos Um Filtro referente a Validação para os XMLs (Validadas/Não Validadas)", MsgBoxStyle.Information, "MENSAGEM")
						Exit Sub
					End If

					SQL = MontaSelectNFs()
				End If
			Else
				SQL = MontaSelectBuffer()
				' Only type 55 gets an ORDER BY appended, which relies on the buffer query using
				' alias a.
				If TipoDocumento = "55" Then
					SQL = SQL + " order by a.NUM_DOC, a.DT_DOC"
				End If
			End If

			PopularGrid(SQL, sender)
			' The ECF and SAT queries bind their values on the shared cmd; they go with that read only.
			cmd.Parameters.Clear()

			' The prefix line appears only for "<não importados>" and depends on
			' optSemTicketAberto.
			Msg = ""
			If cmbStatus.Text = "<não importados>" Then
				If optSemTicketAberto.Checked Then
                    Msg = "SOMENTE DOCUMENTOS SEM TICKETS ABERTOS FORAM SELECIONADOS!" & vbCrLf & vbCrLf
				Else
                    Msg = "TODOS OS DOCUMENTOS FORAM SELECIONADOS!" & vbCrLf & vbCrLf
				End If
			End If

            Msg = Msg & "Qtde de Registros na Grid: " & DataGridView1.Rows.Count
            MsgBox(Msg, MsgBoxStyle.Information, "MENSAGEM")

		Else

			AjustaTabsBotoes()

			Try

				LimpaGrid()

				If DB.State = ConnectionState.Closed Then DB.Open()

				cmbFiltroErros.Items.Clear()
				cmbFiltroErros.Items.Add("<todos>")
				btnAplicarFiltroErros.Enabled = False

				If TipoDocumento = "2D" Then

					' DefineRangeDatas is expected to fill both strings, which are then parsed
					' with CDate and quoted as yyyy/MM/dd. If a string stays empty, CDate throws
					' and the generic handler shows the message.
					DefineRangeDatas(DataInicialPatametro, DataFinalPatametro)

					' ECF errors are filtered on C405_DT_DOC in the error table itself, while the
					' other types test the date through an exists on their parent buffer table.
					SQL = "select ColecaoErros, Qtde = count(*) from Buffer_C400_Erros (nolock) "
					SQL = SQL + " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
					SQL = SQL + " and Ano = " & Funcoes.aspas(Ano)
					SQL = SQL + " and Mes = " & Funcoes.aspas(Mes)
					SQL = SQL + " and COD_MOD = " & Funcoes.aspas(TipoDocumento)
					SQL = SQL + " and C405_DT_DOC >= " & Funcoes.aspas(Format(CDate(DataInicialPatametro), "yyyy/MM/dd"))
					SQL = SQL + " and C405_DT_DOC <= " & Funcoes.aspas(Format(CDate(DataFinalPatametro), "yyyy/MM/dd"))
					SQL = SQL + " group by ColecaoErros"

				ElseIf TipoDocumento = "59" Then

					DefineRangeDatas(DataInicialPatametro, DataFinalPatametro)

					SQL = "select e.ColecaoErros, Qtde = count(*) from Buffer_C800_Erros e (nolock) "
					SQL = SQL + " where e.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
					SQL = SQL + " and e.Ano = " & Funcoes.aspas(Ano)
					SQL = SQL + " and e.Mes = " & Funcoes.aspas(Mes)

					' A single value becomes an equality on Val of the whole text, so "abc" turns
					' into = 0. A list like "12, abc, 0, 15" gives 12, 0, 0, 15; the zeros are
					' dropped and the trailing comma is trimmed, giving IN (12,15). A list of only
					' zeros adds no number condition.
					If txtNroNF.Text.Trim.Length <> 0 Then
						aNF = txtNroNF.Text.Trim.Split(","c)
						If aNF.Count = 1 Then
							SQL = SQL + " and e.NUM_CFE = " & Val(txtNroNF.Text.Trim)
						Else
							NF = ""
							For i = 0 To aNF.Count - 1
								If Val(aNF(i).Trim) <> 0 Then
									NF = NF & Val(aNF(i).Trim) & ","
								End If
							Next

							If NF.Trim.Length <> 0 Then
								NF = Mid(NF, 1, Len(NF) - 1)
								SQL = SQL & " and e.NUM_CFE IN (" & NF & ")"
							End If
						End If
					End If

					' Keeps only error rows whose matching C800 item has DT_DOC inside the range.
					SQL = SQL + " and exists ( select 1 from Buffer_C800 a (nolock)"
					SQL = SQL + "   where e.Ano = a.Ano"
					SQL = SQL + "   and e.Mes = a.Mes"
					SQL = SQL + "   and e.CaixaEntrada = a.CaixaEntrada"
					SQL = SQL + "   and e.CHV_CFE	= a.CHV_CFE"
					SQL = SQL + "   and e.NUM_CFE	= a.NUM_CFE"
					SQL = SQL + "   and e.COD_ITEM = a.COD_ITEM "

					SQL = SQL & "   and a.DT_DOC >= " & Funcoes.aspas(Format(CDate(DataInicialPatametro), "yyyy/MM/dd"))
					SQL = SQL & "   and a.DT_DOC <= " & Funcoes.aspas(Format(CDate(DataFinalPatametro), "yyyy/MM/dd"))

					SQL = SQL + ")"
					SQL = SQL + " group by e.ColecaoErros"

				Else

					DefineRangeDatas(DataInicialPatametro, DataFinalPatametro)

                    ' Other types are also narrowed by IND_OPER and by COD_MOD equal to the
                    ' selected type.
                    SQL = "select e.ColecaoErros, Qtde = count(*) from Buffer_C100_Erros e (nolock) "
					SQL = SQL + " where e.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
					SQL = SQL + " and e.Ano = " & Funcoes.aspas(Ano)
					SQL = SQL + " and e.Mes = " & Funcoes.aspas(Mes)
					SQL = SQL + " and e.IND_OPER = " & Funcoes.aspas(IND_OPER)
					SQL = SQL + " and e.COD_MOD = " & Funcoes.aspas(TipoDocumento)

                    If txtNroNF.Text.Trim.Length <> 0 Then
						aNF = txtNroNF.Text.Trim.Split(","c)
						If aNF.Count = 1 Then
							SQL = SQL + " and e.NUM_DOC = " & Val(txtNroNF.Text.Trim)
						Else
							NF = ""
							For i = 0 To aNF.Count - 1
								If Val(aNF(i).Trim) <> 0 Then
									NF = NF & Val(aNF(i).Trim) & ","
								End If
							Next

							If NF.Trim.Length <> 0 Then
								NF = Mid(NF, 1, Len(NF) - 1)
                                SQL = SQL & " and e.NUM_DOC IN (" & NF & ")"
							End If
						End If
					End If

					' Ties each error row to its C100 item by the full document key plus item code
					' and item number.
					SQL = SQL + " and exists ( select 1 from Buffer_C100 a (nolock)"
					SQL = SQL + "   where e.Ano = a.Ano"
					SQL = SQL + "   and e.Mes = a.Mes"
					SQL = SQL + "   and e.CaixaEntrada = a.CaixaEntrada"
                    SQL = SQL + "   and e.IND_OPER = a.IND_OPER"
                    SQL = SQL + "   and e.IND_EMIT = a.IND_EMIT"
                    SQL = SQL + "   and e.COD_PART = a.COD_PART"
                    SQL = SQL + "   and e.COD_MOD = a.COD_MOD"
                    SQL = SQL + "   and e.SER = a.SER"
                    SQL = SQL + "   and e.NUM_DOC = a.NUM_DOC"
                    SQL = SQL + "   and e.C170_COD_ITEM  = a.C170_COD_ITEM"
                    SQL = SQL + "   and e.C170_NUM_ITEM = a.C170_NUM_ITEM"

					' The date tested is DT_E_S, or DT_DOC when DT_E_S is null. For COD_SIT 01, 03
					' and 07 both bounds become the row's own DT_E_S, so such rows pass whatever
					' range is chosen when DT_E_S is set, and fail when it is null.
					SQL = SQL + "   and convert(date, isnull(a.DT_E_S, a.DT_DOC)) >= case when COD_SIT in ('01', '03', '07') then convert(date,a.DT_E_S) else " & Funcoes.aspas(Format(CDate(DataInicialPatametro), "yyyy/MM/dd")) & " end"
					SQL = SQL + "   and convert(date, isnull(a.DT_E_S, a.DT_DOC)) <= case when COD_SIT in ('01', '03', '07') then convert(date,a.DT_E_S) else " & Funcoes.aspas(Format(CDate(DataFinalPatametro), "yyyy/MM/dd")) & " end"
					SQL = SQL + ")"
					SQL = SQL + " group by e.ColecaoErros"
				End If

				' A timeout of 0 makes the command wait without limit.
				cmd.CommandTimeout = 0
				cmd.CommandText = SQL
				RS = cmd.ExecuteReader

				While RS.Read

					' The count is zero-padded to six digits, so 37 gives "(Qtde: 000037) ", a
					' 15-character prefix that PopularGrid strips with Substring(15). Counts above
					' 999999 print more digits and shift that offset.
					cmbFiltroErros.Items.Add("(Qtde: " & Format(Val(RS("Qtde").ToString.Trim), "000000") & ") " & RS("ColecaoErros").ToString.Trim)
					btnAplicarFiltroErros.Enabled = True

				End While

				RS.Close()

				If btnAplicarFiltroErros.Enabled = False Then
					cmbFiltroErros.Items.Clear()
				Else
					cmbFiltroErros.SelectedIndex = 0
				End If

			Catch ex As OleDbException
				MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
				Exit Sub
			Catch ex As Exception
				MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
				Exit Sub
			Finally
				If DB.State = ConnectionState.Open Then DB.Close()
			End Try

		End If

	End Sub

    ''' <summary>
    ''' Runs SQLString on the shared cmd and copies each column of each row into the "Tabela" table
    ''' by name. Columns added only by name are typed String, so values are stored as text. A
    ''' repeated column name makes Columns.Add throw, which lands in the generic handler.
    ''' </summary>
    Private Sub PopularGrid(ByVal SQLString As String, ByVal sender As System.Object)
		Dim ds As New DataSet
		Dim da As New OleDbDataAdapter
		Dim strColunaName As String
		Dim row As DataRow
		Dim table As DataTable
		Dim i, j As Integer

		AjustaTabsBotoes()

		Try

			LimpaGrid()

			' The connection is closed before its string is reset, because OleDb allows setting
			' ConnectionString only while the connection is closed.
			If DB.State = ConnectionState.Open Then DB.Close()
			DB.ConnectionString = Diversos.ConnectionStringDB

			If DB.State = ConnectionState.Closed Then DB.Open()

			' The form is disabled with a wait cursor for the whole read; Finally restores both
			' even after an error.
			Me.Cursor = Cursors.WaitCursor
			Me.Enabled = False

            lblStatus.Text = "Lendo Registros no Banco de Dados ..."
			lblStatus.Visible = True

			cmd.CommandTimeout = 1200
			cmd.CommandText = SQLString
			RS = cmd.ExecuteReader

			table = New DataTable("Tabela")

			For i = 0 To RS.FieldCount - 1
				strColunaName = RS.GetName(i)
				table.Columns.Add(strColunaName)
			Next

			While RS.Read

                lblStatus.Text = "Processando o Registro: " & table.Rows.Count + 1
				row = table.NewRow
				For j = 0 To RS.FieldCount - 1
					strColunaName = RS.GetName(j)
					row(strColunaName) = RS(j)
				Next
				table.Rows.Add(row)

				' DoEvents on each row lets the status label repaint, while the disabled form
				' blocks user input.
				Application.DoEvents()

			End While

			RS.Close()

			ds.Tables.Add(table)
			DataGridView1.DataSource = ds
			DataGridView1.DataMember = "Tabela"

			If DataGridView1.Columns.Count <> 0 Then
				FormataGrid2(sender)
                mnuEntrarDados.Enabled = True
                btnCopiarBase.Enabled = True
				btnCopiarProdutoParaProvavelPLU.Enabled = False
                btnCopiarValorIPI.Enabled = False

                ' The IPI button is enabled only when the selected group, after its 15-character
                ' count prefix, matches that exact error text. A non-empty text shorter than 15
                ' characters makes Substring throw, which is reported by the generic handler.
                If cmbFiltroErros.Text.Trim.Length <> 0 And cmbFiltroErros.Text.Trim <> "<todos>" Then
                    If cmbFiltroErros.Text.Trim.Substring(15) = "<Erro:> [Aliquota IPI] => Inválido para CST de IPI não Tributada." Then
                        btnCopiarValorIPI.Enabled = True
                    End If
                End If
			End If

			If cmbStatus.Text <> "<não importados>" And cmbStatus.Text <> "<importados>" And cmbStatus.Text <> "<excluidos não impedidos>" Then

				AjustaVisualizacaoColunas()

			End If

		Catch ex As OleDbException
			MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
			Exit Sub
		Catch ex As Exception
			MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
			Exit Sub
		Finally
			If DB.State = ConnectionState.Open Then DB.Close()
			Me.Cursor = Cursors.Default
			Me.Enabled = True
            lblStatus.Text = ""
			lblStatus.Visible = False
		End Try

	End Sub

End Class
