' Lets the user review, in DataGridView1, either adjustment rows already recorded for a period or
' candidate invoice items still waiting to be adjusted. btnRefresh_Click checks the combo-box
' choices and opens an OleDb connection. It then builds one of two SELECT statements, depending on
' whether cmbStatus is "Processados", and fills a DataSet table named "Tabela" that is bound to
' the grid before FormataGrid styles it. Both queries read the form-level values CaixaEntrada,
' IND_OPER, COD_MOD, Bloco, FiltroC3 and FiltroC4. Every "?" placeholder is bound through
' AdicionaParametro or AddWithValue in the same order it appears in the SQL, because OleDb binds
' parameters by position.
Imports System
Imports System.ComponentModel
Imports System.Drawing
Imports System.IO.Directory
Imports System.IO.Path
Imports System.Data
Imports System.Data.SqlClient
Imports System.Math
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO
Imports System.Security.Cryptography
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms
Imports CrystalDecisions
Imports Microsoft.Win32
Imports RaldaTor.ModuloDados
Imports TORROREXFuncoes

Imports System.Windows.Forms
Imports System.Windows.Forms.DataGridView
Imports System.Data.OleDb

Partial Public Class frmGerarC597
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the grid from the database each time it is clicked. On any validation failure it
    ''' exits before a connection is made, leaving the grid cleared.
    ''' </summary>
    Private Sub btnRefresh_Click(sender As System.Object, e As System.EventArgs) Handles btnRefresh.Click
        Dim Comando As String

        LimpaTela()

        ' An adjustment type is required before anything else is checked; blank or whitespace-only
        ' text counts as empty.
        If cmbTipo.Text.Trim.Length = 0 Then
            MsgBox("Escolha Uma Opção de Ajuste", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' A document type is required only when both code filters are empty; if either FiltroC3 or
        ' FiltroC4 has text, the document type may be left blank.
        If FiltroC3 = "" And FiltroC4 = "" Then
            If cmbTipoDocumento.Text.Trim.Length = 0 Then
                MsgBox("Selecione um Tipo de Documento Para Visualizar os Registros Neste Código", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        End If

        If cmbStatus.Text <> "Processados" And cmbCOD_AJ.Text = "<todos>" Then
            MsgBox("Opção <Todos> para Código do Ajuste Válido apenas para Operação com 'Processados'", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' Deletion is switched off on every refresh, so a new load never leaves it enabled for
        ' rows from an earlier query.
        btnExcluir.Enabled = False

        Dim TabelaNFE As String = ""

        Dim Cn As New OleDbConnection()
        Dim Cmd As New OleDbCommand()
        Dim Dt As OleDbDataReader
        Dim Ds As New DataSet()
        Dim Da As New OleDbDataAdapter()

        Dim Dr As DataRow
        Dim Comp As String
        Dim vAno As String
        Dim vMes As String
        Dim Comando_Incluir As String

        ' Period keys are zero-padded text, so month 3 becomes "03" and the year is always four
        ' digits, matching the Ano and Mes columns compared below.
        vMes = Format(txtCompetencia.Value.Month, "00")
        vAno = Format(txtCompetencia.Value.Year, "0000")

        Dim xCaixaEntrada As String
        Dim vFiltroDoc As String
        Dim vFiltroCFOPNaoUtiliza As String

        vFiltroCFOPNaoUtiliza = ""

        Ds.Clear()

        DataGridView1.Columns.Clear()
        DataGridView1.DataSource = Nothing

        Dim sStr() As String
        ' The part before the first "-" of the observation combo is used as COD_OBS in the
        ' unprocessed query; Split does not trim, so "X1 - text" gives "X1 " with its trailing
        ' space, and text with no dash is used whole.
        sStr = (cmbObservacoesC595.Text.Split("-"))

        Dim i As Integer

        ProgressBar1.Visible = False

        Cmd.Connection = Cn

        Try
            DataGridView1.Columns.Clear()
            DataGridView1.DataMember = Nothing
            ' Both queries run against the connection string held in
            ' MySettingsConnectionStringCENTRALIZADOR.
            Cn.ConnectionString = MySettingsConnectionStringCENTRALIZADOR
            If Cn.State = ConnectionState.Closed Then Cn.Open()

            ' Processed branch: reads rows already stored in the table named Bloco followed by
            ' "597", joined to the one named Bloco followed by "595".
            If cmbStatus.Text = "Processados" Then
                Comando = "select a.IND_OPER,"
                Comando += " a.IND_EMIT,"
                Comando += " a.COD_PART,"
                Comando += " a.COD_MOD,"
                Comando += " a.COD_SIT,"
                Comando += " a.SER,"
                Comando += " a.NUM_DOC,"
                Comando += " a.NUM_ITEM,"
                Comando += " a.COD_AJ,"
                Comando += " a.DESCR_COMPL_AJ,"
                Comando += " a.COD_ITEM,"
                Comando += " a.VL_BC_ICMS,"
                Comando += " a.ALIQ_ICMS,"
                Comando += " C170_VL_ICMS = a.VL_ICMS,"
                Comando += " a.VL_OUTROS,"
                Comando += " a.UF,"
                Comando += " b.COD_OBS,"
                Comando += " a.OrigemTela"
                ' The table names are built from the Bloco prefix, so the same query serves
                ' whichever block Bloco selects.
                Comando += " from " & Bloco & "597 a, " & Bloco & "595 b"
                ' The five parameters are added right after their placeholders, so their positions
                ' line up with the "?" marks in the WHERE clause.
                Comando += " where a.CaixaEntrada = ?"
                AdicionaParametro(Cmd, "@CaixaEntrada", CaixaEntrada)
                Comando += " and a.Ano        = ?"
                AdicionaParametro(Cmd, "@Ano", vAno)
                Comando += " and a.Mes        = ?"
                AdicionaParametro(Cmd, "@Mes", vMes)
                Comando += " and a.IND_OPER   = ?"
                AdicionaParametro(Cmd, "@IND_OPER", IND_OPER)
                Comando += " and a.COD_MOD = ?"
                AdicionaParametro(Cmd, "@COD_MOD", COD_MOD)
                ' Each 597 row is paired only with the 595 row for the same period, operation,
                ' issuer, participant, model, situation, series, document, observation code and
                ' OrigemTela.
                Comando += " and b.CaixaEntrada = a.CaixaEntrada"
                Comando += " and b.Ano        = a.Ano"
                Comando += " and b.Mes        = a.Mes"
                Comando += " and b.IND_OPER   = a.IND_OPER"
                Comando += " and b.IND_EMIT   = a.IND_EMIT"
                Comando += " and b.COD_PART   = a.COD_PART"
                Comando += " and b.COD_MOD    = a.COD_MOD"
                Comando += " and b.COD_SIT    = a.COD_SIT"
                Comando += " and b.SER        = a.SER"
                Comando += " and b.NUM_DOC    = a.NUM_DOC"
                Comando += " and b.COD_OBS    = a.COD_OBS"
                Comando += " and b.OrigemTela    = a.OrigemTela"

                If txtFiltroDoc.Text.Trim.Length <> 0 Then
                    ' Val turns the text into a number, so "123abc" filters on 123 and non-numeric
                    ' text filters on 0. The number is written into the SQL rather than bound, so
                    ' it does not shift parameter positions.
                    Comando = Comando + " and b.NUM_DOC = " & Val(txtFiltroDoc.Text.Trim)
                End If

                ' Each filter is a "|"-separated list of single characters tested against
                ' characters 3 and 4 of COD_AJ. For example, FiltroC3 "1|2|" yields two
                ' placeholders, giving "IN (?,?)", and the empty last piece is skipped.
                If FiltroC3.Trim <> "" And FiltroC4.Trim <> "" Then
                    Dim vFiltroC3() As String = FiltroC3.Split("|")
                    Dim vFiltroC4() As String = FiltroC4.Split("|")

                    Dim vFiltroC3_String As String = ""
                    Dim vFiltroC4_String As String = ""

                    For i1 As Integer = 0 To vFiltroC3.Count - 1
                        If vFiltroC3(i1).Trim.Length <> 0 Then
                            vFiltroC3_String = vFiltroC3_String & "?,"
                        End If

                    Next

                    For i2 As Integer = 0 To vFiltroC4.Count - 1
                        If vFiltroC4(i2).Trim.Length <> 0 Then
                            vFiltroC4_String = vFiltroC4_String & "?,"
                        End If
                    Next

                    If vFiltroC3_String.Trim.Length <> 0 Then
                        ' Mid drops the trailing comma left by the loop, turning "?,?," into
                        ' "?,?".
                        vFiltroC3_String = Mid(vFiltroC3_String, 1, Len(vFiltroC3_String) - 1) 'Separação por ','
                        vFiltroC4_String = Mid(vFiltroC4_String, 1, Len(vFiltroC4_String) - 1) 'Separação por ','

                        Comando = Comando + " and substring(COD_AJ, 3, 1) IN (" & vFiltroC3_String & ")"
                        Comando = Comando + " and substring(COD_AJ, 4, 1) IN (" & vFiltroC4_String & ")"

                        ' The C3 values are bound before the C4 values, in the same order and with
                        ' the same blank-skipping rule as the placeholder loops, so each value
                        ' lands on its own "?".
                        For i1 As Integer = 0 To vFiltroC3.Count - 1
                            If vFiltroC3(i1).Trim.Length <> 0 Then
                                AdicionaParametro(Cmd, "@COD_AJ_C3_" & i1, vFiltroC3(i1).Trim)
                            End If
                        Next

                        For i2 As Integer = 0 To vFiltroC4.Count - 1
                            If vFiltroC4(i2).Trim.Length <> 0 Then
                                AdicionaParametro(Cmd, "@COD_AJ_C4_" & i2, vFiltroC4(i2).Trim)
                            End If
                        Next
                    End If

                End If


                ' Both named types limit rows to OrigemTela 200 through 250 inclusive; any other
                ' type adds no OrigemTela condition.
                If cmbTipo.Text = "Outros Ajustes" Then
                    Comando += " and a.OrigemTela between 200 and 250"
                ElseIf cmbTipo.Text = "Ajustes Automáticos" Then
                    Comando += " and a.OrigemTela between 200 and 250"
                End If


            Else
                ' Unprocessed branch: reads candidate items from Buffer_C100. Columns aliased to
                ' '' exist only so the grid shows them as blank, including empty COD_AJ and
                ' DESCR_COMPL_AJ.
                Comando = "select "
                Comando += " R150_PART_UF,"
                Comando += " SER,"
                Comando += " NUM_DOC,"
                Comando += " VL_DOC,"
                Comando += " COD_ITEM = C170_COD_ITEM,"
                Comando += " VL_ITEM = C170_VL_ITEM,"
                Comando += " C170_CFOP,"
                Comando += " C170_CST_ICMS,"
                Comando += "CADPROD_CST_ICMS = '',"
                Comando += " C170_VL_BC_ICMSOriginal,"
                Comando += " C170_ALIQ_ICMS,"
                Comando += " C170_ALIQ_ICMS_CADPROD='',"
                Comando += " C170_VL_ICMS,"
                Comando += " C170_VL_BC_ICMS_ST,"
                Comando += " C170_ALIQ_ST,"
                Comando += " CADPROD_IVAOpeInt='',"
                Comando += " XML_IVA='',"
                Comando += " C170_VL_ICMS_ST,"
                Comando += " OKCalculoICMS='',"
                Comando += " OKCalculoICMSST='',"
                Comando += " C110_COD_INF,"
                Comando += " C110_TXT_COMPL,"
                Comando += " COD_AJ = '',"
                Comando += " DESCR_COMPL_AJ = '',"
                ' This placeholder sits in the select list ahead of the WHERE clause, so its value
                ' must be the first parameter added to the command.
                Comando += " COD_OBS = ?,"
                AdicionaParametro(Cmd, "@COD_OBS", sStr(0))
                Comando += " Ano,"
                Comando += " Mes,"
                Comando += " IND_OPER,"
                Comando += " IND_EMIT,"
                Comando += " COD_PART,"
                Comando += " COD_MOD,"
                Comando += " COD_SIT,"
                Comando += " NUM_ITEM = C170_NUM_ITEM"
                Comando += " from Buffer_C100 (nolock) a"
                Comando += " where a.CaixaEntrada = ?"
                AdicionaParametro(Cmd, "@CaixaEntrada", CaixaEntrada)
                Comando += " and a.Ano = ?"
                AdicionaParametro(Cmd, "@Ano", vAno)
                Comando += " and a.Mes = ?"
                AdicionaParametro(Cmd, "@Mes", vMes)
                Comando += " and a.IND_OPER = ?"
                AdicionaParametro(Cmd, "@IND_OPER", IND_OPER)
                Comando += " and a.COD_MOD = ?"
                AdicionaParametro(Cmd, "@COD_MOD", COD_MOD)
                ' Only rows with Status 'C' are listed, and situations 02, 03, 04 and 05 are
                ' always left out.
                Comando += " and a.Status = 'C'"
                Comando += " and a.Cod_sit not in ('02','03','04','05')"

                If txtFiltroDoc.Text.Trim.Length <> 0 Then
                    ' One value filters with equality. A comma list keeps only entries whose Val
                    ' is non-zero, so "10, 0, 12x" becomes "IN (10,12)". If every entry is zero,
                    ' no document condition is added.
                    Dim xNUM_DOC() As String = txtFiltroDoc.Text.Trim.Split(",")

                    If xNUM_DOC.Count = 1 Then
                        Comando = Comando + " and a.NUM_DOC = " & Val(txtFiltroDoc.Text.Trim)
                    Else
                        Dim xNFISN As String = ""

                        For i = 0 To xNUM_DOC.Count - 1
                            If Val(xNUM_DOC(i).Trim) <> 0 Then
                                xNFISN = xNFISN & Val(xNUM_DOC(i).Trim) & ","
                            End If
                        Next

                        If xNFISN.Trim.Length <> 0 Then
                            xNFISN = Mid(xNFISN, 1, Len(xNFISN) - 1)
                            Comando = Comando + " and a.NUM_DOC IN (" & xNFISN & ")"
                        End If
                    End If
                End If

                If txtCFOP.Text.Trim.Length <> 0 Then
                    ' Double quotes are stripped and the cleaned text is written back into the
                    ' box, so the user sees the exact value that was searched.
                    txtCFOP.Text = txtCFOP.Text.Replace("""", "").Trim()
                    Comando = Comando + " and a.C170_CFOP = ?"
                    AdicionaParametro(Cmd, "@C170_CFOP", txtCFOP.Text)
                End If

                If txtCFOPNao.Text.Trim.Length <> 0 Then
                    txtCFOPNao.Text = txtCFOPNao.Text.Replace("""", "").Trim()
                    Dim xCFOP() As String = txtCFOPNao.Text.Trim.Split(",")

                    ' A single excluded CFOP is written in as a number. In a list, entries whose
                    ' Val is zero are skipped, but the trimmed text itself is bound. The index in
                    ' a parameter name can skip numbers, which does not matter because binding is
                    ' positional.
                    If xCFOP.Count = 1 Then
                        Comando = Comando + " AND a.C170_CFOP <> " & Val(txtCFOPNao.Text.Trim)
                    Else
                        Dim xNCFOP As String = ""

                        For i = 0 To xCFOP.Count - 1
                            If Val(xCFOP(i).Trim) <> 0 Then
                                xNCFOP = xNCFOP & "?,"
                                AdicionaParametro(Cmd, "@C170_CFOP_NAO_" & i, xCFOP(i).Trim)
                            End If
                        Next

                        If xNCFOP.Trim.Length <> 0 Then
                            xNCFOP = Mid(xNCFOP, 1, Len(xNCFOP) - 1)
                            Comando = Comando + " AND a.C170_CFOP NOT IN (" & xNCFOP & ")"
                        End If
                    End If
                End If

                If txtUsoNFEntradaFiltro.Text.Trim.Length <> 0 Then
                    txtUsoNFEntradaFiltro.Text = txtUsoNFEntradaFiltro.Text.Replace("""", "").Trim()
                    Comando = Comando + " and a.UsoNFEntrada = ?"
                    AdicionaParametro(Cmd, "@UsoNFEntrada", txtUsoNFEntradaFiltro.Text)
                End If

                If txtCSTPisCofins.Text.Trim.Length <> 0 Then
                    txtCSTPisCofins.Text = txtCSTPisCofins.Text.Replace("""", "").Trim()
                    ' The same CST is bound twice because the OR holds two placeholders; a row
                    ' matches when either its PIS or its COFINS CST equals it.
                    Comando = Comando + " and (a.C170_CST_PIS = ? or a.C170_CST_COFINS = ?)"
                    AdicionaParametro(Cmd, "@C170_CST_PIS", txtCSTPisCofins.Text)
                    AdicionaParametro(Cmd, "@C170_CST_COFINS", txtCSTPisCofins.Text)
                End If

                If txtCSTIcms.Text.Trim.Length <> 0 Then
                    txtCSTIcms.Text = txtCSTIcms.Text.Replace("""", "").Trim()
                    ' Only the last two characters of the stored ICMS CST are compared, so stored
                    ' "100" matches an entry of "00".
                    Comando = Comando + " and right(a.C170_CST_ICMS,2) = ?"
                    AdicionaParametro(Cmd, "@C170_CST_ICMS", txtCSTIcms.Text)
                End If

                If txtCSTIcmsCADPROD.Text.Trim.Length <> 0 Then
                    txtCSTIcmsCADPROD.Text = txtCSTIcmsCADPROD.Text.Replace("""", "").Trim()

                    ' The product CST comes from the item's ProdutosSefaz row (s) of the inbox's UF
                    ' in force on DT_E_S, chosen by the inbox's IndAtiv (p).
                    Comando += " and exists (select 1 from TORROREXCaixaEntrada p (nolock), ProdutosSefaz s (nolock) where p.Identificacao = a.CaixaEntrada and s.Produto = a.C170_COD_ITEM and s.UF = p.UF and s.cnpjcpfMandatorio = '99999999999999' and a.DT_E_S between s.VigenciaInicio and s.VigenciaFinal"
                    ' The CST column is picked by the inbox's IndAtiv: '0' uses CSTInd, '1'
                    ' CSTVar, '2' CST, and anything else uses SaidaCST. Its last two characters
                    ' must equal the entered value for at least one matching product row.
                    Comando += "   and  right((case" & vbTab & "when isnull(p.IndAtiv,'') = '0'" & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "    then isnull(s.CSTInd,0)"
                    Comando += "                       when isnull(p.IndAtiv,'') = '1'" & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "                then isnull(s.CSTVar,0)"
                    Comando += "                       when isnull(p.IndAtiv,'') = '2'" & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "                then isnull(s.CST,0)"
                    Comando = Comando + "               else s.SaidaCST end),2) = ?)"
                    AdicionaParametro(Cmd, "@CADPROD_CST_ICMS", txtCSTIcmsCADPROD.Text)

                End If
                If txtCSTIpi.Text.Trim.Length <> 0 Then
                    txtCSTIpi.Text = txtCSTIpi.Text.Replace("""", "").Trim()
                    Comando = Comando + " and a.C170_CST_IPI = ?"
                    AdicionaParametro(Cmd, "@C170_CST_IPI", txtCSTIpi.Text)
                End If

                If txtCOD_SIT.Text.Trim.Length <> 0 Then
                    txtCOD_SIT.Text = txtCOD_SIT.Text.Replace("""", "").Trim()
                    Comando = Comando + " and a.COD_SIT = ?"
                    AdicionaParametro(Cmd, "@COD_SIT", txtCOD_SIT.Text)
                End If

                If txtNCM.Text.Trim.Length <> 0 Then
                    txtNCM.Text = txtNCM.Text.Replace("""", "").Trim()
                    Dim xCodNCM() As String = txtNCM.Text.Trim.Split(",")

                    ' A single NCM matches as a prefix through LIKE, so "8471" also finds
                    ' "84713012"; a comma list matches each code exactly with IN, without a
                    ' prefix.
                    If xCodNCM.Count = 1 Then
                        Comando = Comando + " and a.R200_COD_NCM  like ?"
                        Cmd.Parameters.AddWithValue("@R200_COD_NCM", txtNCM.Text.Trim() & "%")
                    Else
                        Dim xxCodNCM As String = ""
                        For i = 0 To xCodNCM.Count - 1
                            If xCodNCM(i).Trim.Length <> 0 Then
                                xxCodNCM = xxCodNCM & "?,"
                                AdicionaParametro(Cmd, "@R200_COD_NCM_" & i, xCodNCM(i).Trim)
                            End If
                        Next

                        If xxCodNCM.Trim.Length <> 0 Then
                            xxCodNCM = Mid(xxCodNCM, 1, Len(xxCodNCM) - 1)
                            Comando = Comando + " and a.R200_COD_NCM IN (" & xxCodNCM & ")"
                        End If
                    End If

                End If

                If txtCodItem.Text.Trim.Length <> 0 Then
                    txtCodItem.Text = txtCodItem.Text.Replace("""", "").Trim()
                    Dim xCodItem() As String = txtCodItem.Text.Trim.Split(",")

                    ' A single item code is bound as entered after quote removal; a comma list
                    ' binds each non-blank trimmed code into an IN list.
                    If xCodItem.Count = 1 Then
                        Comando = Comando + " and a.C170_COD_ITEM = ?"
                        AdicionaParametro(Cmd, "@C170_COD_ITEM", txtCodItem.Text)
                    Else
                        Dim xxCodItem As String = ""
                        For i = 0 To xCodItem.Count - 1
                            If xCodItem(i).Trim.Length <> 0 Then
                                xxCodItem = xxCodItem & "?,"
                                AdicionaParametro(Cmd, "@C170_COD_ITEM_" & i, xCodItem(i).Trim)
                            End If
                        Next
                        If xxCodItem.Trim.Length <> 0 Then
                            xxCodItem = Mid(xxCodItem, 1, Len(xxCodItem) - 1)
                            Comando = Comando + " and a.C170_COD_ITEM IN (" & xxCodItem & ")"
                        End If
                    End If
                End If

                ' Only the unprocessed listing is sorted, by document number; processed rows come
                ' back in whatever order the database returns them.
                Comando += " order by NUM_DOC"

            End If

            Cmd.CommandText = Comando

            Da.SelectCommand = Cmd
            ' Da.Fill loads every row into "Tabela", and the grid is then bound by DataSource plus
            ' DataMember so its columns follow the query's column list.
            Da.Fill(Ds, "Tabela")
            DataGridView1.DataSource = Ds
            DataGridView1.DataMember = "Tabela"

            FormataGrid()

        Catch erro As OleDbException
            MsgBox("Erro No Banco de Dados: " & erro.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch exception As Exception
            MsgBox(exception.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If Cn.State = ConnectionState.Open Then Cn.Close()

        End Try


        If cmbTipo.Text = "" Then
            DataGridView1.Columns("OrigemTela").ReadOnly = False
        End If

        If cmbStatus.Text <> "Processados" Then

            ' The criteria notice appears only for unprocessed, non-empty results of the "Dif.
            ' Alíquota" type.
            If DataGridView1.Rows.Count > 0 And cmbTipo.Text = "Dif. Alíquota" Then

                Dim xMsg As String

                xMsg = "Os Registros Relacionados Satisfazem o Seguinte Critério:" + vbNewLine
                xMsg = xMsg + vbNewLine & "-> UF do Emitente Diferente do Cliente"
                xMsg = xMsg + vbNewLine & "-> Base de Calculo do ICMS na NF/NFe Diferente de ZERO"
                xMsg = xMsg + vbNewLine & "-> Alíquota do ICMS na NF/NFe diferente da do Cadastro de Produtos"

                MsgBox(xMsg, MsgBoxStyle.Information, "MENSAGEM")
            End If

        End If

    End Sub


    ''' <summary>
    ''' A Nothing value is bound as an empty string rather than as null. The name is only a label,
    ''' because OleDb matches "?" placeholders by position.
    ''' </summary>
    Private Sub AdicionaParametro(Cmd As OleDbCommand, Nome As String, Valor As String)
        Cmd.Parameters.AddWithValue(Nome, If(Valor, String.Empty))
    End Sub


    ''' <summary>
    ''' Sets the grid's appearance and behaviour after each new binding, because binding a new
    ''' DataSet rebuilds the columns.
    ''' </summary>
    Public Sub FormataGrid()
        Dim i As Integer

        ' Database nulls are shown as blank cells instead of a null marker.
        DataGridView1.DefaultCellStyle.NullValue = ""

        ' Every column, the last one included, sizes itself to the cells currently displayed.
        For i = 0 To DataGridView1.ColumnCount - 1
            If i = DataGridView1.ColumnCount - 1 Then
                DataGridView1.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            Else
                DataGridView1.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next

        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.False
        ' Users cannot add or delete rows directly in the grid, but may still widen columns.
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AllowUserToDeleteRows = False
        DataGridView1.AllowUserToResizeColumns = True
        DataGridView1.AllowUserToResizeRows = False

        Dim dataGridViewStyle As New DataGridViewCellStyle()
        ' Alternate rows get a light blue background to make wide rows easier to follow.
        dataGridViewStyle.BackColor = Color.FromArgb(216, 228, 248)
        DataGridView1.AlternatingRowsDefaultCellStyle = dataGridViewStyle

        ' The grid is read-only and selects whole rows, with several rows selectable at once and
        ' row headers hidden.
        DataGridView1.MultiSelect = True
        DataGridView1.ReadOnly = True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.RowHeadersVisible = False

    End Sub


End Class
