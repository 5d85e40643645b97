''' <summary>
''' Contribuição previdenciária sobre a receita bruta (CPRB), registers P100 and P200 of the
''' EFD-Contribuições, for one inbox and month. P100 holds one row per economic activity code
''' (COD_ATIV_ECON): total revenue of the establishment, revenue of the activity, exclusions, base,
''' rate and contribution; P200 consolidates the month (total contribution, adjustments, amount due).
''' frmP100 and RFDP100Nova read, save, recalculate and delete them.
''' </summary>
Public Class P100

    Protected DB As New OleDb.OleDbConnection
    Protected cmd As New OleDb.OleDbCommand
    Protected SQL As String
    Protected ConnectionStringSPED As String = ""
    Protected ConnectionStringCENTRALIZADOR As String = ""
    Protected ConnectionStringMYGASGER As String = ""
    Protected CaixaEntrada As String = ""

    ''' <summary>The combo line that stands for the sum of every activity of the month.</summary>
    Public Const LinhaTotal As String = "<total>"

    Public REG As String = "", MES As String = "", ANO As String = "", COD_ATIV_ECON As String = "", Atividade As String = ""
    Public VL_REC_TOT_EST As String = "0", VL_REC_ATIV_ESTAB As String = "0", VL_EXC As String = "0", VL_BC_CONT As String = "0",
           ALIQ_CONT As String = "0", VL_CONT_APU As String = "0"
    Public VL_REC_NAO_DESONE As String = "0", VL_DEDUCAO_REC_NAO_DESONE As String = "0", VL_DEDUCAO_REC_BRUTA As String = "0"

    Public Sub New(ByVal _ConnectionStringMYGASGER As String,
                   ByVal _ConnectionStringCENTRALIZADOR As String, ByVal _ConnectionStringSPED As String,
                   ByVal _CaixaEntrada As String)
        ConnectionStringSPED = _ConnectionStringSPED
        ConnectionStringCENTRALIZADOR = _ConnectionStringCENTRALIZADOR
        ConnectionStringMYGASGER = _ConnectionStringMYGASGER
        CaixaEntrada = _CaixaEntrada
        DB.ConnectionString = ConnectionStringCENTRALIZADOR
        If ConnectionStringSPED.Trim.Length > 0 Then
            DB.ConnectionString = ConnectionStringSPED
        End If
        cmd.Connection = DB
    End Sub

