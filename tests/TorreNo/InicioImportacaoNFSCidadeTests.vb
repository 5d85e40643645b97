''' <summary>
''' The import of the city service-invoice file (NFSCidade, started by frmA100's "Importar"), up to
''' the checks of the file, without a database.
''' </summary>
Public Class InicioImportacaoNFSCidadeTests

    Public Sub New()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("pt-BR")
    End Sub

    Private Shared Function AbreA100(ByVal CodigoCidade As String) As TorreNo.frmA100
        Dim Tela As New TorreNo.frmA100 With {.CaixaEntrada = "12345678000195", .RegimeTributario = "R",
                                             .CodigoCidadeCaixaEntrada = CodigoCidade, .InscricaoMunicipal = "12345678"}
        Tela.Show()
        Application.DoEvents()
        Return Tela
    End Function

    Private Shared Function Membro(Of T)(ByVal Tela As Form, ByVal Nome As String) As T
        Return CType(Tela.GetType.GetProperty(Nome, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Tela), T)
    End Function

    ''' <summary>Clicks "Importar" with the file chosen in the dialog; returns the messages shown.</summary>
    Private Shared Function Importa(ByVal Tela As TorreNo.frmA100, ByVal Linhas As String()) As List(Of String)
        Dim Arquivo As String = Path.Combine(Path.GetTempPath(), "nfs_" & Guid.NewGuid.ToString("N") & ".txt")
        File.WriteAllLines(Arquivo, Linhas)
        Try
            Membro(Of OpenFileDialog)(Tela, "ofd").FileName = Arquivo
            Using Respostas As New RespostasDialogos
                Membro(Of ToolStripMenuItem)(Tela, "btnImportar").PerformClick()
                Return Respostas.Mensagens
            End Using
        Finally
            File.Delete(Arquivo)
        End Try
    End Function

    <Fact>
    Public Sub Importar_SoParaAsCaixasDaCidadeDeSaoPaulo()
        Dim Tela As TorreNo.frmA100 = AbreA100("3304557")
        Try
            Dim Mensagens As List(Of String) = Importa(Tela, {"1001123456782024010120240131"})
            Assert.Equal({"Não Existe Importação para o Municipio da Caixa de Entrada"}, Mensagens)
        Finally
            Tela.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Importar_RecusaArquivoComTiposDeRegistroForaDoREDEF()
        Dim Tela As TorreNo.frmA100 = AbreA100("3550308")
        Try
            Dim Mensagens As List(Of String) = Importa(Tela, {"1001123456782024010120240131", "5XYZ"})
            Assert.Equal("Arquivo não contém somente os registros válidos do REDEF.", Mensagens.Last)
        Finally
            Tela.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Importar_RecusaArquivoDeOutraInscricaoMunicipal()
        Dim Tela As TorreNo.frmA100 = AbreA100("3550308")
        Try
            Dim Mensagens As List(Of String) = Importa(Tela, {"1001999999992024010120240131", "9"})
            Assert.StartsWith("Arquivo é da Inscrição Municipal 99999999 e não pertence", Mensagens.Last)
        Finally
            Tela.Close()
        End Try
    End Sub

    ''' <summary>Answers "Yes" to each message box (keeping its text) and opens the file named in the file dialog.</summary>
    Private NotInheritable Class RespostasDialogos
        Implements IDisposable

        Public ReadOnly Mensagens As New List(Of String)
        Private ReadOnly Relogio As New Timer With {.Interval = 100}

        Public Sub New()
            AddHandler Relogio.Tick, AddressOf Responde
            Relogio.Start()
        End Sub

        Private Sub Responde(ByVal sender As Object, ByVal e As EventArgs)
            For Each Caixa As Form In Application.OpenForms.Cast(Of Form).ToArray()
                If Caixa.InvokeRequired OrElse Not Caixa.Modal Then Continue For
                If Caixa.GetType.Name = "MessageBoxForm" Then
                    Dim Campo = Caixa.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                    Mensagens.Add(If(Campo Is Nothing, "", CStr(Campo.GetValue(Caixa))))
                    Caixa.DialogResult = DialogResult.Yes
                Else
                    ' The file dialog comes with the file name already typed: its "Open" button.
                    Todos(Caixa).OfType(Of Button).First(Function(b) b.Text = "Open").PerformClick()
                End If
            Next
        End Sub

        Private Shared Function Todos(ByVal C As Control) As List(Of Control)
            Dim L As New List(Of Control)
            For Each F As Control In C.Controls
                L.Add(F) : L.AddRange(Todos(F))
            Next
            Return L
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Relogio.Stop()
            Relogio.Dispose()
        End Sub
    End Class

#Region "Número da nota"

    <Fact>
    Public Sub Importar_NotaIgnoradaAvisaONumeroDasPosicoes2a9()
        Dim Tela As TorreNo.frmA100 = AbreA100("3550308")
        Try
            Membro(Of DateTimePicker)(Tela, "txtCompetencia").Value = New Date(2024, 1, 1)
            ' Number 00000123 at 2-9, date 20240115 at 10-17, a provider (70-84) without a document.
            Dim Detalhe As String = "2" & "00000123" & "20240115" & New String("0"c, 67)
            Dim Mensagens As List(Of String) = Importa(Tela, {"1001123456782024010120240131", Detalhe})
            Assert.EndsWith("CNPJ/CPF Inválido para o Documento 123", Mensagens.Last)
        Finally
            Tela.Close()
        End Try
    End Sub

#End Region

End Class
