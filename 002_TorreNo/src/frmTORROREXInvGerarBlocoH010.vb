''' <summary>
''' The stock worked out by one inventory run (RFDInvCalculo) of frmTORROREXInvGestao.
''' OrigemTela "VISUALIZAR" lists it and lets a calculated run (E) be closed (F); "GERARH010"
''' writes it as H005/H010 of the chosen SPED month into the SPED base NomeDatabaseSPED.
''' </summary>
Public Class frmTORROREXInvGerarBlocoH010
    Inherits Form

    Public CaixaEntrada As String = ""
    Public Ano As String = ""
    Public Mes As String = ""
    Public PRD As String = ""
    Public INTE As String = ""
    Public TSPED As String = ""
    Public NomeDatabaseSPED As String = ""
    Public OrigemTela As String = ""

    Friend WithEvents dgItens As New DataGridView
    Friend WithEvents pnlBotoes As New FlowLayoutPanel
    Friend WithEvents lblCompetenciaH010 As New Label
    Friend WithEvents txtCompetenciaH010 As New DateTimePicker
    Friend WithEvents btnExecutar As New Button
    Friend WithEvents btnSair As New Button
    Friend WithEvents lblTotal As New Label

    Public Sub New()
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Size = New Size(900, 560)

        dgItens.Dock = DockStyle.Fill
        dgItens.ReadOnly = True
        dgItens.AllowUserToAddRows = False
        dgItens.AllowUserToDeleteRows = False
        dgItens.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        pnlBotoes.Dock = DockStyle.Top
        pnlBotoes.Height = 34
        lblCompetenciaH010.Text = "Competência do H010:"
        lblCompetenciaH010.AutoSize = True
        lblCompetenciaH010.Margin = New Padding(3, 9, 3, 3)
        txtCompetenciaH010.Format = DateTimePickerFormat.Custom
        txtCompetenciaH010.CustomFormat = "MM/yyyy"
        txtCompetenciaH010.Width = 90
        btnExecutar.AutoSize = True
        btnSair.Text = "Sair"
        Me.CancelButton = btnSair
        pnlBotoes.Controls.AddRange(New Control() {lblCompetenciaH010, txtCompetenciaH010, btnExecutar, btnSair})

        lblTotal.Dock = DockStyle.Bottom
        lblTotal.TextAlign = ContentAlignment.MiddleRight

        Me.Controls.Add(dgItens)
        Me.Controls.Add(pnlBotoes)
        Me.Controls.Add(lblTotal)
    End Sub

    ''' <summary>Total value of the stock listed (column VL_ITEM).</summary>
    Public Shared Function TotalEstoque(ByVal Itens As DataTable) As Double
        Dim Total As Double = 0
        For Each Linha As DataRow In Itens.Rows
            Total += TORROREXFuncoes.TORROREXMonitorFuncoes.MyVal(Linha("VL_ITEM").ToString)
        Next
        Return Math.Round(Total, 2)
    End Function

    Private Sub frmTORROREXInvGerarBlocoH010_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim GerarH010 As Boolean = OrigemTela = "GERARH010"
        Me.Text = If(GerarH010, "(INV) - Gerar Bloco H010 do Cálculo ", "(INV) - Cálculo ") & Mes & "/" & Ano
        btnExecutar.Text = If(GerarH010, "Gerar Bloco H010", "Fechar Cálculo")
        lblCompetenciaH010.Visible = GerarH010
        txtCompetenciaH010.Visible = GerarH010
        If Val(Ano) > 0 And Val(Mes) > 0 Then txtCompetenciaH010.Value = New Date(CInt(Ano), CInt(Mes), 1)

        Dim Itens As DataTable = (New RFDInvCalculo).SelectCalculoItens(CaixaEntrada, Ano, Mes)
        dgItens.DataSource = Itens
        lblTotal.Text = Itens.Rows.Count & " produto(s) - Valor do Estoque: " & Format(TotalEstoque(Itens), "#,##0.00")
    End Sub

    Private Sub btnExecutar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExecutar.Click
        If My.Settings.EstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim cINV As New RFDInvCalculo
        Dim Feito As Boolean
        If OrigemTela = "GERARH010" Then
            Dim AnoH010 As String = Format(txtCompetenciaH010.Value, "yyyy")
            Dim MesH010 As String = Format(txtCompetenciaH010.Value, "MM")
            If MsgBox("CONFIRMA GERAÇÃO DO H010 NA COMPETÊNCIA " & MesH010 & "/" & AnoH010 & " ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then Exit Sub
            ' The inventory date is the last day of the calculated month.
            Dim DT_INV As Date = New Date(CInt(Ano), CInt(Mes), 1).AddMonths(1).AddDays(-1)
            Feito = cINV.GerarH010(CaixaEntrada, NomeDatabaseSPED, Ano, Mes, AnoH010, MesH010, DT_INV)
        Else
            If MsgBox("CONFIRMA FECHAMENTO DO CÁLCULO?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then Exit Sub
            Feito = cINV.AlterarStatusFechamento(CaixaEntrada, "F", Ano, Mes)
        End If

        If Feito Then
            MsgBox("Processamento Concluído com Sucesso", MsgBoxStyle.Exclamation, "MENSAGEM")
            Me.Close()
        Else
            MsgBox("Processamento Interrompido", MsgBoxStyle.Exclamation, "MENSAGEM")
        End If
    End Sub

    Private Sub btnSair_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

End Class
