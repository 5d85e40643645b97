' Validates M510 COFINS credit adjustments and drives the M105/M505 credit-base lookups for PIS
' and COFINS on this form. ConsistenciasM510 gates a save or delete: it checks the required fields
' and the rate, asks an M110M510 instance whether the same key already exists on insert, and for
' the first credit-indicator option compares the typed adjustment against the available credit
' read from the database. LimpaTelaValores resets one tab's controls by a string key, and the two
' TrataCamposChave methods lock or unlock the key fields. Changing a credit-code or rate combo
' reloads the M105/M505 grids and fills their description columns from lookup combos, and the
' Pesquisar buttons then load totals for the selected grid row. All of these read shared form
' state: Ano, Mes, Competencia, Acao, CaixaEntrada, CaixaEntradaMatriz and ConnectionStringDB.
Imports System
Imports System.Linq
Imports System.Data
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.Windows.Forms.DataVisualization
Imports System.Xml.Serialization
Imports System.Drawing.Imaging
Imports RaldaTor
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports TORROREXFuncoes
Imports System.Data.Sql

Partial Public Class frmRFDM110M510
    Inherits System.Windows.Forms.Form

    Private Function ConsistenciasM510(Optional ByVal Exclusao As Boolean = False) As Boolean
        ' Setting False first means every Exit Function below returns False, so only running
        ' through to the final assignment yields True. Passing Exclusao as True skips the
        ' available-credit query but keeps the field checks.
        ConsistenciasM510 = False

        Dim DadosM110M510 As M110M510

        ' Each failed required-combo check opens that combo's dropdown, so the user can pick a
        ' value at once.
        If cmbCodCredM510.SelectedIndex = -1 Then
            MsgBox("Código do Tipo de Crédito é Obrigatório", MsgBoxStyle.Information, "MENSAGEM")
            cmbCodCredM510.DroppedDown = True
            Exit Function
        End If
        If cmbIndCredOriM510.SelectedIndex = -1 Then
            MsgBox("Indicador do Crédito é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
            cmbIndCredOriM510.DroppedDown = True
            Exit Function
        End If

        ' The adjustment code is tested by its text, not by SelectedIndex, so a typed value also
        ' passes. The insert branch below takes its first two characters as the key.
        If cmbCOD_AJM510.Text.Trim.Length = 0 Then
            MsgBox("Código do Ajuste é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
            cmbCOD_AJM510.DroppedDown = True
            Exit Function
        End If

        If cmbIND_AJM510.SelectedIndex = -1 Then
            MsgBox("Indicador do Tipo de Ajuste é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
            cmbIND_AJM510.DroppedDown = True
            Exit Function
        End If

        ' The comma is swapped for a dot because Val stops at a comma. Without the swap, "0,50"
        ' would read as 0 and be refused; with it, the value is 0.5. A box reset to "0,00" always
        ' fails here.
        If Val(txtAliquotaM510.Text.Trim.Replace(",", ".")) = 0 Then
            MsgBox("Alíquota do COFINS esta Zerada!", MsgBoxStyle.Information, "MENSAGEM")
            Exit Function
        End If

        ' The duplicate check runs only for an insert (Acao = "I"). The key is built from the
        ' leading characters of each combo text: 3 for the credit code, 1 for the indicator and 2
        ' for the adjustment code. For example, a combo text starting "101 " gives COD_CRED "101".
        If Acao = "I" Then
            DadosM110M510 = New M110M510(Ano, Mes, CaixaEntradaMatriz, CaixaEntrada)
            DadosM110M510.COD_CRED = Mid(cmbCodCredM510.Text, 1, 3)
            DadosM110M510.IND_CRED_ORI = Mid(cmbIndCredOriM510.Text, 1, 1)
            DadosM110M510.COD_AJ = cmbCOD_AJM510.Text.Trim.Substring(0, 2)
            DadosM110M510.NUM_DOC = txtNUM_DOCM510.Text.Trim
            DadosM110M510.ALIQ_COFINS = txtAliquotaM510.Text

            ' A row is treated as a duplicate only when SelectRegistroM510 returns True and also
            ' leaves a non-blank IND_AJ. The rate is passed as the raw box text.
            If DadosM110M510.SelectRegistroM510 Then
                If DadosM110M510.IND_AJ.Trim().Length > 0 Then
                    MsgBox("Já existe um Registo cadastrado com o mesmo Código de Crédito, Indicador de Crédito, Código do Ajuste, Número do Processo e Alíquota, verifique!", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
            End If
        End If


        ' The available-credit check runs only for the first credit-indicator option, not for a
        ' deletion, and only after the duplicate check has passed.
        If cmbIndCredOriM510.SelectedIndex = "0" And Not Exclusao Then

            ' cn is declared outside the Try so that Finally can close it on every exit path,
            ' including the Return False when the credit is too small.
            Dim cn As OleDbConnection = Nothing
            Try
                cn = New OleDbConnection
                Dim cmd As New OleDbCommand
                Dim _Sql As String = ""
                Dim dr As OleDbDataReader
                Dim VlCretosdisponivel As Decimal

                cn.ConnectionString = ConnectionStringDB
                cmd.Connection = cn

                ' If the reader yields no row, the available credit stays 0, so any positive
                ' adjustment is refused.
                VlCretosdisponivel = 0
                If cn.State = ConnectionState.Closed Then
                    cn.Open()
                End If

                ' Available credit is the total VL_COFINS in buffer_cre for this box and period,
                ' minus the VL_AJ already recorded in M510 with IND_AJ '0' for the same box and
                ' period. isnull turns "no prior adjustments" into 0. For example, 1.000,00 of
                ' COFINS with 300,00 already adjusted leaves 700,00. The readpast hint makes SQL
                ' Server skip rows locked by other sessions.
                _Sql = vbTab & "SELECT VL_CRED_DISP                   = (sum(VL_COFINS) - (select isnull(sum(VL_AJ),0) from M510 c (readpast) where c.CaixaEntrada = " & aspas(CaixaEntrada) & " and c.IND_AJ = '0' and c.Ano = " & aspas(Ano) & " AND c.Mes =" & aspas(Mes) & "))"

                _Sql = _Sql & " FROM" & vbTab & "buffer_cre b"
                _Sql += " WHERE  b.CaixaEntrada          = " & aspas(CaixaEntrada)
                _Sql += " AND    b.Ano                   = " & aspas(Ano)
                _Sql += " AND    b.Mes                   = " & aspas(Mes)

                cmd.CommandText = _Sql
                dr = cmd.ExecuteReader()

                ' An aggregate without GROUP BY returns a single row, so the loop sets the value
                ' once.
                Do While dr.Read()
                    VlCretosdisponivel = MyVal(dr("VL_CRED_DISP").ToString())
                Loop
                dr.Close()

                ' An equal value is accepted: 700,00 against 700,00 passes, while 700,01 is
                ' refused.
                If MyVal(txtVL_AJM510.Text) > VlCretosdisponivel Then
                    MsgBox("O ajuste de Crédito não será permito, pois não existem escriturações nos Blocos A,C,D e F conforme Registro M100 do Guia Prático.", MsgBoxStyle.Information, "MENSAGEM")
                    Return False
                End If
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If


            Catch ex As OleDbException
                ' Both database errors and any other error show a message and return False, so a
                ' failed query blocks the operation instead of letting it through.
                MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                Exit Function
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                Exit Function
            Finally
                If cn IsNot Nothing AndAlso cn.State = ConnectionState.Open Then
                    cn.Close()
                End If
            End Try
        End If

        ConsistenciasM510 = True
    End Function
    ''' <summary>
    ''' Aba picks exactly one tab to reset: "110", "510", "M105", "M505", "M115" or "M515". Any
    ''' other value changes nothing. The delete buttons are disabled because no record is loaded
    ''' after clearing. The M105/M505 branches reset only the displayed totals.
    ''' </summary>
    Private Sub LimpaTelaValores(ByVal Aba As String)
        If Aba = "110" Then

            cmbIND_AJM110.SelectedIndex = -1
            cmbIndCredOriM110.SelectedIndex = -1
            cmbCodCredM110.SelectedIndex = -1
            txtVL_AJM110.Text = ""
            cmbCOD_AJM110.SelectedIndex = -1
            txtNUM_DOCM110.Text = ""
            ' The rate is reset to "0,00" rather than blank, which keeps it readable by Val but
            ' fails the zero-rate check until the user types a rate.
            txtAliquotaM110.Text = "0,00"
            txtDESCR_AJ_M110.Text = ""
            btnExcluirM110.Enabled = False

        ElseIf Aba = "510" Then

            cmbIND_AJM510.SelectedIndex = -1
            cmbIndCredOriM510.SelectedIndex = -1
            cmbCodCredM510.SelectedIndex = -1
            txtVL_AJM510.Text = ""
            cmbCOD_AJM510.SelectedIndex = -1
            txtNUM_DOCM510.Text = ""
            txtAliquotaM510.Text = "0,00"
            txtDESCR_AJ_M510.Text = ""
            btnExcluirM510.Enabled = False


        ElseIf Aba = "M105" Then

            txtVL_BC_PIS_TOT.Text = "0,00"
            txtVL_BC_PIS_CUM.Text = "0,00"
            txtVL_BC_PIS_NC.Text = "0,00"
            txtVL_BC_PIS_M105.Text = "0,00"
            txtQUANT_BC_PIS_TOT.Text = "0,00"
            txtQUANT_BC_PIS_M105.Text = "0,00"

        ElseIf Aba = "M505" Then

            txtVL_BC_COFINS_TOT.Text = "0,00"
            txtVL_BC_COFINS_CUM.Text = "0,00"
            txtVL_BC_COFINS_NC.Text = "0,00"
            txtVL_BC_COFINS_M505.Text = "0,00"
            txtQUANT_BC_COFINS_TOT.Text = "0,00"
            txtQUANT_BC_COFINS_M505.Text = "0,00"

        ElseIf Aba = "M115" Then

            cmbM115CST_PIS.SelectedIndex = -1
            txtDET_VALOR_AJ_M115.Text = "" '26 DET_VALOR_AJ DECIMAL(8,2)
            txtDET_BC_CRED_M115.Text = "" '27 DET_BC_CRED DECIMAL(8,2)
            txtDET_ALIQ_M115.Text = "" '28 DET_ALIQ DECIMAL(8,2)
            txtDT_OPER_AJ_M115.Text = "" '29 DT_OPER DATE
            txtDESC_AJ_M115.Text = "" '30 DESC_AJ CHAR(255)
            txtM115COD_CTA.Text = "" '31 COD_CTA CHAR(255)
            txtINFO_COMPL_M115.Text = "" '32 INFO_COMPL CHAR(255)
            btnM115Excluir.Enabled = False

        ElseIf Aba = "M515" Then

            cmbM515CST_COFINS.SelectedIndex = -1
            txtDET_VALOR_AJ_M515.Text = "" '26 DET_VALOR_AJ DECIMAL(8,2)
            txtDET_BC_CRED_M515.Text = "" '27 DET_BC_CRED DECIMAL(8,2)
            txtDET_ALIQ_M515.Text = "" '28 DET_ALIQ DECIMAL(8,2)
            txtDT_OPER_AJ_M515.Text = "" '29 DT_OPER DATE
            txtDESC_AJ_M515.Text = "" '30 DESC_AJ CHAR(255)
            txtM515COD_CTA.Text = "" '31 COD_CTA CHAR(255)
            txtINFO_COMPL_M515.Text = "" '32 INFO_COMPL CHAR(255)
            btnM515Excluir.Enabled = False

        End If


    End Sub
    ''' <summary>
    ''' All five key fields are re-enabled first and then disabled only when Desabilita is True, so
    ''' the final state depends only on the argument and not on the previous one.
    ''' </summary>
    Private Sub TrataCamposChaveM110(ByVal Desabilita As Boolean)

        cmbCodCredM110.Enabled = True
        cmbIndCredOriM110.Enabled = True
        cmbCOD_AJM110.Enabled = True
        txtNUM_DOCM110.Enabled = True
        txtAliquotaM110.Enabled = True

        If Desabilita Then
            cmbCodCredM110.Enabled = False
            cmbIndCredOriM110.Enabled = False
            cmbCOD_AJM110.Enabled = False
            txtNUM_DOCM110.Enabled = False
            txtAliquotaM110.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' This is the same pattern for M510. These five fields are the values ConsistenciasM510 uses
    ''' as the duplicate key on insert, so locking them keeps an edited record's key unchanged.
    ''' </summary>
    Private Sub TrataCamposChaveM510(ByVal Desabilita As Boolean)

        cmbCodCredM510.Enabled = True
        cmbIndCredOriM510.Enabled = True
        cmbCOD_AJM510.Enabled = True
        txtNUM_DOCM510.Enabled = True
        txtAliquotaM510.Enabled = True

        If Desabilita Then
            cmbCodCredM510.Enabled = False
            cmbIndCredOriM510.Enabled = False
            cmbCOD_AJM510.Enabled = False
            txtNUM_DOCM510.Enabled = False
            txtAliquotaM510.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' One handler serves all four exit buttons. It closes the form and then disposes it.
    ''' </summary>
    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSairPIS.Click, btnSairCOFINS.Click, btnSairM105.Click, btnSairM505.Click
        Close()
        Dispose()
    End Sub


#Region "3.6. REGISTRO M110: AJUSTES DO CRÉDITO DE PIS/PASEP"

    ''' <summary>
    ''' Needs a selected row in dgvM105. Its NAT_BC_CRED and CST_PIS, plus the first three
    ''' characters of the credit code and the rate text, select the M105 totals. These are shown
    ''' with thousands separators and two decimals, e.g. 1234567.5 becomes "1.234.567,50" under a
    ''' Brazilian culture.
    ''' </summary>
    Private Sub btnPesquisarM105_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPesquisarM105.Click

        Dim desCSTPis As String

        If dgvM105.SelectedRows.Count = 0 Then
            MsgBox("Selecione Uma Linha na GRID Para Consultar o Detalhe", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        Dim DadosM110 As M110M510

        ' The totals are cleared before the box check, so an early exit leaves zeros on screen
        ' rather than totals from the previous row.
        LimpaTelaValores("M105")

        Dim DadosGeral As New Dados(ConnectionStringDB2, ConnectionStringDB, CaixaEntradaMatriz)
        Dim listaCaixasEntradaDinamica = CaixaEntradaMatriz
        ' An empty CaixaEntradaMatriz stops the lookup before any query runs.
        If listaCaixasEntradaDinamica.Trim.Length = 0 Then
            MsgBox("Caixa de Entrada Possui Matriz & Filiais e nenhuma Foi Selecionada.", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim NaturezaBase = dgvM105.SelectedRows(0).Cells("NAT_BC_CRED").Value.ToString.Trim()

        desCSTPis = dgvM105.SelectedRows(0).Cells("CST_PIS").Value.ToString.Trim()

        ' The constructor takes year then month, while PesquisaM105 takes month then year. Both
        ' are zero-padded, so month 3 becomes "03".
        DadosM110 = New M110M510(Format(Competencia.Year, "0000"), Format(Competencia.Month, "00"), CaixaEntradaMatriz, CaixaEntrada)


        ' IND_CRED_ORI here is a form-level value, not the M510 indicator combo.
        DadosM110.PesquisaM105(Format(Competencia.Month, "00"), Format(Competencia.Year, "0000"), listaCaixasEntradaDinamica, cmbCOD_CREDPIS.Text.Substring(0, 3), cmbAliqPIS.Text, IND_CRED_ORI, NaturezaBase, desCSTPis)

        txtVL_BC_PIS_TOT.Text = Format(MyVal(DadosM110.VL_BC_PIS_TOT), "###,###,##0.00")
        txtVL_BC_PIS_CUM.Text = Format(MyVal(DadosM110.VL_BC_PIS_CUM), "###,###,##0.00")
        txtVL_BC_PIS_NC.Text = Format(MyVal(DadosM110.VL_BC_PIS_NC), "###,###,##0.00")
        txtVL_BC_PIS_M105.Text = Format(MyVal(DadosM110.VL_BC_PIS_M105), "###,###,##0.00")
        txtQUANT_BC_PIS_TOT.Text = Format(MyVal(DadosM110.QUANT_BC_PIS_TOT), "###,###,##0.00")
        txtQUANT_BC_PIS_M105.Text = Format(MyVal(DadosM110.QUANT_BC_PIS_M105), "###,###,##0.00")

    End Sub




    ''' <summary>
    ''' Both credit-code combos share this handler, and each call checks both of them. Each
    ''' non-empty combo reloads its grid in mode "A", then calls the rate handler directly to reload
    ''' the grid in mode "I" and fill its descriptions. An empty combo falls into the empty If
    ''' branch and is skipped.
    ''' </summary>
    Private Sub cmbCOD_CRED_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCOD_CREDPIS.SelectedIndexChanged, cmbCOD_CREDCOFINS.SelectedIndexChanged
        If cmbCOD_CREDPIS.Text.Trim.Length = 0 Then
        Else


            Dim Dados As New M110M510(Format(Competencia.Year, "0000"), Format(Competencia.Month, "00"), CaixaEntradaMatriz, CaixaEntrada)

            Dados.TrazCodContribuicaoUteisPIS(Format(Competencia.Month, "00"), Format(Competencia.Year, "0000"), cmbCOD_CREDPIS, cmbAliqPIS, dgvM105, "A")
            cmbAliq_SelectedIndexChanged(sender, e)
        End If

        If cmbCOD_CREDCOFINS.Text.Trim.Length = 0 Then
        Else


            Dim Dados As New M110M510(Format(Competencia.Year, "0000"), Format(Competencia.Month, "00"), CaixaEntradaMatriz, CaixaEntrada)

            Dados.TrazCodContribuicaoUteisCOFINS(Format(Competencia.Month, "00"), Format(Competencia.Year, "0000"), cmbCOD_CREDCOFINS, cmbAliqCOFINS, dgvM505, "A")
            cmbAliq_SelectedIndexChanged(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' For each grid row, the code is matched against the first two characters of each
    ''' nature-of-base combo item, and the text from position 4 onward (up to 120 characters) is
    ''' written as the description. For example, "01 xxx" yields code "01" and description "xxx".
    ''' Exit For keeps the first match, and a row with no match keeps its current description.
    ''' </summary>
    Private Sub cmbAliq_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAliqPIS.SelectedIndexChanged, cmbAliqCOFINS.SelectedIndexChanged

        Dim DadosGeral As New Dados(ConnectionStringDB2, ConnectionStringDB, CaixaEntradaMatriz)
        Dim listaCaixasEntradaDinamica = CaixaEntradaMatriz
        If listaCaixasEntradaDinamica.Trim.Length = 0 Then
            MsgBox("Caixa de Entrada Possui Matriz & Filiais e nenhuma Foi Selecionada.", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If


        Dim DadosM110 As New M110M510(Format(Competencia.Year, "0000"), Format(Competencia.Month, "00"), CaixaEntradaMatriz, CaixaEntrada)

        If cmbAliqPIS.Text.Trim.Length = 0 Then
        Else

            DadosM110.TrazCodContribuicaoUteisPIS(Format(Competencia.Month, "00"), Format(Competencia.Year, "0000"), cmbCOD_CREDPIS, cmbAliqPIS, dgvM105, "I")
            For i As Integer = 0 To dgvM105.Rows.Count - 1
                For x As Integer = 0 To cmbNatBCCred.Items.Count - 1
                    If dgvM105.Rows(i).Cells("NAT_BC_CRED").Value.ToString.Trim = cmbNatBCCred.Items(x).ToString.Substring(0, 2) Then
                        dgvM105.Rows(i).Cells("DescNatBCCred").Value = Trim(Mid(cmbNatBCCred.Items(x).ToString, 4, 120))
                        Exit For
                    End If

                Next
                ' CST items are matched by GetValue and described by GetText, unlike the nature
                ' items, which use ToString for both.
                For x As Integer = 0 To cmbCSTPis.Items.Count - 1
                    Dim items = cmbCSTPis.Items(x)
                    If dgvM105.Rows(i).Cells("CST_PIS").Value.ToString.Trim = items.GetValue.ToString.Substring(0, 2) Then
                        dgvM105.Rows(i).Cells("DescCSTPis").Value = Trim(Mid(items.GetText.ToString, 4, 120))
                        Exit For
                    End If
                Next
            Next
            ' The grid is formatted only after every description is filled.
            FormataDataGridView(dgvM105)
        End If

        ' This mirrors the PIS branch for dgvM505, using the CST_Cofins and DescCSTCofins columns
        ' and the COFINS CST combo.
        If cmbAliqCOFINS.Text.Trim.Length = 0 Then
        Else

            DadosM110.TrazCodContribuicaoUteisCOFINS(Format(Competencia.Month, "00"), Format(Competencia.Year, "0000"), cmbCOD_CREDCOFINS, cmbAliqCOFINS, dgvM505, "I")
            For i As Integer = 0 To dgvM505.Rows.Count - 1
                For x As Integer = 0 To cmbNatBCCred.Items.Count - 1
                    If dgvM505.Rows(i).Cells("NAT_BC_CRED").Value.ToString.Trim = cmbNatBCCred.Items(x).ToString.Substring(0, 2) Then
                        dgvM505.Rows(i).Cells("DescNatBCCred").Value = Trim(Mid(cmbNatBCCred.Items(x).ToString, 4, 120))
                        Exit For
                    End If

                Next
                For x As Integer = 0 To cmbCSTCOFINS.Items.Count - 1
                    Dim items = cmbCSTCOFINS.Items(x)
                    If dgvM505.Rows(i).Cells("CST_Cofins").Value.ToString.Trim = items.GetValue.ToString.Substring(0, 2) Then
                        dgvM505.Rows(i).Cells("DescCSTCofins").Value = Trim(Mid(items.GetText.ToString, 4, 120))
                        Exit For
                    End If
                Next
            Next
            FormataDataGridView(dgvM505)
        End If


    End Sub

    ''' <summary>
    ''' This mirrors the M105 lookup for COFINS. It uses the selected row's NAT_BC_CRED and
    ''' CST_COFINS, the first three characters of the COFINS credit code and the COFINS rate, and
    ''' shows the results in the same number format.
    ''' </summary>
    Private Sub btnPesquisarM505_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPesquisarM505.Click

        Dim desCSTCofins As String

        If dgvM505.SelectedRows.Count = 0 Then
            MsgBox("Selecione Uma Linha na GRID Para Consultar o Detalhe", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        Dim DadosM110 As M110M510

        ' As with M105, clearing first means an early exit leaves zeros instead of stale totals.
        LimpaTelaValores("M505")

        Dim DadosGeral As New Dados(ConnectionStringDB2, ConnectionStringDB, CaixaEntradaMatriz)
        Dim listaCaixasEntradaDinamica = CaixaEntradaMatriz
        If listaCaixasEntradaDinamica.Trim.Length = 0 Then
            MsgBox("Caixa de Entrada Possui Matriz & Filiais e nenhuma Foi Selecionada.", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim NaturezaBase = dgvM505.SelectedRows(0).Cells("NAT_BC_CRED").Value.ToString.Trim()

        desCSTCofins = dgvM505.SelectedRows(0).Cells("CST_COFINS").Value.ToString.Trim()

        DadosM110 = New M110M510(Format(Competencia.Year, "0000"), Format(Competencia.Month, "00"), CaixaEntradaMatriz, CaixaEntrada)


        ' PesquisaM505 takes month before year, the reverse of the constructor's order.
        DadosM110.PesquisaM505(Format(Competencia.Month, "00"), Format(Competencia.Year, "0000"), listaCaixasEntradaDinamica, cmbCOD_CREDCOFINS.Text.Substring(0, 3), cmbAliqCOFINS.Text, IND_CRED_ORI, NaturezaBase, desCSTCofins)

        txtVL_BC_COFINS_TOT.Text = Format(MyVal(DadosM110.VL_BC_COFINS_TOT), "###,###,##0.00")
        txtVL_BC_COFINS_CUM.Text = Format(MyVal(DadosM110.VL_BC_COFINS_CUM), "###,###,##0.00")
        txtVL_BC_COFINS_NC.Text = Format(MyVal(DadosM110.VL_BC_COFINS_NC), "###,###,##0.00")
        txtVL_BC_COFINS_M505.Text = Format(MyVal(DadosM110.VL_BC_COFINS_M505), "###,###,##0.00")
        txtQUANT_BC_COFINS_TOT.Text = Format(MyVal(DadosM110.QUANT_BC_COFINS_TOT), "###,###,##0.00")
        txtQUANT_BC_COFINS_M505.Text = Format(MyVal(DadosM110.QUANT_BC_COFINS_M505), "###,###,##0.00")

    End Sub

#End Region


End Class
