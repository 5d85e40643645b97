' Validates the files placed in a second list view and shows every finding in one report. The form
' fills ListView1 from a chosen folder, and files move to ListView2 by double-click or
' drag-and-drop. btnValidar_Click reads each file in ListView2 with LerArquivoECF and rejects
' files whose E01 c11 differs from Identificacao. It then runs structural checks on the E01, E02,
' E12, E13, E14 and E15 tables, a cross-check of E13/E14/E15 and a character scan, and each check
' appends rows to one shared report table. The fields ArquivoCorrente and NroFabricacaoCorrente
' are set in a fixed order so that each row is labeled with the file and the NroFabricacao of the
' table checked last. When ListaArquivos is filled before loading, the form validates that list at
' once and closes.
Imports TORROREXFuncoes
Imports ZALSALIX_Relatorios
Imports System.Environment
Imports System.IO
Imports System.Text

Public Class frmValida
    ''' <summary>
    ''' Shared helper instance. ValidaCNPJ_CPF checks E01 c11 and E02 c5, and ArquivoPassouNoFiltro
    ''' decides which folder files are listed while the filter box is checked.
    ''' </summary>
    Private Funcoes As New TORROREXMonitorFuncoes
    ''' <summary>
    ''' Compared with the trimmed c11 of the first E01 row of each file. A file whose value differs
    ''' is reported as "Caixa de Entrada Inválida" and skips all other checks. The caller must set
    ''' it before validation runs.
    ''' </summary>
    Public Identificacao As String = ""
    ''' <summary>
    ''' Pipe-separated file names. When it is non-blank at load, each name is added under C:\Temp\
    ''' to ListView2, validation runs without the confirmation prompt, and the form closes after the
    ''' report viewer is dismissed.
    ''' </summary>
    Public ListaArquivos As String = ""
    ''' <summary>
    ''' Pipe-separated entries of at least six '+'-separated parts. The parts are a key passed to
    ''' BuscarErrosAuditoria, then Identificacao, DataMovimento, NroFabricacao, SeqRecepcao and a
    ''' two-character code. It is read only once, after all files in ListView2 have been checked.
    ''' </summary>
    Public ListaArquivosPKAuditoria As String = ""

    ''' <summary>
    ''' Name of the file being validated, without its folder. btnValidar_Click sets it for each
    ''' file, and every Criticar method reads it to fill NomeArquivo in its report rows.
    ''' </summary>
    Private ArquivoCorrente As String
    ''' <summary>
    ''' Cleared for each file. Each Criticar method then overwrites it from c2 of its own table, in
    ''' the order E01, E02, E12, E13, E14, E15. Rows added later in the same file therefore show the
    ''' value from the table checked most recently, or the placeholder while it is blank.
    ''' </summary>
    Private NroFabricacaoCorrente As String
    ''' <summary>
    ''' Data and Hora are scratch holders for the text tested with IsDate. Only the latest
    ''' assignment matters, and nothing else reads them.
    ''' </summary>
    Private Data As String
    Private Hora As String

    ''' <summary>
    ''' Saves the folder box into user settings before closing, so the next load without
    ''' ListaArquivos restores the same folder and lists its files again.
    ''' </summary>
    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        My.Settings.UltimaPastaSelecaoValidacao = txtPathCaixaEntrada.Text
        My.Settings.Save()
        Close()
        Dispose()
    End Sub

    ''' <summary>
    ''' Two modes. With ListaArquivos set, the form fills ListView2, validates, shows the report and
    ''' closes without waiting for the user. Otherwise it restores the last folder and fills
    ''' ListView1 from it.
    ''' </summary>
    Private Sub frmValida_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FormatListView(ListView1)
        FormatListView(ListView2)

        If (ListaArquivos.Trim.Length <> 0) Then
            ' Split on '|' keeps empty segments. A trailing or doubled separator therefore adds an
            ' item whose text is only the folder C:\Temp\.
            Dim ArrayArquivos() As String = ListaArquivos.Split("|")
            Dim I As Integer

            For I = 0 To ArrayArquivos.Length - 1
                Dim Item As ListViewItem

                ' Only the path text is added. The size and date columns stay empty for these
                ' items, which validation does not read anyway.
                Item = ListView2.Items.Add("C:\Temp\" & ArrayArquivos(I))
            Next

            ' Called directly with the load arguments. Because ListaArquivos is non-blank,
            ' btnValidar_Click skips its Yes/No prompt, and its report viewer opens modally before
            ' Close runs on the next line.
            btnValidar_Click(sender, e)
            Close()
            Dispose()
        Else
            txtPathCaixaEntrada.Text = My.Settings.UltimaPastaSelecaoValidacao.Trim
            ' Refresh clears ListView1 and lists the files of the restored folder. A blank folder
            ' box leaves the list empty, and so does a folder that cannot be read.
            btnRefresh_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Cancelling the dialog clears the folder box and returns without refreshing, so ListView1
    ''' keeps its current items. Choosing a folder refreshes the list from it.
    ''' </summary>
    Private Sub cmdPathCaixaEntrada_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPathCaixaEntrada.Click
        fbd.Description = "Selecione uma pasta para a Caixa de Entrada"
        fbd.RootFolder = Environment.SpecialFolder.MyComputer
        fbd.ShowNewFolderButton = False

        If (fbd.ShowDialog = Windows.Forms.DialogResult.OK) Then
            txtPathCaixaEntrada.Text = fbd.SelectedPath
        Else
            txtPathCaixaEntrada.Text = ""
            Exit Sub
        End If

        btnRefresh_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Empties the given list view and rebuilds it as a three-column details view: full path, size
    ''' in KB and last write time. Multi-select and drop are enabled. Both list views share this
    ''' layout, so items moved between them keep their columns aligned.
    ''' </summary>
    Private Sub FormatListView(ByRef ListView As ListView)
        ListView.Items.Clear()
        ListView.Items.Clear()

        ListView.HideSelection = False
        ListView.MultiSelect = True
        ListView.FullRowSelect = True
        ListView.AllowColumnReorder = True
        ListView.AllowDrop = True
        ListView.View = View.Details

        ' Columns are cleared before they are added. Repeated calls, as from btnLimpar_Click and
        ' every refresh, therefore never stack duplicate columns.
        ListView.Columns.Clear()
        ListView.Columns.Add("Arquivo")
        ListView.Columns.Add("Tamanho")
        ListView.Columns.Add("Ultima Modificação")

        ListView.Columns(0).Width = 335
        ListView.Columns(1).Width = 75
        ListView.Columns(2).Width = 120

        ListView.Columns(0).TextAlign = HorizontalAlignment.Left
        ListView.Columns(1).TextAlign = HorizontalAlignment.Left
        ListView.Columns(2).TextAlign = HorizontalAlignment.Left
    End Sub

    ''' <summary>
    ''' Moves the first selected item to the other list view. It copies the text and subitems into a
    ''' new item and then removes the original. sender is late-bound, so it must be ListView1 or
    ''' ListView2. SelectedItems.Item(0) needs at least one selected item at the moment of the
    ''' double-click.
    ''' </summary>
    Private Sub ListView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView2.DoubleClick, ListView1.DoubleClick
        Dim Item As ListViewItem = sender.SelectedItems.Item(0)
        Dim I, J As Integer

        If (sender Is ListView1) Then
            'Migra do ListView-1 para o ListView-2
            ListView2.Items.Add(Item.Text)
            ' Starts at 1 because subitem 0 is the item text, which Items.Add already copied. The
            ' new item is found as the last item of the target list.
            For J = 1 To Item.SubItems.Count - 1
                ListView2.Items.Item(ListView2.Items.Count - 1).SubItems.Add(Item.SubItems.Item(J).Text)
            Next
        Else
            'Migra do ListView-2 Para o ListView-1
            ListView1.Items.Add(Item.Text)
            For J = 1 To Item.SubItems.Count - 1
                ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Add(Item.SubItems.Item(J).Text)
            Next
        End If

        ' Removal from the source comes after the copy, so the item exists in exactly one list
        ' once the handler returns.
        sender.Items.Remove(sender.SelectedItems.Item(0))
    End Sub

    ''' <summary>
    ''' Starts a move drag carrying all selected items as an array under a custom format name, which
    ''' DragEnter and DragDrop both look for.
    ''' </summary>
    Private Sub ListView_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles ListView2.ItemDrag, ListView1.ItemDrag
        'A new array is declared
        'The array size is determined by the number of selected items
        Dim selected(sender.SelectedItems.Count - 1) As ListViewItem

        ' The array has SelectedItems.Count slots, since VB gives it the upper bound Count-1. The
        ' slots are filled in selection order. The first slot's Tag then receives the source
        ' control's name, so the drop handler can tell a drop back onto the same list.
        Dim i As Integer = 0
        'Go through each item in the collection of selected items
        'add each of them to the array
        For Each selitem As ListViewItem In sender.SelectedItems
            selected(i) = selitem
            i += 1
        Next

        'The first ListViewItem is given the control name as its tag
        selected(0).Tag = sender.name

        'DoDragDrop is initiated on the ListView control with some data
        'The name of the data is given because that data type can be identified when dropped
        'The array containing the selected items is the data
        'This data will be received in the DragDrop Event
        sender.DoDragDrop(New DataObject("System.Windows.Forms.ListViewItem()", selected), DragDropEffects.Move)
    End Sub

    ''' <summary>
    ''' Accepts only data in the ListViewItem array format. Files, text or other data dragged from
    ''' outside show the no-drop effect and never reach DragDrop.
    ''' </summary>
    Private Sub ListView_DragEnter(ByVal sender As Object, ByVal e As DragEventArgs) Handles ListView2.DragEnter, ListView1.DragEnter
        'See if the data format is one we want
        If e.Data.GetDataPresent("System.Windows.Forms.ListViewItem()") Then
            e.Effect = DragDropEffects.Move
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Copies each dragged item and its subitems into the list view it was dropped on. Per copied
    ''' item, it removes one currently selected item from the opposite list view.
    ''' </summary>
    Private Sub ListView_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs) Handles ListView2.DragDrop, ListView1.DragDrop
        'Fetch the data from the DataObject provided in the arguments
        'The fetched data must be cast as an array of ListViewItems
        Dim selected() As ListViewItem

        ' Retrieves the array that ItemDrag packed, with the source list view's name in the Tag of
        ' its first element.
        selected = CType(e.Data.GetData("System.Windows.Forms.ListViewItem()"), ListViewItem())

        ' If Tag equals the target's name, the drop landed on the list it came from, and the
        ' handler leaves both lists unchanged.
        If (selected(0).Tag = sender.name) Then
            'The items were dropped on their own ListView, nothing to do
            Exit Sub
        End If

        Dim Item As ListViewItem
        Dim i, j As Integer

        ' One pass per dragged item. Items.Add returns the new item, so the subitems are appended
        ' to the copy directly.
        For i = 0 To selected.Length - 1

            Item = sender.Items.Add(selected(i).Text)
            For j = 1 To selected(i).SubItems.Count - 1
                Item.SubItems.Add(selected(i).SubItems(j).Text)
            Next

            'After the item has been placed in the new area it can be removed from the original one
            If (sender Is ListView1) Then
                ' Each pass removes the first still-selected item of the source list. The dragged
                ' items are that list's selected items, so N passes remove all N of them. Example:
                ' three dragged items give three passes, and each pass removes whatever is
                ' SelectedItems(0) at that moment.
                ListView2.Items.Remove(ListView2.SelectedItems.Item(0))
            Else
                ListView1.Items.Remove(ListView1.SelectedItems.Item(0))
            End If
        Next
    End Sub

    ''' <summary>
    ''' After confirmation, ListView2 is emptied and the folder is re-read. Files just cleared
    ''' reappear in ListView1, because the refresh skips only paths still listed in ListView2.
    ''' </summary>
    Private Sub btnLimpar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLimpar.Click
        If (MsgBox("Limpar a Seleção de Arquivos para Validação?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.Yes) Then
            FormatListView(ListView2)
            btnRefresh_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Toggling the filter re-reads the folder at once, so ListView1 always reflects the current
    ''' filter setting.
    ''' </summary>
    Private Sub chkAtivarFiltro_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAtivarFiltro.CheckedChanged
        btnRefresh_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Main validation pass. For each file in ListView2 it reads the file, rejects files of another
    ''' inbox, records parser structure errors, runs the table checks, cross-checks E12/E14/E15 and
    ''' scans for invalid characters. Afterwards it adds the audit findings from
    ''' ListaArquivosPKAuditoria and shows all rows of a single report table in a rptECFVal viewer.
    ''' </summary>
    Private Sub btnValidar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidar.Click
        ' An empty ListView2 stops here with a message, in automatic mode as well as manual mode.
        If (ListView2.Items.Count = 0) Then
            MsgBox("Nenhum Arquivo Selecionado", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        Else
            ' The confirmation prompt appears only in manual mode. In automatic mode, started from
            ' the load handler, validation runs straight away.
            If (ListaArquivos.Trim.Length = 0) Then
                Dim Msg As String = "Deseja Iniciar a Execução ?"
                If (MsgBox(Msg, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No) Then Exit Sub
            End If
        End If

        ' One report table collects the rows of every file. Each row carries obs (record sequence
        ' or placeholder), NomeArquivo, NroFabricacao, modelo (record name), obs1 (field or
        ' category) and obs2 (message).
        Dim DsRel As New ZALSALIX_relatorioDataTable
        DsRel.Namespace = "Relatorio"

        Dim ArqDataMovimento As String = ""
        ' The wait cursor stays on while every file is read and checked, and is restored just
        ' before the viewer opens.
        Me.Cursor = Cursors.WaitCursor

        Dim I As Integer
        For I = 0 To ListView2.Items.Count - 1

            '=========================================================================================================
            '1) EXECUTA A LEITURA DO ARQUIVO 
            '=========================================================================================================
            Dim ArquivoECF As String = ListView2.Items.Item(I).Text.Trim
            ' StringDados goes into the reader's constructor and is read afterwards as a
            ' '|'-separated list of structure error messages. Each non-blank message becomes one
            ' report row.
            Dim StringDados As String
            Dim LeArquivo As LerArquivoECF
            ' Reset for each file, so a value left by the previous file never labels rows of this
            ' one.
            NroFabricacaoCorrente = ""

            '==========================================================================================================
            'Transforma o Caminho do Arquivo C:\ARQ_ECF\00001.txt em apenas 00001.txt a fim de ser usado em relatorios
            '==========================================================================================================
            Dim txtArquivo As String = ArquivoECF
            ' Example: C:\ARQ_ECF\00001.txt splits on '\' into three parts, and UBound selects the
            ' last one, 00001.txt. A path without '\' yields the whole text.
            Dim txtArquivoUnic As String() = Split(txtArquivo, "\")
            ArquivoCorrente = txtArquivoUnic(UBound(txtArquivoUnic))

            StringDados = ""
            ' The connection string comes from user settings. The five empty strings and False are
            ' passed exactly as shown.
            LeArquivo = New LerArquivoECF(My.Settings.ConnectionStringDB, "", "", "", "", "", ArquivoECF, StringDados, False)
            Dim CxEntradaInvalida As Boolean = False

            '=========================================================================================================
            '2) VERIFICA SE O ARQUIVO PERTENCE A NOSSA CAIXA DE ENTRADA
            '=========================================================================================================
            If (LeArquivo.DataSet.Tables("E01") Is Nothing) Then
                ' Inbox ownership check. A missing E01 table is rejected. An E01 table with no
                ' rows passes here and is reported later by CriticarE01 as missing. Otherwise the
                ' trimmed c11 of the first row must equal Identificacao.
                CxEntradaInvalida = True
            ElseIf (LeArquivo.DataSet.Tables("E01").Rows.Count = 0) Then
                'Não gera crítica pois será apontada futuramente
            Else
                If (Not (LeArquivo.DataSet.Tables("E01").Rows(0).Item("c11").ToString.Trim = Identificacao)) Then
                    CxEntradaInvalida = True
                End If
            End If

            ' A rejected file gets this single row. Continue For then skips every later check for
            ' it, including the character scan.
            If (CxEntradaInvalida) Then
                Dim DrRel As ZALSALIX_relatorioRow
                DrRel = DsRel.NewRow
                DrRel.obs = "<não identificado>"
                DrRel.NomeArquivo = ArquivoCorrente
                DrRel.NroFabricacao = "<não identificado>"
                DrRel.modelo = ""
                DrRel.obs1 = "Caixa de Entrada Inválida"
                DrRel.obs2 = "Arquivo Não Pertence a Caixa de Entrada Selecionada ou não Localizado E01"
                DsRel.Rows.Add(DrRel)
                Continue For
            End If
            '=========================================================================================================


            ArqDataMovimento = ""
            ' The E01 c15 text becomes the date shown in parentheses under the file name in later
            ' rows. It stays blank when E01 has no rows.
            If (LeArquivo.DataSet.Tables("E01").Rows.Count > 0) Then ArqDataMovimento = LeArquivo.DataSet.Tables("E01").Rows(0).Item("c15").ToString.Trim

            '=========================================================================================================
            '3) CRITICA DA ESTRUTURA ALGORITMICA DO ARQUIVO 
            '=========================================================================================================
            '-------------------------------------------------------------------------------------------------------
            '3.01) ERROS COM AO MENOS UM REGISTRO NO ARQUIVO
            '     C02 - Não existe nenhum registro
            '-------------------------------------------------------------------------------------------------------
            If (StringDados.Trim.Length <> 0) Then
                ' Each non-blank segment becomes its own "Erro Estrutura" row, and empty segments
                ' from leading, trailing or doubled separators are skipped. NroFabricacaoCorrente
                ' is still blank at this point, so these rows show the placeholder.
                Dim Arr() As String = StringDados.Split("|")
                Dim J As Integer
                For J = 0 To Arr.Length - 1
                    If (Not (Arr(J).Trim.Length = 0)) Then
                        Dim DrRel As ZALSALIX_relatorioRow
                        DrRel = DsRel.NewRow
                        DrRel.obs = "<não identificado>"
                        DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
                        DrRel.NroFabricacao = IIf(NroFabricacaoCorrente.Trim.Length <> 0, NroFabricacaoCorrente.Trim, "<não identificado>")
                        DrRel.modelo = ""
                        DrRel.obs1 = "Erro Estrutura"
                        DrRel.obs2 = Arr(J)
                        DsRel.Rows.Add(DrRel)
                    End If
                Next
            End If
            '-------------------------------------------------------------------------------------------------------

            CriticarE01(LeArquivo.DataSet.Tables("E01"), DsRel, ArqDataMovimento)
            ' Order matters. Each Criticar method overwrites NroFabricacaoCorrente from its own
            ' table, so E01 runs first to label its rows with its own value. Each named table must
            ' exist in the DataSet, because the methods read Rows from it directly.
            CriticarE02(LeArquivo.DataSet.Tables("E02"), DsRel, ArqDataMovimento)
            CriticarE12(LeArquivo.DataSet.Tables("E12"), DsRel, ArqDataMovimento)
            CriticarE13(LeArquivo.DataSet.Tables("E13"), DsRel, ArqDataMovimento)
            CriticarE14(LeArquivo.DataSet.Tables("E14"), DsRel, ArqDataMovimento)
            CriticarE13xE14xE15(LeArquivo.DataSet.Tables("E13"), LeArquivo.DataSet.Tables("E14"), LeArquivo.DataSet.Tables("E15"), DsRel, ArqDataMovimento)

            '---------------------------------------------------------------------------------------------
            If (LeArquivo.DataSet.Tables("E12").Rows.Count > 0) Then

                '---------------------------------------------------------------------------------------------
                If (Not (Val(LeArquivo.DataSet.Tables("E12").Rows(0).Item("c12").ToString.Trim.Replace(",", ".")) = 0)) Then

                    '---------------------------------------------------------------------------------------------
                    Dim S As String = ""
                    ' Sums c16 over E15 rows whose c18 is "N". CStr follows the current culture
                    ' and may write a comma decimal separator. The Replace before each Val turns
                    ' it back into a dot, since Val stops reading at a comma. Example: S = "10,5"
                    ' is read as 10.5, and adding 2.25 gives 12.75.
                    Dim K As Integer
                    For K = 0 To LeArquivo.DataSet.Tables("E15").Rows.Count - 1
                        If (LeArquivo.DataSet.Tables("E15").Rows(K).Item("c18").ToString = "N") Then
                            S = CStr(Val(S.Replace(",", ".")) + Val(LeArquivo.DataSet.Tables("E15").Rows(K).Item("c16").ToString.Replace(",", ".")))
                        End If
                    Next

                    '---------------------------------------------------------------------------------------------
                    If (LeArquivo.DataSet.Tables("E14").Rows.Count = 0 Or LeArquivo.DataSet.Tables("E15").Rows.Count = 0 Or Val(S.Replace(",", ".")) = 0) Then
                        Dim DrRel As ZALSALIX_relatorioRow
                        DrRel = DsRel.NewRow
                        DrRel.obs = "<não identificado>"
                        DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
                        DrRel.NroFabricacao = IIf(NroFabricacaoCorrente.Trim.Length <> 0, NroFabricacaoCorrente.Trim, "<não identificado>")
                        DrRel.modelo = ""
                        DrRel.obs1 = "Erro Estrutura"
                        DrRel.obs2 = "E12 com Valor Venda Bruta sem E14 e/ou E15"
                        DsRel.Rows.Add(DrRel)
                    End If
                    '---------------------------------------------------------------------------------------------

                End If
            End If

            '---------------------------------------------------------------------------------------------
            If (LeArquivo.DataSet.Tables("E14").Rows.Count = 0 And Not (LeArquivo.DataSet.Tables("E15").Rows.Count = 0) Or _
                Not (LeArquivo.DataSet.Tables("E14").Rows.Count = 0) And LeArquivo.DataSet.Tables("E15").Rows.Count = 0) Then
                ' Reached when exactly one of E14 and E15 has rows. And binds tighter than Or, so
                ' the condition reads (E14 empty And E15 filled) Or (E14 filled And E15 empty).
                ' Both empty or both filled add nothing here.
                Dim DrRel As ZALSALIX_relatorioRow
                DrRel = DsRel.NewRow
                DrRel.obs = "<não identificado>"
                DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
                DrRel.NroFabricacao = IIf(NroFabricacaoCorrente.Trim.Length <> 0, NroFabricacaoCorrente.Trim, "<não identificado>")
                DrRel.modelo = ""
                DrRel.obs1 = "Erro Estrutura"
                DrRel.obs2 = "Ausencia de E14 com E15 ou vice versa"
                DsRel.Rows.Add(DrRel)
            End If
            '---------------------------------------------------------------------------------------------

            CriticarCaracteres(DsRel, ArquivoECF, ArqDataMovimento)
        Next
        '=========================================================================================================


        '=========================================================================================================
        '4) CRITICA DA ESTRUTURA DE AUDITORIA (PERFIL B)
        '=========================================================================================================
        If (Not (ListaArquivosPKAuditoria.Trim.Length = 0)) Then
            ' One Arquivos instance is reused. Its four properties are overwritten for every entry
            ' before BuscarErrosAuditoria or RetornaDescricaoErrosAlertasECF is called.
            Dim TotJM05 As New Arquivos
            Dim Arr() As String = ListaArquivosPKAuditoria.Split("|")

            '----------------------------------------------------------------------------------
            Dim K As Integer
            For K = 0 To Arr.Length - 1
                ' Each entry must split into at least six parts, or the Inf indexes throw. Inf(0)
                ' is handed to BuscarErrosAuditoria, and Inf(5) chooses the branch below.
                Dim Inf() As String = Arr(K).Split("+")
                TotJM05.Identificacao = Inf(1)
                TotJM05.DataMovimento = Inf(2)
                TotJM05.NroFabricacao = Inf(3)
                TotJM05.SeqRecepcao = Inf(4)
                Dim qtdeTotalizadores As String = Inf(5)

                ' Code "05" asks BuscarErrosAuditoria for an amount and reports only a non-zero
                ' amount. Any other code always adds a row whose message comes from
                ' RetornaDescricaoErrosAlertasECF for that code.
                If (qtdeTotalizadores = "05") Then
                    Dim TotAudit As String = TotJM05.BuscarErrosAuditoria(Inf(0))
                    '------------------------------------------------------------------------------
                    If (Not (Val(TotAudit.Trim.Replace(",", ".")) = 0)) Then
                        'Diferenças Auditadas 
                        Dim drRel As ZALSALIX_relatorioRow
                        drRel = DsRel.NewRow
                        drRel.obs = "<não identificado>"
                        ' In audit rows, the file column shows NroFabricacao and the movement date
                        ' reformatted as dd/MM/yyyy. CDate must be able to parse DataMovimento, or
                        ' the whole validation throws here.
                        drRel.NomeArquivo = TotJM05.NroFabricacao.Trim & vbNewLine & "(" & Format(CDate(TotJM05.DataMovimento), "dd/MM/yyyy") & ")"
                        drRel.NroFabricacao = IIf(TotJM05.NroFabricacao.Trim.Length <> 0, TotJM05.NroFabricacao.Trim, "<não identificado>")
                        drRel.modelo = ""
                        drRel.obs1 = "Erro Estrutura"
                        ' Example: TotAudit "12,5" becomes 12.5 and is shown as "(12.50)", or with
                        ' a comma where the current culture uses one as the decimal separator.
                        drRel.obs2 = "05 - Diferença Entre E14 e E15 (" & Format(Val(TotAudit.Trim.Replace(",", ".")), "0.00") & ")"
                        DsRel.Rows.Add(drRel)
                    End If
                    '------------------------------------------------------------------------------
                Else
                    Dim drRel As ZALSALIX_relatorioRow
                    drRel = DsRel.NewRow
                    drRel.obs = "<não identificado>"
                    drRel.NomeArquivo = TotJM05.NroFabricacao.Trim & vbNewLine & "(" & Format(CDate(TotJM05.DataMovimento), "dd/MM/yyyy") & ")"
                    drRel.NroFabricacao = IIf(TotJM05.NroFabricacao.Trim.Length <> 0, TotJM05.NroFabricacao.Trim, "<não identificado>")
                    drRel.modelo = ""
                    drRel.obs1 = "Erro Estrutura"
                    drRel.obs2 = TotJM05.RetornaDescricaoErrosAlertasECF(qtdeTotalizadores)
                    DsRel.Rows.Add(drRel)
                    ' At the end of the loop body, Continue For behaves exactly like reaching
                    ' Next.
                    Continue For
                End If
            Next
            '----------------------------------------------------------------------------------
        End If
        '=========================================================================================================

        Dim DT As New DataTable("Tabela")
        ' The report is bound to DsRel itself through DT, so every row collected above reaches the
        ' report.
        DT = DsRel

        Dim Rpt As New rptECFVal
        ' Formula field text is wrapped in single quotes so the report reads the menu's labels as
        ' string literals.
        Rpt.SetDataSource(DT)
        Rpt.DataDefinition.FormulaFields.Item("Centralizador").Text = "'" & frmMenu.lblCentralizador.Text & "'"
        Rpt.DataDefinition.FormulaFields.Item("CaixaEntrada").Text = "'" & frmMenu.cmbCaixaEntrada.Text & "'"

        Dim f As New TorreNo.rptViewer
        f.rptDocument = Rpt

        ' The cursor is reset before ShowDialog, because ShowDialog blocks until the viewer
        ' closes.
        Me.Cursor = Cursors.Default
        f.ShowDialog()

    End Sub

    ''' <summary>
    ''' Opens frm05 on the one selected file of ListView2. An empty list, no selection or several
    ''' selected items only show a message.
    ''' </summary>
    Private Sub btnVisualizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVisualizar.Click
        If (ListView2.Items.Count = 0) Then
            MsgBox("Nenhum Arquivo Selecionado", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        Else
            If (Not (ListView2.SelectedItems.Count = 1)) Then
                MsgBox("Selecione Apenas Um Arquivo Por Vez Para Visualizar", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            Else
                Dim f As New frm05
                f.ArquivoFonte = ListView2.SelectedItems(0).Text()
                f.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the file line by line as UTF-8. It adds one row for each character whose Asc value is
    ''' outside 32 to 126, with the line number in obs and the first three characters of the line in
    ''' modelo.
    ''' </summary>
    Private Sub CriticarCaracteres(ByRef DataTableRel As DataTable, ByVal Arquivo As String, ByVal ArqDataMovimento As String)
        Dim codificacao As Encoding = Encoding.UTF8
        Dim leitorArquivo As New StreamReader(Arquivo, codificacao)
        Dim DrRel As ZALSALIX_relatorioRow
        Dim Caractere As String = ""
        ' Declared as String but used as a counter. Under loose typing, += converts it to a number
        ' and back. Example: "0" + 1 gives 1, which is stored as "1".
        Dim nroLinha As String = 0
        Dim linha As String = leitorArquivo.ReadLine

        While linha IsNot Nothing
            nroLinha += 1

            Dim J, K As Integer
            ' Mid and the loop are 1-based, so J is the column shown in the message. Example: a
            ' tab as the fourth character gives "Posição:  4 - Código ASCII: 9", with the extra
            ' space coming from Str's sign position.
            For J = 1 To linha.Length
                Caractere = Mid(linha, J, 1)
                ' Or evaluates both comparisons. Every offending character adds its own row, so a
                ' line with five such characters adds five rows.
                If (Asc(Caractere) < 32 Or Asc(Caractere) > 126) Then
                    DrRel = DataTableRel.NewRow
                    DrRel.obs = nroLinha
                    DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
                    DrRel.NroFabricacao = NroFabricacaoCorrente
                    DrRel.modelo = Mid(linha, 1, 3)
                    DrRel.obs1 = "Caractere Inválido"
                    DrRel.obs2 = "Caractere Inválido na Posição: " & Str(J) & " - Código ASCII: " & Asc(Caractere)
                    DataTableRel.Rows.Add(DrRel)
                End If
            Next

            linha = leitorArquivo.ReadLine

        End While

        leitorArquivo.Close()

    End Sub

    ''' <summary>
    ''' Checks the fields of the first E01 row only; further rows are not examined. An empty table
    ''' adds one "Registro Inexistente" row and returns, leaving NroFabricacaoCorrente blank until a
    ''' later table sets it.
    ''' </summary>
    Private Sub CriticarE01(ByRef Tabela As DataTable, ByRef DataTableRel As DataTable, ByVal ArqDataMovimento As String)
        Dim DrRel As ZALSALIX_relatorioRow

        If (Tabela.Rows.Count = 0) Then
            DrRel = DataTableRel.NewRow
            DrRel.obs = "<não identificado>"
            DrRel.NomeArquivo = ArquivoCorrente
            DrRel.NroFabricacao = "<não identificado>"
            DrRel.modelo = "E01"
            DrRel.obs1 = "Registro Inexistente"
            DrRel.obs2 = "Registro Inexistente"
            DataTableRel.Rows.Add(DrRel)
            Exit Sub
        Else
            ' This value labels the rows below, and it stays in place for later methods if their
            ' tables are empty.
            NroFabricacaoCorrente = Tabela.Rows(0).Item("c2").ToString.Trim
        End If


        ' Every check below adds at most one row and is independent of the others, so several
        ' failing fields give several rows, each tagged with the row's SeqRegistro.
        If (NroFabricacaoCorrente.Trim.Length = 0) Then
            DrRel = DataTableRel.NewRow
            DrRel.obs = Tabela.Rows(0).Item("SeqRegistro").ToString.Trim
            DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
            DrRel.NroFabricacao = "<não identificado>"
            DrRel.modelo = "E01"
            DrRel.obs1 = "2 - Número de fabricação"
            DrRel.obs2 = "Conteudo em Branco"
            DataTableRel.Rows.Add(DrRel)
        End If

        If (Tabela.Rows(0).Item("c4").ToString.Trim.Length = 0) Then
            DrRel = DataTableRel.NewRow
            DrRel.obs = Tabela.Rows(0).Item("SeqRegistro").ToString.Trim
            DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
            DrRel.NroFabricacao = NroFabricacaoCorrente
            DrRel.modelo = "E01"
            DrRel.obs1 = "4 - Tipo do ECF"
            DrRel.obs2 = "Conteudo em Branco"
            DataTableRel.Rows.Add(DrRel)
        End If

        If (Tabela.Rows(0).Item("c5").ToString.Trim.Length = 0) Then
            DrRel = DataTableRel.NewRow
            DrRel.obs = Tabela.Rows(0).Item("SeqRegistro").ToString.Trim
            DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
            DrRel.NroFabricacao = NroFabricacaoCorrente
            DrRel.modelo = "E01"
            DrRel.obs1 = "5 - Marca"
            DrRel.obs2 = "Conteudo em Branco"
            DataTableRel.Rows.Add(DrRel)
        End If

        If (Tabela.Rows(0).Item("c6").ToString.Trim.Length = 0) Then
            DrRel = DataTableRel.NewRow
            DrRel.obs = Tabela.Rows(0).Item("SeqRegistro").ToString.Trim
            DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
            DrRel.NroFabricacao = NroFabricacaoCorrente
            DrRel.modelo = "E01"
            DrRel.obs1 = "6 - Modelo"
            DrRel.obs2 = "Conteudo em Branco"
            DataTableRel.Rows.Add(DrRel)
        End If

        If (Tabela.Rows(0).Item("c7").ToString.Trim.Length = 0) Then
            DrRel = DataTableRel.NewRow
            DrRel.obs = Tabela.Rows(0).Item("SeqRegistro").ToString.Trim
            DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
            DrRel.NroFabricacao = NroFabricacaoCorrente
            DrRel.modelo = "E01"
            DrRel.obs1 = "7 - Versão do SB"
            DrRel.obs2 = "Conteudo em Branco"
            DataTableRel.Rows.Add(DrRel)
        End If

        ' IsDate accepts any text the current culture can parse as a date or time. The accepted
        ' formats therefore follow the machine's regional settings.
        Data = Tabela.Rows(0).Item("c8").ToString.Trim
        If (Not (IsDate(Data))) Then
            DrRel = DataTableRel.NewRow
            DrRel.obs = Tabela.Rows(0).Item("SeqRegistro").ToString.Trim
            DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
            DrRel.NroFabricacao = NroFabricacaoCorrente
            DrRel.modelo = "E01"
            DrRel.obs1 = "8 - Data da gravação do SB"
            DrRel.obs2 = "Data Inválida"
            DataTableRel.Rows.Add(DrRel)
        End If

        Hora = Tabela.Rows(0).Item("c9").ToString.Trim
        If (Not (IsDate(Hora))) Then
            DrRel = DataTableRel.NewRow
            DrRel.obs = Tabela.Rows(0).Item("SeqRegistro").ToString.Trim
            DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
            DrRel.NroFabricacao = NroFabricacaoCorrente
            DrRel.modelo = "E01"
            DrRel.obs1 = "9 - Hora da gravação do SB"
            DrRel.obs2 = "Hora Inválida"
            DataTableRel.Rows.Add(DrRel)
        End If

        ' Val reads a leading number and stops at the first character it cannot use. Blank,
        ' non-numeric and zero text all give 0 and are reported alike. Example: "000123" gives 123
        ' and passes, while "ABC" gives 0 and fails.
        If (Val(Tabela.Rows(0).Item("c10").ToString.Trim.Replace(",", ".")) = 0) Then
            DrRel = DataTableRel.NewRow
            DrRel.obs = Tabela.Rows(0).Item("SeqRegistro").ToString.Trim
            DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
            DrRel.NroFabricacao = NroFabricacaoCorrente
            DrRel.modelo = "E01"
            DrRel.obs1 = "10 - Número Seqüencial do ECF"
            DrRel.obs2 = "Conteudo em Branco ou Inválido"
            DataTableRel.Rows.Add(DrRel)
        End If

        ' This is the same c11 the inbox check compared with Identificacao. Here its format is
        ' validated through Funcoes.ValidaCNPJ_CPF.
        If (Not (Funcoes.ValidaCNPJ_CPF(Tabela.Rows(0).Item("c11").ToString.Trim))) Then
            DrRel = DataTableRel.NewRow
            DrRel.obs = Tabela.Rows(0).Item("SeqRegistro").ToString.Trim
            DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
            DrRel.NroFabricacao = NroFabricacaoCorrente
            DrRel.modelo = "E01"
            DrRel.obs1 = "11 - CNPJ do usuário"
            DrRel.obs2 = "Conteudo Inválido"
            DataTableRel.Rows.Add(DrRel)
        End If

        If (Tabela.Rows(0).Item("c12").ToString.Trim.Length = 0) Then
            DrRel = DataTableRel.NewRow
            DrRel.obs = Tabela.Rows(0).Item("SeqRegistro").ToString.Trim
            DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
            DrRel.NroFabricacao = NroFabricacaoCorrente
            DrRel.modelo = "E01"
            DrRel.obs1 = "12 - Comando de geração"
            DrRel.obs2 = "Conteudo Inválido"
            DataTableRel.Rows.Add(DrRel)
        End If

        If (Val(Tabela.Rows(0).Item("c13").ToString.Trim.Replace(",", ".")) = 0) Then
            DrRel = DataTableRel.NewRow
            DrRel.obs = Tabela.Rows(0).Item("SeqRegistro").ToString.Trim
            DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
            DrRel.NroFabricacao = NroFabricacaoCorrente
            DrRel.modelo = "E01"
            DrRel.obs1 = "13 - CRZ inicial"
            DrRel.obs2 = "Conteudo em Branco ou Inválido"
            DataTableRel.Rows.Add(DrRel)
        End If

        If (Val(Tabela.Rows(0).Item("c14").ToString.Trim.Replace(",", ".")) = 0) Then
            DrRel = DataTableRel.NewRow
            DrRel.obs = Tabela.Rows(0).Item("SeqRegistro").ToString.Trim
            DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
            DrRel.NroFabricacao = NroFabricacaoCorrente
            DrRel.modelo = "E01"
            DrRel.obs1 = "14 - CRZ final"
            DrRel.obs2 = "Conteudo em Branco ou Inválido"
            DataTableRel.Rows.Add(DrRel)
        End If

        Data = Tabela.Rows(0).Item("c15").ToString.Trim
        If (Not (IsDate(Data))) Then
            DrRel = DataTableRel.NewRow
            DrRel.obs = Tabela.Rows(0).Item("SeqRegistro").ToString.Trim
            DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
            DrRel.NroFabricacao = NroFabricacaoCorrente
            DrRel.modelo = "E01"
            DrRel.obs1 = "15 - Data Inicial"
            DrRel.obs2 = "Data Inválida"
            DataTableRel.Rows.Add(DrRel)
        End If

        Data = Tabela.Rows(0).Item("c16").ToString.Trim
        If (Not (IsDate(Data))) Then
            DrRel = DataTableRel.NewRow
            DrRel.obs = Tabela.Rows(0).Item("SeqRegistro").ToString.Trim
            DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
            DrRel.NroFabricacao = NroFabricacaoCorrente
            DrRel.modelo = "E01"
            DrRel.obs1 = "16 - Data final"
            DrRel.obs2 = "Data Inválida"
            DataTableRel.Rows.Add(DrRel)
        End If

        If (Tabela.Rows(0).Item("c17").ToString.Trim.Length = 0) Then
            DrRel = DataTableRel.NewRow
            DrRel.obs = Tabela.Rows(0).Item("SeqRegistro").ToString.Trim
            DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
            DrRel.NroFabricacao = NroFabricacaoCorrente
            DrRel.modelo = "E01"
            DrRel.obs1 = "17 - Versão da biblioteca"
            DrRel.obs2 = "Conteudo Inválido"
            DataTableRel.Rows.Add(DrRel)
        End If

        If (Tabela.Rows(0).Item("c18").ToString.Trim.Length = 0) Then
            DrRel = DataTableRel.NewRow
            DrRel.obs = Tabela.Rows(0).Item("SeqRegistro").ToString.Trim
            DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
            DrRel.NroFabricacao = NroFabricacaoCorrente
            DrRel.modelo = "E01"
            DrRel.obs1 = "18 - Versão do Ato/COTEPE"
            DrRel.obs2 = "Conteudo Inválido"
            DataTableRel.Rows.Add(DrRel)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as CriticarE01, applied to the first E02 row. The missing-table row here
    ''' includes the movement date under the file name.
    ''' </summary>
    Private Sub CriticarE02(ByRef Tabela As DataTable, ByRef DataTableRel As DataTable, ByVal ArqDataMovimento As String)
        Dim DrRel As ZALSALIX_relatorioRow

        If (Tabela.Rows.Count = 0) Then
            DrRel = DataTableRel.NewRow
            DrRel.obs = "<não identificado>"
            DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
            DrRel.NroFabricacao = "<não identificado>"
            DrRel.modelo = "E02"
            DrRel.obs1 = "Registro Inexistente"
            DrRel.obs2 = "Registro Inexistente"
            DataTableRel.Rows.Add(DrRel)
            Exit Sub
        Else
            NroFabricacaoCorrente = Tabela.Rows(0).Item("c2").ToString.Trim
        End If

        If (NroFabricacaoCorrente.Trim.Length = 0) Then
            DrRel = DataTableRel.NewRow
            DrRel.obs = Tabela.Rows(0).Item("SeqRegistro").ToString.Trim
            DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
            DrRel.NroFabricacao = "<não identificado>"
            DrRel.modelo = "E02"
            DrRel.obs1 = "2 - Número de fabricação"
            DrRel.obs2 = "Conteudo em Branco"
            DataTableRel.Rows.Add(DrRel)
        End If

        If (Tabela.Rows(0).Item("c4").ToString.Trim.Length = 0) Then
            DrRel = DataTableRel.NewRow
            DrRel.obs = Tabela.Rows(0).Item("SeqRegistro").ToString.Trim
            DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
            DrRel.NroFabricacao = NroFabricacaoCorrente
            DrRel.modelo = "E02"
            DrRel.obs1 = "4 - Modelo"
            DrRel.obs2 = "Conteudo Inválido"
            DataTableRel.Rows.Add(DrRel)
        End If

        If (Not (Funcoes.ValidaCNPJ_CPF(Tabela.Rows(0).Item("c5").ToString.Trim))) Then
            DrRel = DataTableRel.NewRow
            DrRel.obs = Tabela.Rows(0).Item("SeqRegistro").ToString.Trim
            DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
            DrRel.NroFabricacao = NroFabricacaoCorrente
            DrRel.modelo = "E02"
            DrRel.obs1 = "5 - CNPJ"
            DrRel.obs2 = "Conteudo Inválido"
            DataTableRel.Rows.Add(DrRel)
        End If

        If (Tabela.Rows(0).Item("c6").ToString.Trim.Length = 0) Then
            DrRel = DataTableRel.NewRow
            DrRel.obs = Tabela.Rows(0).Item("SeqRegistro").ToString.Trim
            DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
            DrRel.NroFabricacao = NroFabricacaoCorrente
            DrRel.modelo = "E02"
            DrRel.obs1 = "6 - Inscrição Estadual"
            DrRel.obs2 = "Conteudo Inválido"
            DataTableRel.Rows.Add(DrRel)
        End If

        If (Tabela.Rows(0).Item("c7").ToString.Trim.Length = 0) Then
            DrRel = DataTableRel.NewRow
            DrRel.obs = Tabela.Rows(0).Item("SeqRegistro").ToString.Trim
            DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
            DrRel.NroFabricacao = NroFabricacaoCorrente
            DrRel.modelo = "E02"
            DrRel.obs1 = "7 - Nome do Contribuinte"
            DrRel.obs2 = "Conteudo Inválido"
            DataTableRel.Rows.Add(DrRel)
        End If

        If (Tabela.Rows(0).Item("c8").ToString.Trim.Length = 0) Then
            DrRel = DataTableRel.NewRow
            DrRel.obs = Tabela.Rows(0).Item("SeqRegistro").ToString.Trim
            DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
            DrRel.NroFabricacao = NroFabricacaoCorrente
            DrRel.modelo = "E02"
            DrRel.obs1 = "8 - Endereço"
            DrRel.obs2 = "Conteudo Inválido"
            DataTableRel.Rows.Add(DrRel)
        End If

        Data = Tabela.Rows(0).Item("c9").ToString.Trim
        If (Not (IsDate(Data))) Then
            DrRel = DataTableRel.NewRow
            DrRel.obs = Tabela.Rows(0).Item("SeqRegistro").ToString.Trim
            DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
            DrRel.NroFabricacao = NroFabricacaoCorrente
            DrRel.modelo = "E02"
            DrRel.obs1 = "9 - Data do cadastro"
            DrRel.obs2 = "Data Inválida"
            DataTableRel.Rows.Add(DrRel)
        End If

        Hora = Tabela.Rows(0).Item("c10").ToString.Trim
        If (Not (IsDate(Hora))) Then
            DrRel = DataTableRel.NewRow
            DrRel.obs = Tabela.Rows(0).Item("SeqRegistro").ToString.Trim
            DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
            DrRel.NroFabricacao = NroFabricacaoCorrente
            DrRel.modelo = "E02"
            DrRel.obs1 = "10 - Hora do cadastro"
            DrRel.obs2 = "Hora Inválida"
            DataTableRel.Rows.Add(DrRel)
        End If

        ' IsNumeric is false for blank text, so a blank CRO is reported by the same check.
        If (Not (IsNumeric(Tabela.Rows(0).Item("c11").ToString.Trim))) Then
            DrRel = DataTableRel.NewRow
            DrRel.obs = Tabela.Rows(0).Item("SeqRegistro").ToString.Trim
            DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
            DrRel.NroFabricacao = NroFabricacaoCorrente
            DrRel.modelo = "E02"
            DrRel.obs1 = "11 - CRO"
            DrRel.obs2 = "Conteudo em Branco ou Inválido"
            DataTableRel.Rows.Add(DrRel)
        End If

        ' Fails when the value is zero or not numeric. Both sides are evaluated. Example: "0,00"
        ' becomes 0 after Replace and fails, while "1.234,56" fails IsNumeric in a dot-decimal
        ' culture.
        If (Val(Tabela.Rows(0).Item("c12").ToString.Trim.Replace(",", ".")) = 0 Or Not (IsNumeric(Tabela.Rows(0).Item("c12").ToString.Trim))) Then
            DrRel = DataTableRel.NewRow
            DrRel.obs = Tabela.Rows(0).Item("SeqRegistro").ToString.Trim
            DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
            DrRel.NroFabricacao = NroFabricacaoCorrente
            DrRel.modelo = "E02"
            DrRel.obs1 = "12 - GT (Totalizador Geral)"
            DrRel.obs2 = "Conteudo em Branco ou Inválido"
            DataTableRel.Rows.Add(DrRel)
        End If

        If (Val(Tabela.Rows(0).Item("c13").ToString.Trim.Replace(",", ".")) = 0) Then
            DrRel = DataTableRel.NewRow
            DrRel.obs = Tabela.Rows(0).Item("SeqRegistro").ToString.Trim
            DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
            DrRel.NroFabricacao = NroFabricacaoCorrente
            DrRel.modelo = "E02"
            DrRel.obs1 = "13 - Número do usuário"
            DrRel.obs2 = "Conteudo em Branco ou Inválido"
            DataTableRel.Rows.Add(DrRel)
        End If
    End Sub

    ''' <summary>
    ''' Checks the first E12 row. c12 may be zero here, and only blank or non-numeric text fails it.
    ''' Its non-zero value is what triggers the E14/E15 presence check back in btnValidar_Click.
    ''' </summary>
    Private Sub CriticarE12(ByRef Tabela As DataTable, ByRef DataTableRel As DataTable, ByVal ArqDataMovimento As String)
        Dim DrRel As ZALSALIX_relatorioRow

        If (Tabela.Rows.Count = 0) Then
            DrRel = DataTableRel.NewRow
            DrRel.obs = "<não identificado>"
            DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
            DrRel.NroFabricacao = "<não identificado>"
            DrRel.modelo = "E12"
            DrRel.obs1 = "Registro Inexistente"
            DrRel.obs2 = "Registro Inexistente"
            DataTableRel.Rows.Add(DrRel)
            Exit Sub
        Else
            NroFabricacaoCorrente = Tabela.Rows(0).Item("c2").ToString.Trim
        End If


        If (NroFabricacaoCorrente.Trim.Length = 0) Then
            DrRel = DataTableRel.NewRow
            DrRel.obs = Tabela.Rows(0).Item("SeqRegistro").ToString.Trim
            DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
            DrRel.NroFabricacao = "<não identificado>"
            DrRel.modelo = "E12"
            DrRel.obs1 = "2 - Número de fabricação"
            DrRel.obs2 = "Conteudo em Branco"
            DataTableRel.Rows.Add(DrRel)
        End If

        If (Tabela.Rows(0).Item("c4").ToString.Trim.Length = 0) Then
            DrRel = DataTableRel.NewRow
            DrRel.obs = Tabela.Rows(0).Item("SeqRegistro").ToString.Trim
            DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
            DrRel.NroFabricacao = NroFabricacaoCorrente
            DrRel.modelo = "E12"
            DrRel.obs1 = "4 - Modelo"
            DrRel.obs2 = "Conteudo Inválido"
            DataTableRel.Rows.Add(DrRel)
        End If

        ' No Trim is applied before Val, but Val skips spaces, so padded numbers still read
        ' correctly.
        If (Val(Tabela.Rows(0).Item("c5").ToString.Replace(",", ".")) = 0) Then
            DrRel = DataTableRel.NewRow
            DrRel.obs = Tabela.Rows(0).Item("SeqRegistro").ToString.Trim
            DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
            DrRel.NroFabricacao = NroFabricacaoCorrente
            DrRel.modelo = "E12"
            DrRel.obs1 = "5 - Número do usuário"
            DrRel.obs2 = "Conteudo Inválido"
            DataTableRel.Rows.Add(DrRel)
        End If

        If (Val(Tabela.Rows(0).Item("c6").ToString.Replace(",", ".")) = 0) Then
            DrRel = DataTableRel.NewRow
            DrRel.obs = Tabela.Rows(0).Item("SeqRegistro").ToString.Trim
            DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
            DrRel.NroFabricacao = NroFabricacaoCorrente
            DrRel.modelo = "E12"
            DrRel.obs1 = "6 - CRZ"
            DrRel.obs2 = "Conteudo Inválido"
            DataTableRel.Rows.Add(DrRel)
        End If

        If (Val(Tabela.Rows(0).Item("c7").ToString.Replace(",", ".")) = 0) Then
            DrRel = DataTableRel.NewRow
            DrRel.obs = Tabela.Rows(0).Item("SeqRegistro").ToString.Trim
            DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
            DrRel.NroFabricacao = NroFabricacaoCorrente
            DrRel.modelo = "E12"
            DrRel.obs1 = "7 - COO"
            DrRel.obs2 = "Conteudo Inválido"
            DataTableRel.Rows.Add(DrRel)
        End If

        If (Val(Tabela.Rows(0).Item("c8").ToString.Replace(",", ".")) = 0) Then
            DrRel = DataTableRel.NewRow
            DrRel.obs = Tabela.Rows(0).Item("SeqRegistro").ToString.Trim
            DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
            DrRel.NroFabricacao = NroFabricacaoCorrente
            DrRel.modelo = "E12"
            DrRel.obs1 = "8 - CRO"
            DrRel.obs2 = "Conteudo Inválido"
            DataTableRel.Rows.Add(DrRel)
        End If

        Data = Tabela.Rows(0).Item("c9").ToString.Trim
        If (Not (IsDate(Data))) Then
            DrRel = DataTableRel.NewRow
            DrRel.obs = Tabela.Rows(0).Item("SeqRegistro").ToString.Trim
            DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
            DrRel.NroFabricacao = NroFabricacaoCorrente
            DrRel.modelo = "E12"
            DrRel.obs1 = "9 - Data do movimento"
            DrRel.obs2 = "Data Inválida"
            DataTableRel.Rows.Add(DrRel)
        End If

        Data = Tabela.Rows(0).Item("c10").ToString.Trim
        If (Not (IsDate(Data))) Then
            DrRel = DataTableRel.NewRow
            DrRel.obs = Tabela.Rows(0).Item("SeqRegistro").ToString.Trim
            DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
            DrRel.NroFabricacao = NroFabricacaoCorrente
            DrRel.modelo = "E12"
            DrRel.obs1 = "10 - Data de emissão"
            DrRel.obs2 = "Data Inválida"
            DataTableRel.Rows.Add(DrRel)
        End If

        Hora = Tabela.Rows(0).Item("c11").ToString.Trim
        If (Not (IsDate(Hora))) Then
            DrRel = DataTableRel.NewRow
            DrRel.obs = Tabela.Rows(0).Item("SeqRegistro").ToString.Trim
            DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
            DrRel.NroFabricacao = NroFabricacaoCorrente
            DrRel.modelo = "E12"
            DrRel.obs1 = "11 - Hora de emissão "
            DrRel.obs2 = "Hora Inválida"
            DataTableRel.Rows.Add(DrRel)
        End If

        If (Tabela.Rows(0).Item("c12").ToString.Trim.Length = 0 Or Not (IsNumeric(Tabela.Rows(0).Item("c12").ToString.Trim))) Then
            DrRel = DataTableRel.NewRow
            DrRel.obs = Tabela.Rows(0).Item("SeqRegistro").ToString.Trim
            DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
            DrRel.NroFabricacao = NroFabricacaoCorrente
            DrRel.modelo = "E12"
            DrRel.obs1 = "12 - Venda Bruta Diária"
            DrRel.obs2 = "Conteudo Inválido"
            DataTableRel.Rows.Add(DrRel)
        End If


        If (Tabela.Rows(0).Item("c13").ToString.Trim.Length = 0) Then
            DrRel = DataTableRel.NewRow
            DrRel.obs = Tabela.Rows(0).Item("SeqRegistro").ToString.Trim
            DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
            DrRel.NroFabricacao = NroFabricacaoCorrente
            DrRel.modelo = "E12"
            DrRel.obs1 = "13 - Incidência de Desconto ISSQN"
            DrRel.obs2 = "Conteudo Inválido"
            DataTableRel.Rows.Add(DrRel)
        End If

    End Sub

    ''' <summary>
    ''' Checks only c2 and c4 of the first E13 row. The totalizer codes in E13 are checked against
    ''' E15 by CriticarE13xE14xE15.
    ''' </summary>
    Private Sub CriticarE13(ByRef Tabela As DataTable, ByRef DataTableRel As DataTable, ByVal ArqDataMovimento As String)
        Dim DrRel As ZALSALIX_relatorioRow

        If (Tabela.Rows.Count = 0) Then
            DrRel = DataTableRel.NewRow
            DrRel.obs = "<não identificado>"
            DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
            DrRel.NroFabricacao = "<não identificado>"
            DrRel.modelo = "E13"
            DrRel.obs1 = "Registro Inexistente"
            DrRel.obs2 = "Registro Inexistente"
            DataTableRel.Rows.Add(DrRel)
            Exit Sub
        Else
            NroFabricacaoCorrente = Tabela.Rows(0).Item("c2").ToString.Trim
        End If

        If (NroFabricacaoCorrente.Trim.Length = 0) Then
            DrRel = DataTableRel.NewRow
            DrRel.obs = Tabela.Rows(0).Item("SeqRegistro").ToString.Trim
            DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
            DrRel.NroFabricacao = "<não identificado>"
            DrRel.modelo = "E13"
            DrRel.obs1 = "2 - Número de fabricação"
            DrRel.obs2 = "Conteudo em Branco"
            DataTableRel.Rows.Add(DrRel)
        End If

        If (Tabela.Rows(0).Item("c4").ToString.Trim.Length = 0) Then
            DrRel = DataTableRel.NewRow
            DrRel.obs = Tabela.Rows(0).Item("SeqRegistro").ToString.Trim
            DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
            DrRel.NroFabricacao = NroFabricacaoCorrente
            DrRel.modelo = "E13"
            DrRel.obs1 = "4 - Modelo"
            DrRel.obs2 = "Conteudo Inválido"
            DataTableRel.Rows.Add(DrRel)
        End If
    End Sub

    ''' <summary>
    ''' Same c2/c4 checks for the first E14 row. Its document subtotals are compared with E15 by
    ''' CriticarE13xE14xE15.
    ''' </summary>
    Private Sub CriticarE14(ByRef Tabela As DataTable, ByRef DataTableRel As DataTable, ByVal ArqDataMovimento As String)
        Dim DrRel As ZALSALIX_relatorioRow

        If (Tabela.Rows.Count = 0) Then
            DrRel = DataTableRel.NewRow
            DrRel.obs = "<não identificado>"
            DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
            DrRel.NroFabricacao = "<não identificado>"
            DrRel.modelo = "E14"
            DrRel.obs1 = "Registro Inexistente"
            DrRel.obs2 = "Registro Inexistente"
            DataTableRel.Rows.Add(DrRel)
            Exit Sub
        Else
            NroFabricacaoCorrente = Tabela.Rows(0).Item("c2").ToString.Trim
        End If

        If (NroFabricacaoCorrente.Trim.Length = 0) Then
            DrRel = DataTableRel.NewRow
            DrRel.obs = Tabela.Rows(0).Item("SeqRegistro").ToString.Trim
            DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
            DrRel.NroFabricacao = "<não identificado>"
            DrRel.modelo = "E14"
            DrRel.obs1 = "2 - Número de fabricação"
            DrRel.obs2 = "Conteudo em Branco"
            DataTableRel.Rows.Add(DrRel)
        End If

        If (Tabela.Rows(0).Item("c4").ToString.Trim.Length = 0) Then
            DrRel = DataTableRel.NewRow
            DrRel.obs = Tabela.Rows(0).Item("SeqRegistro").ToString.Trim
            DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
            DrRel.NroFabricacao = NroFabricacaoCorrente
            DrRel.modelo = "E14"
            DrRel.obs1 = "4 - Modelo"
            DrRel.obs2 = "Conteudo Inválido"
            DataTableRel.Rows.Add(DrRel)
        End If

    End Sub

    ''' <summary>
    ''' Cross-checks item rows against documents and totalizers. First, every PLU (c9) must use one
    ''' totalizer (c17) across all E15 rows. Then, per document (c6), the "N" items are summed,
    ''' compared with c9 of the E14 row whose c7 matches, and added to per-totalizer sums. Last,
    ''' each collected code must exist in E13 c7.
    ''' </summary>
    Private Sub CriticarE13xE14xE15(ByRef E13 As DataTable, ByRef E14 As DataTable, ByRef E15 As DataTable, ByRef DataTableRel As DataTable, ByVal ArqDataMovimento As String)

        ' With no E15 rows nothing is cross-checked, and NroFabricacaoCorrente keeps the value set
        ' by CriticarE14.
        If (E15.Rows.Count = 0) Then
            'Não produz a crítica pois será produzida nas críticas individuais de cada tabela
            Exit Sub
        Else
            ' Every row added by this method is labeled with c2 of the first E15 row.
            NroFabricacaoCorrente = E15.Rows(0).Item("c2").ToString.Trim
        End If

        '---------------------------------------------------------------------------------------------
        If (NroFabricacaoCorrente.Trim.Length = 0) Then
            Dim DrRel As ZALSALIX_relatorioRow = DataTableRel.NewRow
            DrRel.obs = E15.Rows(0).Item("SeqRegistro").ToString.Trim
            DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
            DrRel.NroFabricacao = "<não identificado>"
            DrRel.modelo = "E15"
            DrRel.obs1 = "2 - Número de fabricação"
            DrRel.obs2 = "Conteudo em Branco"
            DataTableRel.Rows.Add(DrRel)
        End If

        If (E15.Rows(0).Item("c4").ToString.Trim.Length = 0) Then
            Dim DrRel As ZALSALIX_relatorioRow = DataTableRel.NewRow
            DrRel.obs = E15.Rows(0).Item("SeqRegistro").ToString.Trim
            DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
            DrRel.NroFabricacao = NroFabricacaoCorrente
            DrRel.modelo = "E15"
            DrRel.obs1 = "4 - Modelo"
            DrRel.obs2 = "Conteudo Inválido"
            DataTableRel.Rows.Add(DrRel)
        End If

        '===============================================================================================================================================================================================
        Dim TotalUtilizadoParaCalculoPerc As String = ""

        ' Parallel arrays: Totalizador(i) holds a code and Total(i) its running sum as text. Both
        ' start with a slot 0, and the E13 lookup at the end starts from index 1.
        Dim Totalizador(0) As String
        Dim Total(0) As String
        Dim invalidoE9 As Boolean
        Dim CodTotalizador As String
        Dim CupomQueLancouTotalizador As String
        Dim ValorItem As String

        '--------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
        ' 1) A) - ANALISA E CONTROLA TODOS OS PLUS E RELATORIOS GERENCIAIS
        '              No final desta etapa espera-se, para E12 Valido, a apuração do valor total vendido menos os cancelamentos e descontos
        '--------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
        '------------------------------------------------------------------------------------------
        'ANALISA O CODIGO DE TOTALIZADOR NA E15
        '------------------------------------------------------------------------------------------
        Dim J, K As Integer
        ' Compares every pair of E15 rows. Each later row with the same c9 but a different c17
        ' adds a row. Example: one PLU in rows 1, 5 and 9 with codes T1, T2, T2 gives "1 x 5" and
        ' "1 x 9" from J=1, and nothing from J=5 because rows 5 and 9 agree.
        For J = 0 To E15.Rows.Count - 1
            CodTotalizador = E15.Rows(J).Item("c17").ToString.Trim.ToUpper
            'Valida no arquivo todos os PLUs iguais e verifica se os codigos de totalizadores batem
            ValorItem = E15.Rows(J).Item("c9").ToString.Trim.ToUpper
            CupomQueLancouTotalizador = E15.Rows(J).Item("c6").ToString.Trim
            For K = J + 1 To E15.Rows.Count - 1
                If (E15.Rows(K).Item("c9").ToString.Trim.ToUpper = ValorItem) Then
                    If (Not (E15.Rows(K).Item("c17").ToString.Trim.ToUpper = CodTotalizador)) Then
                        Dim DrRel As ZALSALIX_relatorioRow = DataTableRel.NewRow
                        DrRel.obs = E15.Rows(J).Item("SeqRegistro").ToString.Trim & " x " & E15.Rows(K).Item("SeqRegistro").ToString.Trim
                        DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
                        DrRel.NroFabricacao = NroFabricacaoCorrente
                        DrRel.modelo = "E15"
                        DrRel.obs1 = "c9 - Cód. Produto"
                        DrRel.obs2 = "Totaliz. Difer. entre si - PLU: " & ValorItem & " - Cupom: " & CupomQueLancouTotalizador & " x " & E15.Rows(K).Item("c6").ToString.Trim & _
                                     " - Totaliz.: " & CodTotalizador & " x " & E15.Rows(K).Item("c17").ToString.Trim.ToUpper
                        DataTableRel.Rows.Add(DrRel)
                    End If
                End If
            Next
        Next


        '------------------------------------------------------------------------------------------
        'ANALISA TUDO PLU POR PLU
        '------------------------------------------------------------------------------------------
        Dim L, M, OndeSoma As Integer
        ' Running sum of the current document's "N" items. It is reset at the start of each
        ' document group.
        Dim PLU_EtapaSomaLog As String = ""
        Dim ValorCaracterPLU_Corrente As String

        ' J moves document by document. The inner While consumes the consecutive rows of one
        ' document, and J is set to K-1 at the end, so Next lands on the first row of the
        ' following document.
        For J = 0 To E15.Rows.Count - 1

            CupomQueLancouTotalizador = E15.Rows(J).Item("c6").ToString.Trim
            PLU_EtapaSomaLog = ""

            '----------------------------------------------------------------------------------------------------
            'Separa em um cupom todos os PLUS que o compoem e os soma ao final
            '----------------------------------------------------------------------------------------------------
            K = J
            ' Rows are grouped only while they are consecutive. If the same c6 appears again after
            ' another document, it starts a new group and is compared with E14 a second time.
            While (CupomQueLancouTotalizador = E15.Rows(K).Item("c6").ToString.Trim)
                '----------------------------------------------------------------------------------------
                ValorCaracterPLU_Corrente = E15.Rows(K).Item("c9").ToString
                ' A c9 containing E, a comma, a dot, a minus or a plus adds one row per such item,
                ' whether or not the item counts toward the sums.
                If (ValorCaracterPLU_Corrente.IndexOf("E") >= 0 Or ValorCaracterPLU_Corrente.IndexOf(",") >= 0 Or ValorCaracterPLU_Corrente.IndexOf(".") >= 0 Or _
                    ValorCaracterPLU_Corrente.IndexOf("-") >= 0 Or ValorCaracterPLU_Corrente.IndexOf("+") >= 0) Then
                    Dim DrRel As ZALSALIX_relatorioRow = DataTableRel.NewRow
                    DrRel.obs = "<não identificado>"
                    DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
                    DrRel.NroFabricacao = NroFabricacaoCorrente
                    DrRel.modelo = "E15"
                    DrRel.obs1 = "c9 - Cód. Produto"
                    DrRel.obs2 = "Caracteres Inválidos no PLU: " & ValorCaracterPLU_Corrente & " - Cupom: " & CupomQueLancouTotalizador
                    DataTableRel.Rows.Add(DrRel)
                End If

                '----------------------------------------------------------------------------------------
                Dim ValorItemSoma As String = Val(E15.Rows(K).Item("c16").ToString.Replace(",", "."))
                ' Items with c18 "N" count toward the document sum and their totalizer. Any other
                ' c18 value adds to TotalUtilizadoParaCalculoPerc instead.
                If (E15.Rows(K).Item("c18").ToString = "N") Then
                    PLU_EtapaSomaLog = CStr(Val(PLU_EtapaSomaLog.Replace(",", ".")) + Val(ValorItemSoma.Replace(",", ".")))
                    'Soma por totalizador
                    Dim invalidoE09 As Boolean = False
                    ' Looks the code up in Totalizador. If it is absent, both arrays grow by one
                    ' and the new slot becomes the target. Slot 0 starts as Nothing, which VB
                    ' compares equal to an empty string, so items with a blank c17 accumulate in
                    ' slot 0. Example: codes T1, T1, T2 fill slot 1 with two items and slot 2 with
                    ' one.
                    Dim CodigoTotalizador As String = E15.Rows(K).Item("c17").ToString.Trim.ToUpper
                    For OndeSoma = 0 To UBound(Totalizador)
                        If (Totalizador(OndeSoma) = CodigoTotalizador.ToUpper) Then
                            invalidoE09 = True
                            Exit For
                        End If
                    Next
                    If (Not (invalidoE09)) Then
                        ReDim Preserve Totalizador(UBound(Totalizador) + 1)
                        ReDim Preserve Total(UBound(Total) + 1)
                        OndeSoma = UBound(Totalizador)
                        Totalizador(OndeSoma) = ""
                        Total(OndeSoma) = ""
                    End If
                    ' For an existing slot this reassigns the same code, and for a new slot it
                    ' stores the code.
                    Totalizador(OndeSoma) = CodigoTotalizador.Trim.ToUpper
                    Total(OndeSoma) = CStr(Val(Total(OndeSoma).Replace(",", ".")) + Val(ValorItemSoma.Replace(",", ".")))
                Else
                    ' Never reset between documents, so it totals the non-"N" items of the whole
                    ' file.
                    TotalUtilizadoParaCalculoPerc = CStr(Val(TotalUtilizadoParaCalculoPerc.Replace(",", ".")) + Val(ValorItemSoma.Replace(",", ".")))
                End If

                '------------------------------------------------------------------------------------------------------
                'VERIFICA QDO MUDOU O CUPOM DE REFERENCIA OU SE FOI O ULTIMO REGISTRO DA TABELA
                '------------------------------------------------------------------------------------------------------
                K += 1
                ' Ends the group at the last table row. Without this exit, the While condition
                ' would read Rows(K) one past the end.
                If (K = E15.Rows.Count) Then Exit While
            End While


            '-----------------------------------------------------------------------------------------------------------------------
            'ACHA O NUMERO DO CUPOM DA E15 CORRENTE NA E14, E VERIFICA SE A SOMA DO CUPOM CONFERE COM O SUB-TOTAL DO CUPOM NA E14
            '-----------------------------------------------------------------------------------------------------------------------
            Dim AchouCupomNaE14 As Boolean = False
            ' Finds the first E14 row whose c7 equals this document number. OndeSoma is reused to
            ' hold the found index.
            For L = 0 To E14.Rows.Count - 1
                If (E14.Rows(L).Item("c7").ToString.Trim = CupomQueLancouTotalizador) Then
                    AchouCupomNaE14 = True
                    OndeSoma = L
                    Exit For
                End If
            Next

            ' A document present in E15 but absent from E14 gets one row, and no subtotal
            ' comparison is made for it.
            If (Not (AchouCupomNaE14)) Then
                Dim DrRel As ZALSALIX_relatorioRow = DataTableRel.NewRow
                DrRel.obs = "<não identificado>"
                DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
                DrRel.NroFabricacao = NroFabricacaoCorrente
                DrRel.modelo = "E14"
                DrRel.obs1 = "c7 - Nro. Cupom"
                DrRel.obs2 = "Não Localizado em E14 o Nro. do Cupom: " & CupomQueLancouTotalizador & " Existente em E15"
                DataTableRel.Rows.Add(DrRel)
            Else
                ' E14 c9 is compared with the document's "N" sum, and an E14 row whose c15 is "S"
                ' is exempt. Example: subtotal "30,00" against items 10 + 20 adds no row. Against
                ' items 10 + 15, it adds "Valores Divergentes entre E14: 30.00 e E15: 25.00", with
                ' decimals per the culture.
                Dim E14SubTotal As String = Val(E14.Rows(OndeSoma).Item("c9").ToString.Replace(",", "."))

                '----------------------------------------------------------------------------------------------------------------------------
                'VERIFICA SE O SOMATORIO DA E15 CORRENTE DO MESMO CUPOM E CONTABILIZADO NA E14 CONFERE
                '----------------------------------------------------------------------------------------------------------------------------
                If (Not (Val(E14SubTotal.Replace(",", ".")) = Val(PLU_EtapaSomaLog.Replace(",", ".")))) Then
                    If Not (E14.Rows(OndeSoma).Item("c15").ToString = "S") Then
                        Dim DrRel As ZALSALIX_relatorioRow = DataTableRel.NewRow
                        DrRel.obs = E14.Rows(OndeSoma).Item("SeqRegistro").ToString.Trim
                        DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
                        DrRel.NroFabricacao = NroFabricacaoCorrente
                        DrRel.modelo = "E14"
                        DrRel.obs1 = "9 - Sub-Total Documento"
                        DrRel.obs2 = "Cupom: " & CupomQueLancouTotalizador & " - Valores Divergentes entre E14: " & Format(Val(E14SubTotal.Replace(",", ".")), "###########0.00") & " e E15: " & Format(Val(PLU_EtapaSomaLog.Replace(",", ".")), "###########0.00")
                        DataTableRel.Rows.Add(DrRel)
                    End If
                End If
            End If
            ' Moves J to the last row of the group just processed, so the following Next resumes
            ' at the next document.
            J = K - 1
        Next

        ' A non-zero total of non-"N" items becomes one extra totalizer coded CAN-T, so the E13
        ' lookup below also requires that code.
        If Not (Val(TotalUtilizadoParaCalculoPerc.Replace(",", ".")) = 0) Then
            ReDim Preserve Totalizador(UBound(Totalizador) + 1)
            ReDim Preserve Total(UBound(Total) + 1)
            OndeSoma = UBound(Totalizador)
            Totalizador(OndeSoma) = "CAN-T"
            Total(OndeSoma) = Val(TotalUtilizadoParaCalculoPerc.Replace(",", "."))
        End If

        '-------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
        ' 1) B) - ANALISA OS TOTALIZADORES PARCIAIS CONFERINDO SOMATORIO POR TOTALIZADOR DA E15 COM VALOR CONSOLIDADO NA E13
        '              No final desta etapa espera-se, para E12 Valido, que os dados das vendas estejam corretos
        '-------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
        For J = 1 To UBound(Totalizador)
            Dim PesquisaTotalizador As String = ""
            invalidoE9 = False
            If (Not (E13.Rows.Count = 0)) Then
                For K = 0 To E13.Rows.Count - 1
                    If (E13.Rows(K).Item("c7").ToString.Trim.ToUpper = Totalizador(J)) Then
                        PesquisaTotalizador = E13.Rows(K).Item("c8").ToString()
                        invalidoE9 = True
                        Exit For
                    End If
                Next
            End If

            '----------------------------------------------------------------------------
            If Not (invalidoE9) Then
                Dim DrRel As ZALSALIX_relatorioRow = DataTableRel.NewRow
                DrRel.obs = "<não identificado>"
                DrRel.NomeArquivo = ArquivoCorrente & vbNewLine & "(" & ArqDataMovimento & ")"
                DrRel.NroFabricacao = NroFabricacaoCorrente
                DrRel.modelo = "E13"
                DrRel.obs1 = "8 - Valor Totalizadores Parciais"
                DrRel.obs2 = "Não Localizado em E13 o Totalizador: " & Totalizador(J) & " Existente em E15"
                DataTableRel.Rows.Add(DrRel)
            Else
            End If
            '----------------------------------------------------------------------------

        Next


    End Sub

    ''' <summary>
    ''' Rebuilds ListView1 from the files directly inside the chosen folder, without subfolders. It
    ''' skips files already listed in ListView2 and, while the filter is on, files that
    ''' ArquivoPassouNoFiltro rejects.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        FormatListView(ListView1)

        If (txtPathCaixaEntrada.Text.Trim.Length = 0) Then
            Exit Sub
        End If

        '================================================================================
        'PESQUISA O DIRETORIO
        '==============================================================================================================
        Dim FileEntries() As String

        Try
            ' Any GetFiles error, such as a missing folder, denied access or a malformed path,
            ' ends the refresh silently with ListView1 left empty.
            FileEntries = Directory.GetFiles(txtPathCaixaEntrada.Text)
        Catch ex As Exception
            Exit Sub
        End Try

        Try
            Dim IndexArq As Integer
            For IndexArq = 0 To UBound(FileEntries)
                Dim Entry As String = FileEntries(IndexArq)
                '=========================================================================================================
                'VERIFICA SE PASSOU NO FILTRO PARA CADA ARQUIVO ENCONTRADO
                '=========================================================================================================
                Dim txtArquivo As String = Entry
                Dim txtArquivoUnic As String() = Split(txtArquivo, "\")
                Dim ArquivoCorrente As String = txtArquivoUnic(UBound(txtArquivoUnic))

                If (chkAtivarFiltro.Checked = True) Then
                    ' The filter receives the file name without its folder, not the full path.
                    If (Not (Funcoes.ArquivoPassouNoFiltro(ArquivoCorrente))) Then Continue For
                End If


                '=========================================================================================================
                'VERIFICA SE O ARQUIVO ENCONTRADO JA ESTA SELECIONADO PARA VALIDACAO
                '=========================================================================================================
                Dim JaSelecionado As Boolean = False
                Dim II As Integer
                ' Paths are compared as exact text, so a file stays out of ListView1 only if
                ' ListView2 holds the same spelling of its full path.
                For II = 0 To ListView2.Items.Count - 1
                    If (ListView2.Items(II).Text = Entry) Then
                        JaSelecionado = True
                        Exit For
                    End If
                Next
                If (JaSelecionado) Then Continue For
                '=========================================================================================================

                Dim DirInfo As New FileInfo(Entry)
                Dim Item As ListViewItem = ListView1.Items.Add(DirInfo.FullName)
                ' Size in KB, rounded by CInt, which rounds halves to even. Example: 1536 bytes is
                ' 1.5, giving 2 KB, while 512 bytes is 0.5, giving 0 KB.
                Item.SubItems.Add(Format(CInt(DirInfo.Length / 1024), "###,##0") & " KB")
                Item.SubItems.Add(DirInfo.LastWriteTime)
            Next
        Catch expt As Exception
            ' An error while listing shows its message and stops the loop. Items added before the
            ' error stay in the list.
            MsgBox(expt.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try

    End Sub

End Class
