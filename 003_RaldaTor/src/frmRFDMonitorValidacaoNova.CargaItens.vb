' Fills the item-validation grid and the note header fields of frmRFDMonitorValidacaoNova for the
' access key in txtChaveAcessoNFE and the caixa in Identificacao. CarregarGridItens reads the note
' from the centralizer database: one row per item for an NF-e, or one header row for a CT-e. It
' copies the header values into the form controls. It then refines each item's effective product
' code, use code and conversion factor through the product-relationship, product and CFOP tables,
' which it reaches over a second connection. ParametrosLista supplies the positional "?" markers
' for IN lists and appends the matching parameters to the same command. Form-level state is read
' (settings flags, Dormenia, MinhaCaixaEntradaBaseRelacionaProduto) and written
' (MsgCompartilhaCadastro, VeioCFOP, the emission dates, the base caixa), and both connections are
' opened inside the method and closed in its Finally block.
Imports System.ComponentModel
Imports System.Data.OleDb
Imports TORROREXFuncoes
Imports System.Xml
Imports HtmlAgilityPack
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmRFDMonitorValidacaoNova
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when the whole load completes and MsgItens holds no pending warning. It
    ''' stays False in these cases: the note is an exit note; it has items already tied to tanks; it
    ''' is already in SPED and the SPED check writes a warning into MsgItens; or an exception is
    ''' caught. The result is set to False at the start, so every early exit through GoTo or Catch
    ''' leaves it False.
    ''' </summary>
    Private Function CarregarGridItens() As Boolean
        Dim MsgItens As String
        Dim MsgFaturas As String
        Dim Msg As String
        Dim J As Integer
        Dim K As Integer
        Dim L As Integer
        Dim P As Integer
        Dim FlagDataApuracao As Boolean

        CarregarGridItens = False

        MsgItens = ""

        ' MsgCompartilhaCadastro is a form-level flag reset on every load. Only the
        ' shared-product-base branch further down sets it back to True, so it reflects the current
        ' note alone.
        MsgCompartilhaCadastro = False

        lblValorTotal.Visible = True
        txtValorTotal.Visible = True

        FlagDataApuracao = False

        ' The labels that flag a note already in SPED are hidden here. They are shown again only
        ' when a row carries DataHoraImpSPED, so a previous note's warning does not linger on
        ' screen.
        lblVermelho.Visible = False
        lblVermelho2.Visible = False
        lblDataHoraConsultaNFe.Visible = False
        lblVermelho3.Visible = False
        lblDataApuracao.Visible = False

        ' Header controls are reset before the query, so a note lacking a value shows a blank
        ' instead of the previous note's data. CT-e rows return NULL for every C112 field. The
        ' date masks go back to the empty pattern "__/__/____".
        txtFaturas.Text = ""
        cmbC112_COD_DA.SelectedIndex = -1
        cmbC112_UF.SelectedIndex = -1
        txtC112_NUM_DA.Text = ""
        txtC112_COD_REC.Text = ""
        txtC112_DT_VCTO.Value = Now
        txtC112_DT_PGTO.Value = Now
        txtC112_VL_DA.Text = ""
        txtC112_VL_TOT_DA.Text = ""
        txtC112_VL_MULTA_DA.Text = ""
        txtC112_VL_JUROS_DA.Text = ""
        txtC112_COD_AUT.Text = ""
        chkEmitenteSNac.Checked = False
        txtDataEntradaSaidaApuracao.Text = "__/__/____"
        txtDataEntradaSaida.Text = "__/__/____"

        Dim TSPED As TORROREXFuncoes.TSPED

        Dim ConnDBCentralizador As OleDbConnection
        Dim CmdDBCentralizador As OleDbCommand

        Dim MyReaderDBCentralizador As OleDbDataReader

        Dim Comando As String

        Dim ConnDBSPED As OleDbConnection
        Dim CmdDBSPED As OleDbCommand

        Dim MsgPRD As String

        Dim DataSetGrid As DataSet
        Dim DataTableGrid As DataTable
        Dim DataRowGrid As DataRow

        Dim Faturas As String

        Dim CaixaEntradaBaseRelacionaProduto As String = ""
        Dim SeekProdutos As String
        Dim ListaProdutos As New List(Of String)
        Dim ListaCFOP As New List(Of String)

        Dim VerificacaoItem As Boolean

        Dim AjusteRBT12 As Boolean

        ' The data source is detached before Rows.Clear because WinForms refuses to clear the rows
        ' of a data-bound DataGridView. The columns are then rebuilt from scratch on every load.
        DataGridItens.DataSource = Nothing
        DataGridItens.Rows.Clear()
        DataGridItens.Columns.Clear()

        ' Each grid column gets a DataPropertyName equal to a column name of DataTableGrid, and
        ' that match is what lets the later DataSource assignment fill these pre-built columns.
        ' Renaming a column on only one side breaks the link for that column.
        DataGridItens.Columns.Add("CodigoProduto", "Código Produto")
        DataGridItens.Columns.Item("CodigoProduto").DataPropertyName = "CodigoProduto"

        DataGridItens.Columns.Add("CodigoProdutoEfetivado", "Código Produto Efetivado")
        DataGridItens.Columns.Item("CodigoProdutoEfetivado").DataPropertyName = "CodigoProdutoEfetivado"

        DataGridItens.Columns.Add("VeioSalvo", "Veio Salvo")
        DataGridItens.Columns.Item("VeioSalvo").DataPropertyName = "VeioSalvo"

        DataGridItens.Columns.Add("UsoNFEntrada", "(*) Uso 1/2/3/4/5/6/7)")
        DataGridItens.Columns.Item("UsoNFEntrada").DataPropertyName = "UsoNFEntrada"

        DataGridItens.Columns.Add("FatorConvEstoque", "Fator Conv. Estoque")
        DataGridItens.Columns.Item("FatorConvEstoque").DataPropertyName = "FatorConvEstoque"

        DataGridItens.Columns.Add("Qtde", "Qtde")
        DataGridItens.Columns.Item("Qtde").DataPropertyName = "Qtde"

        DataGridItens.Columns.Add("EAN", "Codigo EAN")
        DataGridItens.Columns.Item("EAN").DataPropertyName = "EAN"

        DataGridItens.Columns.Add("EANTRIB", "EAN Tributável")
        DataGridItens.Columns.Item("EANTRIB").DataPropertyName = "EANTRIB"

        DataGridItens.Columns.Add("NCM", "NCM")
        DataGridItens.Columns.Item("NCM").DataPropertyName = "NCM"

        DataGridItens.Columns.Add("Descricao", "Descricao")
        DataGridItens.Columns.Item("Descricao").DataPropertyName = "Descricao"

        DataGridItens.Columns.Add("infAdProd", "Inf. Adicionais Produto (integração)")
        DataGridItens.Columns.Item("infAdProd").DataPropertyName = "infAdProd"

        DataGridItens.Columns.Add("AuxCli1", "AuxCli1 (integração)")
        DataGridItens.Columns.Item("AuxCli1").DataPropertyName = "AuxCli1"

        DataGridItens.Columns.Add("Unidade", "Unidade")
        DataGridItens.Columns.Item("Unidade").DataPropertyName = "Unidade"

        DataGridItens.Columns.Add("CFOPItem", "CFOP XML")
        DataGridItens.Columns.Item("CFOPItem").DataPropertyName = "CFOPItem"

        DataGridItens.Columns.Add("Tributacao", "CST ICMS XML")
        DataGridItens.Columns.Item("Tributacao").DataPropertyName = "Tributacao"

        DataGridItens.Columns.Add("TributacaoPIS", "CST PIS XML")
        DataGridItens.Columns.Item("TributacaoPIS").DataPropertyName = "TributacaoPIS"

        DataGridItens.Columns.Add("TributacaoCOFINS", "CST COFINS XML")
        DataGridItens.Columns.Item("TributacaoCOFINS").DataPropertyName = "TributacaoCOFINS"

        DataGridItens.Columns.Add("TributacaoIPI", "CST IPI XML")
        DataGridItens.Columns.Item("TributacaoIPI").DataPropertyName = "TributacaoIPI"

        DataGridItens.Columns.Add("DataHoraRelacionamento", "DataHoraRelacionamento (invisivel)")
        DataGridItens.Columns.Item("DataHoraRelacionamento").DataPropertyName = "DataHoraRelacionamento"

        DataGridItens.Columns.Add("FinalidadeNFE", "FinalidadeNFE (Invisivel)")
        DataGridItens.Columns.Item("FinalidadeNFE").DataPropertyName = "FinalidadeNFE"

        ' The MySettingsPRD = "S" switch appears in four places that must stay in step: these grid
        ' columns, the DataTable columns, the extra SELECT items and the row fill. If only some of
        ' them honour it, the row fill fails on a missing DataTable column or the reader throws on
        ' a missing field.
        If MySettingsPRD = "S" Then

            DataGridItens.Columns.Add("ValTot", "Total do Item")
            DataGridItens.Columns.Item("ValTot").DataPropertyName = "ValTot"

            DataGridItens.Columns.Add("DescontoItem", "Desconto")
            DataGridItens.Columns.Item("DescontoItem").DataPropertyName = "DescontoItem"

            DataGridItens.Columns.Add("ValorFreteItem", "Frete Item")
            DataGridItens.Columns.Item("ValorFreteItem").DataPropertyName = "ValorFreteItem"

            DataGridItens.Columns.Add("ValorSeguroItem", "Seguro Item")
            DataGridItens.Columns.Item("ValorSeguroItem").DataPropertyName = "ValorSeguroItem"

            DataGridItens.Columns.Add("ValorOutrasItem", "Outras Desp. Item")
            DataGridItens.Columns.Item("ValorOutrasItem").DataPropertyName = "ValorOutrasItem"

            DataGridItens.Columns.Add("ValorIPI", "Valor IPI")
            DataGridItens.Columns.Item("ValorIPI").DataPropertyName = "ValorIPI"

            DataGridItens.Columns.Add("ICMS", "% ICMS")
            DataGridItens.Columns.Item("ICMS").DataPropertyName = "ICMS"

            DataGridItens.Columns.Add("ValorICMSSubs", "Valor ICMS ST XML")
            DataGridItens.Columns.Item("ValorICMSSubs").DataPropertyName = "ValorICMSSubs"

            DataGridItens.Columns.Add("ValorBaseICMSCalculado", "Valor BASE Op. Int. Calculado")
            DataGridItens.Columns.Item("ValorBaseICMSCalculado").DataPropertyName = "ValorBaseICMSCalculado"

            DataGridItens.Columns.Add("ValorICMSCalculado", "Valor ICMS Op. Int. Calculado")
            DataGridItens.Columns.Item("ValorICMSCalculado").DataPropertyName = "ValorICMSCalculado"

            DataGridItens.Columns.Add("ValorBaseICMSSubsCalculado", "Valor BASE ST Calculado")
            DataGridItens.Columns.Item("ValorBaseICMSSubsCalculado").DataPropertyName = "ValorBaseICMSSubsCalculado"

            DataGridItens.Columns.Add("ValorICMSSubsCalculado", "Valor ICMS ST Calculado")
            DataGridItens.Columns.Item("ValorICMSSubsCalculado").DataPropertyName = "ValorICMSSubsCalculado"

            DataGridItens.Columns.Add("ICMSReducOpeIntUsadoCalculo", "ICMSReducOpeInt")
            DataGridItens.Columns.Item("ICMSReducOpeIntUsadoCalculo").DataPropertyName = "ICMSReducOpeIntUsadoCalculo"

            DataGridItens.Columns.Add("ICMSAliqOpeIntUsadoCalculo", "ICMSAliqOpeInt")
            DataGridItens.Columns.Item("ICMSAliqOpeIntUsadoCalculo").DataPropertyName = "ICMSAliqOpeIntUsadoCalculo"

            DataGridItens.Columns.Add("ICMSAliqFinalOpeIntUsadoCalculo", "ICMSAliqFinalOpeInt")
            DataGridItens.Columns.Item("ICMSAliqFinalOpeIntUsadoCalculo").DataPropertyName = "ICMSAliqFinalOpeIntUsadoCalculo"

            DataGridItens.Columns.Add("IVAAjustadoUsadoCalculo", "IVAAjustado")
            DataGridItens.Columns.Item("IVAAjustadoUsadoCalculo").DataPropertyName = "IVAAjustadoUsadoCalculo"

            DataGridItens.Columns.Add("IVAOpeIntUsadoCalculo", "IVAOpeInt")
            DataGridItens.Columns.Item("IVAOpeIntUsadoCalculo").DataPropertyName = "IVAOpeIntUsadoCalculo"

            DataGridItens.Columns.Add("CSTUsadoCalculo", "CSTUsadoCalculo")
            DataGridItens.Columns.Item("CSTUsadoCalculo").DataPropertyName = "CSTUsadoCalculo"

            DataGridItens.Columns.Add("ICMSValorPautaOpeIntUsadoCalculo", "ICMSValorPautaOpeIntUsadoCalculo")
            DataGridItens.Columns.Item("ICMSValorPautaOpeIntUsadoCalculo").DataPropertyName = "ICMSValorPautaOpeIntUsadoCalculo"

        End If

        ' Sequencial and DataHoraImpSPED are added after the optional columns in the grid.
        ' Sequencial is hidden only after binding, while DataHoraImpSPED is hidden right here.
        DataGridItens.Columns.Add("Sequencial", "Sequencial (invisivel)")
        DataGridItens.Columns.Item("Sequencial").DataPropertyName = "Sequencial"

        DataGridItens.Columns.Add("DataHoraImpSPED", "DataHoraImpSPED (invisivel)")
        DataGridItens.Columns.Item("DataHoraImpSPED").DataPropertyName = "DataHoraImpSPED"
        DataGridItens.Columns.Item("DataHoraImpSPED").Visible = False

        ' TSPED is used only for the competence-lock check when a note already in SPED is being
        ' revalidated.
        TSPED = New TORROREXFuncoes.TSPED
        ConnDBCentralizador = New OleDbConnection
        CmdDBCentralizador = New OleDbCommand

        Comando = ""

        ConnDBCentralizador.ConnectionString = ConnectionStringDBCentralizador

        CmdDBCentralizador.Connection = ConnDBCentralizador

        ' The SPED-side connection points to a separate database only when UsarBaseFisicaSPED is
        ' True. Otherwise it copies the centralizer's string but is still a distinct connection
        ' object, so the product and CFOP queries below always run on their own connection.
        ConnDBSPED = New OleDbConnection
        CmdDBSPED = New OleDbCommand

        If UsarBaseFisicaSPED = True Then
            ConnDBSPED.ConnectionString = MySettingsConnectionStringSPED
        Else
            ConnDBSPED.ConnectionString = ConnDBCentralizador.ConnectionString
        End If

        CmdDBSPED.Connection = ConnDBSPED

        Try
            ' Each connection is opened only if it is closed. The Finally block closes whichever
            ' ended up open, including after an exception or a jump to FimCarregarGridItens.
            If ConnDBCentralizador.State = ConnectionState.Closed Then
                ConnDBCentralizador.Open()
            End If

            If ConnDBSPED.State = ConnectionState.Closed Then
                ConnDBSPED.Open()
            End If

            ' Columns.Add with only a name creates String columns, so every number is turned into
            ' formatted text before it is stored. The Val and Format calls in the row fill do that
            ' conversion.
            DataSetGrid = New DataSet
            DataTableGrid = New DataTable("TabItens")

            DataTableGrid.Columns.Add("CodigoProduto")
            DataTableGrid.Columns.Add("CodigoProdutoEfetivado")
            DataTableGrid.Columns.Add("VeioSalvo")
            DataTableGrid.Columns.Add("UsoNFEntrada")
            DataTableGrid.Columns.Add("FatorConvEstoque")
            DataTableGrid.Columns.Add("Qtde")
            DataTableGrid.Columns.Add("EAN")
            DataTableGrid.Columns.Add("EANTRIB")
            DataTableGrid.Columns.Add("NCM")
            DataTableGrid.Columns.Add("Descricao")
            DataTableGrid.Columns.Add("infAdProd")
            DataTableGrid.Columns.Add("AuxCli1")
            DataTableGrid.Columns.Add("Unidade")
            DataTableGrid.Columns.Add("CFOPItem")
            DataTableGrid.Columns.Add("Tributacao")
            DataTableGrid.Columns.Add("TributacaoPIS")
            DataTableGrid.Columns.Add("TributacaoCOFINS")
            DataTableGrid.Columns.Add("TributacaoIPI")
            DataTableGrid.Columns.Add("DataHoraRelacionamento")
            DataTableGrid.Columns.Add("FinalidadeNFE")
            DataTableGrid.Columns.Add("DataHoraImpSPED")

            If MySettingsPRD = "S" Then
                DataTableGrid.Columns.Add("ValTot")
                DataTableGrid.Columns.Add("DescontoItem")
                DataTableGrid.Columns.Add("ValorFreteItem")
                DataTableGrid.Columns.Add("ValorSeguroItem")
                DataTableGrid.Columns.Add("ValorOutrasItem")
                DataTableGrid.Columns.Add("ValorIPI")
                DataTableGrid.Columns.Add("ICMS")
                DataTableGrid.Columns.Add("ValorICMSSubs")
                DataTableGrid.Columns.Add("ValorBaseICMSCalculado")
                DataTableGrid.Columns.Add("ValorICMSCalculado")
                DataTableGrid.Columns.Add("ValorBaseICMSSubsCalculado")
                DataTableGrid.Columns.Add("ValorICMSSubsCalculado")
                DataTableGrid.Columns.Add("ICMSReducOpeIntUsadoCalculo")
                DataTableGrid.Columns.Add("ICMSAliqOpeIntUsadoCalculo")
                DataTableGrid.Columns.Add("ICMSAliqFinalOpeIntUsadoCalculo")
                DataTableGrid.Columns.Add("IVAAjustadoUsadoCalculo")
                DataTableGrid.Columns.Add("IVAOpeIntUsadoCalculo")
                DataTableGrid.Columns.Add("CSTUsadoCalculo")
                DataTableGrid.Columns.Add("ICMSValorPautaOpeIntUsadoCalculo")
            End If

            ' Sequencial is the last DataTable column; its position here does not affect the grid,
            ' which keeps the column order built above.
            DataTableGrid.Columns.Add("Sequencial")

            ' The CT-e query returns a single header row shaped like the NF-e item rows, with
            ' literal constants in the item, tax and C112 columns. TipoSaida and FinalidadeNFE are
            ' not selected, which is why every later read of those two fields sits behind a CT-e
            ' test.
            If TipoXML = "CTE" Then

                Comando = "select DataEntradaSaida = n.DataHoraRecibo,"
                Comando = Comando & "Faturas = '',"
                Comando = Comando & "n.CNPJCPFEmitente, "
                Comando = Comando & "n.DataEmissao,"
                Comando = Comando & "ValorTotal = n.ValorReceber,"
                Comando = Comando & "IE = n.IEEmitente,"
                Comando = Comando & "C112_COD_DA = NULL,"
                Comando = Comando & "C112_UF = NULL,"
                Comando = Comando & "C112_NUM_DA = NULL,"
                Comando = Comando & "C112_COD_REC = NULL,"
                Comando = Comando & "C112_DT_VCTO = NULL,"
                Comando = Comando & "C112_DT_PGTO = NULL,"
                Comando = Comando & "C112_VL_DA = NULL,"
                Comando = Comando & "C112_VL_TOT_DA = NULL,"
                Comando = Comando & "C112_VL_MULTA_DA = NULL,"
                Comando = Comando & "C112_VL_JUROS_DA = NULL,"
                Comando = Comando & "C112_COD_AUT = NULL,"
                Comando = Comando & "EmitenteSNac = 'S',"
                Comando = Comando & "n.DataEntradaSaidaApuracao,"
                Comando = Comando & "n.DataHoraImpSPED,"
                Comando = Comando & "Tanques = '',"
                Comando = Comando & "n.CaixaEntrada, "
                Comando = Comando & "n.Serie,"
                Comando = Comando & "n.Numero,"
                Comando = Comando & "Sequencial = '1',"
                Comando = Comando & "CodigoProduto = '',"
                Comando = Comando & "Descricao = '',"
                Comando = Comando & "infAdProd = '',"
                Comando = Comando & "AuxCli1 = '',"
                Comando = Comando & "Unidade = '',"
                Comando = Comando & "EAN = '',"
                Comando = Comando & "EANTRIB = '',"
                Comando = Comando & "NCM = '',"
                Comando = Comando & "CodigoProdutoEfetivado = '',"
                Comando = Comando & "CFOPItem = n.CFOP,"
                Comando = Comando & "Tributacao = '0',"
                Comando = Comando & "TributacaoPIS = '0',"
                Comando = Comando & "TributacaoCOFINS = '0',"
                Comando = Comando & "TributacaoIPI = '0',"
                Comando = Comando & "UsoNFEntrada = 'N',"
                Comando = Comando & "FatorConvEstoque = '1.0',"
                Comando = Comando & "Qtde = '1.0',"
                Comando = Comando & "DefaulUsoNFEntrada = ( select DefaulUsoNFEntrada from TORROREXCaixaEntrada c with (nolock) where c.Identificacao = n.CaixaEntrada),"
                Comando = Comando & "DataHoraRelacionamento = space(30)"
                Comando = Comando & " from	RFDCTE n with (nolock)"
                Comando = Comando & " where ChaveAcessoCTE = ?"
                ' OleDb binds "?" markers by position, not by name, so each AddWithValue call
                ' follows the marker it belongs to. Here the access key comes before the caixa,
                ' matching this WHERE order; the NF-e branch adds them in the opposite order to
                ' match its own WHERE.
                CmdDBCentralizador.Parameters.AddWithValue("?", txtChaveAcessoNFE.Text)
                Comando = Comando & " and CaixaEntrada = ?"
                CmdDBCentralizador.Parameters.AddWithValue("?", Identificacao)

            Else

                ' The NF-e query joins the note header to its items on caixa, emitter, number and
                ' series, filtered to this caixa and access key. It returns one row per item, with
                ' the header values repeated on each row.
                Comando = "select n.DataEntradaSaida,"
                Comando = Comando & "n.CNPJCPFEmitente,"
                Comando = Comando & "n.Faturas,"
                Comando = Comando & "n.DataEmissao,"
                Comando = Comando & "n.ValorTotal,"
                Comando = Comando & "n.IE,"
                Comando = Comando & "n.C112_COD_DA,"
                Comando = Comando & "n.C112_UF,"
                Comando = Comando & "n.C112_NUM_DA,"
                Comando = Comando & "n.C112_COD_REC,"
                Comando = Comando & "n.C112_DT_VCTO,"
                Comando = Comando & "n.C112_DT_PGTO,"
                Comando = Comando & "n.C112_VL_DA,"
                Comando = Comando & "n.C112_VL_TOT_DA,"
                Comando = Comando & "n.C112_VL_MULTA_DA,"
                Comando = Comando & "n.C112_VL_JUROS_DA,"
                Comando = Comando & "n.C112_COD_AUT,"
                Comando = Comando & "n.EmitenteSNac,"
                Comando = Comando & "n.DataEntradaSaidaApuracao,"
                Comando = Comando & "n.DataHoraImpSPED,"
                Comando = Comando & "i.Tanques,"
                Comando = Comando & "i.CaixaEntrada, "
                Comando = Comando & "i.Serie,"
                Comando = Comando & "i.Numero,"
                Comando = Comando & "i.Sequencial,"
                Comando = Comando & "i.CodigoProduto,"
                Comando = Comando & "i.Descricao,"
                Comando = Comando & "i.infAdProd,"
                Comando = Comando & "i.AuxCli1,"
                Comando = Comando & "i.Unidade,"
                ' EAN falls back to the taxable EAN and then to an empty string, so a blank EAN
                ' cell in the grid means both values were missing.
                Comando = Comando & "EAN = isnull(i.EAN, isnull(i.EANTrib,'')),"
                Comando = Comando & "EANTRIB = i.EANTrib,"
                Comando = Comando & "NCM = isnull(i.NCM,''),"
                Comando = Comando & "CodigoProdutoEfetivado = isnull(i.CodigoProdutoEfetivado,''),"
                Comando = Comando & "i.CFOPItem,"
                Comando = Comando & "i.Tributacao,"
                Comando = Comando & "i.TributacaoPIS,"
                Comando = Comando & "i.TributacaoCOFINS,"
                Comando = Comando & "i.TributacaoIPI,"
                Comando = Comando & "i.UsoNFEntrada,"
                ' For Dormenia, when the emitter is a caixa in group DORMENIA and the note is not
                ' 'NF COMPLEMENTAR', the factor is qTrib / Qtde. Example: qTrib 12 and Qtde 2 give
                ' 6. Otherwise the stored factor is used, with 1.0 when null.
                If Dormenia = True Then
                    Comando = Comando & "FatorConvEstoque = Case When exists (select 1 from [BRANCO].[LANROBEX].dbo.TORROREXCaixaEntrada c with (nolock) where n.CNPJCPFEmitente = identificacao and GrupoEconomico ='DORMENIA' AND NaturezaOperacao <> 'NF COMPLEMENTAR') then qTrib / Qtde else  isnull(i.FatorConvEstoque,1.0) end, "
                Else
                    Comando = Comando & "FatorConvEstoque = isnull(i.FatorConvEstoque,1.0),"
                End If
                Comando = Comando & "i.Qtde,"
                Comando = Comando & "n.TipoEntrada,"
                Comando = Comando & "n.TipoSaida,"
                ' DefaulUsoNFEntrada is read from the receiving caixa's record. The row fill uses
                ' it when the item has no stored UsoNFEntrada.
                Comando = Comando & "DefaulUsoNFEntrada = ( select DefaulUsoNFEntrada from TORROREXCaixaEntrada c with (nolock) where c.Identificacao = n.CaixaEntrada),"
                ' DataHoraRelacionamento is selected as 30 spaces, which Trim reduces to an empty
                ' string. It only gets a real value when a product relationship is found later.
                Comando = Comando & "DataHoraRelacionamento = space(30),"
                Comando = Comando & "FinalidadeNFE"

                ' Each extra PRD column is wrapped in isnull, so the row fill sees 0 for missing
                ' numbers and '' for the text CSTUsadoCalculo.
                If MySettingsPRD = "S" Then
                    Comando = Comando & ", " & "ValTot = isnull(i.ValTot,0)"
                    Comando = Comando & ", " & "DescontoItem = isnull(i.DescontoItem,0)"
                    Comando = Comando & ", " & "ValorFreteItem = isnull(i.ValorFreteItem,0)"
                    Comando = Comando & ", " & "ValorSeguroItem = isnull(i.ValorSeguroItem,0)"
                    Comando = Comando & ", " & "ValorOutrasItem = isnull(i.ValorOutrasItem,0)"
                    Comando = Comando & ", " & "ValorIPI = isnull(i.ValorIPI,0)"
                    Comando = Comando & ", " & "ICMS = isnull(i.ICMS,0)"
                    Comando = Comando & ", " & "ValorICMSSubs = isnull(i.ValorICMSSubs,0)"
                    Comando = Comando & ", " & "ValorBaseICMSCalculado = isnull(i.ValorBaseICMSCalculado,0)"
                    Comando = Comando & ", " & "ValorICMSCalculado = isnull(i.ValorICMSCalculado,0)"
                    Comando = Comando & ", " & "ValorBaseICMSSubsCalculado = isnull(i.ValorBaseICMSSubsCalculado,0)"
                    Comando = Comando & ", " & "ValorICMSSubsCalculado = isnull(i.ValorICMSSubsCalculado,0)"
                    Comando = Comando & ", " & "ICMSReducOpeIntUsadoCalculo = isnull(i.ICMSReducOpeIntUsadoCalculo,0)"
                    Comando = Comando & ", " & "ICMSAliqOpeIntUsadoCalculo = isnull(i.ICMSAliqOpeIntUsadoCalculo,0)"
                    Comando = Comando & ", " & "ICMSAliqFinalOpeIntUsadoCalculo = isnull(i.ICMSAliqFinalOpeIntUsadoCalculo,0)"
                    Comando = Comando & ", " & "IVAAjustadoUsadoCalculo = isnull(i.IVAAjustadoUsadoCalculo,0)"
                    Comando = Comando & ", " & "IVAOpeIntUsadoCalculo = isnull(i.IVAOpeIntUsadoCalculo,0)"
                    Comando = Comando & ", " & "CSTUsadoCalculo = isnull(i.CSTUsadoCalculo,'')"
                    Comando = Comando & ", " & "ICMSValorPautaOpeIntUsadoCalculo = isnull(i.ICMSValorPautaOpeIntUsadoCalculo,0)"
                End If

                ' The join uses the comma syntax with the join conditions in the WHERE clause, so
                ' an item without a matching header row does not appear.
                Comando = Comando & " from	TORROREXNota1 n with (nolock), TORROREXNota1Item i with (nolock)"
                Comando = Comando & " where n.CaixaEntrada = i.CaixaEntrada"
                Comando = Comando & " and n.CNPJCPFEmitente = i.CNPJCPFEmitente"
                Comando = Comando & " and n.Numero  = i.Numero"
                Comando = Comando & " and n.Serie = i.Serie"
                Comando = Comando & " and n.CaixaEntrada = ?"
                CmdDBCentralizador.Parameters.AddWithValue("?", Identificacao)

                ' The access-key parameter is added after the caixa parameter, in the same order
                ' as the two markers in this WHERE clause.
                Comando = Comando & " and n.ChaveAcessoNFE = ?"
                CmdDBCentralizador.Parameters.AddWithValue("?", txtChaveAcessoNFE.Text)

            End If

            CmdDBCentralizador.CommandText = Comando
            MyReaderDBCentralizador = CmdDBCentralizador.ExecuteReader

            ' Every row goes through the header checks and header assignments, so the header
            ' controls end with the last row's values. FlagDataApuracao limits the date message
            ' boxes below to one per load.
            Do While MyReaderDBCentralizador.Read

                ' The CT-e query has no TipoSaida column, so the exit-note test runs only for
                ' NF-e; reading that field from the CT-e reader would throw. An exit note marked
                ' "X" closes the reader and jumps to the end, leaving the grid with columns but no
                ' rows and the result False.
                If Not (TipoXML.Trim.ToUpper = "CTE".ToUpper) Then
                    If MyReaderDBCentralizador("TipoSaida").ToString.Trim = "X" Then
                        MsgBox("Nota Fiscal de Saída não é Necessário Validar!", MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton1, "MENSAGEM")
                        MyReaderDBCentralizador.Close()
                        GoTo FimCarregarGridItens
                    End If
                End If

                ' A note already imported into SPED keeps loading, but its warning decides the
                ' result. With revalidation allowed and RespeitaDataLimite "N", MsgItens is set
                ' only if the competence is locked. Without that permission, the plain warning
                ' goes into MsgItens. A non-empty MsgItens turns the result False and is shown at
                ' the end.
                If Not IsDBNull(MyReaderDBCentralizador("DataHoraImpSPED")) Then
                    Msg = "ATENÇÃO: Esta Nota Já Se encontra no SPED desde " & Format(MyReaderDBCentralizador("DataHoraImpSPED"), "dd/MM/yyyy HH:mm:ss") & vbNewLine
                    Msg = Msg & vbNewLine & "Para Validar Novamente é necessário que se faça a Exclusão da mesma no SPED."
                    lblVermelho.Visible = True
                    lblVermelho2.Visible = True
                    lblDataHoraConsultaNFe.Visible = True
                    lblVermelho3.Visible = True
                    lblDataApuracao.Visible = True
                    If RevalidarNotasJaImportadasTSPED = True And My.Settings.RespeitaDataLimite = "N" Then
                        ' The competence comes from DataEntradaSaidaApuracao, with the year passed
                        ' as text and the month as an integer. An apuração date in March, for
                        ' example, sends that year as a string and month 3.
                        If TSPED.FilaTicketTSPEDCompetenciaBloqueada(ConnectionStringDB2, Identificacao, CStr(CDate(MyReaderDBCentralizador("DataEntradaSaidaApuracao").ToString).Year), CDate(MyReaderDBCentralizador("DataEntradaSaidaApuracao").ToString).Month) = True And MySettingsConnectionStringSPED <> "S" Then
                            Msg = "ATENÇÃO: Competência Se Encontra Bloqueada! " & vbNewLine
                            Msg = Msg & vbNewLine & " Não será possivel Revalidar Notas sem antes abertura da Competência."
                            MsgItens = Msg
                        End If
                    Else
                        MsgItens = Msg
                    End If
                End If

                ' Items already allocated to tanks abort the load entirely. The message is shown
                ' at once, the reader is closed and control jumps past the grid binding, so the
                ' grid stays empty and the result is False.
                If Not (MyReaderDBCentralizador("Tanques").ToString.Trim.Length = 0) Then
                    Msg = "ATENÇÃO: Esta Nota Possui Itens Já Alocados a Tanques para o L.M.C." & vbNewLine
                    Msg = Msg & vbNewLine & "Para Validar Novamente é necessário que se faça a Exclusão dos Tanques Associados aos Itens da mesma"
                    MsgBox(Msg, MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton1, "MENSAGEM")
                    MyReaderDBCentralizador.Close()
                    GoTo FimCarregarGridItens
                End If

                txtSerie.Text = MyReaderDBCentralizador("Serie").ToString.Trim
                txtNumero.Text = MyReaderDBCentralizador("Numero").ToString.Trim

                txtCNPJCPFEmitente.Text = MyReaderDBCentralizador("CNPJCPFEmitente").ToString.Trim
                ' The "#########.00" pattern writes two decimals with the current culture's
                ' separator, so 1234.5 appears as 1234.50 with the local decimal mark.
                txtValorTotal.Text = Format(MyReaderDBCentralizador("ValorTotal"), "#########.00")

                ' EmitenteSNac must be exactly "S" after trimming to tick the box; any other
                ' value, NULL included, leaves it unchecked. The CT-e query returns the literal
                ' 'S', so the box is ticked for every CT-e.
                chkEmitenteSNac.Checked = IIf(MyReaderDBCentralizador("EmitenteSNac").ToString.Trim = "S", True, False)

                txtFaturas.Text = MyReaderDBCentralizador("Faturas").ToString.Trim

                ' FindString does a case-insensitive prefix search and returns -1 when nothing
                ' matches, so an unknown code clears the selection instead of raising an error. An
                ' empty value skips the search and keeps the selection cleared by the reset.
                If Not (MyReaderDBCentralizador("C112_COD_DA").ToString.Trim.Length = 0) Then
                    cmbC112_COD_DA.SelectedIndex = cmbC112_COD_DA.FindString(MyReaderDBCentralizador("C112_COD_DA").ToString.Trim)
                End If

                If Not (MyReaderDBCentralizador("C112_UF").ToString.Trim.Length = 0) Then
                    cmbC112_UF.SelectedIndex = cmbC112_UF.FindString(MyReaderDBCentralizador("C112_UF").ToString.Trim)
                End If

                txtC112_NUM_DA.Text = MyReaderDBCentralizador("C112_NUM_DA").ToString.Trim

                txtC112_COD_REC.Text = MyReaderDBCentralizador("C112_COD_REC").ToString.Trim
                ' Formatting to dd/MM/yyyy and converting back drops the time portion before the
                ' date pickers receive the value. A NULL leaves the pickers at Now from the reset.
                If Not (IsDBNull(MyReaderDBCentralizador("C112_DT_VCTO"))) Then
                    txtC112_DT_VCTO.Value = CDate(Format((MyReaderDBCentralizador("C112_DT_VCTO")), "dd/MM/yyyy"))
                End If
                If Not (IsDBNull(MyReaderDBCentralizador("C112_DT_PGTO"))) Then
                    txtC112_DT_PGTO.Value = CDate(Format((MyReaderDBCentralizador("C112_DT_PGTO")), "dd/MM/yyyy"))
                End If
                ' The comma is swapped for a point because Val recognises only a point as the
                ' decimal separator, so "12,5" becomes 12.5. A NULL arrives as empty text, which
                ' Val turns into 0, shown as 0.00.
                txtC112_VL_DA.Text = Format(Val(MyReaderDBCentralizador("C112_VL_DA").ToString.Trim.Replace(",", ".")), "###########0.00")
                txtC112_COD_AUT.Text = MyReaderDBCentralizador("C112_COD_AUT").ToString.Trim
                txtC112_VL_TOT_DA.Text = Format(Val(MyReaderDBCentralizador("C112_VL_TOT_DA").ToString.Trim.Replace(",", ".")), "###########0.00")
                txtC112_VL_JUROS_DA.Text = Format(Val(MyReaderDBCentralizador("C112_VL_JUROS_DA").ToString.Trim.Replace(",", ".")), "###########0.00")
                txtC112_VL_MULTA_DA.Text = Format(Val(MyReaderDBCentralizador("C112_VL_MULTA_DA").ToString.Trim.Replace(",", ".")), "###########0.00")

                ' Both form-level fields receive DataEmissao formatted as dd/MM/yyyy, not
                ' DataEntradaSaida, despite the first one's name.
                DataEntradaSaidaOriginal = Format(MyReaderDBCentralizador("DataEmissao"), "dd/MM/yyyy")
                DataEmissaoNFE = Format(MyReaderDBCentralizador("DataEmissao"), "dd/MM/yyyy")

                ' Three cases set the dates. With a stored apuração date, only the entry/exit
                ' field is filled, and txtDataEntradaSaidaApuracao keeps its reset mask. With an
                ' entry/exit date but no apuração date, that date is copied to both fields. With
                ' neither, the apuração field gets today when DataEntradaDefaultHoje is on, and
                ' the emission date otherwise. The last two cases do nothing when
                ' ObrigatorioDigitarDataApuracao is True.
                If Not IsDBNull(MyReaderDBCentralizador("DataEntradaSaidaApuracao")) Then

                    txtDataEntradaSaida.Text = Format(MyReaderDBCentralizador("DataEntradaSaida"), "dd/MM/yyyy")

                    If DataEntradaDefaultHoje = True Then
                        If FlagDataApuracao = False Then
                            MsgBox("Atenção! Data de Entrada/Saída Para Apuração Ja se Encontra Salva no XML e NÃO FOI ASSUMIDO a Data de Hoje. Informe/Corrija a Data Desejada/Correta se for o caso!", MsgBoxStyle.Information, "MENSAGEM")
                        End If
                        FlagDataApuracao = True
                    End If
                ElseIf Not IsDBNull(MyReaderDBCentralizador("DataEntradaSaida")) Then
                    If ObrigatorioDigitarDataApuracao = False Then
                        txtDataEntradaSaidaApuracao.Text = Format(MyReaderDBCentralizador("DataEntradaSaida"), "dd/MM/yyyy")
                        txtDataEntradaSaida.Text = Format(MyReaderDBCentralizador("DataEntradaSaida"), "dd/MM/yyyy")
                        If DataEntradaDefaultHoje = True Then
                            If FlagDataApuracao = False Then
                                MsgBox("Atenção! Data de Entrada/Saída Existe no XML e NÃO FOI ASSUMIDO a Data de Hoje. Informe/Corrija a Data Desejada/Correta se for o caso!", MsgBoxStyle.Information, "MENSAGEM")
                            End If
                            FlagDataApuracao = True
                        End If
                    End If
                Else
                    If ObrigatorioDigitarDataApuracao = False Then
                        If FlagDataApuracao = False Then
                            If DataEntradaDefaultHoje = True Then
                                txtDataEntradaSaidaApuracao.Text = Format(Now, "dd/MM/yyyy")
                                MsgBox("Atenção! Data de Entrada Não Estava Presente no XML, e foi assumido a Data de Hoje. Informe a Data Desejada/Correta!", MsgBoxStyle.Information, "MENSAGEM")
                            Else
                                txtDataEntradaSaidaApuracao.Text = Format(MyReaderDBCentralizador("DataEmissao"), "dd/MM/yyyy")
                                If Not IsDBNull(MyReaderDBCentralizador("DataEntradaSaida")) Then
                                    txtDataEntradaSaida.Text = Format(MyReaderDBCentralizador("DataEntradaSaida"), "dd/MM/yyyy")
                                End If
                                MsgBox("Atenção! Data de Entrada Não Estava Presente no XML, e foi assumido a Data de Emissão. Informe a Data Desejada/Correta!", MsgBoxStyle.Information, "MENSAGEM")
                            End If

                            FlagDataApuracao = True
                        End If

                    End If
                End If

                ' When the user must type the apuração date and none is stored, the field is
                ' forced back to the empty mask, so no date assumed above can be kept.
                If ObrigatorioDigitarDataApuracao = True Then
                    If IsDBNull(MyReaderDBCentralizador("DataEntradaSaidaApuracao")) Then
                        txtDataEntradaSaidaApuracao.Text = "__/__/____"
                    End If
                End If

                ' Only NF-e rows become grid items. A CT-e adds no rows, which later leaves
                ' SeekProdutos empty and skips the whole product lookup.
                If Not (TipoXML = "CTE") Then

                    DataRowGrid = DataTableGrid.NewRow

                    DataRowGrid("CodigoProduto") = MyReaderDBCentralizador("CodigoProduto").ToString.Trim
                    DataRowGrid("CodigoProdutoEfetivado") = MyReaderDBCentralizador("CodigoProdutoEfetivado").ToString.Trim
                    DataRowGrid("VeioSalvo") = "N"
                    ' An item without a stored use code inherits the caixa's DefaulUsoNFEntrada.
                    ' Either value may still be replaced by the relationship, product-type or CFOP
                    ' rules below.
                    If Not (MyReaderDBCentralizador("UsoNFEntrada").ToString.Trim.Length = 0) Then
                        DataRowGrid("UsoNFEntrada") = MyReaderDBCentralizador("UsoNFEntrada").ToString.Trim
                    Else
                        DataRowGrid("UsoNFEntrada") = MyReaderDBCentralizador("DefaulUsoNFEntrada").ToString.Trim
                    End If
                    ' Factor and quantity go through the same comma-to-point step as the C112
                    ' values and are stored as text with six and four decimals. A factor of 12 is
                    ' stored as 12.000000, using the culture's decimal mark.
                    DataRowGrid("FatorConvEstoque") = Format(Val(MyReaderDBCentralizador("FatorConvEstoque").ToString.Trim.Replace(",", ".")), "#0.000000")
                    DataRowGrid("Qtde") = Format(Val(MyReaderDBCentralizador("Qtde").ToString.Trim.Replace(",", ".")), "#0.0000")
                    DataRowGrid("EAN") = MyReaderDBCentralizador("EAN").ToString.Trim
                    DataRowGrid("EANTRIB") = MyReaderDBCentralizador("EANTRIB").ToString.Trim
                    DataRowGrid("NCM") = MyReaderDBCentralizador("NCM").ToString.Trim
                    DataRowGrid("Descricao") = MyReaderDBCentralizador("Descricao").ToString.Trim

                    DataRowGrid("infAdProd") = MyReaderDBCentralizador("infAdProd").ToString.Trim
                    DataRowGrid("AuxCli1") = MyReaderDBCentralizador("AuxCli1").ToString.Trim

                    DataRowGrid("Unidade") = MyReaderDBCentralizador("Unidade").ToString.Trim
                    DataRowGrid("CFOPItem") = MyReaderDBCentralizador("CFOPItem").ToString.Trim
                    DataRowGrid("Tributacao") = MyReaderDBCentralizador("Tributacao").ToString.Trim
                    DataRowGrid("TributacaoPIS") = MyReaderDBCentralizador("TributacaoPIS").ToString.Trim
                    DataRowGrid("TributacaoCOFINS") = MyReaderDBCentralizador("TributacaoCOFINS").ToString.Trim
                    DataRowGrid("TributacaoIPI") = MyReaderDBCentralizador("TributacaoIPI").ToString.Trim
                    DataRowGrid("DataHoraRelacionamento") = MyReaderDBCentralizador("DataHoraRelacionamento").ToString.Trim

                    DataRowGrid("FinalidadeNFE") = MyReaderDBCentralizador("FinalidadeNFE").ToString.Trim

                    DataRowGrid("DataHoraImpSPED") = MyReaderDBCentralizador("DataHoraImpSPED").ToString.Trim

                    ' lblDataApuracao receives the stored apuração date on every NF-e row that has
                    ' one. The label was hidden at the start and is made visible only by the
                    ' already-in-SPED branch.
                    If Not IsDBNull(MyReaderDBCentralizador("DataEntradaSaidaApuracao")) Then
                        lblDataApuracao.Text = Format(MyReaderDBCentralizador("DataEntradaSaidaApuracao"), "dd/MM/yyyy")
                    End If

                    If MySettingsPRD = "S" Then
                        ' Each PRD value is stored as text with two decimals; thanks to the isnull
                        ' in the query, a missing value shows as 0.00.
                        DataRowGrid("ValTot") = Format(Val(MyReaderDBCentralizador("ValTot").ToString.Trim.Replace(",", ".")), "#0.00")
                        DataRowGrid("DescontoItem") = Format(Val(MyReaderDBCentralizador("DescontoItem").ToString.Trim.Replace(",", ".")), "#0.00")
                        DataRowGrid("ValorFreteItem") = Format(Val(MyReaderDBCentralizador("ValorFreteItem").ToString.Trim.Replace(",", ".")), "#0.00")
                        DataRowGrid("ValorSeguroItem") = Format(Val(MyReaderDBCentralizador("ValorSeguroItem").ToString.Trim.Replace(",", ".")), "#0.00")
                        DataRowGrid("ValorOutrasItem") = Format(Val(MyReaderDBCentralizador("ValorOutrasItem").ToString.Trim.Replace(",", ".")), "#0.00")
                        DataRowGrid("ValorIPI") = Format(Val(MyReaderDBCentralizador("ValorIPI").ToString.Trim.Replace(",", ".")), "#0.00")
                        DataRowGrid("ICMS") = Format(Val(MyReaderDBCentralizador("ICMS").ToString.Trim.Replace(",", ".")), "#0.00")
                        DataRowGrid("ValorICMSSubs") = Format(Val(MyReaderDBCentralizador("ValorICMSSubs").ToString.Trim.Replace(",", ".")), "#0.00")
                        DataRowGrid("ValorBaseICMSCalculado") = Format(Val(MyReaderDBCentralizador("ValorBaseICMSCalculado").ToString.Trim.Replace(",", ".")), "#0.00")
                        DataRowGrid("ValorICMSCalculado") = Format(Val(MyReaderDBCentralizador("ValorICMSCalculado").ToString.Trim.Replace(",", ".")), "#0.00")
                        DataRowGrid("ValorBaseICMSSubsCalculado") = Format(Val(MyReaderDBCentralizador("ValorBaseICMSSubsCalculado").ToString.Trim.Replace(",", ".")), "#0.00")
                        DataRowGrid("ValorICMSSubsCalculado") = Format(Val(MyReaderDBCentralizador("ValorICMSSubsCalculado").ToString.Trim.Replace(",", ".")), "#0.00")
                        DataRowGrid("ICMSReducOpeIntUsadoCalculo") = Format(Val(MyReaderDBCentralizador("ICMSReducOpeIntUsadoCalculo").ToString.Trim.Replace(",", ".")), "#0.00")
                        DataRowGrid("ICMSAliqOpeIntUsadoCalculo") = Format(Val(MyReaderDBCentralizador("ICMSAliqOpeIntUsadoCalculo").ToString.Trim.Replace(",", ".")), "#0.00")
                        DataRowGrid("ICMSAliqFinalOpeIntUsadoCalculo") = Format(Val(MyReaderDBCentralizador("ICMSAliqFinalOpeIntUsadoCalculo").ToString.Trim.Replace(",", ".")), "#0.00")
                        DataRowGrid("IVAAjustadoUsadoCalculo") = Format(Val(MyReaderDBCentralizador("IVAAjustadoUsadoCalculo").ToString.Trim.Replace(",", ".")), "#0.00")
                        DataRowGrid("IVAOpeIntUsadoCalculo") = Format(Val(MyReaderDBCentralizador("IVAOpeIntUsadoCalculo").ToString.Trim.Replace(",", ".")), "#0.00")
                        DataRowGrid("CSTUsadoCalculo") = MyReaderDBCentralizador("CSTUsadoCalculo").ToString.Trim
                        DataRowGrid("ICMSValorPautaOpeIntUsadoCalculo") = Format(Val(MyReaderDBCentralizador("ICMSValorPautaOpeIntUsadoCalculo").ToString.Trim.Replace(",", ".")), "#0.00")
                    End If

                    DataRowGrid("Sequencial") = MyReaderDBCentralizador("Sequencial").ToString.Trim

                    DataTableGrid.Rows.Add(DataRowGrid)

                End If

            Loop

            ' The reader is closed before the same command and reader variable are reused for the
            ' product-base lookup.
            MyReaderDBCentralizador.Close()

            Faturas = ""

            ' Faturas are parsed from the XML only when ConteudoXML has content. The value stored
            ' with the note wins: the XML string fills txtFaturas only when the stored one is
            ' blank.
            If Not (ConteudoXML.Trim.Length = 0) Then
                Faturas = Funcoes.FaturaExtrairDoXMLMontarString(ConteudoXML)
            End If

            If txtFaturas.Text.Trim.Length = 0 Then
                txtFaturas.Text = Faturas.Trim
            End If

            ' The faturas grid is rebuilt from the text now in txtFaturas, whichever of the two
            ' sources filled it.
            Funcoes.FaturaFormataDataGridFaturas(DataGridFaturas, txtFaturas.Text)

            ' The faturas grid and its clear button are unlocked only when the XML yielded no
            ' faturas. The next check locks both again whenever ObrigatorioValidarDuplicata is
            ' False, so editing needs both conditions.
            If Faturas.Trim.Length = 0 Then
                btnLimparGridFaturas.Enabled = True
                DataGridFaturas.Enabled = True
            Else
                btnLimparGridFaturas.Enabled = False
                DataGridFaturas.Enabled = False
            End If

            If ObrigatorioValidarDuplicata = False Then
                btnLimparGridFaturas.Enabled = False
                DataGridFaturas.Enabled = False
            End If

            ' The base lookup runs under integration with a configured own base, or whenever
            ' Dormenia is on. Parameters are cleared first because the item query's two values are
            ' still attached to this command. A missing caixa record for the emitter leaves
            ' CaixaEntradaBaseRelacionaProduto empty.
            If (MySettingsINTE = "S" And Not (MinhaCaixaEntradaBaseRelacionaProduto.Trim.Length = 0)) Or Dormenia = True Then
                CmdDBCentralizador.Parameters.Clear()
                Comando = "select CaixaEntradaBaseRelacionaProduto from TORROREXCaixaEntrada e with (nolock) "
                Comando = Comando & " where identificacao = ?"
                ' The emitter is taken from txtCNPJCPFEmitente, which the item loop filled from
                ' the note, so this lookup must stay after that loop.
                CmdDBCentralizador.Parameters.AddWithValue("?", txtCNPJCPFEmitente.Text)
                CmdDBCentralizador.CommandText = Comando
                MyReaderDBCentralizador = CmdDBCentralizador.ExecuteReader
                If MyReaderDBCentralizador.Read Then
                    CaixaEntradaBaseRelacionaProduto = MyReaderDBCentralizador("CaixaEntradaBaseRelacionaProduto").ToString.Trim
                End If
                MyReaderDBCentralizador.Close()
                ' When the centralizer, the emitter and this caixa all pass
                ' VerificaCaixaEntradaDormenia, a fixed shared base is used. It is also written to
                ' the form-level MinhaCaixaEntradaBaseRelacionaProduto, so it remains for later
                ' loads and for the else-branch lookup below.
                If Funcoes.VerificaCaixaEntradaDormenia(ConnectionStringDB2, MySettingsIDCentralizador) = True Then
                    If Funcoes.VerificaCaixaEntradaDormenia(ConnectionStringDB2, txtCNPJCPFEmitente.Text) = True Then
                        If Funcoes.VerificaCaixaEntradaDormenia(ConnectionStringDB2, Identificacao) = True Then
                            CaixaEntradaBaseRelacionaProduto = "07705530000184"
                            MinhaCaixaEntradaBaseRelacionaProduto = CaixaEntradaBaseRelacionaProduto
                        End If
                    End If
                End If
                If Not (CaixaEntradaBaseRelacionaProduto.Trim.Length = 0) Then
                    ' If the emitter's product base is this caixa's own base, each supplier code
                    ' becomes the internal code directly. It is left-padded to 6 with zeros when
                    ' both ends pass the Dormenia check, so "123" becomes "000123"; a code already
                    ' 6 or more long is unchanged. The relationship time is stamped as now.
                    If MinhaCaixaEntradaBaseRelacionaProduto.Trim = CaixaEntradaBaseRelacionaProduto.Trim Then
                        MsgCompartilhaCadastro = True
                        For J = 0 To DataTableGrid.Rows.Count - 1
                            If Funcoes.VerificaCaixaEntradaDormenia(ConnectionStringDB2, txtCNPJCPFEmitente.Text) = True And Funcoes.VerificaCaixaEntradaDormenia(ConnectionStringDB2, Identificacao) = True Then
                                DataTableGrid.Rows(J).Item("CodigoProdutoEfetivado") = DataTableGrid.Rows(J).Item("CodigoProduto").ToString.PadLeft(6, "0"c)
                            Else
                                DataTableGrid.Rows(J).Item("CodigoProdutoEfetivado") = DataTableGrid.Rows(J).Item("CodigoProduto")
                            End If
                            DataTableGrid.Rows(J).Item("VeioSalvo") = "N"
                            DataTableGrid.Rows(J).Item("DataHoraRelacionamento") = Format(Now, "dd/MM/yyyy HH:mm:ss")
                        Next
                    End If
                End If
            End If

            ' MsgPRD collects relationships whose product is deactivated. Only the non-Dormenia
            ' lookup fills it, and it is shown once after all rows are processed.
            MsgPRD = ""

            SeekProdutos = ""
            MsgFaturas = ""
            ' One pass gathers the item codes and CFOPs into two lists whose entries become
            ' IN-list parameters. Repeated codes or CFOPs are kept, and each adds its own
            ' parameter. The quoted, comma-joined strings in SeekProdutos and MsgFaturas act as
            ' emptiness tests below.
            For J = 0 To DataTableGrid.Rows.Count - 1
                SeekProdutos = SeekProdutos & Funcoes.aspas(DataTableGrid.Rows(J).Item("CodigoProduto").ToString) & ","
                MsgFaturas = MsgFaturas & Funcoes.aspas(DataTableGrid.Rows(J).Item("CFOPItem").ToString) & ","
                ListaProdutos.Add(DataTableGrid.Rows(J).Item("CodigoProduto").ToString)
                ListaCFOP.Add(DataTableGrid.Rows(J).Item("CFOPItem").ToString)
            Next

            ' Each row appends at least a comma, so a non-zero length means the table has at least
            ' one row. That also keeps ListaProdutos non-empty for the IN lists below. The
            ' trailing comma is then stripped.
            If SeekProdutos.Length > 0 Then
                VerificacaoItem = False
                SeekProdutos = SeekProdutos.Substring(0, SeekProdutos.Length - 1)
                AjusteRBT12 = False
                ' Each row takes one of three lookups. The first is Dormenia with a Dormenia
                ' emitter, against Produtos directly. The second is Dormenia otherwise, through
                ' ProdutoEmitente and then Produtos. The third is everyone else, through
                ' ProdutoEmitente. AjusteRBT12 is recomputed per row, and the value from the last
                ' row is the one the CFOP step reads after the loop.
                For K = 0 To DataTableGrid.Rows.Count - 1

                    AjusteRBT12 = Funcoes.VerificaCaixaEntradaDormenia(ConnectionStringDB2, txtCNPJCPFEmitente.Text)

                    If Dormenia = True And AjusteRBT12 = True Then
                        ' This branch looks the product up directly in Produtos and ignores
                        ' deactivated products. It matches either the row's current effective code
                        ' or the supplier code prefixed with six zeros and passed through
                        ' Funcoes.MyRight with length 6. The two parameters are added in the same
                        ' order as their markers.
                        CmdDBSPED.Parameters.Clear()
                        Comando = "select Produto,"
                        Comando = Comando & " TipoItem,"
                        Comando = Comando & " ProdutoEssencial = isnull(ProdutoEssencial,'N'),"
                        Comando = Comando & " Desativado = isnull(Desativado,'N')"
                        Comando = Comando & " from Produtos "
                        Comando = Comando & " Where (Produto = ?"
                        CmdDBSPED.Parameters.AddWithValue("?", DataTableGrid.Rows(K).Item("CodigoProdutoEfetivado").ToString.Trim)
                        Comando = Comando & " OR Produto = ?)"
                        CmdDBSPED.Parameters.AddWithValue("?", Funcoes.MyRight("000000" & DataTableGrid.Rows(K).Item("CodigoProduto").ToString.Trim, 6))
                        Comando = Comando & " and IsNull(Desativado,'N') = 'N' "

                        CmdDBSPED.CommandText = Comando
                        MyReaderDBCentralizador = CmdDBSPED.ExecuteReader

                        ' The use code is chosen by CFOP first and by product type second. A 5949
                        ' item therefore becomes "7" even when its TipoItem is "00", and a
                        ' TipoItem "07" gives "3" for essential products and "7" otherwise. An
                        ' unmatched combination keeps the current use code.
                        Do While MyReaderDBCentralizador.Read

                            VerificacaoItem = True

                            If DataTableGrid.Rows(K).Item("CFOPItem").ToString.Trim = "5923" Or _
                           DataTableGrid.Rows(K).Item("CFOPItem").ToString.Trim = "6923" Or _
                           DataTableGrid.Rows(K).Item("CFOPItem").ToString.Trim = "5916" Then
                                DataTableGrid.Rows(K).Item("UsoNFEntrada") = "5"
                            ElseIf DataTableGrid.Rows(K).Item("CFOPItem").ToString.Trim = "5120" Or _
                            DataTableGrid.Rows(K).Item("CFOPItem").ToString.Trim = "6120" Then
                                DataTableGrid.Rows(K).Item("UsoNFEntrada") = "1"
                            ElseIf DataTableGrid.Rows(K).Item("CFOPItem").ToString.Trim = "5949" Or _
                            DataTableGrid.Rows(K).Item("CFOPItem").ToString.Trim = "6949" Then
                                DataTableGrid.Rows(K).Item("UsoNFEntrada") = "7"
                            ElseIf DataTableGrid.Rows(K).Item("CFOPItem").ToString.Trim = "5916" Or _
                            DataTableGrid.Rows(K).Item("CFOPItem").ToString.Trim = "6916" Then
                                DataTableGrid.Rows(K).Item("UsoNFEntrada") = "5"
                            ElseIf DataTableGrid.Rows(K).Item("CFOPItem").ToString.Trim = "5119" Then
                                DataTableGrid.Rows(K).Item("UsoNFEntrada") = "1"
                            ElseIf DataTableGrid.Rows(K).Item("CFOPItem").ToString.Trim = "5554" Then
                                DataTableGrid.Rows(K).Item("UsoNFEntrada") = "5"
                            ElseIf DataTableGrid.Rows(K).Item("CFOPItem").ToString.Trim = "5907" Then
                                DataTableGrid.Rows(K).Item("UsoNFEntrada") = "5"
                            ElseIf DataTableGrid.Rows(K).Item("CFOPItem").ToString.Trim = "5908" Then
                                DataTableGrid.Rows(K).Item("UsoNFEntrada") = "5"
                            ElseIf DataTableGrid.Rows(K).Item("CFOPItem").ToString.Trim = "5911" Or _
                            DataTableGrid.Rows(K).Item("CFOPItem").ToString.Trim = "6911" Then
                                DataTableGrid.Rows(K).Item("UsoNFEntrada") = "5"
                            ElseIf DataTableGrid.Rows(K).Item("CFOPItem").ToString.Trim = "5912" Or _
                            DataTableGrid.Rows(K).Item("CFOPItem").ToString.Trim = "6912" Then
                                DataTableGrid.Rows(K).Item("UsoNFEntrada") = "5"
                            ElseIf DataTableGrid.Rows(K).Item("CFOPItem").ToString.Trim = "5915" Or _
                            DataTableGrid.Rows(K).Item("CFOPItem").ToString.Trim = "6915" Then
                                DataTableGrid.Rows(K).Item("UsoNFEntrada") = "5"
                            ElseIf DataTableGrid.Rows(K).Item("CFOPItem").ToString.Trim = "5920" Or _
                            DataTableGrid.Rows(K).Item("CFOPItem").ToString.Trim = "6920" Then
                                DataTableGrid.Rows(K).Item("UsoNFEntrada") = "7"
                            ElseIf DataTableGrid.Rows(K).Item("CFOPItem").ToString.Trim = "5922" Or _
                            DataTableGrid.Rows(K).Item("CFOPItem").ToString.Trim = "6922" Then
                                DataTableGrid.Rows(K).Item("UsoNFEntrada") = "5"
                            ElseIf MyReaderDBCentralizador("TipoItem").ToString.Trim = "00" Then
                                DataTableGrid.Rows(K).Item("UsoNFEntrada") = "1"
                            ElseIf MyReaderDBCentralizador("TipoItem").ToString.Trim = "01" Then
                                DataTableGrid.Rows(K).Item("UsoNFEntrada") = "2"
                            ElseIf MyReaderDBCentralizador("TipoItem").ToString.Trim = "02" Then
                                DataTableGrid.Rows(K).Item("UsoNFEntrada") = "2"
                            ElseIf MyReaderDBCentralizador("TipoItem").ToString.Trim = "07" And MyReaderDBCentralizador("ProdutoEssencial").ToString.Trim = "S" Then
                                DataTableGrid.Rows(K).Item("UsoNFEntrada") = "3"
                            ElseIf MyReaderDBCentralizador("TipoItem").ToString.Trim = "07" And Not (MyReaderDBCentralizador("ProdutoEssencial").ToString.Trim = "S") Then
                                DataTableGrid.Rows(K).Item("UsoNFEntrada") = "7"
                            ElseIf MyReaderDBCentralizador("TipoItem").ToString.Trim = "08" Then
                                DataTableGrid.Rows(K).Item("UsoNFEntrada") = "4"
                            ElseIf MyReaderDBCentralizador("TipoItem").ToString.Trim = "09" Then
                                DataTableGrid.Rows(K).Item("UsoNFEntrada") = "5"
                            ElseIf MyReaderDBCentralizador("TipoItem").ToString.Trim = "99" Then
                                DataTableGrid.Rows(K).Item("UsoNFEntrada") = "5"
                            End If

                            ' Each returned product overwrites the use code and
                            ' CodigoProdutoEfetivado. When both candidate codes match, the row
                            ' ends with whichever product the database returned last, since the
                            ' query has no ORDER BY.
                            DataTableGrid.Rows(K).Item("CodigoProdutoEfetivado") = MyReaderDBCentralizador("Produto").ToString.Trim

                        Loop

                        MyReaderDBCentralizador.Close()

                    ElseIf Dormenia = True Then

                        ' This branch first reads the emitter's relationship for the item code.
                        ' The markers run emitter, then one per ListaProdutos entry, then the item
                        ' code. The parameters follow that order because ParametrosLista is called
                        ' while the SQL string is being built.
                        CmdDBSPED.Parameters.Clear()
                        Comando = "SELECT pe.ProdutoEmitente, "
                        Comando = Comando & " pe.Produto,"
                        Comando = Comando & " pe.DataHoraRelacionamento,"
                        Comando = Comando & " pe.UsoNFEntrada,"
                        Comando = Comando & " pe.FatorConvEstoque,"
                        Comando = Comando & " Desativado = pe.Desativado "
                        Comando = Comando & " FROM ProdutoEmitente pe (nolock)"
                        Comando = Comando & " WHERE cnpjcpf = ?"
                        CmdDBSPED.Parameters.AddWithValue("?", txtCNPJCPFEmitente.Text)
                        Comando = Comando & " AND pe.ProdutoEmitente in (" & ParametrosLista(CmdDBSPED, ListaProdutos) & ")"
                        Comando = Comando & " AND IsNull(pe.Desativado,'N') = 'N' "
                        Comando = Comando & " AND pe.ProdutoEmitente = ?"
                        CmdDBSPED.Parameters.AddWithValue("?", DataTableGrid.Rows(K).Item("CodigoProduto").ToString.Trim)

                        CmdDBSPED.CommandText = Comando
                        MyReaderDBCentralizador = CmdDBSPED.ExecuteReader
                        ' A relationship changes the row only when its ProdutoEmitente equals the
                        ' item code, ignoring case, and it carries a use code. In that case the
                        ' effective code, use code, factor and relationship time all come from it;
                        ' otherwise the row keeps what the item query gave.
                        Do While MyReaderDBCentralizador.Read
                            VerificacaoItem = True
                            If DataTableGrid.Rows(K).Item("CodigoProduto").ToString.Trim.ToUpper = MyReaderDBCentralizador("ProdutoEmitente").ToString.Trim.ToUpper Then
                                If MyReaderDBCentralizador("UsoNFEntrada").ToString.Trim.Length > 0 Then
                                    VerificacaoItem = True
                                    DataTableGrid.Rows(K).Item("CodigoProdutoEfetivado") = MyReaderDBCentralizador("Produto").ToString.Trim
                                    DataTableGrid.Rows(K).Item("UsoNFEntrada") = MyReaderDBCentralizador("UsoNFEntrada").ToString.Trim
                                    DataTableGrid.Rows(K).Item("FatorConvEstoque") = Format(Val(MyReaderDBCentralizador("FatorConvEstoque").ToString.Trim.Replace(",", ".")), "#0.000000")
                                    DataTableGrid.Rows(K).Item("DataHoraRelacionamento") = MyReaderDBCentralizador("DataHoraRelacionamento").ToString.Trim

                                End If
                            End If
                        Loop
                        MyReaderDBCentralizador.Close()

                        ' The product is then read by the effective code just set, or by the one
                        ' already on the row when no relationship applied. There is no filter on
                        ' Desativado, and the result lets CFOP and product type refine the use
                        ' code.
                        CmdDBSPED.Parameters.Clear()
                        Comando = "SELECT p.Produto,"
                        Comando = Comando & " p.TipoItem,"
                        Comando = Comando & " p.ProdutoEssencial"
                        Comando = Comando & " FROM Produtos p (nolock)"
                        Comando = Comando & " Where Produto = ?"
                        CmdDBSPED.Parameters.AddWithValue("?", DataTableGrid.Rows(K).Item("CodigoProdutoEfetivado").ToString.Trim)

                        CmdDBSPED.CommandText = Comando
                        MyReaderDBCentralizador = CmdDBSPED.ExecuteReader

                        ' Compared with the first branch, this ladder also maps CFOP 5353/6353 to
                        ' "7" and maps only product types "02", "07" and "08". Types "00", "01",
                        ' "09" and "99" therefore keep the use code the relationship gave.
                        Do While MyReaderDBCentralizador.Read

                            If DataTableGrid.Rows(K).Item("CFOPItem").ToString.Trim = "5923" Or DataTableGrid.Rows(K).Item("CFOPItem").ToString.Trim = "6923" Then
                                DataTableGrid.Rows(K).Item("UsoNFEntrada") = "5"
                            ElseIf DataTableGrid.Rows(K).Item("CFOPItem").ToString.Trim = "5120" Or _
                            DataTableGrid.Rows(K).Item("CFOPItem").ToString.Trim = "6120" Then
                                DataTableGrid.Rows(K).Item("UsoNFEntrada") = "1"
                            ElseIf DataTableGrid.Rows(K).Item("CFOPItem").ToString.Trim = "5949" Or _
                            DataTableGrid.Rows(K).Item("CFOPItem").ToString.Trim = "6949" Then
                                DataTableGrid.Rows(K).Item("UsoNFEntrada") = "7"
                            ElseIf DataTableGrid.Rows(K).Item("CFOPItem").ToString.Trim = "5916" Or _
                            DataTableGrid.Rows(K).Item("CFOPItem").ToString.Trim = "6916" Then
                                DataTableGrid.Rows(K).Item("UsoNFEntrada") = "5"
                            ElseIf DataTableGrid.Rows(K).Item("CFOPItem").ToString.Trim = "5119" Then
                                DataTableGrid.Rows(K).Item("UsoNFEntrada") = "1"
                            ElseIf DataTableGrid.Rows(K).Item("CFOPItem").ToString.Trim = "5554" Then
                                DataTableGrid.Rows(K).Item("UsoNFEntrada") = "5"
                            ElseIf DataTableGrid.Rows(K).Item("CFOPItem").ToString.Trim = "5907" Then
                                DataTableGrid.Rows(K).Item("UsoNFEntrada") = "5"
                            ElseIf DataTableGrid.Rows(K).Item("CFOPItem").ToString.Trim = "5908" Then
                                DataTableGrid.Rows(K).Item("UsoNFEntrada") = "5"
                            ElseIf DataTableGrid.Rows(K).Item("CFOPItem").ToString.Trim = "5911" Or _
                            DataTableGrid.Rows(K).Item("CFOPItem").ToString.Trim = "6911" Then
                                DataTableGrid.Rows(K).Item("UsoNFEntrada") = "5"
                            ElseIf DataTableGrid.Rows(K).Item("CFOPItem").ToString.Trim = "5912" Or _
                            DataTableGrid.Rows(K).Item("CFOPItem").ToString.Trim = "6912" Then
                                DataTableGrid.Rows(K).Item("UsoNFEntrada") = "5"
                            ElseIf DataTableGrid.Rows(K).Item("CFOPItem").ToString.Trim = "5915" Or _
                            DataTableGrid.Rows(K).Item("CFOPItem").ToString.Trim = "6915" Then
                                DataTableGrid.Rows(K).Item("UsoNFEntrada") = "5"
                            ElseIf DataTableGrid.Rows(K).Item("CFOPItem").ToString.Trim = "5920" Or _
                            DataTableGrid.Rows(K).Item("CFOPItem").ToString.Trim = "6920" Then
                                DataTableGrid.Rows(K).Item("UsoNFEntrada") = "7"
                            ElseIf DataTableGrid.Rows(K).Item("CFOPItem").ToString.Trim = "5353" Or _
                            DataTableGrid.Rows(K).Item("CFOPItem").ToString.Trim = "6353" Then
                                DataTableGrid.Rows(K).Item("UsoNFEntrada") = "7"
                            ElseIf DataTableGrid.Rows(K).Item("CFOPItem").ToString.Trim = "5922" Or _
                            DataTableGrid.Rows(K).Item("CFOPItem").ToString.Trim = "6922" Then
                                DataTableGrid.Rows(K).Item("UsoNFEntrada") = "5"
                            ElseIf MyReaderDBCentralizador("TipoItem").ToString.Trim = "02" Then
                                DataTableGrid.Rows(K).Item("UsoNFEntrada") = "2"
                            ElseIf MyReaderDBCentralizador("TipoItem").ToString.Trim = "07" And MyReaderDBCentralizador("ProdutoEssencial").ToString.Trim = "S" Then
                                DataTableGrid.Rows(K).Item("UsoNFEntrada") = "3"
                            ElseIf MyReaderDBCentralizador("TipoItem").ToString.Trim = "08" Then
                                DataTableGrid.Rows(K).Item("UsoNFEntrada") = "4"
                            ElseIf MyReaderDBCentralizador("TipoItem").ToString.Trim = "07" And MyReaderDBCentralizador("ProdutoEssencial").ToString.Trim = "S" Then
                                DataTableGrid.Rows(K).Item("UsoNFEntrada") = "3"
                            ElseIf MyReaderDBCentralizador("TipoItem").ToString.Trim = "07" And Not (MyReaderDBCentralizador("ProdutoEssencial").ToString.Trim = "S") Then
                                DataTableGrid.Rows(K).Item("UsoNFEntrada") = "7"
                            Else
                                DataTableGrid.Rows(K).Item("UsoNFEntrada") = DataTableGrid.Rows(K).Item("UsoNFEntrada")
                            End If

                        Loop

                        MyReaderDBCentralizador.Close()

                    Else

                        ' The third branch serves loads without Dormenia. With UsarBaseFisicaSPED
                        ' or MySettingsTSPED, the relationship is joined to Produtos and limited
                        ' to a fixed cnpjcpfMandatorio value, and a row matches when either the
                        ' product or the supplier code equals the item code. Otherwise only the
                        ' relationship table is read, limited to one caixa.
                        CmdDBSPED.Parameters.Clear()
                        If UsarBaseFisicaSPED = True Or MySettingsTSPED = "S" Then
                            Comando = "select pe.ProdutoEmitente, pe.Produto, pe.DataHoraRelacionamento, pe.UsoNFEntrada, pe.FatorConvEstoque, p.TipoItem, p.ProdutoEssencial, "
                            Comando = Comando & " Desativado = isnull(p.Desativado,'N')"
                            Comando = Comando & " from ProdutoEmitente pe (nolock)"
                            Comando = Comando & " LEFT JOIN Produtos p (nolock) ON (p.Produto = pe.Produto and pe.cnpjcpfMandatorio = p.cnpjcpfMandatorio )"
                            Comando = Comando & " where cnpjcpf = ?"
                            ' As in the other lookups, the emitter comes from txtCNPJCPFEmitente
                            ' filled by the item loop. The IN-list parameters follow it, and the
                            ' item code follows them.
                            CmdDBSPED.Parameters.AddWithValue("?", txtCNPJCPFEmitente.Text)
                            Comando = Comando & " and pe.ProdutoEmitente in (" & ParametrosLista(CmdDBSPED, ListaProdutos) & ")"
                            Comando = Comando & " and pe.cnpjcpfMandatorio = '99999999999999'"
                            Comando = Comando & " and IsNull(pe.Desativado,'N') = 'N' "
                            Comando = Comando & " AND ( p.Produto = ?"
                            CmdDBSPED.Parameters.AddWithValue("?", DataTableGrid.Rows(K).Item("CodigoProduto").ToString.Trim)
                            Comando = Comando & " OR pe.ProdutoEmitente = ?)"
                            CmdDBSPED.Parameters.AddWithValue("?", DataTableGrid.Rows(K).Item("CodigoProduto").ToString.Trim)
                        Else
                            Comando = "select pe.ProdutoEmitente, pe.Produto, pe.DataHoraRelacionamento, pe.UsoNFEntrada, pe.FatorConvEstoque,"
                            Comando = Comando & " Desativado = pe.Desativado "
                            Comando = Comando & " from ProdutoEmitente pe (nolock)"
                            Comando = Comando & " where cnpjcpf = ?"
                            CmdDBSPED.Parameters.AddWithValue("?", txtCNPJCPFEmitente.Text)
                            Comando = Comando & " and pe.ProdutoEmitente in (" & ParametrosLista(CmdDBSPED, ListaProdutos) & ")"
                            Comando = Comando & " and IsNull(pe.Desativado,'N') = 'N' "
                            ' Relationships are looked up under this caixa when no own base is
                            ' configured, and under MinhaCaixaEntradaBaseRelacionaProduto
                            ' otherwise. Caixas sharing a base therefore reuse the relationships
                            ' saved under it.
                            If MinhaCaixaEntradaBaseRelacionaProduto.Trim.Length = 0 Then
                                Comando = Comando & " and pe.CaixaEntrada = ?"
                                CmdDBSPED.Parameters.AddWithValue("?", Identificacao)
                            Else
                                Comando = Comando & " and pe.CaixaEntrada = ?"
                                CmdDBSPED.Parameters.AddWithValue("?", MinhaCaixaEntradaBaseRelacionaProduto)
                            End If
                            Comando = Comando & " AND pe.ProdutoEmitente = ?"
                            CmdDBSPED.Parameters.AddWithValue("?", DataTableGrid.Rows(K).Item("CodigoProduto").ToString.Trim)
                        End If

                        CmdDBSPED.CommandText = Comando
                        MyReaderDBCentralizador = CmdDBSPED.ExecuteReader

                        Do While MyReaderDBCentralizador.Read

                            ' Desativado comes from different tables in the two variants. In the
                            ' joined query it comes from Produtos, with NULL read as 'N'. In the
                            ' other it comes from the relationship itself, whose WHERE clause
                            ' already drops anything not 'N' or NULL, so only the joined variant
                            ' can list a deactivated product in MsgPRD. Such a row is left
                            ' untouched.
                            If MyReaderDBCentralizador("Desativado").ToString.Trim = "S" Then
                                MsgPRD = MsgPRD & vbNewLine & " -> NF: " & MyReaderDBCentralizador("ProdutoEmitente").ToString.Trim & " / Cadastro: " & MyReaderDBCentralizador("Produto").ToString.Trim
                            Else
                                ' Factor and relationship time are copied whenever the supplier
                                ' code matches, even if the relationship has no use code. The
                                ' effective code and use code are copied only when it has one.
                                If DataTableGrid.Rows(K).Item("CodigoProduto").ToString.Trim.ToUpper = MyReaderDBCentralizador("ProdutoEmitente").ToString.Trim.ToUpper Then
                                    If MyReaderDBCentralizador("UsoNFEntrada").ToString.Trim.Length > 0 Then
                                        DataTableGrid.Rows(K).Item("CodigoProdutoEfetivado") = MyReaderDBCentralizador("Produto").ToString.Trim
                                        VerificacaoItem = True
                                        '*VALIDA TIPO ITEM 07 COM PRODUTO NAO ESSENCIAL COM O TEXTO "CFOP CORRESPONDENTE A USO/CONSUMO NO SPED CONTABIL (Bloco G / Cap G125/ Campo COD_GRUPO)"
                                        '*A SER INFORMADO NO USO/CONSUMO 3 PARA NAO MARCAR PRODUTOS NAO ESSENCIAL COMO USO/CONSUMO PARA O SPED FISCAL C170/C175 (Bloco C / Cap C170/C175 / Campo CFOPItem)
                                        If UsarBaseFisicaSPED = True Or MySettingsTSPED = "S" Then
                                            If MyReaderDBCentralizador("UsoNFEntrada").ToString.Trim.Length > 0 Then
                                                ' A TipoItem "07" forces use "3" unless the
                                                ' relationship says "7". So a relationship with use
                                                ' "1" on a type-07 product yields "3", while one
                                                ' with "7" stays "7". Other product types take the
                                                ' relationship's use code unchanged.
                                                If MyReaderDBCentralizador("TipoItem").ToString.Trim = "07" And Not (MyReaderDBCentralizador("UsoNFEntrada").ToString.Trim = "7") Then
                                                    DataTableGrid.Rows(K).Item("UsoNFEntrada") = "3"
                                                Else
                                                    DataTableGrid.Rows(K).Item("UsoNFEntrada") = MyReaderDBCentralizador("UsoNFEntrada").ToString.Trim
                                                End If
                                            End If
                                        Else
                                            DataTableGrid.Rows(K).Item("UsoNFEntrada") = MyReaderDBCentralizador("UsoNFEntrada").ToString.Trim
                                        End If
                                    End If
                                    DataTableGrid.Rows(K).Item("FatorConvEstoque") = Format(Val(MyReaderDBCentralizador("FatorConvEstoque").ToString.Trim.Replace(",", ".")), "#0.000000")
                                    DataTableGrid.Rows(K).Item("DataHoraRelacionamento") = MyReaderDBCentralizador("DataHoraRelacionamento").ToString.Trim
                                End If
                            End If
                        Loop

                        MyReaderDBCentralizador.Close()

                    End If
                Next

                ' The CFOP-to-use table runs after all product lookups, so a matching non-empty
                ' UsoItem overrides the use from the relationship on every row with that CFOP. It
                ' is applied only when Dormenia is off and AjusteRBT12 is False, and it sets the
                ' form-level VeioCFOP.
                If MsgFaturas.Length > 0 Then

                    MsgFaturas = MsgFaturas.Substring(0, MsgFaturas.Length - 1)

                    ' The CFOP table is queried once for all CFOPs in the grid, with positional
                    ' parameters built from ListaCFOP. MsgFaturas served only as the non-empty
                    ' test before this query.
                    CmdDBSPED.Parameters.Clear()
                    Comando = "select CFOP, UsoItem "
                    Comando = Comando & " from RFDCFOPUsoItem (nolock)"
                    Comando = Comando & " where CFOP in (" & ParametrosLista(CmdDBSPED, ListaCFOP) & ")"

                    CmdDBSPED.CommandText = Comando
                    MyReaderDBCentralizador = CmdDBSPED.ExecuteReader

                    ' Each table row is applied to every grid row with the same CFOP. If
                    ' RFDCFOPUsoItem holds two rows for one CFOP, the one read last wins. The
                    ' Dormenia and AjusteRBT12 test does not depend on the table row, so when it
                    ' fails the loop just drains the reader.
                    Do While MyReaderDBCentralizador.Read
                        If Dormenia = False And AjusteRBT12 = False Then
                            For L = 0 To DataTableGrid.Rows.Count - 1
                                If DataTableGrid.Rows(L).Item("CFOPItem").ToString.Trim = MyReaderDBCentralizador("CFOP") And Not (MyReaderDBCentralizador("UsoItem").ToString.Trim = "") Then
                                    DataTableGrid.Rows(L).Item("UsoNFEntrada") = MyReaderDBCentralizador("UsoItem").ToString.Trim
                                    VeioCFOP = True
                                End If
                            Next
                        End If
                    Loop

                    MyReaderDBCentralizador.Close()

                End If

                ' The deactivated-product warning is shown once for all rows and does not stop the
                ' load. Each entry pairs a supplier code with the product code it was related to.
                If Not (MsgPRD.Trim.Length = 0) Then
                    MsgBox("Os produtos abaixo vieram do relacionamento porém se encontram desativados no cadastro:" & vbNewLine & MsgPRD, MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton1, "MENSAGEM")
                End If

                ' Rows still without an effective code get a configured default by use code,
                ' unless FlagCod9999 is set. Use "3" gets CodigoProdutoEfetivadoUsoConsumo, "4"
                ' gets CodigoProdutoEfetivadoAtivo and "6" gets CodigoProdutoEfetivadoFormulacao.
                ' Any other use code leaves the field blank for the user.
                For L = 0 To DataTableGrid.Rows.Count - 1
                    If DataTableGrid.Rows(L).Item("CodigoProdutoEfetivado").ToString.Trim.Length = 0 Then
                        If DataTableGrid.Rows(L).Item("UsoNFEntrada").ToString.Trim = "3" And Not (FlagCod9999) Then
                            DataTableGrid.Rows(L).Item("CodigoProdutoEfetivado") = CodigoProdutoEfetivadoUsoConsumo
                        ElseIf DataTableGrid.Rows(L).Item("UsoNFEntrada").ToString.Trim = "4" And Not (FlagCod9999) Then
                            DataTableGrid.Rows(L).Item("CodigoProdutoEfetivado") = CodigoProdutoEfetivadoAtivo
                        ElseIf DataTableGrid.Rows(L).Item("UsoNFEntrada").ToString.Trim = "6" And Not (FlagCod9999) Then
                            DataTableGrid.Rows(L).Item("CodigoProdutoEfetivado") = CodigoProdutoEfetivadoFormulacao
                        End If
                    End If
                Next

            End If

            ' With integration on and AssumirZerosPLU "S", every non-blank effective code is
            ' prefixed with thirteen zeros and passed through Funcoes.MyRight with length 13. That
            ' includes the defaults just assigned; blank codes stay blank.
            If MySettingsINTE = "S" And AssumirZerosPLU = "S" Then
                For P = 0 To DataTableGrid.Rows.Count - 1
                    If Not (DataTableGrid.Rows(P).Item("CodigoProdutoEfetivado").ToString.Trim.Length = 0) Then
                        DataTableGrid.Rows(P).Item("CodigoProdutoEfetivado") = Funcoes.MyRight("0000000000000" & DataTableGrid.Rows(P).Item("CodigoProdutoEfetivado").ToString.Trim, 13)
                    End If
                Next
            End If

            ' The table is bound only after all adjustments, so the grid shows the final values.
            ' Each DataTable column has a grid column with the same DataPropertyName, so the
            ' columns built at the start receive the data.
            DataSetGrid.Tables.Add(DataTableGrid)

            DataGridItens.DataSource = DataSetGrid
            DataGridItens.DataMember = "TabItens"

            ' Width, alignment and editability are set column by column. UsoNFEntrada,
            ' FatorConvEstoque and AuxCli1 are editable, and CodigoProdutoEfetivado is editable
            ' only when MySettingsDigitarProdutoRelacionado is "S". EANTRIB and the PRD columns
            ' keep the default settings.
            DataGridItens.Columns.Item("CodigoProduto").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridItens.Columns.Item("CodigoProduto").Width = 100
            DataGridItens.Columns.Item("CodigoProduto").DefaultCellStyle.Format = ""
            DataGridItens.Columns.Item("CodigoProduto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            DataGridItens.Columns.Item("CodigoProduto").ReadOnly = True

            DataGridItens.Columns.Item("CodigoProdutoEfetivado").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridItens.Columns.Item("CodigoProdutoEfetivado").Width = 100
            DataGridItens.Columns.Item("CodigoProdutoEfetivado").DefaultCellStyle.Format = ""
            DataGridItens.Columns.Item("CodigoProdutoEfetivado").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            If MySettingsDigitarProdutoRelacionado = "S" Then
                DataGridItens.Columns.Item("CodigoProdutoEfetivado").ReadOnly = False
            Else
                DataGridItens.Columns.Item("CodigoProdutoEfetivado").ReadOnly = True
            End If

            DataGridItens.Columns.Item("VeioSalvo").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridItens.Columns.Item("VeioSalvo").Width = 35
            DataGridItens.Columns.Item("VeioSalvo").DefaultCellStyle.Format = ""
            DataGridItens.Columns.Item("VeioSalvo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridItens.Columns.Item("VeioSalvo").ReadOnly = True

            DataGridItens.Columns.Item("UsoNFEntrada").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridItens.Columns.Item("UsoNFEntrada").Width = 80
            DataGridItens.Columns.Item("UsoNFEntrada").DefaultCellStyle.Format = ""
            DataGridItens.Columns.Item("UsoNFEntrada").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridItens.Columns.Item("UsoNFEntrada").ReadOnly = False

            DataGridItens.Columns.Item("FatorConvEstoque").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridItens.Columns.Item("FatorConvEstoque").Width = 80
            DataGridItens.Columns.Item("FatorConvEstoque").DefaultCellStyle.Format = ""
            DataGridItens.Columns.Item("FatorConvEstoque").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridItens.Columns.Item("FatorConvEstoque").ReadOnly = False

            DataGridItens.Columns.Item("Qtde").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridItens.Columns.Item("Qtde").Width = 35
            DataGridItens.Columns.Item("Qtde").DefaultCellStyle.Format = ""
            DataGridItens.Columns.Item("Qtde").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridItens.Columns.Item("Qtde").ReadOnly = True

            DataGridItens.Columns.Item("Descricao").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridItens.Columns.Item("Descricao").Width = 250
            DataGridItens.Columns.Item("Descricao").DefaultCellStyle.Format = ""
            DataGridItens.Columns.Item("Descricao").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            DataGridItens.Columns.Item("Descricao").ReadOnly = True

            DataGridItens.Columns.Item("infAdProd").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridItens.Columns.Item("infAdProd").Width = 350
            DataGridItens.Columns.Item("infAdProd").DefaultCellStyle.Format = ""
            DataGridItens.Columns.Item("infAdProd").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            DataGridItens.Columns.Item("infAdProd").ReadOnly = True

            DataGridItens.Columns.Item("AuxCli1").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridItens.Columns.Item("AuxCli1").Width = 67
            DataGridItens.Columns.Item("AuxCli1").DefaultCellStyle.Format = ""
            DataGridItens.Columns.Item("AuxCli1").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            DataGridItens.Columns.Item("AuxCli1").ReadOnly = False

            DataGridItens.Columns.Item("Unidade").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridItens.Columns.Item("Unidade").Width = 67
            DataGridItens.Columns.Item("Unidade").DefaultCellStyle.Format = ""
            DataGridItens.Columns.Item("Unidade").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            DataGridItens.Columns.Item("Unidade").ReadOnly = True

            DataGridItens.Columns.Item("EAN").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridItens.Columns.Item("EAN").Width = 100
            DataGridItens.Columns.Item("EAN").DefaultCellStyle.Format = ""
            DataGridItens.Columns.Item("EAN").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            DataGridItens.Columns.Item("EAN").ReadOnly = True

            DataGridItens.Columns.Item("NCM").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridItens.Columns.Item("NCM").Width = 85
            DataGridItens.Columns.Item("NCM").DefaultCellStyle.Format = ""
            DataGridItens.Columns.Item("NCM").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            DataGridItens.Columns.Item("NCM").ReadOnly = True

            DataGridItens.Columns.Item("CFOPItem").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridItens.Columns.Item("CFOPItem").Width = 40
            DataGridItens.Columns.Item("CFOPItem").DefaultCellStyle.Format = ""
            DataGridItens.Columns.Item("CFOPItem").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridItens.Columns.Item("CFOPItem").ReadOnly = True

            DataGridItens.Columns.Item("Tributacao").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridItens.Columns.Item("Tributacao").Width = 45
            DataGridItens.Columns.Item("Tributacao").DefaultCellStyle.Format = ""
            DataGridItens.Columns.Item("Tributacao").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridItens.Columns.Item("Tributacao").ReadOnly = True

            DataGridItens.Columns.Item("TributacaoPIS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridItens.Columns.Item("TributacaoPIS").Width = 40
            DataGridItens.Columns.Item("TributacaoPIS").DefaultCellStyle.Format = ""
            DataGridItens.Columns.Item("TributacaoPIS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridItens.Columns.Item("TributacaoPIS").ReadOnly = True

            DataGridItens.Columns.Item("TributacaoCOFINS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridItens.Columns.Item("TributacaoCOFINS").Width = 55
            DataGridItens.Columns.Item("TributacaoCOFINS").DefaultCellStyle.Format = ""
            DataGridItens.Columns.Item("TributacaoCOFINS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridItens.Columns.Item("TributacaoCOFINS").ReadOnly = True

            DataGridItens.Columns.Item("TributacaoIPI").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridItens.Columns.Item("TributacaoIPI").Width = 40
            DataGridItens.Columns.Item("TributacaoIPI").DefaultCellStyle.Format = ""
            DataGridItens.Columns.Item("TributacaoIPI").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridItens.Columns.Item("TributacaoIPI").ReadOnly = True

            ' These three columns stay in the bound data but are hidden from the user;
            ' DataHoraImpSPED was already hidden when it was created.
            DataGridItens.Columns.Item("DataHoraRelacionamento").Visible = False
            DataGridItens.Columns.Item("FinalidadeNFE").Visible = False
            DataGridItens.Columns.Item("Sequencial").Visible = False

            DataGridItens.DefaultCellStyle.WrapMode = DataGridViewTriState.False
            ' Users cannot add or delete rows, so the rows shown are the note items read above.
            DataGridItens.AllowUserToAddRows = False
            DataGridItens.AllowUserToDeleteRows = False
            DataGridItens.AllowUserToResizeColumns = True
            DataGridItens.AllowUserToResizeRows = False

            Dim DataGridViewCellStyle As DataGridViewCellStyle = New DataGridViewCellStyle()
            ' The alternating-row colour is a light blue given as RGB 216, 228, 248.
            DataGridViewCellStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
            DataGridItens.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle

            DataGridItens.Font = New Font(DataGridItens.Font, FontStyle.Regular)

            ' Multiple selection is enabled only under integration, and only when the grid itself
            ' has focus at load time. ActiveControl is checked for Nothing first because reading
            ' Name on Nothing would throw.
            If MySettingsINTE = "S" And Not (Me.ActiveControl Is Nothing) Then
                If Me.ActiveControl.Name = "DataGridItens" Then
                    DataGridItens.MultiSelect = True
                Else
                    DataGridItens.MultiSelect = False
                End If
            Else
                DataGridItens.MultiSelect = False
            End If

            DataGridItens.ReadOnly = False
            DataGridItens.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
            DataGridItens.RowHeadersVisible = False
            ' With the application lock on, the use code is locked on every row and reopened only
            ' for rows whose CFOP appears in MySettingsCfopBloqueio after dots are removed. A
            ' setting of "5.102;5.405" becomes "5102;5405", so a 5102 row stays editable. InStr is
            ' a substring search, so any separator works, and this loop has to run after binding
            ' because the grid rows exist only then.
            If MySettingsBloqueioAplicacao = "S" Then
                For K = 0 To DataGridItens.Rows.Count - 1
                    DataGridItens.Rows(K).Cells("UsoNFEntrada").ReadOnly = True
                    If InStr(MySettingsCfopBloqueio.Trim.Replace(".", ""), DataGridItens.Rows(K).Cells("CFOPItem").Value.ToString.Trim) > 0 Then
                        DataGridItens.Rows(K).Cells("UsoNFEntrada").ReadOnly = False
                    End If
                Next
            End If

            ' This line is reached only when no early exit fired. The label below still turns the
            ' result back to False if MsgItens holds a warning.
            CarregarGridItens = True

FimCarregarGridItens:
            ' The label is also the target of the two early exits, which close their reader before
            ' jumping. A SPED warning set before such an exit is still shown here.
            If Not (MsgItens.Trim.Length = 0) Then
                CarregarGridItens = False
                MsgBox(MsgItens, MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton1, "MENSAGEM")
            End If

        Catch exOle As OleDbException
            ' Database errors and any other exception are reported in a message box and swallowed.
            ' The method then returns the last assigned result, which is False for a failure
            ' during loading.
            MsgBox("Mensagem do Banco de Dados: " & exOle.Message, MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton1, "MENSAGEM")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton1, "MENSAGEM")
        Finally
            ' Both connections are closed here whatever path was taken, including the GoTo exits
            ' and caught exceptions.
            If ConnDBCentralizador.State = ConnectionState.Open Then
                ConnDBCentralizador.Close()
            End If
            If ConnDBSPED.State = ConnectionState.Open Then
                ConnDBSPED.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Builds the marker text for an IN list: it appends one "?" parameter to Cmd per value and
    ''' returns the markers joined by commas. A list of "A", "B", "C" adds three parameters and
    ''' returns "?,?,?". Because OleDb binds by position, it must be called exactly where the IN
    ''' list sits in the SQL, after the parameters of earlier markers and before later ones. An
    ''' empty list adds nothing and returns an empty string.
    ''' </summary>
    Private Shared Function ParametrosLista(ByVal Cmd As OleDbCommand, ByVal Valores As List(Of String)) As String
        Dim Marcadores As New List(Of String)
        For Each Valor As String In Valores
            ' Each value is bound as a parameter rather than spliced into the SQL text, so quotes
            ' inside product codes or CFOPs need no escaping.
            Cmd.Parameters.AddWithValue("?", Valor)
            Marcadores.Add("?")
        Next
        Return String.Join(",", Marcadores)
    End Function

End Class
