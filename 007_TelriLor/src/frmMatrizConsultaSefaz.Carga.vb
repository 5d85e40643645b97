' Sets up the form's buttons when it loads, fills the UF combo box from a pipe-separated list, and
' then reads one row of EFDMatrizProdutosSefaz into the form's text boxes. The row is chosen by
' the product in lblProduto, the UF text in cmbuf and the start date in txtDataVigenciaInicio, so
' these must already hold values when Load runs. Control flows straight from the button setup to
' the query. One OleDb connection is opened inside the Try block and closed in Finally, whether
' the read succeeds or fails. Any error is shown in a message box and ends the handler early,
' which skips the rest of the setup, including the tab colours.
Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Data.OleDb
Partial Public Class frmMatrizConsultaSefaz
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once, when the form first loads and before it is shown. It takes its lookup keys from
    ''' controls that are already filled (lblProduto, cmbuf, txtDataVigenciaInicio) and never asks
    ''' the user for them, so whoever opens the form must set them first. If no row matches, every
    ''' text box keeps whatever value it had before Load.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Both spreadsheet buttons are hidden before the user check below. That check also sets
        ' Visible to False, so they stay hidden after load whatever the check returns.
        btnUploadExcel.Visible = False
        btnExportExcel.Visible = False

        ' Built with the same connection string that the query further down uses,
        ' Diversos.ConnectionStringRFDCAT, so both work against the same database.
        Dim x As New MatrizProdutos(Diversos.ConnectionStringRFDCAT)

        ' The user passed in is the logged-in login stored in My.Settings.UsuarioLogin. Only a
        ' result equal to True enters the block.
        If x.UsuarioMatrizPRD(My.Settings.UsuarioLogin) = True Then
            btnUploadExcel.Visible = False
            btnExportExcel.Visible = False
        End If

        ' The form opens with only Salvar and Sair usable. Editing, copying, filtering, adding,
        ' deleting, searching and the consistency check all start disabled, and other code has to
        ' enable them.
        btnSalvar.Enabled = True
        btnSair.Enabled = True
        btnEditar.Enabled = False
        btnCopyPasteUF.Enabled = False
        ' Hidden rather than disabled, so the user does not see this button at all until something
        ' sets Visible back to True.
        btnAplicarParaProducao.Visible = False
        btnFiltros.Enabled = False
        btnAdicionar.Enabled = False
        btnExcluir.Enabled = False
        btnPesquisar.Enabled = False
        btnConsistir.Enabled = False

        ' Clearing first means that after load the list holds only the entries added below, plus
        ' the final "<*>", even if items were already in it.
        cmbuf.Items.Clear()

        For I As Integer = 0 To Diversos.MatrizUFAutorizado.Split("|"c).Length - 1

            ' Pieces that are empty or only spaces are skipped. In the example above, indexes 2
            ' and 4 are skipped, and AA, BB and CC are added in that order. Repeated codes are not
            ' filtered, so a code that appears twice in the setting appears twice in the list.
            If Diversos.MatrizUFAutorizado.Split("|"c)(I).Trim.Length = 0 Then Continue For

            ' Each piece is trimmed before it is added, so " AA " and "AA" in the setting produce
            ' the same item text.
            cmbuf.Items.Add(Diversos.MatrizUFAutorizado.Split("|"c)(I).Trim)

        Next

        ' "<*>" is added after the loop, so it is always the last item and the list is never
        ' empty, even when the setting holds no codes.
        cmbuf.Items.Add("<*>")
        ' With the combo disabled the user cannot switch UF on this form. The query below reads
        ' cmbuf.Text after this rebuild, so the UF it filters on is whatever text the combo holds
        ' at that moment.
        cmbuf.Enabled = False

        ' The connection and command are declared before the Try so that the Finally block can
        ' still reach con and close it on every path.
        Dim con As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim sql As String = ""

        ' This is the same connection string that MatrizProdutos received above.
        con.ConnectionString = Diversos.ConnectionStringRFDCAT
        ' The command is tied to the connection before it is opened. Opening con later is enough
        ' for ExecuteReader to use it.
        cmd.Connection = con

        ' Everything from opening the connection to colouring the tabs sits inside this Try. An
        ' exception at any step skips every later step in the block and goes to one of the Catch
        ' handlers.
        Try

            ' con was just created above, so this check finds it closed and opens it. If Open
            ' throws, the OleDbException handler reports the error.
            If con.State = ConnectionState.Closed Then con.Open()

            ' The column list is built one column per line. Each fragment carries its own trailing
            ' comma, and only the last column (DataHoraAlteracao) has none. To add a column,
            ' insert it with a trailing comma anywhere before DataHoraAlteracao. Every name read
            ' through dr(...) below must appear here, or the reader lookup throws at run time and
            ' the general Catch shows it.
            sql += "SELECT Produto,"
            sql += "UF,"
            sql += "VigenciaInicio,"
            sql += "VigenciaFinal,"
            ' CST through IVAAjustadoImp form a base group of eleven columns. The Var group
            ' (CSTVar onward) and the Atc group (CSTAtc onward) each repeat this group with a
            ' suffix, but without CSTInd, so each has ten columns.
            sql += "CST,"
            sql += "CSTInd,"
            sql += "ICMSAliqOpeInt,"
            sql += "ICMSAliqOpeIntFCP,"
            sql += "ICMSReducOpeInt,"
            sql += "ICMSAliqFinalOpeInt,"
            sql += "IVAOpeInt,"
            sql += "ICMSValorPautaOpeInt,"
            sql += "LeiICMSOpetInt,"
            sql += "IVAAjustado,"
            sql += "IVAAjustadoImp,"
            sql += "CSTVar,"
            sql += "ICMSAliqOpeIntVar,"
            sql += "ICMSAliqOpeIntFCPVar,"
            sql += "ICMSReducOpeIntVar,"
            sql += "ICMSAliqFinalOpeIntVar,"
            sql += "IVAOpeIntVar,"
            sql += "ICMSValorPautaOpeIntVar,"
            sql += "LeiICMSOpetIntVar,"
            sql += "IVAAjustadoVar,"
            sql += "IVAAjustadoImpVar,"
            sql += "CSTAtc,"
            sql += "ICMSAliqOpeIntAtc,"
            sql += "ICMSAliqOpeIntFCPAtc,"
            sql += "ICMSReducOpeIntAtc,"
            sql += "ICMSAliqFinalOpeIntAtc,"
            sql += "IVAOpeIntAtc,"
            sql += "ICMSValorPautaOpeIntAtc,"
            sql += "LeiICMSOpetIntAtc,"
            sql += "IVAAjustadoAtc,"
            sql += "IVAAjustadoImpAtc,"
            ' The three Confaz columns are followed by a long run of Saida columns. Their plain,
            ' 0, 2 and RE variants are interleaved rather than grouped, so check the exact name
            ' when adding or removing one.
            sql += "ICMSAliqConfaz,"
            sql += "IVAConfaz,"
            sql += "LeiICMSConfaz,"
            sql += "SaidaICMSAliq,"
            sql += "SaidaICMSAliqFCP,"
            sql += "SaidaICMSAliqFCP0,"
            sql += "SaidaICMSAliqReducao,"
            sql += "SaidaICMSAliqECF,"
            sql += "SaidaLeiICMSFCP,"
            sql += "SaidaLeiICMS,"
            sql += "SaidaCST,"
            sql += "SaidaCSTECF,"
            sql += "SaidaICMSAliq0,"
            sql += "SaidaLeiICMSFCP0,"
            sql += "SaidaICMSAliqReducao0,"
            sql += "SaidaICMSAliqECF0,"
            sql += "SaidaCST0,"
            sql += "SaidaICMSAliq2,"
            sql += "SaidaICMSAliqFCP2,"
            sql += "SaidaICMSAliqReducao2,"
            sql += "SaidaICMSAliqECF2,"
            sql += "SaidaLeiICMSFCP2,"
            sql += "SaidaCST2,"
            sql += "SaidaLeiICMS0,"
            sql += "SaidaLeiICMS2,"
            sql += "SaidaICMSAliqECFRE,"
            sql += "SaidaLeiICMSRE,"
            sql += "SaidaCSTRE,"
            sql += "Artigo,"
            sql += "LeiICMSOpetIntFCP,"
            sql += "ArtigoVar,"
            sql += "LeiICMSOpetIntFCPVar,"
            sql += "ArtigoAtc,"
            sql += "LeiICMSOpetIntFCPAtc,"
            sql += "CreditoOutorgado,"
            sql += "ICMSReducOpeInterEst,"
            sql += "ICMSAliqOpeInterEst,"
            sql += "LeiICMSOpeInterEst,"
            sql += "CEST,"
            ' The trailing space after the comma here does not matter to the SQL. The comma itself
            ' is what separates this column from the next.
            sql += "CSTBenefEspEntradaInd, "
            sql += "AliqBenefEspEntradaInd,"
            sql += "LeiBenefEspEntradaInd,"
            sql += "CSTBenefEspSaida0,"
            sql += "AliqBenefEspSaida0,"
            sql += "LeiBenefEspSaida0,"
            sql += "CSTBenefEspEntradaAtc,"
            sql += "AliqBenefEspEntradaAtc,"
            sql += "LeiBenefEspEntradaAtc,"
            sql += "CSTBenefEspSaida2,"
            sql += "AliqBenefEspSaida2,"
            sql += "LeiBenefEspSaida2,"
            sql += "UsuarioAlteracao,"
            sql += "SaidaCSTECF0,"
            sql += "SaidaCSTECF2,"
            sql += "CSTBenefEspSaida,"
            sql += "AliqBenefEspSaida,"
            sql += "LeiBenefEspSaida,"
            sql += "SaidaCSTInterEst,"
            sql += "CSTBenefEspSaidaInterEst,"
            sql += "IVAAjustadoConfaz,"
            sql += "IVAAjustadoImpConfaz,"
            sql += "AliqBenefEspSaidaInterEst,"
            sql += "SaidaICMSAliqReducaoBenefEsp0,"
            sql += "ICMSReducBenefEspEntradaInd,"
            sql += "SaidaICMSAliqReducaoBenefEsp2,"
            sql += "ICMSReducBenefEspEntradaAtc,"
            sql += "SaidaICMSAliqReducaoBenefEsp,"
            sql += "CSTBenefEspEntradaVar,"
            sql += "ICMSReducBenefEspEntradaVar,"
            sql += "AliqBenefEspEntradaVar,"
            sql += "LeiBenefEspEntradaVar,"
            sql += "LeiBenefEspSaidaInterEst,"
            ' Six numbered pairs follow, Aliq1/Reduc1 through Aliq6/Reduc6, listed pair by pair.
            ' The reader block assigns them in the same order. The Ind, Atc and Var InterEst sets
            ' further down follow the same six-pair pattern.
            sql += "ICMSReducOpeInterAliq1,"
            sql += "ICMSReducOpeInterReduc1,"
            sql += "ICMSReducOpeInterAliq2,"
            sql += "ICMSReducOpeInterReduc2,"
            sql += "ICMSReducOpeInterAliq3,"
            sql += "ICMSReducOpeInterReduc3,"
            sql += "ICMSReducOpeInterAliq4,"
            sql += "ICMSReducOpeInterReduc4,"
            sql += "ICMSReducOpeInterAliq5,"
            sql += "ICMSReducOpeInterReduc5,"
            sql += "ICMSReducOpeInterAliq6,"
            sql += "ICMSReducOpeInterReduc6,"
            sql += "OBS,"
            sql += "ICMSAliqEfetiva,"
            sql += "flagFEEF,"
            sql += "CSTBenefEspSaida0InterEst,"
            sql += "SaidaICMSAliqFCP0InterEst,"
            sql += "SaidaICMSAliqReducaoBenefEsp0InterEst,"
            sql += "AliqBenefEspSaida0InterEst,"
            sql += "SaidaLeiICMSFCP0InterEst,"
            sql += "SaidaLeiICMS0InterEst,"
            sql += "LeiBenefEspSaida0InterEst,"
            sql += "CargaLiquidaIndInterEst,"
            sql += "ICMSValorPautaOpeIntInterEst,"
            sql += "ArtigoInterEst,"
            sql += "CSTIndInterEst,"
            sql += "CSTBenefEspEntradaIndInterEst,"
            sql += "ICMSAliqOpeIntFCPInterEst,"
            sql += "ICMSReducBenefEspEntradaIndInterEst,"
            sql += "AliqBenefEspEntradaIndInterEst,"
            sql += "LeiICMSOpetIntFCPInterEst,"
            sql += "LeiICMSOpetIntInterEst,"
            sql += "LeiBenefEspEntradaIndInterEst,"
            ' Start of the six Ind InterEst Aliq/Reduc pairs. They feed the
            ' txtICMSReducOpeInterInd... boxes one to one.
            sql += "ICMSReducOpeInterIndAliq1InterEst,"
            sql += "ICMSReducOpeInterIndReduc1InterEst,"
            sql += "ICMSReducOpeInterIndAliq2InterEst,"
            sql += "ICMSReducOpeInterIndReduc2InterEst,"
            sql += "ICMSReducOpeInterIndAliq3InterEst,"
            sql += "ICMSReducOpeInterIndReduc3InterEst,"
            sql += "ICMSReducOpeInterIndAliq4InterEst,"
            sql += "ICMSReducOpeInterIndReduc4InterEst,"
            sql += "ICMSReducOpeInterIndAliq5InterEst,"
            sql += "ICMSReducOpeInterIndReduc5InterEst,"
            sql += "ICMSReducOpeInterIndAliq6InterEst,"
            sql += "ICMSReducOpeInterIndReduc6InterEst,"
            sql += "SaidaICMSAliqECFReducao0,"
            sql += "CargaMediaInd,"
            sql += "CargaLiquidaInd,"
            sql += "IVAReduzidoOpeInt,"
            sql += "IVAReduzidoAjustado,"
            sql += "IVAReduzidoImp,"
            sql += "IVAAjustado7,"
            sql += "IVAReduzidoAjustado7,"
            sql += "SaidaCST2InterEst,"
            sql += "CSTBenefEspSaida2InterEst,"
            sql += "SaidaICMSAliqFCP2InterEst,"
            sql += "SaidaICMSAliqReducaoBenefEsp2InterEst,"
            sql += "AliqBenefEspSaida2InterEst,"
            sql += "SaidaLeiICMSFCP2InterEst,"
            sql += "SaidaLeiICMS2InterEst,"
            sql += "LeiBenefEspSaida2InterEst,"
            sql += "CargaLiquidaAtcInterEst,"
            sql += "ICMSValorPautaOpeIntAtcInterEst,"
            sql += "ArtigoAtcInterEst,"
            sql += "CSTAtcInterEst,"
            sql += "CSTBenefEspEntradaAtcInterEst,"
            sql += "ICMSAliqOpeIntFCPAtcInterEst,"
            sql += "ICMSReducBenefEspEntradaAtcInterEst,"
            sql += "AliqBenefEspEntradaAtcInterEst,"
            sql += "LeiICMSOpetIntFCPAtcInterEst,"
            sql += "LeiICMSOpetIntAtcInterEst,"
            sql += "LeiBenefEspEntradaAtcInterEst,"
            ' Start of the six Atc InterEst Aliq/Reduc pairs, read back in the same order further
            ' down.
            sql += "ICMSReducOpeInterAtcAliq1InterEst,"
            sql += "ICMSReducOpeInterAtcReduc1InterEst,"
            sql += "ICMSReducOpeInterAtcAliq2InterEst,"
            sql += "ICMSReducOpeInterAtcReduc2InterEst,"
            sql += "ICMSReducOpeInterAtcAliq3InterEst,"
            sql += "ICMSReducOpeInterAtcReduc3InterEst,"
            sql += "ICMSReducOpeInterAtcAliq4InterEst,"
            sql += "ICMSReducOpeInterAtcReduc4InterEst,"
            sql += "ICMSReducOpeInterAtcAliq5InterEst,"
            sql += "ICMSReducOpeInterAtcReduc5InterEst,"
            sql += "ICMSReducOpeInterAtcAliq6InterEst,"
            sql += "ICMSReducOpeInterAtcReduc6InterEst,"
            sql += "SaidaICMSAliqECFReducao2,"
            sql += "CargaMediaAtc,"
            sql += "CargaLiquidaAtc,"
            sql += "IVAReduzidoAtc,"
            sql += "IVAReduzidoAjustadoAtc,"
            sql += "IVAReduzidoImpAtc,"
            sql += "IVAAjustadoAtc7,"
            sql += "IVAReduzidoAjustadoAtc7,"
            sql += "SaidaICMSAliqFCPInterEst,"
            sql += "SaidaICMSAliqReducaoBenefEspInterEst,"
            sql += "SaidaLeiICMSFCPInterEst,"
            sql += "SaidaLeiICMSInterEst,"
            sql += "CargaLiquidaVarInterEst,"
            sql += "ICMSValorPautaOpeIntVarInterEst,"
            sql += "ArtigoVarInterEst,"
            ' The column name is spelled with a double r. The reader uses the same spelling, while
            ' the text box is txtCSTVarInterEst. Renaming the column in only one of the two places
            ' makes the lookup fail.
            sql += "CSTVarrInterEst,"
            sql += "CSTBenefEspEntradaVarInterEst,"
            sql += "ICMSAliqOpeIntFCPVarInterEst,"
            sql += "ICMSReducBenefEspEntradaVarInterEst,"
            sql += "AliqBenefEspEntradaVarInterEst,"
            sql += "LeiICMSOpetIntFCPVarInterEst,"
            sql += "LeiICMSOpetIntVarInterEst,"
            sql += "LeiBenefEspEntradaVarInterEst,"
            sql += "SaidaCSTREInterEst,"
            sql += "SaidaICMSAliqECFREInterEst,"
            sql += "SaidaLeiICMSREInterEst,"
            ' Start of the six Var InterEst Aliq/Reduc pairs, the last of the four numbered sets.
            sql += "ICMSReducOpeInterVarAliq1InterEst,"
            sql += "ICMSReducOpeInterVarReduc1InterEst,"
            sql += "ICMSReducOpeInterVarAliq2InterEst,"
            sql += "ICMSReducOpeInterVarReduc2InterEst,"
            sql += "ICMSReducOpeInterVarAliq3InterEst,"
            sql += "ICMSReducOpeInterVarReduc3InterEst,"
            sql += "ICMSReducOpeInterVarAliq4InterEst,"
            sql += "ICMSReducOpeInterVarReduc4InterEst,"
            sql += "ICMSReducOpeInterVarAliq5InterEst,"
            sql += "ICMSReducOpeInterVarReduc5InterEst,"
            sql += "ICMSReducOpeInterVarAliq6InterEst,"
            sql += "ICMSReducOpeInterVarReduc6InterEst,"
            sql += "SaidaICMSAliqECFReducao,"
            sql += "CargaMediaVar,"
            sql += "CargaLiquidaVar,"
            sql += "IVAReduzidoVar,"
            sql += "IVAReduzidoAjustadoVar,"
            sql += "IVAReduzidoImpVar,"
            sql += "IVAAjustadoVar7,"
            sql += "IVAReduzidoAjustadoVar7,"
            sql += "SaidaICMSAliqConsFinalReducao0,"
            sql += "SaidaICMSAliqConsFinalReducao2,"
            sql += "SaidaICMSAliqConsFinalReducao,"
            sql += "SaidaCST0InterEst,"
            sql += "ArtigoCreditoOutorgado,"
            ' Fifteen _cBenef columns run from here to SaidaCSTECF_cBenef. Each feeds a text box
            ' of the same name with a txt prefix, in the same order.
            sql += "SaidaCST0InterEst_cBenef,"
            sql += "CSTBenefEspSaida0InterEst_cBenef,"
            sql += "SaidaCST0_cBenef,"
            sql += "CSTBenefEspSaida0_cBenef,"
            sql += "SaidaCSTECF0_cBenef,"
            sql += "SaidaCST2InterEst_cBenef,"
            sql += "CSTBenefEspSaida2InterEst_cBenef,"
            sql += "SaidaCST2_cBenef,"
            sql += "CSTBenefEspSaida2_cBenef,"
            sql += "SaidaCSTECF2_cBenef,"
            sql += "SaidaCSTInterEst_cBenef,"
            sql += "CSTBenefEspSaidaInterEst_cBenef,"
            sql += "SaidaCST_cBenef,"
            sql += "CSTBenefEspSaida_cBenef,"
            sql += "SaidaCSTECF_cBenef,"
            ' This is the last column, so it has no trailing comma. The FROM fragment starts with
            ' a space so it does not join onto this name.
            sql += "DataHoraAlteracao"
            ' NOLOCK is a SQL Server table hint that reads without taking shared locks. The query
            ' does not wait on rows that other writers hold, and it can return values that have
            ' not been committed.
            sql += " FROM EFDMatrizProdutosSefaz WITH (NOLOCK)"

            ' OleDb ignores parameter names and binds values to the ? markers by position. The
            ' first AddWithValue fills the first ?, the second fills the second. Any ? added
            ' earlier in the text needs its value added earlier too.
            sql += " WHERE Produto = ?"
            cmd.Parameters.AddWithValue("@Produto", lblProduto.Text)
            sql += " AND UF = ?"
            ' The UF value is the combo's current text. If that text is "<*>", it is compared
            ' literally against the UF column like any other code.
            cmd.Parameters.AddWithValue("@UF", cmbuf.Text)
            ' The start date comes from Funcoes.SQLDate and is pasted into the text, not bound as
            ' a parameter. It therefore adds nothing to cmd.Parameters and does not shift the two
            ' ? positions. The box is read here before the reader overwrites it below.
            sql += " AND VigenciaInicio = " & Funcoes.SQLDate(txtDataVigenciaInicio.Text, "S", "")

            ' The text is assigned only after every fragment, including the WHERE clause, has been
            ' appended. The parameters added along the way are bound only when the command runs.
            cmd.CommandText = sql

            ' The reader holds the open connection until dr.Close below. If the SQL text or the
            ' parameters are rejected, ExecuteReader throws an OleDbException.
            Dim dr As OleDbDataReader = cmd.ExecuteReader

            ' Only the first row is read. If nothing matches, the If is skipped and no control
            ' changes. If several rows match, only the first one the database returns is used.
            If dr.Read Then

                ' Each field goes through ToString and Trim. A NULL column (DBNull) becomes an
                ' empty string, padding in fixed-width columns is removed, and numeric values
                ' appear in the text form that ToString gives them under the current culture.
                txtICMSAliqOpeIntFCPVar.Text = dr("ICMSAliqOpeIntFCPVar").ToString.Trim
                txtICMSAliqOpeIntFCP.Text = dr("ICMSAliqOpeIntFCP").ToString.Trim
                ' Both dates are shown in dd/MM/yyyy form. The start-date box is replaced with the
                ' value from the row, so it ends in that format even if the caller filled it
                ' differently.
                txtDataVigenciaInicio.Text = Format((dr("VigenciaInicio")), "dd/MM/yyyy")
                txtVigenciaFinal.Text = Format((dr("VigenciaFinal")), "dd/MM/yyyy")
                txtSaidaCSTInterEst.Text = dr("SaidaCSTInterEst").ToString.Trim
                txtCSTBenefEspSaidaInterEst.Text = dr("CSTBenefEspSaidaInterEst").ToString.Trim
                txtCEST.Text = dr("CST").ToString.Trim
                txtCSTInd.Text = dr("CSTInd").ToString.Trim
                txtICMSAliqOpeInt.Text = dr("ICMSAliqOpeInt").ToString.Trim
                txtICMSReducOpeInt.Text = dr("ICMSReducOpeInt").ToString.Trim
                txtICMSAliqFinalOpeInt.Text = dr("ICMSAliqFinalOpeInt").ToString.Trim
                ' Control names do not always match column names. Here IVAOpeInt feeds
                ' txtIVAOpenInt, and in the Var group the ...OpeInt... columns feed boxes spelled
                ' ...OpenInt..., so search by column name when tracing a field.
                txtIVAOpenInt.Text = dr("IVAOpeInt").ToString.Trim
                txtICMSValorPautaOpeInt.Text = dr("ICMSValorPautaOpeInt").ToString.Trim
                txtLeiICMSOpetInt.Text = dr("LeiICMSOpetInt").ToString.Trim
                txtIVAAjustado.Text = dr("IVAAjustado").ToString.Trim
                txtIVAAjustadoImp.Text = dr("IVAAjustadoImp").ToString.Trim
                txtCSTVar.Text = dr("CSTVar").ToString.Trim
                txtICMSAliqOpenIntVar.Text = dr("ICMSAliqOpeIntVar").ToString.Trim
                txtICMSReducOpenIntVar.Text = dr("ICMSReducOpeIntVar").ToString.Trim
                txtICMSAliqFinalOpenIntVar.Text = dr("ICMSAliqFinalOpeIntVar").ToString.Trim
                txtIVAOpeIntVar.Text = dr("IVAOpeIntVar").ToString.Trim
                txtICMSValorPautaOpeIntVar.Text = dr("ICMSValorPautaOpeIntVar").ToString.Trim
                txtLeiICMSOpetIntVar.Text = dr("LeiICMSOpetIntVar").ToString.Trim
                txtIVAAjustadoVar.Text = dr("IVAAjustadoVar").ToString.Trim
                txtIVAAjustadoImpVar.Text = dr("IVAAjustadoImpVar").ToString.Trim
                ' The ten Atc columns are read into boxes named after them, in the same order as
                ' in the SELECT list.
                txtCSTAtc.Text = dr("CSTAtc").ToString.Trim
                txtICMSAliqOpeIntAtc.Text = dr("ICMSAliqOpeIntAtc").ToString.Trim
                txtICMSAliqOpeIntFCPAtc.Text = dr("ICMSAliqOpeIntFCPAtc").ToString.Trim
                txtICMSReducOpeIntAtc.Text = dr("ICMSReducOpeIntAtc").ToString.Trim
                txtICMSAliqFinalOpeIntAtc.Text = dr("ICMSAliqFinalOpeIntAtc").ToString.Trim
                txtIVAOpeIntAtc.Text = dr("IVAOpeIntAtc").ToString.Trim
                txtICMSValorPautaOpeIntAtc.Text = dr("ICMSValorPautaOpeIntAtc").ToString.Trim
                txtLeiICMSOpetIntAtc.Text = dr("LeiICMSOpetIntAtc").ToString.Trim
                txtIVAAjustadoAtc.Text = dr("IVAAjustadoAtc").ToString.Trim
                txtIVAAjustadoImpAtc.Text = dr("IVAAjustadoImpAtc").ToString.Trim
                ' The Confaz group has three boxes here. Its two IVAAjustado Confaz columns are
                ' read further down, next to the BenefEsp fields.
                txtICMSAliqConfaz.Text = dr("ICMSAliqConfaz").ToString.Trim
                txtIVAConfaz.Text = dr("IVAConfaz").ToString.Trim
                txtLeiICMSConfaz.Text = dr("LeiICMSConfaz").ToString.Trim
                ' The Saida fields are read in the same interleaved order as they appear in the
                ' SELECT list. Each box takes the column with its own name minus the txt prefix.
                txtSaidaICMSAliq.Text = dr("SaidaICMSAliq").ToString.Trim
                txtSaidaICMSAliqFCP.Text = dr("SaidaICMSAliqFCP").ToString.Trim
                txtSaidaICMSAliqFCP0.Text = dr("SaidaICMSAliqFCP0").ToString.Trim
                txtSaidaICMSAliqReducao.Text = dr("SaidaICMSAliqReducao").ToString.Trim
                txtSaidaICMSAliqECF.Text = dr("SaidaICMSAliqECF").ToString.Trim
                txtSaidaLeiICMSFCP.Text = dr("SaidaLeiICMSFCP").ToString.Trim
                txtSaidaLeiICMS.Text = dr("SaidaLeiICMS").ToString.Trim
                txtSaidaCST.Text = dr("SaidaCST").ToString.Trim
                txtSaidaCSTECF.Text = dr("SaidaCSTECF").ToString.Trim
                txtSaidaICMSAliq0.Text = dr("SaidaICMSAliq0").ToString.Trim
                txtSaidaLeiICMSFCP0.Text = dr("SaidaLeiICMSFCP0").ToString.Trim
                txtSaidaICMSAliqReducao0.Text = dr("SaidaICMSAliqReducao0").ToString.Trim
                txtSaidaICMSAliqECF0.Text = dr("SaidaICMSAliqECF0").ToString.Trim
                txtSaidaCST0.Text = dr("SaidaCST0").ToString.Trim
                txtSaidaICMSAliq2.Text = dr("SaidaICMSAliq2").ToString.Trim
                txtSaidaICMSAliqFCP2.Text = dr("SaidaICMSAliqFCP2").ToString.Trim
                txtSaidaICMSAliqReducao2.Text = dr("SaidaICMSAliqReducao2").ToString.Trim
                txtSaidaICMSAliqECF2.Text = dr("SaidaICMSAliqECF2").ToString.Trim
                txtSaidaLeiICMSFCP2.Text = dr("SaidaLeiICMSFCP2").ToString.Trim
                txtSaidaCST2.Text = dr("SaidaCST2").ToString.Trim
                txtSaidaLeiICMS0.Text = dr("SaidaLeiICMS0").ToString.Trim
                txtSaidaLeiICMS2.Text = dr("SaidaLeiICMS2").ToString.Trim
                txtSaidaICMSAliqECFRE.Text = dr("SaidaICMSAliqECFRE").ToString.Trim
                txtSaidaLeiICMSRE.Text = dr("SaidaLeiICMSRE").ToString.Trim
                txtSaidaCSTRE.Text = dr("SaidaCSTRE").ToString.Trim
                ' Each Artigo column is paired with a LeiICMSOpetIntFCP column. In the Var and Atc
                ' pairs the boxes are spelled LeiICMSOpeInt... while the columns are
                ' LeiICMSOpetInt...
                txtArtigo.Text = dr("Artigo").ToString.Trim
                txtLeiICMSOpenIntFCP.Text = dr("LeiICMSOpetIntFCP").ToString.Trim
                txtArtigoVar.Text = dr("ArtigoVar").ToString.Trim
                txtLeiICMSOpeIntFCPVar.Text = dr("LeiICMSOpetIntFCPVar").ToString.Trim
                txtArtigoAtc.Text = dr("ArtigoAtc").ToString.Trim
                txtLeiICMSOpeIntFCPAtc.Text = dr("LeiICMSOpetIntFCPAtc").ToString.Trim
                txtCreditoOutorgado.Text = dr("CreditoOutorgado").ToString.Trim
                txtICMSReducOpeInterEst.Text = dr("ICMSReducOpeInterEst").ToString.Trim
                txtICMSAliqOpeInterEst.Text = dr("ICMSAliqOpeInterEst").ToString.Trim
                txtLeiICMSOpeInterEst.Text = dr("LeiICMSOpeInterEst").ToString.Trim
                txtCEST.Text = dr("CEST").ToString.Trim
                ' The BenefEsp fields come in CST/Aliq/Lei triples for each entry and exit
                ' variant. Each triple fills three adjacent boxes.
                txtCSTBenefEspEntradaInd.Text = dr("CSTBenefEspEntradaInd").ToString.Trim
                txtAliqBenefEspEntradaInd.Text = dr("AliqBenefEspEntradaInd").ToString.Trim
                txtLeiBenefEspEntradaInd.Text = dr("LeiBenefEspEntradaInd").ToString.Trim
                txtCSTBenefEspSaida0.Text = dr("CSTBenefEspSaida0").ToString.Trim
                txtAliqBenefEspSaida0.Text = dr("AliqBenefEspSaida0").ToString.Trim
                txtLeiBenefEspSaida0.Text = dr("LeiBenefEspSaida0").ToString.Trim
                txtCSTBenefEspEntradaAtc.Text = dr("CSTBenefEspEntradaAtc").ToString.Trim
                txtAliqBenefEspEntradaAtc.Text = dr("AliqBenefEspEntradaAtc").ToString.Trim
                txtLeiBenefEspEntradaAtc.Text = dr("LeiBenefEspEntradaAtc").ToString.Trim
                txtCSTBenefEspSaida2.Text = dr("CSTBenefEspSaida2").ToString.Trim
                txtAliqBenefEspSaida2.Text = dr("AliqBenefEspSaida2").ToString.Trim
                txtLeiBenefEspSaida2.Text = dr("LeiBenefEspSaida2").ToString.Trim
                txtSaidaCSTECF0.Text = dr("SaidaCSTECF0").ToString.Trim
                txtSaidaCSTECF2.Text = dr("SaidaCSTECF2").ToString.Trim
                txtCSTBenefEspSaida.Text = dr("CSTBenefEspSaida").ToString.Trim
                txtAliqBenefEspSaida.Text = dr("AliqBenefEspSaida").ToString.Trim
                txtLeiBenefEspSaida.Text = dr("LeiBenefEspSaida").ToString.Trim
                txtSaidaCSTInterEst.Text = dr("SaidaCSTInterEst").ToString.Trim
                txtCSTBenefEspSaidaInterEst.Text = dr("CSTBenefEspSaidaInterEst").ToString.Trim
                txtIVAAjustadoConfaz.Text = dr("IVAAjustadoConfaz").ToString.Trim
                txtIVAAjustadoImpConfaz.Text = dr("IVAAjustadoImpConfaz").ToString.Trim
                txtAliqBenefEspSaidaInterEst.Text = dr("AliqBenefEspSaidaInterEst").ToString.Trim
                txtSaidaICMSAliqReducaoBenefEsp0.Text = dr("SaidaICMSAliqReducaoBenefEsp0").ToString.Trim
                txtICMSReducBenefEspEntradaInd.Text = dr("ICMSReducBenefEspEntradaInd").ToString.Trim
                txtSaidaICMSAliqReducaoBenefEsp2.Text = dr("SaidaICMSAliqReducaoBenefEsp2").ToString.Trim
                txtICMSReducBenefEspEntradaAtc.Text = dr("ICMSReducBenefEspEntradaAtc").ToString.Trim
                txtSaidaICMSAliqReducaoBenefEsp.Text = dr("SaidaICMSAliqReducaoBenefEsp").ToString.Trim
                txtCSTBenefEspEntradaVar.Text = dr("CSTBenefEspEntradaVar").ToString.Trim
                txtICMSReducBenefEspEntradaVar.Text = dr("ICMSReducBenefEspEntradaVar").ToString.Trim
                txtAliqBenefEspEntradaVar.Text = dr("AliqBenefEspEntradaVar").ToString.Trim
                txtLeiBenefEspEntradaVar.Text = dr("LeiBenefEspEntradaVar").ToString.Trim
                txtLeiBenefEspSaidaInterEst.Text = dr("LeiBenefEspSaidaInterEst").ToString.Trim
                ' The six Aliq/Reduc pairs fill twelve boxes in the same pair-by-pair order as the
                ' SELECT list.
                txtICMSReducOpeInterAliq1.Text = dr("ICMSReducOpeInterAliq1").ToString.Trim
                txtICMSReducOpeInterReduc1.Text = dr("ICMSReducOpeInterReduc1").ToString.Trim
                txtICMSReducOpeInterAliq2.Text = dr("ICMSReducOpeInterAliq2").ToString.Trim
                txtICMSReducOpeInterReduc2.Text = dr("ICMSReducOpeInterReduc2").ToString.Trim
                txtICMSReducOpeInterAliq3.Text = dr("ICMSReducOpeInterAliq3").ToString.Trim
                txtICMSReducOpeInterReduc3.Text = dr("ICMSReducOpeInterReduc3").ToString.Trim
                txtICMSReducOpeInterAliq4.Text = dr("ICMSReducOpeInterAliq4").ToString.Trim
                txtICMSReducOpeInterReduc4.Text = dr("ICMSReducOpeInterReduc4").ToString.Trim
                txtICMSReducOpeInterAliq5.Text = dr("ICMSReducOpeInterAliq5").ToString.Trim
                txtICMSReducOpeInterReduc5.Text = dr("ICMSReducOpeInterReduc5").ToString.Trim
                txtICMSReducOpeInterAliq6.Text = dr("ICMSReducOpeInterAliq6").ToString.Trim
                txtICMSReducOpeInterReduc6.Text = dr("ICMSReducOpeInterReduc6").ToString.Trim
                txtobs.Text = dr("OBS").ToString.Trim
                txtICMSAliqEfetiva.Text = dr("ICMSAliqEfetiva").ToString.Trim
                ' The change timestamp goes into a label, not a text box. It is shown in the
                ' default date-time text form for the current culture, not the dd/MM/yyyy form
                ' used for the validity dates.
                lblDataHoraRevisaoIntegral.Text = dr("DataHoraAlteracao").ToString.Trim
                txtSaidaCST0InterEst.Text = dr("SaidaCST0InterEst").ToString.Trim
                txtCSTBenefEspSaida0InterEst.Text = dr("CSTBenefEspSaida0InterEst").ToString.Trim
                txtSaidaICMSAliqFCP0InterEst.Text = dr("SaidaICMSAliqFCP0InterEst").ToString.Trim
                txtSaidaICMSAliqReducaoBenefEsp0InterEst.Text = dr("SaidaICMSAliqReducaoBenefEsp0InterEst").ToString.Trim
                txtAliqBenefEspSaida0InterEst.Text = dr("AliqBenefEspSaida0InterEst").ToString.Trim
                txtSaidaLeiICMSFCP0InterEst.Text = dr("SaidaLeiICMSFCP0InterEst").ToString.Trim
                txtSaidaLeiICMS0InterEst.Text = dr("SaidaLeiICMS0InterEst").ToString.Trim
                txtLeiBenefEspSaida0InterEst.Text = dr("LeiBenefEspSaida0InterEst").ToString.Trim
                txtCargaLiquidaIndInterEst.Text = dr("CargaLiquidaIndInterEst").ToString.Trim
                txtICMSValorPautaOpeIntInterEst.Text = dr("ICMSValorPautaOpeIntInterEst").ToString.Trim
                txtArtigoInterEst.Text = dr("ArtigoInterEst").ToString.Trim
                txtCSTIndInterEst.Text = dr("CSTIndInterEst").ToString.Trim
                txtCSTBenefEspEntradaIndInterEst.Text = dr("CSTBenefEspEntradaIndInterEst").ToString.Trim
                txtICMSAliqOpeIntFCPInterEst.Text = dr("ICMSAliqOpeIntFCPInterEst").ToString.Trim
                txtICMSReducBenefEspEntradaIndInterEst.Text = dr("ICMSReducBenefEspEntradaIndInterEst").ToString.Trim
                txtAliqBenefEspEntradaIndInterEst.Text = dr("AliqBenefEspEntradaIndInterEst").ToString.Trim
                txtLeiICMSOpetIntFCPInterEst.Text = dr("LeiICMSOpetIntFCPInterEst").ToString.Trim
                txtLeiICMSOpetIntInterEst.Text = dr("LeiICMSOpetIntInterEst").ToString.Trim
                txtLeiBenefEspEntradaIndInterEst.Text = dr("LeiBenefEspEntradaIndInterEst").ToString.Trim
                ' The six Ind InterEst pairs fill their boxes pair by pair, matching the SELECT
                ' order.
                txtICMSReducOpeInterIndAliq1InterEst.Text = dr("ICMSReducOpeInterIndAliq1InterEst").ToString.Trim
                txtICMSReducOpeInterIndReduc1InterEst.Text = dr("ICMSReducOpeInterIndReduc1InterEst").ToString.Trim
                txtICMSReducOpeInterIndAliq2InterEst.Text = dr("ICMSReducOpeInterIndAliq2InterEst").ToString.Trim
                txtICMSReducOpeInterIndReduc2InterEst.Text = dr("ICMSReducOpeInterIndReduc2InterEst").ToString.Trim
                txtICMSReducOpeInterIndAliq3InterEst.Text = dr("ICMSReducOpeInterIndAliq3InterEst").ToString.Trim
                txtICMSReducOpeInterIndReduc3InterEst.Text = dr("ICMSReducOpeInterIndReduc3InterEst").ToString.Trim
                txtICMSReducOpeInterIndAliq4InterEst.Text = dr("ICMSReducOpeInterIndAliq4InterEst").ToString.Trim
                txtICMSReducOpeInterIndReduc4InterEst.Text = dr("ICMSReducOpeInterIndReduc4InterEst").ToString.Trim
                txtICMSReducOpeInterIndAliq5InterEst.Text = dr("ICMSReducOpeInterIndAliq5InterEst").ToString.Trim
                txtICMSReducOpeInterIndReduc5InterEst.Text = dr("ICMSReducOpeInterIndReduc5InterEst").ToString.Trim
                txtICMSReducOpeInterIndAliq6InterEst.Text = dr("ICMSReducOpeInterIndAliq6InterEst").ToString.Trim
                txtICMSReducOpeInterIndReduc6InterEst.Text = dr("ICMSReducOpeInterIndReduc6InterEst").ToString.Trim
                txtSaidaCST2InterEst.Text = dr("SaidaCST2InterEst").ToString.Trim
                txtCSTBenefEspSaida2InterEst.Text = dr("CSTBenefEspSaida2InterEst").ToString.Trim
                txtSaidaICMSAliqFCP2InterEst.Text = dr("SaidaICMSAliqFCP2InterEst").ToString.Trim
                txtSaidaICMSAliqReducaoBenefEsp2InterEst.Text = dr("SaidaICMSAliqReducaoBenefEsp2InterEst").ToString.Trim
                txtAliqBenefEspSaida2InterEst.Text = dr("AliqBenefEspSaida2InterEst").ToString.Trim
                txtSaidaLeiICMSFCP2InterEst.Text = dr("SaidaLeiICMSFCP2InterEst").ToString.Trim
                txtSaidaLeiICMS2InterEst.Text = dr("SaidaLeiICMS2InterEst").ToString.Trim
                txtLeiBenefEspSaida2InterEst.Text = dr("LeiBenefEspSaida2InterEst").ToString.Trim
                txtCargaLiquidaAtcInterEst.Text = dr("CargaLiquidaAtcInterEst").ToString.Trim
                txtICMSValorPautaOpeIntAtcInterEst.Text = dr("ICMSValorPautaOpeIntAtcInterEst").ToString.Trim
                txtArtigoAtcInterEst.Text = dr("ArtigoAtcInterEst").ToString.Trim
                txtCSTAtcInterEst.Text = dr("CSTAtcInterEst").ToString.Trim
                txtCSTBenefEspEntradaAtcInterEst.Text = dr("CSTBenefEspEntradaAtcInterEst").ToString.Trim
                txtICMSAliqOpeIntFCPAtcInterEst.Text = dr("ICMSAliqOpeIntFCPAtcInterEst").ToString.Trim
                txtICMSReducBenefEspEntradaAtcInterEst.Text = dr("ICMSReducBenefEspEntradaAtcInterEst").ToString.Trim
                txtAliqBenefEspEntradaAtcInterEst.Text = dr("AliqBenefEspEntradaAtcInterEst").ToString.Trim
                txtLeiICMSOpetIntFCPAtcInterEst.Text = dr("LeiICMSOpetIntFCPAtcInterEst").ToString.Trim
                txtLeiICMSOpetIntAtcInterEst.Text = dr("LeiICMSOpetIntAtcInterEst").ToString.Trim
                txtLeiBenefEspEntradaAtcInterEst.Text = dr("LeiBenefEspEntradaAtcInterEst").ToString.Trim
                ' The six Atc InterEst pairs fill their boxes pair by pair, matching the SELECT
                ' order.
                txtICMSReducOpeInterAtcAliq1InterEst.Text = dr("ICMSReducOpeInterAtcAliq1InterEst").ToString.Trim
                txtICMSReducOpeInterAtcReduc1InterEst.Text = dr("ICMSReducOpeInterAtcReduc1InterEst").ToString.Trim
                txtICMSReducOpeInterAtcAliq2InterEst.Text = dr("ICMSReducOpeInterAtcAliq2InterEst").ToString.Trim
                txtICMSReducOpeInterAtcReduc2InterEst.Text = dr("ICMSReducOpeInterAtcReduc2InterEst").ToString.Trim
                txtICMSReducOpeInterAtcAliq3InterEst.Text = dr("ICMSReducOpeInterAtcAliq3InterEst").ToString.Trim
                txtICMSReducOpeInterAtcReduc3InterEst.Text = dr("ICMSReducOpeInterAtcReduc3InterEst").ToString.Trim
                txtICMSReducOpeInterAtcAliq4InterEst.Text = dr("ICMSReducOpeInterAtcAliq4InterEst").ToString.Trim
                txtICMSReducOpeInterAtcReduc4InterEst.Text = dr("ICMSReducOpeInterAtcReduc4InterEst").ToString.Trim
                txtICMSReducOpeInterAtcAliq5InterEst.Text = dr("ICMSReducOpeInterAtcAliq5InterEst").ToString.Trim
                txtICMSReducOpeInterAtcReduc5InterEst.Text = dr("ICMSReducOpeInterAtcReduc5InterEst").ToString.Trim
                txtICMSReducOpeInterAtcAliq6InterEst.Text = dr("ICMSReducOpeInterAtcAliq6InterEst").ToString.Trim
                txtICMSReducOpeInterAtcReduc6InterEst.Text = dr("ICMSReducOpeInterAtcReduc6InterEst").ToString.Trim
                txtSaidaICMSAliqFCPInterEst.Text = dr("SaidaICMSAliqFCPInterEst").ToString.Trim
                txtSaidaICMSAliqReducaoBenefEspInterEst.Text = dr("SaidaICMSAliqReducaoBenefEspInterEst").ToString.Trim
                txtSaidaLeiICMSFCPInterEst.Text = dr("SaidaLeiICMSFCPInterEst").ToString.Trim
                txtSaidaLeiICMSInterEst.Text = dr("SaidaLeiICMSInterEst").ToString.Trim
                txtCargaLiquidaVarInterEst.Text = dr("CargaLiquidaVarInterEst").ToString.Trim
                txtICMSValorPautaOpeIntVarInterEst.Text = dr("ICMSValorPautaOpeIntVarInterEst").ToString.Trim
                txtArtigoVarInterEst.Text = dr("ArtigoVarInterEst").ToString.Trim
                ' The lookup key keeps the double-r column spelling, while the box uses a single
                ' r.
                txtCSTVarInterEst.Text = dr("CSTVarrInterEst").ToString.Trim
                txtCSTBenefEspEntradaVarInterEst.Text = dr("CSTBenefEspEntradaVarInterEst").ToString.Trim
                txtICMSAliqOpeIntFCPVarInterEst.Text = dr("ICMSAliqOpeIntFCPVarInterEst").ToString.Trim
                txtICMSReducBenefEspEntradaVarInterEst.Text = dr("ICMSReducBenefEspEntradaVarInterEst").ToString.Trim
                txtAliqBenefEspEntradaVarInterEst.Text = dr("AliqBenefEspEntradaVarInterEst").ToString.Trim
                txtLeiICMSOpetIntFCPVarInterEst.Text = dr("LeiICMSOpetIntFCPVarInterEst").ToString.Trim
                txtLeiICMSOpetIntVarInterEst.Text = dr("LeiICMSOpetIntVarInterEst").ToString.Trim
                txtLeiBenefEspEntradaVarInterEst.Text = dr("LeiBenefEspEntradaVarInterEst").ToString.Trim
                txtSaidaCSTREInterEst.Text = dr("SaidaCSTREInterEst").ToString.Trim
                txtSaidaICMSAliqECFREInterEst.Text = dr("SaidaICMSAliqECFREInterEst").ToString.Trim
                txtSaidaLeiICMSREInterEst.Text = dr("SaidaLeiICMSREInterEst").ToString.Trim
                ' The six Var InterEst pairs fill their boxes pair by pair, matching the SELECT
                ' order.
                txtICMSReducOpeInterVarAliq1InterEst.Text = dr("ICMSReducOpeInterVarAliq1InterEst").ToString.Trim
                txtICMSReducOpeInterVarReduc1InterEst.Text = dr("ICMSReducOpeInterVarReduc1InterEst").ToString.Trim
                txtICMSReducOpeInterVarAliq2InterEst.Text = dr("ICMSReducOpeInterVarAliq2InterEst").ToString.Trim
                txtICMSReducOpeInterVarReduc2InterEst.Text = dr("ICMSReducOpeInterVarReduc2InterEst").ToString.Trim
                txtICMSReducOpeInterVarAliq3InterEst.Text = dr("ICMSReducOpeInterVarAliq3InterEst").ToString.Trim
                txtICMSReducOpeInterVarReduc3InterEst.Text = dr("ICMSReducOpeInterVarReduc3InterEst").ToString.Trim
                txtICMSReducOpeInterVarAliq4InterEst.Text = dr("ICMSReducOpeInterVarAliq4InterEst").ToString.Trim
                txtICMSReducOpeInterVarReduc4InterEst.Text = dr("ICMSReducOpeInterVarReduc4InterEst").ToString.Trim
                txtICMSReducOpeInterVarAliq5InterEst.Text = dr("ICMSReducOpeInterVarAliq5InterEst").ToString.Trim
                txtICMSReducOpeInterVarReduc5InterEst.Text = dr("ICMSReducOpeInterVarReduc5InterEst").ToString.Trim
                txtICMSReducOpeInterVarAliq6InterEst.Text = dr("ICMSReducOpeInterVarAliq6InterEst").ToString.Trim
                txtICMSReducOpeInterVarReduc6InterEst.Text = dr("ICMSReducOpeInterVarReduc6InterEst").ToString.Trim
                txtSaidaICMSAliqConsFinalReducao0.Text = dr("SaidaICMSAliqConsFinalReducao0").ToString.Trim
                txtCargaMediaInd.Text = dr("CargaMediaInd").ToString.Trim
                txtCargaLiquidaInd.Text = dr("CargaLiquidaInd").ToString.Trim
                txtIVAReduzidoOpeInt.Text = dr("IVAReduzidoOpeInt").ToString.Trim
                txtIVAReduzidoAjustado.Text = dr("IVAReduzidoAjustado").ToString.Trim
                txtIVAReduzidoImp.Text = dr("IVAReduzidoImp").ToString.Trim
                txtIVAAjustado7.Text = dr("IVAAjustado7").ToString.Trim
                txtIVAReduzidoAjustado7.Text = dr("IVAReduzidoAjustado7").ToString.Trim
                txtSaidaICMSAliqConsFinalReducao2.Text = dr("SaidaICMSAliqConsFinalReducao2").ToString.Trim
                txtCargaMediaAtc.Text = dr("CargaMediaAtc").ToString.Trim
                txtCargaLiquidaAtc.Text = dr("CargaLiquidaAtc").ToString.Trim
                txtIVAReduzidoAtc.Text = dr("IVAReduzidoAtc").ToString.Trim
                txtIVAReduzidoAjustadoAtc.Text = dr("IVAReduzidoAjustadoAtc").ToString.Trim
                txtIVAReduzidoImpAtc.Text = dr("IVAReduzidoImpAtc").ToString.Trim
                txtIVAAjustadoAtc7.Text = dr("IVAAjustadoAtc7").ToString.Trim
                txtIVAReduzidoAjustadoAtc7.Text = dr("IVAReduzidoAjustadoAtc7").ToString.Trim
                txtSaidaICMSAliqConsFinalReducao.Text = dr("SaidaICMSAliqConsFinalReducao").ToString.Trim
                txtCargaMediaVar.Text = dr("CargaMediaVar").ToString.Trim
                txtCargaLiquidaVar.Text = dr("CargaLiquidaVar").ToString.Trim
                txtIVAReduzidoVar.Text = dr("IVAReduzidoVar").ToString.Trim
                txtIVAReduzidoAjustadoVar.Text = dr("IVAReduzidoAjustadoVar").ToString.Trim
                ' IVAReduzidoImpVar fills txtReduzidoImpVar, a box whose name drops the IVA prefix
                ' that the column has.
                txtReduzidoImpVar.Text = dr("IVAReduzidoImpVar").ToString.Trim
                txtIVAAjustadoVar7.Text = dr("IVAAjustadoVar7").ToString.Trim
                txtIVAReduzidoAjustadoVar7.Text = dr("IVAReduzidoAjustadoVar7").ToString.Trim
                txtLeiICMSOpetIntInterEst.Text = dr("LeiICMSOpetIntInterEst").ToString.Trim
                txtSaidaICMSAliqConsFinalReducao0.Text = dr("SaidaICMSAliqConsFinalReducao0").ToString.Trim
                txtSaidaICMSAliqConsFinalReducao2.Text = dr("SaidaICMSAliqConsFinalReducao2").ToString.Trim
                txtSaidaICMSAliqConsFinalReducao.Text = dr("SaidaICMSAliqConsFinalReducao").ToString.Trim
                ' ArtigoCreditoOutorgado has its own box, separate from txtCreditoOutorgado, which
                ' is filled further up.
                txtArtigoCreditoOutorgado.Text = dr("ArtigoCreditoOutorgado").ToString.Trim
                ' The fifteen _cBenef fields fill boxes of the same names in SELECT order. These
                ' are the last fields taken from the row.
                txtSaidaCST0InterEst_cBenef.Text = dr("SaidaCST0InterEst_cBenef").ToString.Trim
                txtCSTBenefEspSaida0InterEst_cBenef.Text = dr("CSTBenefEspSaida0InterEst_cBenef").ToString.Trim
                txtSaidaCST0_cBenef.Text = dr("SaidaCST0_cBenef").ToString.Trim
                txtCSTBenefEspSaida0_cBenef.Text = dr("CSTBenefEspSaida0_cBenef").ToString.Trim
                txtSaidaCSTECF0_cBenef.Text = dr("SaidaCSTECF0_cBenef").ToString.Trim
                txtSaidaCST2InterEst_cBenef.Text = dr("SaidaCST2InterEst_cBenef").ToString.Trim
                txtCSTBenefEspSaida2InterEst_cBenef.Text = dr("CSTBenefEspSaida2InterEst_cBenef").ToString.Trim
                txtSaidaCST2_cBenef.Text = dr("SaidaCST2_cBenef").ToString.Trim
                txtCSTBenefEspSaida2_cBenef.Text = dr("CSTBenefEspSaida2_cBenef").ToString.Trim
                txtSaidaCSTECF2_cBenef.Text = dr("SaidaCSTECF2_cBenef").ToString.Trim
                txtSaidaCSTInterEst_cBenef.Text = dr("SaidaCSTInterEst_cBenef").ToString.Trim
                txtCSTBenefEspSaidaInterEst_cBenef.Text = dr("CSTBenefEspSaidaInterEst_cBenef").ToString.Trim
                txtSaidaCST_cBenef.Text = dr("SaidaCST_cBenef").ToString.Trim
                txtCSTBenefEspSaida_cBenef.Text = dr("CSTBenefEspSaida_cBenef").ToString.Trim
                txtSaidaCSTECF_cBenef.Text = dr("SaidaCSTECF_cBenef").ToString.Trim

            End If

            ' The reader is closed after the If, so it is closed whether or not a row was found,
            ' before the connection is closed in Finally.
            dr.Close()

            ' The tab colours are set only when everything above completed without an exception,
            ' so an error leaves the tabs with their existing colours. The code indexes pages 0 to
            ' 3, so TabControl1 needs at least four pages, or the general Catch reports an
            ' out-of-range error.
            TabControl1.TabPages.Item(0).BackColor = Color.Thistle
            TabControl1.TabPages.Item(1).BackColor = Color.MistyRose
            TabControl1.TabPages.Item(2).BackColor = Color.LightCyan
            TabControl1.TabPages.Item(3).BackColor = Color.LightYellow

        Catch ex As OleDbException

            ' OleDbException derives from Exception, so it has to be caught before the general
            ' handler to get the database-specific prefix on its message.
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")

            ' Exit Sub still runs the Finally block, so the connection is closed before returning.
            ' The form still opens, showing whatever was filled in before the error.
            Exit Sub

        Catch ex As Exception

            ' Other failures land here, such as a column name missing from the reader or a missing
            ' tab page. The message is shown without the database prefix.
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")

            ' As in the handler above, leaving here still passes through Finally.
            Exit Sub

        Finally

            ' Runs on success and after either Catch. If con.Open itself failed, the state is not
            ' Open and Close is skipped.
            If con.State = ConnectionState.Open Then con.Close()

        End Try

    End Sub

End Class
