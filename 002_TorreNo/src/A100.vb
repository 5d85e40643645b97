''' <summary>
''' A service invoice of the EFD Contribuicoes (register A100) with its items (A170), kept in the
''' tables A100 and A170 of the SPED base (Diversos.ConnectionStringDB) for the inbox and period
''' (Ano, Mes as numbers). A note is keyed by IND_OPER, IND_EMIT, COD_PART, COD_SIT, SER, SUB and
''' NUM_DOC. Amounts are text in the current culture ("1.234,56"), as the screen shows them.
''' </summary>
Public Class A100

    Private ReadOnly Ano As Integer
    Private ReadOnly Mes As Integer
    Private ReadOnly CaixaEntrada As String
    ''' <summary>The screen's import mode (True while notes are saved with no one at the screen); the class throws its errors either way.</summary>
    Private ReadOnly ModoBackground As Boolean

    Public IND_OPER As String = "", IND_EMIT As String = "", COD_PART As String = "", COD_SIT As String = ""
    Public SER As String = "", OSUB As String = "", NUM_DOC As String = "", CHV_NFSE As String = ""
    Public DT_DOC As String = "", DT_EXE_SERV As String = "", VL_DOC As String = "", IND_PGTO As String = ""
    Public VL_PIS_RET As String = "", VL_COFINS_RET As String = "", VL_ISS As String = ""
    Public CodContribuicao As String = "", NatRec As String = "", CodCred As String = "", COD_ATIV_ECON As String = ""
    ''' <summary>The participant (register 0150).</summary>
    Public NOME As String = "", COD_PAIS As String = "", CNPJ As String = "", CPF As String = "", IE As String = ""
    Public COD_MUN As String = "", CIDADE As String = "", UF As String = "", SUFRAMA As String = ""
    Public ENDERECO As String = "", NUM As String = "", COMPL As String = "", BAIRRO As String = ""
    ''' <summary>The sum of the items' PIS bases, worked out by ConsistenciasItensGeral.</summary>
    Public VL_BC_PIS_TOTAL As String = "0,00"

    ''' <summary>The item columns, as the screen's grid names them.</summary>
    Public Shared ReadOnly ColunasItens() As String = {"COD_ITEM", "DESCR_COMPL", "VL_ITEM", "VL_DESC", "NAT_BC_CRED", "CST_PIS", "VL_BC_PIS", "ALIQ_PIS", "VL_PIS",
                                                       "CST_COFINS", "VL_BC_COFINS", "ALIQ_COFINS", "VL_COFINS", "COD_CTA", "COD_CCUS"}
    Private Shared ReadOnly ValoresItens() As String = {"VL_ITEM", "VL_DESC", "VL_BC_PIS", "ALIQ_PIS", "VL_PIS", "VL_BC_COFINS", "ALIQ_COFINS", "VL_COFINS"}

    Public Sub New(ByVal Ano As String, ByVal Mes As String, ByVal CaixaEntrada As String, ByVal ModoBackground As Boolean)
        Me.Ano = CInt(Val(Ano))
        Me.Mes = CInt(Val(Mes))
        Me.CaixaEntrada = CaixaEntrada
        Me.ModoBackground = ModoBackground
    End Sub

    Private Shared Function Consultar(ByVal SQL As String, ByVal ParamArray Valores() As Object) As DataTable
        Dim Tabela As New DataTable
        Using Conexao As New OleDb.OleDbConnection(Diversos.ConnectionStringDB)
            Using Comando As New OleDb.OleDbCommand(SQL, Conexao)
                For Each Valor As Object In Valores
                    Comando.Parameters.AddWithValue("@p" & Comando.Parameters.Count, If(Valor, CObj("")))
                Next
                Conexao.Open()
                Using Adaptador As New OleDb.OleDbDataAdapter(Comando)
                    Adaptador.Fill(Tabela)
                End Using
            End Using
        End Using
        Return Tabela
    End Function

    Private Shared Function Texto(ByVal Linha As DataRow, ByVal Coluna As String) As String
        If Not Linha.Table.Columns.Contains(Coluna) OrElse IsDBNull(Linha(Coluna)) Then Return ""
        Return Linha(Coluna).ToString.Trim
    End Function

    ''' <summary>A typed amount ("1.234,56", "1234.56" or blank) as a number.</summary>
    Public Shared Function Valor(ByVal Texto As Object) As Decimal
        Dim s As String = If(Texto, "").ToString.Trim
        If s = "" Then Return 0D
        If s.Contains(",") Then s = s.Replace(".", "").Replace(",", ".")
        Dim Resultado As Decimal
        If Decimal.TryParse(s, Globalization.NumberStyles.Any, Globalization.CultureInfo.InvariantCulture, Resultado) Then Return Resultado
        Return 0D
    End Function

    ''' <summary>The key of the note in the WHERE, and its values in the same order.</summary>
    Private Const Chave As String = " WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ? AND IND_OPER = ? AND IND_EMIT = ? AND COD_PART = ? AND COD_SIT = ? AND SER = ? AND SUB = ? AND NUM_DOC = ?"
    Private Function ValoresChave() As Object()
        Return New Object() {CaixaEntrada, Ano, Mes, IND_OPER, IND_EMIT, COD_PART, COD_SIT, SER, OSUB, NUM_DOC}
    End Function

    ''' <summary>
    ''' The month's notes of the operation (IND_OPER "0" contracted, "1" rendered) in the grid; with
    ''' SomenteParticipantesErrados, only those whose participant is not registered.
    ''' </summary>
    Public Sub PopulaGridNotas(ByVal Grid As DataGridView, ByVal TipoOperacao As String, ByVal SomenteParticipantesErrados As Boolean)
        Dim SQL As String = "SELECT IND_OPER, IND_EMIT, COD_PART, COD_SIT, SER, SUB, NUM_DOC, DT_DOC, VL_DOC FROM A100 a WITH (NOLOCK)" &
                            " WHERE a.CaixaEntrada = ? AND a.Ano = ? AND a.Mes = ? AND a.IND_OPER = ?"
        If SomenteParticipantesErrados Then SQL &= " AND NOT EXISTS (SELECT 1 FROM Participante p WITH (NOLOCK) WHERE p.CnpjCpf = a.COD_PART)"
        SQL &= " ORDER BY a.DT_DOC, a.NUM_DOC"
        Grid.DataSource = Consultar(SQL, CaixaEntrada, Ano, Mes, TipoOperacao)
    End Sub

    ''' <summary>Loads the note of the key fields into the fields; its items are returned in the grid's columns.</summary>
    Public Function SelecionaNota() As DataTable
        Dim Notas As DataTable = Consultar("SELECT * FROM A100 WITH (NOLOCK)" & Chave, ValoresChave())
        If Notas.Rows.Count = 0 Then Throw New Exception("Documento Não Mais Localizado Na Base de Dados")
        Dim Nota As DataRow = Notas.Rows(0)
        CHV_NFSE = Texto(Nota, "CHV_NFSE") : DT_DOC = Texto(Nota, "DT_DOC") : DT_EXE_SERV = Texto(Nota, "DT_EXE_SERV")
        VL_DOC = Texto(Nota, "VL_DOC") : IND_PGTO = Texto(Nota, "IND_PGTO")
        VL_PIS_RET = Texto(Nota, "VL_PIS_RET") : VL_COFINS_RET = Texto(Nota, "VL_COFINS_RET") : VL_ISS = Texto(Nota, "VL_ISS")
        CodContribuicao = Texto(Nota, "CodContribuicao") : NatRec = Texto(Nota, "NatRec") : CodCred = Texto(Nota, "CodCred")
        COD_ATIV_ECON = Texto(Nota, "COD_ATIV_ECON")
        Return Consultar("SELECT " & String.Join(", ", ColunasItens) & " FROM A170 WITH (NOLOCK)" & Chave & " ORDER BY NUM_ITEM", ValoresChave())
    End Function

    ''' <summary>Fills the participant's fields from its register; False when the code is not registered.</summary>
    Public Function BuscaParticipante(ByVal Codigo As String) As Boolean
        Dim Dados As DataTable = Consultar("SELECT * FROM Participante WITH (NOLOCK) WHERE CnpjCpf = ?", Codigo.Trim)
        If Dados.Rows.Count = 0 Then Return False
        Dim P As DataRow = Dados.Rows(0)
        NOME = Texto(P, "RazaoSocial") : IE = Texto(P, "IE") : UF = Texto(P, "UF") : SUFRAMA = Texto(P, "Suframa")
        COD_MUN = Texto(P, "CodigoCidade") : CIDADE = Texto(P, "Cidade") : ENDERECO = Texto(P, "Endereco")
        NUM = Texto(P, "Numero") : COMPL = Texto(P, "Complemento") : BAIRRO = Texto(P, "Bairro")
        Return True
    End Function

    ''' <summary>
    ''' Checks every item (code, value, both CSTs, and PIS/COFINS equal to base times rate, to the
    ''' cent) and sums the PIS bases into VL_BC_PIS_TOTAL. Each finding ends with "|"; "" when all pass.
    ''' </summary>
    Public Function ConsistenciasItensGeral(ByVal Grid As DataGridView) As String
        Dim Erros As String = ""
        Dim BaseTotal As Decimal = 0D
        If Grid.Rows.Count = 0 Then Return "Informe Pelo Menos Um Item na Nota|"
        For Each Linha As DataGridViewRow In Grid.Rows
            If Linha.IsNewRow Then Continue For
            Dim Item As String = "Item " & (Linha.Index + 1) & ": "
            Dim Celula = Function(c As String) If(Linha.Cells(c).Value, "").ToString.Trim
            If Celula("COD_ITEM") = "" Then Erros &= Item & "Código do Produto Não Informado|"
            If Valor(Celula("VL_ITEM")) <= 0 Then Erros &= Item & "Valor do Item Deve Ser Maior que Zero|"
            If Celula("CST_PIS") = "" Then Erros &= Item & "CST do PIS Não Informado|"
            If Celula("CST_COFINS") = "" Then Erros &= Item & "CST da COFINS Não Informado|"
            If Math.Round(Valor(Celula("VL_BC_PIS")) * Valor(Celula("ALIQ_PIS")) / 100D, 2) <> Valor(Celula("VL_PIS")) Then Erros &= Item & "Valor do PIS Diverge da Base x Alíquota|"
            If Math.Round(Valor(Celula("VL_BC_COFINS")) * Valor(Celula("ALIQ_COFINS")) / 100D, 2) <> Valor(Celula("VL_COFINS")) Then Erros &= Item & "Valor da COFINS Diverge da Base x Alíquota|"
            BaseTotal += Valor(Celula("VL_BC_PIS"))
        Next
        VL_BC_PIS_TOTAL = Format(BaseTotal, "#0.00")
        Return Erros
    End Function

    ''' <summary>
    ''' Writes the note and its items in one transaction, replacing a note of the same key; Tipo
    ''' returns "A" when one stood already, else "I". A participant not yet registered is registered.
    ''' </summary>
    Public Sub SalvarNotaGeral(ByRef Tipo As String, ByVal Grid As DataGridView)
        Dim Participante As New A100(Ano.ToString, Mes.ToString, CaixaEntrada, ModoBackground)
        Dim Registrado As Boolean = Participante.BuscaParticipante(COD_PART)
        Using Conexao As New OleDb.OleDbConnection(Diversos.ConnectionStringDB)
            Conexao.Open()
            Dim Transacao As OleDb.OleDbTransaction = Conexao.BeginTransaction
            Try
                Dim Executa = Function(SQL As String, Valores As IEnumerable(Of Object)) As Integer
                                  Using Comando As New OleDb.OleDbCommand(SQL, Conexao, Transacao)
                                      For Each v As Object In Valores
                                          Comando.Parameters.AddWithValue("@p" & Comando.Parameters.Count, If(v, CObj("")))
                                      Next
                                      Return Comando.ExecuteNonQuery
                                  End Using
                              End Function
                Executa("DELETE A170" & Chave, ValoresChave())
                Tipo = If(Executa("DELETE A100" & Chave, ValoresChave()) > 0, "A", "I")
                Executa("INSERT INTO A100 (CaixaEntrada, Ano, Mes, IND_OPER, IND_EMIT, COD_PART, COD_SIT, SER, SUB, NUM_DOC, CHV_NFSE, DT_DOC, DT_EXE_SERV, VL_DOC, IND_PGTO," &
                        " VL_PIS_RET, VL_COFINS_RET, VL_ISS, CodContribuicao, NatRec, CodCred, COD_ATIV_ECON) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
                        ValoresChave().Concat({CHV_NFSE, Data(DT_DOC), Data(DT_EXE_SERV), Valor(VL_DOC), IND_PGTO, Valor(VL_PIS_RET), Valor(VL_COFINS_RET), Valor(VL_ISS),
                                               CodContribuicao, NatRec, CodCred, COD_ATIV_ECON}))
                Dim NumItem As Integer = 0
                For Each Linha As DataGridViewRow In Grid.Rows
                    If Linha.IsNewRow Then Continue For
                    NumItem += 1
                    Dim Itens As New List(Of Object)(ValoresChave())
                    Itens.Add(NumItem)
                    For Each Coluna As String In ColunasItens
                        Dim Conteudo As Object = If(Linha.Cells(Coluna).Value, "")
                        Itens.Add(If(ValoresItens.Contains(Coluna), CObj(Valor(Conteudo)), CObj(Conteudo.ToString.Trim)))
                    Next
                    Executa("INSERT INTO A170 (CaixaEntrada, Ano, Mes, IND_OPER, IND_EMIT, COD_PART, COD_SIT, SER, SUB, NUM_DOC, NUM_ITEM, " & String.Join(", ", ColunasItens) &
                            ") VALUES (" & String.Join(", ", Itens.Select(Function(i) "?")) & ")", Itens)
                Next
                If Not Registrado AndAlso COD_PART.Trim <> "" Then
                    Executa("INSERT INTO Participante (CnpjCpf, RazaoSocial, CodigoPais, IE, CodigoCidade, Cidade, UF, Suframa, Endereco, Numero, Complemento, Bairro)" &
                            " VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
                            {If(CNPJ.Trim <> "", CNPJ, CPF), NOME, COD_PAIS, IE, COD_MUN, CIDADE, UF, SUFRAMA, ENDERECO, NUM, COMPL, BAIRRO})
                End If
                Transacao.Commit()
            Catch
                Transacao.Rollback()
                Throw
            End Try
        End Using
    End Sub

    ''' <summary>Deletes the note of the key with its items.</summary>
    Public Sub ExcluirNota()
        Using Conexao As New OleDb.OleDbConnection(Diversos.ConnectionStringDB)
            Conexao.Open()
            For Each Tabela As String In {"A170", "A100"}
                Using Comando As New OleDb.OleDbCommand("DELETE " & Tabela & Chave, Conexao)
                    For Each v As Object In ValoresChave()
                        Comando.Parameters.AddWithValue("@p" & Comando.Parameters.Count, v)
                    Next
                    Comando.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    ''' <summary>
    ''' The product of the SPED base for an item of a note of the operation (_IND_OPER "1" rendered
    ''' takes the exit CSTs and account, else the entry ones): its description, PIS and COFINS CST
    ''' and rate (the single-phase rate before the common one) and accounting account, with the
    ''' taxes as of the first day of the period. False when the product is not registered.
    ''' </summary>
    Public Function BuscaDescricaoProdutos(ByVal TSPED As String, ByVal _IND_OPER As String, ByVal _COD_ITEM As String, ByRef _DESCR_COMPL As String,
                                           ByRef _CST_PIS As String, ByRef _ALIQ_PIS As String, ByRef _CST_COFINS As String, ByRef _ALIQ_COFINS As String,
                                           ByRef _COD_CTA As String, ByRef _NAT_BC_CRED As String) As Boolean
        Dim Saida As Boolean = (_IND_OPER = "1")
        Dim Produtos As DataTable = Consultar("SELECT Descricao, " & If(Saida, "ContaContabil", "ContaContabilEntradas AS ContaContabil") &
                                              " FROM Produtos WITH (NOLOCK) WHERE Produto = ?", _COD_ITEM.Trim)
        If Produtos.Rows.Count = 0 Then Return False
        _DESCR_COMPL = Texto(Produtos.Rows(0), "Descricao")
        _COD_CTA = Texto(Produtos.Rows(0), "ContaContabil")
        Dim Impostos As DataTable = Consultar("EXEC PrTORROREXRecuperaImpostos2 @Tipo = 'F', @Produto = ?, @DataReferencia = ?, @IndAtivProd = ''",
                                              _COD_ITEM.Trim, New Date(Ano, Mes, 1))
        If Impostos.Rows.Count > 0 Then
            Dim Linha As DataRow = Impostos.Rows(0)
            Dim Aliquota = Function(Monofasico As String, Comum As String) Format(If(Valor(Texto(Linha, Monofasico)) <> 0, Valor(Texto(Linha, Monofasico)), Valor(Texto(Linha, Comum))), "#0.00")
            _CST_PIS = Texto(Linha, If(Saida, "CSTPisSaida", "CSTPis"))
            _CST_COFINS = Texto(Linha, If(Saida, "CSTCofinsSaida", "CSTCofins"))
            _ALIQ_PIS = Aliquota("LRealPISMonofasico", "LRealPISAliqSaida")
            _ALIQ_COFINS = Aliquota("LRealCOFINSMonofasico", "LRealCOFINSAliqSaida")
            If Linha.Table.Columns.Contains("NAT_BC_CRED") Then _NAT_BC_CRED = Texto(Linha, "NAT_BC_CRED")
        End If
        Return True
    End Function

    ''' <summary>A date typed or shown ("dd/MM/yyyy ...") as a date; DBNull when blank.</summary>
    Private Shared Function Data(ByVal Texto As String) As Object
        If IsDate(Texto) Then Return CDate(Texto).Date
        Return DBNull.Value
    End Function

End Class
