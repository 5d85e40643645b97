Partial Public Class frmIntFisc

#Region " Tabelas "

    ''' <summary>
    ''' The SPED buffer rows of register Registro (table Buffer_&lt;Registro&gt;) of the inbox for
    ''' Ano/Mes whose COD_MOD is in ModelosSQL (a list such as "'01','55'"), and of operation
    ''' IND_OPER when one is given. The DataTable is named after the register, as the callers look
    ''' it up by that name. Uses the screen's SPED connection (opened here when closed).
    ''' </summary>
    Private Function RetornaTabela(ByVal ModelosSQL As String, ByVal Registro As String, ByVal IND_OPER As String) As DataTable
        Dim Modelos As List(Of String) = ModelosDaLista(ModelosSQL)
        Dim Tabela As New DataTable(Registro)

        Dim Consulta As String = "SELECT * FROM Buffer_" & Registro & " (NOLOCK) WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ?"
        If Modelos.Count > 0 Then Consulta &= " AND COD_MOD IN (" & String.Join(",", Modelos.ConvertAll(Function(m) "?")) & ")"
        If IND_OPER.Trim.Length > 0 Then Consulta &= " AND IND_OPER = ?"

        Dim Abriu As Boolean = False
        If DB.ConnectionString.Trim.Length = 0 Then
            DB.ConnectionString = If(ConnectionStringSPED.Trim.Length > 0, ConnectionStringSPED, MySettingsConnectionStringCENTRALIZADOR)
        End If
        If DB.State = ConnectionState.Closed Then
            DB.Open()
            Abriu = True
        End If
        Try
            Using Comando As New OleDb.OleDbCommand(Consulta, DB)
                Comando.CommandTimeout = 0
                Comando.Parameters.AddWithValue("@CaixaEntrada", CaixaEntrada)
                Comando.Parameters.AddWithValue("@Ano", Ano)
                Comando.Parameters.AddWithValue("@Mes", Mes)
                For Each Modelo As String In Modelos
                    Comando.Parameters.AddWithValue("@COD_MOD", Modelo)
                Next
                If IND_OPER.Trim.Length > 0 Then Comando.Parameters.AddWithValue("@IND_OPER", IND_OPER.Trim)
                Using da As New OleDb.OleDbDataAdapter(Comando)
                    da.Fill(Tabela)
                End Using
            End Using
        Finally
            If Abriu Then DB.Close()
        End Try
        Return Tabela
    End Function

    ''' <summary>"'57', '67'" gives 57 and 67: the models of a quoted SQL list.</summary>
    Public Shared Function ModelosDaLista(ByVal ModelosSQL As String) As List(Of String)
        Dim Modelos As New List(Of String)
        For Each Parte As String In ModelosSQL.Split(","c)
            Dim Modelo As String = Parte.Trim.Trim("'"c).Trim
            If Modelo.Length > 0 Then Modelos.Add(Modelo)
        Next
        Return Modelos
    End Function

#End Region

#Region " Tela "

    ''' <summary>
    ''' Shows the options of the chosen format: the Sintegra registers and formats only for
    ''' SINTEGRA, the nickname for the CONTMATIC formats, the C400 split for CONTMATIC PVA, the
    ''' layout, first entry number and what to include for CONTMATIC CONTABIL.
    ''' </summary>
    Private Sub AjustaTela()
        gbSintegra.Enabled = optSintegra.Checked
        gbOpcoesSintegra.Enabled = optSintegra.Checked

        Dim Contmatic As Boolean = optContmatic.Checked Or optContmaticPVA.Checked Or optContimaticContabil.Checked
        lblApelido.Enabled = Contmatic
        txtApelido.Enabled = Contmatic

        GroupBox2.Enabled = optContmaticPVA.Checked
        txtQtdeDeArquivosCriados.Enabled = optContmaticPVA.Checked And cbDividirBlocoC400.Checked

        cmbContimaticContabil.Visible = optContimaticContabil.Checked
        txtPrimeiroLançamento.Enabled = optContimaticContabil.Checked
        lblIncluir.Enabled = optContimaticContabil.Checked
        optICMS.Enabled = optContimaticContabil.Checked
        optPisCofins.Enabled = optContimaticContabil.Checked
        chkContimaticServicos.Enabled = optContimaticContabil.Checked And (optICMS.Checked Or optPisCofins.Checked)

        lblHomologacaoG5.Visible = optQuestorPVA.Checked

        ' The document type filters the CONTMATIC (DOC FISCAL) file by operation.
        gbFiltros.Enabled = optContmatic.Checked Or optSintegra.Checked
        If cmbTipoDocumento.Items.Count = 0 Then
            cmbTipoDocumento.Items.AddRange(New Object() {"<todos>", "Entradas", "Saídas"})
            cmbTipoDocumento.SelectedIndex = 0
        End If

        btnOK.Enabled = Not (Contmatic And Not optContmaticPVA.Checked And Not optContimaticContabil.Checked And txtApelido.Text.Trim.Length = 0)
    End Sub

    Private Sub optFormato_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles optSintegra.CheckedChanged, optContmatic.CheckedChanged, optContmaticPVA.CheckedChanged, optQuestorPVA.CheckedChanged, optContimaticContabil.CheckedChanged, optPisCofins.CheckedChanged
        AjustaTela()
    End Sub

    Private Sub gbFormato_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles gbFormato.Enter
        AjustaTela()
    End Sub

    Private Sub txtApelido_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtApelido.TextChanged
        AjustaTela()
    End Sub

    ''' <summary>"Entradas" sends IND_OPER 0, "Saídas" 1, "&lt;todos&gt;" none.</summary>
    Private Sub cmbTipoDocumento_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbTipoDocumento.SelectedIndexChanged
        IND_OPER = IndicadorOperacao(cmbTipoDocumento.Text)
    End Sub

    Public Shared Function IndicadorOperacao(ByVal TipoDocumento As String) As String
        Select Case TipoDocumento
            Case "Entradas" : Return "0"
            Case "Saídas" : Return "1"
        End Select
        Return ""
    End Function

    ''' <summary>Splitting the C400 block asks for the number of files; without it one file is made.</summary>
    Private Sub cbDividirBlocoC400_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbDividirBlocoC400.CheckedChanged
        If Not cbDividirBlocoC400.Checked Then txtQtdeDeArquivosCriados.Text = 1
        AjustaTela()
    End Sub

    ''' <summary>
    ''' Register dependencies of the Sintegra file: 51, 53 and 54 go with their documents (50);
    ''' 60A and 60I with their 60M; items (54, 60I) and inventory (74) need the products (75).
    ''' Any change of the registers is a free choice of the user, not the fiscalization format.
    ''' </summary>
    Private Sub cbRegistro_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbRegistro50.CheckedChanged, cbRegistro51.CheckedChanged, cbRegistro53.CheckedChanged, cbRegistro54.CheckedChanged, cbRegistro6M.CheckedChanged, cbRegistro6A.CheckedChanged, cbRegistro6I.CheckedChanged, cbRegistro70.CheckedChanged
        Dim Marcado As CheckBox = CType(sender, CheckBox)
        If Marcado.Checked Then
            If Marcado Is cbRegistro51 Or Marcado Is cbRegistro53 Or Marcado Is cbRegistro54 Then cbRegistro50.Checked = True
            If Marcado Is cbRegistro6A Or Marcado Is cbRegistro6I Then cbRegistro6M.Checked = True
            If Marcado Is cbRegistro54 Or Marcado Is cbRegistro6I Then cbRegistro75.Checked = True
        Else
            If Marcado Is cbRegistro50 Then
                cbRegistro51.Checked = False
                cbRegistro53.Checked = False
                cbRegistro54.Checked = False
            End If
            If Marcado Is cbRegistro6M Then
                cbRegistro6A.Checked = False
                cbRegistro6I.Checked = False
            End If
        End If
        optFiltrosEscolhaUsuario.Checked = True
    End Sub

    ''' <summary>The end of the period never comes before its start: it moves to the last day of the start's month.</summary>
    Private Sub txtPeriodoDe_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtPeriodoDe.Leave
        If txtPeriodoAte.Value < txtPeriodoDe.Value Then
            txtPeriodoAte.Value = New Date(txtPeriodoDe.Value.Year, txtPeriodoDe.Value.Month, 1).AddMonths(1).AddDays(-1)
        End If
    End Sub

    ''' <summary>The first entry number of the CONTMATIC CONTABIL file takes digits only.</summary>
    Private Sub txtPrimeiroLançamento_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtPrimeiroLançamento.TextChanged
        Dim Digitos As String = New String(txtPrimeiroLançamento.Text.Where(Function(c) Char.IsDigit(c)).ToArray)
        If Digitos <> txtPrimeiroLançamento.Text Then
            txtPrimeiroLançamento.Text = Digitos
            txtPrimeiroLançamento.SelectionStart = Digitos.Length
        End If
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBrowse.Click
        fbd.Description = "Pasta para geração do(s) arquivo(s)"
        If fbd.ShowDialog() = DialogResult.OK Then
            txtCaminho.Text = fbd.SelectedPath.TrimEnd("\"c) & "\"
        End If
    End Sub

    ''' <summary>Opens the folder of the files.</summary>
    Private Sub btnVisualizar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVisualizar.Click
        If txtCaminho.Text.Trim.Length = 0 OrElse Not System.IO.Directory.Exists(txtCaminho.Text.Trim) Then
            MsgBox("Pasta para geração dos arquivos não informada ou inexistente!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        Process.Start(txtCaminho.Text.Trim)
    End Sub

    ''' <summary>Generates the file of the chosen format.</summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Dim Escolhido As Boolean = optSintegra.Checked Or optContmatic.Checked Or optContmaticPVA.Checked Or optQuestorPVA.Checked Or optContimaticContabil.Checked
        If Not Escolhido Then
            MsgBox("Selecione o Formato do Arquivo!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If txtPeriodoAte.Value < txtPeriodoDe.Value Then
            MsgBox("Período Final deve ser Maior ou Igual ao Inicial!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If (optSintegra.Checked Or optContmatic.Checked) And txtCaminho.Text.Trim.Length = 0 Then
            MsgBox("Pasta para geração dos arquivos não informada!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Try
            If optSintegra.Checked Then
                GerarSINTEGRA()
            ElseIf optContmatic.Checked Then
                GerarCONTMATIC()
            ElseIf optContmaticPVA.Checked Then
                GerarCONTMATIC_PVA()
            ElseIf optQuestorPVA.Checked Then
                GerarQUESTOR_PVA()
            ElseIf optContimaticContabil.Checked Then
                GerarCONTMATIC_Contabil()
            End If
        Finally
            Me.Cursor = Cursors.Default
            lblStatus.Text = ""
        End Try
    End Sub

#End Region

End Class
