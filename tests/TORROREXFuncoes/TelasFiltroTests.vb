''' <summary>O filtro montado pelo usuário sobre uma grade (frmSuperFiltro), com grade ligada a dados e sem fonte.</summary>
<Xunit.Collection("Telas sob Xvfb")>
Public Class TelasFiltroTests

    Private Shared Function TabelaProdutos() As DataTable
        Dim dt As New DataTable("Produtos")
        dt.Columns.Add("Produto", GetType(String))
        dt.Columns.Add("UF", GetType(String))
        dt.Columns.Add("Aliquota", GetType(Decimal))
        dt.Columns.Add("FlagSalvar", GetType(String))
        dt.Rows.Add("22030000", "SP", 18D, "N")
        dt.Rows.Add("22021000", "RJ", 20D, "N")
        dt.Rows.Add("21069090", "SP", 12D, "N")
        Return dt
    End Function

    Private Shared Sub Preenche(ByVal Filtro As TORROREXFuncoes.frmSuperFiltro, ByVal Campo As String, ByVal Operador As String, ByVal Valor As String)
        Dim Linha As DataRow = Filtro.TabelaFiltro.Select("Campo = '" & Campo & "'")(0)
        Linha("Operador") = Operador
        Linha("Valor") = Valor
    End Sub

    <Xunit.Fact>
    Public Sub MontaEstruturaFiltros_ListaAsColunasMenosAsExcluidasELigaOBotao()
        Using Tela As New Form, Grade As New DataGridView, Barra As New ToolStrip, Botao As New ToolStripButton("Filtros"), Filtro As New TORROREXFuncoes.frmSuperFiltro
            Tela.Controls.Add(Grade)
            Barra.Items.Add(Botao)
            Tela.Controls.Add(Barra)
            Grade.DataSource = TabelaProdutos()
            Tela.Show()
            Filtro.MontaEstruturaFiltros(Botao, Grade, "UF|FlagSalvar|")
            Xunit.Assert.Equal(New String() {"Produto", "Aliquota"}, Filtro.TabelaFiltro.Rows.Cast(Of DataRow).Select(Function(r) r("Campo").ToString).ToArray())
            Xunit.Assert.Equal("Filtros", Botao.ToolTipText)
        End Using
    End Sub

    <Xunit.Fact>
    Public Sub AplicarFiltro_UneOsCamposPreenchidosComANDEFiltraAVisaoDaGrade()
        Using Tela As New Form, Grade As New DataGridView, Filtro As New TORROREXFuncoes.frmSuperFiltro
            Tela.Controls.Add(Grade)
            Dim dt As DataTable = TabelaProdutos()
            Grade.DataSource = dt
            Tela.Show()
            Filtro.MontaEstruturaFiltros(Nothing, Grade, "FlagSalvar|")
            Preenche(Filtro, "UF", "=", "sp")
            Preenche(Filtro, "Aliquota", ">", "15")
            Filtro.AplicarFiltro()
            Xunit.Assert.Equal("[UF] = 'sp' AND CONVERT([Aliquota], 'System.String') > '15'", Filtro.ExpressaoLogicaSQLFiltro)
            Preenche(Filtro, "Aliquota", "", "")
            Preenche(Filtro, "Produto", "Começa com", "220")
            Filtro.AplicarFiltro()
            Xunit.Assert.Equal(New String() {"22030000"}, dt.DefaultView.Cast(Of DataRowView).Select(Function(r) r("Produto").ToString).ToArray())
        End Using
    End Sub

    <Xunit.Fact>
    Public Sub AplicarFiltro_NumaGradeSemFonteEscondeAsLinhasQueNaoAtendem()
        Using Tela As New Form, Grade As New DataGridView, Filtro As New TORROREXFuncoes.frmSuperFiltro
            Tela.Controls.Add(Grade)
            Grade.AllowUserToAddRows = False
            Grade.Columns.Add("Produto", "Produto")
            Grade.Columns.Add("Aliquota", "Alíquota")
            Grade.Rows.Add("22030000", "18")
            Grade.Rows.Add("22021000", "7")
            Grade.Rows.Add("21069090", "12")
            Tela.Show()
            Filtro.MontaEstruturaFiltros(Nothing, Grade, "")
            Preenche(Filtro, "Aliquota", ">=", "12")
            Filtro.AplicarFiltro()
            Xunit.Assert.Equal(New Boolean() {True, False, True}, Grade.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Visible).ToArray())
            Preenche(Filtro, "Aliquota", "=", "")
            Preenche(Filtro, "Produto", "Contém", "069")
            Filtro.AplicarFiltro()
            Xunit.Assert.Equal(New Boolean() {False, False, True}, Grade.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Visible).ToArray())
        End Using
    End Sub

End Class
