' Responds to double-clicks on the item grid of the note form, choosing what to do from the
' clicked column's name. The "Tanques" column opens a tank dialog filled from the note selected in
' DataGridView1 and the clicked item, then writes back its TanquesSalvos. "DadosDI" opens frmNFEDI
' and keeps its edited data unless the user aborted. "DadosMedicamento" turns the packed batch
' text into a fixed-width table in a message window. "indTot" asks whether to flip the value
' between "1" and "0" or set "X", updates the matching RFDNota1Item row, and then shows the new
' value in the grid.
Imports System.Data
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports RalvaNia
Imports TORROREXFuncoes
Imports Microsoft.VisualBasic.FileSystem


Partial Public Class frmNF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Double-clicks on column headers come with RowIndex -1 and fall into the empty branch, so
    ''' they do nothing.
    ''' </summary>
    Private Sub DataGridItens_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridItens.CellDoubleClick

        'inicializando as variáveis e as constantes
        Dim Conexao As OleDbConnection
        ' Conexao and Comando are only created and used on the indTot path, after the three dialog
        ' columns have exited.
        Dim Comando As OleDbCommand
        Dim Sql As String

        'atribuindo valores as variáveis e constantes
        If e.RowIndex < 0 Then
        Else
            ' Only these four columns react, and any other column leaves at once.
            If (DataGridItens.Columns(e.ColumnIndex).Name <> "indTot") _
                And (DataGridItens.Columns(e.ColumnIndex).Name <> "DadosMedicamento") _
                And (DataGridItens.Columns(e.ColumnIndex).Name <> "DadosDI") _
                And (DataGridItens.Columns(e.ColumnIndex).Name <> "Tanques") Then Exit Sub

            If DataGridItens.Columns(e.ColumnIndex).Name = "Tanques" Then

                'se não houver combustivel e a nota fiscal não tiver sido filtrada manualmente para combustíveis, dar a mensagem de warning ao usuário
                If cmbFiltroValidacoes.Text <> "Filtrar com Combustiveis p/ LMC" Then
                    ' This warning only fires when the validation filter combo is not on the fuel
                    ' filter, and answering No cancels before any data is read.
                    If MsgBox("Nota Fiscal Não Foi Selecionada com o Filtro 'Filtrar com Combustiveis p/ LMC'" & vbCrLf & vbCrLf & "Deseja Continuar Assim Mesmo?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If

                'somente entrar em tela de tanques se a data de entrada estiver preenchida
                If IsDate(DataGridView1.SelectedRows(0).Cells("DataEntradaSaidaApuracao").Value.ToString.Trim) = False Then
                    MsgBox("Somente Notas Validadas Com Data de Entrada de Apuração Podem Ser Processadas", MsgBoxStyle.Exclamation, "MENSAGEM")
                    Exit Sub
                Else
                    Dim objfrmRFDMonitorLMC171_2 As New frmTORROREXMonitorLMC171_2

                    ' Year is padded to four digits and month to two, so a March date gives Mes
                    ' "03".
                    objfrmRFDMonitorLMC171_2.Ano = Format(CDate(DataGridView1.SelectedRows(0).Cells("DataEntradaSaidaApuracao").Value.ToString.Trim).Year, "0000")
                    objfrmRFDMonitorLMC171_2.Mes = Format(CDate(DataGridView1.SelectedRows(0).Cells("DataEntradaSaidaApuracao").Value.ToString.Trim).Month, "00")
                    objfrmRFDMonitorLMC171_2.CaixaEntrada = Identificacao
                    ' IND_OPER, IND_EMIT, COD_MOD and COD_SIT get the same fixed values for every
                    ' item opened from this grid, while the other fields come from the selected
                    ' note and the clicked item.
                    objfrmRFDMonitorLMC171_2.IND_OPER = "0"
                    objfrmRFDMonitorLMC171_2.IND_EMIT = "1"
                    objfrmRFDMonitorLMC171_2.COD_PART = DataGridView1.SelectedRows(0).Cells("CNPJCPFEmitente").Value.ToString.Trim
                    objfrmRFDMonitorLMC171_2.COD_MOD = "55"
                    objfrmRFDMonitorLMC171_2.COD_SIT = "0"
                    objfrmRFDMonitorLMC171_2.SER = DataGridView1.SelectedRows(0).Cells("Serie").Value.ToString.Trim
                    objfrmRFDMonitorLMC171_2.NUM_DOC = DataGridView1.SelectedRows(0).Cells("NumeroNFE").Value.ToString.Trim
                    objfrmRFDMonitorLMC171_2.NUM_ITEM = DataGridItens.Rows(e.RowIndex).Cells("Sequencial").Value.ToString.Trim
                    objfrmRFDMonitorLMC171_2.DT_FECH = Format(CDate(DataGridView1.SelectedRows(0).Cells("DataEntradaSaidaApuracao").Value.ToString.Trim), "dd/MM/yyyy")
                    objfrmRFDMonitorLMC171_2.DT_DOC = DataGridView1.SelectedRows(0).Cells("DataEntradaSaidaApuracao").Value.ToString.Trim
                    objfrmRFDMonitorLMC171_2.COD_ITEM = DataGridItens.Rows(e.RowIndex).Cells("CodigoProdutoEfetivado").Value.ToString.Trim
                    objfrmRFDMonitorLMC171_2.QtdeTotalItem = DataGridItens.Rows(e.RowIndex).Cells("Qtde").Value.ToString.Trim
                    ' The saved tanks are read from the row of the grid's current cell, and the
                    ' result below is written back to that same row.
                    objfrmRFDMonitorLMC171_2.TanquesSalvos = DataGridItens.Rows(DataGridItens.CurrentCell.RowIndex).Cells("Tanques").Value.ToString.Trim

                    ' ShowDialog blocks until the tank form closes. TanquesSalvos is copied back
                    ' without any cancel check, so whatever the form holds at that moment replaces
                    ' the cell.
                    objfrmRFDMonitorLMC171_2.ShowDialog()

                    DataGridItens.Rows(DataGridItens.CurrentCell.RowIndex).Cells("Tanques").Value = objfrmRFDMonitorLMC171_2.TanquesSalvos
                    objfrmRFDMonitorLMC171_2.Dispose()
                End If
                Exit Sub
            End If


            If DataGridItens.Columns(e.ColumnIndex).Name = "DadosDI" Then
                ' An empty DI cell opens nothing, so this column can only edit existing data.
                If DataGridItens.Rows(e.RowIndex).Cells("DadosDI").Value.ToString.Trim.Length = 0 Then Exit Sub

                Dim objfrmNFEDI As New frmNFEDI

                objfrmNFEDI.TelaOrigem = "GFE"
                objfrmNFEDI.Descricao = DataGridItens.Rows(e.RowIndex).Cells("CodigoProduto").Value.ToString.Trim & " - " & DataGridItens.Rows(DataGridItens.CurrentCell.RowIndex).Cells("Descricao").Value.ToString.Trim
                objfrmNFEDI.DadosDI = DataGridItens.Rows(e.RowIndex).Cells("DadosDI").Value.ToString.Trim

                objfrmNFEDI.ShowDialog()

                ' The edited DI text is kept only when the dialog reports it was not aborted.
                ' Otherwise the cell keeps its old value.
                If objfrmNFEDI.Abortou = False Then
                    DataGridItens.Rows(DataGridItens.CurrentCell.RowIndex).Cells("DadosDI").Value = objfrmNFEDI.DadosDI.Trim
                End If
                objfrmNFEDI.Dispose()
                Exit Sub
            End If


            If DataGridItens.Columns(e.ColumnIndex).Name = "DadosMedicamento" Then
                Dim vDadosMed As String
                Dim vMensagem As String
                Dim cont1 As Integer
                Dim Dados1() As String
                Dim Dados2() As String

                vDadosMed = DataGridItens.Rows(e.RowIndex).Cells("DadosMedicamento").Value.ToString.Trim
                If vDadosMed.Trim.Length = 0 Then Exit Sub


                ' The header columns match the widths used below, with lot and dates left-aligned
                ' and quantity and PMC right-aligned in 11 characters.
                vMensagem = " #      Lote          Qtde        Fabricação    Validade       PMC"
                vMensagem = vMensagem & vbCrLf & "--   -----------   -----------   ----------   ----------   -----------"

                ' Batches are separated by "*" and fields within a batch by ";". For example,
                ' "A1;10*B2;5" gives two rows, numbered 01 and 02, each with a lot and a quantity.
                Dados1 = vDadosMed.Split("*"c)

                For cont1 = 0 To Dados1.Length - 1

                    Dados2 = Dados1(cont1).Split(";"c)

                    vMensagem = vMensagem & vbCrLf & Format(cont1 + 1, "00").Trim
                    ' Split always returns at least one element, so Dados2(0) is safe. It is
                    ' padded with spaces and cut to exactly 11 characters.
                    vMensagem = vMensagem & Space(3) & Mid(Dados2(0) & Space(11), 1, 11)
                    ' Each later field is only appended if the batch has that many fields, so
                    ' short batches just give shorter rows.
                    If Dados2.Length >= 2 Then vMensagem = vMensagem & Space(3) & Funcoes.MyRight(Space(11) & Dados2(1).Trim, 11)
                    If Dados2.Length >= 3 Then vMensagem = vMensagem & Space(3) & Mid(Dados2(2) & Space(10), 1, 10)
                    If Dados2.Length >= 4 Then vMensagem = vMensagem & Space(3) & Mid(Dados2(3) & Space(10), 1, 10)
                    If Dados2.Length >= 5 Then vMensagem = vMensagem & Space(3) & Funcoes.MyRight(Space(11) & Dados2(4).Trim, 11)
                Next

                Dim objfrmMsg As New TORROREXFuncoes.frmMsg

                objfrmMsg.TituloTela = "Dados do Medicamento"
                objfrmMsg.Texto = vMensagem

                objfrmMsg.ShowDialog()
                objfrmMsg.Dispose()

                Exit Sub
            End If


            'inicializando as variáveis e constanntes
            Dim fazinvert As Boolean = False
            ' The two flags record which of the two questions the user answered Yes to. Answering
            ' No to both leaves without touching the database.
            Dim Inibicao As Boolean = False
            Dim Opcao As String
            Dim Sequencial As String
            'atribuindo valores as variáveis e constantes
            Opcao = DataGridItens.Rows(e.RowIndex).Cells("indTot").Value.ToString.Trim
            Sequencial = DataGridItens.Rows(e.RowIndex).Cells("Sequencial").Value.ToString.Trim

            'perguntando se a alteração deve se efetivar pela inversão dos valores - Sim ou Não
            If MsgBox("Deseja Inverter o Conteúdo do Campo 'Tot. Prod'?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                'perguntando se a alteração deve se efetivar pela inibição de um item na nota fiscal com 'X' - Sim ou Não
                If MsgBox("Deseja Inibir o Item com opção 'X' no Campo 'Tot. Prod'?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                    Exit Sub
                Else
                    Inibicao = True
                End If
            Else
                fazinvert = True
            End If

            If fazinvert Then
                ' Inverting turns "1" into "0" and any other value, including "X", into "1".
                If Opcao = "1" Then
                    Opcao = "0"
                Else
                    Opcao = "1"
                End If
            Else
                Opcao = "X"
            End If

            Conexao = New OleDbConnection
            Comando = New OleDbCommand
            ' A new connection is built on every double-click from the connection string in the
            ' application settings.
            Conexao.ConnectionString = My.Settings.ConnectionStringDB
            Comando.Connection = Conexao

            Try
                'testando se a conexão está aberta, caso não esteja, será aberta
                If Conexao.State = ConnectionState.Closed Then

                    'abrindo a conexão com o banco de dados
                    Conexao.Open()

                End If

                'atribuindo os valores do sequencial e opção na string dentro da variável SQL
                Sql = "update RFDNota1Item set "
                ' OleDb parameters are positional, so each AddWithValue must be added in the same
                ' order as its "?" in the SQL text.
                Sql = Sql & "indTot = ?"
                Comando.Parameters.AddWithValue("@indTot", Opcao)

                'atribuindo o campo de caixa de entrada
                Sql = Sql & " where CaixaEntrada = ?"
                Comando.Parameters.AddWithValue("@CaixaEntrada", Identificacao)

                'atribuindo o campo de CNPJ
                Sql = Sql & " and CNPJCPFEmitente = ?"
                ' The note key comes from the form's text boxes, not from the grid, so these must
                ' show the same note as the items grid.
                Comando.Parameters.AddWithValue("@CNPJCPFEmitente", txtCNPJCPFEmitente.Text)

                'atribuindo o campo de número
                Sql = Sql & " and Numero  = ?"
                Comando.Parameters.AddWithValue("@Numero", Val(txtNumero.Text))

                'atribuindo o campo de serie
                Sql = Sql & " and Serie = ?"
                ' Serie is passed as text after numeric conversion, so "001" becomes "1" and an
                ' empty box becomes "0".
                Comando.Parameters.AddWithValue("@Serie", CStr(Val(txtSerie.Text)))

                'atribuindo o campo de Sequencial
                Sql = Sql & " and Sequencial = ?"
                ' The Sequencial cell text is converted with Val, so non-numeric text gives 0 and
                ' matches no row.
                Comando.Parameters.AddWithValue("@Sequencial", Val(Sequencial))

                'atribuindo o comando a propriedade do objeto Comando
                Comando.CommandText = Sql

                'executando comando no banco de dados
                Comando.ExecuteNonQuery()

                ' The grid cell is only updated after ExecuteNonQuery returns without an error.
                ' The success message appears even if no row matched.
                DataGridItens.CurrentRow.Cells("indTot").Value = Opcao
                MsgBox("Conteúdo Alterado Com Sucesso", MsgBoxStyle.Information, "MENSAGEM")

            Catch ex As OleDbException
                MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
                ' Exit Sub inside Catch still runs the Finally block, so the connection is closed
                ' on every path.
                Exit Sub
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
                Exit Sub
            Finally
                If Conexao.State = ConnectionState.Open Then Conexao.Close()
            End Try

        End If

    End Sub

End Class
