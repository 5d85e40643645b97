' Validates the item rows of a DataGridView against tax rules (PIS, COFINS, ICMS, IPI, CFOP),
' recalculates tax amounts in those rows for entries, and writes each row's status and error text
' back to Buffer_C100 through OleDb. Valida55_OLD drives the work: for each grid row it builds an
' error text, calls a Calcula method on that same row object when a group of checks finds nothing,
' and then issues one UPDATE keyed by the row's document and item columns. After the loop, a
' second phase totals item-level freight, discount, insurance and other charges per document in a
' session temp table. It then marks every row whose document header totals differ from those sums.
' The Calcula methods share nothing with the loop except the cells of the row they receive, and
' the Funcoes field supplies SQL text fragments and tax-code checks to all of them.
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports RaldaTor

''' <summary>
''' Holds no state besides Funcoes; each call to Valida55_OLD opens its own connection and closes it
''' in its Finally block.
''' </summary>
Public Class Validacoes

    ''' <summary>
    ''' One helper instance serves every call. Its aspas and SQLDecimal results are concatenated
    ''' into every SQL statement built here, and its ValidaSituacaoTributaria and MyRight back the
    ''' ICMS checks.
    ''' </summary>
    Private Funcoes As TORROREXFuncoes.TORROREXMonitorFuncoes = New TORROREXFuncoes.TORROREXMonitorFuncoes

    ''' <summary>
    ''' Tipo "S" runs the outgoing checks only. Tipo "E" runs the incoming checks and the
    ''' recalculation. Any other Tipo skips both and only rewrites flags, Status and an empty error
    ''' text. UF is compared with each row's participant UF. IndAtiv "0" enables the IPI and IVA
    ''' checks, and PRD "S" enables the product-catalogue checks. TipoDocumento picks the NatBCCred
    ''' rules and the Calcula branch. Ano, Mes, IND_OPER, CaixaEntrada and TipoDocumento also filter
    ''' the document-totals phase.
    ''' </summary>
    Function Valida55_OLD(ByVal Tipo As String, _
                      ByRef DataGridViewValidacao As DataGridView, _
                      ByRef ProgressBar1 As ToolStripProgressBar, _
                      ByRef lblRegistros As Label, ByRef Interrompeu As Boolean, _
                      ByVal ConnectionStringSPED As String, _
                      ByVal CaixaEntrada As String, _
                      ByVal UF As String, _
                      ByVal Mes As String, ByVal Ano As String, ByVal IndAtiv As String, _
                      ByVal TipoDocumento As String, ByVal IND_OPER As String, ByVal PRD As String) As Boolean

        ' Becomes True only at the end of the Try block. An exception, or leaving early through
        ' Exit Try when interrupted, returns False.
        Dim ExecutouServico As Boolean = False

        ' A single connection carries every statement of the call. The temp table #t created later
        ' exists only in this session, so the totals query and the update that reads #t must run
        ' on it.
        Dim ConnSQLServer As New OleDbConnection
        ConnSQLServer.ConnectionString = ConnectionStringSPED

        ' One command object is reused for every statement by replacing CommandText before each
        ' ExecuteNonQuery.
        Dim cmdSQLServer As OleDbCommand = New OleDbCommand
        cmdSQLServer.Connection = ConnSQLServer
        Dim SQL As String = ""
        ' Reset for every row. Its trimmed text decides both the Status written for the row and
        ' which counter is incremented.
        Dim ColecaoErros As String = ""
        ' Each row adds exactly one to RegistrosCorretos or RegistrosInconsistentes, so their sum
        ' equals the number of rows processed. The later adjustment keeps that sum.
        Dim RegistrosCorretos As Integer = 0
        Dim RegistrosInconsistentes As Integer = 0
        Dim dColecaoErros529 As Double = 0
        Dim NumNotasAjustadas As Double = 0
        ' These hold the values written to the five OKCalculo columns. They are declared outside
        ' the loop, so with a Tipo other than "S" or "E" they keep "" for every row.
        Dim IPI As String = ""
        Dim PIS As String = ""
        Dim COFINS As String = ""
        Dim ICMS As String = ""
        Dim ICMSST As String = ""
        Dim sCST As String = ""
        ' Provides ValidaCFOPxNatBcCred, used in the NatBCCred check of entries.
        Dim Tabelas As New TORROREXFuncoes.Tabelas

        Try

            ' Opened once before the loop, so a connection failure raises OleDbException before
            ' any row is touched.
            If ConnSQLServer.State = ConnectionState.Closed Then
                ConnSQLServer.Open()
            End If

            ProgressBar1.Visible = True

            ' Row values go from 0 to Count-1, so the maximum is Count-1. For example, 10 rows
            ' give a maximum of 9. Math.Max keeps it at 0 for an empty grid, where the loop below
            ' does not run.
            ProgressBar1.Maximum = Math.Max(DataGridViewValidacao.Rows.Count - 1, 0)

            ' Every row is processed, including hidden ones. Hidden rows are only excluded from
            ' the scrolling step just below.
            For wcont As Integer = 0 To DataGridViewValidacao.Rows.Count - 1

                ' Scrolls the current row to the top so the user sees progress. Only visible rows
                ' are used as the scroll target.
                If DataGridViewValidacao.Rows(wcont).Visible = True Then
                    DataGridViewValidacao.FirstDisplayedScrollingRowIndex = wcont
                End If

                ' The New row is discarded at once. Registro refers to the same row object as
                ' Rows(wcont), so cell writes made by the Calcula methods land directly in the
                ' grid.
                Dim Registro As New DataGridViewRow
                Registro = DataGridViewValidacao.Rows(wcont)

                ' Any cell whose Value is Nothing makes .ToString throw NullReferenceException.
                ' That ends the whole run through the general Catch, and rows already updated keep
                ' their new values.
                ColecaoErros = ""

                ' Outgoing branch: it only collects errors. No Calcula method runs and no amount
                ' columns are written for these rows.
                If Tipo = "S" Then

                    ' Outgoing rows always store "X" in all five OKCalculo columns.
                    IPI = "X"
                    PIS = "X"
                    COFINS = "X"
                    ICMS = "X"
                    ICMSST = "X"

                    ' The product-reference check applies only when PRD is "S". Both conditions
                    ' use And, so both sides are always evaluated.
                    If DataGridViewValidacao.Rows(wcont).Cells("C170_COD_ITEM_REF_SPED").Value.ToString.Trim.Length = 0 And PRD = "S" Then
                        ColecaoErros = ColecaoErros & vbNewLine & "<Erro:X:001> C170_COD_ITEM_REF_SPED => Inválido"
                    End If

                    'Validações para Saídas
                    If DataGridViewValidacao.Rows(wcont).Cells("CodContribuicao").Value.ToString.Trim.Length = 0 Then
                        ' A blank CodContribuicao is reported with a hint to check the
                        ' configuration of the CaixaEntrada.
                        ColecaoErros = ColecaoErros & vbNewLine & "<Erro:F:016> CodContribuicao => Inválido. Verifique Configuraçao na Caixa de Entrada"
                    End If

                    ' The two CSTs are compared as trimmed text, so "1" and "01" count as
                    ' different.
                    If DataGridViewValidacao.Rows(wcont).Cells("C170_CST_PIS").Value.ToString.Trim <> DataGridViewValidacao.Rows(wcont).Cells("C170_CST_COFINS").Value.ToString.Trim Then
                        ColecaoErros = ColecaoErros & vbNewLine & "<Erro:F:001> C170_CST_PIS divergente do C170_CST_COFINS"
                    End If

                    ' sAux gathers only the PIS group. It is appended to ColecaoErros even when
                    ' empty, which only adds a newline that the final Trim removes.
                    Dim sAux As String = ""

                    'Validação de Campos PIS

                    sCST = DataGridViewValidacao.Rows(wcont).Cells("C170_CST_PIS").Value.ToString.Trim

                    ' A blank CST matches none of the branches below, so it produces only this
                    ' message.
                    If sCST.Trim.Length = 0 Then
                        sAux = sAux & vbNewLine & "<Erro:F:001> C170_CST_PIS => Inválido. Possivelmente Produto Inexistente no Cadastro"
                    End If

                    ' Val reads only '.' as a decimal point and stops at the first character it
                    ' cannot use, hence the comma-to-period Replace. For example, "1,65" becomes
                    ' "1.65" and gives 1.65, while Val("1,65") alone would give 1. For CST "01"
                    ' the percentage rate must be non-zero and the quantity rate must be zero.
                    If sCST = "01" Then

                        If Val(DataGridViewValidacao.Rows(wcont).Cells("C170_ALIQ_PIS").Value.ToString.Trim.Replace(",", ".")) = 0 Then
                            sAux = sAux & vbNewLine & "<Erro:F:017> C170_ALIQ_PIS => Inválido para CST não igual a 01"
                        End If

                        If Val(DataGridViewValidacao.Rows(wcont).Cells("C170_ALIQ_PIS_V").Value.ToString.Trim.Replace(",", ".")) <> 0 Then
                            sAux = sAux & vbNewLine & "<Erro:F:018> C170_ALIQ_PIS_V => Inválido para CST igual a 01"
                        End If

                    ElseIf sCST = "02" Then

                        ' CST "02" follows the same rule as "01": percentage rate non-zero,
                        ' quantity rate zero.
                        If Val(DataGridViewValidacao.Rows(wcont).Cells("C170_ALIQ_PIS").Value.ToString.Trim.Replace(",", ".")) = 0 Then
                            sAux = sAux & vbNewLine & "<Erro:F:017> C170_ALIQ_PIS => Inválido para CST não igual a 02. Aliquota Deve Constar da Tabela 4.3.10 ou 4.3.17"
                        End If

                        If Val(DataGridViewValidacao.Rows(wcont).Cells("C170_ALIQ_PIS_V").Value.ToString.Trim.Replace(",", ".")) <> 0 Then
                            sAux = sAux & vbNewLine & "<Erro:F:018> C170_ALIQ_PIS_V => Inválido para CST não igual a 02. Aliquota Deve Constar da Tabela 4.3.10 ou 4.3.17"
                        End If

                    ElseIf sCST = "03" Then

                        ' CST "03" reverses the rule: the quantity rate must be non-zero and the
                        ' percentage rate must be zero.
                        If Val(DataGridViewValidacao.Rows(wcont).Cells("C170_ALIQ_PIS_V").Value.ToString.Trim.Replace(",", ".")) = 0 Then
                            sAux = sAux & vbNewLine & "<Erro:F:017> C170_ALIQ_PIS_V => Inválido para CST não igual a 03"
                        End If

                        If Val(DataGridViewValidacao.Rows(wcont).Cells("C170_ALIQ_PIS").Value.ToString.Trim.Replace(",", ".")) <> 0 Then
                            sAux = sAux & vbNewLine & "<Erro:F:018> C170_ALIQ_PIS => Inválido para CST não igual a 03"
                        End If

                    ElseIf sCST = "06" Or sCST = "07" Or sCST = "08" Or sCST = "09" Then

                        ' For CSTs "06" to "09" both rates must be zero. Any other CST, such as
                        ' "04", "05" or "49", gets no rate check here.
                        If Val(DataGridViewValidacao.Rows(wcont).Cells("C170_ALIQ_PIS").Value.ToString.Trim.Replace(",", ".")) <> 0 Then
                            sAux = sAux & vbNewLine & "<Erro:F:017> C170_ALIQ_PIS => Inválido para CST igual a 06, 07, 08 e 09"
                        End If

                        If Val(DataGridViewValidacao.Rows(wcont).Cells("C170_ALIQ_PIS_V").Value.ToString.Trim.Replace(",", ".")) <> 0 Then
                            sAux = sAux & vbNewLine & "<Erro:F:018> C170_ALIQ_PIS_V => Inválido para CST igual a 06, 07, 08 e 09"
                        End If

                    End If

                    ' VB's And binds tighter than Or, so this reads as ((CST 04 or 05) and rate =
                    ' 0) or CST 06, 07, 08 or 09. For example, CST "04" with rate "0,00" requires
                    ' NatRecPIS, but CST "04" with "1,65" does not.
                    If (sCST = "04" Or sCST = "05") And Val(DataGridViewValidacao.Rows(wcont).Cells("C170_ALIQ_PIS").Value.ToString.Trim.Replace(",", ".")) = 0 Or _
                        sCST = "06" Or sCST = "07" Or sCST = "08" Or sCST = "09" Then
                        If DataGridViewValidacao.Rows(wcont).Cells("NatRecPIS").Value.ToString.Trim.Length = 0 Then
                            sAux = sAux & vbNewLine & "<Erro:F:019> NatRecPIS => Inválido. Deve Possuir Valor para o CST: " & sCST
                        End If
                    End If

                    ' Appended unconditionally, so an empty group adds only whitespace.
                    ColecaoErros = ColecaoErros & vbNewLine & sAux

                    'Validação de Campos COFINS

                    sAux = ""

                    ' The COFINS group repeats the PIS rules with the COFINS columns and its own
                    ' error codes.
                    sCST = DataGridViewValidacao.Rows(wcont).Cells("C170_CST_COFINS").Value.ToString.Trim

                    If sCST.Trim.Length = 0 Then
                        sAux = sAux & vbNewLine & "<Erro:F:001> C170_CST_COFINS => Inválido. Possivelmente Produto Inexistente no Cadastro"
                    End If

                    ' CST "01": percentage rate non-zero and quantity rate zero, as for PIS.
                    If sCST = "01" Then

                        If Val(DataGridViewValidacao.Rows(wcont).Cells("C170_ALIQ_COFINS").Value.ToString.Trim.Replace(",", ".")) = 0 Then
                            sAux = sAux & vbNewLine & "<Erro:F:020> C170_ALIQ_COFINS => Inválido para CST não igual a 01"
                        End If

                        If Val(DataGridViewValidacao.Rows(wcont).Cells("C170_ALIQ_COFINS_V").Value.ToString.Trim.Replace(",", ".")) <> 0 Then
                            sAux = sAux & vbNewLine & "<Erro:F:021> C170_ALIQ_COFINS_V => Inválido para CST igual a 01"
                        End If

                    ElseIf sCST = "02" Then

                        ' CST "02" has the same rate rule as "01".
                        If Val(DataGridViewValidacao.Rows(wcont).Cells("C170_ALIQ_COFINS").Value.ToString.Trim.Replace(",", ".")) = 0 Then
                            sAux = sAux & vbNewLine & "<Erro:F:020> C170_ALIQ_COFINS => Inválido para CST não igual a 02. Aliquota Deve Constar da Tabela 4.3.10 ou 4.3.17"
                        End If

                        If Val(DataGridViewValidacao.Rows(wcont).Cells("C170_ALIQ_COFINS_V").Value.ToString.Trim.Replace(",", ".")) <> 0 Then
                            sAux = sAux & vbNewLine & "<Erro:F:021> C170_ALIQ_COFINS => Inválido para CST não igual a 02. Aliquota Deve Constar da Tabela 4.3.10 ou 4.3.17"
                        End If

                    ElseIf sCST = "03" Then

                        ' CST "03": quantity rate required, percentage rate must be zero.
                        If Val(DataGridViewValidacao.Rows(wcont).Cells("C170_ALIQ_COFINS_V").Value.ToString.Trim.Replace(",", ".")) = 0 Then
                            sAux = sAux & vbNewLine & "<Erro:F:020> C170_ALIQ_COFINS_V => Inválido para CST não igual a 03"
                        End If

                        If Val(DataGridViewValidacao.Rows(wcont).Cells("C170_ALIQ_COFINS").Value.ToString.Trim.Replace(",", ".")) <> 0 Then
                            sAux = sAux & vbNewLine & "<Erro:F:021> C170_ALIQ_COFINS => Inválido para CST não igual a 03"
                        End If

                    ElseIf sCST = "06" Or sCST = "07" Or sCST = "08" Or sCST = "09" Then

                        ' CSTs "06" to "09": both rates must be zero.
                        If Val(DataGridViewValidacao.Rows(wcont).Cells("C170_ALIQ_COFINS").Value.ToString.Trim.Replace(",", ".")) <> 0 Then
                            sAux = sAux & vbNewLine & "<Erro:F:020> C170_ALIQ_COFINS => Inválido para CST igual a 06, 07, 08 e 09"
                        End If

                        If Val(DataGridViewValidacao.Rows(wcont).Cells("C170_ALIQ_COFINS_V").Value.ToString.Trim.Replace(",", ".")) <> 0 Then
                            sAux = sAux & vbNewLine & "<Erro:F:021> C170_ALIQ_COFINS_V => Inválido para CST igual a 06, 07, 08 e 09"
                        End If

                    End If

                    ' Same operator precedence as the PIS condition: (04 or 05 with zero rate) or
                    ' 06 to 09.
                    If (sCST = "04" Or sCST = "05") And Val(DataGridViewValidacao.Rows(wcont).Cells("C170_ALIQ_COFINS").Value.ToString.Trim.Replace(",", ".")) = 0 Or _
                        sCST = "06" Or sCST = "07" Or sCST = "08" Or sCST = "09" Then
                        If DataGridViewValidacao.Rows(wcont).Cells("NatRecCOFINS").Value.ToString.Trim.Length = 0 Then
                            sAux = sAux & vbNewLine & "<Erro:F:019> NatRecCOFINS => Inválido. Deve Possuir Valor para o CST: " & sCST
                        End If
                    End If

                    ' The COFINS group text is appended whether or not it holds errors.
                    ColecaoErros = ColecaoErros & vbNewLine & sAux

                    ' The CFOP-versus-UF check is skipped for COD_MOD "08".
                    If DataGridViewValidacao.Rows(wcont).Cells("COD_MOD").Value.ToString <> "08" Then

                        Dim vUF As String = DataGridViewValidacao.Rows(wcont).Cells("R150_PART_UF").Value.ToString
                        Dim vCFOP As String = DataGridViewValidacao.Rows(wcont).Cells("C170_CFOP").Value.ToString

                        ' The first CFOP digit must agree with the participant's UF. For example,
                        ' with UF "SP" and participant UF "RJ", CFOP "5102" is reported, and so is
                        ' CFOP "6102" when the participant UF is also "SP". CFOPs starting with
                        ' other digits pass.
                        If Left(vCFOP, 1) = "5" And vUF <> UF Then
                            ColecaoErros = ColecaoErros & vbNewLine & "<Erro:S:022> C170_CFOP: " & vCFOP & " para a UF: " & vUF & " => Inválida"
                        ElseIf Left(vCFOP, 1) = "6" And vUF = UF Then
                            ColecaoErros = ColecaoErros & vbNewLine & "<Erro:S:022> C170_CFOP: " & vCFOP & " para a UF: " & vUF & " => Inválida"
                        End If
                    End If

                    ' A blank CFOP also gets here after the UF test above, which it passes because
                    ' Left returns "". This message is preceded by two newlines.
                    If DataGridViewValidacao.Rows(wcont).Cells("C170_CFOP").Value.ToString.Trim.Length = 0 Then
                        ColecaoErros = ColecaoErros & vbNewLine & vbNewLine & "<Erro:S:015> C170_CFOP => Inválido"
                    End If

                End If

                ' Incoming branch: checks are grouped per tax, and each group runs its Calcula
                ' method only when that group reported nothing.
                If Tipo = "E" Then

                    ' For entries the flags start from the row's own OKCalculo cells. The ICMS
                    ' section below may turn ICMS and ICMSST into "X".
                    IPI = Registro.Cells("OKCalculoIPI").Value.ToString
                    PIS = Registro.Cells("OKCalculoPIS").Value.ToString
                    COFINS = Registro.Cells("OKCalculoCOFINS").Value.ToString
                    ICMS = Registro.Cells("OKCalculoICMS").Value.ToString
                    ICMSST = Registro.Cells("OKCalculoICMSST").Value.ToString

                    ' The remaining catalogue checks do not depend on PRD: a blank COD_ITEM and
                    ' the literal COD_CTA text are always reported.
                    If DataGridViewValidacao.Rows(wcont).Cells("C170_COD_ITEM_REF_SPED").Value.ToString.Trim.Length = 0 And PRD = "S" Then
                        ColecaoErros = ColecaoErros & vbNewLine & "<Erro:X:001> C170_COD_ITEM_REF_SPED => Inválido. Produto Nao Localizado no Cadastro"
                    End If

                    If DataGridViewValidacao.Rows(wcont).Cells("C170_COD_ITEM").Value.ToString.Trim.Length = 0 Then
                        ColecaoErros = ColecaoErros & vbNewLine & "<Erro:X:001> C170_COD_ITEM => Inválido. Produto Nao Localizado no Cadastro"
                    End If

                    If DataGridViewValidacao.Rows(wcont).Cells("C170_COD_CTA").Value.ToString.Trim = "PLU NÃO CADASTRADO" Then
                        ColecaoErros = ColecaoErros & vbNewLine & "<Erro:X:001> Não Foi Possivel Identificar a Possivel Conta Cadastrada porque o C170_COD_ITEM Não Localizado no Cadastro"
                    End If

                    ' This mismatch is reported again as F:005 in the PIS/COFINS group below, so
                    ' such a row carries both messages and CalculaCOFINS is skipped.
                    If DataGridViewValidacao.Rows(wcont).Cells("C170_CST_PIS").Value.ToString.Trim <> DataGridViewValidacao.Rows(wcont).Cells("C170_CST_COFINS").Value.ToString.Trim Then
                        ColecaoErros = ColecaoErros & vbNewLine & "<Erro:F:001> C170_CST_PIS divergente do C170_CST_COFINS"
                    End If

                    ' IPI checks and CalculaIPI run only when IndAtiv is "0". Otherwise the IPI
                    ' cells are left as they are.
                    If IndAtiv = "0" Then
                        'Válidações de Entrada

                        Dim Aux As String = ""
                        ' Set when the row's IPI rate disagrees with the catalogue rate, which
                        ' blocks CalculaIPI together with any message in Aux.
                        Dim ErroAliquota As Boolean = False

                        ' Aux holds only the IPI group, so earlier errors in ColecaoErros do not
                        ' stop CalculaIPI.
                        If DataGridViewValidacao.Rows(wcont).Cells("C170_CST_IPI").Value.ToString.Trim.Length = 0 Then
                            Aux = Aux & vbNewLine & "<Erro:S:002> C170_CST_IPI => Inválido"
                        End If

                        If PRD = "S" Then

                            ' With PRD "S" a blank catalogue IPI rate is reported.
                            If DataGridViewValidacao.Rows(wcont).Cells("C170_ALIQ_IPI_CADPROD").Value.ToString.Trim.Length = 0 Then
                                Aux = Aux & vbNewLine & "<Erro:S:001> C170_ALIQ_IPI_CADPROD => Inválido"
                            End If

                        End If

                        ' The rates are compared only when the row's OKCalculoIPI flag is "N".
                        ' Both sides go through Val after the comma Replace, so "5,00" and "5" are
                        ' equal.
                        If Registro.Cells("OKCalculoIPI").Value.ToString = "N" Then
                            If Val(Registro.Cells("C170_ALIQ_IPI").Value.ToString.Replace(",", ".")) <> Val(Registro.Cells("C170_ALIQ_IPI_CADPROD").Value.ToString.Replace(",", ".")) Then
                                Aux = Aux & vbNewLine & "<Erro:S:004> C170_ALIQ_IPI e C170_ALIQ_IPI_CADPROD  => Divergentes"
                                ErroAliquota = True
                            End If
                        End If

                        ' When the credit flag is blank, the message carries the CFOP, CST and
                        ' UsoNFEntrada values so the missing combination can be identified.
                        If DataGridViewValidacao.Rows(wcont).Cells("RF_TomarCreditoIPI").Value.ToString.Trim.Length = 0 Then
                            Aux = Aux & vbNewLine & "<Erro:S:005> RF_TomarCreditoIPI => Inválido"
                            Aux = Aux & " | Combinação: CFOP=" & DataGridViewValidacao.Rows(wcont).Cells("C170_CFOP").Value.ToString.Trim
                            Aux = Aux & " | CST IPI=" & DataGridViewValidacao.Rows(wcont).Cells("C170_CST_IPI").Value.ToString.Trim
                            Aux = Aux & " | UsoNFEntrada=" & DataGridViewValidacao.Rows(wcont).Cells("UsoNFEntrada").Value.ToString.Trim
                        End If

                        ' CalculaIPI runs only when no IPI message was produced and no rate
                        ' divergence was found.
                        If Aux.Trim.Length = 0 And ErroAliquota = False Then
                            CalculaIPI(Registro)
                        End If

                        ' IPI messages are added to the row's errors only when there are any.
                        If Aux.Trim.Length <> 0 Then
                            ColecaoErros = ColecaoErros & vbNewLine & Aux
                        End If

                        'Fim 'Válidações de Entrada

                    End If

                    ' AuxPis gathers the PIS group. When it stays empty, CalculaPIS runs, and that
                    ' includes rows whose credit flag is "N".
                    Dim AuxPis As String = ""
                    sCST = DataGridViewValidacao.Rows(wcont).Cells("C170_CST_PIS").Value.ToString.Trim

                    ' A blank credit flag is reported with its CFOP, CST and UsoNFEntrada
                    ' combination, and the credit checks below are skipped.
                    If DataGridViewValidacao.Rows(wcont).Cells("RF_TomarCreditoPIS").Value.ToString.Trim.Length = 0 Then
                        AuxPis = AuxPis & vbNewLine & "<Erro:F:005> RF_TomarCreditoPIS => Inválido"
                        AuxPis = AuxPis & " | Combinação: CFOP=" & DataGridViewValidacao.Rows(wcont).Cells("C170_CFOP").Value.ToString.Trim
                        AuxPis = AuxPis & " | CST PIS=" & sCST
                        AuxPis = AuxPis & " | UsoNFEntrada=" & DataGridViewValidacao.Rows(wcont).Cells("UsoNFEntrada").Value.ToString.Trim
                    End If

                    ' The CST, NatBCCred and CodCred rules apply only when the PIS credit flag is
                    ' "S".
                    If DataGridViewValidacao.Rows(wcont).Cells("RF_TomarCreditoPIS").Value.ToString.Trim = "S" Then

                        If sCST.Trim.Length = 0 Then
                            AuxPis = AuxPis & vbNewLine & "<Erro:F:006> C170_CST_PIS => Inválido"
                        ElseIf sCST < "50" Then
                            AuxPis = AuxPis & vbNewLine & "<Erro:F:007> C170_CST_PIS => Inválido - Deve Ser Igual ou Maior a '50'"
                        End If

                        ' A blank NatBCCred is reported, and the CFOP pairing and document-type
                        ' rules are not checked for it.
                        Dim sNatBCCred As String = DataGridViewValidacao.Rows(wcont).Cells("NatBCCred").Value.ToString.Trim

                        If sNatBCCred.Trim.Length = 0 Then
                            AuxPis = AuxPis & vbNewLine & "<Erro:F:008> NatBCCred => Inválido"
                        Else
                            ' The CFOP and NatBCCred pair is checked by Tabelas. A False result
                            ' adds an error but does not skip the document-type rules below.
                            If Tabelas.ValidaCFOPxNatBcCred(DataGridViewValidacao.Rows(wcont).Cells("C170_CFOP").Value.ToString.Trim, sNatBCCred) = False Then
                                AuxPis = AuxPis & vbNewLine & "<Erro:F:008> NatBCCred => Para Esta CFOP Não será Aceita pelo PVA. Verifique a Tabela de CFOPs x Natureza Base de Crédito (NatBCCred)"
                            End If

                            'Para Tipo de Documentos 06,28,29
                            If TipoDocumento = "06" Or TipoDocumento = "28" Or TipoDocumento = "29" Then

                                ' For COD_MOD "06", "28" or "29", NatBCCred must be one of "01" to
                                ' "04". Other values are reported even if Tabelas accepted them.
                                If sNatBCCred <> "01" And sNatBCCred <> "02" And sNatBCCred <> "03" And sNatBCCred <> "04" Then
                                    AuxPis = AuxPis & vbNewLine & "<Erro:F:009> NatBCCred => Inválido (PIS). Para este Tipo de Documento com Crédito o valor deve ser 01, 02, 03 ou 04"
                                End If

                            ElseIf TipoDocumento = "21" Or TipoDocumento = "22" Then

                                ' For COD_MOD "21" or "22", only "03" and "13" are accepted. Other
                                ' document types get no extra restriction.
                                If sNatBCCred <> "03" And sNatBCCred <> "13" Then
                                    AuxPis = AuxPis & vbNewLine & "<Erro:F:010> NatBCCred => Inválido (PIS). Para este Tipo de Documento com Crédito o valor deve ser 03 ou 13"
                                End If

                            End If
                        End If

                        ' A blank CodCred is reported once, and the group rules below are skipped.
                        Dim sCodCred As String = DataGridViewValidacao.Rows(wcont).Cells("CodCred").Value.ToString.Trim

                        If sCodCred.Trim.Length = 0 Then
                            AuxPis = AuxPis & vbNewLine & "<Erro:F:011> CodCred => Inválido"
                        Else

                            ' CodCred must be exactly three characters with a non-zero leading
                            ' number. For example, "0AB" fails because Val gives 0, and "1001"
                            ' fails on length. The group check still runs for it.
                            If Val(sCodCred.Trim) = 0 Or sCodCred.Trim.Length <> 3 Then
                                AuxPis = AuxPis & vbNewLine & "<Erro:F:011> CodCred => Inválido"
                            End If

                            ' The first character picks the group. Substring(0, 1) cannot fail
                            ' here because the trimmed text is non-empty. A first character other
                            ' than "1", "2" or "3" gets no CST check.
                            If DataGridViewValidacao.Rows(wcont).Cells("CodCred").Value.ToString.Trim.Substring(0, 1) = "1" Then

                                'O CodCred especificado (iniciado com '1') é válido para CSTs 50, 53, 54, 56, 60, 63, 64 e 66
                                If sCST <> "50" And sCST <> "53" And sCST <> "54" And sCST <> "56" And sCST <> "60" And sCST <> "63" And sCST <> "64" And sCST <> "66" Then
                                    AuxPis = AuxPis & vbNewLine & "<Erro:F:012> CodCred do PIS é incompatível com o CST do PIS. Para o Grupo CodCred = 100 " & _
                                      "o CST deve ser 50,53,54,56,60,63,64 ou 66."
                                End If

                            ElseIf DataGridViewValidacao.Rows(wcont).Cells("CodCred").Value.ToString.Trim.Substring(0, 1) = "2" Then

                                'O CodCred especificado (iniciado com '2') é válido para CSTs 51, 53, 55, 56, 61, 63, 65 e 66
                                If sCST <> "51" And sCST <> "53" And sCST <> "55" And sCST <> "56" And sCST <> "61" And sCST <> "63" And sCST <> "65" And sCST <> "66" Then
                                    AuxPis = AuxPis & vbNewLine & "<Erro:F:012> CodCred do PIS é incompatível com o CST do PIS. Para o Grupo CodCred = 200 " & _
                                      "o CST deve ser 51,53,55,56,61,63,65 ou 66."
                                End If

                            ElseIf DataGridViewValidacao.Rows(wcont).Cells("CodCred").Value.ToString.Trim.Substring(0, 1) = "3" Then

                                'O CodCred especificado (iniciado com '3') é válido para CSTs 52, 54, 55, 56, 62, 64, 65 e 66
                                If sCST <> "52" And sCST <> "54" And sCST <> "55" And sCST <> "56" And sCST <> "62" And sCST <> "64" And _
                                  sCST <> "65" And sCST <> "66" Then
                                    AuxPis = AuxPis & vbNewLine & "<Erro:F:012> CodCred do PIS é incompatível com o CST do PIS. Para o Grupo CodCred = 300 " & _
                                      "o CST deve ser 52,54,55,56,62,64,65 ou 66."
                                End If
                            End If
                        End If

                        ' A product with a non-zero quantity rate in the catalogue requires
                        ' CodCred "103", "203" or "303". The comparison uses the untrimmed cell
                        ' text.
                        If Val(Registro.Cells("C170_ALIQ_PIS_V_CADPROD").Value.ToString.Replace(",", ".")) <> 0 Then
                            Dim sCodCredPIS As String = DataGridViewValidacao.Rows(wcont).Cells("CodCred").Value.ToString.Trim
                            'Código de Crédito  deve ser 103, 203  303
                            If Registro.Cells("CodCred").Value.ToString <> "103" And _
                                Registro.Cells("CodCred").Value.ToString <> "203" And _
                                Registro.Cells("CodCred").Value.ToString <> "303" Then
                                AuxPis = AuxPis & vbNewLine & "<Erro:F:012> CodCred do PIS é incompatível com Produto Tributado PIS por Quantidade (C170_ALIQ_PIS_V_CADPROD <> 0)"
                            End If
                        End If

                    End If

                    ' Either the PIS amounts are recalculated or the PIS messages are recorded,
                    ' never both.
                    If AuxPis.Trim.Length = 0 Then
                        CalculaPIS(Registro, Tipo, TipoDocumento)
                    Else
                        ColecaoErros = ColecaoErros & vbNewLine & AuxPis
                    End If

                    'Validações PIS/COFINS
                    Dim AuxPisCofins As String = ""

                    ' CalculaCOFINS depends on the PIS and COFINS CSTs agreeing and on both credit
                    ' flags agreeing. Any PIS errors do not block it.
                    If DataGridViewValidacao.Rows(wcont).Cells("C170_CST_COFINS").Value.ToString.Trim <> DataGridViewValidacao.Rows(wcont).Cells("C170_CST_PIS").Value.ToString.Trim Then
                        AuxPisCofins = AuxPisCofins & vbNewLine & "<Erro:F:005> C170_CST_COFINS e C170_CST_PIS => Divergentes"
                    End If

                    ' The credit flags are compared as trimmed text, so a blank on one side and
                    ' "S" on the other is reported.
                    If DataGridViewValidacao.Rows(wcont).Cells("RF_TomarCreditoCOFINS").Value.ToString.Trim <> DataGridViewValidacao.Rows(wcont).Cells("RF_TomarCreditoPIS").Value.ToString.Trim Then
                        AuxPisCofins = AuxPisCofins & vbNewLine & "<Erro:F:005> RF_TomarCreditoCOFINS e RF_TomarCreditoPIS => Divergentes"
                    End If

                    ' With no disagreement the COFINS amounts are recalculated. Otherwise the
                    ' messages are added and the COFINS cells stay as loaded.
                    If AuxPisCofins.Trim.Length = 0 Then
                        CalculaCOFINS(Registro, Tipo, TipoDocumento)
                    Else
                        ColecaoErros = ColecaoErros & vbNewLine & AuxPisCofins
                    End If

                    'Validações ICMS
                    Dim AuxICMS As String = ""
                    ' Set by a rate or IVA divergence and, together with AuxICMS, decides whether
                    ' CalculaICMS runs.
                    Dim ErroAliquotaICMS As Boolean = False
                    sCST = DataGridViewValidacao.Rows(wcont).Cells("C170_CST_ICMS").Value.ToString.Trim

                    ' This is the same message code as the outgoing blank-CFOP check, but here it
                    ' belongs to the ICMS group and blocks CalculaICMS.
                    If DataGridViewValidacao.Rows(wcont).Cells("C170_CFOP").Value.ToString.Trim.Length = 0 Then
                        AuxICMS = AuxICMS & vbNewLine & "<Erro:S:015> C170_CFOP => Inválido"
                    End If

                    ' A non-blank CST is accepted when Funcoes.ValidaSituacaoTributaria returns
                    ' True under either "ICMS" or "CSOSN". The second lookup runs only if the
                    ' first fails.
                    If sCST.Trim.Length = 0 Then
                        AuxICMS = AuxICMS & vbNewLine & "<Erro:S:015> C170_CST_ICMS => Inválido"
                    Else
                        Dim ehValido As Boolean = False

                        'ICMS
                        If Funcoes.ValidaSituacaoTributaria("ICMS", sCST.Trim) = True Then
                            ehValido = True
                        'CSOSN
                        ElseIf Funcoes.ValidaSituacaoTributaria("CSOSN", sCST.Trim) = True Then
                            ehValido = True
                        End If

                        If ehValido = False Then
                            AuxICMS = AuxICMS & vbNewLine & "<Erro:S:105> C170_CST_ICMS => Inválido"
                        End If

                    End If

                    ' With PRD "S", blank catalogue ICMS rate and IVA are reported.
                    If PRD = "S" Then

                        If DataGridViewValidacao.Rows(wcont).Cells("C170_ALIQ_ICMS_CADPROD").Value.ToString.Trim.Length = 0 Then
                            AuxICMS = AuxICMS & vbNewLine & "<Erro:S:001> C170_ALIQ_ICMS_CADPROD => Inválido"
                        End If

                        If DataGridViewValidacao.Rows(wcont).Cells("CADPROD_IVAOpeInt").Value.ToString.Trim.Length = 0 Then
                            AuxICMS = AuxICMS & vbNewLine & "<Erro:S:001> CADPROD_IVAOpeInt => Inválido"
                        End If

                    End If

                    ' Missing ICMS and ICMS ST credit flags are each reported with the CFOP, CST
                    ' and UsoNFEntrada combination.
                    If DataGridViewValidacao.Rows(wcont).Cells("RF_TomarCreditoICMS").Value.ToString.Trim.Length = 0 Then
                        AuxICMS = AuxICMS & vbNewLine & "<Erro:S:005> RF_TomarCreditoICMS => Inválido"
                        AuxICMS = AuxICMS & " | Combinação: CFOP=" & DataGridViewValidacao.Rows(wcont).Cells("C170_CFOP").Value.ToString.Trim
                        AuxICMS = AuxICMS & " | CST ICMS=" & sCST.Trim
                        AuxICMS = AuxICMS & " | UsoNFEntrada=" & DataGridViewValidacao.Rows(wcont).Cells("UsoNFEntrada").Value.ToString.Trim
                    End If

                    If DataGridViewValidacao.Rows(wcont).Cells("RF_TomarCreditoICMSST").Value.ToString.Trim.Length = 0 Then
                        AuxICMS = AuxICMS & vbNewLine & "<Erro:S:005> RF_TomarCreditoICMSST => Inválido"
                        AuxICMS = AuxICMS & " | Combinação: CFOP=" & DataGridViewValidacao.Rows(wcont).Cells("C170_CFOP").Value.ToString.Trim
                        AuxICMS = AuxICMS & " | CST ICMS=" & sCST.Trim
                        AuxICMS = AuxICMS & " | UsoNFEntrada=" & DataGridViewValidacao.Rows(wcont).Cells("UsoNFEntrada").Value.ToString.Trim
                    End If

                    ' For UsoNFEntrada "3" or "4", the ICMS and ICMS ST flags become "X" and the
                    ' rate and IVA comparisons are skipped. CalculaICMS can still run if no
                    ' message was gathered.
                    If Registro.Cells("UsoNFEntrada").Value = "3" Or Registro.Cells("UsoNFEntrada").Value = "4" Then

                        ICMS = "X"
                        ICMSST = "X"

                    Else
                        'Válidações de Entrada
                        If Registro.Cells("OKCalculoICMS").Value.ToString = "N" Then
                            ' Rates are compared only when OKCalculoICMS is "N"; a difference
                            ' blocks CalculaICMS.
                            If Val(Registro.Cells("C170_ALIQ_ICMS").Value.ToString.Replace(",", ".")) <> Val(Registro.Cells("C170_ALIQ_ICMS_CADPROD").Value.ToString.Replace(",", ".")) Then
                                AuxICMS = AuxICMS & vbNewLine & "<Erro:S:004> C170_ALIQ_ICMS e C170_ALIQ_ICMS_CADPROD  => Divergentes"
                                ErroAliquotaICMS = True
                            End If
                        End If

                        If Registro.Cells("OKCalculoICMSST").Value.ToString = "N" Then
                            ' The XML IVA is compared with the catalogue IVA only when
                            ' OKCalculoICMSST is "N" and IndAtiv is "0".
                            If IndAtiv = "0" Then
                                If Val(Registro.Cells("XML_IVA").Value.ToString.Replace(",", ".")) <> Val(Registro.Cells("CADPROD_IVAOpeInt").Value.ToString.Replace(",", ".")) Then
                                    AuxICMS = AuxICMS & vbNewLine & "<Erro:S:004> XML_IVA e CADPROD_IVAOpeInt  => Divergentes"
                                    ErroAliquotaICMS = True
                                End If
                            End If
                        End If
                    End If

                    ' CalculaICMS runs only when the ICMS group produced no message and no
                    ' divergence.
                    If AuxICMS.Trim.Length = 0 And ErroAliquotaICMS = False Then
                        CalculaICMS(Registro)
                    End If

                    ' ICMS messages are appended only when present.
                    If AuxICMS.Trim.Length <> 0 Then
                        ColecaoErros = ColecaoErros & vbNewLine & AuxICMS
                    End If

                    'Fim Válidações ICMS

                    'Atribuições de Valores Calculados
                    DataGridViewValidacao.Rows(wcont).Cells("C170_VL_COFINS").Value = Registro.Cells("C170_VL_COFINS").Value
                    ' Registro is this same row, so these assignments leave in the grid the values
                    ' the Calcula methods computed. The UPDATE below reads them back from
                    ' Rows(wcont).
                    DataGridViewValidacao.Rows(wcont).Cells("C170_ALIQ_COFINS").Value = Registro.Cells("C170_ALIQ_COFINS").Value
                    DataGridViewValidacao.Rows(wcont).Cells("C170_ALIQ_COFINS_V").Value = Registro.Cells("C170_ALIQ_COFINS_V").Value
                    DataGridViewValidacao.Rows(wcont).Cells("C170_VL_PIS").Value = Registro.Cells("C170_VL_PIS").Value
                    DataGridViewValidacao.Rows(wcont).Cells("C170_ALIQ_PIS").Value = Registro.Cells("C170_ALIQ_PIS").Value
                    DataGridViewValidacao.Rows(wcont).Cells("C170_ALIQ_PIS_V").Value = Registro.Cells("C170_ALIQ_PIS_V").Value
                    DataGridViewValidacao.Rows(wcont).Cells("C170_VL_IPI").Value = Registro.Cells("C170_VL_IPI").Value
                    DataGridViewValidacao.Rows(wcont).Cells("C170_ALIQ_IPI_CADPROD").Value = Registro.Cells("C170_ALIQ_IPI_CADPROD").Value
                    DataGridViewValidacao.Rows(wcont).Cells("C170_VL_BC_ICMS").Value = Registro.Cells("C170_VL_BC_ICMS").Value
                    DataGridViewValidacao.Rows(wcont).Cells("C170_VL_ICMS").Value = Registro.Cells("C170_VL_ICMS").Value
                    DataGridViewValidacao.Rows(wcont).Cells("C170_VL_BC_ICMS_ST").Value = Registro.Cells("C170_VL_BC_ICMS_ST").Value
                    DataGridViewValidacao.Rows(wcont).Cells("C170_VL_ICMS_ST").Value = Registro.Cells("C170_VL_ICMS_ST").Value

                End If
                'Fim Atribuições de Valores Calculados

                'Update na Entrada/Saída
                SQL = "update Buffer_C100 set "

                ' Every row writes its five OKCalculo flags. The values come from Funcoes.aspas
                ' and are concatenated into the statement text.
                SQL = SQL & "OKCalculoIPI       = " & Funcoes.aspas(IPI.Trim) & ","
                SQL = SQL & "OKCalculoPIS       = " & Funcoes.aspas(PIS.Trim) & ","
                SQL = SQL & "OKCalculoCOFINS       = " & Funcoes.aspas(COFINS.Trim) & ","
                SQL = SQL & "OKCalculoICMS       = " & Funcoes.aspas(ICMS.Trim) & ","
                SQL = SQL & "OKCalculoICMSST       = " & Funcoes.aspas(ICMSST.Trim) & ","

                ' Only entries write amounts. Each cell text goes through Funcoes.SQLDecimal, and
                ' the IPI, ICMS and ICMS ST columns are written even when their Calcula method did
                ' not run.
                If Tipo = "E" Then
                    SQL = SQL & "C170_VL_COFINS = " & Funcoes.SQLDecimal(DataGridViewValidacao.Rows(wcont).Cells("C170_VL_COFINS").Value.ToString.Trim) & ","
                    SQL = SQL & "C170_ALIQ_COFINS = " & Funcoes.SQLDecimal(DataGridViewValidacao.Rows(wcont).Cells("C170_ALIQ_COFINS").Value.ToString.Trim) & ","
                    SQL = SQL & "C170_ALIQ_COFINS_V = " & Funcoes.SQLDecimal(DataGridViewValidacao.Rows(wcont).Cells("C170_ALIQ_COFINS_V").Value.ToString.Trim) & ","
                    SQL = SQL & "C170_VL_PIS = " & Funcoes.SQLDecimal(DataGridViewValidacao.Rows(wcont).Cells("C170_VL_PIS").Value.ToString.Trim) & ","
                    SQL = SQL & "C170_ALIQ_PIS = " & Funcoes.SQLDecimal(DataGridViewValidacao.Rows(wcont).Cells("C170_ALIQ_PIS").Value.ToString.Trim) & ","
                    SQL = SQL & "C170_ALIQ_PIS_V = " & Funcoes.SQLDecimal(DataGridViewValidacao.Rows(wcont).Cells("C170_ALIQ_PIS_V").Value.ToString.Trim) & ","
                    SQL = SQL & "C170_VL_IPI = " & Funcoes.SQLDecimal(DataGridViewValidacao.Rows(wcont).Cells("C170_VL_IPI").Value.ToString.Trim) & ","
                    SQL = SQL & "C170_ALIQ_IPI_CADPROD = " & Funcoes.SQLDecimal(DataGridViewValidacao.Rows(wcont).Cells("C170_ALIQ_IPI_CADPROD").Value.ToString.Trim) & ","
                    SQL = SQL & "C170_VL_BC_ICMS = " & Funcoes.SQLDecimal(DataGridViewValidacao.Rows(wcont).Cells("C170_VL_BC_ICMS").Value.ToString.Trim) & ","
                    SQL = SQL & "C170_VL_ICMS = " & Funcoes.SQLDecimal(DataGridViewValidacao.Rows(wcont).Cells("C170_VL_ICMS").Value.ToString.Trim) & ","
                    SQL = SQL & "C170_VL_BC_ICMS_ST = " & Funcoes.SQLDecimal(DataGridViewValidacao.Rows(wcont).Cells("C170_VL_BC_ICMS_ST").Value.ToString.Trim) & ","
                    SQL = SQL & "C170_VL_ICMS_ST = " & Funcoes.SQLDecimal(DataGridViewValidacao.Rows(wcont).Cells("C170_VL_ICMS_ST").Value.ToString.Trim) & ","

                    ' CalculaPIS and CalculaCOFINS change the CST to 73 on this same row (Registro
                    ' was taken from Rows(wcont)). This block writes that CST to the database,
                    ' blanks CodCred and NatBCCred when both CSTs are 73, and sets to "N" the
                    ' credit flag of each tax whose CST is 73, so the stored row agrees with the
                    ' zeroed amounts.
                    If DataGridViewValidacao.Rows(wcont).Cells("C170_CST_PIS").Value.ToString.Trim = "73" Or DataGridViewValidacao.Rows(wcont).Cells("C170_CST_COFINS").Value.ToString.Trim = "73" Then
                        SQL = SQL & "C170_CST_PIS = " & Funcoes.aspas(DataGridViewValidacao.Rows(wcont).Cells("C170_CST_PIS").Value.ToString.Trim) & ","
                        SQL = SQL & "C170_CST_COFINS = " & Funcoes.aspas(DataGridViewValidacao.Rows(wcont).Cells("C170_CST_COFINS").Value.ToString.Trim) & ","
                        If DataGridViewValidacao.Rows(wcont).Cells("C170_CST_PIS").Value.ToString.Trim = "73" And DataGridViewValidacao.Rows(wcont).Cells("C170_CST_COFINS").Value.ToString.Trim = "73" Then
                            SQL = SQL & "CodCred = '',"
                            SQL = SQL & "NatBCCred = '',"
                        End If
                        If DataGridViewValidacao.Rows(wcont).Cells("C170_CST_PIS").Value.ToString.Trim = "73" Then
                            SQL = SQL & "RF_TomarCreditoPIS = " & Funcoes.aspas("N") & ","
                        End If
                        If DataGridViewValidacao.Rows(wcont).Cells("C170_CST_COFINS").Value.ToString.Trim = "73" Then
                            SQL = SQL & "RF_TomarCreditoCOFINS = " & Funcoes.aspas("N") & ","
                        End If
                    End If

                End If

                'Resultado SIM/NÂO para Determinação de Interfaceamento
                SQL = SQL & "Status             = " & Funcoes.aspas(IIf(ColecaoErros.Trim.Length = 0, "C", "I")) & ","
                ' The Status just above is "C" when the trimmed error text is empty, and "I"
                ' otherwise. The text is stored trimmed, so whitespace left by empty groups is not
                ' saved.
                SQL = SQL & "ColecaoErros       = " & Funcoes.aspas(ColecaoErros.Trim)

                'Demais Colunas para Atualização
                SQL = SQL & " where CaixaEntrada= " & Funcoes.aspas(CaixaEntrada)
                ' The WHERE clause picks the row by CaixaEntrada plus the row's own document and
                ' item key columns, so the caller's Ano and Mes parameters are not used here.
                SQL = SQL & " and Ano           = " & Funcoes.aspas(DataGridViewValidacao.Rows(wcont).Cells("Ano").Value.ToString.Trim)
                SQL = SQL & " and Mes           = " & Funcoes.aspas(DataGridViewValidacao.Rows(wcont).Cells("Mes").Value.ToString.Trim)
                SQL = SQL & " and IND_OPER      = " & Funcoes.aspas(DataGridViewValidacao.Rows(wcont).Cells("IND_OPER").Value.ToString.Trim)
                SQL = SQL & " and IND_EMIT      = " & Funcoes.aspas(DataGridViewValidacao.Rows(wcont).Cells("IND_EMIT").Value.ToString.Trim)
                SQL = SQL & " and COD_PART      = " & Funcoes.aspas(DataGridViewValidacao.Rows(wcont).Cells("COD_PART").Value.ToString.Trim)
                SQL = SQL & " and COD_MOD       = " & Funcoes.aspas(DataGridViewValidacao.Rows(wcont).Cells("COD_MOD").Value.ToString.Trim)
                ' COD_SIT, NUM_DOC and C170_NUM_ITEM are written as bare numbers through Val, so a
                ' blank cell becomes 0 and text such as "0012" becomes 12.
                SQL = SQL & " and COD_SIT       = " & Val(DataGridViewValidacao.Rows(wcont).Cells("COD_SIT").Value.ToString.Trim)
                SQL = SQL & " and SER           = " & Funcoes.aspas(DataGridViewValidacao.Rows(wcont).Cells("SER").Value.ToString.Trim)
                SQL = SQL & " and NUM_DOC       = " & Val(DataGridViewValidacao.Rows(wcont).Cells("NUM_DOC").Value.ToString.Trim)
                SQL = SQL & " and C170_NUM_ITEM = " & Val(DataGridViewValidacao.Rows(wcont).Cells("C170_NUM_ITEM").Value.ToString.Trim)
                SQL = SQL & " and C170_COD_ITEM = " & Funcoes.aspas(DataGridViewValidacao.Rows(wcont).Cells("C170_COD_ITEM").Value.ToString.Trim)

                cmdSQLServer.CommandText = SQL
                ' No transaction is opened, so each row's UPDATE stands on its own. Rows updated
                ' before an exception or an interruption keep their new values.
                cmdSQLServer.ExecuteNonQuery()

                If ColecaoErros.Trim.Length = 0 Then
                    RegistrosCorretos = RegistrosCorretos + 1
                Else
                    RegistrosInconsistentes = RegistrosInconsistentes + 1
                End If

                If Not lblRegistros Is Nothing Then
                    ' Shows progress as "processed/total". The label is optional and skipped when
                    ' Nothing.
                    lblRegistros.Text = Trim(Str(wcont + 1)) & "/" & Trim(Str(DataGridViewValidacao.Rows.Count))
                End If

                'Habilita Algum Objeto Externo para Interromper
                If Interrompeu = True Then
                    ' The caller's variable is passed ByRef, so a handler run during
                    ' Application.DoEvents can set it. Exit Try then skips the totals phase and
                    ' the summary message, and the function returns False.
                    Exit Try
                End If

                ' Value stays within 0..Maximum because wcont never exceeds Count-1.
                ProgressBar1.Value = wcont
                ' Lets the form repaint and process events, including the one that may set
                ' Interrompeu.
                Application.DoEvents()

            Next

            'Fim Validações Fiscais

            If Not lblRegistros Is Nothing Then
                ' The second phase starts here; its result can move rows from correct to
                ' inconsistent.
                lblRegistros.Text = "Salvando..."
            End If

            ' Cont stays 0 when there are no documents, which leaves the counters unchanged below.
            Dim NumDoc As String
            Dim Cont As Integer = 0
            Dim lstNumDoc As String = ""

            ' Collects each distinct document number from all rows into a comma-separated list for
            ' the IN clause.
            For wcont As Integer = 0 To DataGridViewValidacao.Rows.Count - 1

                NumDoc = DataGridViewValidacao.Rows(wcont).Cells("NUM_DOC").Value.ToString.Trim

                ' The search text is wrapped in commas on both sides, so "45" does not match
                ' inside ",12,345,". A number repeated in another spelling, such as "012" and
                ' "12", can enter twice, which the IN list tolerates.
                If ("," & lstNumDoc).IndexOf("," & NumDoc & ",") = -1 Then
                    ' The list holds Val of NUM_DOC so it can go into the SQL IN without quotes.
                    ' The membership test uses the trimmed text enclosed in commas.
                    lstNumDoc = lstNumDoc & Val(DataGridViewValidacao.Rows(wcont).Cells("NUM_DOC").Value.ToString.Trim) & ","
                End If

            Next

            If lstNumDoc.Trim.Length <> 0 Then

                ' Removes the trailing comma. For example, "12,345," becomes "12,345".
                lstNumDoc = lstNumDoc.Substring(0, lstNumDoc.Length - 1)

                ' Sums the item-level freight, discount, insurance and other charges per document
                ' into the session temp table #t. isnull counts a missing item value as 0.
                SQL = "select Ano, Mes, CaixaEntrada, IND_OPER, IND_EMIT, COD_PART, COD_MOD, COD_SIT, SER, NUM_DOC,"
                SQL = SQL & "ValorFrete = sum(isnull(C170_VL_FRT,0)),"
                SQL = SQL & "Desconto = sum(isnull(C170_VL_DESC,0)),"
                SQL = SQL & "ValorSeguro = sum(isnull(C170_VL_SEG,0)),"
                SQL = SQL & "ValorOutras = sum(isnull(C170_VL_OUT_DA,0))"
                SQL = SQL & " into #t"
                SQL = SQL & " from Buffer_c100"
                ' These filters use the method's parameters, not row values, so only documents of
                ' this CaixaEntrada, period, IND_OPER and COD_MOD appear in #t.
                SQL = SQL & " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                SQL = SQL & " and Ano = " & Funcoes.aspas(Ano)
                SQL = SQL & " and Mes = " & Funcoes.aspas(Mes)
                SQL = SQL & " and IND_OPER = " & Funcoes.aspas(IND_OPER)
                SQL = SQL & " and COD_MOD = " & Funcoes.aspas(TipoDocumento)
                SQL = SQL & " and NUM_DOC IN (" & lstNumDoc & ")"
                SQL = SQL & "group by Ano, Mes, CaixaEntrada, IND_OPER, IND_EMIT, COD_PART, COD_MOD, COD_SIT, SER, NUM_DOC"
                cmdSQLServer.CommandText = SQL
                ' SELECT INTO returns no rows; it only creates and fills #t for the update below.
                cmdSQLServer.ExecuteNonQuery()

                Dim MsgFreteSeguro As String = ""

                ' This vbNewLine is placed into the SQL text, where it is only whitespace between
                ' tokens. The appended message follows the trimmed existing errors directly.
                MsgFreteSeguro = vbNewLine

                ' Builds a T-SQL concatenation expression, not a value. Each piece is joined with
                ' + on the server and prints header and summed amounts side by side.
                MsgFreteSeguro = MsgFreteSeguro & " + '<Erro:X:077> Divergencia nas Despesas Acessórias Rateadas com os Respectivos Totais da Nota/Documento'"

                ' Each amount is converted to varchar for the message. Under SQL Server's default
                ' null handling, a NULL header value would make the whole concatenation NULL.
                MsgFreteSeguro = MsgFreteSeguro & " + ' Frete NF: ' + convert(varchar(20),Buffer_c100.VL_FRT) + ' Frete Rat: ' + convert(varchar(20),#t.ValorFrete)"
                MsgFreteSeguro = MsgFreteSeguro & " + ' Desc NF: ' + convert(varchar(20),Buffer_c100.VL_DESC) + ' Desc Rat: ' + convert(varchar(20),#t.Desconto)"
                MsgFreteSeguro = MsgFreteSeguro & " + ' Seg NF: ' + convert(varchar(20),Buffer_c100.VL_SEG) + ' Seg Rat: ' + convert(varchar(20),#t.ValorSeguro)"
                MsgFreteSeguro = MsgFreteSeguro & " + ' OutDespAcess NF: ' + convert(varchar(20),Buffer_c100.VL_OUT_DA) + ' OutDespAcess Rat: ' + convert(varchar(20),#t.ValorOutras)"

                ' Marks as inconsistent every Buffer_c100 row of a document whose header totals
                ' differ from the summed item values. Its error text gains the divergence message.
                SQL = "update Buffer_c100 set "
                SQL = SQL & "Status = " & Funcoes.aspas("I") & ","
                SQL = SQL & "ColecaoErros = rtrim(ColecaoErros) " & MsgFreteSeguro

                SQL = SQL & " from #t"
                SQL = SQL & " where Buffer_c100.Ano = #t.Ano"
                SQL = SQL & " and Buffer_c100.Mes = #t.Mes"
                SQL = SQL & " and Buffer_c100.CaixaEntrada = #t.CaixaEntrada"
                SQL = SQL & " and Buffer_c100.IND_OPER = #t.IND_OPER"
                SQL = SQL & " and Buffer_c100.IND_EMIT = #t.IND_EMIT"
                SQL = SQL & " and Buffer_c100.COD_PART = #t.COD_PART"
                SQL = SQL & " and Buffer_c100.COD_MOD = #t.COD_MOD"
                SQL = SQL & " and Buffer_c100.COD_SIT = #t.COD_SIT"
                SQL = SQL & " and Buffer_c100.SER = #t.SER"
                SQL = SQL & " and Buffer_c100.NUM_DOC = #t.NUM_DOC"
                ' A comparison with a NULL header value is not true, so such a document is not
                ' marked by this clause.
                SQL = SQL & " and ("
                SQL = SQL & "Buffer_c100.VL_FRT <> #t.ValorFrete"
                SQL = SQL & " OR Buffer_c100.VL_DESC <> #t.Desconto"
                SQL = SQL & " OR Buffer_c100.VL_SEG <> #t.ValorSeguro"
                SQL = SQL & " OR Buffer_c100.VL_OUT_DA <> #t.ValorOutras"
                SQL = SQL & ")"
                cmdSQLServer.CommandText = SQL
                ' The affected-row count counts every updated item row, including rows that were
                ' already "I".
                Cont = cmdSQLServer.ExecuteNonQuery()

            End If

            ' Moves Cont rows from the correct count to the inconsistent count, keeping their sum
            ' equal to the rows processed.
            If Cont > 0 Then

                RegistrosInconsistentes = RegistrosInconsistentes + Cont
                RegistrosCorretos = RegistrosCorretos - Cont

                ' For example, with 3 correct, 2 inconsistent and Cont 4, the counts become -1 and
                ' 6, and the clamp gives 0 and 5.
                If RegistrosCorretos < 0 Then
                    RegistrosInconsistentes = RegistrosInconsistentes + RegistrosCorretos
                    RegistrosCorretos = 0
                End If

            End If

            ' Reached only when nothing failed and the loop was not interrupted.
            ProgressBar1.Visible = False

            ' The grid is not reloaded here; the message asks the user to refresh it.
            Dim Msg As String = "Faça o Refresh Para Visualizar os Registros:" & vbNewLine
            Msg = Msg & vbNewLine & "Qtde. Total de Registros Corretos desta Validação: " & RegistrosCorretos
            Msg = Msg & vbNewLine & "Qtde. Total de Registros Para Intervenção desta Validação: " & RegistrosInconsistentes
            MsgBox(Msg)

            ' Set only after the summary is shown, so True means both phases ran to the end.
            ExecutouServico = True

        Catch ex As OleDbException
            ' OleDbException derives from Exception, so it must be caught first to receive the
            ' database-specific message.
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            ' Closing the connection also ends the session that held #t.
            If ConnSQLServer.State = ConnectionState.Open Then
                ConnSQLServer.Close()
            End If
        End Try

        Return ExecutouServico

    End Function

    ''' <summary>
    ''' Adjusts only the catalogue IPI rate cell; C170_VL_IPI is not changed. It is called only when
    ''' the IPI checks found nothing.
    ''' </summary>
    Private Sub CalculaIPI(ByRef Registro As DataGridViewRow)

        ' With OKCalculoIPI "X", the note's own rate replaces the catalogue rate.
        If Registro.Cells("OKCalculoIPI").Value = "X" Then
            Registro.Cells("C170_ALIQ_IPI_CADPROD").Value = Registro.Cells("C170_ALIQ_IPI").Value
        End If

        ' Runs after the copy above, so a credit flag of "N" always leaves "0,00" even when the
        ' flag was "X".
        If Registro.Cells("RF_TomarCreditoIPI").Value.ToString = "N" Then
            Registro.Cells("C170_ALIQ_IPI_CADPROD").Value = "0,00"
            'CALCULO IPI
        Else
            'fica liberado por enquanto'
        End If

    End Sub

    ''' <summary>
    ''' Recalculates the PIS cells of one row in place. Valida55_OLD calls it only with Tipo "E" and
    ''' only when the PIS checks found nothing.
    ''' </summary>
    Public Sub CalculaPIS(ByRef Registro As DataGridViewRow, ByVal Tipo As String, ByVal TipoDocumento As String)

        ' Document type "2D" uses the C470 and C481 cells and ignores Tipo.
        If TipoDocumento = "2D" Then

            ' A percentage rate wins over a quantity rate. For example, item value "100,00" and
            ' rate "1,65" give 100 * 1.65 / 100 = 1.65. Format writes it with the current
            ' culture's decimal separator, for example "1,65" in a comma-decimal culture.
            If Val(Registro.Cells("C481_ALIQ_PIS").Value.ToString.Replace(",", ".")) <> 0 Then
                Registro.Cells("C470_VL_PIS").Value = Format(Val(Registro.Cells("C470_VL_ITEM").Value.ToString.Replace(",", ".")) * Val(Registro.Cells("C481_ALIQ_PIS").Value.ToString.Replace(",", ".")) / 100, "###########0.00")
                Registro.Cells("C481_QUANT_BC_PIS").Value = "0,00"
            ElseIf Val(Registro.Cells("C481_ALIQ_PIS_QUANT").Value.ToString.Replace(",", ".")) <> 0 Then
                Registro.Cells("C481_QUANT_BC_PIS").Value = Registro.Cells("C470_QTD").Value
                Registro.Cells("C470_VL_PIS").Value = Format((Val(Registro.Cells("C481_QUANT_BC_PIS").Value.ToString.Replace(",", ".")) * Val(Registro.Cells("C481_ALIQ_PIS_QUANT").Value.ToString.Replace(",", "."))), "###########0.00")
            Else
                ' With both rates zero, amount and quantity base are both set to "0,00".
                Registro.Cells("C470_VL_PIS").Value = "0,00"
                Registro.Cells("C481_QUANT_BC_PIS").Value = "0,00"
            End If

        Else

            ' The outgoing branch never runs from Valida55_OLD, which calls this method only
            ' inside its Tipo "E" branch.
            If Tipo = "S" Then

                ' CSTs "01", "02" and "49" take the catalogue rate and apply it as a percentage of
                ' C170_VL_BC_PIS.
                If Registro.Cells("C170_CST_PIS").Value.ToString = "01" Or _
                    Registro.Cells("C170_CST_PIS").Value.ToString = "02" Or _
                    Registro.Cells("C170_CST_PIS").Value.ToString = "49" Then
                    Registro.Cells("C170_ALIQ_PIS").Value = Registro.Cells("C170_ALIQ_PIS_CADPROD").Value
                    Registro.Cells("C170_VL_PIS").Value = Format(Val(Registro.Cells("C170_VL_BC_PIS").Value.ToString.Replace(",", ".")) * Val(Registro.Cells("C170_ALIQ_PIS").Value.ToString.Replace(",", ".")) / 100, "###########0.00")

                ElseIf Registro.Cells("C170_CST_PIS").Value.ToString = "03" Then
                    ' CST "03" uses quantity times the catalogue quantity rate.
                    Registro.Cells("C170_QUANT_BC_PIS").Value = Registro.Cells("C170_QTD").Value
                    Registro.Cells("C170_ALIQ_PIS_V").Value = Registro.Cells("C170_ALIQ_PIS_V_CADPROD").Value
                    Registro.Cells("C170_VL_PIS").Value = Format(Val(Registro.Cells("C170_QUANT_BC_PIS").Value.ToString.Replace(",", ".")) * Val(Registro.Cells("C170_ALIQ_PIS_V").Value.ToString.Replace(",", ".")), "###########0.00")
                Else
                    ' Any other CST keeps the catalogue percentage rate but zeroes the amount,
                    ' quantity base and quantity rate.
                    Registro.Cells("C170_ALIQ_PIS").Value = Registro.Cells("C170_ALIQ_PIS_CADPROD").Value
                    Registro.Cells("C170_VL_PIS").Value = "0,00"
                    Registro.Cells("C170_QUANT_BC_PIS").Value = "0,00"
                    Registro.Cells("C170_ALIQ_PIS_V").Value = "0,00"
                    Registro.Cells("C170_VL_PIS").Value = "0,00"
                End If
            End If

            'CALCULO DE ENTRADAS PIS
            If Tipo = "E" Then

                ' Runs at most twice. A zero-rate credit CST is rewritten to "73" with flag "N" on
                ' the first pass, and the second pass then takes the "N" exit.
                Do

                    ' With no credit taken, every PIS amount and rate is zeroed and the method
                    ' returns without the percentage calculation.
                    If Registro.Cells("RF_TomarCreditoPIS").Value.ToString = "N" Then
                        Registro.Cells("C170_VL_PIS").Value = "0,00"
                        Registro.Cells("C170_QUANT_BC_PIS").Value = "0,00"
                        Registro.Cells("C170_ALIQ_PIS").Value = "0,00"
                        Registro.Cells("C170_ALIQ_PIS_V").Value = "0,00"
                        Exit Sub
                    ElseIf Registro.Cells("CodCred").Value.ToString = "103" Or _
                            Registro.Cells("CodCred").Value.ToString = "203" Or _
                            Registro.Cells("CodCred").Value.ToString = "303" Then
                        ' CodCred "103", "203" or "303" uses quantity times the catalogue quantity
                        ' rate and returns; the percentage path is not reached.
                        Registro.Cells("C170_QUANT_BC_PIS").Value = Registro.Cells("C170_QTD").Value
                        Registro.Cells("C170_ALIQ_PIS_V").Value = Registro.Cells("C170_ALIQ_PIS_V_CADPROD").Value
                        Registro.Cells("C170_VL_PIS").Value = Format(Val(Registro.Cells("C170_QUANT_BC_PIS").Value.ToString.Replace(",", ".")) * Val(Registro.Cells("C170_ALIQ_PIS_V").Value.ToString.Replace(",", ".")), "###########0.00")
                        Exit Sub
                    End If

                    ' Otherwise the catalogue percentage rate replaces the row's rate before the
                    ' zero test.
                    Registro.Cells("C170_ALIQ_PIS").Value = Registro.Cells("C170_ALIQ_PIS_CADPROD").Value

                    ' A non-zero rate leaves the loop at once and goes to the percentage
                    ' calculation.
                    If Val(Registro.Cells("C170_ALIQ_PIS").Value.ToString.Replace(",", ".")) = 0 Then

                        If Registro.Cells("C170_CST_PIS").Value.ToString.Trim = "50" Or _
                            Registro.Cells("C170_CST_PIS").Value.ToString.Trim = "51" Or _
                            Registro.Cells("C170_CST_PIS").Value.ToString.Trim = "52" Or _
                            Registro.Cells("C170_CST_PIS").Value.ToString.Trim = "60" Or _
                            Registro.Cells("C170_CST_PIS").Value.ToString.Trim = "61" Or _
                            Registro.Cells("C170_CST_PIS").Value.ToString.Trim = "62" Then

                            ' Only CSTs "50", "51", "52", "60", "61" and "62" are rewritten. The
                            ' new CST and flag live in the grid cell, where the UPDATE in
                            ' Valida55_OLD picks them up.
                            Registro.Cells("C170_CST_PIS").Value = "73"
                            Registro.Cells("RF_TomarCreditoPIS").Value = "N"
                        Else
                            ' A zero rate with any other CST keeps its CST and ends with a zero
                            ' amount below.
                            Exit Do
                        End If

                    Else
                        Exit Do
                    End If

                Loop

                ' For example, base "200,00" at rate "1,65" gives 3.30, written with the current
                ' culture's decimal separator.
                Registro.Cells("C170_VL_PIS").Value = Format(Val(Registro.Cells("C170_VL_BC_PIS").Value.ToString.Replace(",", ".")) * Val(Registro.Cells("C170_ALIQ_PIS").Value.ToString.Replace(",", ".")) / 100, "###########0.00")
                'FIM CALCULO DE ENTRADAS PIS
            End If
        End If

    End Sub

    ''' <summary>
    ''' Mirror of CalculaPIS for COFINS, using the C485 cells for "2D" and the COFINS columns
    ''' otherwise.
    ''' </summary>
    Public Sub CalculaCOFINS(ByRef Registro As DataGridViewRow, ByVal Tipo As String, ByVal TipoDocumento As String)

        ' For "2D" a percentage rate wins over a quantity rate, and both zero give "0,00" amounts.
        If TipoDocumento = "2D" Then

            If Val(Registro.Cells("C485_ALIQ_COFINS").Value.ToString.Replace(",", ".")) <> 0 Then
                Registro.Cells("C470_VL_COFINS").Value = Format(Val(Registro.Cells("C470_VL_ITEM").Value.ToString.Replace(",", ".")) * Val(Registro.Cells("C485_ALIQ_COFINS").Value.ToString.Replace(",", ".")) / 100, "###########0.00")
                Registro.Cells("C485_QUANT_BC_COFINS").Value = "0,00"
            ElseIf Val(Registro.Cells("C485_ALIQ_COFINS_QUANT").Value.ToString.Replace(",", ".")) <> 0 Then
                Registro.Cells("C485_QUANT_BC_COFINS").Value = Registro.Cells("C470_QTD").Value
                Registro.Cells("C470_VL_COFINS").Value = Format((Val(Registro.Cells("C485_QUANT_BC_COFINS").Value.ToString.Replace(",", ".")) * Val(Registro.Cells("C485_ALIQ_COFINS_QUANT").Value.ToString.Replace(",", "."))), "###########0.00")
            Else
                Registro.Cells("C470_VL_COFINS").Value = "0,00"
                Registro.Cells("C485_QUANT_BC_COFINS").Value = "0,00"
            End If

        Else

            ' The outgoing branch uses the same CST rules as PIS: "01", "02" and "49" by
            ' percentage, "03" by quantity, anything else zeroed.
            If Tipo = "S" Then

                If Registro.Cells("C170_CST_COFINS").Value.ToString = "01" Or _
                    Registro.Cells("C170_CST_COFINS").Value.ToString = "02" Or _
                    Registro.Cells("C170_CST_COFINS").Value.ToString = "49" Then
                    Registro.Cells("C170_ALIQ_COFINS").Value = Registro.Cells("C170_ALIQ_COFINS_CADPROD").Value
                    Registro.Cells("C170_VL_COFINS").Value = Format(Val(Registro.Cells("C170_VL_BC_COFINS").Value.ToString.Replace(",", ".")) * Val(Registro.Cells("C170_ALIQ_COFINS").Value.ToString.Replace(",", ".")) / 100, "###########0.00")

                ElseIf Registro.Cells("C170_CST_COFINS").Value.ToString = "03" Then
                    Registro.Cells("C170_QUANT_BC_COFINS").Value = Registro.Cells("C170_QTD").Value
                    Registro.Cells("C170_ALIQ_COFINS_V").Value = Registro.Cells("C170_ALIQ_COFINS_V_CADPROD").Value
                    Registro.Cells("C170_VL_COFINS").Value = Format(Val(Registro.Cells("C170_QUANT_BC_COFINS").Value.ToString.Replace(",", ".")) * Val(Registro.Cells("C170_ALIQ_COFINS_V").Value.ToString.Replace(",", ".")), "###########0.00")
                Else
                    Registro.Cells("C170_ALIQ_COFINS").Value = Registro.Cells("C170_ALIQ_COFINS_CADPROD").Value
                    Registro.Cells("C170_QUANT_BC_COFINS").Value = "0,00"
                    Registro.Cells("C170_ALIQ_COFINS_V").Value = "0,00"
                    Registro.Cells("C170_VL_COFINS").Value = "0,00"
                End If
            End If

            'CALCULO DE ENTRADAS
            If Tipo = "E" Then

                ' Same two-pass loop as PIS: a zero-rate credit CST becomes "73" with flag "N",
                ' then the next pass zeroes the amounts and returns.
                Do

                    ' A credit flag of "N" zeroes all COFINS amounts and rates and returns.
                    If Registro.Cells("RF_TomarCreditoCOFINS").Value.ToString = "N" Then
                        Registro.Cells("C170_VL_COFINS").Value = "0,00"
                        Registro.Cells("C170_QUANT_BC_COFINS").Value = "0,00"
                        Registro.Cells("C170_ALIQ_COFINS").Value = "0,00"
                        Registro.Cells("C170_ALIQ_COFINS_V").Value = "0,00"
                        Exit Sub
                    ElseIf Registro.Cells("CodCred").Value.ToString = "103" Or _
                            Registro.Cells("CodCred").Value.ToString = "203" Or _
                            Registro.Cells("CodCred").Value.ToString = "303" Then
                        ' CodCred "103", "203" or "303" takes the quantity path and returns.
                        Registro.Cells("C170_QUANT_BC_COFINS").Value = Registro.Cells("C170_QTD").Value
                        Registro.Cells("C170_ALIQ_COFINS_V").Value = Registro.Cells("C170_ALIQ_COFINS_V_CADPROD").Value
                        Registro.Cells("C170_VL_COFINS").Value = Format(Val(Registro.Cells("C170_QUANT_BC_COFINS").Value.ToString.Replace(",", ".")) * Val(Registro.Cells("C170_ALIQ_COFINS_V").Value.ToString.Replace(",", ".")), "###########0.00")
                        Exit Sub
                    End If

                    ' The catalogue rate replaces the row's rate before the zero test.
                    Registro.Cells("C170_ALIQ_COFINS").Value = Registro.Cells("C170_ALIQ_COFINS_CADPROD").Value

                    If Val(Registro.Cells("C170_ALIQ_COFINS").Value.ToString.Replace(",", ".")) = 0 Then

                        If Registro.Cells("C170_CST_COFINS").Value.ToString.Trim = "50" Or _
                            Registro.Cells("C170_CST_COFINS").Value.ToString.Trim = "51" Or _
                            Registro.Cells("C170_CST_COFINS").Value.ToString.Trim = "52" Or _
                            Registro.Cells("C170_CST_COFINS").Value.ToString.Trim = "60" Or _
                            Registro.Cells("C170_CST_COFINS").Value.ToString.Trim = "61" Or _
                            Registro.Cells("C170_CST_COFINS").Value.ToString.Trim = "62" Then

                            ' Rewrites the COFINS CST and credit flag on the grid row, which the
                            ' UPDATE in Valida55_OLD then stores.
                            Registro.Cells("C170_CST_COFINS").Value = "73"
                            Registro.Cells("RF_TomarCreditoCOFINS").Value = "N"
                        Else
                            Exit Do
                        End If

                    Else
                        Exit Do
                    End If

                Loop

                ' Reached after Exit Do: the amount is base times rate divided by 100, so a zero
                ' rate gives zero.
                Registro.Cells("C170_VL_COFINS").Value = Format(Val(Registro.Cells("C170_VL_BC_COFINS").Value.ToString.Replace(",", ".")) * Val(Registro.Cells("C170_ALIQ_COFINS").Value.ToString.Replace(",", ".")) / 100, "###########0.00")

                'FIM CALCULO DE ENTRADAS
            End If
        End If

    End Sub

    ''' <summary>
    ''' Zeroes ICMS cells only; it never computes an amount. It is called only when the ICMS checks
    ''' found nothing.
    ''' </summary>
    Private Sub CalculaICMS(ByRef Registro As DataGridViewRow)

        ' A credit flag of "N" zeroes the ICMS base and amount.
        If Registro.Cells("RF_TomarCreditoICMS").Value.ToString = "N" Then
            Registro.Cells("C170_VL_BC_ICMS").Value = "0,00"
            Registro.Cells("C170_VL_ICMS").Value = "0,00"
        End If

        ' When Funcoes.MyRight returns "60" for the CST and 2, the ICMS ST base and amount are
        ' zeroed, independently of the credit flag above.
        If Funcoes.MyRight(Registro.Cells("C170_CST_ICMS").Value, 2) = "60" Then
            Registro.Cells("C170_VL_BC_ICMS_ST").Value = "0,00"
            Registro.Cells("C170_VL_ICMS_ST").Value = "0,00"
        End If

    End Sub

End Class
