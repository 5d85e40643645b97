Imports System.Data.Odbc
Imports System.Data.OleDb

Imports TORROREXFuncoes

Partial Public Class frmTORROREXDivergenciasICMSRelatorios
    Inherits System.Windows.Forms.Form

    Dim CompetenciaInicial As Date



    ''' <summary>
    ''' Runs every check and setup step for the screen. Each refusal shows a message, closes the
    ''' form and exits at once, so nothing after it runs.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        DB.ConnectionString = ConnectionStringSPED
        cmd.Connection = DB



        Dim DadosSPED As New TORROREXFuncoes.DadosSPED(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

        Dim SefazOn As Boolean

        SefazOn = DadosSPED.VerificarSeIgnoraSefaz(CaixaEntrada)

        ' A box flagged to ignore Sefaz cannot use this screen, so loading stops before any
        ' control is filled.
        If SefazOn = True Then
            Beep()
            MsgBox("Caixa de Entrada está com o indicador 'Ignorar Sefaz' como 'SIM'." & vbCrLf & "Impossível operar esta funcionalidade!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Close()
            Exit Sub
        End If


        ' Credit setup needs adjustment code 18. Without it the form closes before the rest of the
        ' setup runs.
        If COD_AJ_APUR_18.Trim = "" And CredOutorgado = "S" Then
            MsgBox("Código de Ajuste não Configurada para a Caixa de Entrada." & vbCrLf & "Impossível operar esta funcionalidade!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Close()
            Exit Sub
        End If


        cmbTipoDocumento.Items.Clear()
        If CredOutorgado = "S" Then
            cmbTipoDocumento.Items.Add("Entrada")
            cmbTipoDocumento.Items.Add("Saída")
            ' Index 1 makes "Saída" the default choice.
            cmbTipoDocumento.SelectedIndex = 1
        Else
            ' When RegimeTributario is "S", only the two entry document types are offered. The
            ' matching menus are hidden further down.
            If RegimeTributario = "S" Then
                cmbTipoDocumento.Items.Add("55-NFe (Entrada)")
                cmbTipoDocumento.Items.Add("01-NF Entrada (mod. 01)")
                cmbTipoDocumento.SelectedIndex = 0
            Else
                cmbTipoDocumento.Items.Add("55-NFe (Entrada)")
                cmbTipoDocumento.Items.Add("01-NF Entrada (mod. 01)")
                cmbTipoDocumento.Items.Add("55-NFe (Saída) ")
                cmbTipoDocumento.Items.Add("65-NFC")
                cmbTipoDocumento.Items.Add("ECF")
                cmbTipoDocumento.Items.Add("SAT")
                cmbTipoDocumento.SelectedIndex = 0
            End If

        End If

        ' A preset tolerance replaces whatever is typed and locks the box.
        If VL_PADRAO_DIVERGENCIA.Trim <> "" Then
            txtDiferencasIgnorar.Text = VL_PADRAO_DIVERGENCIA
            txtDiferencasIgnorar.Enabled = False
        End If

        ' Printing and the SAT/NFC status menus start disabled here.
        btnImprimir.Enabled = False
        MnuSituacaoDoSATs.Enabled = False
        MnuStatusSATs.Enabled = False
        MnuSituacaoDoNFCs.Enabled = False
        MnuStatusNFCs.Enabled = False


        tsSAT.Visible = False
        btnNFC_EmissaoPropria.Visible = False
        btnNFC_EscrituracaoVsCadastro.Visible = False

        dtg2.Visible = False

        ' The GIA CFOP report is available only for boxes in SP.
        If CaixaEntradaUF <> "SP" Then
            btnGIAInconsistenciasCFOP.Enabled = False
        End If


        If CredOutorgado = "S" Then
            layoutCredOutorgado()
        End If


        ' With a historic server and a nonzero year, the picker is held to that one year. A year Y
        ' gives 01/01/Y to 31/12/Y. The literals are day/month/year, so they depend on a culture
        ' that parses dates in that order.
        If MySettingsEstaServidorHistorico = "S" And Val(MySettingsExercicioEscolhido) <> 0 Then
            dtpCompetencia.Value = CDate("01/01/" & MySettingsExercicioEscolhido)
            dtpCompetencia.MinDate = CDate("01/01/" & MySettingsExercicioEscolhido)
            dtpCompetencia.MaxDate = CDate("31/12/" & MySettingsExercicioEscolhido)
        Else
            CompetenciaInicial = CDate("01/" & Format(Now, "MM/yyyy"))
            Dim Mes As String = ""
            Dim Ano As String = ""

            Dim TSPEDCompetencia As New TORROREXFuncoes.TSPEDCompetencia(ConnectionStringCENTRALIZADOR)

            TSPEDCompetencia.CompetenciaAtual(CaixaEntrada, Mes, Ano)
            CompetenciaInicial = CDate("01/" & Ano & "/" & Mes)
            dtpCompetencia.Value = CompetenciaInicial
        End If

        Dim E111 As TORROREXFuncoes.E111 = New TORROREXFuncoes.E111(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

        ' These copies must stay before the Try block, because the conversion calls there receive
        ' each public code as both arguments.
        CX_COD_AJ_APUR = COD_AJ_APUR
        CX_COD_AJ_APUR_13 = COD_AJ_APUR_13
        CX_COD_AJ_APUR_15 = COD_AJ_APUR_15
        CX_COD_AJ_APUR_16 = COD_AJ_APUR_16
        CX_COD_AJ_APUR_18 = COD_AJ_APUR_18
        CX_COD_AJ_APUR_21 = COD_AJ_APUR_21
        CX_COD_AJ_APUR_22 = COD_AJ_APUR_22
        CX_COD_AJ_APUR_23 = COD_AJ_APUR_23
        CX_COD_AJ_APUR_24 = COD_AJ_APUR_24
        CX_COD_AJ_APUR_25 = COD_AJ_APUR_25
        CX_COD_AJ_APUR_26 = COD_AJ_APUR_26
        CX_COD_AJ_APUR_27 = COD_AJ_APUR_27
        CX_COD_AJ_APUR_28 = COD_AJ_APUR_28
        CX_COD_AJ_APUR_38 = COD_AJ_APUR_38
        CX_COD_AJ_APUR_39 = COD_AJ_APUR_39
        CX_COD_AJ_APUR_40 = COD_AJ_APUR_40
        CX_COD_AJ_APUR_41 = COD_AJ_APUR_41
        CX_COD_AJ_APUR_42 = COD_AJ_APUR_42
        CX_COD_AJ_APUR_43 = COD_AJ_APUR_43
        CX_COD_AJ_APUR_43 = COD_AJ_APUR_44

        ' If any conversion throws, the message is shown and the sub exits. The form stays open,
        ' but the menu, SAT filter and box-name setup below is skipped.
        Try
            E111.Converte_Cod_Ajuste(COD_AJ_APUR, COD_AJ_APUR)
            E111.Converte_Cod_Ajuste(COD_AJ_APUR_13, COD_AJ_APUR_13)
            E111.Converte_Cod_Ajuste(COD_AJ_APUR_15, COD_AJ_APUR_15)
            E111.Converte_Cod_Ajuste(COD_AJ_APUR_16, COD_AJ_APUR_16)
            E111.Converte_Cod_Ajuste(COD_AJ_APUR_18, COD_AJ_APUR_18)
            E111.Converte_Cod_Ajuste(COD_AJ_APUR_21, COD_AJ_APUR_21)
            E111.Converte_Cod_Ajuste(COD_AJ_APUR_22, COD_AJ_APUR_22)
            E111.Converte_Cod_Ajuste(COD_AJ_APUR_23, COD_AJ_APUR_23)
            E111.Converte_Cod_Ajuste(COD_AJ_APUR_24, COD_AJ_APUR_24)
            E111.Converte_Cod_Ajuste(COD_AJ_APUR_25, COD_AJ_APUR_25)
            E111.Converte_Cod_Ajuste(COD_AJ_APUR_26, COD_AJ_APUR_26)
            E111.Converte_Cod_Ajuste(COD_AJ_APUR_27, COD_AJ_APUR_27)
            E111.Converte_Cod_Ajuste(COD_AJ_APUR_28, COD_AJ_APUR_28)
            E111.Converte_Cod_Ajuste(COD_AJ_APUR_38, COD_AJ_APUR_38)
            E111.Converte_Cod_Ajuste(COD_AJ_APUR_40, COD_AJ_APUR_40)
            E111.Converte_Cod_Ajuste(COD_AJ_APUR_41, COD_AJ_APUR_41)
            E111.Converte_Cod_Ajuste(COD_AJ_APUR_42, COD_AJ_APUR_42)
            E111.Converte_Cod_Ajuste(COD_AJ_APUR_43, COD_AJ_APUR_43)
            E111.Converte_Cod_Ajuste(COD_AJ_APUR_44, COD_AJ_APUR_44)
            E111.Converte_Cod_Ajuste(COD_AJ_APUR_45, COD_AJ_APUR_45)
            E111.Converte_Cod_Ajuste(COD_AJ_APUR_46, COD_AJ_APUR_46)
            E111.Converte_Cod_Ajuste(COD_AJ_APUR_47, COD_AJ_APUR_47)
            E111.Converte_Cod_Ajuste(COD_AJ_APUR_48, COD_AJ_APUR_48)
            E111.Converte_Cod_Ajuste(COD_AJ_APUR_50, COD_AJ_APUR_50)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

            Exit Sub
        End Try


        btnNFsRecebidasdoGrupoDormenia.Visible = False
        If Funcoes.LstCaixaEntradaDORMENIAFilhosRenrirex(ConnectionStringMYGASGER).IndexOf(CaixaEntrada) >= 0 Then
            btnNFsRecebidasdoGrupoDormenia.Visible = True
        End If

        btnFEEF.Visible = False

        btnICMSSTEstadual.Visible = False
        btnICMSSTInterEstadual.Visible = False
        btnICMSSTEstadual_InterEstadual.Visible = True


        mnuNotasVendaPJ.Visible = True
        mnuDifal_872015.Visible = False
        btnAnaliseXMLemitidoComICMSSTVazio.Visible = False
        ' Only internal homologation users see the DIFAL and empty-ICMS-ST XML reports.
        If Funcoes.UsuarioHomologacaoInterna(MySettingsUsuarioLogin) = True Then
            mnuDifal_872015.Visible = True
            btnAnaliseXMLemitidoComICMSSTVazio.Visible = True
        End If

        MnuCreditoOutorgado.Visible = False
        ' With credit setup, the print button gives way to the credit menu.
        If CredOutorgado = "S" Then
            btnImprimir.Visible = False
            MnuCreditoOutorgado.Visible = True
        End If

        btnEstornoICMSProprio.Visible = False

        ' btnICMSSTEstadual_InterEstadual nao pode ficar Visible = False

        lblStatus.Text = ""

        ' When RegimeTributario is "S", the options button, the SAT/NFC menus and the status label
        ' are hidden, and the title changes to the DIFAL report.
        If RegimeTributario = "S" Then
            btnOpcoes.Enabled = False
            lblStatus.Visible = False
            btnNaoInterUF.Visible = False
            ToolStripSeparator14.Visible = False
            mnuCodigosDaSituacaoTributaria.Visible = False
            MnuStatusSATs.Visible = False
            MnuSituacaoDoSATs.Visible = False
            ToolStripMenuItem2.Visible = False
            btnChaveAcessoNFC.Visible = False
            btnSerieNFC.Visible = False
            MnuStatusNFCs.Visible = False
            MnuSituacaoDoNFCs.Visible = False
            ToolStripMenuItem1.Visible = False
            btnCSTXML.Visible = False
            Me.Text = "Relatório Diferencial de Alíquota"
        End If

        btnNFsRecebidasdoGrupoDormenia.Visible = False
        mnuNFsDivergICMSSTInter.Visible = False
        btnReprocessarTicket.Enabled = False

        PopulaMnuDDNserieSAT(lstFiltrosSATs, CaixaEntrada, True)

        ' This record is read through the Diversos connection strings, not the ones the caller
        ' supplied.
        Dim Caixa As New TORROREXFuncoes.CaixaEntrada(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)

        Caixa.Identificacao = CaixaEntrada
        Caixa.SelectRegistro()

        ' Codes 48 and 50 are taken again from the stored box record. Because these calls run
        ' after the Try block, their results replace the conversions done there.
        E111.Converte_Cod_Ajuste(Caixa.COD_AJ_APUR_48, COD_AJ_APUR_48)
        E111.Converte_Cod_Ajuste(Caixa.COD_AJ_APUR_50, COD_AJ_APUR_50)
        CaixaEntradaNome = Caixa.Nome
    End Sub

    ''' <summary>
    ''' Dispose follows Close so the form's resources are released as soon as the user leaves.
    ''' </summary>
    Private Sub btnSair_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub
End Class
