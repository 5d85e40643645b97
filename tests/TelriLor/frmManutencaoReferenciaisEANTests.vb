''' <summary>
''' The EAN referentials screen (without its database): the description filter over the grid and
''' the TOP count sent by the dashboard.
''' </summary>
Public Class frmManutencaoReferenciaisEANTests

    <Fact>
    Public Sub Aplicar_FiltraDescricaoComApostrofo()
        Dim Tela = TelaSemConexao(Of TelriLor.frmManutencaoReferenciaisEAN)()
        Try
            Dim Produtos As New DataTable
            Produtos.Columns.Add("Descricao")
            Produtos.Rows.Add("COPO D'AGUA 200ML")
            Produtos.Rows.Add("AGUA MINERAL 500ML")
            Dim Grid = Membro(Of DataGridView)(Tela, "dgvEAN")
            ' Entering a cell reads its details from the database; that handler is taken off.
            GetType(DataGridView).GetEvent("CellEnter").RemoveEventHandler(Grid, [Delegate].CreateDelegate(GetType(DataGridViewCellEventHandler), Tela, "dgvEAN_CellEnter"))
            Grid.DataSource = Produtos.DefaultView
            Membro(Of TextBox)(Tela, "txtContendo").Text = "D'AGUA"
            GetType(Button).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Membro(Of Button)(Tela, "btnAplicar"), New Object() {EventArgs.Empty})
            Assert.Equal(1, Produtos.DefaultView.Count)
            Assert.Equal("COPO D'AGUA 200ML", Produtos.DefaultView(0)("Descricao"))
        Finally
            Tela.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub AbertaPeloDashboard_OTOPVaiParaACaixaTOP()
        Dim Tela = TelaSemConexao(Of TelriLor.frmManutencaoReferenciaisEAN)()
        Try
            Dim Campos = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
            GetType(TelriLor.frmManutencaoReferenciaisEAN).GetField("PrimeiroActivate", Campos).SetValue(Tela, True)
            Tela.DashboardCampo = "lblA_Sem"
            Tela.DashboardFiltroEAN = "15"
            Using Respostas As New RespostasMensagens(DialogResult.No)
                ' The query goes on to the database, which is not here.
                Try
                    GetType(TelriLor.frmManutencaoReferenciaisEAN).GetMethod("frmManutencaoReferenciaisEAN_Activated", Campos).Invoke(Tela, New Object() {Tela, EventArgs.Empty})
                Catch ex As Reflection.TargetInvocationException
                End Try
                Assert.DoesNotContain("ZERO", String.Join("|", Respostas.Mensagens))
            End Using
            Assert.Equal("15", Membro(Of ToolStripTextBox)(Tela, "txtTOP").Text)
        Finally
            Tela.Dispose()
        End Try
    End Sub

End Class
