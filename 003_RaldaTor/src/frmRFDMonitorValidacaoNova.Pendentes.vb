Partial Public Class frmRFDMonitorValidacaoNova
    Inherits System.Windows.Forms.Form

    ' Left out of the build: this handler opens frmRFDCalculoGNRE, a screen that stands in no
    ' file of the project. Moved here verbatim, from frmRFDMonitorValidacaoNova.TipoCertificado.vb.

    ' from frmRFDMonitorValidacaoNova.TipoCertificado.vb
    ''' <summary>
    ''' Runs the ST calculation, checks each item and shows every problem found. If there are none,
    ''' it saves the supplier product links and opens the calculation screen.
    ''' </summary>
    Private Sub btnCalcularGNRE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalcularGNRE.Click
        If txtCNPJCPFEmitente.Text.Trim.Length = 0 Or txtSerie.Text.Trim.Length = 0 Or txtNumero.Text.Trim.Length = 0 Or DataGridItens.Rows.Count = 0 Then
            MsgBox("Nenhuma Nota com Itens Foi Selecionada!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        ' The masked text must parse as a date; a partly filled mask fails.
        If IsDate(txtDataEntradaSaidaApuracao.Text) = False Then
            MsgBox("Data de Entrada Não Informada!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        Dim ValorStCalculado As String = ""
        ' This runs on every click, before the item checks and even when they fail. It reads the
        ' date from txtDataEntradaSaida, which mirrors the apuração field.
        Funcoes.CalculaValorICMSSTComparaGNRE(MySettingsConnectionStringSPED, IndAtiv, txtDataEntradaSaida.Text, UFCaixaEntrada, txtCNPJCPFEmitente.Text.Trim, txtUFEmitente.Text.Trim, DataGridItens, ValorStCalculado, False)
        Dim Cont As Integer
        Dim CodigoEanProdutoEfetivadoInvalido As String = ""
        Dim UsoNFEntradaInvalido As String = ""
        Dim ItemErros As String = ""
        Dim Cfop As String = ""
        Dim CstStInvalidoAlertar As String = ""
        Dim Finalidade As String = ""
        Dim CodigoProdutosInvalido As String = ""
        Dim CpParaCalculaGnre As Boolean = False
        For Cont = 0 To DataGridItens.Rows.Count - 1
            If DataGridItens.Rows(Cont).Cells("CodigoProdutoEfetivado").Value.ToString.Trim.Length = 0 Then
                CodigoEanProdutoEfetivadoInvalido &= DataGridItens.Rows(Cont).Cells("CodigoProduto").Value.ToString.Trim & ","
            End If
            If Val(DataGridItens.Rows(Cont).Cells("UsoNFEntrada").Value.ToString.Trim) = 0 Then
                UsoNFEntradaInvalido &= DataGridItens.Rows(Cont).Cells("CodigoProduto").Value.ToString.Trim & ","
            End If
            ' A CFOP starting with 69 is rejected unless it is exactly 6910 or 6949.
            If Mid(DataGridItens.Rows(Cont).Cells("CFOPItem").Value.ToString.Trim, 1, 2) = "69" And DataGridItens.Rows(Cont).Cells("CFOPItem").Value.ToString.Trim <> "6910" And DataGridItens.Rows(Cont).Cells("CFOPItem").Value.ToString.Trim <> "6949" Then
                Cfop &= DataGridItens.Rows(Cont).Cells("CodigoProdutoEfetivado").Value.ToString.Trim & ","
            End If
            ' Items with purpose code 4 block the calculation.
            If DataGridItens.Rows(Cont).Cells("FinalidadeNFE").Value.ToString.Trim = "4" Then
                Finalidade &= DataGridItens.Rows(Cont).Cells("FinalidadeNFE").Value.ToString.Trim & ","
            End If

            If DataGridItens.Rows(Cont).Cells("CSTUsadoCalculo").Value.ToString.Trim = "60" Then
                ' One item with CST 60 is enough to allow the calculation; the other items are
                ' only collected for the message below.
                CpParaCalculaGnre = True
            Else
                CodigoProdutosInvalido &= DataGridItens.Rows(Cont).Cells("CodigoProdutoEfetivado").Value.ToString.Trim & ","
            End If

        Next

        ' The links are saved and the calculation screen opens only if every list is empty, at
        ' least one item has CST 60 and the inbox UF differs from the public field UFEmitente (not
        ' txtUFEmitente). Otherwise only messages are shown.
        If CodigoEanProdutoEfetivadoInvalido.Trim.Length <> 0 Or UsoNFEntradaInvalido.Trim.Length <> 0 Or CstStInvalidoAlertar.Trim.Length <> 0 Or Finalidade.Trim.Length <> 0 Or Cfop.Trim.Length <> 0 Or CpParaCalculaGnre = False Or UFCaixaEntrada = UFEmitente Then
            ItemErros = ""
            If CodigoEanProdutoEfetivadoInvalido.Trim.Length <> 0 Then
                ItemErros = "Inconsistências dos Itens:"
                ' Drops the trailing comma added by the loop.
                CodigoEanProdutoEfetivadoInvalido = CodigoEanProdutoEfetivadoInvalido.Trim.Substring(0, CodigoEanProdutoEfetivadoInvalido.Trim.Length - 1)
                ItemErros &= vbCrLf & vbCrLf & "Código(s) do(s) produto(s) a ser(em) efetivado(s) inválido(s) para o(s) produto(s): " & CodigoEanProdutoEfetivadoInvalido
                MsgBox(ItemErros, MsgBoxStyle.Exclamation, "MENSAGEM")
            End If
            If UsoNFEntradaInvalido.Trim.Length <> 0 Then
                ItemErros = "Inconsistências dos Itens:"
                UsoNFEntradaInvalido = UsoNFEntradaInvalido.Trim.Substring(0, UsoNFEntradaInvalido.Trim.Length - 1)
                ItemErros &= vbCrLf & vbCrLf & "UsoNFEntrada do(s) produto(s) a ser(em) efetivado(s) inválido(s) para o(s) produto(s): " & UsoNFEntradaInvalido
                MsgBox(ItemErros, MsgBoxStyle.Exclamation, "MENSAGEM")
            End If
            If UFCaixaEntrada = UFEmitente Then
                ItemErros &= vbCrLf & vbCrLf & "Calculo da GNRE somente para notas InterEstaduais!"
                MsgBox(ItemErros, MsgBoxStyle.Exclamation, "MENSAGEM")
            End If

            If CstStInvalidoAlertar.Trim.Length <> 0 Then
                ItemErros = "Inconsistências dos Itens:"
                CstStInvalidoAlertar = CstStInvalidoAlertar.Trim.Substring(0, CstStInvalidoAlertar.Trim.Length - 1)
                ItemErros &= vbCrLf & vbCrLf & "O valor de ST do(s) produto(s) a ser(em) efetivado(s) inválido(s)! Produtos: " & CstStInvalidoAlertar
                MsgBox(ItemErros, MsgBoxStyle.Exclamation, "MENSAGEM")
            End If
            If Finalidade.Trim.Length <> 0 Then
                ' The message shows the purpose taken from the first row, whichever row matched.
                ItemErros = "Finalidade da NFE inválido! Finalidade " & DataGridItens.Rows(0).Cells("FinalidadeNFE").Value.ToString.Trim
                MsgBox(ItemErros, MsgBoxStyle.Exclamation, "MENSAGEM")
            End If
            If Cfop.Trim.Length <> 0 Then
                ItemErros = "Inconsistências dos Itens:"
                Cfop = Cfop.Trim.Substring(0, Cfop.Trim.Length - 1)
                ItemErros &= vbCrLf & vbCrLf & "CFOP Inválida! Produtos: " & Cfop
                MsgBox(ItemErros, MsgBoxStyle.Exclamation, "MENSAGEM")
            End If

            If CpParaCalculaGnre = False Then
                ItemErros = "Inconsistências dos Itens:"
                ' This point is reached only when no item had CST 60, so every row added a code
                ' and a comma, and the string has a comma to drop.
                CodigoProdutosInvalido = CodigoProdutosInvalido.Trim.Substring(0, CodigoProdutosInvalido.Trim.Length - 1)
                ItemErros &= vbCrLf & vbCrLf & "Produtos não Pertencem a Substituição Tributaria." & vbCrLf & "Código dos Produtos: " & CodigoProdutosInvalido
                MsgBox(ItemErros, MsgBoxStyle.Exclamation, "MENSAGEM")
            End If

        Else

            Dim ComandoSelect As String = ""
            Dim ConexaoDB2 As New System.Data.OleDb.OleDbConnection
            Dim Comando2 As New OleDb.OleDbCommand

            ' The SPED base is used only for NFE documents with UsarBaseFisicaSPED set; everything
            ' else goes to the DB2 connection.
            If UsarBaseFisicaSPED = True And TipoXML = "NFE" Then
                ConexaoDB2.ConnectionString = MySettingsConnectionStringSPED
            Else
                ConexaoDB2.ConnectionString = ConnectionStringDB2
            End If
            Comando2.Connection = ConexaoDB2
            Comando2.CommandTimeout = 60
            Try
                If ConexaoDB2.State = System.Data.ConnectionState.Closed Then
                    ConexaoDB2.Open()
                End If
                Dim i As Integer
                Dim Dr2 As OleDbDataReader
                Dim v_FatorConvEstoque As String
                Dim v_Produto As String
                Dim v_UsoNFEntrada As String
                Dim v_ProdutoEncontrado As Boolean
                Dim v_AlterarProdutoEmitente As Boolean
                For i = 0 To DataGridItens.Rows.Count - 1

                    'GRAVAR PRODUTO EMITENTE ANTES DE EXIBIR A GNRE

                    v_Produto = ""
                    v_FatorConvEstoque = ""
                    v_UsoNFEntrada = ""
                    v_ProdutoEncontrado = False

                    ' Rows missing the emitter CNPJ, product code, unit or effective code are
                    ' skipped without a message.
                    If Me.txtCNPJCPFEmitente.Text.Trim.Length <> 0 And DataGridItens.Rows(i).Cells("CodigoProduto").Value.ToString.Trim.Length <> 0 And DataGridItens.Rows(i).Cells("Unidade").Value.ToString.Trim.Length <> 0 And DataGridItens.Rows(i).Cells("CodigoProdutoEfetivado").Value.ToString.Trim.Length <> 0 Then
                        ' OleDb parameters are positional: each AddWithValue must come in the same
                        ' order as its "?" in the text, here and in the update and insert below.
                        ' Values spliced into the text take no slot.
                        Comando2.Parameters.Clear()
                        ComandoSelect = "select Produto, FatorConvEstoque = isnull(FatorConvEstoque,0), UsoNFEntrada"
                        ComandoSelect &= " from ProdutoEmitente with (NOLOCK)"
                        ' The same literal appears in the select, update and insert; change all
                        ' three together or the update will miss the row found here.
                        ComandoSelect &= " where cnpjcpfMandatorio = '99999999999999'"
                        ComandoSelect &= " and cnpjcpf = ?"
                        ' The CNPJ is passed untrimmed in all three statements, so they compare
                        ' the same key.
                        Comando2.Parameters.AddWithValue("?", Me.txtCNPJCPFEmitente.Text)
                        ComandoSelect &= " and ProdutoEmitente = ?"
                        Comando2.Parameters.AddWithValue("?", DataGridItens.Rows(i).Cells("CodigoProduto").Value.ToString.Trim)
                        ' The CaixaEntrada filter depends on UsarBaseFisicaSPED alone, while the
                        ' connection above also depends on TipoXML. The update and insert follow
                        ' the same rule.
                        If UsarBaseFisicaSPED = False Then
                            ComandoSelect &= " and CaixaEntrada = ?"
                            ' A non-blank MinhaCaixaEntradaBaseRelacionaProduto replaces
                            ' Identificacao as the inbox key. The update and insert make the same
                            ' choice, so they hit the row this select looks for.
                            If MinhaCaixaEntradaBaseRelacionaProduto.Trim.Length = 0 Then
                                Comando2.Parameters.AddWithValue("?", Me.Identificacao)
                            Else
                                Comando2.Parameters.AddWithValue("?", Me.MinhaCaixaEntradaBaseRelacionaProduto)
                            End If
                        End If
                        Comando2.CommandText = ComandoSelect
                        Dr2 = Comando2.ExecuteReader
                        If Dr2.Read = True Then
                            v_ProdutoEncontrado = True
                            v_Produto = Dr2.Item("Produto").ToString.Trim
                            v_FatorConvEstoque = Dr2.Item("FatorConvEstoque").ToString.Trim
                            v_UsoNFEntrada = Dr2.Item("UsoNFEntrada").ToString.Trim
                        End If
                        Dr2.Close()

                        If v_ProdutoEncontrado = True Then
                            v_AlterarProdutoEmitente = False
                            ' Codes are compared on at most 25 characters, case-insensitively,
                            ' because at most 25 are stored. A match still runs the update; it
                            ' only decides whether UsuarioAlteracao is also written.
                            If v_Produto.Trim.ToUpper = Mid(DataGridItens.Rows(i).Cells("CodigoProdutoEfetivado").Value.ToString.Trim, 1, 25).ToUpper.Trim And Funcoes.SQLDecimal(v_FatorConvEstoque) = Funcoes.SQLDecimal(DataGridItens.Rows(i).Cells("FatorConvEstoque").Value.ToString.Trim) And v_UsoNFEntrada = DataGridItens.Rows(i).Cells("UsoNFEntrada").Value.ToString.Trim Then
                                'ok
                            Else
                                v_AlterarProdutoEmitente = True
                            End If
                            Comando2.Parameters.Clear()
                            ComandoSelect = "update ProdutoEmitente set "
                            ComandoSelect &= "Produto = ?,"
                            Comando2.Parameters.AddWithValue("?", Mid(DataGridItens.Rows(i).Cells("CodigoProdutoEfetivado").Value.ToString.Trim, 1, 25))
                            ComandoSelect &= "DataHoraRelacionamento = GetDate(),"
                            ComandoSelect &= "Usuario = ?,"
                            Comando2.Parameters.AddWithValue("?", MySettingsUsuarioLogin)
                            ComandoSelect &= "UnidadeCompra = ?,"
                            Comando2.Parameters.AddWithValue("?", DataGridItens.Rows(i).Cells("Unidade").Value.ToString.Trim)
                            ComandoSelect &= "FatorConvEstoque = " & Funcoes.SQLDecimal(DataGridItens.Rows(i).Cells("FatorConvEstoque").Value.ToString.Trim) & ","
                            ComandoSelect &= "UsoNFEntrada = ?,"
                            Comando2.Parameters.AddWithValue("?", DataGridItens.Rows(i).Cells("UsoNFEntrada").Value.ToString.Trim)
                            ' Val reads leading digits only, so "000123" is written as 123 and
                            ' non-numeric text as 0.
                            ComandoSelect &= "UltimoNFE = " & Val(txtNumero.Text) & ","
                            ComandoSelect &= "Microcomputador = ?"
                            Comando2.Parameters.AddWithValue("?", WorkStation)
                            ' This optional slot comes before the where parameters, matching its
                            ' place in the text.
                            If v_AlterarProdutoEmitente = True Then
                                ComandoSelect &= ", UsuarioAlteracao = ?"
                                Comando2.Parameters.AddWithValue("?", MySettingsUsuarioLogin)
                            End If
                            ComandoSelect &= " where cnpjcpfMandatorio = '99999999999999'"
                            ComandoSelect &= " and cnpjcpf = ?"
                            Comando2.Parameters.AddWithValue("?", Me.txtCNPJCPFEmitente.Text)
                            ComandoSelect &= " and ProdutoEmitente = ?"
                            Comando2.Parameters.AddWithValue("?", DataGridItens.Rows(i).Cells("CodigoProduto").Value.ToString.Trim)
                            If UsarBaseFisicaSPED = False Then
                                ComandoSelect &= " and CaixaEntrada = ?"
                                If MinhaCaixaEntradaBaseRelacionaProduto.Trim.Length = 0 Then
                                    Comando2.Parameters.AddWithValue("?", Me.Identificacao)
                                Else
                                    Comando2.Parameters.AddWithValue("?", Me.MinhaCaixaEntradaBaseRelacionaProduto)
                                End If
                            End If
                        Else
                            Comando2.Parameters.Clear()
                            ComandoSelect = "insert into ProdutoEmitente ("
                            ComandoSelect &= "cnpjcpf,"
                            ComandoSelect &= "ProdutoEmitente,"
                            ComandoSelect &= "cnpjcpfMandatorio,"
                            ComandoSelect &= "Produto,"
                            ComandoSelect &= "DataHoraRelacionamento,"
                            ComandoSelect &= "Usuario,"
                            ComandoSelect &= "UsuarioAlteracao,"
                            ComandoSelect &= "UnidadeCompra,"
                            ComandoSelect &= "FatorConvEstoque,"
                            ComandoSelect &= "UsoNFEntrada,"
                            ComandoSelect &= "UltimoNFE,"
                            ComandoSelect &= "Microcomputador,"
                            ComandoSelect &= "Desativado"
                            If UsarBaseFisicaSPED = False Then
                                ComandoSelect &= ",CaixaEntrada"
                            End If
                            ComandoSelect &= ") values ("
                            ComandoSelect &= "?,"
                            Comando2.Parameters.AddWithValue("?", Me.txtCNPJCPFEmitente.Text)
                            ComandoSelect &= "?,"
                            Comando2.Parameters.AddWithValue("?", DataGridItens.Rows(i).Cells("CodigoProduto").Value.ToString.Trim)
                            ComandoSelect &= "'99999999999999',"
                            ComandoSelect &= "?,"
                            Comando2.Parameters.AddWithValue("?", Mid(DataGridItens.Rows(i).Cells("CodigoProdutoEfetivado").Value.ToString.Trim, 1, 25))
                            ComandoSelect &= "GetDate(),"
                            ComandoSelect &= "?,"
                            Comando2.Parameters.AddWithValue("?", MySettingsUsuarioLogin)
                            ComandoSelect &= "?,"
                            Comando2.Parameters.AddWithValue("?", MySettingsUsuarioLogin)
                            ComandoSelect &= "?,"
                            Comando2.Parameters.AddWithValue("?", DataGridItens.Rows(i).Cells("Unidade").Value.ToString.Trim)
                            ComandoSelect &= Funcoes.SQLDecimal(DataGridItens.Rows(i).Cells("FatorConvEstoque").Value.ToString.Trim) & ","
                            ComandoSelect &= "?,"
                            Comando2.Parameters.AddWithValue("?", DataGridItens.Rows(i).Cells("UsoNFEntrada").Value.ToString.Trim)
                            ComandoSelect &= Val(txtNumero.Text) & ","
                            ComandoSelect &= "?,"
                            Comando2.Parameters.AddWithValue("?", WorkStation)
                            ComandoSelect &= Funcoes.aspas("N")
                            If UsarBaseFisicaSPED = False Then
                                ComandoSelect &= ",?"
                                If MinhaCaixaEntradaBaseRelacionaProduto.Trim.Length = 0 Then
                                    Comando2.Parameters.AddWithValue("?", Me.Identificacao)
                                Else
                                    Comando2.Parameters.AddWithValue("?", Me.MinhaCaixaEntradaBaseRelacionaProduto)
                                End If
                            End If
                            ComandoSelect &= ")"
                        End If

                        System.Threading.Thread.Sleep(10)
                        Comando2.CommandText = ComandoSelect
                        Comando2.ExecuteNonQuery()
                    End If
                Next i
            Catch ex As Exception
                MsgBox(ex.ToString, MsgBoxStyle.Critical, "MENSAGEM")
                ' Each item is written as its own statement, so items saved before the failure
                ' stay saved, and the calculation screen is not opened.
                Exit Sub
            Finally
                If ConexaoDB2.State = System.Data.ConnectionState.Open Then
                    ConexaoDB2.Close()
                End If
            End Try

            Dim DtTable As System.Data.DataSet
            Dim frmGNRE As New frmRFDCalculoGNRE
            ' The grid must be bound to a DataSet here. Copy gives the calculation screen its own
            ' table, so changes made there do not reach this grid.
            DtTable = DataGridItens.DataSource
            frmGNRE.Tabela = DtTable.Tables(0).Copy
            frmGNRE.Text = "(05) - Visualizar Conteúdo da NFe"
            frmGNRE.MySettingsConnectionStringSPED = MySettingsConnectionStringSPED
            frmGNRE.IndAtiv = IndAtiv
            ' The calculation screen receives Identificacao, not
            ' MinhaCaixaEntradaBaseRelacionaProduto.
            frmGNRE.CaixaEntrada = Identificacao
            frmGNRE.NomeCaixaEntrada = NomeCaixaEntrada
            frmGNRE.UFCaixaEntrada = UFCaixaEntrada
            frmGNRE.CNPJCPFEmitente = txtCNPJCPFEmitente.Text.Trim
            frmGNRE.RazaoSocialEmitente = txtRazaoSocialEmitente.Text.Trim
            frmGNRE.UFEmitente = txtUFEmitente.Text.Trim
            frmGNRE.DataEmissaoNFE = DataEmissaoNFE.Trim
            frmGNRE.DataEntradaSaidaApuracao = txtDataEntradaSaidaApuracao.Text
            frmGNRE.Serie = txtSerie.Text.Trim
            frmGNRE.NumeroNFE = txtNumero.Text.Trim
            frmGNRE.ShowDialog()
        End If
    End Sub

End Class
