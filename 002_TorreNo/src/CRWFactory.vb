Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Classe construtora de objetos de impressão de relatório automatizada
''' </summary>
''' <remarks>Suporta os dois tipos de controles de relatório
''' no mesmo código:
''' Datasets Tipados utilizando-se RptDocument.SetDataSource(dataset.table)
''' Utilizando-se funções de relatório NONORMAL em RptDocument.Database.Tables(1).SetDataSource(datatable)
''' </remarks>
Public Class CRWFactory
    ''' <summary>
    ''' All overloads load into and return this one instance, so a report returned earlier by the
    ''' same factory is reloaded by the next call on it.
    ''' </summary>
    Dim _Rpt As New ReportDocument
    ''' <summary> 
    ''' Retorna o objeto DataDefinitoins após ter sido criado e suas configurações de parâmetros, fórmulas e fórmulas de seleção definidas
    ''' </summary>
    Public Function CriarRelatorioPadrao(ByVal ComoString As Boolean, ByVal CaminhoRPTDoc As String, ByVal NomeDocumento As String, ByVal Titulo As String, ByVal TipoOperacao As String, ByVal NomeEmitente As String, ByVal DateDe As String, ByVal DateAte As String, ByVal FormulaDeSelecao As String) As Object
        ' An empty selection formula is passed on as Nothing; the stored selection formula is only
        ' replaced by a non-empty one.
        If Not String.IsNullOrEmpty(FormulaDeSelecao) Then
            Return CriarRelatorioPadrao(ComoString, CaminhoRPTDoc, NomeDocumento, Titulo, TipoOperacao, NomeEmitente, DateDe, DateAte, FormulaDeSelecao, Nothing, Nothing)
        Else
            Return CriarRelatorioPadrao(ComoString, CaminhoRPTDoc, NomeDocumento, Titulo, TipoOperacao, NomeEmitente, DateDe, DateAte, Nothing, Nothing, Nothing)
        End If
    End Function
    ''' <summary> 
    ''' Retorna o objeto DataDefinitoins após ter sido criado e suas configurações de parâmetros, fórmulas e fórmulas de seleção definidas
    ''' </summary>
    Public Function CriarRelatorioPadrao(ByVal ComoString As Boolean, ByVal CaminhoRPTDoc As String, ByVal NomeDocumento As String, ByVal Titulo As String, ByVal TipoOperacao As String, ByVal NomeEmitente As String, ByVal DateDe As String, ByVal DateAte As String, ByVal FormulaDeSelecao As String, ByVal ArrayDeStringParaFormula() As String, ByVal Formulas() As String, ByVal ParamArray ArrayDeParams() As Object) As Object
        ' The file must be loaded first, because parameters and formulas below are looked up by
        ' name in its definition.
        _Rpt.Load(CaminhoRPTDoc)
        If Not (ArrayDeParams Is Nothing) Then
            ' Parameters come in name/value pairs, so fewer than two items leaves nothing to set.
            If ArrayDeParams.Length > 1 Then
                CriarParametros(_Rpt, ArrayDeParams)
            End If
        End If
        ' Order matters: formulas from Formulas are written first, and ProcessarFormulasSelecao
        ' may then overwrite any formula whose name contains reg120, reg130 or IND_APUR.
        AtribuirFormulas(_Rpt, Formulas)
        RFE.AtribuirVariavelTextoCabecalhoRPT(_Rpt, Titulo, NomeDocumento, TipoOperacao, NomeEmitente, DateDe, DateAte)
        ProcessarFormulasSelecao(_Rpt, FormulaDeSelecao, ArrayDeStringParaFormula, TipoOperacao)
        If ComoString Then
            AtribuirDADOS(_Rpt)
            Return _Rpt
        Else
            Return _Rpt
        End If
    End Function
    ''' <summary> 
    ''' Retorna o objeto DataDefinitoins após ter sido criado e suas configurações de parâmetros, fórmulas e fórmulas de seleção definidas
    ''' </summary>
    Public Function CriarRelatorioPadrao(ByVal ComoString As Boolean, ByVal CaminhoRPTDoc As String, ByVal NomeDocumento As String, ByVal Titulo As String, ByVal TipoOperacao As String, ByVal NomeEmitente As String, ByVal DateDe As String, ByVal DateAte As String, ByVal FormulaDeSelecao As String, ByVal Formulas() As String, ByVal ArrayDeParams() As Object) As Object
        If Not (ArrayDeParams Is Nothing) Then
            Return CriarRelatorioPadrao(ComoString, CaminhoRPTDoc, NomeDocumento, Titulo, TipoOperacao, NomeEmitente, DateDe, DateAte, FormulaDeSelecao, Nothing, Formulas, ArrayDeParams)
        Else
            Return CriarRelatorioPadrao(ComoString, CaminhoRPTDoc, NomeDocumento, Titulo, TipoOperacao, NomeEmitente, DateDe, DateAte, FormulaDeSelecao, Nothing, Formulas)
        End If
    End Function
    ''' <summary>
    ''' Retorna um objeto DataDefinitions onde tem uma tabela com dados
    ''' </summary>
    ''' <param name="dado">Pode ser um datatable ou um dataset: Um dataset será utilizada a primeira table para o relatório.</param>
    Private Sub AtribuirDADOS(ByVal dado As Object)
        Dim DT As DataTable
        If TypeOf dado Is DataTable Then
            DT = CType(dado, DataTable)
        ElseIf TypeOf dado Is DataSet Then
            ' A DataSet contributes only its first table.
            DT = CType(dado, DataSet).Tables(0)
        Else
            ' The message box is shown before the exception, so the user sees it even when the
            ' caller catches the error.
            MessageBox.Show("Dados inválidos!", Application.ProductName)
            Throw New Exception("Função AtribuirDados da ClasseRelatorios recebeu para impressão um objeto que não é um datatable ou um dataset.")
        End If

        Dim connInfos As CrystalDecisions.Shared.ConnectionInfos = New CrystalDecisions.Shared.ConnectionInfos
        _Rpt.Database.Tables.Item(0).ApplyLogOnInfo(_Rpt.Database.Tables.Item(0).LogOnInfo)

        'Tem que setar o data source na tabela para depois substituir as tabelas dentro do database
        Try
            ' The table-level call is tried first; the document-level SetDataSource is the
            ' fallback.
            _Rpt.Database.Tables(0).SetDataSource(DT)
        Catch
            Try
                _Rpt.SetDataSource(DT)
            Catch
                ' When both attempts fail, the sub shows a message and returns without raising, so
                ' the caller gets no error and the report comments stay unset.
                MessageBox.Show(Application.ProductName & " - Não foi possível carregar o datasource da table " & _Rpt.Database.Tables(0).Name, "Gerador de Relatório")
                Exit Sub
            End Try
        End Try

        _Rpt.SummaryInfo.ReportComments = "Desenvolvido por Fulano de Tal"
    End Sub
    ''' <summary>
    ''' Se o array de parametros não vier vazio, será tratado como valores da seguinte maneira:
    ''' <para>ArrayDeParams(0) = Nombre do Parametro - ArrayDeParams(1) = Valor do Parametro</para>
    ''' <para>que será atribuido ao report.ParameterValue = deste Evento.</para>
    ''' </summary>
    ''' <param name="Rpt">Qual relatório a ser geeradas o Parametros</param>
    ''' <param name="ArrayDeParams">Parametros, com o Parametro e o Valor do parametro,
    ''' <para>Deve-se colocar par do parametro, por exemplo: NOMe_PARAM, valor1, PARAM_X, "Testando" </para>
    ''' </param>
    ''' <remarks>CrystalReports pode usar parametros que são campos de textos que serão substituidos no momento da exibição, para o preview </remarks>
    Friend Sub CriarParametros(ByVal Rpt As ReportDocument, ByVal ArrayDeParams() As Object)
        ' Items alternate name and value: {"NOME_PARAM", "abc", "PARAM_X", Nothing} sets
        ' NOME_PARAM to "ABC" and PARAM_X to "".
        If Not (ArrayDeParams Is Nothing) AndAlso ArrayDeParams.Length > 1 Then
            Dim A As Integer = 0
            Dim B As Integer = 1

            While B <= ArrayDeParams.Length
                ' A name may be Nothing or a String; any other type stops the call with
                ' FormatoException, and pairs set before it stay set.
                If ArrayDeParams(A) IsNot Nothing AndAlso Not TypeOf ArrayDeParams(A) Is String Then
                    Throw New FormatoException("Chamada do parâmetro deve ser uma STRING", ArrayDeParams(A), "String")
                End If

                ' Values are upper-cased before being set; values rejected by NotNullString are
                ' written as an empty string.
                If NotNullString(ArrayDeParams(B)) Then
                    Rpt.SetParameterValue(ArrayDeParams(A), UCase(ArrayDeParams(B)))
                Else
                    Rpt.SetParameterValue(ArrayDeParams(A), "")
                End If
                A += 2
                B += 2
            End While
        End If
    End Sub

    ''' <summary>
    ''' O array de fórmulas precisa conter o nome da fórmula e o valor da mesma ex: {FormulaTeste, "Valor Padrão"}, {FormulaTeste2, "Valor Padrão 2"}
    ''' </summary>
    ''' <param name="Rpt">Objeto que será aliterada em tempo de execução.</param>
    ''' <param name="Formulas">Nomeformula = ValordaFormula</param>
    ''' <remarks>Formulas Crystal Reports são campos de texto que podem ser substituidos, ex {Nome_da_Formula} vira o valor de exemplo "Fulano" para ta formula de valor "Fulano"</remarks>
    Friend Sub AtribuirFormulas(ByVal Rpt As ReportDocument, ByVal Formulas() As String)
        Dim ValorFormula As String
        Dim I As Integer = 0

        If Not (Formulas Is Nothing) Then
            ' The length check runs before any assignment, so an odd-length array changes no
            ' formula.
            If Formulas.Length Mod 2 <> 0 Then _
                Throw New FormatoException("Param. Formulas precisa receber os parâmetros no formato {{NomeFormula, ValorFormula}, {NomeFormula, ValorFormula}} e um elemento recebeu um valor diferente do irmão")

            While I < Formulas.Length
                ValorFormula = Formulas(I + 1)
                ' The value becomes the formula source text, so a literal string must carry its
                ' own Crystal quotes.
                Rpt.DataDefinition.FormulaFields.Item(Formulas(I)).Text = ValorFormula
                I += 2
            End While
        End If
    End Sub

    Friend Sub ProcessarFormulasSelecao(ByVal Rpt As ReportDocument, ByVal SelectionFormula As String, ByVal ArrayDeStringParaFormula() As String, ByVal TipoOperacao As String)
        Dim AFormula As String = ""
        Dim aFieldPrefixo As String = "Numero" 'Aceita qualquer IND_OPER que é usado para obter o Alias dos Prefixos das Contas ex. {Prefixo}.REG_CORRENTE VS.REG_CORRENTE
        Dim AIndex As Integer

        ' Without a selection formula the one saved in the report file is kept.
        If NotNullString(SelectionFormula) Then
            Rpt.DataDefinition.RecordSelectionFormula = SelectionFormula
        End If
        ' With fewer than two items no formula is adjusted, whatever TipoOperacao holds.
        If Not (ArrayDeStringParaFormula Is Nothing) AndAlso ArrayDeStringParaFormula.Length >= 2 Then
            Dim aFieldTipo As String = "IND_APUR" 'Campo tras o codigo IND_APUR do SPED/EFD/ECF retornará "P" ou "M"

            ' An empty TipoOperacao only shows a message; the method then returns without changing
            ' formulas and without raising.
            If TipoOperacao Is Nothing OrElse TipoOperacao = "" Then
                MessageBox.Show("TipoOperacao é nula", Application.ProductName)
            End If

            If Not (TipoOperacao Is Nothing) _
            AndAlso TipoOperacao <> "" Then
                'Obtem o valor do campo IND_APUR para obter P ou M(SPED/EFD) nas tabelas de registro f120 e f130
                'que é da mesma ficha C170 para serem olocados como parametro dos valores das Formulas Selecao regs120 e regs130
                'Obter o Prefixo para identificação do Campo no Crystal Reports Alias das Tabelas
                aFieldPrefixo = RetPrefixTipoOper(TipoOperacao)

                AtribuirSelecaoParaTipoDeArquivo(Rpt, ArrayDeStringParaFormula, aFieldPrefixo)
                AIndex = 0
                While AIndex < Rpt.DataDefinition.FormulaFields.Count
                    AFormula = Rpt.DataDefinition.FormulaFields.Item(AIndex).FormulaName
                    ' Every formula whose name contains IND_APUR gets the text "@IND_APUR", but
                    ' only when TipoOperacao starts with "SPD".
                    If InStr(AFormula, aFieldTipo) > 0 Then
                        If Mid(TipoOperacao, 1, 3) = "SPD" Then
                            With Rpt.DataDefinition.FormulaFields
                                .Item(AFormula).Text = "@" & aFieldTipo
                            End With
                        End If
                    End If
                    AIndex += 1
                End While
            End If
        End If
    End Sub

    Private Sub AtribuirSelecaoParaTipoDeArquivo(ByVal Rpt As ReportDocument, ByVal ArrayDeStringParaFormula() As String, ByVal aFieldPrefixo As String)
        Dim aValorDaBaseDados As String
        Dim aValorDoSistema As String
        Dim APrefixDaBase As String = ""
        Dim AIndex As Integer
        Dim ValorAtualCampo As String

        ' Which item of ArrayDeStringParaFormula is read depends on the formula name: reg120 reads
        ' 0, reg130 reads 1, regSPED reads 2, regSAT and regNFC read 3. The array must be long
        ' enough for every such formula the report defines.
        For AIndex = 0 To Rpt.DataDefinition.FormulaFields.Count - 1
            aValorDaBaseDados = ""
            aValorDoSistema = ""
            ValorAtualCampo = Rpt.DataDefinition.FormulaFields.Item(AIndex).FormulaName
            ' The name checks are exclusive and run in this order, so a name containing both
            ' reg120 and reg130 is handled as reg120 only.
            If InStr(ValorAtualCampo, "reg120") > 0 Then
                APrefixDaBase = aFieldPrefixo
                aValorDaBaseDados = ArrayDeStringParaFormula(0)
                If Mid(aFieldPrefixo, 1, 3) = "SPD" Then
                    With Rpt.DataDefinition.FormulaFields
                        .Item(ValorAtualCampo).Text = "@" & "REG_" & aFieldPrefixo
                    End With
                End If

            ElseIf InStr(ValorAtualCampo, "reg130") > 0 Then

                APrefixDaBase = aFieldPrefixo
                aValorDaBaseDados = ArrayDeStringParaFormula(1)
                If Mid(APrefixDaBase, 1, 3) = "SPD" Then
                    aValorDoSistema = APrefixDaBase

                    With Rpt.DataDefinition.FormulaFields
                        .Item(ValorAtualCampo).Text = "@" & "REG_" & aFieldPrefixo
                    End With
                End If

            ElseIf InStr(ValorAtualCampo, "regSPED") > 0 Then
                'Formula regSPED só é utilizada nas formulas de seleção de Doc Delim
                'Indica o SPED ou EFD Fiscal do Período
                aValorDaBaseDados = ArrayDeStringParaFormula(2)
                If Mid(aFieldPrefixo, 1, 3) = "SPD" Then
                    aValorDoSistema = "REG_" & aFieldPrefixo
                End If
            ElseIf InStr(ValorAtualCampo, "regSAT") > 0 Then
                'Formula regSAT só é utilizada nas formulas de seleção de Doc SAT
                'Indica o SAT do Período
                aValorDaBaseDados = ArrayDeStringParaFormula(3)
                If Mid(aFieldPrefixo, 1, 3) = "SAT" Then
                    aValorDoSistema = "REG_" & aFieldPrefixo
                End If

            ElseIf InStr(ValorAtualCampo, "regNFC") > 0 Then
                aValorDaBaseDados = ArrayDeStringParaFormula(3)
                If Mid(aFieldPrefixo, 1, 3) = "NFC" Then
                    aValorDoSistema = "REG_" & aFieldPrefixo
                End If
            End If
        Next


        If APrefixDaBase <> "" Then
            With Rpt.DataDefinition
                ' The report must define a formula named COO_FIN whenever this line runs.
                .FormulaFields.Item("COO_FIN").Text = ""
            End With
        End If

    End Sub

End Class
