''' <summary>
''' Os itens (Buffer_C100, linhas C170) que compõem um valor de outra tela: os da CFOP, CST e
''' alíquota da apuração do ICMS/GIA (TelaOrigem "GIA", totalizados por documento salvo quando
''' SemFiltro), os débitos e créditos da apuração do PIS/COFINS ("Buffer_Deb"/"Buffer_Cre", da caixa
''' ou, sem caixa, de todas as da matriz) ou os de um documento ("INTERVENCAO"). O rodapé soma os
''' valores mostrados.
''' </summary>
Public Class frmGadgetGIAItem

    Public MySettingsUsuarioLogin As String = ""
    Public TelaOrigem As String = ""
    Public CaixaEntrada As String = ""
    Public CaixaEntradaMatriz As String = ""
    Public ConnectionStringSPED As String = ""
    Public ConnectionStringDB As String = ""
    Public TSPED As String = "N"
    Public Ano As String = ""
    Public Mes As String = ""
    Public CFOP As String = ""
    Public CST As String = ""
    Public Aliquota As String = ""
    Public SemFiltro As Boolean = False
    Public TipoMovimento As String = ""
    Public IND_OPER As String = ""
    Public IND_EMIT As String = ""
    Public COD_PART As String = ""
    Public COD_MOD As String = ""
    Public COD_SIT As String = ""
    Public SER As String = ""
    Public NUM_DOC As String = ""

    Private Const ColunasDocumento As String = "CaixaEntrada, Ano, Mes, IND_OPER, IND_EMIT, COD_PART, COD_MOD, COD_SIT, SER, NUM_DOC"
    Private Const ColunasItem As String = "C170_NUM_ITEM, C170_COD_ITEM, C170_DESCR_COMPL, C170_CFOP, C170_CST_ICMS, C170_ALIQ_ICMS, C170_CST_PIS, C170_CST_COFINS"
    Private Shared ReadOnly ColunasValor() As String = {"C170_VL_ITEM", "C170_VL_BC_ICMS", "C170_VL_ICMS", "C170_VL_ICMS_ST", "C170_VL_IPI", "C170_VL_BC_PIS", "C170_VL_PIS", "C170_VL_COFINS"}

    Private ReadOnly Property Conexao As String
        Get
            If ConnectionStringSPED.Trim.Length <> 0 Then Return ConnectionStringSPED
            Return ConnectionStringDB
        End Get
    End Property

    ''' <summary>Se os itens vêm somados por documento (apuração do ICMS/GIA sem SemFiltro).</summary>
    Private ReadOnly Property TotalizarPorDocumento As Boolean
        Get
            Return TelaOrigem = "GIA" AndAlso Not SemFiltro
        End Get
    End Property

    ''' <summary>A consulta dos itens desta origem; os valores dos "?" vão em Valores.</summary>
    Public Function MontaConsulta(ByVal Valores As List(Of Object)) As String
        Valores.Clear()
        Dim Where As New List(Of String)
        Where.Add("Ano = ?") : Valores.Add(Ano.Trim)
        Where.Add("Mes = ?") : Valores.Add(Mes.Trim)
        If CaixaEntrada.Trim.Length <> 0 Then
            Where.Add("CaixaEntrada = ?") : Valores.Add(CaixaEntrada.Trim)
        Else
            Where.Add("LEFT(CaixaEntrada, 8) = ?") : Valores.Add(Microsoft.VisualBasic.Left(CaixaEntradaMatriz.Trim, 8))
        End If
        Select Case TelaOrigem
            Case "GIA"
                Where.Add("REPLACE(C170_CFOP, '.', '') = ?") : Valores.Add(CFOP.Trim.Replace(".", ""))
                If CST.Trim.Length <> 0 Then
                    Where.Add("C170_CST_ICMS = ?") : Valores.Add(CST.Trim)
                End If
                If Aliquota.Trim.Length <> 0 Then
                    Where.Add("C170_ALIQ_ICMS = ?") : Valores.Add(frmF600.ValorDecimal(Aliquota))
                End If
            Case "Buffer_Deb", "Buffer_Cre"
                Where.Add("IND_OPER = ?") : Valores.Add(If(TelaOrigem = "Buffer_Deb", "1", "0"))
                If TipoMovimento = "TRIBUTADO" Then
                    Where.Add("C170_CST_PIS IN ('01', '02', '03', '05')")
                ElseIf TipoMovimento = "NAO_TRIBUTADO" Then
                    Where.Add("C170_CST_PIS IN ('04', '06', '07', '08', '09', '49')")
                End If
            Case "INTERVENCAO"
                For Each Campo As KeyValuePair(Of String, String) In New Dictionary(Of String, String) From {
                        {"IND_OPER", IND_OPER}, {"IND_EMIT", IND_EMIT}, {"COD_PART", COD_PART}, {"COD_MOD", COD_MOD}, {"COD_SIT", COD_SIT}, {"SER", SER}, {"NUM_DOC", NUM_DOC}}
                    Where.Add(Campo.Key & " = ?") : Valores.Add(Campo.Value.Trim)
                Next
        End Select
        If TotalizarPorDocumento Then
            Return "SELECT " & ColunasDocumento & ", DT_DOC = MAX(DT_DOC), " &
                   String.Join(", ", ColunasValor.Select(Function(c) c & " = SUM(" & c & ")")) &
                   " FROM Buffer_C100 (NOLOCK) WHERE " & String.Join(" AND ", Where) &
                   " GROUP BY " & ColunasDocumento & " ORDER BY IND_OPER, NUM_DOC"
        End If
        Return "SELECT " & ColunasDocumento & ", DT_DOC, " & ColunasItem & ", " & String.Join(", ", ColunasValor) &
               " FROM Buffer_C100 (NOLOCK) WHERE " & String.Join(" AND ", Where) & " ORDER BY IND_OPER, NUM_DOC, C170_NUM_ITEM"
    End Function

    ''' <summary>A soma de cada coluna de valor presente nas linhas, como texto do rodapé.</summary>
    Public Shared Function Totais(ByVal Itens As DataTable) As String
        Dim Partes As New List(Of String)
        Partes.Add("Linhas: " & Itens.Rows.Count)
        For Each Coluna As String In ColunasValor
            If Not Itens.Columns.Contains(Coluna) Then Continue For
            Dim Soma As Decimal = 0D
            For Each Linha As DataRow In Itens.Rows
                If Not IsDBNull(Linha(Coluna)) Then Soma += Convert.ToDecimal(Linha(Coluna))
            Next
            Partes.Add(Coluna.Replace("C170_", "") & ": " & Soma.ToString("N2"))
        Next
        Return String.Join("   ", Partes)
    End Function

    Private Sub frmGadgetGIAItem_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Select Case TelaOrigem
            Case "GIA" : Me.Text = "Itens da CFOP " & CFOP & " - " & Mes & "/" & Ano
            Case "Buffer_Deb" : Me.Text = "Itens dos Débitos de PIS/COFINS - " & Mes & "/" & Ano
            Case "Buffer_Cre" : Me.Text = "Itens dos Créditos de PIS/COFINS - " & Mes & "/" & Ano
            Case "INTERVENCAO" : Me.Text = "Itens do Documento " & SER & "/" & NUM_DOC & " - " & COD_PART
        End Select
        If Conexao.Trim.Length <> 0 Then Carregar()
    End Sub

    Private Sub Carregar()
        Try
            Dim Valores As New List(Of Object)
            Dim Itens As DataTable = AcessoBanco.Consultar(Conexao, MontaConsulta(Valores), Valores.ToArray)
            DataGridView1.DataSource = Itens
            lblTotais.Text = Totais(Itens)
        Catch ex As Exception
            MsgBox("Erro ao Consultar os Itens: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        If Conexao.Trim.Length <> 0 Then Carregar()
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

End Class
