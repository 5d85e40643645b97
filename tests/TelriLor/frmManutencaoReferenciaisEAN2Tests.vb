''' <summary>
''' The second EAN referentials screen (without its database): the description filter over the grid.
''' </summary>
Public Class frmManutencaoReferenciaisEAN2Tests

    Private Shared Function Membro(Of T)(ByVal Tela As Form, ByVal Nome As String) As T
        Return CType(Tela.GetType.GetProperty(Nome, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(Tela), T)
    End Function

    <Fact>
    Public Sub Aplicar_FiltraDescricaoComApostrofo()
        ' The screen holds OleDb fields, which Mono cannot create: Form's constructor and the
        ' screen's own InitializeComponent alone build its controls and their Handles.
        Dim Tela = CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(TelriLor.frmManutencaoReferenciaisEAN2)), TelriLor.frmManutencaoReferenciaisEAN2)
        GetType(Form).GetConstructor(Type.EmptyTypes).Invoke(Tela, Nothing)
        GetType(TelriLor.frmManutencaoReferenciaisEAN2).GetMethod("InitializeComponent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Tela, Nothing)
        Try
            Dim Produtos As New DataTable
            Produtos.Columns.Add("Descricao")
            Produtos.Rows.Add("COPO D'AGUA 200ML")
            Produtos.Rows.Add("AGUA MINERAL 500ML")
            Membro(Of DataGridView)(Tela, "dgvEAN").DataSource = Produtos.DefaultView
            Membro(Of TextBox)(Tela, "txtContendo").Text = "D'AGUA"
            GetType(Button).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Membro(Of Button)(Tela, "btnAplicar"), New Object() {EventArgs.Empty})
            Assert.Equal(1, Produtos.DefaultView.Count)
            Assert.Equal("COPO D'AGUA 200ML", Produtos.DefaultView(0)("Descricao"))
        Finally
            Tela.Dispose()
        End Try
    End Sub

End Class
