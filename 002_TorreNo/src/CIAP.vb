' Writes one month's rows for the inbox key CaixaEntrada in the G110 header table and its G126,
' G130, G140 and Buffer_Bem companions, all over a single OleDb connection built from the SPED
' connection string. The caller fills the public fields, at least CaixaEntrada, ANO, MES, the
' criterion and the amounts, then calls SalvarG110. "I" makes sure an empty header row exists for
' the period. "A" then fills that header, recomputes the G126 appropriation values, copies them to
' Buffer_Bem and prunes companion rows, all inside one transaction. DesfazerTransacao undoes that
' transaction when any step throws.
Imports System.Data.OleDb

Partial Public Class CIAP
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes

    ''' <summary>
    ''' DB, cmd and objTran are shared by every call; objTran is non-Nothing only while an "A" save
    ''' is in progress, and cmd.Transaction must mirror it or commands on the open transaction fail.
    ''' </summary>
    Private DB As New OleDbConnection
    Private cmd As New OleDbCommand
    Private objTran As OleDbTransaction
    Private DataSet As New DataSet
    Private dtAdapter As New OleDbDataAdapter
    Private RS As OleDbDataReader
    ''' <summary>
    ''' Reused buffer for each statement in turn; it always holds only the latest command text.
    ''' </summary>
    Private SQL As String
    Private ConnectionStringSPED As String = ""
    Private ConnectionStringCENTRALIZADOR As String = ""
    Private ConnectionStringMYGASGER As String = ""

    ''' <summary>
    ''' CaixaEntrada together with ANO and MES identify the period row in every statement built
    ''' below, so all three must be set before SalvarG110 is called.
    ''' </summary>
    Public CaixaEntrada As String = ""
    Public REG As String = ""
    Public DT_INI As String = ""
    Public DT_FIN As String = ""
    Public SALDO_IN_ICMS As String = ""
    Public SOM_PARC As String = ""
    Public VL_TRIB_EXP As String = ""
    Public VL_TOTAL As String = ""
    ''' <summary>
    ''' Held as a Double rather than a string, so it is passed straight to SQLDecimal in the G110
    ''' and G126 updates.
    ''' </summary>
    Public IND_PER_SAI As Double = 0
    Public ICMS_APROP As String = ""
    Public SOM_ICMS_OC As String = ""
    Public COD_IND_BEM As String = ""
    Public DT_MOV As String = ""
    Public TIPO_MOV As String = ""
    Public VL_IMOB_ICMS_OP As Decimal = 0
    Public VL_IMOB_ICMS_ST As Decimal = 0
    Public VL_IMOB_ICMS_FRT As Decimal = 0
    Public VL_IMOB_ICMS_DIF As Decimal = 0
    Public NUM_PARC As String = ""
    Public VL_PARC_PASS As Decimal = 0
    Public G126VL_PARC_PASS As Decimal = 0
    Public Usuario As String = ""
    Public OrigemCalculo As String = ""
    Public VL_TRIB_OC As Decimal = 0
    Public VL_PARC_APROP As Decimal = 0
    Public IND_EMIT As String = ""
    Public COD_PART As String = ""
    Public COD_MOD As String = ""
    Public SERIE As String = ""
    Public NUM_DOC As String = ""
    Public CHV_NFE_CTE As String = ""
    Public DT_DOC As String = ""
    Public DT_E_S As String = ""
    Public NUM_ITEM As String = ""
    Public COD_ITEM As String = ""
    Public NUM_DA As String = ""
    Public QTDE As String = ""
    Public UNID As String = ""
    Public NroLRE As String = ""
    Public FolhaLRE As String = ""
    Public DataInclusao As String = ""
    Public Ultima_ParcelaApropriada As String = ""
    Public Ultimo_TIPO_MOV As String = ""
    Public ParcelaInicial As String = ""
    Public TipoMovInicial As String = ""
    Public CodigoBem As String = ""
    Public Tipo As String = ""
    Public Descricao As String = ""
    Public DataImobilizacaoBem As String = ""
    Public CodigoBemPrincipal As String = ""
    Public NrParcelasApropriar As String = ""
    Public DescricaoUsoBem As String = ""
    Public VidaUtilMeses As String = ""
    Public ContaContabilBem As String = ""
    Public CentroCustoBem As String = ""
    Public DescricaoCentroCustoBem As String = ""
    Public DataInclusaoCentroCustoBem As String = ""
    Public Ultimo_Ano_Calculado As String = ""
    Public Ultimo_Mes_Calculado As String = ""
    Public Mes_Calculado_Usuario As String = ""
    Public Ano_Calculado_Usuario As String = ""
    ''' <summary>
    ''' "P" stores VL_TRIB_EXP, VL_TOTAL and IND_PER_SAI on the G110 header; "A" zeroes them there
    ''' and pushes them down to the G126 and Buffer_Bem rows instead; any other value leaves those
    ''' three header columns untouched.
    ''' </summary>
    Public CriterioPeriodoCalculoBlocoG As String = ""
    Public MES As String = ""
    Public ANO As String = ""
    Public AnoCompetencia As String = ""
    Public MesCompetencia As String = ""
    Public VigenciaInicioCIAP As String = ""
    Public VigenciaFimCIAP As String = ""

    ''' <summary>
    ''' Only the SPED string is bound to the connection; the other two strings are kept but nothing
    ''' shown here opens a connection with them.
    ''' </summary>
    Public Sub New(ByVal _ConnectionStringMYGASGER As String, ByVal _ConnectionStringCENTRALIZADOR As String, ByVal _ConnectionStringSPED As String, ByVal _CaixaEntrada As String)
        Me.ConnectionStringSPED = _ConnectionStringSPED
        Me.ConnectionStringCENTRALIZADOR = _ConnectionStringCENTRALIZADOR
        Me.ConnectionStringMYGASGER = _ConnectionStringMYGASGER
        Me.CaixaEntrada = _CaixaEntrada
        Me.DB.ConnectionString = ConnectionStringSPED
        Me.cmd.Connection = DB
    End Sub

    ''' <summary>
    ''' Returns True when the chosen action finishes; on any exception it rolls back, shows a
    ''' message box and returns False. Acao values other than "I" and "A" just open and close the
    ''' connection.
    ''' </summary>
    Public Function SalvarG110(ByVal Acao As String) As Boolean
        SalvarG110 = False
        Dim b As Boolean
        Try
            ' Opens only when closed because an earlier "I" call leaves the connection open for
            ' the "A" call that follows.
            If DB.State = ConnectionState.Closed Then DB.Open()

            If Acao = "I" Then
                ' Clears the period header only when no G125 row exists for that same inbox, year
                ' and month, so headers that already have movements are kept with their values.
                SQL = "delete G110 "
                SQL += " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                SQL += " and Ano = " & Funcoes.aspas(ANO)
                SQL += " and Mes = " & Funcoes.aspas(MES)
                SQL += " and not exists (select 1 from G125 b where G110.CaixaEntrada = b.CaixaEntrada"
                SQL += "                 and G110.Ano = b.Ano"
                SQL += "                 and G110.Mes = b.Mes)"
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

                ' The existence check runs after the delete, so b is True only for a header the
                ' delete kept, and the insert below never creates a duplicate.
                SQL = "select 1 from G110 b with (nolock)"
                SQL += " where b.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                SQL += " and b.Ano = " & Funcoes.aspas(ANO)
                SQL += " and b.Mes = " & Funcoes.aspas(MES)
                cmd.CommandText = SQL
                RS = cmd.ExecuteReader
                b = RS.Read
                RS.Close()

                If Not b Then
                    SQL = "INSERT INTO G110("
                    SQL += "CaixaEntrada,"
                    SQL += "ANO,"
                    SQL += "MES"
                    SQL += ") values ("
                    SQL += Funcoes.aspas(CaixaEntrada) & ","
                    SQL += Funcoes.aspas(ANO) & ","
                    SQL += Funcoes.aspas(MES) & ")"
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()
                End If
            End If

            If Acao = "A" Then
                ' Everything from here up to Commit is one unit; a failure in any statement rolls
                ' back all earlier updates and deletes of this save.
                objTran = DB.BeginTransaction()
                cmd.Transaction = objTran
                ' DT_INI is parsed as day/month/year under the current culture; DT_FIN adds one
                ' month and subtracts one day, so MES = 2 in a leap year gives the 29th as the
                ' last day.
                DT_INI = CDate("01" + "/" + MES + "/" + ANO)
                DT_FIN = CDate(DT_INI).AddMonths(1).AddDays(-1)

                SQL = "update G110 set "
                SQL += "DT_INI = " & Funcoes.aspas(Format(CDate(DT_INI), "yyyy/MM/dd")) & ","
                SQL += "DT_FIN = " & Funcoes.aspas(Format(CDate(DT_FIN), "yyyy/MM/dd")) & ","
                SQL += "SALDO_IN_ICMS = " + Funcoes.SQLDecimal(SALDO_IN_ICMS) + ","
                SQL += "SOM_PARC = " + Funcoes.SQLDecimal(SOM_PARC) + ","
                If CriterioPeriodoCalculoBlocoG = "P" Then
                    SQL += "VL_TRIB_EXP = " + Funcoes.SQLDecimal(VL_TRIB_EXP) + ","
                    SQL += "VL_TOTAL = " + Funcoes.SQLDecimal(VL_TOTAL) + ","
                    SQL += "IND_PER_SAI = " + Funcoes.SQLDecimal(IND_PER_SAI) + ","
                ElseIf CriterioPeriodoCalculoBlocoG = "A" Then
                    SQL += "VL_TRIB_EXP = 0,"
                    SQL += "VL_TOTAL = 0,"
                    SQL += "IND_PER_SAI = 0,"
                End If
                SQL += "ICMS_APROP = " + Funcoes.SQLDecimal(ICMS_APROP)

                SQL += " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                SQL += " and Ano = " & Funcoes.aspas(ANO)
                SQL += " and Mes = " & Funcoes.aspas(MES)
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

                ' With "A", every G126 row of the period gets VL_PARC_APROP = VL_PARC_PASS times
                ' the field IND_PER_SAI, e.g. 100 times 0.75 gives 75; otherwise each row uses its
                ' own stored IND_PER_SAI.
                If CriterioPeriodoCalculoBlocoG = "A" Then
                    SQL = "update G126 "
                    SQL += "set VL_TOTAL = " + Funcoes.SQLDecimal(VL_TOTAL) + ","
                    SQL += " IND_PER_SAI = " + Funcoes.SQLDecimal(IND_PER_SAI) + ","
                    SQL += " VL_PARC_APROP = (VL_PARC_PASS * " + Funcoes.SQLDecimal(IND_PER_SAI) + "),"
                    SQL += " VL_TRIB_OC = " + Funcoes.SQLDecimal(VL_TRIB_EXP)

                    SQL += " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                    SQL += " and Ano = " & Funcoes.aspas(ANO)
                    SQL += " and Mes = " & Funcoes.aspas(MES)
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()
                Else
                    SQL = "update G126 "
                    SQL += "set VL_PARC_APROP = (VL_PARC_PASS * IND_PER_SAI)"
                    SQL += " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                    SQL += " and Ano = " & Funcoes.aspas(ANO)
                    SQL += " and Mes = " & Funcoes.aspas(MES)
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()
                End If

                ' Rows with NUM_PARC = 0 are zeroed after the multiplication, so they contribute
                ' nothing to SOM_ICMS_OC below.
                SQL = "update G126 "
                SQL += " set VL_TOTAL = 0,"
                SQL += " IND_PER_SAI = 0,"
                SQL += " VL_PARC_APROP = 0,"
                SQL += " VL_TRIB_OC = 0"
                SQL += " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                SQL += " and Ano = " & Funcoes.aspas(ANO)
                SQL += " and Mes = " & Funcoes.aspas(MES)
                SQL += " and NUM_PARC = 0"
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

                ' Copies each asset's G125 values and the just-recomputed G126 appropriation into
                ' Buffer_Bem, matching on inbox, asset code, year and month. G125 rows with
                ' TIPO_MOV BA, AT, PE or OT are skipped. VL_PARC_PASS prefers the G125 value when
                ' it is positive, else the G126 value read before the zeroing below.
                SQL = "update Buffer_Bem set "
                SQL += " VL_IMOB_ICMS_OP    = g1.VL_IMOB_ICMS_OP, "
                SQL += " VL_IMOB_ICMS_ST    = g1.VL_IMOB_ICMS_ST, "
                SQL += " VL_IMOB_ICMS_FRT   = g1.VL_IMOB_ICMS_FRT, "
                SQL += " VL_IMOB_ICMS_DIF   = g1.VL_IMOB_ICMS_DIF, "
                SQL += " VL_PARC_PASS       = case when g1.VL_PARC_PASS > 0 then g1.VL_PARC_PASS else g2.VL_PARC_PASS end, "
                If CriterioPeriodoCalculoBlocoG = "A" Then
                    SQL += " VL_TOTAL = " + Funcoes.SQLDecimal(VL_TOTAL) + ","
                    SQL += " IND_PER_SAI = " + Funcoes.SQLDecimal(IND_PER_SAI) + ","
                    SQL += " VL_TRIB_OC = " + Funcoes.SQLDecimal(VL_TRIB_EXP) + ","
                End If
                SQL += " VL_PARC_APROP      = g2.VL_PARC_APROP "
                SQL += " from G125 g1, g126 g2 "
                SQL += " where Buffer_Bem.CaixaEntrada = g1.CaixaEntrada and Buffer_Bem.CaixaEntrada = g2.CaixaEntrada "
                SQL += " and Buffer_Bem.CodigoBem = g1.COD_IND_BEM and Buffer_Bem.CodigoBem = g2.COD_IND_BEM "
                SQL += " and g1.CaixaEntrada = g2.CaixaEntrada "
                SQL += " and g1.Ano = g2.Ano "
                SQL += " and g1.Mes = g2.Mes "
                SQL += " and g1.TIPO_MOV not in ('BA','AT','PE','OT') "
                SQL += " and g1.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                SQL += " and g1.Ano = " & Funcoes.aspas(ANO) & " and g1.Mes = " & Funcoes.aspas(MES)
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

                ' Must follow the Buffer_Bem copy; running it earlier would make the fallback read
                ' zero for rows with NUM_PARC = 0.
                SQL = "update G126 "
                SQL += " set  VL_PARC_PASS = 0"
                SQL += " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                SQL += " and Ano = " & Funcoes.aspas(ANO)
                SQL += " and Mes = " & Funcoes.aspas(MES)
                SQL += " and NUM_PARC = 0"
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

                ' Recomputes the header total from all G126 rows of the period; with no G126 rows
                ' the SUM yields NULL rather than zero.
                SQL = " UPDATE G110"
                SQL += " set SOM_ICMS_OC     = ( SELECT SUM(VL_PARC_APROP)"
                SQL += "                     FROM G126 b WHERE G110.Ano=b.Ano AND G110.Mes=b.Mes AND G110.CaixaEntrada=b.CaixaEntrada)"
                SQL += " WHERE CaixaEntrada=" & Funcoes.aspas(CaixaEntrada)
                SQL += " AND ANO=" & Funcoes.aspas(ANO)
                SQL += " AND MES=" & Funcoes.aspas(MES)
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

                ' Removes only the IM rows with NUM_PARC = 0, after the sum, whose appropriation
                ' was already zeroed above.
                SQL = "delete G126 "
                SQL += " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                SQL += " and Ano = " & Funcoes.aspas(ANO)
                SQL += " and Mes = " & Funcoes.aspas(MES)
                SQL += " and TIPO_MOV = 'IM' and NUM_PARC = 0"
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

                ' G130 and G140 keep only rows with TIPO_MOV MC, IM, IA or AT for the period; all
                ' others are deleted.
                SQL = "delete G130 "
                SQL += " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                SQL += " and Ano = " & Funcoes.aspas(ANO)
                SQL += " and Mes = " & Funcoes.aspas(MES)
                SQL += " and TIPO_MOV not in ('MC','IM','IA','AT')"
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

                SQL = "delete G140 "
                SQL += " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                SQL += " and Ano = " & Funcoes.aspas(ANO)
                SQL += " and Mes = " & Funcoes.aspas(MES)
                SQL += " and TIPO_MOV not in ('MC','IM','IA','AT')"
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

                ' The transaction is cleared from cmd after commit so later statements on the
                ' shared command do not point at a finished transaction.
                objTran.Commit()
                objTran = Nothing
                cmd.Transaction = Nothing
            End If

            SalvarG110 = True
        Catch ex As OleDbException
            DesfazerTransacao()
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")
        Catch ex As Exception
            DesfazerTransacao()
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")
        Finally
            ' The connection stays open after "I" for reuse by the next call and is closed after
            ' any other action, even after a failure.
            If Acao <> "I" Then
                If DB.State = ConnectionState.Open Then DB.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Rolls back the pending transaction, ignoring any rollback error, then clears objTran and
    ''' cmd.Transaction so the shared command can run again; it does nothing when no transaction is
    ''' active, as in the "I" path.
    ''' </summary>
    Private Sub DesfazerTransacao()
        If objTran IsNot Nothing Then
            Try
                objTran.Rollback()
            Catch
            End Try
            objTran = Nothing
            cmd.Transaction = Nothing
        End If
    End Sub
End Class
