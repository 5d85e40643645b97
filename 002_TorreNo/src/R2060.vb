' Windows form that creates, edits, saves, deletes and transmits R-2060 records, each made of a
' header for one period plus two detail grids: one of economic activity codes with their amounts
' and one of suspension processes. DataGridView1 lists the stored records for the month chosen in
' dtpGeracao. Clicking a record sets CarregaID and nrInscEstab, and CarregaRegistro then fills the
' header fields and rebuilds DataGridView2 and dtgProcessos from the loaded DataSet. Each detail
' area has two modes, chosen by whether its key text box (txtcodAtivEcon or txtnrProc) is enabled:
' enabled appends a new grid row, and disabled updates the row last clicked. Each detail save or
' delete builds a fresh R2060Funcoes from the connection string fields and CaixaEntrada, hands it
' the whole detail grid, and then writes a log entry through GravaLogREINF using that object's
' SQL. btnGerar saves the header, processes and items in that order, and btnEnviar generates and
' transmits XML for each selected record.
Imports TORROREXFuncoes
Imports RaldaTor
Imports ValdaNo


Public Class R2060


    ''' <summary>
    ''' Shared helper whose MyVal result feeds every Format call that resets or reformats the amount
    ''' text boxes.
    ''' </summary>
    Dim Funcoes As New TORROREXMonitorFuncoes
    ''' <summary>
    ''' The connection strings are public fields assigned from outside, and each action copies them
    ''' into a new R2060Funcoes or TORROREXReinfPrincipalFuncoes instance.
    ''' </summary>
    Public ConnectionStringCENTRALIZADOR As String = ""
    Public ConnectionStringMYGASGER As String = ""
    ''' <summary>
    ''' CaixaEntrada seeds txtnrInsc and txtnrInscEstab on Load and supplies the first 8 characters
    ''' of each generated ID. It is also copied into every R2060Funcoes, and btnGerar uses it as
    ''' nrInsc.
    ''' </summary>
    Public CaixaEntrada As String = ""
    Public MySettingsUsuarioLogin As String = ""
    Public GCD As String = ""
    Public TipoServico As String = ""
    ''' <summary>
    ''' CarregaID and nrInscEstab carry the selection from DataGridView1_CellClick into
    ''' CarregaRegistro. They must be set before CarregaRegistro runs, because it reads these two
    ''' fields to choose the record to load.
    ''' </summary>
    Public CarregaID As String = ""
    Public CNPJPrestador As String = ""
    Public nrInscEstab As String = ""

    ''' <summary>
    ''' Holds the ID that txtID showed before cmbIndRetif_SelectedIndexChanged generated a new one
    ''' for a retification.
    ''' </summary>
    Dim IDAntigo As String = ""

    ''' <summary>
    ''' Applies the shared look to a list grid. Every column sizes to its displayed cells except the
    ''' last, which fills the remaining width; in a 5-column grid, columns 0 to 3 get DisplayedCells
    ''' and column 4 gets Fill. It must run after the columns exist, which is why btnRefresh calls
    ''' it again after recreating them.
    ''' </summary>
    Private Sub FormataGrid(DataGridView1 As DataGridView)
        DataGridView1.DefaultCellStyle.NullValue = ""
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.False

        Dim i As Integer
        For i = 0 To DataGridView1.Columns.Count - 1
            If i = DataGridView1.Columns.Count - 1 Then
                DataGridView1.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                DataGridView1.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next

        'DESABILITANDO A ADIÇÃO DE LINHAS PELO USUÁRIO
        DataGridView1.AllowUserToAddRows = False

        'DESABILITANDO A EXCLUSÃO DE LINHAS PELO USUÁRIO
        DataGridView1.AllowUserToDeleteRows = False

        'PERMITE QUE AS COLUNAS SEJAM REDIMENSIONADAS
        DataGridView1.AllowUserToResizeColumns = True

        'NÃO PERMITE QUE AS LINHAS SEJAM REDIMENSIONADAS
        DataGridView1.AllowUserToResizeRows = False

        ' Alternate rows get a light blue background so neighbouring records are easy to tell
        ' apart.
        Dim StyleAlternate As New System.Windows.Forms.DataGridViewCellStyle
        StyleAlternate.BackColor = Color.FromArgb(216, 228, 248)
        DataGridView1.AlternatingRowsDefaultCellStyle = StyleAlternate

        'DESABILITANDO A SELEÇÃO MULTIPLA
        DataGridView1.MultiSelect = False
        ' Because the grid is read-only, it is never edited in place; changes go through the text
        ' boxes and the save buttons.
        DataGridView1.ReadOnly = True

        'SELECIONANDO TODA A LINHA DO ITEM DA GRADE
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.RowHeadersVisible = False
    End Sub

    ''' <summary>
    ''' Builds both detail grids before anything fills them and loads the three combos. It then
    ''' resets the form through btnNovo_Click, so a new ID and zeroed amounts exist from the start.
    ''' </summary>
    Private Sub R2060_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CriaColunasCodAtivEcon()
        CriaColunasProcessos()

        FormataGrid(dtgProcessos)

        PreencheComboTpInscEstab()
        PreencheComboIndRetif()
        PreencheComboTpProc()

        txttpInsc.Text = "1 - CNPJ"
        txtnrInsc.Text = CaixaEntrada

        btnNovo_Click(sender, e)

        ' Sets the generation date to day 1 of the current month from text (for example "01/3/"
        ' plus the year in month 3), converted to a Date under the current culture. The change
        ' raises dtpGeracao_ValueChanged, which runs btnNovo_Click again.
        dtpGeracao.Value = "01/" & DateTime.Now.Month & "/" & DateTime.Now.Year
        btnAjustes.Visible = False

    End Sub
    ''' <summary>
    ''' Code elsewhere reads only the first character of the chosen item (btnGerar saves it and
    ''' CarregaRegistro matches on it), so the leading digit of each entry is what matters. This
    ''' method also presets txtnrInscEstab with CaixaEntrada.
    ''' </summary>
    Private Sub PreencheComboTpInscEstab()
        If cmbtpInscEstab.Items.Count > 0 Then cmbtpInscEstab.Items.Clear()
        cmbtpInscEstab.Items.Add("1 - CNPJ")
        cmbtpInscEstab.Items.Add("4 - CNO")
        cmbtpInscEstab.SelectedIndex = 0
        txtnrInscEstab.Text = CaixaEntrada
    End Sub
    ''' <summary>
    ''' SalvaProcessos stores the first character of the chosen item, "1" or "2", and
    ''' dtgProcessos_CellClick finds the item again by that same character.
    ''' </summary>
    Private Sub PreencheComboTpProc()
        If cmbtpProc.Items.Count > 0 Then cmbtpProc.Items.Clear()
        cmbtpProc.Items.Add("1 - Administrativo")
        cmbtpProc.Items.Add("2 - Judicial")
        cmbtpProc.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Builds a new record ID from four parts: "1", the first 8 characters of CaixaEntrada
    ''' right-padded with zeros to 14, the current time as yyyyMMddHHmmss, and "00001". With
    ''' CaixaEntrada "12345678000199" the second part is "12345678000000", giving 34 characters in
    ''' all. A CaixaEntrada shorter than 8 characters is padded the same way, so an empty one gives
    ''' 14 zeros.
    ''' </summary>
    Public Sub BuscaID()
        Try
            Dim ID As String = ""
            ID = "1" & Mid(CaixaEntrada, 1, 8).PadRight(14, "0"c) & Format(DateTime.Now, "yyyyMMddHHmmss") & "00001"
            txtID.Text = ID
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Recreates the six columns of DataGridView2 from scratch. Their Name values are the keys used
    ''' by SalvaValoresCodAtividade, DataGridView2_CellClick and CarregaRegistro, so renaming a
    ''' column here means renaming it there too.
    ''' </summary>
    Private Sub CriaColunasCodAtivEcon()
        Dim codAtivEcon As New DataGridViewTextBoxColumn()
        With codAtivEcon
            .HeaderText = "Código de Atividade"
            .Name = "codAtivEcon"
            ' MaxInputLength caps typed text at 8 characters for the code and at 14 for each
            ' amount column.
            .MaxInputLength = 8
            .ReadOnly = False
            .Width = 232
        End With

        Dim vlrRecBrutaAtiv As New DataGridViewTextBoxColumn()
        With vlrRecBrutaAtiv
            .HeaderText = "Receita Bruta"
            .Name = "vlrRecBrutaAtiv"
            .MaxInputLength = 14
            .ReadOnly = False
            .Width = 130
        End With

        Dim vlrExcRecBruta As New DataGridViewTextBoxColumn()
        With vlrExcRecBruta
            .HeaderText = "Exclusões da Receita Bruta"
            .Name = "vlrExcRecBruta"
            .MaxInputLength = 14
            .ReadOnly = True
            .Width = 130
        End With

        Dim vlrAdicRecBruta As New DataGridViewTextBoxColumn()
        With vlrAdicRecBruta
            .HeaderText = "Adições da Receita Bruta"
            .Name = "vlrAdicRecBruta"
            .MaxInputLength = 14
            .ReadOnly = True
            .Width = 130
        End With

        Dim vlrBcCPRB As New DataGridViewTextBoxColumn()
        With vlrBcCPRB
            .HeaderText = "Base de Cálculo"
            .Name = "vlrBcCPRB"
            .MaxInputLength = 14
            .ReadOnly = True
            .Width = 130
        End With

        Dim vlrCPRBapur As New DataGridViewTextBoxColumn()
        With vlrCPRBapur
            .HeaderText = "Valor Contribuição Previdenciária sobre a Receita Bruta"
            .Name = "vlrCPRBapur"
            .MaxInputLength = 14
            .ReadOnly = False
            .Width = 130
        End With


        With DataGridView2
            .Columns.Clear()
            ' Cria as Colunas do datagrid
            .Columns.Add(codAtivEcon)
            .Columns.Add(vlrRecBrutaAtiv)
            .Columns.Add(vlrExcRecBruta)
            .Columns.Add(vlrAdicRecBruta)
            .Columns.Add(vlrBcCPRB)
            .Columns.Add(vlrCPRBapur)

            .RowHeadersVisible = False
            ' Unlike the grids styled by FormataGrid, this one allows multi-row selection and is
            ' not made read-only at grid level; FormataGrid is never applied to DataGridView2.
            .MultiSelect = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            'Desabilita a inclusão de nova linha pelo usuário
            .AllowUserToAddRows = False
            'Desabilita a exclusão de linha pelo usuário
            .AllowUserToDeleteRows = False
            .AllowUserToOrderColumns = False
            .AllowUserToResizeColumns = False
            .AllowUserToResizeRows = False
        End With

    End Sub
    ''' <summary>
    ''' Closes and then disposes the form, so this instance cannot be shown again.
    ''' </summary>
    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Starts a blank record: a new ID, the apuração period copied from dtpGeracao, dtpGeracao
    ''' moved to day 1 of its month, all nine amount boxes at zero, and both detail grids emptied.
    ''' </summary>
    Private Sub btnNovo_Click(sender As Object, e As EventArgs) Handles btnNovo.Click
        BuscaID()
        ' The copy happens before the date is normalised. Picking day 15 of month 3 first sets
        ' dtpperApur to day 15. Moving dtpGeracao to day 1 then raises ValueChanged, which calls
        ' this method again and copies day 1. On that second pass the value is already day 1, so
        ' no further change event fires.
        dtpperApur.Value = dtpGeracao.Value
        dtpGeracao.Value = New Date(dtpGeracao.Value.Year, dtpGeracao.Value.Month, 1)

        txtvlrRecBrutaTotal.Text = Format(Funcoes.MyVal("0"), "#0.00")
        txtvlrCPApurTotal.Text = Format(Funcoes.MyVal("0"), "#0.00")
        txtvlrCPRBSuspTotal.Text = Format(Funcoes.MyVal("0"), "#0.00")

        txtvlrRecBrutaAtiv.Text = Format(Funcoes.MyVal("0"), "#0.00")
        txtvlrExcRecBruta.Text = Format(Funcoes.MyVal("0"), "#0.00")
        txtvlrAdicRecBruta.Text = Format(Funcoes.MyVal("0"), "#0.00")
        txtvlrBcCPRB.Text = Format(Funcoes.MyVal("0"), "#0.00")
        txtvlrCPRBapur.Text = Format(Funcoes.MyVal("0"), "#0.00")
        txtvlrCPRBSusp.Text = Format(Funcoes.MyVal("0"), "#0.00")

        ' Limpar informações abaixo para o novo
        'ativECON
        DataGridView2.DataSource = Nothing
        ' Rows.Clear comes after DataSource is set to Nothing, because a data-bound DataGridView
        ' rejects direct row changes.
        DataGridView2.Rows.Clear()

        'PROCESSOS
        dtgProcessos.DataSource = Nothing
        dtgProcessos.Rows.Clear()

        ' Returns both input areas to insert mode, which enables txtcodAtivEcon and txtnrProc.
        btnNovoCodAtividade_Click(sender, e)
        btnNovoProcesso_Click(sender, e)

    End Sub
    ''' <summary>
    ''' indRetif is saved as the first character of the chosen item, so "1" marks an original and
    ''' "2" a retification. Setting the index here raises cmbIndRetif_SelectedIndexChanged, which
    ''' for "1" just clears txtnrRecibo.
    ''' </summary>
    Private Sub PreencheComboIndRetif()
        If cmbIndRetif.Items.Count > 0 Then cmbIndRetif.Items.Clear()
        cmbIndRetif.Items.Add("1 - Arquivo original")
        cmbIndRetif.Items.Add("2 - Arquivo de retificação")
        cmbIndRetif.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Any date change resets the form, so switching month discards unsaved edits; DataGridView1 is
    ''' not reloaded until btnRefresh runs.
    ''' </summary>
    Private Sub dtpGeracao_ValueChanged(sender As Object, e As EventArgs) Handles dtpGeracao.ValueChanged
        btnNovo_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Shared by the nine amount boxes: when one loses focus, its text goes through Funcoes.MyVal
    ''' and is rewritten in the "n2" format, with two decimals and group separators under the
    ''' current culture. Other methods also call it directly, passing a text box as sender and
    ''' Nothing for e, to reformat values they have just loaded.
    ''' </summary>
    Private Sub txtvlrRecBrutaTotal_LostFocus(sender As Object, e As EventArgs) Handles txtvlrRecBrutaTotal.LostFocus, txtvlrCPApurTotal.LostFocus, txtvlrCPRBSuspTotal.LostFocus, txtvlrRecBrutaAtiv.LostFocus, txtvlrExcRecBruta.LostFocus, txtvlrAdicRecBruta.LostFocus, txtvlrBcCPRB.LostFocus, txtvlrCPRBapur.LostFocus, txtvlrCPRBSusp.LostFocus
        Try
            Dim txt As TextBox = CType(sender, TextBox)
            txt.Text = Format(Funcoes.MyVal(txt.Text), "n2")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Allows digits, control keys such as Backspace, and both '.' and ',' as separators; every
    ''' other key is dropped by marking the event handled.
    ''' </summary>
    Private Sub txtvlrRecBrutaTotal_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtvlrRecBrutaTotal.KeyPress, txtvlrCPApurTotal.KeyPress, txtvlrCPRBSuspTotal.KeyPress, txtvlrRecBrutaAtiv.KeyPress, txtvlrExcRecBruta.KeyPress, txtvlrAdicRecBruta.KeyPress, txtvlrBcCPRB.KeyPress, txtvlrCPRBapur.KeyPress, txtvlrCPRBSusp.KeyPress
        Try
            If Not Char.IsNumber(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) AndAlso e.KeyChar <> "." AndAlso e.KeyChar <> "," Then
                e.Handled = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Resets the form, lists the stored R-2060 records for the year and month of dtpGeracao in
    ''' DataGridView1, and rebuilds the detail grid columns. Year and month are passed as unpadded
    ''' text, so month 3 becomes "3".
    ''' </summary>
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        Try
            btnNovo_Click(sender, e)
            Dim fncTORROREXReinfPrincipal As New TORROREXReinfPrincipalFuncoes(GCD, IDCentralizador, CaixaEntrada, ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
            With fncTORROREXReinfPrincipal
                .PreencheGridRegistrosGravados("R-2060", DataGridView1, dtpGeracao.Value.Year.ToString, dtpGeracao.Value.Month.ToString, "")
            End With

            CriaColunasCodAtivEcon()
            CriaColunasProcessos()
            ' FormataGrid runs after the columns are rebuilt, because CriaColunasProcessos
            ' replaces the columns of dtgProcessos and the auto-size settings are stored on the
            ' columns themselves.
            FormataGrid(DataGridView1)
            FormataGrid(dtgProcessos)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Handles each record selected in DataGridView1 on its own. Each row gets its own
    ''' R2060Funcoes, is loaded by ID, turned into XML under My.Settings.PathNFeXML, and sent with
    ''' the XMLEvt, Ano and Mes that loading produced. A failure on one row is shown, and the loop
    ''' moves on to the next row.
    ''' </summary>
    Private Sub btnEnviar_Click(sender As Object, e As EventArgs) Handles btnEnviar.Click
        Dim Evento As String = "R2060"
        ' Set as soon as any row transmits and never reset. With 3 rows selected and only the
        ' second succeeding, the success message still appears.
        Dim Transmitido As Boolean = False

        Dim I As Integer

        For I = 0 To DataGridView1.SelectedRows.Count - 1
            Dim fncR2060Funcoes As New R2060Funcoes
            fncR2060Funcoes.ConnectionStringCENTRALIZADOR = Me.ConnectionStringCENTRALIZADOR
            fncR2060Funcoes.ConnectionStringMYGASGER = Me.ConnectionStringMYGASGER
            fncR2060Funcoes.CaixaEntrada = CaixaEntrada
            fncR2060Funcoes.ID = DataGridView1.SelectedRows(I).Cells("ID").Value.ToString.Trim
            Try
                ' An exception from these two calls is shown by the Catch below.
                fncR2060Funcoes.BuscaRegistroIDR2060()
                fncR2060Funcoes.GeraR2060XML(My.Settings.PathNFeXML, GCD, ConnectionStringDB)
                ' The wait cursor covers only the transmission step, and DoEvents lets the cursor
                ' change paint before the call blocks. Finally restores the default cursor whether
                ' or not the row fails.
                Cursor = Cursors.WaitCursor
                Application.DoEvents()
                Dim fncTORROREXReinfPrincipal As New TORROREXReinfPrincipalFuncoes(GCD, IDCentralizador, CaixaEntrada, ConnectionStringDB2, ConnectionStringDB)

                ' Success is judged only by this return value; a False result adds no message for
                ' that row.
                If fncTORROREXReinfPrincipal.TransmitirEnvioLoteAPIReinf(My.Settings.PathNFeXML, fncR2060Funcoes.ID, Evento, fncR2060Funcoes.XMLEvt, fncR2060Funcoes.Ano, fncR2060Funcoes.Mes, MySettingsUsuarioLogin) Then
                    Transmitido = True
                End If

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Finally
                Cursor = Cursors.Default
                Application.DoEvents()
            End Try
        Next

        ' This is shown after the loop only when a transmission returned True.
        If Transmitido Then
            MsgBox("Eventos Transmitidos! Consulte o resultado do Processamento na Gestão da Transmissão de Eventos do REINF.", MsgBoxStyle.Information, "MENSAGEM")
        Else
            MsgBox("Nenhum evento foi transmitido!", MsgBoxStyle.Critical, "ATENÇÃO")
        End If

    End Sub


    ''' <summary>
    ''' Puts the activity area in insert mode. Enabling txtcodAtivEcon is what tells
    ''' SalvaValoresCodAtividade to append a row instead of updating the current one.
    ''' </summary>
    Private Sub btnNovoCodAtividade_Click(sender As Object, e As EventArgs) Handles btnNovoCodAtividade.Click
        'LIMPA CAMPOS ANTES DE NOVO ITEM DO GRID SER INCLUÍDO OU EDITADO
        txtcodAtivEcon.Text = ""
        txtcodAtivEcon.Enabled = True
        txtvlrRecBrutaAtiv.Text = Format(Funcoes.MyVal("0"), "#0.00")
        txtvlrExcRecBruta.Text = Format(Funcoes.MyVal("0"), "#0.00")
        txtvlrAdicRecBruta.Text = Format(Funcoes.MyVal("0"), "#0.00")
        txtvlrBcCPRB.Text = Format(Funcoes.MyVal("0"), "#0.00")
        txtvlrCPRBapur.Text = Format(Funcoes.MyVal("0"), "#0.00")

    End Sub
    ''' <summary>
    ''' Pergunta "S" is the interactive path from btnSalvarProcessos: it requires a process number
    ''' and a suspension code, shows messages and catches errors. Any other value is the silent path
    ''' used by btnGerar: blank fields jump straight to persisting the grid as it stands, and
    ''' exceptions are rethrown so btnGerar stops before its own log and message.
    ''' </summary>
    Private Sub SalvaProcessos(Optional Pergunta As String = "N")
        Try
            Dim m As String = ""
            Dim I As String = ""
            m = ""
            I = ""
            If Pergunta = "S" Then
                If txtnrProc.Text = "" Or txtcodSusp.Text = "" Then
                    MsgBox("Informe o número do processo e o código de suspensão!", MsgBoxStyle.Critical, "ATENÇÃO")
                    Exit Sub
                End If
            Else
                If txtnrProc.Text = "" Or txtcodSusp.Text = "" Then
                    GoTo GravaProcessos
                End If
            End If
            ' txtnrProc.Enabled selects the mode: enabled appends a row, and disabled overwrites
            ' the current row that dtgProcessos_CellClick loaded. Only tpProc is written, not
            ' tpProcNome, so an appended row shows no type name until CarregaRegistro loads the
            ' record again.
            If txtnrProc.Enabled = True Then
                Dim Pos As String
                dtgProcessos.Rows.Add()
                ' GetLastRow with no state filter returns the index of the row just added, because
                ' AllowUserToAddRows is off and no placeholder row follows it.
                Pos = dtgProcessos.Rows.GetLastRow(DataGridViewElementStates.None)
                ' The type code is the first character of the combo text, so "2 - Judicial" stores
                ' "2".
                dtgProcessos.Rows(Pos).Cells("tpProc").Value = cmbtpProc.Text.Substring(0, 1)
                dtgProcessos.Rows(Pos).Cells("nrProc").Value = txtnrProc.Text.Trim()
                dtgProcessos.Rows(Pos).Cells("codSusp").Value = txtcodSusp.Text.Trim()
                dtgProcessos.Rows(Pos).Cells("vlrCPRBSusp").Value = txtvlrCPRBSusp.Text.Trim()

                I = "I"
                m = "PROCESSO INCLUÍDO MANUALMENTE"
            Else
                If dtgProcessos.SelectedRows.Count = 0 Then
                    MsgBox("Não existem linhas para salvar!", MsgBoxStyle.Critical, "ATENÇÃO")
                    Exit Sub
                End If
                dtgProcessos.CurrentRow.Cells("tpProc").Value = cmbtpProc.Text.Substring(0, 1)
                dtgProcessos.CurrentRow.Cells("nrProc").Value = txtnrProc.Text.Trim()
                dtgProcessos.CurrentRow.Cells("codSusp").Value = txtcodSusp.Text.Trim()
                dtgProcessos.CurrentRow.Cells("vlrCPRBSusp").Value = txtvlrCPRBSusp.Text.Trim()

                I = "A"
            End If

GravaProcessos:
            ' Every row the grid holds is handed to SalvaR2060Processos, not only the one just
            ' edited, together with txtID and the year and month of dtpGeracao.
            Dim fncR2060 As New R2060Funcoes
            fncR2060.ConnectionStringCENTRALIZADOR = Me.ConnectionStringCENTRALIZADOR
            fncR2060.ConnectionStringMYGASGER = Me.ConnectionStringMYGASGER
            fncR2060.CaixaEntrada = CaixaEntrada

            fncR2060.Ano = dtpGeracao.Value.Year
            fncR2060.Mes = dtpGeracao.Value.Month
            fncR2060.ID = txtID.Text.Trim
            fncR2060.Usuario = My.Settings.UsuarioLogin
            fncR2060.codAtivEcon = txtcodAtivEcon.Text.Trim
            fncR2060.SalvaR2060Processos(dtgProcessos)

            Dim fncTORROREXReinfPrincipal As New TORROREXReinfPrincipalFuncoes("", "", CaixaEntrada, ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)

            'INSERIR LOG DE AÇÃO
            fncTORROREXReinfPrincipal.GravaLogREINF(fncR2060.SQL, "TELA R-2060", My.Settings.UsuarioLogin, "R2060", m, fncR2060.ID, I)

            If Pergunta = "S" Then
                MsgBox("Itens salvos com sucesso!", MsgBoxStyle.Information, "MENSAGEM")
            End If
        Catch ex As Exception
            ' On the silent path the error goes back to btnGerar; on the interactive path it is
            ' shown here.
            If Pergunta <> "S" Then Throw
            MsgBox(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Returns the process area to insert mode with empty fields, a zero value and the first type
    ''' selected.
    ''' </summary>
    Private Sub btnNovoProcesso_Click(sender As Object, e As EventArgs) Handles btnNovoProcesso.Click
        txtnrProc.Enabled = True
        txtnrProc.Text = ""
        txtcodSusp.Text = ""
        txtvlrCPRBSusp.Text = Format(Funcoes.MyVal("0"), "#0.00")
        cmbtpProc.SelectedIndex = 0


    End Sub

    Private Sub btnSalvarProcessos_Click(sender As Object, e As EventArgs) Handles btnSalvarProcessos.Click
        Try
            SalvaProcessos("S")
            btnNovoProcesso_Click(sender, e)
            ' Reloads the record selected in DataGridView1 so both detail grids show stored data,
            ' only when that row is the record being edited; e is not read.
            If DataGridView1.CurrentRow IsNot Nothing AndAlso DataGridView1.CurrentRow.Cells("ID").Value.ToString.Trim = txtID.Text.Trim Then
                DataGridView1_CellClick(sender, Nothing)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' tpProc holds the one-character code that is saved and matched, and it stays hidden.
    ''' tpProcNome is the visible type name and is filled only when a record is loaded. Clearing the
    ''' columns first lets CarregaRegistro and btnRefresh call this repeatedly without duplicating
    ''' columns.
    ''' </summary>
    Private Sub CriaColunasProcessos()
        With dtgProcessos
            .Columns.Clear()
            .Columns.Add("tpProc", "tpProc")
            .Columns.Add("tpProcNome", "Tipo do Processo")
            .Columns.Add("nrProc", "Número do Processo")
            .Columns.Add("codSusp", "Código de Suspensão")
            .Columns.Add("vlrCPRBSusp", "Vl. Contribuição")
        End With
        dtgProcessos.Columns("tpProc").Visible = False
    End Sub


    ''' <summary>
    ''' Loads the clicked process into the input fields and switches to edit mode by disabling
    ''' txtnrProc, so the process number cannot change on update. The combo item is chosen by
    ''' comparing each item's first character with the hidden tpProc cell; a code that matches no
    ''' item leaves the previous selection.
    ''' </summary>
    Private Sub dtgProcessos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dtgProcessos.CellClick
        If dtgProcessos.CurrentRow Is Nothing Then Exit Sub
        Dim I As Integer
        For I = 0 To cmbtpProc.Items.Count - 1
            If CType(cmbtpProc.Items(I), String).Substring(0, 1) = dtgProcessos.CurrentRow.Cells("tpProc").Value.ToString.Trim Then
                cmbtpProc.SelectedIndex = I
            End If
        Next
        txtnrProc.Enabled = False
        txtnrProc.Text = dtgProcessos.CurrentRow.Cells("nrProc").Value.ToString.Trim
        txtcodSusp.Text = dtgProcessos.CurrentRow.Cells("codSusp").Value.ToString.Trim
        txtvlrCPRBSusp.Text = dtgProcessos.CurrentRow.Cells("vlrCPRBSusp").Value.ToString.Trim

        ' Reformats the loaded value through the shared LostFocus handler.
        txtvlrRecBrutaTotal_LostFocus(txtvlrCPRBSusp, Nothing)

    End Sub

    ''' <summary>
    ''' Deletion works by removing the current row from dtgProcessos and then handing the remaining
    ''' grid to SalvaR2060Processos, followed by an "E" log entry.
    ''' </summary>
    Private Sub btnExcluirProcesso_Click(sender As Object, e As EventArgs) Handles btnExcluirProcesso.Click
        Try
            Dim m As String = ""
            Dim I As String = ""
            m = ""
            I = ""
            If dtgProcessos.SelectedRows.Count = 0 Then
                MsgBox("Não existem linhas para excluir!", MsgBoxStyle.Critical, "ATENÇÃO")
                Exit Sub
            End If
            I = "E"
            ' The process number is read here because RemoveAt on the next step takes the row
            ' away.
            m = "PROCESSO EXCLUÍDO MANUALMENTE - Nro: " & dtgProcessos.CurrentRow.Cells("nrProc").Value.ToString
            dtgProcessos.Rows.RemoveAt(dtgProcessos.CurrentRow.Index)

            Dim fncR2060 As New R2060Funcoes
            fncR2060.ConnectionStringCENTRALIZADOR = Me.ConnectionStringCENTRALIZADOR
            fncR2060.ConnectionStringMYGASGER = Me.ConnectionStringMYGASGER
            fncR2060.CaixaEntrada = CaixaEntrada

            fncR2060.Ano = dtpGeracao.Value.Year
            fncR2060.Mes = dtpGeracao.Value.Month
            fncR2060.ID = txtID.Text.Trim
            fncR2060.Usuario = My.Settings.UsuarioLogin
            fncR2060.SalvaR2060Processos(dtgProcessos)

            Dim fncTORROREXReinfPrincipal As New TORROREXReinfPrincipalFuncoes("", "", CaixaEntrada, ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)

            'INSERIR LOG DE AÇÃO
            fncTORROREXReinfPrincipal.GravaLogREINF(fncR2060.SQL, "TELA R-2060", My.Settings.UsuarioLogin, "R2060", m, fncR2060.ID, I)
            MsgBox("Item excluído com sucesso!", MsgBoxStyle.Information, "MENSAGEM")
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Opens the adjustments dialog modally for the loaded record. It passes the period from
    ''' dtpperApur rather than dtpGeracao, along with the ID, the activity code and CaixaEntrada.
    ''' </summary>
    Private Sub btnAjustes_Click(sender As Object, e As EventArgs) Handles btnAjustes.Click
        Dim AjustesR2060 As New R2060Ajustes
        AjustesR2060.Ano = dtpperApur.Value.Year
        AjustesR2060.Mes = dtpperApur.Value.Month
        AjustesR2060.ID = txtID.Text.Trim
        AjustesR2060.codAtivEcon = txtcodAtivEcon.Text.Trim
        AjustesR2060.CaixaEntrada = CaixaEntrada
        AjustesR2060.ShowDialog()
    End Sub

    ''' <summary>
    ''' Saves interactively, then clears the activity fields and returns them to insert mode.
    ''' </summary>
    Private Sub btnSalvarAlteracoes_Click(sender As Object, e As EventArgs) Handles btnSalvarAlteracoes.Click
        Try
            SalvaValoresCodAtividade("S")
            btnNovoCodAtividade_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Follows the same pattern as SalvaProcessos for the activity grid. Pergunta "S" validates the
    ''' code, reports results and catches errors; any other value saves silently and rethrows. On
    ''' the silent path, a blank code skips to persisting DataGridView2 as it is.
    ''' </summary>
    Private Sub SalvaValoresCodAtividade(Optional Pergunta As String = "N")
        Try
            Dim m As String = ""
            Dim I As String = ""
            m = ""
            I = ""
            If Pergunta = "S" Then
                If txtcodAtivEcon.Text = "" Then
                    MsgBox("Informe o código da atividade econômica!", MsgBoxStyle.Critical, "ATENÇÃO")
                    Exit Sub
                End If
            Else
                If txtcodAtivEcon.Text = "" Then
                    GoTo GravaItens
                End If
            End If
            ' In edit mode the activity code cell is left untouched, since the disabled
            ' txtcodAtivEcon holds the code of the row being edited; only the five amounts are
            ' overwritten.
            If txtcodAtivEcon.Enabled = True Then
                Dim Pos As String
                DataGridView2.Rows.Add()
                ' As in SalvaProcessos, the new row is the last one because DataGridView2 has no
                ' new-row placeholder.
                Pos = DataGridView2.Rows.GetLastRow(DataGridViewElementStates.None)
                DataGridView2.Rows(Pos).Cells("codAtivEcon").Value = txtcodAtivEcon.Text.Trim()
                DataGridView2.Rows(Pos).Cells("vlrRecBrutaAtiv").Value = txtvlrRecBrutaAtiv.Text.Trim()
                DataGridView2.Rows(Pos).Cells("vlrExcRecBruta").Value = txtvlrExcRecBruta.Text.Trim()
                DataGridView2.Rows(Pos).Cells("vlrAdicRecBruta").Value = txtvlrAdicRecBruta.Text.Trim
                DataGridView2.Rows(Pos).Cells("vlrBcCPRB").Value = txtvlrBcCPRB.Text.Trim()
                DataGridView2.Rows(Pos).Cells("vlrCPRBapur").Value = txtvlrCPRBapur.Text.Trim()
                I = "I"
                m = "CÓDIGO DE ATIV. ECON. INCLUÍDO MANUALMENTE"
            Else
                If DataGridView2.SelectedRows.Count = 0 Then
                    MsgBox("Não existem linhas para salvar!", MsgBoxStyle.Critical, "ATENÇÃO")
                    Exit Sub
                End If
                DataGridView2.CurrentRow.Cells("vlrRecBrutaAtiv").Value = txtvlrRecBrutaAtiv.Text.Trim()
                DataGridView2.CurrentRow.Cells("vlrExcRecBruta").Value = txtvlrExcRecBruta.Text.Trim()
                DataGridView2.CurrentRow.Cells("vlrAdicRecBruta").Value = txtvlrAdicRecBruta.Text.Trim()
                DataGridView2.CurrentRow.Cells("vlrBcCPRB").Value = txtvlrBcCPRB.Text.Trim()
                DataGridView2.CurrentRow.Cells("vlrCPRBapur").Value = txtvlrCPRBapur.Text.Trim()
                I = "A"
            End If

GravaItens:
            Dim fncR2060 As New R2060Funcoes
            fncR2060.ConnectionStringCENTRALIZADOR = Me.ConnectionStringCENTRALIZADOR
            fncR2060.ConnectionStringMYGASGER = Me.ConnectionStringMYGASGER
            fncR2060.CaixaEntrada = CaixaEntrada

            fncR2060.Ano = dtpGeracao.Value.Year
            fncR2060.Mes = dtpGeracao.Value.Month
            fncR2060.ID = txtID.Text.Trim
            fncR2060.Usuario = My.Settings.UsuarioLogin
            ' Hands the whole DataGridView2 to SalvaR2060Itens with the header's ID and the year
            ' and month of dtpGeracao.
            fncR2060.SalvaR2060Itens(DataGridView2)

            Dim fncTORROREXReinfPrincipal As New TORROREXReinfPrincipalFuncoes("", "", CaixaEntrada, ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)

            'INSERIR LOG DE AÇÃO
            fncTORROREXReinfPrincipal.GravaLogREINF(fncR2060.SQL, "TELA R-2060", My.Settings.UsuarioLogin, "R2060", m, fncR2060.ID, I)
            If Pergunta = "S" Then
                MsgBox("Itens salvos com sucesso!", MsgBoxStyle.Information, "MENSAGEM")
            End If
        Catch ex As Exception
            If Pergunta <> "S" Then Throw
            MsgBox(ex.Message)

        End Try
    End Sub
    ''' <summary>
    ''' Unlike process deletion, the row is not removed from DataGridView2 here. The grid goes to
    ''' ExcluiR2060Itens, and the form then reloads the record selected in DataGridView1 so the grid
    ''' shows what storage holds.
    ''' </summary>
    Private Sub btnExcluirCodAtividade_Click(sender As Object, e As EventArgs) Handles btnExcluirCodAtividade.Click
        Try
            Dim m As String = ""
            Dim I As String = ""
            m = ""
            I = ""
            If DataGridView2.SelectedRows.Count = 0 Then
                MsgBox("Não existem linhas para excluir!", MsgBoxStyle.Critical, "ATENÇÃO")
                Exit Sub
            End If
            I = "E"
            m = "ATIV. ECON. EXCLUÍDA MANUALMENTE - COD.: " & DataGridView2.CurrentRow.Cells("codAtivEcon").Value.ToString

            Dim fncR2060 As New R2060Funcoes
            fncR2060.ConnectionStringCENTRALIZADOR = Me.ConnectionStringCENTRALIZADOR
            fncR2060.ConnectionStringMYGASGER = Me.ConnectionStringMYGASGER
            fncR2060.CaixaEntrada = CaixaEntrada

            fncR2060.Ano = dtpGeracao.Value.Year
            fncR2060.Mes = dtpGeracao.Value.Month
            fncR2060.ID = txtID.Text.Trim
            fncR2060.Usuario = My.Settings.UsuarioLogin
            fncR2060.ExcluiR2060Itens(DataGridView2)

            Dim fncTORROREXReinfPrincipal As New TORROREXReinfPrincipalFuncoes("", "", CaixaEntrada, ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)

            'INSERIR LOG DE AÇÃO
            fncTORROREXReinfPrincipal.GravaLogREINF(fncR2060.SQL, "TELA R-2060", My.Settings.UsuarioLogin, "R2060", m, fncR2060.ID, I)
            MsgBox("Item excluído com sucesso!", MsgBoxStyle.Information, "MENSAGEM")
            btnNovoCodAtividade_Click(sender, e)
            DataGridView1_CellClick(sender, Nothing)
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Saves the full record in a fixed order: the header through SalvaR2060, then the processes,
    ''' then the activity items, both on their silent paths. An exception from any of the three
    ''' lands in this Catch, so the log entry, the success message and the reset run only when all
    ''' three succeed.
    ''' </summary>
    Private Sub btnGerar_Click(sender As Object, e As EventArgs) Handles btnGerar.Click
        Try
            Dim fncR2060 As New R2060Funcoes
            fncR2060.ConnectionStringCENTRALIZADOR = Diversos.ConnectionStringDB
            fncR2060.ConnectionStringMYGASGER = ConnectionStringDB2
            fncR2060.CaixaEntrada = CaixaEntrada

            fncR2060.Mes = dtpGeracao.Value.Month
            fncR2060.Ano = dtpGeracao.Value.Year
            fncR2060.Usuario = My.Settings.UsuarioLogin
            fncR2060.ID = txtID.Text.Trim
            ' The inscription type is fixed at "1" and the number is CaixaEntrada, matching the
            ' fixed "1 - CNPJ" text in txttpInsc.
            fncR2060.tpInsc = "1"
            fncR2060.nrInsc = CaixaEntrada
            ' The period is sent as text for day 1 of the month of dtpperApur, for example "01/3/"
            ' plus the year in month 3, with the month unpadded.
            fncR2060.perApur = "01/" & dtpperApur.Value.Month & "/" & dtpperApur.Value.Year
            ' indRetif and tpInscEstab take the first character of their combos' text.
            fncR2060.indRetif = cmbIndRetif.Text.Substring(0, 1)
            fncR2060.nrRecibo = txtnrRecibo.Text.Trim
            fncR2060.nrInscEstab = txtnrInscEstab.Text
            fncR2060.tpInscEstab = cmbtpInscEstab.Text.Substring(0, 1)
            fncR2060.vlrRecBrutaTotal = txtvlrRecBrutaTotal.Text
            fncR2060.vlrCPApurTotal = txtvlrCPApurTotal.Text
            fncR2060.vlrCPRBSuspTotal = txtvlrCPRBSuspTotal.Text

            fncR2060.SalvaR2060()
            SalvaProcessos()
            SalvaValoresCodAtividade()


            Dim fncTORROREXReinfPrincipal As New TORROREXReinfPrincipalFuncoes("", "", CaixaEntrada, ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)

            'INSERIR LOG DE AÇÃO
            fncTORROREXReinfPrincipal.GravaLogREINF(fncR2060.SQL, "TELA R-2060", My.Settings.UsuarioLogin, "R2060", "", fncR2060.ID, "I")
            MsgBox("Salvo com sucesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
            ' Resetting and then refreshing leaves a blank form with DataGridView1 reloaded for
            ' the same month.
            btnNovo_Click(sender, e)
            btnRefresh_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the whole record selected in DataGridView1 after a Yes/No confirmation; answering No
    ''' leaves everything untouched. The log records the SQL produced by the deletion, and then the
    ''' list is reloaded.
    ''' </summary>
    Private Sub btnExcluirReg_Click(sender As Object, e As EventArgs) Handles btnExcluirReg.Click
        Try
            If DataGridView1.SelectedRows.Count = 0 Then
                MsgBox("Não existem linhas para excluir!", MsgBoxStyle.Critical, "ERRO")
                Exit Sub
            End If
            If MsgBox("O registro será excluído. Deseja continuar?", MsgBoxStyle.YesNo, "ATENÇÃO") = MsgBoxResult.No Then Exit Sub
            Dim fncR2060 As New R2060Funcoes
            fncR2060.ConnectionStringCENTRALIZADOR = Me.ConnectionStringCENTRALIZADOR
            fncR2060.ConnectionStringMYGASGER = Me.ConnectionStringMYGASGER
            fncR2060.CaixaEntrada = CaixaEntrada
            fncR2060.Ano = dtpGeracao.Value.Year
            fncR2060.Mes = dtpGeracao.Value.Month
            ' The ID deleted is the one in the selected row of DataGridView1.
            fncR2060.ID = DataGridView1.SelectedRows(0).Cells("ID").Value.ToString.Trim

            Dim fncTORROREXReinfPrincipal As New TORROREXReinfPrincipalFuncoes("", "", CaixaEntrada, ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)

            fncR2060.ExcluiRegistroR2060REINF(fncR2060.ID)
            'INSERIR LOG DE AÇÃO
            fncTORROREXReinfPrincipal.GravaLogREINF(fncR2060.SQL, "TELA R-2060", My.Settings.UsuarioLogin, "R2060", "REGISTRO " & fncR2060.ID & " EXCLUÍDO PELA OPÇÃO DE EXCLUIR REGISTRO.", fncR2060.ID, "E")
            MsgBox("Excluído com sucesso!", MsgBoxStyle.Information, "MENSAGEM")
            btnRefresh_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the clicked record's ID and Estabelecimento cells in CarregaID and nrInscEstab, then
    ''' loads the record. e is never read, so other handlers call this with Nothing to reload the
    ''' current row. With no current row, the cell access throws and the Catch shows the message.
    ''' </summary>
    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            CarregaID = DataGridView1.CurrentRow.Cells("ID").Value.ToString.Trim
            nrInscEstab = DataGridView1.CurrentRow.Cells("Estabelecimento").Value.ToString.Trim
            CarregaRegistro()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Choosing exactly "2 - Arquivo de retificação" looks up a receipt number for the current ID
    ''' and the period of dtpGeracao. When a non-blank number comes back, it goes to txtnrRecibo,
    ''' the current ID is kept in IDAntigo, and BuscaID gives the record a new ID. Any other choice
    ''' clears the receipt.
    ''' </summary>
    Private Sub cmbIndRetif_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbIndRetif.SelectedIndexChanged
        Try
            If cmbIndRetif.Text = "2 - Arquivo de retificação" Then
                Dim nrRecibo As String = ""

                Dim fncTORROREXReinfPrincipal As New TORROREXReinfPrincipalFuncoes(GCD, IDCentralizador, CaixaEntrada, ConnectionStringDB2, ConnectionStringDB)
                fncTORROREXReinfPrincipal.BuscaNroReciboRetif(nrRecibo, txtID.Text, dtpGeracao.Value.Year, dtpGeracao.Value.Month)

                If nrRecibo.Trim <> "" Then
                    txtnrRecibo.Text = nrRecibo.Trim
                    IDAntigo = txtID.Text

                    ' PASSAR BUSCA ID PARA GERAR UM NOVO
                    BuscaID()
                End If
            Else
                txtnrRecibo.Text = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Loads the record named by CarregaID and nrInscEstab into the whole form: header fields,
    ''' totals, and both detail grids from the Processos and Itens tables of DataSetItens. Any
    ''' error, such as a missing table or an amount that CDbl rejects, stops loading at that point
    ''' and is shown, and the rows already added remain.
    ''' </summary>
    Private Sub CarregaRegistro()
        Try
            Dim fncR2060 As New R2060Funcoes

            fncR2060.ConnectionStringCENTRALIZADOR = Me.ConnectionStringCENTRALIZADOR
            fncR2060.ConnectionStringMYGASGER = Me.ConnectionStringMYGASGER
            fncR2060.CaixaEntrada = CaixaEntrada
            fncR2060.ID = CarregaID
            fncR2060.nrInscEstab = nrInscEstab

            fncR2060.BuscaRegistroIDR2060()
            txtID.Text = CarregaID
            ' The handler is detached while the combo is set, so loading a record with indRetif
            ' "2" does not trigger the receipt lookup and BuscaID, which would replace the ID just
            ' placed in txtID. It is reattached right after.
            RemoveHandler cmbIndRetif.SelectedIndexChanged, AddressOf cmbIndRetif_SelectedIndexChanged

            ' The item is chosen by first character, so an indRetif that matches no item leaves
            ' the combo as it was.
            For I = 0 To cmbIndRetif.Items.Count - 1
                If CType(cmbIndRetif.Items(I), System.String).Substring(0, 1) = fncR2060.indRetif Then
                    cmbIndRetif.SelectedIndex = I
                End If
            Next
            AddHandler cmbIndRetif.SelectedIndexChanged, AddressOf cmbIndRetif_SelectedIndexChanged

            txtnrRecibo.Text = fncR2060.nrRecibo
            ' perApur is assigned directly to the picker's Value, so the loaded value must convert
            ' to a Date.
            dtpperApur.Value = fncR2060.perApur
            txttpInsc.Text = "1 - CNPJ"
            txtnrInsc.Text = fncR2060.nrInsc

            For I = 0 To cmbtpInscEstab.Items.Count - 1
                If CType(cmbtpInscEstab.Items(I), System.String).Substring(0, 1) = fncR2060.tpInscEstab Then
                    cmbtpInscEstab.SelectedIndex = I
                End If
            Next
            txtnrInscEstab.Text = fncR2060.nrInscEstab
            txtvlrRecBrutaTotal.Text = fncR2060.vlrRecBrutaTotal
            txtvlrCPApurTotal.Text = fncR2060.vlrCPApurTotal
            txtvlrCPRBSuspTotal.Text = fncR2060.vlrCPRBSuspTotal
            ' Stored totals are reformatted through the LostFocus handler so they look the same as
            ' typed values.
            txtvlrRecBrutaTotal_LostFocus(txtvlrRecBrutaTotal, Nothing)
            txtvlrRecBrutaTotal_LostFocus(txtvlrCPApurTotal, Nothing)
            txtvlrRecBrutaTotal_LostFocus(txtvlrCPRBSuspTotal, Nothing)

            ' Recreating the columns also empties the grid's rows. Each process row is then
            ' appended and filled at RowCount - 1, which is the index of the row just added.
            CriaColunasProcessos()
            For I = 0 To fncR2060.DataSetItens.Tables("Processos").Rows.Count - 1
                dtgProcessos.Rows.Add()
                dtgProcessos.Rows(dtgProcessos.RowCount - 1).Cells("tpProc").Value = fncR2060.DataSetItens.Tables("Processos").Rows(I)("tpProc").ToString.Trim
                dtgProcessos.Rows(dtgProcessos.RowCount - 1).Cells("tpProcNome").Value = fncR2060.DataSetItens.Tables("Processos").Rows(I)("tpProcNome").ToString.Trim
                dtgProcessos.Rows(dtgProcessos.RowCount - 1).Cells("nrProc").Value = fncR2060.DataSetItens.Tables("Processos").Rows(I)("nrProc").ToString.Trim
                dtgProcessos.Rows(dtgProcessos.RowCount - 1).Cells("codSusp").Value = fncR2060.DataSetItens.Tables("Processos").Rows(I)("codSusp").ToString.Trim
                ' Amounts go through CDbl and a custom format string before reaching the cell. The
                ' CellClick handlers reformat them with n2 when copying them into the text boxes.
                dtgProcessos.Rows(dtgProcessos.RowCount - 1).Cells("vlrCPRBSusp").Value = Format(CDbl(fncR2060.DataSetItens.Tables("Processos").Rows(I)("vlrCPRBSusp").ToString.Trim), "#0.0,0")
            Next I
            CriaColunasCodAtivEcon()
            For I = 0 To fncR2060.DataSetItens.Tables("Itens").Rows.Count - 1
                DataGridView2.Rows.Add()
                DataGridView2.Rows(DataGridView2.RowCount - 1).Cells("codAtivEcon").Value = fncR2060.DataSetItens.Tables("Itens").Rows(I)("codAtivEcon").ToString.Trim
                DataGridView2.Rows(DataGridView2.RowCount - 1).Cells("vlrRecBrutaAtiv").Value = Format(CDbl(fncR2060.DataSetItens.Tables("Itens").Rows(I)("vlrRecBrutaAtiv").ToString.Trim), "#0.0,0")
                DataGridView2.Rows(DataGridView2.RowCount - 1).Cells("vlrExcRecBruta").Value = Format(CDbl(fncR2060.DataSetItens.Tables("Itens").Rows(I)("vlrExcRecBruta").ToString.Trim), "#0.0,0")
                DataGridView2.Rows(DataGridView2.RowCount - 1).Cells("vlrAdicRecBruta").Value = Format(CDbl(fncR2060.DataSetItens.Tables("Itens").Rows(I)("vlrAdicRecBruta").ToString.Trim), "#0.0,0")
                DataGridView2.Rows(DataGridView2.RowCount - 1).Cells("vlrBcCPRB").Value = Format(CDbl(fncR2060.DataSetItens.Tables("Itens").Rows(I)("vlrBcCPRB").ToString.Trim), "#0.0,0")
                DataGridView2.Rows(DataGridView2.RowCount - 1).Cells("vlrCPRBapur").Value = Format(CDbl(fncR2060.DataSetItens.Tables("Itens").Rows(I)("vlrCPRBapur").ToString.Trim), "#0.0,0")
            Next

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the clicked activity row into the text boxes and disables txtcodAtivEcon, putting the
    ''' area in edit mode for SalvaValoresCodAtividade. Each amount is then reformatted by the
    ''' LostFocus handler.
    ''' </summary>
    Private Sub DataGridView2_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        If DataGridView2.CurrentRow Is Nothing Then Exit Sub
        txtcodAtivEcon.Enabled = False
        txtcodAtivEcon.Text = DataGridView2.CurrentRow.Cells("codAtivEcon").Value.ToString.Trim
        txtvlrRecBrutaAtiv.Text = DataGridView2.CurrentRow.Cells("vlrRecBrutaAtiv").Value.ToString.Trim
        txtvlrExcRecBruta.Text = DataGridView2.CurrentRow.Cells("vlrExcRecBruta").Value.ToString.Trim
        txtvlrAdicRecBruta.Text = DataGridView2.CurrentRow.Cells("vlrAdicRecBruta").Value.ToString.Trim
        txtvlrBcCPRB.Text = DataGridView2.CurrentRow.Cells("vlrBcCPRB").Value.ToString.Trim
        txtvlrCPRBapur.Text = DataGridView2.CurrentRow.Cells("vlrCPRBapur").Value.ToString.Trim

        txtvlrRecBrutaTotal_LostFocus(txtvlrRecBrutaAtiv, Nothing)
        txtvlrRecBrutaTotal_LostFocus(txtvlrExcRecBruta, Nothing)
        txtvlrRecBrutaTotal_LostFocus(txtvlrAdicRecBruta, Nothing)
        txtvlrRecBrutaTotal_LostFocus(txtvlrBcCPRB, Nothing)
        txtvlrRecBrutaTotal_LostFocus(txtvlrCPRBapur, Nothing)
    End Sub
End Class
