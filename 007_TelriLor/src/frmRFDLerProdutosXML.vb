' Lists the files of a chosen folder in ListView1 (optionally only names ending in XML) and lets
' the user move files into ListView2 by double-click or drag-and-drop. Processing then loads each
' file in ListView2 as XML and classifies it as model 55 (nfeProc) or 59 (CFe). It parses the file
' with NFELida or SATLido and checks that it belongs to the CNPJ typed in txtCNPJ. Each item that
' passes the check-digit test becomes a row of the shared Tabela through AdicionaLinhaTabela,
' keeping only the first row per product code. Skipped files are collected in a text that is shown
' in frmMsg at the end, and a refresh never lists in ListView1 a file that is already in
' ListView2.
Imports TORROREXFuncoes
Imports System.Xml
Public Class frmRFDLerProdutosXML

    ''' <summary>
    ''' Helper instance used for CNPJ validation, check-digit calculation, numeric parsing (MyVal),
    ''' MyRight and building the filter text in AdicionaLinhaTabela.
    ''' </summary>
    Dim Funcoes As New TORROREXMonitorFuncoes
    Dim LogErros As String = ""

    ''' <summary>
    ''' Output table of products. Its columns are built once on load, and its rows are cleared at
    ''' the start of every processing run.
    ''' </summary>
    Public Tabela As New DataTable

    Private Sub frmValida_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Columns are cleared before being added so that adding them again cannot fail with a
        ' duplicate column name; the names added below must match the keys written in
        ' AdicionaLinhaTabela.
        Tabela.Columns.Clear()
        Tabela.Rows.Clear()
        Tabela.Clear()

        Tabela.Columns.Add("Produto")
        Tabela.Columns.Add("CB")
        Tabela.Columns.Add("Descricao")
        Tabela.Columns.Add("Capitulo")
        Tabela.Columns.Add("Item")
        Tabela.Columns.Add("Cl_SaidaCST")
        Tabela.Columns.Add("Cl_SaidaICMSAliqECF")
        Tabela.Columns.Add("Cl_CSTIpi")
        Tabela.Columns.Add("Cl_Ipi")
        Tabela.Columns.Add("Cl_CSTPisSaida")
        Tabela.Columns.Add("Cl_AliqPisSaida")
        Tabela.Columns.Add("Cl_CSTCofinsSaida")
        Tabela.Columns.Add("Cl_AliqCofinsSaida")

        ' Both lists get the same three columns, so an item moved between them keeps its size and
        ' date subitems in the right places.
        FormatListView(ListView1)
        FormatListView(ListView2)

        ' Fills ListView1 at start-up; while the folder path is still empty, the refresh just
        ' leaves the list empty.
        btnRefresh_Click(sender, e)


    End Sub

    ''' <summary>
    ''' Cancelling the dialog clears the path and exits without a refresh, so ListView1 keeps
    ''' whatever it showed before.
    ''' </summary>
    Private Sub cmdPathCaixaEntrada_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPathCaixaEntrada.Click
        fbd.Description = "Selecione uma pasta para a Caixa de Entrada"
        fbd.RootFolder = Environment.SpecialFolder.MyComputer
        fbd.ShowNewFolderButton = False
        If fbd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtPathCaixaEntrada.Text = fbd.SelectedPath
        Else
            txtPathCaixaEntrada.Text = ""
            Exit Sub
        End If

        btnRefresh_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Empties the list and rebuilds its columns from scratch, so it serves both to set up a list
    ''' and to clear one.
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
    ''' Moves only the first selected item to the opposite list, even when several are selected,
    ''' copying its text and every subitem before removing it from the source list.
    ''' </summary>
    Private Sub ListView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick, ListView2.DoubleClick

        Dim Item As ListViewItem
        ' sender is late-bound here, so SelectedItems and Items are resolved at run time on
        ' whichever ListView raised the event.
        Item = sender.SelectedItems.Item(0)

        Dim i As Integer
        Dim n As Integer

        If sender Is ListView1 Then
            ListView2.Items.Add(Item.Text)
            For n = 1 To Item.SubItems.Count - 1
                ListView2.Items.Item(ListView2.Items.Count - 1).SubItems.Add(Item.SubItems.Item(n).Text)
            Next

        Else
            ListView1.Items.Add(Item.Text)
            For i = 1 To Item.SubItems.Count - 1
                ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Add(Item.SubItems.Item(i).Text)
            Next
        End If

        sender.Items.Remove(sender.SelectedItems.Item(0))

    End Sub

    ''' <summary>
    ''' Packs every selected item into an array and starts a move drag that carries that array under
    ''' a custom format name.
    ''' </summary>
    Private Sub ListView_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles ListView1.ItemDrag, ListView2.ItemDrag

        ' Create and Populate our Item Array
        Dim Item(sender.SelectedItems.Count - 1) As ListViewItem
        Dim i As Integer
        ' Using Item(i) as the For Each variable stores each selected item in the slot at the
        ' current i before i advances; for example, three selected items fill slots 0, 1 and 2.
        For Each Item(i) In sender.SelectedItems
            i += 1
        Next

        ' Setup the Tag to Contain the Control ID that the Selection came From.
        ' Setting the "Tag" is especially important when Copy/Moving between
        ' 2 Instances of the same ListView or TreeView Control
        Item(0).Tag = sender.name

        ' Start the Drag/Drop
        sender.DoDragDrop(New DataObject("System.Windows.Forms.ListViewItem()", Item), DragDropEffects.Move)

    End Sub

    ''' <summary>
    ''' Accepts a drop only when the data carries the same format name that ListView_ItemDrag
    ''' registers.
    ''' </summary>
    Private Sub ListView_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListView1.DragEnter, ListView2.DragEnter
        ' Check data of the DataObject for a ListItem Array.
        If e.Data.GetDataPresent("System.Windows.Forms.ListViewItem()") Then
            e.Effect = DragDropEffects.Move
        Else
            e.Effect = DragDropEffects.None
        End If

    End Sub

    ''' <summary>
    ''' Copies each dragged item into the list that received the drop and removes one item from the
    ''' other list per copied item.
    ''' </summary>
    Private Sub ListView_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListView1.DragDrop, ListView2.DragDrop

        Dim Item() As ListViewItem
        Dim S As ListViewItem
        Item = e.Data.GetData("System.Windows.Forms.ListViewItem()")
        ' The empty Then branch makes a drop onto the list the drag started from do nothing,
        ' because the first item's Tag holds that list's name.
        If Item(0).Tag = sender.name Then
        Else
            ' Insert each ListViewItem into Sender ListView.
            Dim f, i As Integer
            For f = 0 To Item.Length - 1
                S = sender.Items.Add(Item(f).Text)
                For i = 1 To Item(f).SubItems.Count - 1
                    S.SubItems.Add(Item(f).SubItems(i).Text)
                Next
                If sender Is ListView1 Then
                    ' Removes whichever item is currently first among the selected items of the
                    ' source list. Since the loop runs once per dragged item, and the dragged
                    ' items were that list's selection, all of them leave the source list.
                    ListView2.Items.Remove(ListView2.SelectedItems(0))
                Else
                    ListView1.Items.Remove(ListView1.SelectedItems(0))
                End If
            Next

        End If

    End Sub

    ''' <summary>
    ''' After confirmation, empties ListView2 and refreshes, so the released files reappear in
    ''' ListView1.
    ''' </summary>
    Private Sub btnLimpar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLimpar.Click

        If MsgBox("Limpar a Seleção de Arquivos para Processamento?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") <> MsgBoxResult.Yes Then Exit Sub

        FormatListView(ListView2)

        btnRefresh_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Toggling the XML filter rebuilds ListView1 at once.
    ''' </summary>
    Private Sub chkAtivarFiltro_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAtivarFiltroXML.CheckedChanged

        btnRefresh_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Rebuilds ListView1 from the folder in txtPathCaixaEntrada. An empty path or a folder that
    ''' cannot be read leaves the list empty with no message.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click


        FormatListView(ListView1)

        If txtPathCaixaEntrada.Text.Trim.Length = 0 Then Exit Sub

        Dim i As Integer

        Dim Arquivos() As String
        Dim ArquivoTMP As String
        Dim Item As ListViewItem
        Dim Nome As String
        Dim NomeSplit() As String
        Dim Aceito As Boolean

        Try
            Arquivos = System.IO.Directory.GetFiles(Me.txtPathCaixaEntrada.Text)
        Catch ex As Exception
            Exit Sub
        End Try

        Dim j As Integer
        Try

            For i = 0 To UBound(Arquivos)

                ArquivoTMP = Arquivos(i)
                ' The file name is the last segment after the final backslash of the full path.
                NomeSplit = Split(ArquivoTMP, "\")
                Nome = NomeSplit(UBound(NomeSplit)).Trim

                Aceito = False
                If chkAtivarFiltroXML.Checked = False Then
                    Aceito = True
                ElseIf chkAtivarFiltroXML.Checked = True Then
                    ' Compares the last three characters case-insensitively. For example,
                    ' "nota.XML" has length 8, so Mid takes positions 6 to 8, giving "XML"; a name
                    ' ending in "xml" without a dot is accepted too.
                    If Nome.Length >= 3 AndAlso Mid(Nome, Nome.Length - 2, 3).ToUpper = "XML".ToUpper Then
                        Aceito = True
                    End If
                End If

                If Aceito Then

                    ' Files already chosen in ListView2 are compared by full path and skipped. The
                    ' jump goes to the end of the loop body, so no item is added for them.
                    For j = 0 To ListView2.Items.Count - 1
                        If ListView2.Items.Item(j).Text = ArquivoTMP Then
                            GoTo Continua
                        End If
                    Next

                    Dim Info As New IO.FileInfo(ArquivoTMP)

                    Item = ListView1.Items.Add(Info.FullName)
                    ' CInt rounds the kilobyte count with banker's rounding: 1536 bytes gives 1.5
                    ' and shows as 2 KB, while 512 bytes gives 0.5 and shows as 0 KB.
                    Item.SubItems.Add(Format(CInt(Info.Length / 1024), "###,##0") & " KB")
                    Item.SubItems.Add(Info.LastWriteTime)

                End If
Continua:
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")

        End Try

    End Sub

    ''' <summary>
    ''' Runs the extraction over every file in ListView2. It needs at least one file and a CNPJ that
    ''' Funcoes.ValidaCNPJ_CPF accepts.
    ''' </summary>
    Private Sub btnProcessar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProcessar.Click

        If ListView2.Items.Count = 0 Then
            MsgBox("Nenhum Arquivo Selecionado", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' Or does not short-circuit, so ValidaCNPJ_CPF is called even when the box is empty.
        If txtCNPJ.Text.Trim.Length = 0 Or Funcoes.ValidaCNPJ_CPF(txtCNPJ.Text) = False Then
            MsgBox("CNPJ Inválido ou não Informado!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Deseja Iniciar a Execução ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        Dim Atencao As String = ""

        ToolStripProgressBar1.Visible = True
        ToolStripProgressBar1.Minimum = 0
        ' Maximum equals the file count and Value is set to i + 1, so the bar is full while the
        ' last file is processed.
        ToolStripProgressBar1.Maximum = ListView2.Items.Count

        Me.Cursor = Cursors.WaitCursor
        ' Only rows are cleared, so each run starts with an empty table and the duplicate check in
        ' AdicionaLinhaTabela spans only this run's files.
        Tabela.Rows.Clear()

        Me.Cursor = Cursors.WaitCursor
        Dim i As Integer
        For i = 0 To ListView2.Items.Count - 1

            ToolStripProgressBar1.Value = i + 1
            ' Lets the form repaint the progress bar and respond to input while the loop runs on
            ' the UI thread.
            Application.DoEvents()

            Dim Arquivo As String = ListView2.Items(i).Text.Trim
            Dim TipoDocumento As String = ""

            Dim XMLDocumento As New XmlDocument
            ' With no resolver, loading does not fetch external resources such as DTDs or entities
            ' referenced by the file.
            XMLDocumento.XmlResolver = Nothing

            ' Any load error is swallowed and leaves TipoDocumento empty, so the file is reported
            ' as invalid just below.
            Try
                ' estou carregando o Documento..
                XMLDocumento.Load(Arquivo)

                ' Exactly one nfeProc element (unprefixed or with the nm prefix) marks model 55,
                ' otherwise exactly one CFe element marks 59. A count of zero or of more than one
                ' leaves the type empty.
                If XMLDocumento.GetElementsByTagName("nfeProc").Count = 1 Or XMLDocumento.GetElementsByTagName("nm:nfeProc").Count = 1 Then
                    TipoDocumento = "55"
                ElseIf XMLDocumento.GetElementsByTagName("CFe").Count = 1 Then
                    TipoDocumento = "59"
                End If

            Catch ex As Exception

            End Try

            If TipoDocumento.Trim.Length = 0 Then
                ' Each message starts with Chr(10), so the final text has one line per skipped
                ' file.
                Atencao &= Chr(10) & "Arquivo: " & Arquivo & " - Não é um XML de NFE e/ou SAT e/ou ECF Válido e foi ignorado"
                GoTo Continua
            End If

            If TipoDocumento = "55" Then


                Dim NFeLida As New NFELida

                Try
                    NFeLida.LeituraXML("", XMLDocumento.InnerXml)
                Catch ex As Exception
                    Atencao &= Chr(10) & "Arquivo: " & Arquivo & " - tem problemas na estrutura (" & ex.Message & ")"
                    GoTo Continua
                End Try

                ' Exact string comparison: the CNPJ typed in txtCNPJ, which is not trimmed, must
                ' match the emitter's value character for character.
                If NFeLida.nfeHeader.CNPJCPFEmitente.Trim <> txtCNPJ.Text Then
                    Atencao &= Chr(10) & "Arquivo: " & Arquivo & " - não é um Arquivo do CNPJ Informado e foi ignorado"
                    GoTo Continua
                End If

                ' Incoming model 55 notes are reported and skipped, so only outgoing notes feed
                ' the table.
                If NFeLida.nfeHeader.ModeloDocumento = "55" And NFeLida.nfeHeader.TipoEntrada = True Then
                    Atencao &= Chr(10) & "Arquivo: " & Arquivo & " - é uma NFE de Entrada e foi ignorada"
                    GoTo Continua
                End If

                Dim CodigoBarras As String
                Dim Descricao As String
                Dim NCMSH As String
                Dim Codigo As String
                Dim Tributacao As String
                Dim ImpostoSaida As String
                Dim CodigoBarrasCalculado As String

                Dim Ipi As String
                Dim AliqIpi As String


                Dim TributacaoPIS As String
                Dim ImpostoPIS As String
                Dim TributacaoCOFINS As String
                Dim ImpostoCOFINS As String


                Dim Itens As Integer
                For Itens = 0 To NFeLida.tabItens.Rows.Count - 1
                    Codigo = NFeLida.tabItens.Rows(Itens)("CodigoProduto").ToString.Trim
                    CodigoBarras = NFeLida.tabItens.Rows(Itens)("EAN").ToString.Trim

                    ' Items with no EAN fall back to the product code, which then has to pass the
                    ' same check-digit test.
                    If CodigoBarras.Trim.Length = 0 Then CodigoBarras = Codigo.Trim
                    CodigoBarrasCalculado = Funcoes.CalculaDigitoEAN(CodigoBarras)
                    ' The item is kept only if its last character equals the digit that
                    ' CalculaDigitoEAN returns; otherwise it is skipped silently, with no message.
                    If Funcoes.MyRight(CodigoBarras, 1) <> CodigoBarrasCalculado Then
                        GoTo ProxItem
                    End If

                    Descricao = NFeLida.tabItens.Rows(Itens)("Descricao").ToString.Trim
                    NCMSH = NFeLida.tabItens.Rows(Itens)("NCM").ToString.Trim
                    Tributacao = NFeLida.tabItens.Rows(Itens)("Tributacao").ToString.Trim
                    ImpostoSaida = NFeLida.tabItens.Rows(Itens)("ICMS").ToString.Trim

                    ' NFe items carry no IPI values here, so both IPI columns receive whatever
                    ' AdicionaLinhaTabela makes of an empty string.
                    Ipi = ""
                    AliqIpi = ""

                    TributacaoPIS = NFeLida.tabItens.Rows(Itens)("TributacaoPIS").ToString.Trim
                    ImpostoPIS = NFeLida.tabItens.Rows(Itens)("PIS").ToString.Trim
                    TributacaoCOFINS = NFeLida.tabItens.Rows(Itens)("TributacaoCOFINS").ToString.Trim
                    ImpostoCOFINS = NFeLida.tabItens.Rows(Itens)("COFINS").ToString.Trim

                    AdicionaLinhaTabela(Codigo, CodigoBarras, Descricao, NCMSH, Tributacao, ImpostoSaida, Ipi, AliqIpi, TributacaoPIS, ImpostoPIS, TributacaoCOFINS, ImpostoCOFINS)

ProxItem:
                Next
            ElseIf TipoDocumento = "59" Then 'SAT

                Dim SATLido As New SATLido

                Try
                    ' CDATA markers are stripped before parsing, so their content is read as
                    ' ordinary markup.
                    SATLido.LeituraXML("", XMLDocumento.InnerXml.Replace("<![CDATA[", "").Replace("]]>", ""))
                Catch ex As Exception
                    Atencao &= Chr(10) & "Arquivo: " & Arquivo & " - tem problemas na estrutura (" & ex.Message & ")"
                    GoTo Continua
                End Try

                ' For SAT the CNPJ is checked against nfeHeader.CaixaEntrada, and there is no
                ' entry-note check in this branch.
                If SATLido.nfeHeader.CaixaEntrada.Trim <> txtCNPJ.Text Then
                    Atencao &= Chr(10) & "Arquivo: " & Arquivo & " - não é um Arquivo do CNPJ Informado e foi ignorado"
                    GoTo Continua
                End If

                Dim CodigoBarras As String
                Dim Descricao As String
                Dim NCMSH As String
                Dim Codigo As String
                Dim Tributacao As String
                Dim ImpostoSaida As String
                Dim TributacaoIpi As String
                Dim ImpostoIpi As String

                Dim TributacaoPIS As String
                Dim ImpostoPIS As String
                Dim TributacaoCOFINS As String
                Dim ImpostoCOFINS As String

                Dim CodigoBarrasCalculado As String

                Dim Itens As Integer
                For Itens = 0 To SATLido.tabItens.Rows.Count - 1
                    Codigo = SATLido.tabItens.Rows(Itens)("CodigoProduto").ToString.Trim
                    CodigoBarras = SATLido.tabItens.Rows(Itens)("EAN").ToString.Trim

                    If CodigoBarras.Trim.Length = 0 Then CodigoBarras = Codigo.Trim
                    CodigoBarrasCalculado = Funcoes.CalculaDigitoEAN(CodigoBarras)
                    If Funcoes.MyRight(CodigoBarras, 1) <> CodigoBarrasCalculado Then
                        GoTo ProxItemSAT
                    End If

                    Descricao = SATLido.tabItens.Rows(Itens)("Descricao").ToString.Trim
                    NCMSH = SATLido.tabItens.Rows(Itens)("NCM").ToString.Trim
                    Tributacao = SATLido.tabItens.Rows(Itens)("Tributacao").ToString.Trim
                    ImpostoSaida = SATLido.tabItens.Rows(Itens)("ICMS").ToString.Trim

                    ImpostoIpi = ""
                    TributacaoIpi = ""

                    TributacaoPIS = SATLido.tabItens.Rows(Itens)("TributacaoPIS").ToString.Trim
                    ImpostoPIS = SATLido.tabItens.Rows(Itens)("PIS").ToString.Trim
                    TributacaoCOFINS = SATLido.tabItens.Rows(Itens)("TributacaoCOFINS").ToString.Trim
                    ImpostoCOFINS = SATLido.tabItens.Rows(Itens)("COFINS").ToString.Trim

                    ' SAT PIS and COFINS values are scaled by 100 to match the NFe branch; a value
                    ' that MyVal reads as 0.0165 becomes 1.65, written with four decimals in the
                    ' current culture.
                    ImpostoPIS = Format(Funcoes.MyVal(ImpostoPIS) * 100, "#0.0000")
                    ImpostoCOFINS = Format(Funcoes.MyVal(ImpostoCOFINS) * 100, "#0.0000")


                    ' Both IPI arguments are empty strings, so their order does not matter here.
                    AdicionaLinhaTabela(Codigo, CodigoBarras, Descricao, NCMSH, Tributacao, ImpostoSaida, ImpostoIpi, TributacaoIpi, TributacaoPIS, ImpostoPIS, TributacaoCOFINS, ImpostoCOFINS)

ProxItemSAT:
                Next


            End If

' Target of every skip, so the loop always moves on to the next file in ListView2.
Continua:
        Next

        ToolStripProgressBar1.Visible = False

        Me.Cursor = Cursors.Default

        MsgBox("Processamento Concluido!", MsgBoxStyle.Exclamation, "MENSAGEM")

        ' The error viewer is offered only when at least one file produced a message.
        If Atencao.Trim.Length <> 0 Then
            If MsgBox("Existem Erros e/ou ALERTAS do Processamento!" & vbNewLine & vbNewLine & _
                   "Deseja Visualiza-los ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.Yes Then
                Dim myfrm As New frmMsg
                myfrm.TituloTela = "ERROS E/OU ALERTAS DO PROCESSAMENTO"
                myfrm.Texto = Atencao
                myfrm.ShowDialog()

            End If
        End If


    End Sub

    ''' <summary>
    ''' Adds one product row unless a row with the same Produto already exists, so the first file
    ''' and item that supply a code win and later occurrences are dropped even if their data differ.
    ''' </summary>
    Private Sub AdicionaLinhaTabela(ByVal Produto As String, ByVal EAN As String, ByVal Descricao As String, _
                                    ByVal NCM As String, ByVal SaidaCST As String, _
                                    ByVal SaidaICMSAliqECF As String, ByVal CSTIpi As String, ByVal Ipi As String, _
                                    ByVal CSTPisSaida As String, ByVal AliqPisSaida As String, _
                                    ByVal CSTCofinsSaida As String, ByVal AliqCofinsSaida As String)


        ' The filter expression is built from Produto through Funcoes.aspas and matched against
        ' the Produto column.
        Dim DR() As DataRow = Tabela.Select("Produto=" & Funcoes.aspas(Produto))
        If DR.Length > 0 Then
            Exit Sub
        End If

        Dim Row1 As DataRow = Tabela.NewRow

        Row1("Produto") = Produto
        Row1("CB") = EAN
        Row1("Descricao") = Descricao
        ' The NCM is split into its first four characters and characters 5 to 8; for example,
        ' "22021000" gives "2202" and "1000", and a shorter NCM yields shorter or empty parts.
        Row1("Capitulo") = Mid(NCM, 1, 4)
        Row1("Item") = Mid(NCM, 5, 4)
        Row1("Cl_SaidaCST") = SaidaCST
        ' Rates are parsed again with MyVal and reformatted: ICMS and IPI get two decimals, PIS
        ' and COFINS four.
        Row1("Cl_SaidaICMSAliqECF") = Format(Funcoes.MyVal(SaidaICMSAliqECF), "#0.00")
        Row1("Cl_CSTIpi") = CSTIpi
        Row1("Cl_Ipi") = Format(Funcoes.MyVal(Ipi), "#0.00")
        Row1("Cl_CSTPisSaida") = CSTPisSaida
        Row1("Cl_AliqPisSaida") = Format(Funcoes.MyVal(AliqPisSaida), "#0.0000")
        Row1("Cl_CSTCofinsSaida") = CSTCofinsSaida
        Row1("Cl_AliqCofinsSaida") = Format(Funcoes.MyVal(AliqCofinsSaida), "#0.0000")

        Tabela.Rows.Add(Row1)

    End Sub


End Class
