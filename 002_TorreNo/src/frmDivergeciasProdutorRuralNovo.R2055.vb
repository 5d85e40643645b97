' Holds caller-set context about an inbox (identity, regimes, group, paths) in public fields, and
' passes it, together with ConnectionStringDB, ConnectionStringDB2 and CaixaEntrada, to the forms
' it opens from its menu and button handlers. Those fields must be filled before the handlers run,
' because each handler copies them as they stand. The REINF handler works on the selected
' DataGridView1 rows. It first checks every row for a producer CPF and asks for confirmation.
' Then, for each row with a positive entry value, it fills a TORROREXFuncoes.R2055Funcoes object,
' saves it, reloads it, generates its XML, saves it again and writes a REINF log entry.
Partial Public Class frmDivergeciasProdutorRuralNovo
    Inherits System.Windows.Forms.Form

    Public NomeCaixaEntrada As String
    Public Centralizador As String
    Public GrupoEconomico As String
    Public CaixaEntradaBaseRelacionaProdu As String
    Public ListaCaixasCentralizadores As String
    Public RegimeEspecialICMS2 As String
    Public RegimeTributario As String
    Public RegimeBenefEspICMS As String
    Public RegimeEspecialICMSDePara As String
    Public GCD As String
    Public MySettingsPathNFeXML As String
    Public UFCaixaEntrada As String


    ''' <summary>
    ''' Appends one line such as "25/03/2024 14:05:09 -&gt; message" followed by CR LF to the given
    ''' file. File.AppendAllText creates the file if it does not exist.
    ''' </summary>
    Sub GravaLogOperacao(ByVal ArquivoLogOperacao As String, ByVal Mensagem As String)

        Dim strLinha As String

        strLinha = Format(Now(), "dd/MM/yyyy HH:mm:ss")
        strLinha = strLinha & " -> " & Mensagem & Chr(13) & Chr(10)

        System.IO.File.AppendAllText(ArquivoLogOperacao, strLinha)

    End Sub

    Private Sub mnuRelConsolidado_Click(sender As Object, e As EventArgs) Handles mnuRelConsolidado.Click

        Dim frmRelProdutosConsilidado As New TORROREXProdutorRuralConsolidado

        frmRelProdutosConsilidado.MySettingsConnectionStringMYGASGER = ConnectionStringDB2
        frmRelProdutosConsilidado.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
        frmRelProdutosConsilidado.UsuarioLogin = My.Settings.UsuarioLogin
        frmRelProdutosConsilidado.Text = frmRelProdutosConsilidado.Text & " -    " & "(" & CaixaEntrada & ")"
        frmRelProdutosConsilidado.CaixaEntrada = CaixaEntrada
        frmRelProdutosConsilidado.GrupoEconomico = GrupoEconomico

        ' The wait cursor is set and DoEvents lets it repaint before the modal dialog blocks this
        ' form. The default cursor comes back only after that dialog closes.
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        frmRelProdutosConsilidado.ShowDialog()
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub btnAssocciaCaixaEntradaAPDATA_Click(sender As Object, e As EventArgs) Handles btnAssocciaCaixaEntradaAPDATA.Click

        Dim frm As New frmDivergenciasProdutorRuralAPDATA

        frm.Identificacao = CaixaEntrada
        frm.RazaoSocial = NomeCaixaEntrada
        frm.MySettingsConnectionStringDB = ConnectionStringDB
        frm.MySettingsConnectionStringDB2 = ConnectionStringDB2
        frm.GrupoEconomico = GrupoEconomico
        frm.CaixaEntradaBaseRelacionaProdu = CaixaEntradaBaseRelacionaProdu


        frm.ShowDialog()

    End Sub
    Private Sub TabelaDeVigênciaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TabelaDeVigênciaToolStripMenuItem.Click

        Dim frm As New frmClassificacaoProdutorRural

        frm.CaixaEntrada = Me.CaixaEntrada
        frm.ListaCaixasCentralizadores = Me.ListaCaixasCentralizadores
        frm.MySettingsConnectionStringMYGASGER = ConnectionStringDB2
        frm.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
        frm.RegimeTributario = Me.RegimeTributario
        frm.UF = Me.UFCaixaEntrada
        frm.RegimeEspecialICMS2 = Me.RegimeEspecialICMS2
        frm.RegimeBenefEspICMS = Me.RegimeBenefEspICMS
        frm.RegimeEspecialICMSDePara = Me.RegimeEspecialICMSDePara
        frm.CaixaEntradaBaseRelacionaProduto = Me.CaixaEntradaBaseRelacionaProdu

        frm.ShowDialog()

    End Sub
    Private Sub mnuREINF_Click(sender As Object, e As EventArgs) Handles mnuREINF.Click

        Dim CPFProdutor As String
        Dim RazaoSocialProdutor As String

        ' With nothing selected the handler returns silently, before any prompt.
        If DataGridView1.SelectedRows.Count = 0 Then
            Exit Sub
        Else

            ' Every selected row is validated before anything is sent. A single row with an empty
            ' CPF stops the whole operation, so no row is processed.
            For i As Integer = 0 To DataGridView1.SelectedRows.Count - 1 Step 1

                CPFProdutor = DataGridView1.SelectedRows.Item(i).Cells("CPFProdutorRural").Value.ToString.Trim
                RazaoSocialProdutor = DataGridView1.SelectedRows.Item(i).Cells("RazaoSocial").Value.ToString.Trim

                If CPFProdutor.Length = 0 Then

                    MsgBox("O Produtor " & RazaoSocialProdutor & " não possui a informação do CPF do Produtor no cadastro. " &
                           "Por gentileza, preencher no Cadastro de Participantes antes de continuar.", MsgBoxStyle.Critical, "NÃO PERMITIDO")
                    Exit Sub
                End If

            Next

            ' Answering No leaves every row unprocessed.
            If MsgBox("Deseja enviar as notas selecionadas para o REINF?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                Exit Sub
            End If

            MsgBox("Participantes apresentando somente saldo de devolução não serão Integrados para o REINF (Valor Total da Nota zerado).", MsgBoxStyle.Information, "MENSAGEM")

            Dim R2055Funcoes As TORROREXFuncoes.R2055Funcoes


            For i As Integer = 0 To DataGridView1.SelectedRows.Count - 1 Step 1

                ' Rows whose VL_ENTRADA is zero or negative are skipped without a message. The
                ' earlier notice about devolution-only participants covers this case.
                If Funcoes.MyVal(DataGridView1.SelectedRows.Item(i).Cells("VL_ENTRADA").Value.ToString.Trim) > 0 Then

                    R2055Funcoes = New TORROREXFuncoes.R2055Funcoes
                    R2055Funcoes.ConnectionStringCENTRALIZADOR = ConnectionStringDB
                    R2055Funcoes.ConnectionStringMYGASGER = ConnectionStringDB2
                    R2055Funcoes.CaixaEntrada = CaixaEntrada
                    R2055Funcoes.Mes = dtpCompetencia.Value.Month
                    R2055Funcoes.Ano = dtpCompetencia.Value.Year
                    R2055Funcoes.Usuario = My.Settings.UsuarioLogin
                    R2055Funcoes.nrInscProd = DataGridView1.SelectedRows.Item(i).Cells("CPFProdutorRural").Value.ToString.Trim
                    ' The lookup runs once CaixaEntrada, Mes, Ano and nrInscProd are set, and
                    ' before ID is tested below. The ID check therefore sees whatever this lookup
                    ' left in ID.
                    R2055Funcoes.BuscaRegistroIDR2055Telas()
                    R2055Funcoes.tpInsc = "1"
                    R2055Funcoes.nrInsc = Me.CaixaEntrada
                    R2055Funcoes.perApur = dtpCompetencia.Value.Month & "/" & dtpCompetencia.Value.Month & "/" & dtpCompetencia.Value.Year
                    R2055Funcoes.indRetif = "1"
                    R2055Funcoes.nrInscAdq = CaixaEntrada
                    ' This picks "1" for a 14-character value and "2" for any other length. For
                    ' example, a 14-character CaixaEntrada gives "1" and an 11-character producer
                    ' number gives "2".
                    R2055Funcoes.tpInscAdq = IIf(CaixaEntrada.Length = 14, "1", "2")
                    R2055Funcoes.tpInscProd = IIf(R2055Funcoes.nrInscProd.Length = 14, "1", "2")
                    R2055Funcoes.detAquis = "1"
                    ' MyVal of the cell text is formatted with two decimals. For example, 1234.5
                    ' becomes "1234.50" and 0.456 becomes "0.46", with the decimal separator
                    ' following the current culture.
                    R2055Funcoes.vlrBruto = Format(Funcoes.MyVal(DataGridView1.SelectedRows.Item(i).Cells("ValorItem").Value.ToString.Trim), "#0.00")
                    R2055Funcoes.vlrCPDescPR = Format(Funcoes.MyVal(DataGridView1.SelectedRows.Item(i).Cells("VALORCALCULADO_INSS").Value.ToString.Trim), "#0.00")
                    R2055Funcoes.vlrRatDescPR = Format(Funcoes.MyVal(DataGridView1.SelectedRows.Item(i).Cells("VALORCALCULADO_RAT").Value.ToString.Trim), "#0.00")
                    R2055Funcoes.vlrSenarDesc = Format(Funcoes.MyVal(DataGridView1.SelectedRows.Item(i).Cells("VALORCALCULADO_SENAR").Value.ToString.Trim), "#0.00")

                    If R2055Funcoes.ID = "" Then
                        ' A new ID is built only when the lookup returned none. It is "1", then
                        ' the first 8 characters of CaixaEntrada, then "000000", then a 14-digit
                        ' timestamp, then the row position padded to 5 digits. The first selected
                        ' row gets "00001", so rows handled in the same second still get distinct
                        ' IDs.
                        R2055Funcoes.ID = "1" & Mid(CaixaEntrada, 1, 8) & "000000" & Format(Date.Now, "yyyyMMddHHmmss") & (i + 1).ToString.PadLeft(5, "0")
                    End If

                    ' The record is stored before it is re-read by ID. The XML step runs on the
                    ' re-read state, and the second save follows it.
                    R2055Funcoes.SalvaR2055()

                    R2055Funcoes.BuscaRegistroIDR2055()
                    R2055Funcoes.GeraR2055XML(MySettingsPathNFeXML, GCD, Centralizador)
                    R2055Funcoes.SalvaR2055()

                    Dim TORROREXReinfPrincipalFuncoes As New TORROREXFuncoes.TORROREXReinfPrincipalFuncoes("", "", CaixaEntrada, ConnectionStringDB2,
                                                                                                    ConnectionStringDB)

                    ' The log receives the SQL held by R2055Funcoes after the last save, along
                    ' with the screen label, the user, event "R2055", the record ID and "I".
                    TORROREXReinfPrincipalFuncoes.GravaLogREINF(R2055Funcoes.SQL, "TELA PRODUTOR RURAL", My.Settings.UsuarioLogin, "R2055",
                                                           "", R2055Funcoes.ID, "I")

                End If

            Next

            ' Shown once after the loop, however many rows were actually processed or skipped.
            MsgBox("Enviado com sucesso!", MsgBoxStyle.Information, "MENSAGEM")


        End If

    End Sub

End Class
