' One click handler, shared by the OK/Salvar button and the Voltar button, drives an annex screen
' of tax calculation. It first reads which activity is selected: a commerce check box, or one of
' the service radio options with its sub-options. From that it sets the form-level code Aba, the
' heading label and the visible columns of dtgAnexo1. The clicked button's caption then picks the
' mode. "Voltar" only adjusts the buttons. "Salvar" sends the companion grid TORROREXImpostoSN to
' CalculoSimplesNacional.SalvaAnexo1. Any other caption runs CalculaImposto and loads its results
' into dtgAnexo1 and TORROREXImpostoSN, whose rows are paired by a shared index. Aba, Anexo,
' CaixaEntrada and dtpCompetencia are shared form state, and Aba must be set before either call.
Imports System.Data.SqlClient
Imports TORROREXFuncoes.Conexao
Imports ValdaNo
Imports RaldaTor.Conexao
Imports TORROREXFuncoes.ClasseTORROREX
Imports RaldaTor.MonitorCentral
Imports System.Windows.Forms.VisualStyles

Partial Public Class frmCalculoSimplesNacional
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every click runs the activity block first, then the mode branch. So Aba, the label,
    ''' LimpaGrid and the column setup are recomputed even on Salvar and Voltar clicks, and on the
    ''' nested click raised after a save.
    ''' </summary>
    Private Sub btnOkAnexo1_Click(sender As System.Object, e As System.EventArgs) Handles btnOkAnexo1.Click, btnVoltarAnexo1.Click
        Dim RecordsetSTAnexo1 As DataSet
        Dim MySTAnexo1 As CalculoSimplesNacional
        Try
            ' Nothing in this handler enables btnCalcularTotais again, and that includes the early
            ' Exit Sub paths and the error paths.
            btnCalcularTotais.Enabled = False

            If pnlMotivoSuspCOFINS.Visible = True Then
                pnlMotivoSuspCOFINS.Visible = False
            End If

            ' The commerce and service blocks are tested separately. If both group boxes are
            ' visible, the service block runs second and its Aba value overrides "N"/"S".
            If gbSTAnexo1.Visible = True Then 'Comercio
                If ChkSemSt.Checked = True Then
                    ' Aba becomes "N" when ChkSemSt is checked and "S" otherwise. The same code
                    ' later goes to CalculaImposto and to SalvaAnexo1, so it decides which kind of
                    ' revenue is calculated and saved.
                    Aba = "N"
                    lblTexto.Text = "Revenda de mercadorias, exceto para o exterior, sem substituição tributária/tributação monofásica/antecipação com " & vbCrLf & "encerramento de tributação (o substituto tributário do ICMS deve utilizar essa opção)."

                    lblTexto.Location = New Point(142, 3)
                    ' Municipior and UFr are hidden in both branches before LimpaGrid, and the
                    ' commerce block below shows only the base and tax columns. The city/UF
                    ' columns therefore are not made visible here for commerce.
                    dtgAnexo1.Columns("Municipior").Visible = False
                    dtgAnexo1.Columns("UFr").Visible = False
                Else
                    Aba = "S"
                    lblTexto.Text = "Revenda de mercadorias, exceto para o exterior, com substituição tributária/tributação monofásica/antecipação com " & vbCrLf & "encerramento de tributação (o substituto tributário do ICMS deve utilizar essa opção)."

                    lblTexto.Location = New Point(142, 3)
                    dtgAnexo1.Columns("Municipior").Visible = False
                    dtgAnexo1.Columns("UFr").Visible = False
                End If

                LimpaGrid()

                ' The commerce view shows the calculation base, read-only, and all eight tax
                ' option columns, including ICMS, IPI and ISS.
                dtgAnexo1.Columns("BaseCalculo").Visible = True
                dtgAnexo1.Columns("BaseCalculo").ReadOnly = True
                dtgAnexo1.Columns("OpcaoCofins").Visible = True
                dtgAnexo1.Columns("colCSLL").Visible = True
                dtgAnexo1.Columns("colICMS").Visible = True
                dtgAnexo1.Columns("colINSS").Visible = True
                dtgAnexo1.Columns("colIRPJ").Visible = True
                dtgAnexo1.Columns("colPIS").Visible = True
                dtgAnexo1.Columns("colIPI").Visible = True
                dtgAnexo1.Columns("colISS").Visible = True

            End If

            If gbSTAnexo3.Visible = True Then 'Servico
                ' Each service radio button maps to its own Aba code. Option 1 uses "1" and shows
                ' COFINS and PIS along with CSLL, INSS and IRPJ. Option 2 (export) uses "2" and
                ' drops the COFINS and PIS columns.
                If rdbOpt1.Checked = True Then
                    Aba = "1"
                    lblTexto.Text = "Locação de bens móveis, exceto para o exterior."
                    lblTexto.Location = New Point(301, 11)

                    LimpaGrid()

                    dtgAnexo1.Columns("BaseCalculo").Visible = True
                    dtgAnexo1.Columns("BaseCalculo").ReadOnly = True
                    dtgAnexo1.Columns("OpcaoCofins").Visible = True
                    dtgAnexo1.Columns("colCSLL").Visible = True
                    dtgAnexo1.Columns("colINSS").Visible = True
                    dtgAnexo1.Columns("colIRPJ").Visible = True
                    dtgAnexo1.Columns("colPIS").Visible = True

                ElseIf rdbOpt2.Checked = True Then
                    Aba = "2"
                    lblTexto.Text = "Locação de bens móveis para o exterior."
                    lblTexto.Location = New Point(316, 11)

                    LimpaGrid()

                    dtgAnexo1.Columns("BaseCalculo").Visible = True
                    dtgAnexo1.Columns("BaseCalculo").ReadOnly = True
                    dtgAnexo1.Columns("colCSLL").Visible = True
                    dtgAnexo1.Columns("colINSS").Visible = True
                    dtgAnexo1.Columns("colIRPJ").Visible = True

                ElseIf rdbOpt3.Checked = True Then
                    ' Options 3, 4, 5 and 7 need a sub-option selected in cklbSubOpcoes and end
                    ' the handler when the selection compares equal to "". This method does not
                    ' assign Aba for them; the grid layout comes from AjustaGridSubOpcoesOptN
                    ' after LimpaGrid.
                    If cklbSubOpcoes.SelectedItem = "" Then
                        Exit Sub
                    End If
                    LimpaGrid()
                    AjustaGridSubOpcoesOpt3()

                ElseIf rdbOpt4.Checked = True Then
                    If cklbSubOpcoes.SelectedItem = "" Then
                        Exit Sub
                    End If
                    LimpaGrid()
                    AjustaGridSubOpcoesOpt4()

                ElseIf rdbOpt5.Checked = True Then
                    If cklbSubOpcoes.SelectedItem = "" Then
                        Exit Sub
                    End If
                    LimpaGrid()
                    AjustaGridSubOpcoesOpt5()

                ElseIf rdbOpt6.Checked = True Or rdbOpt8.Checked = True Then

                    ' Only option 6 needs a sub-option; option 8 goes ahead without one. The
                    ' non-short-circuit And still evaluates both sides, which here costs only two
                    ' property reads.
                    If cklbSubOpcoes.SelectedItem = "" And rdbOpt6.Checked = True Then
                        Exit Sub
                    End If

                    If rdbOpt8.Checked = True Then
                        Aba = "17"
                        lblTexto.Text = rdbOpt8.Text
                        lblTexto.Location = New Point(258, 11)
                    Else
                        ' Matching uses the exact item text, trailing period included. A
                        ' sub-option other than "Transporte." or "Comunicação." leaves Aba and
                        ' lblTexto as they were, yet the grid is still reset below.
                        If cklbSubOpcoes.SelectedItem = "Transporte." Then
                            Aba = "12"
                            lblTexto.Text = "Transporte."
                            lblTexto.Location = New Point(386, 11)
                        ElseIf cklbSubOpcoes.SelectedItem = "Comunicação." Then
                            Aba = "13"
                            lblTexto.Text = "Comunicação."
                            lblTexto.Location = New Point(386, 11)
                        End If
                    End If

                    LimpaGrid()

                    dtgAnexo1.Columns("BaseCalculo").Visible = True
                    dtgAnexo1.Columns("BaseCalculo").ReadOnly = True
                    dtgAnexo1.Columns("colCSLL").Visible = True
                    dtgAnexo1.Columns("colINSS").Visible = True
                    dtgAnexo1.Columns("colIRPJ").Visible = True

                ElseIf rdbOpt7.Checked = True Then
                    ' Option 7 follows the same guard-then-delegate pattern as options 3 to 5,
                    ' with AjustaGridSubOpcoesOpt7 setting the columns.
                    If cklbSubOpcoes.SelectedItem = "" Then
                        Exit Sub
                    End If
                    LimpaGrid()
                    AjustaGridSubOpcoesOpt7()

                End If
            End If

            ' The name test passes for both wired buttons, so the button Text picks the mode. A
            ' caption of "Salvar" goes to the save branch, "Voltar" adjusts the buttons and
            ' leaves, and any other caption adjusts the buttons and then recalculates.
            If (sender.name = "btnOkAnexo1" Or sender.name = "btnVoltarAnexo1") And (Not CType(sender, Button).Text = "Salvar") Then
                If CType(sender, Button).Text = "Voltar" Then
                    ' AjustaBtnVoltarSalvar gets the caption before the handler returns. No
                    ' calculation or save happens on a Voltar click.
                    AjustaBtnVoltarSalvar(Anexo, sender.text)
                    Exit Sub
                Else
                    ' This is the calculation path. The buttons are adjusted before CalculaImposto
                    ' runs, so they change even if the calculation then returns False.
                    AjustaBtnVoltarSalvar(Anexo, sender.text)
                End If

                RecordsetSTAnexo1 = New DataSet()
                MySTAnexo1 = New CalculoSimplesNacional()

                ' CalculaImposto fills RecordsetSTAnexo1 for the competência year and month, Anexo
                ' and Aba. When it returns False the handler leaves before any grid is cleared, so
                ' the earlier rows stay on screen.
                If MySTAnexo1.CalculaImposto(CaixaEntrada, dtpCompetencia.Value.Year, dtpCompetencia.Value.Month, MySettingsUsuarioLogin, RecordsetSTAnexo1, Anexo, Aba, False) = False Then
                    Exit Sub
                End If

                Try
                    ' All three grids are emptied first so that each Rows.Add in the loop below
                    ' lines up with index N. Without this, Rows(N) would address an older row
                    ' rather than the one just added.
                    If dtgAnexo1.Rows.Count > 0 Then
                        dtgAnexo1.Rows.Clear()
                    End If

                    If TORROREXImpostoSN.Rows.Count > 0 Then
                        TORROREXImpostoSN.Rows.Clear()
                    End If

                    If dtgMotivoSusp.Rows.Count > 0 Then
                        dtgMotivoSusp.Rows.Clear()
                    End If

                    Dim RecordsetSTAnexo1Table = RecordsetSTAnexo1.Tables(0)

                    ' An empty result table adds no rows, which leads to the zero-total branch
                    ' after the loops.
                    For N = 0 To RecordsetSTAnexo1.Tables(0).Rows.Count - 1
                        dtgAnexo1.Rows.Add()
                        ' Money is shown as text: two decimals, a leading zero, no parentheses for
                        ' negatives and digit grouping. For example, 1234.5 gives "R$ 1.234,50"
                        ' under a Brazilian culture. Separators follow the current culture.
                        dtgAnexo1.Rows(N).Cells("BaseCalculo").Value = "R$ " & FormatNumber(RecordsetSTAnexo1.Tables(0).Rows(N)("BaseCalculo"), 2, TriState.True, TriState.False, TriState.True)
                        dtgAnexo1.Rows(N).Cells("OpcaoCofins").Value = RecordsetSTAnexo1Table.Rows(N)("OpcaoCofins")
                        dtgAnexo1.Rows(N).Cells("colCSLL").Value = RecordsetSTAnexo1Table.Rows(N)("OpcaoCSLL")
                        dtgAnexo1.Rows(N).Cells("colICMS").Value = RecordsetSTAnexo1Table.Rows(N)("OpcaoICMS")
                        ' The grid column colINSS takes the result field OpcaoCPP, and the
                        ' suspension pass below also reads CPP fields for it.
                        dtgAnexo1.Rows(N).Cells("colINSS").Value = RecordsetSTAnexo1Table.Rows(N)("OpcaoCPP")
                        dtgAnexo1.Rows(N).Cells("colIRPJ").Value = RecordsetSTAnexo1Table.Rows(N)("OpcaoIRPJ")
                        dtgAnexo1.Rows(N).Cells("colPIS").Value = RecordsetSTAnexo1Table.Rows(N)("OpcaoPIS")
                        dtgAnexo1.Rows(N).Cells("colIPI").Value = RecordsetSTAnexo1Table.Rows(N)("OpcaoIPI")
                        dtgAnexo1.Rows(N).Cells("colISS").Value = RecordsetSTAnexo1Table.Rows(N)("OpcaoISS")
                        ' CodRegistro holds the loop index N, not a database key. The same N goes
                        ' into rCodigoRegistro below, and that shared value is the only link
                        ' between a dtgAnexo1 row and its TORROREXImpostoSN row.
                        dtgAnexo1.Rows(N).Cells("CodRegistro").Value = N
                        dtgAnexo1.Rows(N).Cells("Aliq").Value = RecordsetSTAnexo1Table.Rows(N)("AliquotaGeral")
                        dtgAnexo1.Rows(N).Cells("TotImposto").Value = "R$ " & FormatNumber(RecordsetSTAnexo1Table.Rows(N)("ValorTotalImposto"), 2, TriState.True, TriState.False, TriState.True)

                        ' Each dtgAnexo1 row gets one companion row in TORROREXImpostoSN, added in
                        ' the same order. That is why, for row N, the later search finds
                        ' rCodigoRegistro = N at position N.
                        TORROREXImpostoSN.Rows.Add()
                        TORROREXImpostoSN.Rows(TORROREXImpostoSN.Rows.Count - 1).Cells("rCodigoRegistro").Value = N

                        ' A UF that is blank after Trim falls back to BuscaUFPadrao(CaixaEntrada).
                        ' IIf evaluates both arguments, so BuscaUFPadrao is called for every row,
                        ' even when a UF is present.
                        dtgAnexo1.Rows(N).Cells("UFr").Value = IIf(RecordsetSTAnexo1Table.Rows(N)("UF").ToString.Trim = "", MySTAnexo1.BuscaUFPadrao(CaixaEntrada), RecordsetSTAnexo1Table.Rows(N)("UF").ToString.Trim)
                        ' PopulaColunaMun reads the UF back from the cell set on the previous
                        ' line, so these two steps must stay in this order.
                        PopulaColunaMun("UFr", N, CStr(dtgAnexo1.Rows(N).Cells("UFr").Value), RecordsetSTAnexo1Table.Rows(N)("CodigoCidade").ToString)
                        ' AtualizaValores runs only after every cell of the row has been filled,
                        ' so it sees the complete row.
                        AtualizaValores(dtgAnexo1.Rows(N))
                    Next

                    ' Only the local alias is released. The second pass reads the same data again
                    ' through RecordsetSTAnexo1.Tables(0).
                    RecordsetSTAnexo1Table = Nothing

                    ' This second pass copies the suspension details (motive, process, court, UF,
                    ' city, deposit) for each tax marked "Exigibilidade Suspensa". It matches the
                    ' TORROREXImpostoSN row by rCodigoRegistro = N and stops at the first match.
                    ' The match needs an exact text, so any other spelling or casing copies
                    ' nothing.
                    With RecordsetSTAnexo1.Tables(0)
                        For N = 0 To RecordsetSTAnexo1.Tables(0).Rows.Count - 1
                            'Exigibilidade Suspensa
                            If .Rows(N)("OpcaoCofins") = "Exigibilidade Suspensa" Then
                                ' The inner loop scans the companion grid for the row whose
                                ' rCodigoRegistro equals N. For N = 2 with rows tagged 0, 1, 2, it
                                ' checks indexes 0 and 1, copies at index 2, and exits.
                                For EXSUSP = 0 To TORROREXImpostoSN.Rows.Count - 1
                                    If N = TORROREXImpostoSN.Rows(EXSUSP).Cells("rCodigoRegistro").Value Then
                                        With TORROREXImpostoSN.Rows(EXSUSP)
                                            .Cells("rOpcaoCofinsSuspensaoMotivo").Value = RecordsetSTAnexo1.Tables(0).Rows(N)("OpcaoCofinsSuspensaoMotivo")
                                            .Cells("rOpcaoCofinsSuspensaoProcesso").Value = RecordsetSTAnexo1.Tables(0).Rows(N)("OpcaoCofinsSuspensaoProcesso")
                                            .Cells("rOpcaoCofinsSuspensaoVara").Value = RecordsetSTAnexo1.Tables(0).Rows(N)("OpcaoCofinsSuspensaoVara")
                                            .Cells("rOpcaoCofinsSuspensaoUF").Value = RecordsetSTAnexo1.Tables(0).Rows(N)("OpcaoCofinsSuspensaoUF")
                                            .Cells("rOpcaoCofinsSuspensaoCodigoCidade").Value = RecordsetSTAnexo1.Tables(0).Rows(N)("OpcaoCofinsSuspensaoCodigoCidade")
                                            .Cells("rOpcaoCofinsSuspensaoComDeposito").Value = RecordsetSTAnexo1.Tables(0).Rows(N)("OpcaoCofinsSuspensaoComDeposito")
                                        End With
                                        Exit For
                                    End If
                                Next
                            End If

                            'Exigibilidade Suspensa
                            If .Rows(N)("OpcaoCSLL") = "Exigibilidade Suspensa" Then
                                ' CSLL follows the COFINS pattern: the result field OpcaoCSLL
                                ' decides, and the six CSLL suspension fields go to the r-prefixed
                                ' cells of the matched row.
                                For EXSUSP = 0 To TORROREXImpostoSN.Rows.Count - 1
                                    If N = TORROREXImpostoSN.Rows(EXSUSP).Cells("rCodigoRegistro").Value Then
                                        With TORROREXImpostoSN.Rows(EXSUSP)
                                            .Cells("rOpcaoCSLLSuspensaoMotivo").Value = RecordsetSTAnexo1.Tables(0).Rows(N)("OpcaoCSLLSuspensaoMotivo")
                                            .Cells("rOpcaoCSLLSuspensaoProcesso").Value = RecordsetSTAnexo1.Tables(0).Rows(N)("OpcaoCSLLSuspensaoProcesso")
                                            .Cells("rOpcaoCSLLSuspensaoVara").Value = RecordsetSTAnexo1.Tables(0).Rows(N)("OpcaoCSLLSuspensaoVara")
                                            .Cells("rOpcaoCSLLSuspensaoUF").Value = RecordsetSTAnexo1.Tables(0).Rows(N)("OpcaoCSLLSuspensaoUF")
                                            .Cells("rOpcaoCSLLSuspensaoCodigoCidade").Value = RecordsetSTAnexo1.Tables(0).Rows(N)("OpcaoCSLLSuspensaoCodigoCidade")
                                            .Cells("rOpcaoCSLLSuspensaoComDeposito").Value = RecordsetSTAnexo1.Tables(0).Rows(N)("OpcaoCSLLSuspensaoComDeposito")
                                        End With
                                        Exit For
                                    End If
                                Next
                            End If

                            'Exigibilidade Suspensa
                            If .Rows(N)("OpcaoICMS") = "Exigibilidade Suspensa" Then
                                ' ICMS suspension details are copied only when the result text is
                                ' exactly "Exigibilidade Suspensa". Any other value leaves the
                                ' companion cells as Rows.Add created them.
                                For EXSUSP = 0 To TORROREXImpostoSN.Rows.Count - 1
                                    If N = TORROREXImpostoSN.Rows(EXSUSP).Cells("rCodigoRegistro").Value Then
                                        With TORROREXImpostoSN.Rows(EXSUSP)
                                            .Cells("rOpcaoICMSSuspensaoMotivo").Value = RecordsetSTAnexo1.Tables(0).Rows(N)("OpcaoICMSSuspensaoMotivo")
                                            .Cells("rOpcaoICMSSuspensaoProcesso").Value = RecordsetSTAnexo1.Tables(0).Rows(N)("OpcaoICMSSuspensaoProcesso")
                                            .Cells("rOpcaoICMSSuspensaoVara").Value = RecordsetSTAnexo1.Tables(0).Rows(N)("OpcaoICMSSuspensaoVara")
                                            .Cells("rOpcaoICMSSuspensaoUF").Value = RecordsetSTAnexo1.Tables(0).Rows(N)("OpcaoICMSSuspensaoUF")
                                            .Cells("rOpcaoICMSSuspensaoCodigoCidade").Value = RecordsetSTAnexo1.Tables(0).Rows(N)("OpcaoICMSSuspensaoCodigoCidade")
                                            .Cells("rOpcaoICMSSuspensaoComDeposito").Value = RecordsetSTAnexo1.Tables(0).Rows(N)("OpcaoICMSSuspensaoComDeposito")
                                        End With
                                        Exit For
                                    End If
                                Next
                            End If

                            'Exigibilidade Suspensa
                            If .Rows(N)("OpcaoCPP") = "Exigibilidade Suspensa" Then
                                ' The CPP suspension fields land in rOpcaoCPP* cells, even though
                                ' the visible grid shows this tax under colINSS.
                                For EXSUSP = 0 To TORROREXImpostoSN.Rows.Count - 1
                                    If N = TORROREXImpostoSN.Rows(EXSUSP).Cells("rCodigoRegistro").Value Then
                                        With TORROREXImpostoSN.Rows(EXSUSP)
                                            .Cells("rOpcaoCPPSuspensaoMotivo").Value = RecordsetSTAnexo1.Tables(0).Rows(N)("OpcaoCPPSuspensaoMotivo")
                                            .Cells("rOpcaoCPPSuspensaoProcesso").Value = RecordsetSTAnexo1.Tables(0).Rows(N)("OpcaoCPPSuspensaoProcesso")
                                            .Cells("rOpcaoCPPSuspensaoVara").Value = RecordsetSTAnexo1.Tables(0).Rows(N)("OpcaoCPPSuspensaoVara")
                                            .Cells("rOpcaoCPPSuspensaoUF").Value = RecordsetSTAnexo1.Tables(0).Rows(N)("OpcaoCPPSuspensaoUF")
                                            .Cells("rOpcaoCPPSuspensaoCodigoCidade").Value = RecordsetSTAnexo1.Tables(0).Rows(N)("OpcaoCPPSuspensaoCodigoCidade")
                                            .Cells("rOpcaoCPPSuspensaoComDeposito").Value = RecordsetSTAnexo1.Tables(0).Rows(N)("OpcaoCPPSuspensaoComDeposito")
                                        End With
                                        Exit For
                                    End If
                                Next
                            End If

                            'Exigibilidade Suspensa
                            If .Rows(N)("OpcaoIRPJ") = "Exigibilidade Suspensa" Then
                                For EXSUSP = 0 To TORROREXImpostoSN.Rows.Count - 1
                                    If N = TORROREXImpostoSN.Rows(EXSUSP).Cells("rCodigoRegistro").Value Then
                                        With TORROREXImpostoSN.Rows(EXSUSP)
                                            .Cells("rOpcaoIRPJSuspensaoMotivo").Value = RecordsetSTAnexo1.Tables(0).Rows(N)("OpcaoIRPJSuspensaoMotivo")
                                            .Cells("rOpcaoIRPJSuspensaoProcesso").Value = RecordsetSTAnexo1.Tables(0).Rows(N)("OpcaoIRPJSuspensaoProcesso")
                                            .Cells("rOpcaoIRPJSuspensaoVara").Value = RecordsetSTAnexo1.Tables(0).Rows(N)("OpcaoIRPJSuspensaoVara")
                                            .Cells("rOpcaoIRPJSuspensaoUF").Value = RecordsetSTAnexo1.Tables(0).Rows(N)("OpcaoIRPJSuspensaoUF")
                                            .Cells("rOpcaoIRPJSuspensaoCodigoCidade").Value = RecordsetSTAnexo1.Tables(0).Rows(N)("OpcaoIRPJSuspensaoCodigoCidade")
                                            .Cells("rOpcaoIRPJSuspensaoComDeposito").Value = RecordsetSTAnexo1.Tables(0).Rows(N)("OpcaoIRPJSuspensaoComDeposito")
                                        End With
                                        Exit For
                                    End If
                                Next
                            End If

                            'Exigibilidade Suspensa
                            If .Rows(N)("OpcaoPIS") = "Exigibilidade Suspensa" Then
                                For EXSUSP = 0 To TORROREXImpostoSN.Rows.Count - 1
                                    If N = TORROREXImpostoSN.Rows(EXSUSP).Cells("rCodigoRegistro").Value Then
                                        With TORROREXImpostoSN.Rows(EXSUSP)
                                            .Cells("rOpcaoPISSuspensaoMotivo").Value = RecordsetSTAnexo1.Tables(0).Rows(N)("OpcaoPISSuspensaoMotivo")
                                            .Cells("rOpcaoPISSuspensaoProcesso").Value = RecordsetSTAnexo1.Tables(0).Rows(N)("OpcaoPISSuspensaoProcesso")
                                            .Cells("rOpcaoPISSuspensaoVara").Value = RecordsetSTAnexo1.Tables(0).Rows(N)("OpcaoPISSuspensaoVara")
                                            .Cells("rOpcaoPISSuspensaoUF").Value = RecordsetSTAnexo1.Tables(0).Rows(N)("OpcaoPISSuspensaoUF")
                                            .Cells("rOpcaoPISSuspensaoCodigoCidade").Value = RecordsetSTAnexo1.Tables(0).Rows(N)("OpcaoPISSuspensaoCodigoCidade")
                                            .Cells("rOpcaoPISSuspensaoComDeposito").Value = RecordsetSTAnexo1.Tables(0).Rows(N)("OpcaoPISSuspensaoComDeposito")
                                        End With
                                        Exit For
                                    End If
                                Next
                            End If

                            'Exigibilidade Suspensa
                            If .Rows(N)("OpcaoIPI") = "Exigibilidade Suspensa" Then
                                For EXSUSP = 0 To TORROREXImpostoSN.Rows.Count - 1
                                    If N = TORROREXImpostoSN.Rows(EXSUSP).Cells("rCodigoRegistro").Value Then
                                        With TORROREXImpostoSN.Rows(EXSUSP)
                                            .Cells("rOpcaoIPISuspensaoMotivo").Value = RecordsetSTAnexo1.Tables(0).Rows(N)("OpcaoIPISuspensaoMotivo")
                                            .Cells("rOpcaoIPISuspensaoProcesso").Value = RecordsetSTAnexo1.Tables(0).Rows(N)("OpcaoIPISuspensaoProcesso")
                                            .Cells("rOpcaoIPISuspensaoVara").Value = RecordsetSTAnexo1.Tables(0).Rows(N)("OpcaoIPISuspensaoVara")
                                            .Cells("rOpcaoIPISuspensaoUF").Value = RecordsetSTAnexo1.Tables(0).Rows(N)("OpcaoIPISuspensaoUF")
                                            .Cells("rOpcaoIPISuspensaoCodigoCidade").Value = RecordsetSTAnexo1.Tables(0).Rows(N)("OpcaoIPISuspensaoCodigoCidade")
                                            .Cells("rOpcaoIPISuspensaoComDeposito").Value = RecordsetSTAnexo1.Tables(0).Rows(N)("OpcaoIPISuspensaoComDeposito")
                                        End With
                                        Exit For
                                    End If
                                Next
                            End If

                            'Exigibilidade Suspensa
                            If .Rows(N)("OpcaoISS") = "Exigibilidade Suspensa" Then
                                For EXSUSP = 0 To TORROREXImpostoSN.Rows.Count - 1
                                    If N = TORROREXImpostoSN.Rows(EXSUSP).Cells("rCodigoRegistro").Value Then
                                        With TORROREXImpostoSN.Rows(EXSUSP)
                                            .Cells("rOpcaoISSSuspensaoMotivo").Value = RecordsetSTAnexo1.Tables(0).Rows(N)("OpcaoISSSuspensaoMotivo")
                                            .Cells("rOpcaoISSSuspensaoProcesso").Value = RecordsetSTAnexo1.Tables(0).Rows(N)("OpcaoISSSuspensaoProcesso")
                                            .Cells("rOpcaoISSSuspensaoVara").Value = RecordsetSTAnexo1.Tables(0).Rows(N)("OpcaoISSSuspensaoVara")
                                            .Cells("rOpcaoISSSuspensaoUF").Value = RecordsetSTAnexo1.Tables(0).Rows(N)("OpcaoISSSuspensaoUF")
                                            .Cells("rOpcaoISSSuspensaoCodigoCidade").Value = RecordsetSTAnexo1.Tables(0).Rows(N)("OpcaoISSSuspensaoCodigoCidade")
                                            .Cells("rOpcaoISSSuspensaoComDeposito").Value = RecordsetSTAnexo1.Tables(0).Rows(N)("OpcaoISSSuspensaoComDeposito")
                                        End With
                                        Exit For
                                    End If
                                Next
                            End If
                        Next
                    End With

                    ' The competência year selects the totals routine. For example, 12/2017 uses
                    ' CalculaTotais and 01/2018 uses CalculaTotais2018, both with False.
                    If dtgAnexo1.Rows.Count <> 0 Then
                        If dtpCompetencia.Value.Year <= 2017 Then
                            CalculaTotais(False)
                        Else
                            CalculaTotais2018(False)
                        End If
                    Else
                        ' With no rows, no totals routine runs. Only the revenue label is reset to
                        ' zero here.
                        lblTotalReceitas.Text = "Total das Receitas: R$ 0,00"
                    End If
                Catch ex As Exception
                    ' A load error shows a critical message and ends the handler. The outer
                    ' Finally still runs and sets btnOkAnexo1's enabled state.
                    MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
                    Exit Sub
                End Try

            ElseIf CType(sender, Button).Text = "Salvar" Then
                ' Every row goes through AtualizaValores again before SalvaAnexo1 reads
                ' TORROREXImpostoSN, so edits made in the grid after loading are included.
                For N = 0 To dtgAnexo1.Rows.Count - 1
                    AtualizaValores(dtgAnexo1.Rows(N))
                Next

                Dim MySalvaAnexo1 As CalculoSimplesNacional
                MySalvaAnexo1 = New CalculoSimplesNacional()

                ' SalvaAnexo1 gets the companion grid and the Aba recomputed at the top of this
                ' same click. On False the handler ends with no message and no Voltar click.
                If Not MySalvaAnexo1.SalvaAnexo1(TORROREXImpostoSN, CaixaEntrada, dtpCompetencia.Value.Year, dtpCompetencia.Value.Month, Aba, Anexo) Then
                    Exit Sub
                End If

                ' PerformClick raises Click on btnVoltarAnexo1, which re-enters this handler. The
                ' activity block and the button-text branch run again, and the success message
                ' appears only after that nested call returns.
                btnVoltarAnexo1.PerformClick()
                MsgBox("Salvo com sucesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
            End If

        Catch ex As Exception
            ' Errors outside the load block, including those from the nested Voltar click, appear
            ' in a plain message box.
            MsgBox(ex.Message)
        Finally
            ' The Finally block runs on every exit, Exit Sub included. It leaves btnOkAnexo1
            ' disabled while its caption is "Salvar" and enabled for any other caption.
            If btnOkAnexo1.Text = "Salvar" Then
                btnOkAnexo1.Enabled = False
            Else
                btnOkAnexo1.Enabled = True
            End If
        End Try
    End Sub

End Class
