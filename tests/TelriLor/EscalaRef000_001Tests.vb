''' <summary>
''' The referential rename screen (without its database): the last question before a bulk rename.
''' </summary>
Public Class EscalaRef000_001Tests

    Private Shared Function Membro(Of T)(ByVal Tela As Form, ByVal Nome As String) As T
        Return CType(Tela.GetType.GetProperty(Nome, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(Tela), T)
    End Function

    <Fact>
    Public Sub RenomearSemMudancaLegal_PerguntaOQueSeraProcessado()
        ' The screen holds OleDb fields, which Mono cannot create: Form's constructor and the
        ' screen's own InitializeComponent alone build its controls and their Handles.
        Dim Tela = CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(TelriLor.frmEscalaRef000_001)), TelriLor.frmEscalaRef000_001)
        GetType(Form).GetConstructor(Type.EmptyTypes).Invoke(Tela, Nothing)
        GetType(TelriLor.frmEscalaRef000_001).GetMethod("InitializeComponent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Tela, Nothing)
        Try
            ' One client base loaded, one spreadsheet row in the grid, the legal-change box left
            ' unchecked.
            Dim Bases As New DataSet
            Bases.Tables.Add().Rows.Add()
            Tela.GetType.GetField("DSet", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(Tela, Bases)
            Membro(Of RadioButton)(Tela, "optRenomear").Checked = True
            Dim Grid = Membro(Of DataGridView)(Tela, "DataGridView1")
            Grid.Columns.Add("Acao", "Acao")
            Grid.Rows.Add("SALVAR")
            Membro(Of ToolStripButton)(Tela, "btnSalvar").Enabled = True
            Using Respostas As New RespostasMensagens(DialogResult.No)
                Membro(Of ToolStripButton)(Tela, "btnSalvar").PerformClick()
                Assert.Equal({"Somente as Linhas com Acao = SALVAR é que serão Processadas!" & vbCrLf & vbCrLf & "CONFIRMA ?"}, Respostas.Mensagens)
            End Using
        Finally
            Tela.Dispose()
        End Try
    End Sub

End Class
