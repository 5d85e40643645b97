''' <summary>
''' 002's REINF screens (R-2070, R-4010, R-9000) as the user types into them and sends events,
''' without a database.
''' </summary>
Public Class FederalReinfDigitacaoEnvioTests

    Public Sub New()
        ' The program runs in the Brazilian locale (decimal comma).
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("pt-BR")
    End Sub

    Private Shared Function Abre(Of T As Form)(ByVal Tela As T) As T
        Tela.Show()
        Application.DoEvents()
        Return Tela
    End Function

    Private Shared Function Controle(Of C As Control)(ByVal Tela As Form, ByVal Nome As String) As C
        Return CType(Tela.Controls.Find(Nome, True).Single, C)
    End Function

    Private Shared Sub Clica(ByVal Tela As Form, ByVal Handler As String, ByVal ParamArray Argumentos() As Object)
        Tela.GetType.GetMethod(Handler, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Tela, Argumentos)
    End Sub

    ''' <summary>Types the text into the box one key at a time (WM_CHAR), as the keyboard does.</summary>
    Private Shared Sub Digita(ByVal Caixa As TextBox, ByVal Texto As String)
        Caixa.Focus()
        Dim Processa = GetType(TextBox).GetMethod("WndProc", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        For Each Letra As Char In Texto
            Processa.Invoke(Caixa, New Object() {Message.Create(Caixa.Handle, &H102, New IntPtr(AscW(Letra)), IntPtr.Zero)})
        Next
    End Sub

    <Fact>
    Public Sub R2070_RazaoSocialDoBeneficiario_AceitaONomeInteiro()
        Using Respostas As New RespostasMensagens(DialogResult.OK)
            Dim Tela As TorreNo.R2070 = Abre(New TorreNo.R2070)
            Try
                Dim Nome As TextBox = Controle(Of TextBox)(Tela, "txtnmRazaoBenef")
                Digita(Nome, "COMERCIAL EXEMPLO LTDA")
                Assert.Equal("COMERCIAL EXEMPLO LTDA", Nome.Text)
            Finally
                Tela.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub R4010_MesesDoRRA_AceitaDoisDigitos()
        Dim Tela As TorreNo.R4010 = Abre(New TorreNo.R4010 With {.CaixaEntrada = "12345678000195"})
        Try
            Dim Meses As TextBox = Controle(Of TextBox)(Tela, "txtqtdMesesRRA_InfoRRA")
            Digita(Meses, "12")
            Assert.Equal("12", Meses.Text)
        Finally
            Tela.Close()
        End Try
    End Sub

    <Fact>
    Public Sub R4010_EnviarComLinhaSemID_AvisaQueNaoFoiTransmitido()
        Using Respostas As New RespostasMensagens(DialogResult.OK)
            Dim Tela As TorreNo.R4010 = Abre(New TorreNo.R4010 With {.CaixaEntrada = "12345678000195"})
            Try
                Dim Grade As DataGridView = Controle(Of DataGridView)(Tela, "DataGridEventosPagamentos")
                Grade.AllowUserToAddRows = False
                Grade.Columns.Add("ID", "ID")
                Grade.Rows.Add()
                Grade.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                Grade.Rows(0).Selected = True

                Clica(Tela, "btnEnviarEvento_Click", Tela, EventArgs.Empty)

                Assert.StartsWith("Um ou mais Eventos não foram Transmitidos!", Respostas.Mensagens.Last)
            Finally
                Tela.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub R9000_EnviarSemRegistroCarregado_MostraOErro()
        Using Respostas As New RespostasMensagens(DialogResult.OK)
            Dim Tela As TorreNo.R9000 = Abre(New TorreNo.R9000 With {.CaixaEntrada = "12345678000195"})
            Try
                Respostas.Mensagens.Clear()
                Clica(Tela, "btnEnviar_Click", Tela, EventArgs.Empty)
                Assert.Single(Respostas.Mensagens)
                Assert.Equal(Cursors.Default, Tela.Cursor)
            Finally
                Tela.Close()
            End Try
        End Using
    End Sub

End Class
