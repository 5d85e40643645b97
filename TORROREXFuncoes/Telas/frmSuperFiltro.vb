''' <summary>
''' Filtro de uma grade de dados montado pelo usuário: MontaEstruturaFiltros lista em TabelaFiltro
''' as colunas da grade (menos as nomeadas, separadas por "|") e liga o botão de filtros da tela a
''' este diálogo. Em cada campo o usuário escolhe a condição e o valor; os campos preenchidos se
''' juntam com AND em ExpressaoLogicaSQLFiltro, que filtra a fonte de dados da grade (DataView,
''' DataTable ou BindingSource) ou, numa grade sem fonte, esconde as linhas que não atendem.
''' </summary>
Public Class frmSuperFiltro

    Public TabelaFiltro As DataTable = NovaTabelaFiltro()
    Public ExpressaoLogicaSQLFiltro As String = ""

    Private Grade As DataGridView
    Private BotaoFiltro As ToolStripItem

    Private Shared Function NovaTabelaFiltro() As DataTable
        Dim dt As New DataTable("Filtros")
        dt.Columns.Add("Coluna", GetType(String))
        dt.Columns.Add("Campo", GetType(String))
        dt.Columns.Add("Descricao", GetType(String))
        dt.Columns.Add("Operador", GetType(String))
        dt.Columns.Add("Valor", GetType(String))
        Return dt
    End Function

    ''' <summary>
    ''' Lista em TabelaFiltro as colunas visíveis de DataGridView, na ordem em que aparecem, menos as
    ''' de CamposNaoFiltrar ("A|B|"), tira qualquer filtro anterior e faz o clique de btnFiltros abrir
    ''' este diálogo.
    ''' </summary>
    Public Sub MontaEstruturaFiltros(ByVal btnFiltros As ToolStripItem, ByVal DataGridView As DataGridView, ByVal CamposNaoFiltrar As String)
        Dim Excluidos As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        For Each Nome As String In If(CamposNaoFiltrar, "").Split("|"c)
            If Nome.Trim.Length <> 0 Then Excluidos.Add(Nome.Trim)
        Next

        If Grade IsNot Nothing Then RemoverFiltro()

        Grade = DataGridView
        TabelaFiltro.Rows.Clear()
        Dim Colunas As New List(Of DataGridViewColumn)
        For Each Coluna As DataGridViewColumn In DataGridView.Columns
            If Coluna.Visible AndAlso Not Excluidos.Contains(Coluna.Name) Then Colunas.Add(Coluna)
        Next
        Colunas.Sort(Function(a, b) a.DisplayIndex.CompareTo(b.DisplayIndex))
        For Each Coluna As DataGridViewColumn In Colunas
            Dim Campo As String = If(String.IsNullOrEmpty(Coluna.DataPropertyName), Coluna.Name, Coluna.DataPropertyName)
            TabelaFiltro.Rows.Add(Coluna.Name, Campo, If(String.IsNullOrEmpty(Coluna.HeaderText), Coluna.Name, Coluna.HeaderText), "=", "")
        Next
        TabelaFiltro.AcceptChanges()
        ExpressaoLogicaSQLFiltro = ""

        If BotaoFiltro IsNot Nothing Then RemoveHandler BotaoFiltro.Click, AddressOf btnFiltros_Click
        BotaoFiltro = btnFiltros
        If BotaoFiltro IsNot Nothing Then
            AddHandler BotaoFiltro.Click, AddressOf btnFiltros_Click
            BotaoFiltro.ToolTipText = "Filtros"
        End If
    End Sub

    Private Sub btnFiltros_Click(ByVal sender As Object, ByVal e As EventArgs)
        If TabelaFiltro.Rows.Count = 0 Then Exit Sub
        Me.ShowDialog()
        If ExpressaoLogicaSQLFiltro.Trim.Length = 0 Then
            BotaoFiltro.ToolTipText = "Filtros"
        Else
            BotaoFiltro.ToolTipText = "Filtro: " & ExpressaoLogicaSQLFiltro.Trim
        End If
    End Sub

    Private Sub frmSuperFiltro_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        dgvFiltros.AutoGenerateColumns = False
        dgvFiltros.DataSource = TabelaFiltro
    End Sub

    Private Sub btnAplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAplicar.Click
        dgvFiltros.EndEdit()
        Me.BindingContext(TabelaFiltro).EndCurrentEdit()
        Try
            AplicarFiltro()
        Catch ex As Exception
            MsgBox("Filtro Inválido: " & ex.Message, MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End Try
        TabelaFiltro.AcceptChanges()
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnLimpar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLimpar.Click
        dgvFiltros.CancelEdit()
        For Each Linha As DataRow In TabelaFiltro.Rows
            Linha("Operador") = "="
            Linha("Valor") = ""
        Next
        TabelaFiltro.AcceptChanges()
        RemoverFiltro()
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        dgvFiltros.CancelEdit()
        TabelaFiltro.RejectChanges()
    End Sub

    ''' <summary>Monta ExpressaoLogicaSQLFiltro com os campos preenchidos de TabelaFiltro e filtra a grade.</summary>
    Public Sub AplicarFiltro()
        ExpressaoLogicaSQLFiltro = MontaExpressao()
        If Grade Is Nothing Then Exit Sub
        Dim Visao As DataView = VisaoDaGrade()
        If Visao IsNot Nothing Then
            Visao.RowFilter = ExpressaoLogicaSQLFiltro
        ElseIf TypeOf Grade.DataSource Is BindingSource Then
            DirectCast(Grade.DataSource, BindingSource).Filter = ExpressaoLogicaSQLFiltro
        ElseIf Grade.DataSource Is Nothing Then
            FiltrarLinhas()
        End If
    End Sub

    ''' <summary>Volta a mostrar todas as linhas da grade.</summary>
    Private Sub RemoverFiltro()
        ExpressaoLogicaSQLFiltro = ""
        If Grade Is Nothing Then Exit Sub
        Dim Visao As DataView = VisaoDaGrade()
        If Visao IsNot Nothing Then
            Visao.RowFilter = ""
        ElseIf TypeOf Grade.DataSource Is BindingSource Then
            DirectCast(Grade.DataSource, BindingSource).RemoveFilter()
        ElseIf Grade.DataSource Is Nothing Then
            FiltrarLinhas()
        End If
    End Sub

    ''' <summary>A DataView que a grade mostra, quando a fonte é uma DataView, DataTable ou tabela de DataSet.</summary>
    Private Function VisaoDaGrade() As DataView
        If Grade Is Nothing Then Return Nothing
        Dim Fonte As Object = Grade.DataSource
        If TypeOf Fonte Is DataView Then Return DirectCast(Fonte, DataView)
        If TypeOf Fonte Is DataTable Then Return DirectCast(Fonte, DataTable).DefaultView
        If TypeOf Fonte Is DataSet AndAlso Not String.IsNullOrEmpty(Grade.DataMember) Then
            Return DirectCast(Fonte, DataSet).Tables(Grade.DataMember).DefaultView
        End If
        Return Nothing
    End Function

    Private Function TabelaDaGrade() As DataTable
        Dim Visao As DataView = VisaoDaGrade()
        If Visao IsNot Nothing Then Return Visao.Table
        If Grade IsNot Nothing AndAlso TypeOf Grade.DataSource Is BindingSource Then
            Dim Lista As Object = DirectCast(Grade.DataSource, BindingSource).List
            If TypeOf Lista Is DataView Then Return DirectCast(Lista, DataView).Table
        End If
        Return Nothing
    End Function

    ''' <summary>As condições preenchidas de TabelaFiltro, na sintaxe de filtro de DataView, unidas por AND.</summary>
    Public Function MontaExpressao() As String
        Dim Tabela As DataTable = TabelaDaGrade()
        Dim Partes As New List(Of String)
        For Each Linha As DataRow In TabelaFiltro.Rows
            Dim Valor As String = Linha("Valor").ToString.Trim
            If Valor.Length = 0 Then Continue For
            Dim Campo As String = "[" & Linha("Campo").ToString.Replace("]", "\]") & "]"
            If Tabela IsNot Nothing AndAlso Tabela.Columns.Contains(Linha("Campo").ToString) AndAlso Tabela.Columns(Linha("Campo").ToString).DataType IsNot GetType(String) Then
                Campo = "CONVERT(" & Campo & ", 'System.String')"
            End If
            Dim Literal As String = Valor.Replace("'", "''")
            Select Case Linha("Operador").ToString
                Case "Contém"
                    Partes.Add(Campo & " LIKE '%" & EscapaLike(Literal) & "%'")
                Case "Começa com"
                    Partes.Add(Campo & " LIKE '" & EscapaLike(Literal) & "%'")
                Case "Termina com"
                    Partes.Add(Campo & " LIKE '%" & EscapaLike(Literal) & "'")
                Case "<>", ">", ">=", "<", "<="
                    Partes.Add(Campo & " " & Linha("Operador").ToString & " '" & Literal & "'")
                Case Else
                    Partes.Add(Campo & " = '" & Literal & "'")
            End Select
        Next
        Return String.Join(" AND ", Partes)
    End Function

    Private Shared Function EscapaLike(ByVal Valor As String) As String
        Dim sb As New System.Text.StringBuilder
        For Each c As Char In Valor
            If c = "*"c OrElse c = "%"c OrElse c = "["c OrElse c = "]"c Then
                sb.Append("[").Append(c).Append("]")
            Else
                sb.Append(c)
            End If
        Next
        Return sb.ToString
    End Function

    ''' <summary>Numa grade sem fonte de dados, esconde as linhas que não atendem às condições.</summary>
    Private Sub FiltrarLinhas()
        If Grade Is Nothing Then Exit Sub
        Grade.CurrentCell = Nothing
        For Each Linha As DataGridViewRow In Grade.Rows
            If Linha.IsNewRow Then Continue For
            Linha.Visible = LinhaAtende(Linha)
        Next
    End Sub

    Private Function LinhaAtende(ByVal Linha As DataGridViewRow) As Boolean
        For Each Filtro As DataRow In TabelaFiltro.Rows
            Dim Valor As String = Filtro("Valor").ToString.Trim
            If Valor.Length = 0 Then Continue For
            Dim Coluna As String = Filtro("Coluna").ToString
            If Not Grade.Columns.Contains(Coluna) Then Continue For
            Dim Celula As String = Convert.ToString(Linha.Cells(Coluna).Value).Trim
            If Not Compara(Celula, Filtro("Operador").ToString, Valor) Then Return False
        Next
        Return True
    End Function

    ''' <summary>Compara como número, depois como data, e por fim como texto sem diferença de maiúsculas.</summary>
    Private Shared Function Compara(ByVal Celula As String, ByVal Operador As String, ByVal Valor As String) As Boolean
        Dim a As String = Celula.ToUpperInvariant
        Dim b As String = Valor.ToUpperInvariant
        Select Case Operador
            Case "Contém" : Return a.Contains(b)
            Case "Começa com" : Return a.StartsWith(b)
            Case "Termina com" : Return a.EndsWith(b)
        End Select
        Dim Ordem As Integer
        Dim n1, n2 As Decimal
        Dim d1, d2 As Date
        If Decimal.TryParse(Celula, n1) AndAlso Decimal.TryParse(Valor, n2) Then
            Ordem = n1.CompareTo(n2)
        ElseIf Date.TryParse(Celula, d1) AndAlso Date.TryParse(Valor, d2) Then
            Ordem = d1.CompareTo(d2)
        Else
            Ordem = String.Compare(a, b, StringComparison.Ordinal)
        End If
        Select Case Operador
            Case "<>" : Return Ordem <> 0
            Case ">" : Return Ordem > 0
            Case ">=" : Return Ordem >= 0
            Case "<" : Return Ordem < 0
            Case "<=" : Return Ordem <= 0
            Case Else : Return Ordem = 0
        End Select
    End Function

End Class
