''' <summary>
''' Members of CIAP that the asset and CIAP screens (frmTORROREXGestaoBens, frmTORROREXGestaoCIAP)
''' call: the asset register (Buffer_Bem) and the G110/G125/G126/G130/G140 rows of one asset,
''' keyed by CaixaEntrada, ANO, MES, COD_IND_BEM and TIPO_MOV as the Alterar/Excluir members are.
''' </summary>
Partial Public Class CIAP

    Private Function ConsultarCIAP(ByVal Comando As String, ByVal ParamArray Valores() As Object) As DataTable
        Dim Tabela As New DataTable
        Using Conexao As New OleDb.OleDbConnection(ConnectionStringSPED)
            Using Consulta As New OleDb.OleDbCommand(Comando, Conexao)
                For Each Valor As Object In Valores
                    Consulta.Parameters.AddWithValue("?", If(Valor, ""))
                Next
                Conexao.Open()
                Using Adaptador As New OleDb.OleDbDataAdapter(Consulta)
                    Adaptador.Fill(Tabela)
                End Using
            End Using
        End Using
        Return Tabela
    End Function

    Private Function ExecutarComandoCIAP(ByVal Comando As String, ByVal ParamArray Valores() As Object) As Boolean
        Try
            Using Conexao As New OleDb.OleDbConnection(ConnectionStringSPED)
                Using Execucao As New OleDb.OleDbCommand(Comando, Conexao)
                    For Each Valor As Object In Valores
                        Execucao.Parameters.AddWithValue("?", If(Valor, ""))
                    Next
                    Conexao.Open()
                    Execucao.ExecuteNonQuery()
                End Using
            End Using
            Return True
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
        Return False
    End Function

    Private Shared Function DataSQL(ByVal Data As String) As String
        Return Format(CDate(Data), "yyyy/MM/dd")
    End Function

    Private Shared Function Numero(ByVal Valor As Object) As Decimal
        Return CDec(TORROREXFuncoes.TORROREXMonitorFuncoes.MyVal(Valor))
    End Function

    ''' <summary>Reads the G110 of CaixaEntrada, ANO and MES into the G110 fields (see G110).</summary>
    Public Function SelectRegistroG110() As Boolean
        Dim Registro As New G110(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        Registro.ANO = ANO
        Registro.MES = MES
        If Not Registro.SelectRegistroG110() Then Return False
        DT_INI = Registro.DT_INI
        DT_FIN = Registro.DT_FIN
        SALDO_IN_ICMS = Registro.SALDO_IN_ICMS
        SOM_PARC = Registro.SOM_PARC
        VL_TRIB_EXP = Registro.VL_TRIB_EXP
        VL_TOTAL = Registro.VL_TOTAL
        IND_PER_SAI = TORROREXFuncoes.TORROREXMonitorFuncoes.MyVal(Registro.IND_PER_SAI)
        ICMS_APROP = Registro.ICMS_APROP
        SOM_ICMS_OC = Registro.SOM_ICMS_OC
        Return True
    End Function

    ''' <summary>
    ''' Description of the asset Codigo of this inbox ("" when it is not registered); NrParcelas
    ''' gets its number of instalments to appropriate ("0" when unknown).
    ''' </summary>
    Public Function SelectBem(ByVal Codigo As String, ByRef NrParcelas As String) As String
        NrParcelas = "0"
        Try
            Dim Tabela As DataTable = ConsultarCIAP("SELECT Descricao, NrParcelasApropriar FROM Buffer_Bem (nolock) WHERE CaixaEntrada = ? AND CodigoBem = ?", CaixaEntrada, If(Codigo, "").Trim)
            If Tabela.Rows.Count = 0 Then Return ""
            If Tabela.Rows(0)("NrParcelasApropriar").ToString.Trim.Length <> 0 Then NrParcelas = Tabela.Rows(0)("NrParcelasApropriar").ToString.Trim
            Return Tabela.Rows(0)("Descricao").ToString.Trim
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Return ""
        End Try
    End Function

    ''' <summary>Reads the G125 of COD_IND_BEM and TIPO_MOV in the period into the G125 fields.</summary>
    Public Function SelectRegistroG125() As Boolean
        Try
            Dim Tabela As DataTable = ConsultarCIAP("SELECT * FROM G125 (nolock) WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND COD_IND_BEM = ? AND TIPO_MOV = ?",
                CaixaEntrada, CInt(ANO), CInt(MES), COD_IND_BEM, TIPO_MOV)
            If Tabela.Rows.Count = 0 Then Return False
            Dim Linha As DataRow = Tabela.Rows(0)
            DT_MOV = Linha("DT_MOV").ToString
            VL_IMOB_ICMS_OP = Numero(Linha("VL_IMOB_ICMS_OP"))
            VL_IMOB_ICMS_ST = Numero(Linha("VL_IMOB_ICMS_ST"))
            VL_IMOB_ICMS_FRT = Numero(Linha("VL_IMOB_ICMS_FRT"))
            VL_IMOB_ICMS_DIF = Numero(Linha("VL_IMOB_ICMS_DIF"))
            NUM_PARC = Linha("NUM_PARC").ToString.Trim
            VL_PARC_PASS = Numero(Linha("VL_PARC_PASS"))
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Return False
        End Try
    End Function

    ''' <summary>Reads the G126 of COD_IND_BEM, TIPO_MOV and NUM_PARC in the period into the G126 fields.</summary>
    Public Function SelectRegistroG126() As Boolean
        Try
            Dim Tabela As DataTable = ConsultarCIAP("SELECT * FROM G126 (nolock) WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND COD_IND_BEM = ? AND TIPO_MOV = ? AND NUM_PARC = ?",
                CaixaEntrada, CInt(ANO), CInt(MES), COD_IND_BEM, TIPO_MOV, NUM_PARC)
            If Tabela.Rows.Count = 0 Then Return False
            Dim Linha As DataRow = Tabela.Rows(0)
            DT_INI = Linha("DT_INI").ToString
            DT_FIN = Linha("DT_FIM").ToString
            NUM_PARC = Linha("NUM_PARC").ToString.Trim
            VL_PARC_PASS = Numero(Linha("VL_PARC_PASS"))
            VL_TRIB_OC = Numero(Linha("VL_TRIB_OC"))
            VL_TOTAL = Linha("VL_TOTAL").ToString
            IND_PER_SAI = TORROREXFuncoes.TORROREXMonitorFuncoes.MyVal(Linha("IND_PER_SAI"))
            VL_PARC_APROP = Numero(Linha("VL_PARC_APROP"))
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Return False
        End Try
    End Function

    ''' <summary>Reads the G130 of the document item set on the object into the G130 fields.</summary>
    Public Function SelectRegistroG130() As Boolean
        Try
            Dim Tabela As DataTable = ConsultarCIAP("SELECT * FROM G130 (nolock) WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND COD_IND_BEM = ? AND TIPO_MOV = ?" &
                " AND IND_EMIT = ? AND COD_PART = ? AND COD_MOD = ? AND SERIE = ? AND NUM_DOC = ? AND CHV_NFE_CTE = ? AND NUM_ITEM = ? AND COD_ITEM = ?",
                CaixaEntrada, CInt(ANO), CInt(MES), COD_IND_BEM, TIPO_MOV, IND_EMIT, COD_PART, COD_MOD, SERIE, NUM_DOC, CHV_NFE_CTE, NUM_ITEM, COD_ITEM)
            If Tabela.Rows.Count = 0 Then Return False
            Dim Linha As DataRow = Tabela.Rows(0)
            DT_DOC = Linha("DT_DOC").ToString
            NroLRE = Linha("NroLRE").ToString.Trim
            FolhaLRE = Linha("FolhaLRE").ToString.Trim
            NUM_DA = Linha("NUM_DA").ToString.Trim
            QTDE = Linha("QTDE").ToString.Trim
            UNID = Linha("UNID").ToString.Trim
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Return False
        End Try
    End Function

    Public Function IncluirRegistroG125() As Boolean
        Return ExecutarComandoCIAP("INSERT INTO G125 (CaixaEntrada, ANO, MES, COD_IND_BEM, DT_MOV, TIPO_MOV, VL_IMOB_ICMS_OP, VL_IMOB_ICMS_ST, VL_IMOB_ICMS_FRT, VL_IMOB_ICMS_DIF, NUM_PARC, VL_PARC_PASS)" &
            " VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
            CaixaEntrada, CInt(ANO), CInt(MES), COD_IND_BEM, DataSQL(DT_MOV), TIPO_MOV, VL_IMOB_ICMS_OP, VL_IMOB_ICMS_ST, VL_IMOB_ICMS_FRT, VL_IMOB_ICMS_DIF, Numero(NUM_PARC), VL_PARC_PASS)
    End Function

    Public Function IncluirRegistroG126() As Boolean
        Return ExecutarComandoCIAP("INSERT INTO G126 (CaixaEntrada, ANO, MES, COD_IND_BEM, TIPO_MOV, NUM_PARC, DT_INI, DT_FIM, VL_PARC_PASS, VL_TRIB_OC, VL_TOTAL, IND_PER_SAI, VL_PARC_APROP)" &
            " VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
            CaixaEntrada, CInt(ANO), CInt(MES), COD_IND_BEM, TIPO_MOV, NUM_PARC, DataSQL(DT_INI), DataSQL(DT_FIN), VL_PARC_PASS, VL_TRIB_OC, Numero(VL_TOTAL), CDec(IND_PER_SAI), VL_PARC_APROP)
    End Function

    Public Function IncluirRegistroG130() As Boolean
        Return ExecutarComandoCIAP("INSERT INTO G130 (CaixaEntrada, ANO, MES, COD_IND_BEM, TIPO_MOV, IND_EMIT, COD_PART, COD_MOD, SERIE, NUM_DOC, CHV_NFE_CTE, DT_DOC, NUM_ITEM, COD_ITEM, NroLRE, FolhaLRE, NUM_DA, QTDE, UNID)" &
            " VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
            CaixaEntrada, CInt(ANO), CInt(MES), COD_IND_BEM, TIPO_MOV, IND_EMIT, COD_PART, COD_MOD, SERIE, NUM_DOC, CHV_NFE_CTE, DataSQL(DT_DOC), NUM_ITEM, COD_ITEM, NroLRE, FolhaLRE, NUM_DA, QTDE, UNID)
    End Function

    ''' <summary>The G140 of the asset's item carries the ICMS values of its G125.</summary>
    Public Function IncluirRegistroG140() As Boolean
        Return ExecutarComandoCIAP("INSERT INTO G140 (CaixaEntrada, ANO, MES, COD_IND_BEM, TIPO_MOV, NUM_ITEM, COD_ITEM, QTDE, UNID, VL_ICMS_OP_APLICADO, VL_ICMS_ST_APLICADO, VL_ICMS_FRT_APLICADO, VL_ICMS_DIF_APLICADO)" &
            " VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
            CaixaEntrada, CInt(ANO), CInt(MES), COD_IND_BEM, TIPO_MOV, NUM_ITEM, COD_ITEM, QTDE, UNID, VL_IMOB_ICMS_OP, VL_IMOB_ICMS_ST, VL_IMOB_ICMS_FRT, VL_IMOB_ICMS_DIF)
    End Function

    ''' <summary>
    ''' Saves the asset: the row of CodigoBem in Buffer_Bem is replaced by the values on the
    ''' object (the columns PopulaGridBens lists), with the user and time of inclusion.
    ''' </summary>
    Public Function IncluirBem() As Boolean
        Return ExecutarComandoCIAP("DELETE FROM Buffer_Bem WHERE CaixaEntrada = ? AND CodigoBem = ?" &
            " INSERT INTO Buffer_Bem (CodigoBem, CaixaEntrada, Tipo, Descricao, DataImobilizacaoBem, NrParcelasApropriar, DescricaoUsoBem, VidaUtilMeses, CodigoBemPrincipal," &
            " ContaContabilBem, CentroCustoBem, DescricaoCentroCustoBem, DataInclusaoCentroCustoBem, ParcelaInicial, TIPO_MOVInicial, Ultimo_TIPO_MOV, Ultima_ParcelaApropriada," &
            " Ultimo_Mes_Calculado, Ultimo_Ano_Calculado, VL_IMOB_ICMS_OP, VL_IMOB_ICMS_ST, VL_IMOB_ICMS_FRT, VL_IMOB_ICMS_DIF, VL_PARC_PASS, COD_PART, IND_EMIT, COD_MOD, SERIE," &
            " NUM_DOC, CHV_NFE_CTE, DT_DOC, DT_E_S, NUM_ITEM, COD_ITEM, NroLRE, FolhaLRE, NUM_DA, QTDE, UNID, OrigemCalculo, UsuarioInclusao, DataInclusao, VL_TRIB_OC, VL_TOTAL," &
            " IND_PER_SAI, VL_PARC_APROP, G126VL_PARC_PASS)" &
            " VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, GETDATE(), ?, ?, ?, ?, ?)",
            CaixaEntrada, CodigoBem,
            CodigoBem, CaixaEntrada, Tipo, Descricao, DataImobilizacaoBem, Numero(NrParcelasApropriar), DescricaoUsoBem, Numero(VidaUtilMeses), CodigoBemPrincipal,
            ContaContabilBem, CentroCustoBem, DescricaoCentroCustoBem, DataInclusaoCentroCustoBem, ParcelaInicial, TipoMovInicial, Ultimo_TIPO_MOV, Ultima_ParcelaApropriada,
            Ultimo_Mes_Calculado, Ultimo_Ano_Calculado, VL_IMOB_ICMS_OP, VL_IMOB_ICMS_ST, VL_IMOB_ICMS_FRT, VL_IMOB_ICMS_DIF, VL_PARC_PASS, COD_PART, IND_EMIT, COD_MOD, SERIE,
            NUM_DOC, CHV_NFE_CTE, DataSQL(DT_DOC), DataSQL(DT_E_S), NUM_ITEM, COD_ITEM, NroLRE, FolhaLRE, NUM_DA, QTDE, UNID, OrigemCalculo, Usuario, VL_TRIB_OC, Numero(VL_TOTAL),
            CDec(IND_PER_SAI), VL_PARC_APROP, G126VL_PARC_PASS)
    End Function

    ''' <summary>Removes the asset CodigoBem from the register and logs the user's justification.</summary>
    Public Function ExcluirBem(ByVal Justificativa As String) As Boolean
        If Not ExecutarComandoCIAP("DELETE FROM Buffer_Bem WHERE CaixaEntrada = ? AND CodigoBem = ?", CaixaEntrada, CodigoBem) Then Return False
        GravaJustificativa("Bem - CodigoBem: " & CodigoBem, Justificativa)
        Return True
    End Function

    ''' <summary>ExcluirRegistroG125, with the user's justification in the operations log.</summary>
    Public Function ExcluirRegistroG125(ByVal Justificativa As String) As Boolean
        If Not ExcluirRegistroG125() Then Return False
        GravaJustificativa("G125 - COD_IND_BEM: " & COD_IND_BEM & " TIPO_MOV:" & TIPO_MOV, Justificativa)
        Return True
    End Function

    Private Sub GravaJustificativa(ByVal Registro As String, ByVal Justificativa As String)
        Try
            Dim Leitora As New TORROREXFuncoes.DadosSPED(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
            Leitora.LEVAR_GravaLogOperacoes(Now(), Usuario, "CIAP", "E", Registro & " Justificativa: " & Justificativa)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

    ''' <summary>
    ''' Whether the month of Competencia lies within the inbox's CIAP validity (VerificaVigencia):
    ''' see DentroDaVigencia.
    ''' </summary>
    Public Function CompetenciaNaVigencia(ByVal Competencia As Date) As Boolean
        VerificaVigencia()
        Return DentroDaVigencia(VigenciaInicioCIAP, VigenciaFimCIAP, Competencia)
    End Function

    ''' <summary>
    ''' The month of Competencia is within the validity when it is not before the month of Inicio
    ''' nor after the month of Fim; an empty (or non-date) bound does not limit.
    ''' </summary>
    Public Shared Function DentroDaVigencia(ByVal Inicio As String, ByVal Fim As String, ByVal Competencia As Date) As Boolean
        Dim Mes As New Date(Competencia.Year, Competencia.Month, 1)
        If IsDate(Inicio) Then
            Dim DataInicio As Date = CDate(Inicio)
            If Mes < New Date(DataInicio.Year, DataInicio.Month, 1) Then Return False
        End If
        If IsDate(Fim) Then
            Dim DataFim As Date = CDate(Fim)
            If Mes > New Date(DataFim.Year, DataFim.Month, 1) Then Return False
        End If
        Return True
    End Function

    ''' <summary>The asset CodigoBem leaves the register's movement: its last movement becomes the disposal TIPO_MOV.</summary>
    Public Function RegistraBaixaBem() As Boolean
        Return ExecutarComandoCIAP("UPDATE Buffer_Bem SET Ultimo_TIPO_MOV = ? WHERE CaixaEntrada = ? AND CodigoBem = ?", TIPO_MOV, CaixaEntrada, CodigoBem)
    End Function

End Class