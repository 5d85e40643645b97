''' <summary>
''' The start of TelriLor.exe (My.Application opens frmLogin), screens of TelriLor opened as the main
''' menu opens them, and the spreadsheet export of the NCM tables screen run on rows of the test's own.
''' </summary>
Public Class TelasTests

    ''' <summary>A control or component of a screen, by the name the screen's code gives it.</summary>
    <Fact>
    Public Sub Inicio_MyApplicationAbreFrmLogin()
        Dim Programa As Reflection.Assembly = GetType(TelriLor.frmLogin).Assembly
        Dim TipoAplicacao As Type = Programa.GetType("TelriLor.My.MyApplication", True)
        Dim Aplicacao As Object = Activator.CreateInstance(TipoAplicacao, True)
        TipoAplicacao.GetMethod("OnCreateMainForm", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Aplicacao, Nothing)
        Dim Principal As Object = TipoAplicacao.GetProperty("MainForm", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).GetValue(Aplicacao)
        Assert.IsType(Of TelriLor.frmLogin)(Principal)
        DirectCast(Principal, Form).Dispose()
    End Sub

    <Fact>
    Public Sub Alertas_AbreComAsTresLuzesDaImageList()
        Dim Tela As New TelriLor.frmAlertas
        ' Load starts every panel's timer at 100 ms, and each tick opens an OleDbConnection, which Mono
        ' lacks. Stopping them as Load ends keeps a slow show from reaching the database.
        AddHandler Tela.Load, Sub() Membro(Of ComponentModel.IContainer)(Tela, "components").Components.OfType(Of Timer).ToList.ForEach(Sub(Relogio) Relogio.Stop())
        Try
            Using Respostas As New RespostasMensagens(DialogResult.OK)
                Tela.Show()
                Application.DoEvents()
            End Using
            Assert.True(Tela.Visible)
            Assert.Equal(3, Membro(Of ImageList)(Tela, "ImageList1").Images.Count)
            Assert.Equal("ico-ball-red.png", Membro(Of ImageList)(Tela, "ImageList1").Images.Keys(2))
        Finally
            Tela.Close()
            Tela.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub MatrizNCM_ExportaOsCapitulosDaGridParaPlanilha()
        Dim Pasta As String = IO.Path.Combine(IO.Path.GetTempPath(), "h29_xls_" & Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(Pasta)
        Dim Arquivo As String = IO.Path.Combine(Pasta, "capitulos.xlsx")

        Dim Capitulos As New DataTable
        Capitulos.Columns.Add("Capitulo")
        Capitulos.Columns.Add("Descricao")
        Capitulos.Rows.Add("2202", "AGUAS, INCLUINDO AS AGUAS MINERAIS")
        Capitulos.Rows.Add("2203", "CERVEJAS DE MALTE")

        Dim Tela As New TelriLor.TORROREXMatrizImpostos_TIPI2
        Try
            Tela.Show()
            Application.DoEvents()
            Dim Abas As TabControl = Membro(Of TabControl)(Tela, "tc")
            Dim Aba As TabPage = Membro(Of TabPage)(Tela, "tpEFDMatrizNCMCapitulo")
            Abas.SelectedTab = Aba
            Membro(Of DataGridView)(Tela, "dgvEFDMatrizNCMCapitulo").DataSource = Capitulos
            Application.DoEvents()
            Using Respostas As New RespostasMensagens(DialogResult.Yes)
                Respostas.ArquivoSalvar = Arquivo
                Membro(Of ToolStripButton)(Tela, "btnExportExcel").PerformClick()
            End Using

            Dim Lida As New DataTable
            Call New TORROREXFuncoes.ExportarExcelUsingOpenXml().ImportExcel(Lida, Arquivo)
            Assert.Equal(2, Lida.Rows.Count)
            Assert.Equal("2203", Lida.Rows(1)("Capitulo").ToString)
            Assert.Equal("CERVEJAS DE MALTE", Lida.Rows(1)("Descricao").ToString)
        Finally
            Tela.Close()
            Tela.Dispose()
            IO.Directory.Delete(Pasta, True)
        End Try
    End Sub


    ''' <summary>
    ''' Imports a spreadsheet on one tab of the NCM tables screen with the toolbar's browse button,
    ''' the file dialog and the questions answered in turn, then checks the screen and the messages.
    ''' </summary>
    Private Shared Sub ImportaPlanilhaTIPI(ByVal Aba As Integer, ByVal Planilha As DataTable, ByVal Verifica As Action(Of Form, List(Of String)), ByVal ParamArray Respostas() As DialogResult)
        Dim Pasta As String = IO.Path.Combine(IO.Path.GetTempPath(), "h8_xls_" & Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(Pasta)
        Dim Arquivo As String = IO.Path.Combine(Pasta, "plan.xlsx")
        TORROREXFuncoes.TORROREXMonitorFuncoes.GeraXLS.Grava(Arquivo, New List(Of DataTable) From {Planilha})
        Dim Tela As New TelriLor.TORROREXMatrizImpostos_TIPI2
        Try
            Tela.Show()
            Application.DoEvents()
            Membro(Of TabControl)(Tela, "tc").SelectedIndex = Aba
            Using Respondidas As New RespostasMensagens(DialogResult.Yes)
                Respondidas.ArquivoSalvar = Arquivo
                For Each Resposta In Respostas : Respondidas.Seguintes.Enqueue(Resposta) : Next
                Membro(Of ToolStripButton)(Tela, "btnBrowse").PerformClick()
                Verifica(Tela, Respondidas.Mensagens)
            End Using
        Finally
            Tela.Close()
            Tela.Dispose()
            IO.Directory.Delete(Pasta, True)
        End Try
    End Sub

    <Fact>
    Public Sub MatrizNCM_ImportaAliquotasIBPTEmFracaoComoPercentual()
        Dim Planilha As New DataTable("Plan1")
        For Each Coluna As String In New String() {"UF", "Ex", "Codigo", "Descricao", "NacionalFederal", "ImportadosFederal", "Estadual", "Municipal", "VigenciaInicio", "VigenciaFim"}
            Planilha.Columns.Add(Coluna, GetType(Object))
        Next
        Planilha.Rows.Add("SP", "", "22021000", "AGUAS MINERAIS", 0.1345, 0.1845, 0.18, 0.0, "01/01/2024", "31/12/2024")

        ' Go on with the import; the rates in the sheet are not yet percentages.
        ImportaPlanilhaTIPI(2, Planilha, Sub(Tela, Mensagens)
                                             Dim Linha As DataGridViewRow = Membro(Of DataGridView)(Tela, "dgvEFDMatrizNCMIBPT2").Rows(0)
                                             Assert.Equal(Format(13.45, "#0.00"), Linha.Cells("NacionalFederal").Value.ToString)
                                             Assert.Equal(Format(18, "#0.00"), Linha.Cells("Estadual").Value.ToString)
                                         End Sub, DialogResult.Yes, DialogResult.No)
    End Sub

    <Fact>
    Public Sub MatrizNCM_RecusaPlanilhaDeGestaoComMenosDeCincoColunas()
        ' Headings only: under Mono, clearing the columns of a bound grid that has rows fails.
        Dim Planilha As New DataTable("Plan1")
        For Each Coluna As String In New String() {"EAN", "REFERENCIAL_DE", "REFERENCIAL_PARA"}
            Planilha.Columns.Add(Coluna, GetType(Object))
        Next

        ImportaPlanilhaTIPI(4, Planilha, Sub(Tela, Mensagens)
                                             Assert.Contains(Mensagens, Function(Mensagem) Mensagem.StartsWith("Layout da planilha importada diferente do esperado!"))
                                             Assert.Equal(0, Membro(Of DataGridView)(Tela, "dgvEFDGestaoNCM").Columns.Count)
                                         End Sub)
    End Sub

End Class
