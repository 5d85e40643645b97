''' <summary>The protocols screen (without its database) with a protocol of the test's own in its grid.</summary>
Public Class TORROREXMatrizProtocolosTests

    <Fact>
    Public Sub LinhaEscolhidaAposNovo_TravaAVigenciaInicio_ENovoAVoltaParaHoje()
        ' The screen holds OleDb fields, which Mono cannot create: Form's constructor and the
        ' screen's InitializeComponent run alone.
        Dim Tela = CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(TelriLor.TORROREXMatrizProtocolos)), TelriLor.TORROREXMatrizProtocolos)
        GetType(Form).GetConstructor(Type.EmptyTypes).Invoke(Tela, Nothing)
        GetType(TelriLor.TORROREXMatrizProtocolos).GetMethod("InitializeComponent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Tela, Nothing)
        Dim Campo = Function(Nome As String) GetType(TelriLor.TORROREXMatrizProtocolos).GetProperty(Nome, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Tela)
        Dim Protocolos As New DataTable
        For Each Coluna As String In New String() {"Protocolo", "VigenciaInicio", "VigenciaFinal", "LeiIcmsOpeInterEstProtoc", "LinkWeb"}
            Protocolos.Columns.Add(Coluna)
        Next
        Protocolos.Rows.Add("041_2008", "01/06/2008", "31/12/2050", "Protocolo ICMS 41/08", "")
        Dim Respostas As New RespostasMensagens(DialogResult.OK)
        Try
            Tela.Show()
            Dim Grid = CType(Campo("DataGridView1"), DataGridView)
            Dim Inicio = CType(Campo("txtVigenciaInicio"), DateTimePicker)
            Grid.DataSource = Protocolos
            Grid.CurrentCell = Nothing
            CType(Campo("btnNovo"), ToolStripButton).PerformClick()
            Grid.CurrentCell = Grid.Rows(0).Cells(0)
            Application.DoEvents()
            Assert.Equal("", String.Join("|", Respostas.Mensagens))
            Assert.Equal(New Date(2008, 6, 1), Inicio.Value.Date)
            Assert.False(Inicio.Enabled)
            CType(Campo("btnNovo"), ToolStripButton).PerformClick()
            Assert.Equal(Date.Today, Inicio.Value.Date)
        Finally
            Respostas.Dispose()
            Tela.Close()
            Tela.Dispose()
        End Try
    End Sub

End Class
