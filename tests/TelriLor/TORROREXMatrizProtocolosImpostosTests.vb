''' <summary>
''' The protocols and taxes screen (without its database): the two UF filters of an agreement when
''' the protocol grid has no current row.
''' </summary>
Public Class TORROREXMatrizProtocolosImpostosTests

    Private Shared Function Membro(Of T)(ByVal Tela As Form, ByVal Nome As String) As T
        Return CType(Tela.GetType.GetProperty(Nome, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(Tela), T)
    End Function

    ''' <summary>
    ''' The screen holds OleDb fields, which Mono cannot create: Form's constructor and the screen's
    ''' own InitializeComponent alone build its controls and their Handles. The UF grid gets one row.
    ''' </summary>
    Private Shared Function TelaComUmaUF() As TelriLor.TORROREXMatrizProtocolosImpostos
        Dim Tela = CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(TelriLor.TORROREXMatrizProtocolosImpostos)), TelriLor.TORROREXMatrizProtocolosImpostos)
        GetType(Form).GetConstructor(Type.EmptyTypes).Invoke(Tela, Nothing)
        GetType(TelriLor.TORROREXMatrizProtocolosImpostos).GetMethod("InitializeComponent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Tela, Nothing)
        Membro(Of DataGridView)(Tela, "DataGridView3").Columns.Add("UFOrigem", "UFOrigem")
        Membro(Of DataGridView)(Tela, "DataGridView3").Rows.Add("SP")
        Return Tela
    End Function

    Private Shared Sub Clica(ByVal Tela As Form, ByVal Nome As String)
        GetType(Button).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Membro(Of Button)(Tela, Nome), New Object() {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub FiltroUf_SemProtocolo_PedeOProtocoloEGuardaAGrid()
        Dim Tela = TelaComUmaUF()
        Try
            Membro(Of TextBox)(Tela, "txtPesquisaUf").Text = "SP"
            Using Respostas As New RespostasMensagens(DialogResult.OK)
                Clica(Tela, "btnFiltroUf")
                Assert.Contains("Selecionar um Protocolo", String.Join("|", Respostas.Mensagens))
            End Using
            Assert.Equal(1, Membro(Of DataGridView)(Tela, "DataGridView3").ColumnCount)
        Finally
            Tela.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub FiltroUFsDoAcordo_SemProtocolo_GuardaAGrid()
        Dim Tela = TelaComUmaUF()
        Try
            Membro(Of ComboBox)(Tela, "cmbUFOrigemUF").Text = "SP"
            Clica(Tela, "Button1")
            Assert.Equal(1, Membro(Of DataGridView)(Tela, "DataGridView3").ColumnCount)
        Finally
            Tela.Dispose()
        End Try
    End Sub

End Class
