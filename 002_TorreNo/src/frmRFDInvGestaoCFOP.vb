Public Class frmRFDInvGestaoCFOP
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Dim ConsiteContabilista As Boolean

    Private Sub frmRFDInvGestaoCFOP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.cmbTipoCFOP.Items.Clear()
        Me.cmbTipoCFOP.Items.Add("<todas>")
        Me.cmbTipoCFOP.Items.Add("Entradas")
        Me.cmbTipoCFOP.Items.Add("Saídas")
        Me.cmbTipoCFOP.SelectedIndex = 0


        ' Without AllowDrop neither list raises DragEnter or DragDrop.
        Me.lstNaoExiste.AllowDrop = True
        Me.lstExiste.AllowDrop = True


    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub ListView_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstExiste.DragDrop, lstNaoExiste.DragDrop

        ' This check runs before any drag data is read, so nothing is moved or stored.
        If My.Settings.EstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim itmx As ListViewItem
        Dim itms As ListViewItem()
        ' The format string must match the one used in ListView_ItemDrag and checked in
        ' ListView_DragEnter, or no items are found.
        itms = e.Data.GetData("System.Windows.Forms.ListViewItem()")

        'verifica se o item foi ao seu próprio local
        'Caso tenha sido, é cancelado
        If itms(0).Tag = sender.name Then Exit Sub

        Dim oInventario As New RFDInvCalculo

        ' pega cada item na matriz e cria um novo item na listView 2
        ' com seus subitens
        For i As Integer = 0 To itms.Length - 1
            'atualiza a tabela de cfop
            itmx = sender.Items.Add(itms(i).Text)
            ' AtualizaCFOP runs once for each subitem after the first, always with the code from
            ' column 0, so the columns SelectGestaoCFOP loads decide how often it is called.
            For j As Integer = 1 To itms(i).SubItems.Count - 1
                itmx.SubItems.Add(itms(i).SubItems(j).Text)

                ' Dropping into lstExiste sends "I"; dropping into lstNaoExiste sends "D".
                If sender.name = "lstExiste" Then
                    oInventario.AtualizaCFOP("I", itmx.SubItems(0).Text)
                ElseIf sender.name = "lstNaoExiste" Then
                    oInventario.AtualizaCFOP("D", itmx.SubItems(0).Text)
                End If

            Next j

            'remove o item do listview de origem
            If sender Is lstNaoExiste Then
                ' Each pass removes the first selected item of the other list, so the source loses
                ' one row per moved item.
                lstExiste.Items.Remove(lstExiste.SelectedItems(0))
            Else
                lstNaoExiste.Items.Remove(lstNaoExiste.SelectedItems(0))
            End If

        Next i

    End Sub

    Private Sub ListView_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstExiste.DragEnter, lstNaoExiste.DragEnter

        If e.Data.GetDataPresent("System.Windows.Forms.ListViewItem()") Then
            e.Effect = DragDropEffects.Move
        Else
            e.Effect = DragDropEffects.None
        End If

    End Sub

    Private Sub ListView_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles lstExiste.ItemDrag, lstNaoExiste.ItemDrag

        Dim items(CInt(sender.SelectedItems.Count - 1)) As ListViewItem

        Dim x As Integer = 0
        Dim objListViewItem As ListViewItem

        For Each objListViewItem In sender.SelectedItems
            items(x) = objListViewItem
            x += 1
        Next

        'adiciona a string key do listview de origem a tag do item  
        'em questão , serve para identificar onde o item foi solto,  
        'no evento DragDrop.  
        items(0).Tag = sender.name()

        'inicia o drag and drop 
        sender.DoDragDrop(New DataObject("System.Windows.Forms.ListViewItem()", items), DragDropEffects.Move)

    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Dim oFuncoes As New RFDInvCalculo

        ' Only the first character of the filter is passed: "<todas>" gives "<", "Entradas" gives
        ' "E", "Saídas" gives "S".
        oFuncoes.SelectGestaoCFOP(Me.lstNaoExiste, Me.lstExiste, Mid(Me.cmbTipoCFOP.Text, 1, 1))
    End Sub

    ''' <summary>
    ''' The lists stay empty until btnRefresh is pressed.
    ''' </summary>
    Private Sub cmbTipoCFOP_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTipoCFOP.SelectedIndexChanged
        'limpa os dois lists pois irá recarregar
        'todas as tabelas cfop
        Me.lstExiste.Items.Clear()
        Me.lstNaoExiste.Items.Clear()
    End Sub
End Class
