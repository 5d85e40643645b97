' Partial form code for maintaining a register of goods and their CIAP movement, built around a
' grid whose selected row fills the edit fields. Clicking a row loads the fields and sets
' txtAlteracao, and the delete button relies on that and on the parcel and movement fields it
' fills. New clears the screen and loads defaults from the entry box record. Delete checks whether
' the item is in use, asks for a justification, then deletes the movement through one CIAP object
' and the register entry through another. The connection strings, CaixaEntrada,
' CompetenciaCIAPAberta and the sort flag are shared by the handlers.
Imports System.Data.SqlClient
Imports System.ComponentModel

Partial Public Class frmTORROREXGestaoBens
    Inherits System.Windows.Forms.Form


#Region "Variaveis e Temps"
    ''' <summary>
    ''' Called directly in btnNovo_Click with no Nothing check, so it must be assigned before New is
    ''' clicked.
    ''' </summary>
    Dim Funcoes As TORROREXFuncoes.TORROREXMonitorFuncoes

    ''' <summary>
    ''' These private connection strings go to the CIAP and CaixaEntrada constructors in New, the
    ''' account check and the register half of the delete.
    ''' </summary>
    Private ConnectionStringSPED As String
    Private ConnectionStringCENTRALIZADOR As String
    Private ConnectionStringMYGASGER As String

    ''' <summary>
    ''' The MySettings strings are used for the movement-side CIAP object in the delete and for the
    ''' entry box check in New.
    ''' </summary>
    Public MySettingsConnectionStringMYGASGER As String
    Public MySettingsConnectionStringCENTRALIZADOR As String

    ''' <summary>
    ''' Identifies the entry box; each CIAP object receives it twice, once in the constructor and
    ''' again through its CaixaEntrada property.
    ''' </summary>
    Public CaixaEntrada As String

    ''' <summary>
    ''' Only the value "P" changes behaviour: in CellClick it decides whether VL_PARC_PASS is shown
    ''' in the G125 or the G126 fields.
    ''' </summary>
    Public CriterioPeriodoCalculoBlocoG As String

    ''' <summary>
    ''' Sort direction of the CodigoBem column. It starts False, so the first header click sorts
    ''' ascending.
    ''' </summary>
    Dim Ascending As Boolean


    ''' <summary>
    ''' Set True only after both deletions succeed; it is Public so the caller can tell that the
    ''' register changed.
    ''' </summary>
    Public HouveAlteracaoEmAlgumBem As Boolean

    ''' <summary>
    ''' Compared in the delete guard with the first day of the month held in txtUsoCIAP.
    ''' </summary>
    Dim CompetenciaCIAPAberta As Date
#End Region

#Region "Controles"
    ''' <summary>
    ''' CellClick reads cells by column name, so every name used there must exist as a column of the
    ''' bound data.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents txtDescricaoUso As System.Windows.Forms.TextBox
    Friend WithEvents txtMesesVidaUtil As System.Windows.Forms.TextBox
    Friend WithEvents txtNrParcelas As System.Windows.Forms.TextBox
    Friend WithEvents txtDescricaoBem As System.Windows.Forms.TextBox
    Friend WithEvents txtCodigoBem As System.Windows.Forms.TextBox
    Friend WithEvents ddlTipo As System.Windows.Forms.ComboBox
    Friend WithEvents dtpDtImobilizacao As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtCentroCusto As System.Windows.Forms.TextBox
    Friend WithEvents txtContaContabil As System.Windows.Forms.TextBox
    Friend WithEvents txtUltimaParcelaAproriada As System.Windows.Forms.TextBox
    Friend WithEvents txtG125VL_IMOB_ICMS_OP As System.Windows.Forms.TextBox
    Friend WithEvents txtG125VL_IMOB_ICMS_ST As System.Windows.Forms.TextBox
    Friend WithEvents txtG125VL_IMOB_ICMS_DIF As System.Windows.Forms.TextBox
    Friend WithEvents txtG125VL_IMOB_ICMS_FRT As System.Windows.Forms.TextBox
    Friend WithEvents txtG125VL_PARC_PASS As System.Windows.Forms.TextBox
    Friend WithEvents txtNUM_DA As System.Windows.Forms.TextBox
    Friend WithEvents txtFolhaLRE As System.Windows.Forms.TextBox
    Friend WithEvents txtNroLRE As System.Windows.Forms.TextBox
    Friend WithEvents txtG130CHV_NFE_CTE As System.Windows.Forms.TextBox
    Friend WithEvents cmbG130IND_EMIT As System.Windows.Forms.ComboBox
    Friend WithEvents cmbG130COD_MOD As System.Windows.Forms.ComboBox
    Friend WithEvents txtG130SERIE As System.Windows.Forms.TextBox
    Friend WithEvents txtG130COD_PART As System.Windows.Forms.TextBox
    Friend WithEvents txtG130COD_ITEM As System.Windows.Forms.TextBox
    Friend WithEvents txtG130NUM_ITEM As System.Windows.Forms.TextBox
    Friend WithEvents dtpG130DT_DOC As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtG130NUM_DOC As System.Windows.Forms.TextBox
    Friend WithEvents txtUNID As System.Windows.Forms.TextBox
    Friend WithEvents txtQTDE As System.Windows.Forms.TextBox
    Friend WithEvents txtCentroCusto0600 As System.Windows.Forms.TextBox
    Friend WithEvents dtpInclusaoCentroCusto As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtDescricaoCentroCusto As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Holds the code of the row loaded by CellClick; when it is empty the delete button does
    ''' nothing.
    ''' </summary>
    Friend WithEvents txtAlteracao As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Items are expected to start with a two-letter movement code, which is read back with
    ''' Substring(0, 2) and Mid(..., 1, 2).
    ''' </summary>
    Friend WithEvents cmbTipoMovimento As System.Windows.Forms.ComboBox
    Friend WithEvents txtG126VL_TRIB_OC As System.Windows.Forms.TextBox
    Friend WithEvents txtG126VL_TOTAL As System.Windows.Forms.TextBox
    Friend WithEvents txtG126IND_PER_SAI As System.Windows.Forms.TextBox
    Friend WithEvents txtG126VL_PARC_APROP As System.Windows.Forms.TextBox
    Friend WithEvents txtG126VL_PARC_PASS As System.Windows.Forms.TextBox
    Friend WithEvents txtParcelaInicial As System.Windows.Forms.TextBox
    Friend WithEvents txtBemPrincipal As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Holds "MM/yyyy" or is empty; the delete guard prefixes it with "01/" to turn it into a date.
    ''' </summary>
    Friend WithEvents txtUltimoMesCalculado As System.Windows.Forms.TextBox
    Friend WithEvents txtTipoMovInicial As System.Windows.Forms.TextBox
    Friend WithEvents dtpG130DT_E_S As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtUsoCIAP As System.Windows.Forms.TextBox
    Friend WithEvents txtG140VL_IMOB_ICMS_OP As System.Windows.Forms.TextBox
    Friend WithEvents txtG140VL_IMOB_ICMS_ST As System.Windows.Forms.TextBox
    Friend WithEvents txtG140VL_IMOB_ICMS_DIF As System.Windows.Forms.TextBox
    Friend WithEvents txtG140VL_IMOB_ICMS_FRT As System.Windows.Forms.TextBox
#End Region

#Region "Botões"
    ''' <summary>
    ''' Deletes the loaded item from both the CIAP movement and the register, after a usage guard, a
    ''' confirmation and a required justification.
    ''' </summary>
    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        'Verifica se é condição normal de excluir
        If txtAlteracao.Text.Trim <> "" Then
            ' The item counts as in use when its last apportioned parcel differs from its initial
            ' parcel, or when the movement text contains any of the four listed codes. For
            ' example, last 3 and initial 1 enters this block, while last 1 and initial 1 with
            ' none of the codes goes straight to the confirmation.
            If Val(txtUltimaParcelaAproriada.Text) <> Val(txtParcelaInicial.Text) Or (cmbTipoMovimento.Text.Contains("BA") Or cmbTipoMovimento.Text.Contains("AT") Or cmbTipoMovimento.Text.Contains("PE") Or cmbTipoMovimento.Text.Contains("OT")) Then
                ' The one allowed case: parcel 1, movement SI, UsoCIAP in the open month and the
                ' last calculated month exactly one month later. AndAlso means the CDate
                ' conversions run only once the parcel and SI checks pass, and "01/" assumes
                ' day-first date parsing.
                If Val(txtUltimaParcelaAproriada.Text) = 1 AndAlso cmbTipoMovimento.Text.Contains("SI") AndAlso CDate("01/" & txtUsoCIAP.Text) = CompetenciaCIAPAberta AndAlso DateDiff(DateInterval.Month, CompetenciaCIAPAberta, CDate("01/" & txtUltimoMesCalculado.Text)) = 1 Then
                    ' Even in the allowed case the user can still cancel here before the general
                    ' confirmation.
                    If MsgBox("Atenção! O Bem selecionado foi apropriado neste período (Tipo de Movimento IM), porém a competência futura já foi calculada gerando a 1° parcela(SI)." & vbCrLf & _
                              "A Exclusão deste Bem irá excluí-lo completamento do CIAP." & vbCrLf & _
                              "Deseja realmente continuar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Mensagem") = MsgBoxResult.No Then Exit Sub
                Else
                    'Caso seja bem em uso, não deixa excluir
                    MsgBox("Bem não pode ser excluído. Em uso no CIAP!", MsgBoxStyle.Information, "Mensagem")
                    Exit Sub
                End If
            End If
        ElseIf txtAlteracao.Text.Trim = "" Then
            ' No row has been loaded, so there is nothing to delete.
            Exit Sub
        End If

        Dim mens As String = "O Bem selecionado n°" & txtCodigoBem.Text.ToString
        mens = mens + " será excluído do Cadastro de Bens PERMANENTEMENTE, assim como o movimento já calculado no CIAP. Deseja continuar?"

        If MsgBox(mens, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "ATENÇÃO") = MsgBoxResult.Yes Then
            Dim Justificativa As String = ""
            ' InputBox returns an empty string on Cancel, so cancelling and a blank answer both
            ' abort on the next line.
            Justificativa = InputBox("Informe a JUSTIFICATIVA da exclusão (até 250 caracteres):", "ATENÇÃO")
            If Justificativa.Trim.Length = 0 Then Exit Sub
            ' The length is tested on the trimmed text but the cut is taken from the untrimmed
            ' text. For example, 260 characters with no spaces keep the first 250.
            If Justificativa.Trim.Length > 250 Then Justificativa = Justificativa.Substring(0, 250)

            ' Two CIAP objects are used: gG110 with the private connection strings for the
            ' register, and gG125 with the MySettings ones for the movement. Both receive the same
            ' code, movement type, document and dates.
            Dim gG110 As New CIAP(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
            gG110.CodigoBem = txtCodigoBem.Text.ToString
            gG110.CaixaEntrada = CaixaEntrada

            Dim gG125 As New CIAP(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
            gG125.CaixaEntrada = CaixaEntrada
            gG125.COD_IND_BEM = txtCodigoBem.Text.ToString
            ' Only the first two characters of the selected movement text, such as "SI", are
            ' passed on.
            gG125.TIPO_MOV = Mid(cmbTipoMovimento.Text, 1, 2)

            gG110.TIPO_MOV = Mid(cmbTipoMovimento.Text, 1, 2)

            gG125.NUM_DOC = txtG130NUM_DOC.Text.Trim
            ' The dates are passed as the pickers' formatted text, not as Date values.
            gG125.DT_DOC = dtpG130DT_DOC.Text
            gG125.DataImobilizacaoBem = dtpDtImobilizacao.Text
            gG110.NUM_DOC = txtG130NUM_DOC.Text.Trim
            gG110.DT_DOC = dtpG130DT_DOC.Text
            gG110.DataImobilizacaoBem = dtpDtImobilizacao.Text

            ' The movement is deleted first. Each step exits with its own message on failure, so
            ' the register deletion runs only after the movement deletion returned True.
            If gG125.ExcluirRegistroG125(Justificativa) = False Then
                MsgBox("Exclusão do bem no CIAP Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub
            End If

            If gG110.ExcluirBem(Justificativa) = False Then
                MsgBox("Exclusão do bem no cadastro Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub
            End If
            MsgBox("O Bem selecionado n°" & txtCodigoBem.Text.ToString & " foi excluído com sucesso!", MsgBoxStyle.Information, "MENSAGEM")
            HouveAlteracaoEmAlgumBem = True
            ' Called directly with Nothing arguments to reload the grid, then the fields are
            ' cleared and locked.
            btnRefresh_Click(Nothing, Nothing)
            LimpaTela()
            LiberaCampos(False)
        End If

    End Sub

    ''' <summary>
    ''' Starts a new item with a blank, unlocked screen, the next code, and defaults taken from the
    ''' entry box record.
    ''' </summary>
    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click
        LimpaTela()
        LiberaCampos(True)


        Dim gCIAP As New CIAP(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        gCIAP.CaixaEntrada = CaixaEntrada
        ' The new code comes from SelectUltimoCodigoBem and is shown in the code box.
        txtCodigoBem.Text = gCIAP.SelectUltimoCodigoBem.ToString

        ' SelectRegistro must run after Identificacao is set and before the CIAP cost centre
        ' properties are read below.
        Dim gCaixaEntrada As New TORROREXFuncoes.CaixaEntrada(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
        gCaixaEntrada.Identificacao = CaixaEntrada
        gCaixaEntrada.SelectRegistro()
        txtCentroCusto.Text = gCaixaEntrada.CIAPCentroCusto

        ' The default usage description is filled only when the entry box check returns True;
        ' otherwise the cleared value stays.
        If Funcoes.VerificaCaixaEntradaDormenia(MySettingsConnectionStringMYGASGER, CaixaEntrada) = True Then
            txtDescricaoUso.Text = "EQUIPAMENTO UTILIZADO NA AREA OPERACIONAL"
        End If
        ' Default useful life is 120 months, and the parcel count is set to 48 below; the integer
        ' is converted to text on assignment.
        txtMesesVidaUtil.Text = 120
        txtCentroCusto0600.Text = gCaixaEntrada.CIAPCentroCusto
        txtDescricaoCentroCusto.Text = gCaixaEntrada.CIAPDescricaoCusto
        txtNrParcelas.Text = "48"
    End Sub

#End Region

#Region "Demais Eventos e controles"

    ''' <summary>
    ''' Index 0 disables and clears the main-item code; any other type enables it.
    ''' </summary>
    Private Sub ddlTipo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlTipo.SelectedIndexChanged
        txtBemPrincipal.Enabled = False
        If ddlTipo.SelectedIndex = 0 Then
            txtBemPrincipal.Enabled = False
            txtBemPrincipal.Text = ""
        Else
            txtBemPrincipal.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Loads the clicked row into the edit fields and marks edit mode by setting txtAlteracao.
    ''' Clicks on the header row (index -1) are ignored.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If e.RowIndex >= 0 Then
            LiberaCampos(True)
            ' The code is locked while editing so the key of the loaded row cannot be changed.
            txtCodigoBem.Enabled = False
            txtCodigoBem.Text = DataGridView1.Rows(e.RowIndex).Cells("CodigoBem").Value.ToString
            ' FindString matches by prefix and returns -1 when nothing matches, which clears the
            ' selection.
            ddlTipo.SelectedIndex = ddlTipo.FindString(DataGridView1.Rows(e.RowIndex).Cells("Tipo").Value)
            txtDescricaoBem.Text = DataGridView1.Rows(e.RowIndex).Cells("Descricao").Value.ToString

            dtpDtImobilizacao.Value = CDate(DataGridView1.Rows(e.RowIndex).Cells("DataImobilizacaoBem").Value.ToString)

            txtBemPrincipal.Text = DataGridView1.Rows(e.RowIndex).Cells("CodigoBemPrincipal").Value.ToString
            txtNrParcelas.Text = DataGridView1.Rows(e.RowIndex).Cells("NrParcelasApropriar").Value.ToString
            txtUltimaParcelaAproriada.Text = DataGridView1.Rows(e.RowIndex).Cells("Ultima_ParcelaApropriada").Value.ToString
            txtParcelaInicial.Text = DataGridView1.Rows(e.RowIndex).Cells("ParcelaInicial").Value.ToString
            txtTipoMovInicial.Text = DataGridView1.Rows(e.RowIndex).Cells("TIPO_MOVInicial").Value.ToString

            ' The string is compared with 0 through VB conversion. A year of 0 means never
            ' calculated, which leaves the field empty.
            If DataGridView1.Rows(e.RowIndex).Cells("Ultimo_Ano_Calculado").Value.ToString <> 0 Then
                ' The "00" format pads the month, so month 3 of year Y shows as "03/Y", the form
                ' the delete guard expects.
                txtUltimoMesCalculado.Text = Format(DataGridView1.Rows(e.RowIndex).Cells("Ultimo_Mes_Calculado").Value, "00") & "/" & DataGridView1.Rows(e.RowIndex).Cells("Ultimo_Ano_Calculado").Value
            Else
                txtUltimoMesCalculado.Text = ""
            End If

            txtUsoCIAP.Text = DataGridView1.Rows(e.RowIndex).Cells("UsoCIAPDesde").Value.ToString

            txtDescricaoUso.Text = DataGridView1.Rows(e.RowIndex).Cells("DescricaoUsoBem").Value.ToString
            txtMesesVidaUtil.Text = DataGridView1.Rows(e.RowIndex).Cells("VidaUtilMeses").Value.ToString
            txtContaContabil.Text = DataGridView1.Rows(e.RowIndex).Cells("ContaContabilBem").Value.ToString
            txtCentroCusto.Text = DataGridView1.Rows(e.RowIndex).Cells("CentroCustoBem").Value.ToString
            ' Copies the cost centre into the 0600 field, the same as leaving the text box.
            txtCentroCusto_LostFocus(sender, e)
            txtDescricaoCentroCusto.Text = DataGridView1.Rows(e.RowIndex).Cells("DescricaoCentroCustoBem").Value.ToString
            dtpInclusaoCentroCusto.Value = CDate(DataGridView1.Rows(e.RowIndex).Cells("DataInclusaoCentroCustoBem").Value.ToString)
            txtAlteracao.Text = DataGridView1.Rows(e.RowIndex).Cells("CodigoBem").Value.ToString

            ' Reset first so that, if no item matches the stored code, no selection is left over
            ' from the previous row.
            cmbTipoMovimento.SelectedIndex = -1
            For i = 0 To cmbTipoMovimento.Items.Count - 1
                If cmbTipoMovimento.Items(i).ToString.Substring(0, 2) = DataGridView1.Rows(e.RowIndex).Cells("Ultimo_TIPO_MOV").Value.ToString Then
                    cmbTipoMovimento.SelectedIndex = i
                    Exit For
                End If
            Next
            ' Runs the movement-type handler explicitly, so it also runs when the index did not
            ' change.
            cmbTipoMovimento_SelectedIndexChanged(Nothing, Nothing)

            ' Commas are replaced by dots because Val reads only a dot as the decimal separator.
            ' For example "1234,5" becomes 1234.5 and is shown with grouping and two decimals. The
            ' same four columns fill both the G125 and G140 boxes.
            txtG125VL_IMOB_ICMS_OP.Text = Format(Val(DataGridView1.Rows(e.RowIndex).Cells("VL_IMOB_ICMS_OP").Value.ToString.ToString.Trim.Replace(",", ".")), "#,0.00")
            txtG125VL_IMOB_ICMS_ST.Text = Format(Val(DataGridView1.Rows(e.RowIndex).Cells("VL_IMOB_ICMS_ST").Value.ToString.ToString.Trim.Replace(",", ".")), "#,0.00")
            txtG125VL_IMOB_ICMS_FRT.Text = Format(Val(DataGridView1.Rows(e.RowIndex).Cells("VL_IMOB_ICMS_FRT").Value.ToString.ToString.Trim.Replace(",", ".")), "#,0.00")
            txtG125VL_IMOB_ICMS_DIF.Text = Format(Val(DataGridView1.Rows(e.RowIndex).Cells("VL_IMOB_ICMS_DIF").Value.ToString.ToString.Trim.Replace(",", ".")), "#,0.00")

            txtG140VL_IMOB_ICMS_OP.Text = Format(Val(DataGridView1.Rows(e.RowIndex).Cells("VL_IMOB_ICMS_OP").Value.ToString.ToString.Trim.Replace(",", ".")), "#,0.00")
            txtG140VL_IMOB_ICMS_ST.Text = Format(Val(DataGridView1.Rows(e.RowIndex).Cells("VL_IMOB_ICMS_ST").Value.ToString.ToString.Trim.Replace(",", ".")), "#,0.00")
            txtG140VL_IMOB_ICMS_FRT.Text = Format(Val(DataGridView1.Rows(e.RowIndex).Cells("VL_IMOB_ICMS_FRT").Value.ToString.ToString.Trim.Replace(",", ".")), "#,0.00")
            txtG140VL_IMOB_ICMS_DIF.Text = Format(Val(DataGridView1.Rows(e.RowIndex).Cells("VL_IMOB_ICMS_DIF").Value.ToString.ToString.Trim.Replace(",", ".")), "#,0.00")

            ' With no document date, the picker shows today and is disabled.
            If DataGridView1.Rows(e.RowIndex).Cells("DT_DOC").Value.ToString.Length > 0 Then
                dtpG130DT_DOC.Enabled = True
                dtpG130DT_DOC.Text = DataGridView1.Rows(e.RowIndex).Cells("DT_DOC").Value.ToString
            Else
                dtpG130DT_DOC.Text = Date.Now
                dtpG130DT_DOC.Enabled = False
            End If
            If DataGridView1.Rows(e.RowIndex).Cells("DT_E_S").Value.ToString.Length > 0 Then
                dtpG130DT_E_S.Enabled = True
                dtpG130DT_E_S.Text = DataGridView1.Rows(e.RowIndex).Cells("DT_E_S").Value.ToString
            Else
                ' With no entry/exit date, it falls back to the document date and is disabled.
                dtpG130DT_E_S.Text = dtpG130DT_DOC.Text
                dtpG130DT_E_S.Enabled = False
            End If

            ' Under criterion "P", this counts the months between the asset date and the
            ' entry/exit date. For example, month 5 against month 3 of the same year gives (0)*12
            ' + 5 - 3 = 2, which is nonzero, so the value becomes "S".
            Dim imobilizacaoFutura = "N"
            If CriterioPeriodoCalculoBlocoG = "P" Then
                If (CDate(dtpDtImobilizacao.Text).Year - CDate(dtpG130DT_E_S.Text).Year) * 12 + CDate(dtpDtImobilizacao.Text).Month - CDate(dtpG130DT_E_S.Text).Month <> 0 Then imobilizacaoFutura = "S"
            End If
            ' In the same month under "P", the passed parcel goes to G125 and all G126 fields are
            ' zero. In every other case the G126 fields come from the row and G125 is zero.
            ' IND_PER_SAI is shown with eight decimals.
            If CriterioPeriodoCalculoBlocoG = "P" And imobilizacaoFutura = "N" Then
                txtG125VL_PARC_PASS.Text = Format(Val(DataGridView1.Rows(e.RowIndex).Cells("VL_PARC_PASS").Value.ToString.ToString.Trim.Replace(",", ".")), "#,0.00")
                txtG126VL_PARC_PASS.Text = Format(Val(0), "#,0.00")
                txtG126VL_TRIB_OC.Text = Format(Val(0), "#,0.00")
                txtG126VL_TOTAL.Text = Format(Val(0), "#,0.00")
                txtG126IND_PER_SAI.Text = Format(Val(0), "#,0.00")
                txtG126VL_PARC_APROP.Text = Format(Val(0), "#,0.00")
            Else
                txtG125VL_PARC_PASS.Text = Format(Val(0), "#,0.00")
                txtG126VL_PARC_PASS.Text = Format(Val(DataGridView1.Rows(e.RowIndex).Cells("VL_PARC_PASS").Value.ToString.ToString.Trim.Replace(",", ".")), "#,0.00")
                txtG126VL_TRIB_OC.Text = Format(Val(DataGridView1.Rows(e.RowIndex).Cells("VL_TRIB_OC").Value.ToString.ToString.Trim.Replace(",", ".")), "#,0.00")
                txtG126VL_TOTAL.Text = Format(Val(DataGridView1.Rows(e.RowIndex).Cells("VL_TOTAL").Value.ToString.ToString.Trim.Replace(",", ".")), "#,0.00")
                txtG126IND_PER_SAI.Text = Format(Val(DataGridView1.Rows(e.RowIndex).Cells("IND_PER_SAI").Value.ToString.Trim.Replace(",", ".")), "#,0.00000000")
                txtG126VL_PARC_APROP.Text = Format(Val(DataGridView1.Rows(e.RowIndex).Cells("VL_PARC_APROP").Value.ToString.ToString.Trim.Replace(",", ".")), "#,0.00")
            End If

            ' This runs after the branch above, so an IM movement zeroes both passed-parcel fields
            ' whichever branch ran.
            If DataGridView1.Rows(e.RowIndex).Cells("Ultimo_TIPO_MOV").Value.ToString = "IM" Then 'BEM ADQUIRIDO NESTE PERIODO
                txtG126VL_PARC_PASS.Text = Format(Val(0), "#,0.00")
                txtG125VL_PARC_PASS.Text = Format(Val(0), "#,0.00")
            End If


            txtG130SERIE.Text = DataGridView1.Rows(e.RowIndex).Cells("SERIE").Value.ToString

            ' A number of zero or a non-numeric value (Val gives 0) shows as blank.
            txtG130NUM_DOC.Text = IIf(Val(DataGridView1.Rows(e.RowIndex).Cells("NUM_DOC").Value.ToString) = 0, "", DataGridView1.Rows(e.RowIndex).Cells("NUM_DOC").Value.ToString)
            txtG130COD_PART.Text = DataGridView1.Rows(e.RowIndex).Cells("COD_PART").Value.ToString
            ' Runs the participant code's LostFocus handler as if the user had left the box.
            txtG130COD_PART_LostFocus(Nothing, Nothing)
            txtG130CHV_NFE_CTE.Text = DataGridView1.Rows(e.RowIndex).Cells("CHV_NFE_CTE").Value.ToString

            txtG130NUM_ITEM.Text = IIf(Val(DataGridView1.Rows(e.RowIndex).Cells("NUM_ITEM").Value.ToString) = 0, "", DataGridView1.Rows(e.RowIndex).Cells("NUM_ITEM").Value.ToString)
            txtG130COD_ITEM.Text = DataGridView1.Rows(e.RowIndex).Cells("COD_ITEM").Value.ToString
            ' The same is done for the item code after it is filled.
            txtG130COD_ITEM_LostFocus(Nothing, Nothing)

            txtNroLRE.Text = DataGridView1.Rows(e.RowIndex).Cells("NroLRE").Value.ToString
            txtFolhaLRE.Text = DataGridView1.Rows(e.RowIndex).Cells("FolhaLRE").Value.ToString
            txtNUM_DA.Text = DataGridView1.Rows(e.RowIndex).Cells("NUM_DA").Value.ToString
            txtQTDE.Text = DataGridView1.Rows(e.RowIndex).Cells("QTDE").Value.ToString
            txtUNID.Text = DataGridView1.Rows(e.RowIndex).Cells("UNID").Value.ToString

            ' IND_EMIT is matched on its first character, and only when COD_MOD is filled;
            ' otherwise it is cleared. If no item matches, the previous selection stays.
            If DataGridView1.Rows(e.RowIndex).Cells("COD_MOD").Value.ToString.Trim.Length > 0 Then
                For i = 0 To cmbG130IND_EMIT.Items.Count - 1
                    If Mid(cmbG130IND_EMIT.Items(i).ToString, 1, 1) = DataGridView1.Rows(e.RowIndex).Cells("IND_EMIT").Value.ToString Then
                        cmbG130IND_EMIT.SelectedIndex = i
                        Exit For
                    End If
                Next
            Else
                cmbG130IND_EMIT.SelectedIndex = -1
            End If


            ' COD_MOD is matched on the first two characters of each item.
            If DataGridView1.Rows(e.RowIndex).Cells("COD_MOD").Value.ToString.Trim.Length > 0 Then
                For i = 0 To cmbG130COD_MOD.Items.Count - 1
                    If Mid(cmbG130COD_MOD.Items(i).ToString, 1, 2) = DataGridView1.Rows(e.RowIndex).Cells("COD_MOD").Value.ToString Then
                        cmbG130COD_MOD.SelectedIndex = i
                        Exit For
                    End If
                Next
            Else
                cmbG130COD_MOD.SelectedIndex = -1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks the account on every text change. Clearing the box after a failed check raises this
    ''' event again, which then exits on the empty text.
    ''' </summary>
    Private Sub txtContaContabil_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtContaContabil.TextChanged
        If txtContaContabil.Text.Trim.Length = 0 Then Exit Sub

        Dim gG110 As New CIAP(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        gG110.CaixaEntrada = CaixaEntrada
        If gG110.PesquisaContaContabil(txtContaContabil.Text.Trim) = False Then
            MsgBox("Conta Contábil não existe no Plano de Contas!", MsgBoxStyle.Information, "MENSAGEM")
            txtContaContabil.Text = ""
            txtContaContabil.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Only the CodigoBem header reacts, alternating Descending and Ascending through the Ascending
    ''' flag; any exception while sorting is ignored.
    ''' </summary>
    Private Sub DataGridView1_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.ColumnHeaderMouseClick
        Try
            If DataGridView1.Columns(e.ColumnIndex).Name = "CodigoBem" Then
                If Ascending Then
                    DataGridView1.Sort(DataGridView1.Columns("CodigoBem"), ListSortDirection.Descending)
                    DataGridView1.Columns("CodigoBem").HeaderCell.SortGlyphDirection = Windows.Forms.SortOrder.Descending
                    Ascending = False
                Else
                    DataGridView1.Sort(DataGridView1.Columns("CodigoBem"), ListSortDirection.Ascending)
                    DataGridView1.Columns("CodigoBem").HeaderCell.SortGlyphDirection = Windows.Forms.SortOrder.Ascending
                    Ascending = True
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the cost centre into the 0600 field each time the box loses focus.
    ''' </summary>
    Private Sub txtCentroCusto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCentroCusto.LostFocus
        txtCentroCusto0600.Text = txtCentroCusto.Text
    End Sub

    Private Sub txtDiversos_Formatar(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

#End Region

End Class