#Region " REGRAS "

    ''' <summary>Base of the contribution: revenue of the activity less its exclusions.</summary>
    Public Shared Function BaseCalculo(ByVal VL_REC_ATIV_ESTAB As Double, ByVal VL_EXC As Double) As Double
        Return Math.Round(VL_REC_ATIV_ESTAB - VL_EXC, 2)
    End Function

    ''' <summary>Contribution of the activity: base times the rate (in percent).</summary>
    Public Shared Function ContribuicaoApurada(ByVal VL_BC_CONT As Double, ByVal ALIQ_CONT As Double) As Double
        Return Math.Round(VL_BC_CONT * ALIQ_CONT / 100, 2)
    End Function

    ''' <summary>P200: contribution due is the total found less reductions plus additions.</summary>
    Public Shared Function ContribuicaoDevida(ByVal VL_TOT_CONT_APU As Double, ByVal VL_TOT_AJ_REDUC As Double, ByVal VL_TOT_AJ_ACRES As Double) As Double
        Return Math.Round(VL_TOT_CONT_APU - VL_TOT_AJ_REDUC + VL_TOT_AJ_ACRES, 2)
    End Function

    ''' <summary>
    ''' The lines of the activity combo: an empty line, the "&lt;total&gt;" line, then one line per
    ''' activity code of the month (the screens read the code from the first 8 characters).
    ''' </summary>
    Public Shared Sub PreencheAtividades(ByVal cmb As ToolStripComboBox, ByVal Atividades As IEnumerable(Of String))
        Dim Selecionada As String = cmb.Text
        cmb.Items.Clear()
        cmb.Items.Add("")
        cmb.Items.Add(LinhaTotal)
        For Each Ativ As String In Atividades
            If Ativ.Trim.Length > 0 And Not cmb.Items.Contains(Ativ.Trim) Then cmb.Items.Add(Ativ.Trim)
        Next
        ' The empty line is not selected again: that would reload the screen, which refills the
        ' combo once more.
        If Selecionada.Length > 0 AndAlso cmb.Items.Contains(Selecionada) Then cmb.SelectedItem = Selecionada
    End Sub

    Private Shared Function Valor(ByVal Texto As String) As Double
        Return TORROREXFuncoes.TORROREXMonitorFuncoes.MyVal(Texto)
    End Function

#End Region

#Region " BANCO "

    ''' <summary>Name of the procedure that fills P100 for the inbox and month.</summary>
    Protected Overridable ReadOnly Property ProcedureCalculo As String
        Get
            Return "PrTORROREXGadgetCalculaP100"
        End Get
    End Property

    Protected Sub AbreConexao()
        If DB.State = ConnectionState.Closed Then DB.Open()
    End Sub

    Protected Sub FechaConexao()
        If DB.State = ConnectionState.Open Then DB.Close()
    End Sub

    Protected Sub ParametrosCompetencia()
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@CaixaEntrada", CaixaEntrada)
        cmd.Parameters.AddWithValue("@Ano", ANO)
        cmd.Parameters.AddWithValue("@Mes", MES)
    End Sub

    ''' <summary>
    ''' Recalculates P100 of the month: the saved rows are removed and the procedure fills them
    ''' again from the month's revenue; then base and contribution of every row are worked out.
    ''' ManterValoresSalvos "S" keeps the rows already saved (only those without one are filled).
    ''' </summary>
    Public Overridable Function CalculaP100(Optional ByVal ManterValoresSalvos As String = "N") As Boolean
        CalculaP100 = False
        Dim Tran As OleDb.OleDbTransaction = Nothing
        Try
            AbreConexao()
            Tran = DB.BeginTransaction
            cmd.Transaction = Tran

            If ManterValoresSalvos <> "S" Then
                SQL = "DELETE FROM P100 WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ?"
                ParametrosCompetencia()
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()
            End If

            SQL = "EXEC " & ProcedureCalculo & " ?, ?, ?"
            ParametrosCompetencia()
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            SQL = "UPDATE P100 SET REG = 'P100', VL_BC_CONT = VL_REC_ATIV_ESTAB - VL_EXC," &
                  " VL_CONT_APU = ROUND((VL_REC_ATIV_ESTAB - VL_EXC) * ALIQ_CONT / 100, 2)" &
                  " WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ?"
            ParametrosCompetencia()
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            Tran.Commit()
            CalculaP100 = True
        Catch ex As OleDb.OleDbException
            If Tran IsNot Nothing Then Tran.Rollback()
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            cmd.Transaction = Nothing
            FechaConexao()
        End Try
    End Function

    ''' <summary>
    ''' Modo "S" consolidates the month's P100 rows into its P200 row (total contribution, the
    ''' adjustments kept, amount due); both modes then fill the activity combo with the month's
    ''' activity codes (restricted to Atividade when it is set).
    ''' </summary>
    Public Function CalculaP200(ByVal cmbCOD_ATIV_ECON As ToolStripComboBox, ByVal Modo As String) As Boolean
        CalculaP200 = False
        Try
            AbreConexao()

            If Modo = "S" Then
                Dim TotalApurado As Double = 0, Reducoes As Double = 0, Acrescimos As Double = 0
                Dim Existe As Boolean = False

                SQL = "SELECT ISNULL(SUM(VL_CONT_APU), 0) FROM P100 (nolock) WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ?"
                ParametrosCompetencia()
                cmd.CommandText = SQL
                TotalApurado = Valor(cmd.ExecuteScalar.ToString)

                SQL = "SELECT VL_TOT_AJ_REDUC, VL_TOT_AJ_ACRES FROM P200 (nolock) WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ?"
                ParametrosCompetencia()
                cmd.CommandText = SQL
                Using RS As OleDb.OleDbDataReader = cmd.ExecuteReader
                    If RS.Read Then
                        Existe = True
                        Reducoes = Valor(RS("VL_TOT_AJ_REDUC").ToString)
                        Acrescimos = Valor(RS("VL_TOT_AJ_ACRES").ToString)
                    End If
                End Using

                If Existe Then
                    SQL = "UPDATE P200 SET VL_TOT_CONT_APU = ?, VL_TOT_CONT_DEV = ? WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ?"
                Else
                    SQL = "INSERT INTO P200 (VL_TOT_CONT_APU, VL_TOT_CONT_DEV, CaixaEntrada, Ano, Mes, REG, PER_REF, VL_TOT_AJ_REDUC, VL_TOT_AJ_ACRES)" &
                          " VALUES (?, ?, ?, ?, ?, 'P200', ?, 0, 0)"
                End If
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@VL_TOT_CONT_APU", TotalApurado)
                cmd.Parameters.AddWithValue("@VL_TOT_CONT_DEV", ContribuicaoDevida(TotalApurado, Reducoes, Acrescimos))
                cmd.Parameters.AddWithValue("@CaixaEntrada", CaixaEntrada)
                cmd.Parameters.AddWithValue("@Ano", ANO)
                cmd.Parameters.AddWithValue("@Mes", MES)
                If Not Existe Then cmd.Parameters.AddWithValue("@PER_REF", MES & ANO)
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()
            End If

            SQL = "SELECT DISTINCT COD_ATIV_ECON FROM P100 (nolock) WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ?"
            ParametrosCompetencia()
            If Atividade.Trim.Length > 0 Then
                SQL &= " AND COD_ATIV_ECON = ?"
                cmd.Parameters.AddWithValue("@COD_ATIV_ECON", Atividade.Trim)
            End If
            SQL &= " ORDER BY COD_ATIV_ECON"
            cmd.CommandText = SQL
            Dim Atividades As New List(Of String)
            Using RS As OleDb.OleDbDataReader = cmd.ExecuteReader
                While RS.Read
                    Atividades.Add(RS("COD_ATIV_ECON").ToString.Trim)
                End While
            End Using
            PreencheAtividades(cmbCOD_ATIV_ECON, Atividades)

            CalculaP200 = True
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            FechaConexao()
        End Try
    End Function

    ''' <summary>
    ''' Loads the figures of COD_ATIV_ECON for the month; for "&lt;total&gt;" the sums of every
    ''' activity (the total revenue of the establishment and the non-relieved figures once, as they
    ''' repeat on each row). A month without rows loads zeros.
    ''' </summary>
    Public Function BuscaValoresP100() As Boolean
        BuscaValoresP100 = False
        Try
            AbreConexao()
            If COD_ATIV_ECON = LinhaTotal Then
                SQL = "SELECT VL_REC_TOT_EST = MAX(VL_REC_TOT_EST), VL_REC_ATIV_ESTAB = SUM(VL_REC_ATIV_ESTAB), VL_EXC = SUM(VL_EXC)," &
                      " VL_BC_CONT = SUM(VL_BC_CONT), ALIQ_CONT = MAX(ALIQ_CONT), VL_CONT_APU = SUM(VL_CONT_APU)," &
                      " VL_REC_NAO_DESONE = MAX(VL_REC_NAO_DESONE), VL_DEDUCAO_REC_NAO_DESONE = MAX(VL_DEDUCAO_REC_NAO_DESONE)," &
                      " VL_DEDUCAO_REC_BRUTA = MAX(VL_DEDUCAO_REC_BRUTA)" &
                      " FROM P100 (nolock) WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ?"
                ParametrosCompetencia()
            Else
                SQL = "SELECT VL_REC_TOT_EST, VL_REC_ATIV_ESTAB, VL_EXC, VL_BC_CONT, ALIQ_CONT, VL_CONT_APU," &
                      " VL_REC_NAO_DESONE, VL_DEDUCAO_REC_NAO_DESONE, VL_DEDUCAO_REC_BRUTA" &
                      " FROM P100 (nolock) WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ? AND COD_ATIV_ECON = ?"
                ParametrosCompetencia()
                cmd.Parameters.AddWithValue("@COD_ATIV_ECON", COD_ATIV_ECON)
            End If
            cmd.CommandText = SQL
            Using RS As OleDb.OleDbDataReader = cmd.ExecuteReader
                If RS.Read Then
                    VL_REC_TOT_EST = Campo(RS("VL_REC_TOT_EST"))
                    VL_REC_ATIV_ESTAB = Campo(RS("VL_REC_ATIV_ESTAB"))
                    VL_EXC = Campo(RS("VL_EXC"))
                    VL_BC_CONT = Campo(RS("VL_BC_CONT"))
                    ALIQ_CONT = Campo(RS("ALIQ_CONT"))
                    VL_CONT_APU = Campo(RS("VL_CONT_APU"))
                    VL_REC_NAO_DESONE = Campo(RS("VL_REC_NAO_DESONE"))
                    VL_DEDUCAO_REC_NAO_DESONE = Campo(RS("VL_DEDUCAO_REC_NAO_DESONE"))
                    VL_DEDUCAO_REC_BRUTA = Campo(RS("VL_DEDUCAO_REC_BRUTA"))
                End If
            End Using
            BuscaValoresP100 = True
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            FechaConexao()
        End Try
    End Function

    ''' <summary>A database value as the screens read it: empty (NULL) becomes "0".</summary>
    Private Shared Function Campo(ByVal Dado As Object) As String
        If IsDBNull(Dado) OrElse Dado.ToString.Trim.Length = 0 Then Return "0"
        Return Dado.ToString.Trim
    End Function

    ''' <summary>Saves exclusions, base and contribution shown on screen for COD_ATIV_ECON.</summary>
    Public Function SalvarAlteracaoP100() As Boolean
        SalvarAlteracaoP100 = False
        Try
            AbreConexao()
            SQL = "UPDATE P100 SET VL_EXC = ?, VL_BC_CONT = ?, VL_CONT_APU = ?" &
                  " WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ? AND COD_ATIV_ECON = ?"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@VL_EXC", Valor(VL_EXC))
            cmd.Parameters.AddWithValue("@VL_BC_CONT", Valor(VL_BC_CONT))
            cmd.Parameters.AddWithValue("@VL_CONT_APU", Valor(VL_CONT_APU))
            cmd.Parameters.AddWithValue("@CaixaEntrada", CaixaEntrada)
            cmd.Parameters.AddWithValue("@Ano", ANO)
            cmd.Parameters.AddWithValue("@Mes", MES)
            cmd.Parameters.AddWithValue("@COD_ATIV_ECON", COD_ATIV_ECON)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            SalvarAlteracaoP100 = True
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            FechaConexao()
        End Try
    End Function

    ''' <summary>Deletes the whole block P (P100 and P200) of the month.</summary>
    Public Function ExcluirBlocoP() As Boolean
        ExcluirBlocoP = False
        Try
            AbreConexao()
            For Each Tabela As String In {"P100", "P200"}
                SQL = "DELETE FROM " & Tabela & " WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ?"
                ParametrosCompetencia()
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()
            Next
            ExcluirBlocoP = True
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            FechaConexao()
        End Try
    End Function

#End Region

End Class

''' <summary>
''' The P100 calculation of RFDP100Nova: the same registers, filled by the procedure that also
''' keeps the revenue detail per origin (gross revenue, revenue per activity, exclusions) that
''' RFDP100Detalhes lists.
''' </summary>
Public Class P100_Nova
    Inherits P100

    Public Sub New(ByVal _ConnectionStringMYGASGER As String,
                   ByVal _ConnectionStringCENTRALIZADOR As String, ByVal _ConnectionStringSPED As String,
                   ByVal _CaixaEntrada As String)
        MyBase.New(_ConnectionStringMYGASGER, _ConnectionStringCENTRALIZADOR, _ConnectionStringSPED, _CaixaEntrada)
    End Sub

    Protected Overrides ReadOnly Property ProcedureCalculo As String
        Get
            Return "PrTORROREXGadgetCalculaP100Detalhado"
        End Get
    End Property

End Class
