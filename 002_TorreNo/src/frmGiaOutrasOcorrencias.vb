' Dialog for one occurrence entry of a sub-item, or, when CR25 is set, for the list of CR25
' transfer rows of that sub-item. The caller fills the public fields (connection strings,
' CaixaEntrada, Ano, Mes, Acao, CR25 and current values) before showing it, then reads the Retorno
' fields and the Confirma flags once it closes. In normal mode nothing is written here: validated
' values are only handed back. In CR25 mode each save and delete goes straight through
' TORROREXGiaSubItens, which also refills the grid, and the running total returns in ValorRetorno
' on exit.
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports RaldaTor.TORROREXLib
Imports System.Drawing.Printing

Public Class frmGiaOutrasOcorrencias

    ''' <summary>
    ''' Used only to check the CR25 state registration against UF before saving.
    ''' </summary>
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes

    Dim DB As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim DataSet As New DataSet
    Dim dtAdapter As New OleDbDataAdapter
    Dim SQL As String = ""

    Public ConnectionStringSPED As String = ""
    Public ConnectionStringCENTRALIZADOR As String = ""
    Public ConnectionStringMyGASGER As String = ""

    Public CaixaEntrada As String = ""
    Public UF As String = ""
    Public C3 As String = ""
    Public Ano As String = ""
    Public Mes As String = ""

    ''' <summary>
    ''' Upper limit for amounts. A save is refused when the new amount, plus the CR25 running total
    ''' in that mode, exceeds it. It must hold text that CDec can parse.
    ''' </summary>
    Public ValorE110 As String = ""

    Public CodSubItem As String = ""
    ''' <summary>
    ''' Overwritten on every CR25 save with the next number after the highest one stored.
    ''' </summary>
    Public Sequencial As String = "1"

    Public Valor As String = ""
    Public FLegal As String = ""
    Public Ocorrencia As String = ""

    ''' <summary>
    ''' "A" preloads the passed values, enables delete and makes a save report ConfirmaAlteracao.
    ''' "I" applies the limit check on save.
    ''' </summary>
    Public Acao As String = ""

    ''' <summary>
    ''' Set only by a successful normal-mode save. ValorRetorno is also set by exit in CR25 mode and
    ''' by a confirmed delete.
    ''' </summary>
    Public CodSubItemRetorno As String = ""
    Public ValorRetorno As String = ""
    Public FLegalRetorno As String = ""
    Public OcorrenciaRetorno As String = ""

    ''' <summary>
    ''' Both are cleared on exit, so leaving without saving never reports a change or deletion.
    ''' </summary>
    Public ConfirmaAlteracao As Boolean = False
    Public ConfirmaExclusao As Boolean = False

    Public CR25 As Boolean = False

    Public ValorCR25 As String = ""

    ''' <summary>
    ''' In CR25 mode the rows are already stored, so only the updated total is passed back.
    ''' </summary>
    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click

        ConfirmaAlteracao = False
        ConfirmaExclusao = False
        If CR25 Then
            ValorRetorno = txtTotalCR25.Text
        End If
        Me.Close()
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Builds the screen from the public fields, so the caller must set them before the form is
    ''' shown.
    ''' </summary>
    Private Sub frmNFEV_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim GiaSubItens As TORROREXGiaSubItens

        btnExluir.Enabled = False

        GiaSubItens = New TORROREXGiaSubItens(ConnectionStringSPED, CaixaEntrada, Ano, Mes)

        If Acao = "A" Then
            txtFlegal.Text = FLegal
            txtOcorrencia.Text = Ocorrencia
            txtValor.Text = Valor
            btnExluir.Enabled = True
        End If

        If CR25 Then
            PnOutrosOcorrencias.Visible = False
            btnSalvar.Enabled = False
            btnExluir.Enabled = False
            txtIeCR25.Enabled = False
            txtValorCR25.Enabled = False
            txtTotalCR25.Text = ValorCR25

            ' Lists the rows already stored for this sub-item. Delete is enabled only when at
            ' least one row exists.
            GiaSubItens.PopulaGridCR25(DataGridView1, CodSubItem, Ano, Mes)
            FormataDataGrid(DataGridView1)
            If DataGridView1.Rows.Count > 0 Then
                btnExluir.Enabled = True
            End If
        Else
            PnOutrosOcorrencias.Visible = True
            PnCR25.Visible = False
            bntNovo.Visible = False
        End If

        ' The value of C3 picks the sub-item code: for example "7" shows "00799". Any other value
        ' leaves the box as designed.
        If C3 = "2" Then
            txtCodSubItem.Text = "00299"
        ElseIf C3 = "3" Then
            txtCodSubItem.Text = "00399"
        ElseIf C3 = "7" Then
            txtCodSubItem.Text = "00799"
        ElseIf C3 = "8" Then
            txtCodSubItem.Text = "00899"
        End If

    End Sub

    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click

        Dim GiaSubItens As TORROREXGiaSubItens

        If CR25 Then

            If Not Funcoes.ValidaIE(txtIeCR25.Text, UF) Then
                MsgBox("Favor verificar a Inscrição Estadual digitada!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If

            If Not IsNumeric(txtValorCR25.Text) OrElse CDec(txtValorCR25.Text) <= 0 Then
                MsgBox("Valor Informado deve ser Maior que 0!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If

            ' Example: limit 1000,00, total 600,00 and new amount 500,00 give 1100,00, which
            ' exceeds the limit, so the save stops.
            If CDec(ValorE110.ToString) < CDec(txtTotalCR25.Text.ToString) + CDec(txtValorCR25.Text.ToString) Then
                MsgBox("Valor Informado é maior que o Saldo á atingir!", MsgBoxStyle.Critical, "MENSAGEM")
                Exit Sub
            End If

            GiaSubItens = New TORROREXGiaSubItens(ConnectionStringSPED, CaixaEntrada, Ano, Mes)

            ' If the stored highest sequence is "3", the new row gets 4, which is stored back into
            ' the String field.
            Sequencial = CDbl(GiaSubItens.DescobreSequencialCR25(CodSubItem, Ano, Mes)) + 1

            ' The total grows only when the insert reports success. The grid is reloaded either
            ' way.
            If GiaSubItens.SalvaCR25(CodSubItem, txtValorCR25.Text, Sequencial, txtIeCR25.Text) Then
                MsgBox("Registro Salvo com Sucesso!")

                ' Dots become commas and spaces are dropped before CDec parses both values with
                ' the current culture.
                txtTotalCR25.Text = CDec(txtTotalCR25.Text.ToString.Replace(" ", "").Replace(".", ",")) + CDec(txtValorCR25.Text.ToString.Replace(" ", "").Replace(".", ","))
            End If

            GiaSubItens.PopulaGridCR25(DataGridView1, CodSubItem, Ano, Mes)
            FormataDataGrid(DataGridView1)

            ' Returns to the locked state. Only Novo can unlock entry for another row.
            btnSalvar.Enabled = False
            btnExluir.Enabled = False
            txtIeCR25.Enabled = False
            txtValorCR25.Enabled = False
            bntNovo.Enabled = True
            txtIeCR25.Text = ""
            txtValorCR25.Text = "0,00"
        Else
            If Not IsNumeric(txtValor.Text) OrElse CDec(txtValor.Text) <= 0 Then
                MsgBox("Valor Informado deve ser Maior que 0!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If

            If txtFlegal.Text.Length = 0 Then
                MsgBox("A fundamentação Legal deve estar preenchida!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If

            If txtOcorrencia.Text.Length = 0 Then
                MsgBox("O campo Ocorrênciadeve deve estar preenchida!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If

            ' When editing, the limit check is skipped and only the fields above are validated.
            If Acao = "I" Then
                If CDec(ValorE110.ToString) < CDec(txtValor.Text.ToString) Then
                    MsgBox("Valor Informado é maior que o Saldo á atingir!", MsgBoxStyle.Critical, "MENSAGEM")
                    Exit Sub
                End If
            End If

            CodSubItemRetorno = txtCodSubItem.Text
            ValorRetorno = txtValor.Text
            FLegalRetorno = txtFlegal.Text
            OcorrenciaRetorno = txtOcorrencia.Text

            MsgBox("Registro Gravado com Sucesso", MsgBoxStyle.Information, "MENSAGEM")

            If Acao = "A" Then
                ConfirmaAlteracao = True
            End If

            Me.Close()
            Me.Dispose()
        End If

    End Sub

    Private Sub btnExluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExluir.Click

        If CR25 Then
            Dim GiaSubItens As New TORROREXGiaSubItens(ConnectionStringSPED, CaixaEntrada, Ano, Mes)

            ' With a single row in the grid, the first selected row is the one deleted.
            If DataGridView1.Rows.Count = 1 Then
                GiaSubItens.DeletaCR25(CodSubItem, DataGridView1.SelectedRows(0).Cells("Sequencial").Value.ToString)
                ' Example: a total of 600,00 with a deleted row of 150,00 leaves 450 shown with
                ' two decimals.
                txtTotalCR25.Text = Format(CDec(txtTotalCR25.Text) - CDec(DataGridView1.SelectedRows(0).Cells("Valor da Transferencia").Value.ToString), "########0.00")

            Else
                ' Each selected row is deleted by its hidden Sequencial, and its value is
                ' subtracted from the total.
                For i = 0 To DataGridView1.SelectedRows.Count - 1

                    GiaSubItens.DeletaCR25(CodSubItem, DataGridView1.SelectedRows(i).Cells("Sequencial").Value.ToString)
                    txtTotalCR25.Text = Format(CDec(txtTotalCR25.Text) - CDec(DataGridView1.SelectedRows(i).Cells("Valor da Transferencia").Value.ToString), "########0.00")

                Next
            End If

            ' Reloads from storage so the grid matches what remains. Delete stays off until a row
            ' is entered again.
            GiaSubItens.PopulaGridCR25(DataGridView1, CodSubItem, Ano, Mes)
            FormataDataGrid(DataGridView1)

            btnExluir.Enabled = False
        Else
            ' In normal mode nothing is removed here. The caller acts on ConfirmaExclusao and the
            ' returned value.
            If MsgBox("Deseja Realmente Excluir o registro?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.Yes Then

                ValorRetorno = txtValor.Text
                ConfirmaExclusao = True
                Me.Close()
                Me.Dispose()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Unlocks the CR25 entry boxes and Save for one new row.
    ''' </summary>
    Private Sub bntNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntNovo.Click

        btnSalvar.Enabled = True
        bntNovo.Enabled = False
        txtIeCR25.Enabled = True
        txtValorCR25.Enabled = True
        txtIeCR25.Focus()

    End Sub

    ''' <summary>
    ''' Called after every grid reload. It hides the Sequencial key column and lets the last column
    ''' take the remaining width, keeping whole-row, read-only multi-selection for deletes.
    ''' </summary>
    Private Sub FormataDataGrid(ByRef dgv As DataGridView)
        Dim i As Integer

        DataGridView1.Columns.Item("Sequencial").Visible = False

        For i = 0 To dgv.ColumnCount - 1
            If i = dgv.ColumnCount - 1 Then
                dgv.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                dgv.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next

        dgv.DefaultCellStyle.NullValue = ""
        dgv.DefaultCellStyle.WrapMode = DataGridViewTriState.False
        dgv.AllowUserToAddRows = False 'removes last empty row
        dgv.AllowUserToDeleteRows = False
        dgv.AllowUserToResizeColumns = True 'allow column resize
        dgv.AllowUserToResizeRows = False  'disallow row resize
        dgv.MultiSelect = True 'allow multiselect
        dgv.ReadOnly = True
        dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgv.RowHeadersVisible = False

    End Sub

    ''' <summary>
    ''' Entering any row re-enables delete after a save or delete has disabled it.
    ''' </summary>
    Private Sub DataGridView1_RowEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.RowEnter
        If DataGridView1.Rows.Count > 0 Then
            btnExluir.Enabled = True
        End If
    End Sub


End Class
