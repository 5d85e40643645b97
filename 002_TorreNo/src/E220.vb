''' <summary>
''' Registers E220 (adjustments of the ICMS ST assessment per UF), E230 (other information of the
''' adjustment: DA and process), E240 (documents of the adjustment) and E250 (obligations of the ICMS
''' ST to collect) of the EFD ICMS/IPI, in the SPED base (or the centralizer base when no SPED base is
''' named), for one inbox (CaixaEntrada) and competence (ANO/MES). Used by frmE220, by the ICMS ST
''' part of frmApuracaoICMS and by the devolution adjustments of the ICMS divergences.
''' The fields are text, as the screens read and fill them.
''' </summary>
Public Class E220

    Private ConnectionStringSPED As String = ""
    Private ConnectionStringCENTRALIZADOR As String = ""
    Private ConnectionStringMYGASGER As String = ""
    Private CaixaEntrada As String = ""

    Public REG As String = ""
    Public MES As String = ""
    Public ANO As String = ""
    Public UF As String = ""
    Public COD_AJ_APUR As String = ""
    Public DESCR_COMPL_AJ As String = ""
    Public VL_AJ_APUR As String = ""
    Public NUM_DA As String = ""
    Public NUM_PROC As String = ""
    Public IND_PROC As String = ""
    Public PROCESSO As String = ""
    Public TXT_COMPL As String = ""
    Public COD_PART As String = ""
    Public COD_MOD As String = ""
    Public SER As String = ""
    Public oSUB As String = ""
    Public NUM_DOC As String = ""
    Public CHV_DOC As String = ""
    Public DT_DOC As String = ""
    Public COD_ITEM As String = ""
    Public VL_AJ_ITEM As String = ""
    Public COD_OR As String = ""
    Public VL_OR As String = ""
    Public DT_VCTO As String = ""
    Public COD_REC As String = ""
    Public COD_REC_EFD As String = ""
    Public Sequencial As String = ""

    Public Sub New(ByVal _ConnectionStringMYGASGER As String, ByVal _ConnectionStringCENTRALIZADOR As String, ByVal _ConnectionStringSPED As String, ByVal _CaixaEntrada As String)
        ConnectionStringMYGASGER = _ConnectionStringMYGASGER
        ConnectionStringCENTRALIZADOR = _ConnectionStringCENTRALIZADOR
        ConnectionStringSPED = _ConnectionStringSPED
        CaixaEntrada = _CaixaEntrada
    End Sub

#Region "E220 - Ajustes"
    Public Function SelectRegistroE220() As Boolean
        Return Ler("SELECT * FROM E220 WITH (NOLOCK) WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND COD_AJ_APUR = ?",
                    Sub(Linha)
                        UF = Texto(Linha, "UF")
                        DESCR_COMPL_AJ = Texto(Linha, "DESCR_COMPL_AJ")
                        VL_AJ_APUR = Texto(Linha, "VL_AJ_APUR")
                    End Sub, CaixaEntrada, Numero(ANO), Numero(MES), COD_AJ_APUR)
    End Function

    Public Function IncluirRegistroE220() As Boolean
        Return Gravar("INSERT INTO E220 (CaixaEntrada, ANO, MES, UF, COD_AJ_APUR, DESCR_COMPL_AJ, VL_AJ_APUR) VALUES (?, ?, ?, ?, ?, ?, ?)",
                      CaixaEntrada, Numero(ANO), Numero(MES), UF, COD_AJ_APUR, DESCR_COMPL_AJ, Valor(VL_AJ_APUR))
    End Function

    Public Function AlterarRegistroE220() As Boolean
        Return Gravar("UPDATE E220 SET DESCR_COMPL_AJ = ?, VL_AJ_APUR = ? WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND UF = ? AND COD_AJ_APUR = ?",
                      DESCR_COMPL_AJ, Valor(VL_AJ_APUR), CaixaEntrada, Numero(ANO), Numero(MES), UF, COD_AJ_APUR)
    End Function

    ''' <summary>Deletes the adjustment with the E230 and E240 records tied to it.</summary>
    Public Function ExcluirRegistroE220() As Boolean
        Return Gravar("DELETE FROM E240 WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND UF = ? AND COD_AJ_APUR = ?; " &
                      "DELETE FROM E230 WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND UF = ? AND COD_AJ_APUR = ?; " &
                      "DELETE FROM E220 WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND UF = ? AND COD_AJ_APUR = ?",
                      CaixaEntrada, Numero(ANO), Numero(MES), UF, COD_AJ_APUR,
                      CaixaEntrada, Numero(ANO), Numero(MES), UF, COD_AJ_APUR,
                      CaixaEntrada, Numero(ANO), Numero(MES), UF, COD_AJ_APUR)
    End Function

    Public Sub PopulaGridE220(ByRef dgv As DataGridView, ByVal _Mes As String, ByVal _Ano As String)
        Popula(dgv, "SELECT UF, COD_AJ_APUR, DESCR_COMPL_AJ, VL_AJ_APUR FROM E220 WITH (NOLOCK) WHERE CaixaEntrada = ? AND ANO = ? AND MES = ?", _Mes, _Ano)
    End Sub
#End Region

#Region "E230 - Informações adicionais"
    Public Function SelectRegistroE230() As Boolean
        Return Ler("SELECT * FROM E230 WITH (NOLOCK) WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND COD_AJ_APUR = ? AND NUM_DA = ?",
                    Sub(Linha)
                        NUM_DA = Texto(Linha, "NUM_DA")
                        NUM_PROC = Texto(Linha, "NUM_PROC")
                        IND_PROC = Texto(Linha, "IND_PROC")
                        PROCESSO = Texto(Linha, "PROCESSO")
                        TXT_COMPL = Texto(Linha, "TXT_COMPL")
                    End Sub, CaixaEntrada, Numero(ANO), Numero(MES), COD_AJ_APUR, NUM_DA)
    End Function

    Public Function IncluirRegistroE230() As Boolean
        Return Gravar("INSERT INTO E230 (CaixaEntrada, ANO, MES, UF, COD_AJ_APUR, NUM_DA, NUM_PROC, IND_PROC, PROCESSO, TXT_COMPL) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
                      CaixaEntrada, Numero(ANO), Numero(MES), UF, COD_AJ_APUR, NUM_DA, NUM_PROC, IND_PROC, PROCESSO, TXT_COMPL)
    End Function

    Public Function AlterarRegistroE230() As Boolean
        Return Gravar("UPDATE E230 SET NUM_PROC = ?, IND_PROC = ?, PROCESSO = ?, TXT_COMPL = ? WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND UF = ? AND COD_AJ_APUR = ? AND NUM_DA = ?",
                      NUM_PROC, IND_PROC, PROCESSO, TXT_COMPL, CaixaEntrada, Numero(ANO), Numero(MES), UF, COD_AJ_APUR, NUM_DA)
    End Function

    Public Function ExcluirRegistroE230() As Boolean
        Return Gravar("DELETE FROM E230 WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND UF = ? AND COD_AJ_APUR = ? AND NUM_DA = ?",
                      CaixaEntrada, Numero(ANO), Numero(MES), UF, COD_AJ_APUR, NUM_DA)
    End Function

    Public Sub PopulaGridE230(ByRef dgv As DataGridView, ByVal _Mes As String, ByVal _Ano As String)
        Popula(dgv, "SELECT COD_AJ_APUR, NUM_DA, NUM_PROC, IND_PROC, PROCESSO, TXT_COMPL FROM E230 WITH (NOLOCK) WHERE CaixaEntrada = ? AND ANO = ? AND MES = ?", _Mes, _Ano)
    End Sub
#End Region

#Region "E240 - Documentos fiscais"
    Private Const ChaveE240 As String = " WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND COD_AJ_APUR = ? AND COD_PART = ? AND COD_MOD = ? AND SER = ? AND SUB = ? AND NUM_DOC = ? AND COD_ITEM = ?"

    Private Function ValoresChaveE240() As Object()
        Return New Object() {CaixaEntrada, Numero(ANO), Numero(MES), COD_AJ_APUR, COD_PART, COD_MOD, SER, oSUB, NUM_DOC, COD_ITEM}
    End Function

    ''' <summary>Reads the document; False when it is not there (or the base cannot be read).</summary>
    Public Function SelectRegistroE240() As Boolean
        Dim Achou As Boolean = False
        Dim Leu As Boolean = Ler("SELECT * FROM E240 WITH (NOLOCK)" & ChaveE240,
                    Sub(Linha)
                        Achou = True
                        CHV_DOC = Texto(Linha, "CHV_DOC")
                        DT_DOC = Texto(Linha, "DT_DOC")
                        VL_AJ_ITEM = Texto(Linha, "VL_AJ_ITEM")
                    End Sub, ValoresChaveE240())
        Return Leu AndAlso Achou
    End Function

    Public Function IncluirRegistroE240() As Boolean
        Return Gravar("INSERT INTO E240 (CaixaEntrada, ANO, MES, COD_AJ_APUR, COD_PART, COD_MOD, SER, SUB, NUM_DOC, COD_ITEM, UF, CHV_DOC, DT_DOC, VL_AJ_ITEM) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
                      Juntar(ValoresChaveE240(), UF, CHV_DOC, Data(DT_DOC), Valor(VL_AJ_ITEM)))
    End Function

    Public Function AlterarRegistroE240() As Boolean
        Return Gravar("UPDATE E240 SET UF = ?, CHV_DOC = ?, DT_DOC = ?, VL_AJ_ITEM = ?" & ChaveE240,
                      Juntar(New Object() {UF, CHV_DOC, Data(DT_DOC), Valor(VL_AJ_ITEM)}, ValoresChaveE240()))
    End Function

    Public Function ExcluirRegistroE240() As Boolean
        Return Gravar("DELETE FROM E240" & ChaveE240, ValoresChaveE240())
    End Function

    ''' <summary>The sum of the document values (VL_AJ_ITEM) of the adjustment, as text ("0" when none).</summary>
    Public Function TotalValorAjusteE240() As String
        Dim Total As Decimal = 0
        Ler("SELECT ISNULL(SUM(VL_AJ_ITEM), 0) AS Total FROM E240 WITH (NOLOCK) WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND UF = ? AND COD_AJ_APUR = ?",
            Sub(Linha) Total = Valor(Linha("Total")), CaixaEntrada, Numero(ANO), Numero(MES), UF, COD_AJ_APUR)
        Return Total.ToString(Globalization.CultureInfo.InvariantCulture)
    End Function

    Public Sub PopulaGridE240(ByRef dgv As DataGridView, ByVal _Mes As String, ByVal _Ano As String)
        Popula(dgv, "SELECT COD_AJ_APUR, COD_PART, COD_MOD, SER, SUB, NUM_DOC, CHV_DOC, DT_DOC, COD_ITEM, VL_AJ_ITEM FROM E240 WITH (NOLOCK) WHERE CaixaEntrada = ? AND ANO = ? AND MES = ?", _Mes, _Ano)
    End Sub
#End Region

#Region "E250 - Obrigações do ICMS ST a recolher"
    Public Function SelectRegistroE250() As Boolean
        Return Ler("SELECT * FROM E250 WITH (NOLOCK) WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND COD_OR = ? AND UF = ? AND Sequencial = ?",
                    Sub(Linha)
                        VL_OR = Texto(Linha, "VL_OR")
                        DT_VCTO = Texto(Linha, "DT_VCTO")
                        COD_REC = Texto(Linha, "COD_REC")
                        NUM_PROC = Texto(Linha, "NUM_PROC")
                        IND_PROC = Texto(Linha, "IND_PROC")
                        PROCESSO = Texto(Linha, "PROCESSO")
                        TXT_COMPL = Texto(Linha, "TXT_COMPL")
                        COD_REC_EFD = Texto(Linha, "COD_REC_EFD")
                    End Sub, CaixaEntrada, Numero(ANO), Numero(MES), COD_OR, UF, Sequencial)
    End Function

    ''' <summary>Adds the obligation with the next Sequencial of the competence and UF.</summary>
    Public Function IncluirRegistroE250() As Boolean
        Return Gravar("INSERT INTO E250 (CaixaEntrada, ANO, MES, UF, Sequencial, COD_OR, VL_OR, DT_VCTO, COD_REC, NUM_PROC, IND_PROC, PROCESSO, TXT_COMPL, COD_REC_EFD) " &
                      "SELECT ?, ?, ?, ?, ISNULL(MAX(Sequencial), 0) + 1, ?, ?, ?, ?, ?, ?, ?, ?, ? FROM E250 WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND UF = ?",
                      CaixaEntrada, Numero(ANO), Numero(MES), UF, COD_OR, Valor(VL_OR), Data(DT_VCTO), COD_REC, NUM_PROC, IND_PROC, PROCESSO, TXT_COMPL, COD_REC_EFD,
                      CaixaEntrada, Numero(ANO), Numero(MES), UF)
    End Function

    Public Function AlterarRegistroE250() As Boolean
        Return Gravar("UPDATE E250 SET COD_OR = ?, VL_OR = ?, DT_VCTO = ?, COD_REC = ?, NUM_PROC = ?, IND_PROC = ?, PROCESSO = ?, TXT_COMPL = ?, COD_REC_EFD = ? " &
                      "WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND UF = ? AND Sequencial = ?",
                      COD_OR, Valor(VL_OR), Data(DT_VCTO), COD_REC, NUM_PROC, IND_PROC, PROCESSO, TXT_COMPL, COD_REC_EFD,
                      CaixaEntrada, Numero(ANO), Numero(MES), UF, Sequencial)
    End Function

    ''' <summary>Deletes the obligation of the competence, code and UF; only the one of that Sequencial when it is given.</summary>
    Public Function ExcluirRegistroE250() As Boolean
        If Sequencial.Trim.Length = 0 Then
            Return Gravar("DELETE FROM E250 WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND COD_OR = ? AND UF = ?",
                          CaixaEntrada, Numero(ANO), Numero(MES), COD_OR, UF)
        End If
        Return Gravar("DELETE FROM E250 WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND COD_OR = ? AND UF = ? AND Sequencial = ?",
                      CaixaEntrada, Numero(ANO), Numero(MES), COD_OR, UF, Sequencial.Trim)
    End Function

    Public Sub PopulaGridE250(ByRef dgv As DataGridView, ByVal _Mes As String, ByVal _Ano As String)
        Popula(dgv, "SELECT Sequencial, UF, COD_OR, VL_OR, DT_VCTO, COD_REC, COD_REC_EFD, NUM_PROC FROM E250 WITH (NOLOCK) WHERE CaixaEntrada = ? AND ANO = ? AND MES = ?", _Mes, _Ano)
    End Sub
#End Region

#Region "Apoio"
    ''' <summary>The SPED base when one is named, else the centralizer base.</summary>
    Private Function Base() As String
        If ConnectionStringSPED.Trim.Length > 0 Then Return ConnectionStringSPED
        Return ConnectionStringCENTRALIZADOR
    End Function

    Private Function Comando(ByVal Conexao As OleDb.OleDbConnection, ByVal SQL As String, ByVal Valores() As Object) As OleDb.OleDbCommand
        Dim Cmd As New OleDb.OleDbCommand(SQL, Conexao)
        For i As Integer = 0 To Valores.Length - 1
            Cmd.Parameters.AddWithValue("@p" & i, If(Valores(i), DBNull.Value))
        Next
        Return Cmd
    End Function

    ''' <summary>Runs a change; False (after the message) when the base refuses it.</summary>
    Private Function Gravar(ByVal SQL As String, ByVal ParamArray Valores() As Object) As Boolean
        Try
            Using Conexao As New OleDb.OleDbConnection(Base())
                Conexao.Open()
                Comando(Conexao, SQL, Valores).ExecuteNonQuery()
            End Using
            Return True
        Catch myerror As Exception
            Erro(myerror)
            Return False
        End Try
    End Function

    ''' <summary>Reads the first row into the fields; False (after the message) when the base cannot be read.</summary>
    Private Function Ler(ByVal SQL As String, ByVal Preenche As Action(Of DataRow), ByVal ParamArray Valores() As Object) As Boolean
        Try
            Dim Tabela As New DataTable("Tabela")
            Using Conexao As New OleDb.OleDbConnection(Base())
                Conexao.Open()
                Using Adaptador As New OleDb.OleDbDataAdapter(Comando(Conexao, SQL, Valores))
                    Adaptador.Fill(Tabela)
                End Using
            End Using
            If Tabela.Rows.Count > 0 Then Preenche(Tabela.Rows(0))
            Return True
        Catch myerror As Exception
            Erro(myerror)
            Return False
        End Try
    End Function

    Private Sub Popula(ByVal dgv As DataGridView, ByVal SQL As String, ByVal _Mes As String, ByVal _Ano As String)
        Try
            dgv.Columns.Clear()
            Dim Tabela As New DataTable("Tabela")
            Using Conexao As New OleDb.OleDbConnection(Base())
                Conexao.Open()
                Using Adaptador As New OleDb.OleDbDataAdapter(Comando(Conexao, SQL, New Object() {CaixaEntrada, Numero(_Ano), Numero(_Mes)}))
                    Adaptador.Fill(Tabela)
                End Using
            End Using
            dgv.DataSource = Tabela
        Catch myerror As Exception
            Erro(myerror)
        End Try
    End Sub

    Private Shared Sub Erro(ByVal myerror As Exception)
        If TypeOf myerror Is OleDb.OleDbException Then
            MsgBox("Erro No Banco de Dados: " + myerror.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Else
            MsgBox(myerror.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End If
    End Sub

    Private Shared Function Texto(ByVal Linha As DataRow, ByVal Coluna As String) As String
        If Not Linha.Table.Columns.Contains(Coluna) Then Return ""
        Return Linha(Coluna).ToString.Trim
    End Function

    Private Shared Function Numero(ByVal Valor As String) As Integer
        Return CInt(Val(Valor))
    End Function

    ''' <summary>A value typed on the screens ("1.234,56") or read from the base, as Decimal.</summary>
    Friend Shared Function Valor(ByVal Texto As Object) As Decimal
        Return CDec(TORROREXFuncoes.TORROREXMonitorFuncoes.MyVal(Texto))
    End Function

    ''' <summary>A date typed as dd/MM/yyyy, or DBNull when empty or not a date.</summary>
    Private Shared Function Data(ByVal Texto As String) As Object
        Dim Resultado As Date
        If Date.TryParseExact(Texto.Trim, "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, Resultado) Then Return Resultado
        If Date.TryParse(Texto.Trim, Resultado) Then Return Resultado
        Return DBNull.Value
    End Function

    Private Shared Function Juntar(ByVal Primeiros() As Object, ByVal ParamArray Outros() As Object) As Object()
        Dim Lista As New List(Of Object)(Primeiros)
        Lista.AddRange(Outros)
        Return Lista.ToArray()
    End Function
#End Region

End Class
