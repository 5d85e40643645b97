' Builds the opening and closing terms of an entry or exit fiscal register, and validates the form
' before they are generated. RegistroDe_E_S_TermosDe_A_E writes two blocks with the same layout,
' an opening term headed sheet No. 1 and a closing term headed with the last sheet number. Both
' blocks read the same form fields and class members, and each block adds one to PagSEQ. Every
' printed line follows one pattern: NovaLinha, then one or more MontaLinha calls with a column
' number, then GravaLinha. Consistencias returns True only when every required field for the
' requested mode is filled.
Partial Public Class LivrosFiscaisBase
    Inherits System.Windows.Forms.Form

    Protected Sub RegistroDe_E_S_TermosDe_A_E()

        ' Holds the model label printed under each term title, and keeps the same value for both
        ' the opening and the closing block.
        Dim Ramo_Ind_Com As String = ""
        Dim Texto_Primeiro As String = ""
        Dim Texto_Ultimo As String = ""

        ' The four report and branch pairs map to fixed labels; for example, "Registro de Saídas"
        ' with rbIndustria checked gives "Modelo P2". Any other combination uses ModeloDoTermo
        ' when it is not empty and otherwise leaves the label as "".
        If Relatorio = "Registro de Entradas" And rbComercio.Checked = True Then
            Ramo_Ind_Com = "Modelo P1A"
        ElseIf Relatorio = "Registro de Saídas" And rbComercio.Checked = True Then
            Ramo_Ind_Com = "Modelo P2A"
        ElseIf Relatorio = "Registro de Entradas" And rbIndustria.Checked = True Then
            Ramo_Ind_Com = "Modelo P1"
        ElseIf Relatorio = "Registro de Saídas" And rbIndustria.Checked = True Then
            Ramo_Ind_Com = "Modelo P2"
        ElseIf ModeloDoTermo.Length > 0 Then
            Ramo_Ind_Com = ModeloDoTermo
        End If

        PagSEQ += 1

        ' The sheet count in figures comes from Pagina, while the spelled-out form in parentheses
        ' comes from UltimaFolha, passed through NumeroToExtenso and upper-cased.
        Texto_Primeiro = "Contém este livro " & Pagina & " ( " & NumeroToExtenso(UltimaFolha).ToUpper & _
                     ") " & TermoUtilizado.ToLower & "s numeradas sequencialmente de No. 1 a " & Pagina

        ' The CRLF followed by 16 spaces starts the second sentence on a new line, indented under
        ' the first line's text.
        Texto_Primeiro = Texto_Primeiro & vbCrLf & Space(16) & _
                    "e servirá para os lançamentos das operações próprias do estabelecimento do contribuinte abaixo identificado."

        NovaLinha()
        Tracejado()
        NovaLinha()
        ' Column 1 places the sheet heading at the far left, between two dashed separators.
        MontaLinha(TermoUtilizado & " No. 1", 1, "")
        GravaLinha()
        NovaLinha()
        Tracejado()
        AvancaLinhas(5)
        NovaLinha()
        ' Title lines use columns of about 51 to 58 to sit near the centre, while the body text
        ' and address use column 10.
        MontaLinha(Relatorio.ToUpper, 52, "")
        GravaLinha()
        AvancaLinhas(5)
        NovaLinha()
        MontaLinha("Termo de Abertura", 54, "")
        GravaLinha()
        NovaLinha()
        MontaLinha(Ramo_Ind_Com, 58, "")
        GravaLinha()
        NovaLinha()
        MontaLinha("No. Ordem " & NumeroDaOrdem, 57, "")
        GravaLinha()
        AvancaLinhas(5)
        NovaLinha()
        MontaLinha(Texto_Primeiro, 10, "")
        GravaLinha()
        AvancaLinhas(5)
        NovaLinha()
        MontaLinha(CaixaEntradaNome, 10, "")
        GravaLinha()
        NovaLinha()
        MontaLinha(CaixaEntradaEndereco, 10, "")
        GravaLinha()
        NovaLinha()
        MontaLinha(CaixaEntradaNumero, 10, "")
        GravaLinha()
        NovaLinha()
        MontaLinha(CaixaEntradaBairro, 10, "")
        GravaLinha()
        NovaLinha()
        MontaLinha(CaixaEntradaCidade, 10, "")
        GravaLinha()
        NovaLinha()
        MontaLinha(CaixaEntradaUF, 10, "")
        GravaLinha()
        AvancaLinhas(5)
        NovaLinha()
        MontaLinha("Registro No.", 10, "")
        ' Two MontaLinha calls before one GravaLinha put a label at column 10 and its value at
        ' column 60 on the same printed line.
        MontaLinha(txtRegistroNumero.Text.Trim(), 60, "")
        GravaLinha()
        NovaLinha()
        MontaLinha("Órgão Registro Comercial", 10, "")
        MontaLinha(txtOrgao.Text.Trim(), 60, "")
        GravaLinha()
        NovaLinha()
        MontaLinha("Arquivado dia", 10, "")
        MontaLinha(Format(txtDataDoArquivamento.Value, "dd/MM/yyyy"), 60, "")
        GravaLinha()
        NovaLinha()
        MontaLinha("Inscrição Estadual", 10, "")
        MontaLinha(CaixaEntradaIE, 60, "")
        GravaLinha()
        NovaLinha()
        MontaLinha("CNPJ", 10, "")
        MontaLinha(CaixaEntrada, 60, "")
        GravaLinha()
        AvancaLinhas(5)
        NovaLinha()
        ' Keeps only the text after the first comma of the culture's long date, which drops the
        ' weekday name. The culture's long date pattern must contain a comma; if it has none,
        ' index 1 is out of range.
        MontaLinha(CaixaEntradaCidade.ToUpper & ", " & txtDataDeAbertura.Value.ToLongDateString.Split(",")(1), 10, "")
        GravaLinha()
        AvancaLinhas(5)
        NovaLinha()
        ' Draws the two signature lines side by side: the partner's on the left at column 10 and
        ' the accountant's on the right at column 60.
        MontaLinha("________________________________________", 10, "")
        MontaLinha("________________________________________", 60, "")
        GravaLinha()
        NovaLinha()
        MontaLinha(txtSocioResponsavelNome.Text.Trim.ToUpper, 10, "")
        MontaLinha(CaixaEntradaContadorNome, 60, "")
        GravaLinha()
        NovaLinha()
        MontaLinha("CPF No. " & txtSocioResponsavelCPF.Text.Trim, 10, "")
        MontaLinha("CRC No. " & CaixaEntradaContadorCRC, 60, "")
        GravaLinha()
        NovaLinha()
        MontaLinha("Sócio", 10, "")
        MontaLinha("CPF No. " & CaixaEntradaContadorCPF, 60, "")
        GravaLinha()
        NovaLinha()
        MontaLinha("Contador", 60, "")
        GravaLinha()
        ' Forty blank lines fill out the rest of the opening term's page before the closing dashed
        ' line.
        AvancaLinhas(40)

        NovaLinha()
        Tracejado()

        'ENCERRAMENTO DO LIVRO
        PagSEQ += 1

        ' The closing text states the order number, the sheet count taken from Pagina, and the
        ' period from the opening date to the closing date, both in dd/MM/yyyy.
        Texto_Ultimo = "Nesta data procedemos ao encerramento do presente livro de No. " & NumeroDaOrdem & _
            " constituído por formulários com " & Pagina & " " & _
            TermoUtilizado.ToLower & "s"

        Texto_Ultimo = Texto_Ultimo & vbCrLf & _
        Space(16) & "contendo a escrituração efetuada no período de " & _
        Format(txtDataDeAbertura.Value, "dd/MM/yyyy") & " a " & _
        Format(txtDataDoEncerramento.Value, "dd/MM/yyyy") & " conforme Lei 6374/89 artigo 67,"

        Texto_Ultimo = Texto_Ultimo & vbCrLf & Space(16) & _
          "parágrafo 1o., convênio ICMS 57/95, do estabelecimento do contribuinte abaixo identificado."

        NovaLinha()
        Tracejado()
        NovaLinha()
        ' Unlike the opening heading, which is fixed at No. 1, the closing heading carries Pagina
        ' as the last sheet number.
        MontaLinha(TermoUtilizado & " No. " & Pagina, 1, "")
        GravaLinha()
        NovaLinha()
        Tracejado()
        AvancaLinhas(5)
        NovaLinha()
        MontaLinha(Relatorio.ToUpper, 52, "")
        GravaLinha()
        AvancaLinhas(5)
        NovaLinha()
        MontaLinha("Termo de Encerramento", 51, "")
        GravaLinha()
        NovaLinha()
        MontaLinha(Ramo_Ind_Com, 58, "")
        GravaLinha()
        NovaLinha()
        MontaLinha("No. Ordem " & NumeroDaOrdem, 57, "")
        GravaLinha()
        AvancaLinhas(5)
        NovaLinha()
        MontaLinha(Texto_Ultimo, 10, "")
        GravaLinha()
        AvancaLinhas(5)
        NovaLinha()
        MontaLinha(CaixaEntradaNome, 10, "")
        GravaLinha()
        NovaLinha()
        MontaLinha(CaixaEntradaEndereco, 10, "")
        GravaLinha()
        NovaLinha()
        MontaLinha(CaixaEntradaNumero, 10, "")
        GravaLinha()
        NovaLinha()
        MontaLinha(CaixaEntradaBairro, 10, "")
        GravaLinha()
        NovaLinha()
        MontaLinha(CaixaEntradaCidade, 10, "")
        GravaLinha()
        NovaLinha()
        MontaLinha(CaixaEntradaUF, 10, "")
        GravaLinha()
        AvancaLinhas(5)
        NovaLinha()
        MontaLinha("Registro No.", 10, "")
        MontaLinha(txtRegistroNumero.Text.Trim(), 60, "")
        GravaLinha()
        NovaLinha()
        MontaLinha("Órgão Registro Comercial", 10, "")
        MontaLinha(txtOrgao.Text.Trim(), 60, "")
        GravaLinha()
        NovaLinha()
        MontaLinha("Arquivado dia", 10, "")
        MontaLinha(Format(txtDataDoArquivamento.Value, "dd/MM/yyyy"), 60, "")
        GravaLinha()
        NovaLinha()
        MontaLinha("Inscrição Estadual", 10, "")
        MontaLinha(CaixaEntradaIE, 60, "")
        GravaLinha()
        NovaLinha()
        MontaLinha("CNPJ", 10, "")
        MontaLinha(CaixaEntrada, 60, "")
        GravaLinha()
        AvancaLinhas(5)
        NovaLinha()
        ' Same comma split as the opening term, but applied to the closing date.
        MontaLinha(CaixaEntradaCidade.ToUpper & ", " & txtDataDoEncerramento.Value.ToLongDateString.Split(",")(1), 10, "")
        GravaLinha()
        AvancaLinhas(5)
        NovaLinha()
        MontaLinha("________________________________________", 10, "")
        MontaLinha("________________________________________", 60, "")
        GravaLinha()
        NovaLinha()
        MontaLinha(txtSocioResponsavelNome.Text.Trim.ToUpper, 10, "")
        MontaLinha(CaixaEntradaContadorNome, 60, "")
        GravaLinha()
        NovaLinha()
        MontaLinha("CPF No. " & txtSocioResponsavelCPF.Text.Trim, 10, "")
        MontaLinha("CRC No. " & CaixaEntradaContadorCRC, 60, "")
        GravaLinha()
        NovaLinha()
        MontaLinha("Sócio", 10, "")
        MontaLinha("CPF No. " & CaixaEntradaContadorCPF, 60, "")
        GravaLinha()
        NovaLinha()
        MontaLinha("Contador", 60, "")
        GravaLinha()
        AvancaLinhas(40)

        NovaLinha()
        Tracejado()

    End Sub

    Protected Function Consistencias(ByVal SomenteOsTermos As Boolean) As Boolean

        ' Set to False first, so every Exit Function below returns False and only the final
        ' assignment returns True.
        Consistencias = False

        ' The term fields are required when automatic terms are checked or when the caller asks
        ' only for the terms. Each check stops at the first empty field, shows a message and sends
        ' the user to that field.
        If cbTermoAutomatico.Checked = True Or SomenteOsTermos = True Then

            If cmbContador.Text.Trim.Length = 0 Then
                MsgBox("Selecione corretamente um Contador", MsgBoxStyle.Critical, "MENSAGEM")
                ' Opens the accountant dropdown only when the Termos tab is the one showing.
                If tc.SelectedTab Is tpTermos Then
                    cmbContador.DroppedDown = True
                End If
                Exit Function

            ElseIf txtRegistroNumero.Text.Trim.Length = 0 Then
                MsgBox("Preencha corretamente o campo Registro Número", MsgBoxStyle.Critical, "MENSAGEM")
                txtRegistroNumero.Focus()
                Exit Function

            ElseIf txtOrgao.Text.Trim.Length = 0 Then
                MsgBox("Preencha corretamente o campo Órgão", MsgBoxStyle.Critical, "MENSAGEM")
                txtOrgao.Focus()
                Exit Function

            ElseIf txtNumeroDaOrdem.Text.Trim.Length = 0 Then
                MsgBox("Preencha corretamente o campo Número Ordem", MsgBoxStyle.Critical, "MENSAGEM")
                txtNumeroDaOrdem.Focus()
                Exit Function

            ElseIf txtFolhaEncerramento.Text.Trim.Length = 0 Then
                MsgBox("Preencha corretamente o campo Última Folha", MsgBoxStyle.Critical, "MENSAGEM")
                txtFolhaEncerramento.Focus()
                Exit Function

            End If

        End If

        ' The page range is checked only when the whole book is being produced, not just the
        ' terms.
        If SomenteOsTermos = False Then
            If txtPrimeiraFolha.Text.Trim.Length = 0 Then
                MsgBox("Preencha corretamente o campo Primeira Folha", MsgBoxStyle.Critical, "MENSAGEM")
                txtPrimeiraFolha.Focus()
                Exit Function

            ElseIf Val(txtPrimeiraFolha.Text.Trim) = 1 Then
                MsgBox("O campo Primeira Folha precisa ser inicial", MsgBoxStyle.Critical, "MENSAGEM")
                txtPrimeiraFolha.Focus()
                Exit Function

            ElseIf txtUltimaFolha.Text.Trim.Length = 0 Then
                MsgBox("Preencha corretamente o campo Última Folha", MsgBoxStyle.Critical, "MENSAGEM")
                txtUltimaFolha.Focus()
                Exit Function

            End If
        End If

        ' Reached only when no check above has exited.
        Consistencias = True

    End Function

End Class
