' Splits the value passed in ValorE110 across GIA subitem codes shown in a grid, and keeps what is
' still unassigned in txtValorE110 as a running balance that must be zero before saving. Load
' builds the grid through the external data classes, then pulls stored values for each row and the
' extra stored rows, taking each value off the balance. Cell validation, the occurrence dialog and
' the CR25 value dialog each move the balance by the difference between a row's old and new value.
' Row entry stores the current code, row index and CR25 flag in fields that the buttons and
' cell-entry handler read later, so those handlers depend on a row having been entered first.
' Saving writes every grid row through TORROREXGiaSubItens, but CR25 codes are written as soon as
' their dialog returns.
Imports RaldaTor
Imports System.Data.OleDb

Public Class frmGiaSubItens

    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Dim DB As New OleDb.OleDbConnection
    Dim cmd As New OleDbCommand
    ''' <summary>
    ''' Filled by BuscaValoresCodSubItem99 during load; its table "SubItens99" supplies the extra
    ''' stored rows appended to the grid.
    ''' </summary>
    Public DataSet As New DataSet
    Public dtAdapter As New OleDbDataAdapter
    Public SQL As String = "" ' varivel de pesquisa

    Public ConnectionStringSPED As String = "" 'caminho do banco 
    Public ConnectionStringCENTRALIZADOR As String = "" 'caminho do banco 
    Public ConnectionStringMyGASGER As String = "" 'caminho do banco 
    Public CaixaEntrada As String = ""
    Public UF As String = "'"
    Public C3 As String = ""
    Public Ano As String = ""
    Public Mes As String = ""
    ''' <summary>
    ''' Text form of the total to be split. Load strips its dots before conversion, so "1.234,56"
    ''' becomes "1234,56". Saving writes no rows when it converts to zero.
    ''' </summary>
    Public ValorE110 As String = ""

    ''' <summary>
    ''' Code of the row last entered or edited; set by row entry and cell validation, and read by
    ''' the button handler and the CR25 dialog.
    ''' </summary>
    Private CodSubItem As String = ""
    ''' <summary>
    ''' Sequencial passed when a CR25 value is inserted as a new record; nothing here changes it.
    ''' </summary>
    Private Sequencial As String = "1"
    ''' <summary>
    ''' Sequencial handed to new other-occurrence rows. It starts at "0", is raised to the highest
    ''' loaded sequencial, and rises with each dialog opening.
    ''' </summary>
    Private SequencialOutrosAjustes As String = "0"
    ''' <summary>
    ''' Valor, Flegal and Ocorrencia cache the entered "99" row, or defaults for ordinary rows;
    ''' Valor is also reused as scratch in the save loop.
    ''' </summary>
    Private Valor As String = ""
    Private Flegal As String = ""
    Private Ocorrencia As String = ""
    ''' <summary>
    ''' Grid index of the last entered "99" row, kept as text and converted with CInt when the
    ''' dialog edits or removes that row.
    ''' </summary>
    Private LinhaSelecionada As String = ""
    ''' <summary>
    ''' Set by row entry for codes 00218, 00219, 00729 and 00730; entering the Valor cell opens the
    ''' value dialog only while it is True.
    ''' </summary>
    Public CR25 As Boolean = False

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub frmNFEV_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The balance starts as the full total with two decimals.
        txtValorE110.Text = Format(CDec(ValorE110.ToString.Replace(".", "")), "########0.00")
        Dim DadosSped As New TORROREXFuncoes.DadosSPED(ConnectionStringMyGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

        'cria a tabela de codigos de subitens usada na GIA
        DadosSped.CriaTabelaCodigosSubItensGIA(DataGridView1, C3)

        'verifica se existe um codigo de subitem diferete de 0 , caso tenha, bloqueia ele
        If DataGridView1.Rows.Count > 0 Then
            ' Replays validation with each row index as sender. That selects the load-time branch,
            ' which pulls stored values for the row and subtracts them from the balance.
            For x As Integer = 0 To DataGridView1.Rows.Count - 1
                Call DataGridView1_CellValidating(x, Nothing)
            Next
        End If
        'ADICIONAR NO LOAD COD SUBITENS 99

        Dim S As New TORROREXGiaSubItens(ConnectionStringSPED, CaixaEntrada, Ano, Mes)
        ' Runs only when the search returns True. Each loaded row is appended to the grid's own
        ' table and its value is taken off the balance, e.g. a 1000,00 total with stored 300,00
        ' and 200,00 leaves 500,00.
        If S.BuscaValoresCodSubItem99(C3, Ano, Mes, DataSet) = True Then
            For y As Integer = 0 To DataSet.Tables("SubItens99").Rows.Count - 1

                Dim add(5) As String
                ' The array follows the grid table's column order: code, occurrence, legal basis,
                ' value, vigência text, sequencial. Rows.Add matches by position, so a change to
                ' that table's layout must also be made here and in the include branch of the
                ' button handler.
                add(0) = DataSet.Tables("SubItens99").Rows.Item(y)("CodSubItem").ToString.Trim()
                add(1) = DataSet.Tables("SubItens99").Rows.Item(y)("Ocorrencia").ToString.Trim()
                add(2) = DataSet.Tables("SubItens99").Rows.Item(y)("Flegal").ToString.Trim()
                add(3) = DataSet.Tables("SubItens99").Rows.Item(y)("Valor").ToString.Trim()
                add(4) = "01/12/2055 00:00:00"
                add(5) = DataSet.Tables("SubItens99").Rows.Item(y)("Sequencial").ToString.Trim()
                ' Keeps the highest loaded sequencial, compared with Val. Rows "3" and "7" leave
                ' "7", and the next dialog opening hands out 8.
                If Val(add(5)) > Val(SequencialOutrosAjustes) Then SequencialOutrosAjustes = add(5)
                ' The grid's DataSource must be a DataSet; the rows go into its first table.
                Dim dtCodSubItem As DataSet = CType(DataGridView1.DataSource, DataSet)
                dtCodSubItem.Tables(0).Rows.Add(add)

                DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(3)

                txtValorE110.Text = Format(txtValorE110.Text - CDec(DataSet.Tables("SubItens99").Rows.Item(y)("Valor").ToString.Trim()), "########0.00")

            Next
        End If
        ' The edit button stays off until row entry lands on a "99" row.
        BtnEditarExcluir.Enabled = False
        FormataDataGrid(DataGridView1)

    End Sub

    ''' <summary>
    ''' Serves two callers. Load passes a row index as sender and Nothing for e; the grid passes
    ''' itself with real event arguments while the user edits a Valor cell. Each path moves
    ''' txtValorE110 by the value it adds or changes.
    ''' </summary>
    Private Sub DataGridView1_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridView1.CellValidating
        Dim GiaSubitens As New TORROREXGiaSubItens(ConnectionStringSPED, CaixaEntrada, Ano, Mes)
        Dim CodSubItemLinha As String

        'chamada apenas durante a inicialização do formulario
        If IsNumeric(sender) = True Then
            CodSubItemLinha = DataGridView1.Rows(sender).Cells("CodSubItem").Value

            ' Only when this check returns True are the stored occurrence, legal basis and value
            ' read into the row, and that value subtracted from the balance.
            If GiaSubitens.VerificaSubItemExistente(CodSubItemLinha, Ano, Mes, False) = True Then
                GiaSubitens.BuscaValoresCodSubItem(CodSubItemLinha, Ano, Mes)
                DataGridView1.Rows(sender).Cells("Ocorrencia").Value = GiaSubitens.Ocorrencia
                DataGridView1.Rows(sender).Cells("Flegal").Value = GiaSubitens.FLegal
                DataGridView1.Rows(sender).Cells("Valor").Value = GiaSubitens.Valor

                txtValorE110.Text = Format(txtValorE110.Text - CDec(GiaSubitens.Valor), "########0.00")
            End If

        Else
            ' Ignores validation raised just by leaving a cell that was not being edited.
            If DataGridView1.IsCurrentCellInEditMode = False Then Exit Sub
            ' A row with no code, such as the blank new row, has its typed value cleared.
            If IsDBNull(DataGridView1.Rows(e.RowIndex).Cells("CodSubItem").Value) Then
                DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = ""
                DataGridView1.RefreshEdit()
                Exit Sub
            End If
            ' Recorded so the button and CR25 handlers see the row last edited.
            CodSubItem = DataGridView1.Rows(e.RowIndex).Cells("CodSubItem").Value
            'VERIFICAR SE O SUBITEM AINDA É VALIDO PARA A DATA 
            If Not Mes & "/" & Ano <= DataGridView1.Rows(e.RowIndex).Cells("DataVigencia").Value Then
                ' For the vigência text "01/12/2055 00:00:00" carried by added rows, Mid from
                ' position 4 for 7 characters shows "12/2055".
                MsgBox("Esse codigo de Ajuste não é mais ultilizado! Data Vigência : " & Mid(DataGridView1.Rows(e.RowIndex).Cells("DataVigencia").Value.ToString, 4, 7), MsgBoxStyle.Information, "MENSAGEM")
                ' The value is reset to zero and its old value goes back to the balance.
                If IsNumeric(DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
                    txtValorE110.Text = Format(CDec(txtValorE110.Text) + CDec(DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value), "########0.00")
                End If
                DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Format(Val(0), "########0.00")
                DataGridView1.RefreshEdit()
                Exit Sub
            End If
            ' Input has spaces stripped and "." turned into "," before every CDec, so a dot is
            ' read as the decimal comma. A blank entry becomes "0,00" and its old value goes
            ' back to the balance.
            If String.IsNullOrEmpty(e.FormattedValue.ToString.Replace(" ", "").Replace(".", ",")) Then
                If IsNumeric(DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
                    txtValorE110.Text = Format(CDec(txtValorE110.Text) + CDec(DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value), "########0.00")
                End If
                DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "0,00"
                DataGridView1.RefreshEdit()
                Exit Sub
            End If

            ' valor diferente
            If CDec(DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) < CDec(e.FormattedValue.ToString.Replace(" ", "").Replace(".", ",")) Then

                If (CDec(txtValorE110.Text) - (CDec(e.FormattedValue.ToString.Replace(" ", "").Replace(".", ",")) - CDec(DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value))) < 0 Then
                    MsgBox("Valor Informado é maior que o Saldo á atingir!", MsgBoxStyle.Critical, "MENSAGEM")
                    ' Cancel keeps the cell in edit mode, and saving refuses to run while a cell
                    ' is being edited.
                    e.Cancel = True
                    Exit Sub
                Else
                    txtValorE110.Text = Format(CDec(txtValorE110.Text) - (CDec(e.FormattedValue.ToString.Replace(" ", "").Replace(".", ",")) - CDec(DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)), "########0.00")
                End If

            ElseIf CDec(DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) > CDec(e.FormattedValue.ToString.Replace(" ", "").Replace(".", ",")) Then

                If (CDec(txtValorE110.Text) + (CDec(DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString.Replace(" ", "").Replace(".", ",")) - CDec(e.FormattedValue.ToString.Replace(" ", "").Replace(".", ",")))) < 0 Then
                    MsgBox("Valor Informado é maior que o Saldo á atingir!", MsgBoxStyle.Critical, "MENSAGEM")
                    e.Cancel = True
                    Exit Sub
                Else
                    txtValorE110.Text = Format(CDec(txtValorE110.Text) + (CDec(DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString.Replace(" ", "").Replace(".", ",")) - CDec(e.FormattedValue.ToString.Replace(" ", "").Replace(".", ","))), "########0.00")
                End If
            Else
                DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Format(CDec(e.FormattedValue.ToString.Replace(" ", "").Replace(".", ",")), "########0.00")
            End If

            ' Every accepted branch ends by writing the normalised text back with two decimals.
            ' Under the comma-decimal culture these conversions assume, "12.5" becomes "12,5" and
            ' is stored as "12,50".
            DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Format(CDec(e.FormattedValue.ToString.Replace(" ", "").Replace(".", ",")), "########0.00")
            DataGridView1.RefreshEdit()

        End If

    End Sub

    ''' <summary>
    ''' Works on DataGridView1 directly. It hides the vigência and sequencial columns and leaves
    ''' Valor as the only editable column; row entry later switches that per code.
    ''' </summary>
    Private Sub FormataDataGrid(ByRef dgv As DataGridView)
        DataGridView1.Columns("DataVigencia").Visible = False
        DataGridView1.Columns("Sequencial").Visible = False

        'Habilitando o ajuste de linha
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True

        DataGridView1.Columns("Ocorrencia").Width = 400
        DataGridView1.Columns("FLegal").Width = 275

        'Redimensionamento de linhas de acordo com o conteudo
        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCells

        'Não permite vários registros selecionados
        DataGridView1.MultiSelect = False

        'Seleciona a linha toda quando clicar em qualquer campo
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        DataGridView1.Columns("CodSubItem").ReadOnly = True
        DataGridView1.Columns("Ocorrencia").ReadOnly = True
        DataGridView1.Columns("FLegal").ReadOnly = True

        DataGridView1.Columns("Valor").ReadOnly = False
    End Sub

    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click

        ' An open edit has not been validated yet, so the balance may not reflect it.
        If DataGridView1.IsCurrentCellInEditMode = True Then
            MsgBox("A Celula ainda esta em modo edição! Favor concluir a digitação do Valor!", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        ' Any balance other than zero blocks saving. Cell validation rejects typed edits that would
        ' take it below zero, but load-time values and dialog entries are not checked there.
        If CDec(txtValorE110.Text) <> 0 Then
            MsgBox("O Saldo á atingir deve ser igual a 0 para Salvar as alterações feitas na tela!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If MsgBox("Deseja Salvar as Alterações?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") <> MsgBoxResult.Yes Then
            Exit Sub
        End If

        Try
            Dim GiaSubitens As New TORROREXGiaSubItens(ConnectionStringSPED, CaixaEntrada, Ano, Mes)
            'Se o valor do ajuste do ICMS for 0, não grava os subitens
            If CDec(ValorE110) = 0 Then
            Else
                ' Rows are written in grid order until the first one without a code. The DBNull
                ' code of the blank new row reads as empty and ends the loop.
                For loop1 As Integer = 0 To DataGridView1.Rows.Count - 1 Step 1
                    If String.IsNullOrEmpty(DataGridView1.Rows(loop1).Cells("CodSubItem").Value.ToString) = True Then
                        Exit For
                    End If
                    If DataGridView1.Rows(loop1).Cells("CodSubItem").Value.ToString.Length > 0 Then

                        Valor = DataGridView1.Rows(loop1).Cells("Valor").Value
                        ' Each row is passed with its hidden Sequencial. CR25 rows, already
                        ' written when their dialog returned, are passed here as well.
                        GiaSubitens.SalvaCodSubItem(DataGridView1.Rows(loop1).Cells("CodSubItem").Value, Valor, DataGridView1.Rows(loop1).Cells("Sequencial").Value, DataGridView1.Rows(loop1).Cells("Flegal").Value, DataGridView1.Rows(loop1).Cells("Ocorrencia").Value)

                    End If
                Next
            End If

            ' Runs after the rows are written, and also when the total is zero and no row was
            ' written.
            GiaSubitens.LimpaTabelaCR20()
            ' Passing Nothing for both arguments sends the call into the editing branch, which
            ' returns at the edit-mode check because saving has already required that no cell is
            ' being edited.
            Call DataGridView1_CellValidating(Nothing, Nothing)

            MsgBox("Registros Salvos com Sucesso!")
        Catch ex As Exception
            ' A failure shows only its message; rows written before the failure are not undone
            ' here.
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Handles both buttons. The button pressed, the selection and the last code entered choose
    ''' between include and edit.
    ''' </summary>
    Private Sub BtnNovaOcorrencia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNovaOcorrencia.Click, BtnEditarExcluir.Click
        ' A new dialog is created for each click and given the connection strings, the period, the
        ' current balance and C3.
        Dim OutrasOcorrencia As New frmGiaOutrasOcorrencias
        OutrasOcorrencia.CaixaEntrada = CaixaEntrada
        OutrasOcorrencia.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
        OutrasOcorrencia.ConnectionStringMyGASGER = ConnectionStringMyGASGER
        OutrasOcorrencia.ConnectionStringSPED = ConnectionStringSPED
        OutrasOcorrencia.Ano = Ano
        OutrasOcorrencia.Mes = Mes
        OutrasOcorrencia.Text = "Ocorrências"
        OutrasOcorrencia.ValorE110 = txtValorE110.Text
        OutrasOcorrencia.C3 = C3


        ' A String plus an Integer is added numerically under late binding, so "7" becomes "8".
        ' This happens on every opening, even if the dialog is cancelled, so sequencials can skip
        ' numbers.
        SequencialOutrosAjustes = SequencialOutrosAjustes + 1

        ' cenario Editar / excluir outras ocorrencias
        If sender Is BtnEditarExcluir AndAlso DataGridView1.SelectedRows.Count > 0 And Mid(CodSubItem, 4) = "99" Then
            ' Edit mode needs the edit button, a selected row and a last-entered code whose text
            ' from position 4 on is "99", e.g. "00199". CodSubItem holds the row last entered or
            ' validated, not necessarily the selected one.
            OutrasOcorrencia.CodSubItem = DataGridView1.SelectedRows(0).Cells("CodSubItem").Value.ToString.Trim()
            ' Edit mode hands over the raised counter rather than the row's own hidden Sequencial,
            ' along with the selected row's values.
            OutrasOcorrencia.Acao = "A"
            OutrasOcorrencia.Sequencial = SequencialOutrosAjustes
            OutrasOcorrencia.Valor = DataGridView1.SelectedRows(0).Cells("Valor").Value.ToString.Trim()
            OutrasOcorrencia.FLegal = DataGridView1.SelectedRows(0).Cells("FLegal").Value.ToString.Trim()
            OutrasOcorrencia.Ocorrencia = DataGridView1.SelectedRows(0).Cells("Ocorrencia").Value.ToString.Trim()
        Else
            ' Every other case, including the edit button with no qualifying row, opens the dialog
            ' in include mode.
            OutrasOcorrencia.Acao = "I"
        End If


        ' ShowDialog blocks until the dialog closes; the return properties read below are set by
        ' it.
        OutrasOcorrencia.ShowDialog()

        ' inclusão de ocorrencia
        If OutrasOcorrencia.CodSubItemRetorno <> "" And OutrasOcorrencia.Acao = "I" Then
            Dim add(5) As String

            add(0) = OutrasOcorrencia.CodSubItemRetorno
            add(1) = OutrasOcorrencia.OcorrenciaRetorno
            add(2) = OutrasOcorrencia.FLegalRetorno
            add(3) = Format(CDec(OutrasOcorrencia.ValorRetorno), "########0.00")
            add(4) = "01/12/2055 00:00:00"
            add(5) = SequencialOutrosAjustes
            Dim dtCodSubItem As DataSet = CType(DataGridView1.DataSource, DataSet)
            dtCodSubItem.Tables(0).Rows.Add(add)

            DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(3)

            txtValorE110.Text = Format(txtValorE110.Text - CDec(OutrasOcorrencia.ValorRetorno), "########0.00")

        ElseIf OutrasOcorrencia.CodSubItemRetorno <> "" And OutrasOcorrencia.Acao = "A" Then

            ' The balance moves by the difference only when the change was confirmed. The row
            ' below is overwritten whenever a code comes back in edit mode, at the index kept by
            ' row entry.
            If OutrasOcorrencia.ConfirmaAlteracao = True Then
                If CDec(DataGridView1.Rows(CInt(LinhaSelecionada)).Cells("Valor").Value) < CDec(OutrasOcorrencia.ValorRetorno.ToString.Replace(" ", "").Replace(".", ",")) Then
                    txtValorE110.Text = Format(CDec(txtValorE110.Text) - (CDec(OutrasOcorrencia.ValorRetorno.ToString.Replace(" ", "").Replace(".", ",")) - CDec(DataGridView1.Rows(CInt(LinhaSelecionada)).Cells("Valor").Value)), "########0.00")
                ElseIf CDec(DataGridView1.Rows(CInt(LinhaSelecionada)).Cells("Valor").Value) > CDec(OutrasOcorrencia.ValorRetorno.ToString.Replace(" ", "").Replace(".", ",")) Then
                    txtValorE110.Text = Format(CDec(txtValorE110.Text) + (CDec(DataGridView1.Rows(CInt(LinhaSelecionada)).Cells("Valor").Value) - CDec(OutrasOcorrencia.ValorRetorno.ToString.Replace(" ", "").Replace(".", ","))), "########0.00")
                End If

            End If
            DataGridView1.Rows(CInt(LinhaSelecionada)).Cells("Valor").Value = Format(CDec(OutrasOcorrencia.ValorRetorno), "########0.00")
            DataGridView1.Rows(CInt(LinhaSelecionada)).Cells("Flegal").Value = OutrasOcorrencia.FLegalRetorno
            DataGridView1.Rows(CInt(LinhaSelecionada)).Cells("Ocorrencia").Value = OutrasOcorrencia.OcorrenciaRetorno
        End If

        ' Removal is checked in either mode. It deletes the row at the index kept by row entry and
        ' returns the dialog's value to the balance.
        If OutrasOcorrencia.ConfirmaExclusao = True Then
            DataGridView1.Rows.RemoveAt(CInt(LinhaSelecionada))
            txtValorE110.Text = Format(txtValorE110.Text + CDec(OutrasOcorrencia.ValorRetorno), "########0.00")

        End If

    End Sub

    ''' <summary>
    ''' Runs on RowEnter despite its name, and records the entered row's code in the fields the
    ''' other handlers read.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.RowEnter

        'desabilita a linha em branco
        If e.RowIndex = DataGridView1.Rows.Count - 1 Then
            BtnEditarExcluir.Enabled = False
            Exit Sub
        End If

        CodSubItem = DataGridView1.Rows(e.RowIndex).Cells("CodSubItem").Value.ToString
        CR25 = False
        ' A "99" row enables edit and remove and caches its values and index. The Valor column's
        ' ReadOnly is left as it was, so after a CR25 row it stays read-only until an ordinary row
        ' is entered.
        If Mid(CodSubItem, 4) = "99" Then
            BtnEditarExcluir.Enabled = True
            Valor = Format(DataGridView1.Rows(e.RowIndex).Cells("Valor").Value, "########0.00")
            Flegal = DataGridView1.Rows(e.RowIndex).Cells("Flegal").Value
            Ocorrencia = DataGridView1.Rows(e.RowIndex).Cells("Ocorrencia").Value
            LinhaSelecionada = e.RowIndex
        ElseIf CodSubItem = "00218" Or CodSubItem = "00219" Or CodSubItem = "00729" Or CodSubItem = "00730" Then
            CR25 = True
            DataGridView1.Columns("Valor").ReadOnly = True
        Else
            BtnEditarExcluir.Enabled = False
            Valor = Format(Val(0), "########0.00")
            Flegal = ""
            Ocorrencia = ""

            ' While a cell is still in edit mode, the ReadOnly setting is left unchanged.
            If DataGridView1.IsCurrentCellInEditMode = True Then
                Exit Sub
            Else
                DataGridView1.Columns("Valor").ReadOnly = False
            End If

        End If

    End Sub

    ''' <summary>
    ''' Opens the value dialog whenever the Valor cell is entered while CR25 is set, using the
    ''' CodSubItem and CR25 left by row entry.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        If DataGridView1.Columns(e.ColumnIndex).Name = "Valor" And CR25 = True Then


            Dim OutrasOcorrencia As New frmGiaOutrasOcorrencias
            OutrasOcorrencia.CaixaEntrada = CaixaEntrada
            OutrasOcorrencia.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            OutrasOcorrencia.ConnectionStringMyGASGER = ConnectionStringMyGASGER
            OutrasOcorrencia.ConnectionStringSPED = ConnectionStringSPED
            OutrasOcorrencia.Ano = Ano
            OutrasOcorrencia.Mes = Mes
            OutrasOcorrencia.UF = UF
            OutrasOcorrencia.Text = CodSubItem
            OutrasOcorrencia.ValorE110 = txtValorE110.Text

            ' The counter is raised here too, although the write below uses Sequencial.
            SequencialOutrosAjustes = SequencialOutrosAjustes + 1

            OutrasOcorrencia.CR25 = True
            OutrasOcorrencia.CodSubItem = CodSubItem
            OutrasOcorrencia.C3 = C3
            ' The dialog gets the cell's current value and UF; its title is the code itself.
            OutrasOcorrencia.ValorCR25 = DataGridView1.Rows(e.RowIndex).Cells("Valor").Value


            OutrasOcorrencia.ShowDialog()
            ' An empty ValorRetorno means nothing came back, so the row and the balance stay as
            ' they were.
            If OutrasOcorrencia.ValorRetorno <> "" Then
                ' The balance moves by the difference between old and returned value, in the same
                ' way as in cell validation, but without the below-zero check.
                If CDec(DataGridView1.Rows(e.RowIndex).Cells("Valor").Value) < CDec(OutrasOcorrencia.ValorRetorno.ToString.Replace(" ", "").Replace(".", ",")) Then
                    txtValorE110.Text = Format(CDec(txtValorE110.Text) - (CDec(OutrasOcorrencia.ValorRetorno.ToString.Replace(" ", "").Replace(".", ",")) - CDec(DataGridView1.Rows(e.RowIndex).Cells("Valor").Value)), "########0.00")
                ElseIf CDec(DataGridView1.Rows(e.RowIndex).Cells("Valor").Value) > CDec(OutrasOcorrencia.ValorRetorno.ToString.Replace(" ", "").Replace(".", ",")) Then
                    txtValorE110.Text = Format(CDec(txtValorE110.Text) + (CDec(DataGridView1.Rows(e.RowIndex).Cells("Valor").Value) - CDec(OutrasOcorrencia.ValorRetorno.ToString.Replace(" ", "").Replace(".", ","))), "########0.00")
                End If

                DataGridView1.Rows(e.RowIndex).Cells("Valor").Value = Format(CDec(OutrasOcorrencia.ValorRetorno), "########0.00")

                ' The value is stored at once: it is updated when the check returns True,
                ' otherwise it is inserted with Sequencial "1" and the row's legal basis and
                ' occurrence.
                Dim GiaSubitens As New TORROREXGiaSubItens(ConnectionStringSPED, CaixaEntrada, Ano, Mes)
                If GiaSubitens.VerificaSubItemExistente(CodSubItem, Ano, Mes, False) = True Then
                    GiaSubitens.AtualizaCodSubItem(OutrasOcorrencia.ValorRetorno, CodSubItem, Ano, Mes)
                Else
                    GiaSubitens.SalvaCodSubItem(CodSubItem, OutrasOcorrencia.ValorRetorno, Sequencial, DataGridView1.Rows(e.RowIndex).Cells("Flegal").Value, DataGridView1.Rows(e.RowIndex).Cells("Ocorrencia").Value)
                End If

            End If

        End If
    End Sub
End Class
