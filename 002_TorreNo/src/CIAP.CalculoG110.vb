' Computes the monthly ICMS apportionment for fixed assets (records G110, G125, G126, G130 and
' G140) for the period in MES and ANO and the company in CaixaEntrada. It first sums operation
' values returned by PrTORROREXGadgetGia into a total and a numerator. It turns those into the
' ratio IND_PER_SAI and the appropriated amount, and stores them through SalvarG110. When the
' detail output total is positive, it rolls the pending assets in Buffer_Bem forward into the
' period's records, repeating until none remains or a stop condition is met; otherwise it deletes
' the period's G125 and G126 rows. Every statement runs through the shared DB connection, cmd and
' RS, and the temp tables #t and #b live on that session.
Option Strict Off
Option Explicit On

Imports TORROREXFuncoes
Imports System.Data.OleDb
Imports RaldaTor
Imports RaldaTor.ModSQL
Imports RaldaTor.ModConstante

Partial Public Class CIAP

#Region "G110 Cálculo do ICMS de Imobilizado - ICMS TOTAL APROPRIADO"

    ''' <summary>
    ''' CriterioPeriodoCalculoBlocoG picks the month whose fiscal movement feeds the ratio: "P" uses
    ''' MES/ANO itself and "A" the month before it. The asset rollout below also branches on these
    ''' two values. The period, CaixaEntrada and Usuario come from class state and must be set
    ''' before the call.
    ''' </summary>
    Sub CalcularG110(ByVal CriterioPeriodoCalculoBlocoG As String,
                     ByVal MySettingsEstaServidorHistorico As String
                     )


        ' When the flag is "S" the method returns before opening the connection, so no G110, G125,
        ' G126, G130 or G140 rows and no Buffer_Bem state are touched.
        If MySettingsEstaServidorHistorico = "S" Then
            Exit Sub
        End If


        Try


            ' The connection is shared class state and may already be open; the Finally block
            ' closes it on every exit path, including the early Exit Sub statements.
            If DB.State = ConnectionState.Closed Then DB.Open()

            ' CommandTimeout is in seconds; the same command object runs every statement below,
            ' including the multi-statement batches, so each one gets up to 60 seconds.
            cmd.CommandTimeout = 60

            '-- mês anterior ao período informado ---------------
            Dim dtPeriAnt As Date = CDate("01/" & MES & "/" & ANO).AddMonths(-1)
            ' The date string is built day-first, so CDate reads it correctly only under a
            ' day/month culture. AddMonths handles the year boundary: for MES "01" the previous
            ' month is "12" of ANO minus one, and these padded strings are what the "A" criterion
            ' sends as @Mes and @Ano.
            Dim MesAnt As String = Format(dtPeriAnt.Month, "00")
            Dim AnoAnt As String = Format(dtPeriAnt.Year, "0000")

            '-- mês posterior ao período informado --------------
            Dim dtPeriPos As Date = CDate("01/" & MES & "/" & ANO).AddMonths(+1)
            ' The following month feeds the Ano, Mes and DT_MOV columns of the #b staging rows;
            ' for MES "12" it becomes "01" of the next year.
            Dim MesPos As String = Format(dtPeriPos.Month, "00")
            Dim AnoPos As String = Format(dtPeriPos.Year, "0000")

            ' All four running figures are kept as strings formatted with "#0.00"; each addition
            ' converts back through Val, so the representation must stay parseable after every
            ' step.
            Dim ICMS_TRIB As String = ""
            Dim ICMS_REDUC As String = ""
            Dim WRK_ICMS_OP As String = ""
            Dim WRK_ICMS_FRT As String = ""

            '-- calcula ICMS (CFOP com impostos / CST com impostos) até manter saldo de ICMS ----------------
            ICMS_TRIB = "0"

            ' First pass: summary call (@Funcao 'T') for the "S" type. Its rows are matched by
            ' CFOP alone and their ValorOperacao summed, producing the total that becomes VL_TOTAL
            ' once the input amounts are subtracted.
            SQL = "exec PrTORROREXGadgetGia "
            SQL += "@CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & ","
            SQL += "@Funcao = 'T',"
            SQL += "@Tipo = " & Funcoes.aspas("S")

            ' Here any value other than "A" uses the informed period, while the later calls append
            ' @Ano and @Mes only for "P" or "A".
            If CriterioPeriodoCalculoBlocoG = "A" Then
                SQL += ", @Ano = " & Funcoes.aspas(AnoAnt)
                SQL += ", @Mes = " & Funcoes.aspas(MesAnt)
            Else
                SQL += ", @Ano = " & Funcoes.aspas(ANO)
                SQL += ", @Mes = " & Funcoes.aspas(MES)
            End If

            cmd.CommandText = SQL

            RS = cmd.ExecuteReader
            Do While RS.Read

                ' CFOP is trimmed before comparison; rows with any other CFOP are ignored, so an
                ' empty or non-matching result leaves ICMS_TRIB at "0".
                If RS("CFOP").ToString.Trim = "5102" Or
                   RS("CFOP").ToString.Trim = "5405" Or
                   RS("CFOP").ToString.Trim = "6102" Or
                   RS("CFOP").ToString.Trim = "6404" Or
                   RS("CFOP").ToString.Trim = "6403" Or
                   RS("CFOP").ToString.Trim = "5120" Or
                   RS("CFOP").ToString.Trim = "6120" Then

                    ' Format with "#0.00" follows the current culture, so on a comma-decimal
                    ' system the string reads "1250,50"; Val accepts only a period, hence the
                    ' Replace before every Val. Example: "1000,00" plus a row of "250,5" gives
                    ' 1250.50, rounded to two places at each step.
                    ICMS_TRIB = Format(Val(ICMS_TRIB.Replace(",", ".")) +
                                Val(RS("ValorOperacao").ToString.Trim.Replace(",", ".")), "#0.00")
                End If
            Loop
            RS.Close()

            ' Second pass: the same summary call for the "E" type, summing ValorOperacao for a
            ' separate CFOP list into ICMS_REDUC, which is then subtracted from the first total.
            ICMS_REDUC = "0"

            SQL = "exec PrTORROREXGadgetGia "
            SQL += "@CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & ","
            SQL += "@Funcao = 'T',"
            SQL += "@Tipo = " & Funcoes.aspas("E") & ","

            ' The parameter list already ends with a comma here, so the period is appended without
            ' a leading one, unlike the first call.
            If CriterioPeriodoCalculoBlocoG = "P" Then
                SQL += "@Ano = " & Funcoes.aspas(ANO) & ","
                SQL += "@Mes = " & Funcoes.aspas(MES)
            ElseIf CriterioPeriodoCalculoBlocoG = "A" Then
                SQL += "@Ano = " & Funcoes.aspas(AnoAnt) & ","
                SQL += "@Mes = " & Funcoes.aspas(MesAnt)
            End If

            cmd.CommandText = SQL

            RS = cmd.ExecuteReader
            Do While RS.Read

                ' Only these four input CFOPs count; every other row is skipped.
                If RS("CFOP").ToString.Trim = "1202" Or
                   RS("CFOP").ToString.Trim = "1411" Or
                   RS("CFOP").ToString.Trim = "2202" Or
                   RS("CFOP").ToString.Trim = "2411" Then

                    ICMS_REDUC = Format(Val(ICMS_REDUC.Replace(",", ".")) +
                                 Val(RS("ValorOperacao").ToString.Trim.Replace(",", ".")), "#0.00")
                End If
            Loop
            RS.Close()

            ' The input amount is subtracted only when the output total is positive. Example:
            ' 1000.00 output and 200.00 input give WRK_ICMS_OP 800.00; with 0.00 output the result
            ' stays 0.00 whatever the input sum.
            If Val(ICMS_TRIB.Replace(",", ".")) > 0 Then
                WRK_ICMS_OP = Format(Val(ICMS_TRIB.Replace(",", ".")) - Val(ICMS_REDUC.Replace(",", ".")), "#0.00")
            Else
                WRK_ICMS_OP = Format(Val(ICMS_TRIB.Replace(",", ".")), "#0.00")
            End If

            ' A negative difference is floored at 0.00. For example, 100.00 output against 300.00
            ' input gives -200.00, which is replaced. This value becomes VL_TOTAL, the divisor of
            ' IND_PER_SAI.
            If Val(WRK_ICMS_OP) < 0 Then WRK_ICMS_OP = Format(0, "#0.00")

            ' Detail passes (@Funcao 'D') now rebuild ICMS_TRIB from scratch, one call per CFOP.
            ' This second ICMS_TRIB, not the summary total above, is what later decides whether
            ' the asset rollout runs.
            ICMS_TRIB = "0"
            SQL = "exec PrTORROREXGadgetGia "
            SQL += "@CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & ","
            SQL += "@Funcao = 'D',"
            SQL += "@Tipo = " & Funcoes.aspas("S") & ","
            SQL += "@CFOP = " & Funcoes.aspas("5102") & ","

            If CriterioPeriodoCalculoBlocoG = "P" Then
                SQL += "@Ano = " & Funcoes.aspas(ANO) & ","
                SQL += "@Mes = " & Funcoes.aspas(MES)
            ElseIf CriterioPeriodoCalculoBlocoG = "A" Then
                SQL += "@Ano = " & Funcoes.aspas(AnoAnt) & ","
                SQL += "@Mes = " & Funcoes.aspas(MesAnt)
            End If

            cmd.CommandText = SQL

            RS = cmd.ExecuteReader
            Do While RS.Read

                ' The CST is trimmed and its second and third characters compared, so "040" and
                ' "041" match. A code shorter than two characters yields an empty Mid result and
                ' matches neither branch. For these codes the full ValorOperacao is added.
                If Mid(RS("CST").ToString.Trim, 2, 2) = "40" Or
                   Mid(RS("CST").ToString.Trim, 2, 2) = "41" Then
                    ICMS_TRIB = Format(Val(ICMS_TRIB.Replace(",", ".")) +
                                Val(RS("ValorOperacao").ToString.Trim.Replace(",", ".")), "#0.00")

                ElseIf Mid(RS("CST").ToString.Trim, 2, 2) = "20" Or
                       Mid(RS("CST").ToString.Trim, 2, 2) = "90" Then '-- trib com red de base
                    ' For the other two CST pairs only ValorReducao, not the operation value, is
                    ' added to the running total.
                    ICMS_TRIB = Format(Val(ICMS_TRIB.Replace(",", ".")) +
                                Val(RS("ValorReducao").ToString.Trim.Replace(",", ".")), "#0.00")
                End If
            Loop
            RS.Close()

            '-- exportação não possui o mesmo CST com tributação
            SQL = "exec PrTORROREXGadgetGia "
            ' Same CST rule for CFOP 6102, adding to the same ICMS_TRIB, so the four output CFOPs
            ' accumulate into a single figure.
            SQL += "@CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & ","
            SQL += "@Funcao = 'D',"
            SQL += "@Tipo = " & Funcoes.aspas("S") & ","
            SQL += "@CFOP = " & Funcoes.aspas("6102") & ","

            If CriterioPeriodoCalculoBlocoG = "P" Then
                SQL += "@Ano = " & Funcoes.aspas(ANO) & ","
                SQL += "@Mes = " & Funcoes.aspas(MES)
            ElseIf CriterioPeriodoCalculoBlocoG = "A" Then
                SQL += "@Ano = " & Funcoes.aspas(AnoAnt) & ","
                SQL += "@Mes = " & Funcoes.aspas(MesAnt)
            End If
            '-- exportação eu só consigo filtrar pelo CFOP, não tem CST que seja trib
            cmd.CommandText = SQL

            RS = cmd.ExecuteReader
            Do While RS.Read
                If Mid(RS("CST").ToString.Trim, 2, 2) = "40" Or
                   Mid(RS("CST").ToString.Trim, 2, 2) = "41" Then
                    ICMS_TRIB = Format(Val(ICMS_TRIB.Replace(",", ".")) +
                                Val(RS("ValorOperacao").ToString.Trim.Replace(",", ".")), "#0.00")

                ElseIf Mid(RS("CST").ToString.Trim, 2, 2) = "20" Or
                       Mid(RS("CST").ToString.Trim, 2, 2) = "90" Then '-- trib com red de base
                    ICMS_TRIB = Format(Val(ICMS_TRIB.Replace(",", ".")) +
                                Val(RS("ValorReducao").ToString.Trim.Replace(",", ".")), "#0.00")
                End If
            Loop
            RS.Close()

            SQL = "exec PrTORROREXGadgetGia "
            SQL += "@CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & ","
            SQL += "@Funcao = 'D',"
            SQL += "@Tipo = " & Funcoes.aspas("S") & ","
            ' CFOP 6404 and then 6403 repeat the identical CST rules; the order of these calls
            ' does not change the sum.
            SQL += "@CFOP = " & Funcoes.aspas("6404") & ","

            If CriterioPeriodoCalculoBlocoG = "P" Then
                SQL += "@Ano = " & Funcoes.aspas(ANO) & ","
                SQL += "@Mes = " & Funcoes.aspas(MES)
            ElseIf CriterioPeriodoCalculoBlocoG = "A" Then
                SQL += "@Ano = " & Funcoes.aspas(AnoAnt) & ","
                SQL += "@Mes = " & Funcoes.aspas(MesAnt)
            End If
            '-- exportação eu só consigo filtrar pelo CFOP, não tem CST que seja trib
            cmd.CommandText = SQL

            RS = cmd.ExecuteReader
            Do While RS.Read

                If Mid(RS("CST").ToString.Trim, 2, 2) = "40" Or
                   Mid(RS("CST").ToString.Trim, 2, 2) = "41" Then
                    ICMS_TRIB = Format(Val(ICMS_TRIB.Replace(",", ".")) +
                                Val(RS("ValorOperacao").ToString.Trim.Replace(",", ".")), "#0.00")

                ElseIf Mid(RS("CST").ToString.Trim, 2, 2) = "20" Or
                       Mid(RS("CST").ToString.Trim, 2, 2) = "90" Then '-- trib com red de base
                    ICMS_TRIB = Format(Val(ICMS_TRIB.Replace(",", ".")) +
                                Val(RS("ValorReducao").ToString.Trim.Replace(",", ".")), "#0.00")
                End If
            Loop
            RS.Close()

            SQL = "exec PrTORROREXGadgetGia "
            SQL += "@CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & ","
            SQL += "@Funcao = 'D',"
            SQL += "@Tipo = " & Funcoes.aspas("S") & ","
            SQL += "@CFOP = " & Funcoes.aspas("6403") & ","

            If CriterioPeriodoCalculoBlocoG = "P" Then
                SQL += "@Ano = " & Funcoes.aspas(ANO) & ","
                SQL += "@Mes = " & Funcoes.aspas(MES)
            ElseIf CriterioPeriodoCalculoBlocoG = "A" Then
                SQL += "@Ano = " & Funcoes.aspas(AnoAnt) & ","
                SQL += "@Mes = " & Funcoes.aspas(MesAnt)
            End If
            '-- exportação eu só consigo filtrar pelo CFOP, não tem CST que seja trib
            cmd.CommandText = SQL

            RS = cmd.ExecuteReader
            Do While RS.Read

                If Mid(RS("CST").ToString.Trim, 2, 2) = "40" Or
                   Mid(RS("CST").ToString.Trim, 2, 2) = "41" Then
                    ICMS_TRIB = Format(Val(ICMS_TRIB.Replace(",", ".")) +
                                Val(RS("ValorOperacao").ToString.Trim.Replace(",", ".")), "#0.00")

                ElseIf Mid(RS("CST").ToString.Trim, 2, 2) = "20" Or
                       Mid(RS("CST").ToString.Trim, 2, 2) = "90" Then '-- trib com red de base
                    ICMS_TRIB = Format(Val(ICMS_TRIB.Replace(",", ".")) +
                                Val(RS("ValorReducao").ToString.Trim.Replace(",", ".")), "#0.00")
                End If
            Loop
            RS.Close()

            '-- calcula ICMS (CFOP com impostos / CST com impostos) até manter saldo de ICMS ---------------
            ICMS_REDUC = "0"

            ' Input detail passes rebuild ICMS_REDUC with the same CST rules for CFOPs 1202, 2202
            ' and 2411. The reset above discards the summary-based value, which was already
            ' consumed by WRK_ICMS_OP.
            SQL = "exec PrTORROREXGadgetGia "
            SQL += "@CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & ","
            SQL += "@Funcao = 'D',"
            SQL += "@Tipo = " & Funcoes.aspas("E") & ","
            SQL += "@CFOP = " & Funcoes.aspas("1202") & ","

            If CriterioPeriodoCalculoBlocoG = "P" Then
                SQL += "@Ano = " & Funcoes.aspas(ANO) & ","
                SQL += "@Mes = " & Funcoes.aspas(MES)
            ElseIf CriterioPeriodoCalculoBlocoG = "A" Then
                SQL += "@Ano = " & Funcoes.aspas(AnoAnt) & ","
                SQL += "@Mes = " & Funcoes.aspas(MesAnt)
            End If

            cmd.CommandText = SQL

            RS = cmd.ExecuteReader
            Do While RS.Read
                ' Matches here add to ICMS_REDUC, keeping the input and output detail figures
                ' apart until they are combined below.
                If Mid(RS("CST").ToString.Trim, 2, 2) = "40" Or
                   Mid(RS("CST").ToString.Trim, 2, 2) = "41" Then
                    ICMS_REDUC = Format(Val(ICMS_REDUC.Replace(",", ".")) +
                                 Val(RS("ValorOperacao").ToString.Trim.Replace(",", ".")), "#0.00")

                ElseIf Mid(RS("CST").ToString.Trim, 2, 2) = "20" Or
                       Mid(RS("CST").ToString.Trim, 2, 2) = "90" Then '-- trib com red de base
                    ICMS_REDUC = Format(Val(ICMS_REDUC.Replace(",", ".")) +
                                 Val(RS("ValorReducao").ToString.Trim.Replace(",", ".")), "#0.00")
                End If
            Loop
            RS.Close()

            SQL = "exec PrTORROREXGadgetGia "
            SQL += "@CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & ","
            SQL += "@Funcao = 'D',"
            SQL += "@Tipo = " & Funcoes.aspas("E") & ","
            SQL += "@CFOP = " & Funcoes.aspas("2202") & ","

            If CriterioPeriodoCalculoBlocoG = "P" Then
                SQL += "@Ano = " & Funcoes.aspas(ANO) & ","
                SQL += "@Mes = " & Funcoes.aspas(MES)
            ElseIf CriterioPeriodoCalculoBlocoG = "A" Then
                SQL += "@Ano = " & Funcoes.aspas(AnoAnt) & ","
                SQL += "@Mes = " & Funcoes.aspas(MesAnt)
            End If
            '-- exportação eu só consigo filtrar pelo CFOP, não tem CST que seja trib
            cmd.CommandText = SQL

            RS = cmd.ExecuteReader
            Do While RS.Read
                If Mid(RS("CST").ToString.Trim, 2, 2) = "40" Or
                   Mid(RS("CST").ToString.Trim, 2, 2) = "41" Then
                    ICMS_REDUC = Format(Val(ICMS_REDUC.Replace(",", ".")) +
                                 Val(RS("ValorOperacao").ToString.Trim.Replace(",", ".")), "#0.00")

                ElseIf Mid(RS("CST").ToString.Trim, 2, 2) = "20" Or
                       Mid(RS("CST").ToString.Trim, 2, 2) = "90" Then '-- trib com red de base
                    ICMS_REDUC = Format(Val(ICMS_REDUC.Replace(",", ".")) +
                                 Val(RS("ValorReducao").ToString.Trim.Replace(",", ".")), "#0.00")
                End If
            Loop
            RS.Close()

            SQL = "exec PrTORROREXGadgetGia "
            SQL += "@CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & ","
            SQL += "@Funcao = 'D',"
            SQL += "@Tipo = " & Funcoes.aspas("E") & ","
            SQL += "@CFOP = " & Funcoes.aspas("2411") & ","

            If CriterioPeriodoCalculoBlocoG = "P" Then
                SQL += "@Ano = " & Funcoes.aspas(ANO) & ","
                SQL += "@Mes = " & Funcoes.aspas(MES)
            ElseIf CriterioPeriodoCalculoBlocoG = "A" Then
                SQL += "@Ano = " & Funcoes.aspas(AnoAnt) & ","
                SQL += "@Mes = " & Funcoes.aspas(MesAnt)
            End If
            '-- exportação eu só consigo filtrar pelo CFOP, não tem CST que seja trib
            cmd.CommandText = SQL

            RS = cmd.ExecuteReader
            Do While RS.Read
                If Mid(RS("CST").ToString.Trim, 2, 2) = "40" Or
                   Mid(RS("CST").ToString.Trim, 2, 2) = "41" Then
                    ICMS_REDUC = Format(Val(ICMS_REDUC.Replace(",", ".")) +
                                 Val(RS("ValorOperacao").ToString.Trim.Replace(",", ".")), "#0.00")

                ElseIf Mid(RS("CST").ToString.Trim, 2, 2) = "20" Or
                       Mid(RS("CST").ToString.Trim, 2, 2) = "90" Then '-- trib com red de base
                    ICMS_REDUC = Format(Val(ICMS_REDUC.Replace(",", ".")) +
                                 Val(RS("ValorReducao").ToString.Trim.Replace(",", ".")), "#0.00")
                End If
            Loop
            RS.Close()

            '-- calcula ICMS (CFOP com impostos / CST com impostos) até manter saldo de ICMS ---------------
            If CDec(ICMS_TRIB) > 0 Then
                ' CDec parses with the current culture, so the comma-formatted strings need no
                ' Replace here. Example: detail output 300.00 and detail input 50.00 give 250.00.
                WRK_ICMS_FRT = Format((CDec(ICMS_TRIB) - CDec(ICMS_REDUC)), "#0.00")
                ' The numerator is the total minus that difference: with WRK_ICMS_OP 800.00 and
                ' 250.00 above, WRK_ICMS_FRT is 550.00, which is sent as VL_TRIB_EXP.
                WRK_ICMS_FRT = Format(Val(WRK_ICMS_OP.Replace(",", ".")) - Val(WRK_ICMS_FRT.Replace(",", ".")), "#0.00")
            Else
                ' With no exempt output the numerator is the full taxed total.
                WRK_ICMS_FRT = Format(Val(WRK_ICMS_OP.Replace(",", ".")), "#0.00")
            End If

            ' These class fields carry the G110 figures to SalvarG110; they are cleared here so
            ' they stay empty if the query below returns no row.
            SALDO_IN_ICMS = ""
            SOM_PARC = ""
            VL_TRIB_EXP = ""
            VL_TOTAL = ""
            IND_PER_SAI = 0
            ICMS_APROP = ""
            SOM_ICMS_OC = ""

            SQL = ""

            Dim sql_ As String = ""
            Dim SQL__ As String = ""
            Dim sqlDel As String = ""
            Dim SQLSELECT As String = ""

            ' SalvarG110 is called with "I" before the figures are computed and with "A" after
            ' them. Only the "A" calls have their Boolean result checked, and only they see the
            ' computed values.
            Me.SalvarG110("I")
            ' The batch runs on the shared connection, so #t survives after this command; the
            ' rollout branches drop it before reusing the name with SELECT INTO.
            sql_ = " CREATE TABLE #t ("
            sql_ += " SALDO_IN_ICMS decimal(12, 2) NULL,"
            sql_ += " SOM_PARC decimal(12, 2) NULL,"
            sql_ += " VL_TRIB_EXP decimal(12, 2) NULL,"
            sql_ += " VL_TOTAL decimal(12, 2) NULL,"
            sql_ += " IND_PER_SAI decimal(12, 8) NULL,"
            sql_ += " ICMS_APROP decimal(12, 2) NULL,"
            sql_ += " SOM_ICMS_OC decimal(12, 2) NULL"
            sql_ += " )" & vbNewLine

            SQL__ = " INSERT INTO #t ("
            SQL__ += " SALDO_IN_ICMS,"
            SQL__ += " SOM_PARC,"
            SQL__ += " VL_TRIB_EXP,"
            SQL__ += " VL_TOTAL,"
            SQL__ += " IND_PER_SAI,"
            SQL__ += " ICMS_APROP,"
            SQL__ += " SOM_ICMS_OC"
            SQL__ += " )" & vbNewLine
            SQL__ += " SELECT"
            ' Opening balance: the four ICMS columns of the period's G125 rows with TIPO_MOV 'SI',
            ' summed together. SUM over no rows gives NULL, which the reader below turns into
            ' 0.00.
            SQL__ += " SALDO_IN_ICMS   = ( SELECT SUM(VL_IMOB_ICMS_OP) + SUM(VL_IMOB_ICMS_ST) + SUM(VL_IMOB_ICMS_FRT) + SUM(VL_IMOB_ICMS_DIF)"
            SQL__ += "                     FROM G125 b WHERE a.Ano=b.Ano AND a.Mes=b.Mes AND a.CaixaEntrada=b.CaixaEntrada"
            SQL__ += "                     and b.TIPO_MOV = 'SI'),"
            ' SOM_PARC sums VL_PARC_PASS over every G125 row of the period regardless of TIPO_MOV;
            ' it is the base that the ratio multiplies.
            SQL__ += " SOM_PARC        = ( SELECT SUM(VL_PARC_PASS) FROM G125 b WHERE a.Ano=b.Ano AND a.Mes=b.Mes AND a.CaixaEntrada=b.CaixaEntrada),"
            ' The two VB-computed figures are injected as literals, so the numerator and total
            ' stored with G110 are those from the passes above, not values read from the tables.
            SQL__ += " VL_TRIB_EXP = " & Funcoes.SQLDecimal(WRK_ICMS_FRT) & ","
            SQL__ += " VL_TOTAL = " & Funcoes.SQLDecimal(WRK_ICMS_OP) & ","
            SQL__ += " IND_PER_SAI" & vbTab & vbTab & "= CONVERT(DECIMAL(12,8),0),"
            SQL__ += " ICMS_APROP" & vbTab & vbTab & "= CONVERT(DECIMAL(12,2),0),"
            ' SOM_ICMS_OC totals VL_PARC_APROP from G126 for the same period and company; it is
            ' read back but plays no part in the ratio.
            SQL__ += " SOM_ICMS_OC     = ( SELECT SUM(VL_PARC_APROP)"
            SQL__ += "                     FROM G126 b WHERE a.Ano=b.Ano AND a.Mes=b.Mes AND a.CaixaEntrada=b.CaixaEntrada)"
            ' One #t row is produced per G110 row of the period; with no G110 row nothing is
            ' inserted and the final SELECT returns an empty set.
            SQL__ += " FROM G110 a (nolock)"
            SQL__ += " WHERE CaixaEntrada=" & Funcoes.aspas(CaixaEntrada)
            SQL__ += " AND ANO=" & ANO
            SQL__ += " AND MES=" & MES

            ' Because IND_PER_SAI is inserted as 0, this UPDATE leaves ICMS_APROP at 0; the ratio
            ' and appropriated amount assigned to the class fields are computed in VB after the
            ' read.
            sqlDel = " UPDATE #t SET"
            sqlDel += " ICMS_APROP" & vbTab & vbTab & "= ( SOM_PARC * IND_PER_SAI)"

            SQLSELECT = " SELECT"
            SQLSELECT += " SALDO_IN_ICMS,"
            SQLSELECT += " SOM_PARC,"
            SQLSELECT += " VL_TRIB_EXP,"
            SQLSELECT += " VL_TOTAL,"
            SQLSELECT += " IND_PER_SAI,"
            SQLSELECT += " ICMS_APROP,"
            SQLSELECT += " SOM_ICMS_OC"
            SQLSELECT += " FROM #t"

            ' CREATE, INSERT, UPDATE and SELECT are sent as one command text, so they share the
            ' session and the same #t.
            SQL = sql_ & SQL__ & sqlDel & SQLSELECT

            cmd.CommandText = SQL

            RS = cmd.ExecuteReader
            If RS.Read Then
                ' Each value passes through ToString, so a NULL sum arrives as an empty string and
                ' Val turns it into 0.00; the Replace covers a culture that renders the decimal
                ' with a comma.
                SALDO_IN_ICMS = Format(Val(RS("SALDO_IN_ICMS").ToString.Trim.Replace(",", ".")), "#0.00")
                SOM_PARC = Format(Val(RS("SOM_PARC").ToString.Trim.Replace(",", ".")), "#0.00")
                VL_TRIB_EXP = Format(Val(RS("VL_TRIB_EXP").ToString.Trim.Replace(",", ".")), "#0.00")
                VL_TOTAL = Format(Val(RS("VL_TOTAL").ToString.Trim.Replace(",", ".")), "#0.00")
                SOM_ICMS_OC = Format(Val(RS("SOM_ICMS_OC").ToString.Trim.Replace(",", ".")), "#0.00")

                ' IND_PER_SAI is VL_TRIB_EXP divided by VL_TOTAL with eight decimals. With
                ' VL_TOTAL at 0.00 the division is skipped and the 0 set above remains. Example:
                ' 550.00 / 800.00 gives 0.68750000.
                If Val(VL_TOTAL.Replace(",", ".")) <> 0 Then IND_PER_SAI = Format((Val(VL_TRIB_EXP.Replace(",", ".")) / Val(VL_TOTAL.Replace(",", "."))), "#####0.00000000")

                ' ICMS_APROP is SOM_PARC times the ratio, rounded to two places: 1200.00 × 0.6875
                ' gives 825.00.
                ICMS_APROP = Format((Val(SOM_PARC.Replace(",", ".")) * Val(IND_PER_SAI.ToString.Replace(",", "."))), "#0.00")
            End If
            RS.Close()

            ' If saving fails, the method stops here, before any asset records are written for the
            ' period.
            If Not Me.SalvarG110("A") Then
                MsgBox("Erro ao Salvar o Cálculo do G110!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
                Exit Sub
            End If

            ' The string ICMS_TRIB is compared numerically under Option Strict Off. When the
            ' detail output total is zero, the rollout is skipped and the Else branch deletes the
            ' period's G125 and G126 rows instead.
            If ICMS_TRIB > 0 Then

                ' Reopens the connection if it is closed at this point; #b and #t exist only
                ' within the open session, so every statement below must run on it.
                If DB.State = ConnectionState.Closed Then DB.Open()

                If CriterioPeriodoCalculoBlocoG = "P" Then

' Each pass through this label rebuilds #b and #t, then processes every asset that still has no
' G125 row for the period, then jumps back. It ends when #b is empty, when the previous month's
' G110 is missing or all zero, or when #t has no rows so the For body never reaches the jump.
GoFor:

                    SQL = " IF OBJECT_ID('tempdb.dbo.#b', 'U') IS NOT NULL "
                    SQL += " DROP TABLE #b; "
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    ' #t still exists from the ratio batch or the previous pass, and SELECT INTO
                    ' fails on an existing table, hence the conditional drop.
                    SQL = " IF OBJECT_ID('tempdb.dbo.#t', 'U') IS NOT NULL "
                    SQL += " DROP TABLE #t; "
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    ' #b stages one row per pending asset with its last state from Buffer_Bem.
                    ' NUM_PARC starts at the last appropriated installment and is advanced inside
                    ' #b before anything is copied into the ledgers.
                    SQL = " select Ano = " & Funcoes.aspas(AnoPos) & ","
                    SQL += " Mes = " & Funcoes.aspas(MesPos) & ","
                    SQL += " CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & ","
                    SQL += " COD_IND_BEM = CodigoBem,"
                    SQL += " DT_MOV = " & Funcoes.aspas(AnoPos & "-" & MesPos & "-01") & ","
                    SQL += " TIPO_MOV = convert(char(2),b.Ultimo_TIPO_MOV),  "
                    SQL += " b.VL_IMOB_ICMS_OP,"
                    SQL += " b.VL_IMOB_ICMS_ST,"
                    SQL += " b.VL_IMOB_ICMS_FRT,"
                    SQL += " b.VL_IMOB_ICMS_DIF,"
                    SQL += " NUM_PARC = b.Ultima_ParcelaApropriada,"
                    SQL += " b.VL_PARC_PASS,"
                    SQL += " b.G126VL_PARC_PASS,"
                    ' DIFERENCA defaults to 1 when the stored value is NULL, so an asset with no
                    ' stored gap starts with a one-month gap.
                    SQL += " DIFERENCA = isnull(b.DIFERENCA,1),"
                    ' An asset is flagged extemporaneous ('S') when DT_E_S and DataImobilizacaoBem
                    ' fall in different months; equal months or a NULL difference give 'N'.
                    SQL += " EXTEMPORANEA = case isnull(datediff(month, DT_E_S,DataImobilizacaoBem),0) when 0 then 'N' else 'S' end,"
                    SQL += " DT_INI = DATEADD(MONTH, 0 ,CONCAT(" & MES & " ,'/01/'," & ANO & " )), "
                    SQL += " DT_FIM = EOMONTH(CONCAT(" & MES & " ,'/01/'," & ANO & " ), 0),"

                    ' The current period's G110, loaded after the save above, supplies VL_TOTAL,
                    ' IND_PER_SAI and VL_TRIB_EXP to every staged asset as literals.
                    Dim xG110 As New G110(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
                    xG110.MES = MES
                    xG110.ANO = ANO
                    xG110.CaixaEntrada = CaixaEntrada
                    If xG110.SelectRegistroG110 Then
                        SQL += " VL_TOTAL = convert(decimal(12,2)," & Funcoes.SQLDecimal(xG110.VL_TOTAL) & "),"
                        SQL += " IND_PER_SAI = convert(decimal(12,8)," & Funcoes.SQLDecimal(xG110.IND_PER_SAI) & "),"
                        SQL += " VL_TRIB_OC = convert(decimal(12,2)," & Funcoes.SQLDecimal(xG110.VL_TRIB_EXP) & "),"
                    Else
                        SQL += " VL_TOTAL = convert(decimal(12,2),0),"
                        SQL += " IND_PER_SAI = convert(decimal(12,8),0),"
                        SQL += " VL_TRIB_OC = convert(decimal(12,2),0), "
                    End If

                    SQL += "b.IND_EMIT,"
                    SQL += "b.COD_PART,"
                    SQL += "b.COD_MOD,"
                    SQL += "b.SERIE,"
                    SQL += "b.NUM_DOC,"
                    SQL += "b.CHV_NFE_CTE,"
                    SQL += "b.DT_DOC,"
                    SQL += "b.NUM_ITEM,"
                    SQL += "b.COD_ITEM,"
                    SQL += "b.NroLRE,"
                    SQL += "b.FolhaLRE,"
                    SQL += "b.NUM_DA,"
                    SQL += "b.QTDE,"
                    SQL += "b.UNID,"
                    SQL += " VL_PARC_APROP = isnull(b.VL_PARC_APROP,0), "
                    SQL += " Ultimo_TIPO_MOV,"
                    SQL += " Ultima_ParcelaApropriada,"
                    SQL += " Ultimo_Ano_Calculado,"
                    SQL += " Ultimo_Mes_Calculado,"
                    SQL += " NrParcelasApropriar "
                    SQL += " into #b"
                    SQL += " from Buffer_Bem b"
                    ' Assets whose last movement is 'BA', 'AT', 'PE' or 'OT' are excluded. The
                    ' remaining clauses compare YYYYMM keys, built from the last calculated month
                    ' and the acquisition date, against ANO & MES; this ordering holds only when
                    ' MES is two digits.
                    SQL += " where Ultimo_TIPO_MOV NOT IN ('BA', 'AT', 'PE', 'OT')"
                    SQL += " AND CaixaEntrada=" & Funcoes.aspas(CaixaEntrada)
                    ' First clause: already calculated up to the period and acquired in the period
                    ' itself.
                    SQL += " and ((((convert(varchar(4),Ultimo_Ano_Calculado)) + right('00'+convert(varchar(2),Ultimo_Mes_Calculado),2)) <= " & ANO & MES
                    SQL += " and convert(varchar(4),year(DataImobilizacaoBem)) + right('00'+convert(varchar(2),month(DataImobilizacaoBem)),2) = " & ANO & MES & ")"

                    ' A NULL last-calculated month makes the built key NULL, so never-calculated
                    ' assets can enter only through this clause, which requires acquisition in or
                    ' after the period.
                    SQL += " or (Ultimo_Mes_Calculado IS NULL and Ultimo_Ano_Calculado IS NULL "
                    SQL += " and convert(varchar(4),year(DataImobilizacaoBem)) + right('00'+convert(varchar(2),month(DataImobilizacaoBem)),2) >= " & ANO & MES & ")"

                    ' AND binds tighter than OR, so this clause reads as last calculated on or
                    ' before the period together with acquisition on or before it.
                    SQL += " or ((convert(varchar(4),Ultimo_Ano_Calculado)) + right('00'+convert(varchar(2),Ultimo_Mes_Calculado),2)) <= " & ANO & MES
                    SQL += " and (convert(varchar(4),year(DataImobilizacaoBem)) + right('00'+convert(varchar(2),month(DataImobilizacaoBem)),2) <= " & ANO & MES & ")"
                    SQL += " or (Ultimo_Mes_Calculado = " & MES & " and Ultimo_Ano_Calculado = " & ANO
                    SQL += " and convert(varchar(4),year(DataImobilizacaoBem)) + right('00'+convert(varchar(2),month(DataImobilizacaoBem)),2) <= " & ANO & MES & "))"


                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    ' Rows whose three G110 figures are all zero are dropped; since every row got
                    ' the figures from one G110 lookup, this keeps either all staged assets or
                    ' none.
                    SQL = " delete #b"
                    SQL += " where VL_TOTAL = 0 "
                    SQL += " and IND_PER_SAI = 0"
                    SQL += " and VL_TRIB_OC = 0 "

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    Dim SQLCount As String = ""

                    SQL = " select count(*) from #b"

                    cmd.CommandText = SQL
                    ' ExecuteScalar's count is stored in a string and compared with 0 numerically;
                    ' an empty #b leaves the rollout.
                    SQLCount = cmd.ExecuteScalar()
                    If SQLCount = 0 Then
                        GoTo SaiWhile1P
                    End If

                    ' An asset with a positive G126VL_PARC_PASS left from its previous run is
                    ' treated as extemporaneous even when its dates agree.
                    SQL = " update #b"
                    SQL += " set EXTEMPORANEA = 'S'"
                    SQL += " WHERE ISNULL(G126VL_PARC_PASS,0) > 0"
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    Dim da2 = New OleDbDataAdapter
                    Dim ds2 = New DataSet
                    Dim DtUltimoMesCalculado As String = ""

                    ' #t holds the per-asset control flags read into the DataSet. DIFERENCA is the
                    ' month gap between the last calculated month and the period: last calculated
                    ' month 1 and period month 4 of the same year give 3.
                    SQL = " select "
                    SQL += " DIFERENCA = (DATEDIFF(MONTH, convert(varchar, CONCAT(b.Ultimo_Mes_Calculado,'/01/',b.Ultimo_Ano_Calculado), 112), convert(varchar, CONCAT(" & MES & ",'/01/'," & ANO & "), 112))), "
                    SQL += " DIFERENCADATA = b.DIFERENCA, "
                    SQL += " b.Ultimo_Mes_Calculado, b.Ultimo_Ano_Calculado, "

                    SQL += " b.COD_IND_BEM, "
                    ' BAIXA is 'S' when the last appropriated installment already equals
                    ' NrParcelasApropriar.
                    SQL += " BAIXA = case when NUM_PARC = NrParcelasApropriar then 'S' else 'N' end,"

                    ' INICIAL is 'S' when G125 has no row for the asset in its last calculated
                    ' month, so there is no earlier ledger entry to continue from.
                    SQL += " INICIAL = case when not exists (select g.COD_IND_BEM from G125 g"
                    SQL += "                                where g.CaixaEntrada = b.CaixaEntrada"
                    SQL += "                                and g.COD_IND_BEM = b.COD_IND_BEM"
                    SQL += "                                and g.Ano = b.Ultimo_Ano_Calculado and g.Mes = b.Ultimo_Mes_Calculado) then 'S' else 'N' end,"

                    SQL += " EXTEMPORANEA = b.EXTEMPORANEA "
                    SQL += " into #t"
                    SQL += " from #b b"
                    ' Assets that already have a G125 row for this period are left out; because
                    ' each processed asset gets one below, a repeat of the label does not process
                    ' it twice.
                    SQL += " where  not exists (select g.COD_IND_BEM from G125 g"
                    SQL += " where g.CaixaEntrada = b.CaixaEntrada"
                    SQL += " and g.COD_IND_BEM = b.COD_IND_BEM"
                    SQL += " and g.Mes = " & MES & " and g.Ano = " & ANO & ")"

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    ' A gap of more than one month marks the asset extemporaneous.
                    SQL = " update #t"
                    SQL += " set EXTEMPORANEA = 'S'"
                    SQL += " WHERE DIFERENCA > 1 "
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    ' DIFERENCADATA becomes the larger of the stored DIFERENCA and the computed
                    ' gap.
                    SQL = " update #t"
                    SQL += " set DIFERENCADATA = DIFERENCA "
                    SQL += " WHERE DIFERENCA > DIFERENCADATA "
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    ' The larger gap is copied back to #b so it reaches Buffer_Bem at the end of
                    ' the asset's processing.
                    SQL = " update #b"
                    SQL += " set DIFERENCA = #t.DIFERENCADATA "
                    SQL += " from #t"
                    SQL += " WHERE #t.DIFERENCADATA > #b.DIFERENCA "
                    SQL += " AND #t.COD_IND_BEM = #b.COD_IND_BEM "
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    ' Flags raised by a gap above one month are copied to #b. There they zero
                    ' NUM_PARC and VL_PARC_PASS in the G125 row and fill G126VL_PARC_PASS in
                    ' Buffer_Bem.
                    SQL = " update #b"
                    SQL += " set EXTEMPORANEA = #t.EXTEMPORANEA "
                    SQL += " from #t"
                    SQL += " WHERE #t.EXTEMPORANEA = 'S' AND #t.DIFERENCA > 1 "
                    SQL += " AND #t.COD_IND_BEM = #b.COD_IND_BEM "
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    SQL = "select * from #t"
                    cmd.CommandText = SQL

                    ' The adapter reuses the shared command, so its text must be the #t select at
                    ' the moment of Fill; later changes to cmd.CommandText do not affect the
                    ' filled DataSet.
                    da2.SelectCommand = cmd
                    da2.Fill(ds2, "Tabela")

                    Dim cont As Integer
                    Dim DIFERENCA As String
                    Dim DIFERENCADATA As String
                    Dim ContMesDif As String

                    ' Each iteration handles one asset and writes its G126, G125, G130, G140 and
                    ' Buffer_Bem changes before moving on.
                    For cont = 0 To ds2.Tables("Tabela").Rows.Count - 1

                        DIFERENCA = ds2.Tables("Tabela")(cont)("DIFERENCA")
                        DIFERENCADATA = ds2.Tables("Tabela")(cont)("DIFERENCADATA")

                        ContMesDif = 0

                        ' A zero or negative gap normally jumps straight to SAINDO, bypassing the
                        ' G110 lookup and the G126 rows. An extemporaneous asset is instead given
                        ' a gap of 2 so the installment loop runs.
                        If DIFERENCA <= 0 Then
                            If ds2.Tables("Tabela").Rows(cont).Item("EXTEMPORANEA") = "S" Then
                                DIFERENCA = 2 '-- força entrar no WHILE
                            Else
                                GoTo SAINDO
                            End If
                        End If

                        Dim xG110Ant As New G110(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

                        ' Start month for the G126 rows: the period's first day moved back
                        ' DIFERENCADATA months, with 0 leaving the period month. Example: period
                        ' month 4 with DIFERENCADATA 3 gives month 1 of the same year.
                        Dim dtUltimoMes As Date = CDate("01/" & MES & "/" & ANO).AddMonths(IIf(DIFERENCADATA - 1 = 0, -1, DIFERENCADATA * -1))

                        Dim MesUltimoCalculado As String = Format(dtUltimoMes.Month, "00")
                        Dim AnoUltimoCalculado As String = Format(dtUltimoMes.Year, "0000")

                        ' The previous month's G110 supplies the figures for the catch-up rows;
                        ' only MES and ANO are set, and CaixaEntrada is passed only to the
                        ' constructor.
                        xG110Ant.MES = MesAnt
                        xG110Ant.ANO = AnoAnt
                        If xG110Ant.SelectRegistroG110 Then

                            ' When that G110 has all three figures at zero, every asset of #t with
                            ' a non-zero gap is removed from #b, not only the current one.
                            If Val(xG110Ant.VL_TOTAL) + Val(xG110Ant.IND_PER_SAI) + Val(xG110Ant.VL_TRIB_EXP) = 0 Then
                                SQL = " delete #b"
                                SQL += " from #t t"
                                SQL += " where t.COD_IND_BEM = #b.COD_IND_BEM"
                                SQL += " and t.DIFERENCA <> 0 "
                                cmd.CommandText = SQL
                                cmd.ExecuteNonQuery()

                                SQLCount = ""
                                SQL = " select count(*) from #b"
                                cmd.CommandText = SQL
                                SQLCount = cmd.ExecuteScalar()
                                If SQLCount = 0 Then
                                    GoTo SaiWhile1P
                                End If
                                ' Exit For leaves the loop and falls to SaiWhile1P, so the
                                ' remaining assets are not processed in this call.
                                Exit For
                            End If

                            ' Every #b asset listed in #t is overwritten with the previous month's
                            ' total, ratio and numerator, so the catch-up rows and the stored
                            ' Buffer_Bem figures carry that month's values.
                            SQL = " update #b"
                            SQL += " set VL_TOTAL = " & Funcoes.SQLDecimal(xG110Ant.VL_TOTAL) & ","
                            SQL += " IND_PER_SAI = " & Funcoes.SQLDecimal(xG110Ant.IND_PER_SAI) & ","
                            SQL += " VL_TRIB_OC = " & Funcoes.SQLDecimal(xG110Ant.VL_TRIB_EXP)
                            SQL += " from #t t"
                            SQL += " where t.COD_IND_BEM = #b.COD_IND_BEM"
                            cmd.CommandText = SQL
                            cmd.ExecuteNonQuery()
                        Else
                            ' Without a previous-month G110 the whole rollout stops, leaving the
                            ' current asset and any later ones unprocessed.
                            GoTo SaiWhile1P
                        End If


                        ' Non-extemporaneous assets write no G126 rows; their installment is
                        ' advanced at SAINDO.
                        If ds2.Tables("Tabela").Rows(cont).Item("EXTEMPORANEA") = "N" Then

                        Else

                            ' Before the first catch-up row the installment advances once, unless
                            ' this is the asset's first ledger entry or it is already fully
                            ' appropriated. Only movements 'SI', 'ID', 'IA', 'MC' and 'IM'
                            ' advance, here and in the loop.
                            If DIFERENCA >= 1 And ds2.Tables("Tabela").Rows(cont).Item("INICIAL") = "N" And ds2.Tables("Tabela").Rows(cont).Item("BAIXA") = "N" Then
                                SQL = " Update #b"
                                SQL += " set TIPO_MOV = 'SI', "
                                SQL += " " & vbTab & " NUM_PARC = (NUM_PARC + 1) "
                                SQL += " where Ultimo_TIPO_MOV in ('SI', 'ID', 'IA', 'MC', 'IM')"
                                SQL += " and COD_IND_BEM = " & ds2.Tables("Tabela").Rows(cont).Item("COD_IND_BEM")
                                cmd.CommandText = SQL
                                cmd.ExecuteNonQuery()
                            End If

                            ' One G126 row per missed month. Example with DIFERENCA 3, NUM_PARC 5,
                            ' neither INICIAL nor BAIXA: the bump above makes it 6. The loop then
                            ' writes installments 6, 7 and 8 for the start month and the two after
                            ' it, and stops when ContMesDif reaches 3.
                            Do While DIFERENCA > ContMesDif '-- sempre incrementando ContMesDif, quando maior que diferença, encerra
                                If ds2.Tables("Tabela").Rows(cont).Item("INICIAL") = "S" Or ds2.Tables("Tabela").Rows(cont).Item("BAIXA") = "S" Then
                                    ContMesDif = 0
                                End If

                                ' The G126 row is filed under ANO/MES, but its DT_INI and DT_FIM
                                ' cover the missed month being caught up.
                                SQL = " insert G126 ("
                                SQL += " Ano,"
                                SQL += " Mes,"
                                SQL += " CaixaEntrada,"
                                SQL += " COD_IND_BEM,"
                                SQL += " TIPO_MOV,"
                                SQL += " DT_INI,"
                                SQL += " DT_FIM,"
                                SQL += " NUM_PARC,"
                                SQL += " VL_PARC_PASS,"
                                SQL += " VL_TRIB_OC,"
                                SQL += " VL_TOTAL,"
                                SQL += " IND_PER_SAI,"
                                SQL += " VL_PARC_APROP,"
                                SQL += " UsuarioInclusao)"
                                SQL += " Select "
                                SQL += " Ano = " & ANO & ","
                                SQL += " Mes = " & MES & ","
                                SQL += " CaixaEntrada,"
                                SQL += " COD_IND_BEM,"
                                SQL += " TIPO_MOV,"

                                ' DT_INI is the start month plus ContMesDif months, and DT_FIM is
                                ' the end of that month through EOMONTH's month offset; the CONCAT
                                ' builds a month/01/year string.
                                SQL += " DT_INI = DATEADD(MONTH," & ContMesDif & ",CONCAT(" & MesUltimoCalculado & ",'/01/'," & AnoUltimoCalculado & ")), "
                                SQL += " DT_FIM = EOMONTH(CONCAT(" & MesUltimoCalculado & ",'/01/'," & AnoUltimoCalculado & ")," & ContMesDif & "),"

                                SQL += " NUM_PARC,"
                                SQL += " VL_PARC_PASS,"
                                SQL += " VL_TRIB_OC,"
                                SQL += " VL_TOTAL,"
                                SQL += " IND_PER_SAI,"
                                SQL += " VL_PARC_APROP,"
                                SQL += " UsuarioInclusao = " & Funcoes.aspas(Usuario)
                                SQL += " from #b"
                                SQL += " where COD_IND_BEM = " & ds2.Tables("Tabela").Rows(cont).Item("COD_IND_BEM")
                                SQL += " and Ultimo_TIPO_MOV in ('SI', 'ID', 'IA', 'MC', 'IM')"
                                cmd.CommandText = SQL
                                cmd.ExecuteNonQuery()

                                ' Keeps Ultima_ParcelaApropriada and Ultimo_TIPO_MOV in #b in step
                                ' with each row written, since later filters and SAINDO read them.
                                SQL = " Update #b"
                                SQL += " set Ultima_ParcelaApropriada = NUM_PARC,"
                                SQL += " " & vbTab & " Ultimo_TIPO_MOV = TIPO_MOV"
                                SQL += " where Ultimo_TIPO_MOV in ('SI', 'ID', 'IA', 'MC', 'IM')"
                                SQL += " and COD_IND_BEM = " & ds2.Tables("Tabela").Rows(cont).Item("COD_IND_BEM")
                                cmd.CommandText = SQL
                                cmd.ExecuteNonQuery()

                                ContMesDif = ContMesDif + 1

                                ' A first-entry asset with a gap above one gets a single row: the
                                ' counter jumps to the end.
                                If ds2.Tables("Tabela").Rows(cont).Item("INICIAL") = "S" And DIFERENCA > 1 Then
                                    ContMesDif = DIFERENCA
                                End If

                                ' A fully appropriated asset also gets a single row, and its gap
                                ' in #b is reset to 1 before being persisted.
                                If ds2.Tables("Tabela").Rows(cont).Item("BAIXA") = "S" Then
                                    ContMesDif = DIFERENCA

                                    '-- como o item foi baixado, DIFERENÇA deverá ser menos 1 agora
                                    SQL = " Update #b"
                                    SQL += " set DIFERENCA = 1"
                                    SQL += " where COD_IND_BEM = " & ds2.Tables("Tabela").Rows(cont).Item("COD_IND_BEM")
                                    cmd.CommandText = SQL
                                    cmd.ExecuteNonQuery()
                                End If

                                ' While months remain, the next installment is prepared and the
                                ' gap in #b shrinks by one, but not below 1. The final pass leaves
                                ' NUM_PARC at the last installment written.
                                If Not ContMesDif = DIFERENCA And ds2.Tables("Tabela").Rows(cont).Item("BAIXA") <> "S" Then

                                    SQL = " Update #b"
                                    SQL += " set TIPO_MOV = 'SI', "
                                    SQL += " " & vbTab & " NUM_PARC = (NUM_PARC + 1),"
                                    SQL += "     DIFERENCA = case when DIFERENCA = '1' then '1' else (DIFERENCA - 1) end "
                                    SQL += " where Ultimo_TIPO_MOV in ('SI', 'ID', 'IA', 'MC', 'IM')"
                                    SQL += " and COD_IND_BEM = " & ds2.Tables("Tabela").Rows(cont).Item("COD_IND_BEM")
                                    cmd.CommandText = SQL
                                    cmd.ExecuteNonQuery()
                                End If
                            Loop
                        End If 'BOF IF EXTEMPORANEA = 'N' 

' Non-extemporaneous assets with a gap of at least one advance one installment past
' Ultima_ParcelaApropriada, with TIPO_MOV set to 'SI', when the last calculated month is not after
' the period. A NULL key falls to the else branches and keeps the old values.
SAINDO:
                        If ds2.Tables("Tabela").Rows(cont).Item("EXTEMPORANEA") = "N" And DIFERENCA >= 1 Then
                            SQL = " Update #b"
                            SQL += " set TIPO_MOV = case "
                            SQL += "                     when (convert(varchar(4),Ultimo_Ano_Calculado) + right('00'+convert(varchar(2),Ultimo_Mes_Calculado),2)) <= " & ANO & MES & " then  'SI' "
                            SQL += " " & vbTab & "                     else Ultimo_TIPO_MOV end, " & vbTab
                            SQL += " " & vbTab & " NUM_PARC = case "
                            SQL += " " & vbTab & "                 when (convert(varchar(4),Ultimo_Ano_Calculado) + right('00'+convert(varchar(2),Ultimo_Mes_Calculado),2)) <= " & ANO & MES & " then Ultima_ParcelaApropriada + 1  "
                            SQL += " " & vbTab & "                 else  Ultima_ParcelaApropriada  end  "
                            SQL += " where Ultimo_TIPO_MOV in ('SI', 'ID', 'IA', 'MC', 'IM')"
                            SQL += " and COD_IND_BEM = " & ds2.Tables("Tabela").Rows(cont).Item("COD_IND_BEM")

                            cmd.CommandText = SQL
                            cmd.ExecuteNonQuery()
                        End If

                        ' One G125 row per asset for the period, dated on its first day;
                        ' extemporaneous assets get NUM_PARC and VL_PARC_PASS of 0, their
                        ' installments having gone into G126.
                        SQL = " insert G125 ("
                        SQL += " Ano,"
                        SQL += " Mes,"
                        SQL += " CaixaEntrada,"
                        SQL += " COD_IND_BEM,"
                        SQL += " DT_MOV,"
                        SQL += " TIPO_MOV,"
                        SQL += " VL_IMOB_ICMS_OP,"
                        SQL += " VL_IMOB_ICMS_ST,"
                        SQL += " VL_IMOB_ICMS_FRT,"
                        SQL += " VL_IMOB_ICMS_DIF,"
                        SQL += " NUM_PARC,"
                        SQL += " VL_PARC_PASS,"
                        SQL += " UsuarioInclusao)"
                        SQL += " Select "
                        SQL += " Ano = " & ANO & ","
                        SQL += " Mes = " & MES & ","
                        SQL += " CaixaEntrada,"
                        SQL += " COD_IND_BEM,"
                        SQL += " DT_MOV = " & Funcoes.aspas(ANO & "-" & MES & "-01") & ","
                        SQL += " TIPO_MOV,"
                        SQL += " VL_IMOB_ICMS_OP,"
                        SQL += " VL_IMOB_ICMS_ST,"
                        SQL += " VL_IMOB_ICMS_FRT,"
                        SQL += " VL_IMOB_ICMS_DIF,"
                        ' The EXTEMPORANEA flag used here is the #b value, possibly raised by the
                        ' gap or by a pending G126VL_PARC_PASS above.
                        SQL += " NUM_PARC = case when EXTEMPORANEA = 'S' then 0 else NUM_PARC end,"
                        SQL += " VL_PARC_PASS = case when EXTEMPORANEA = 'S' then 0 else VL_PARC_PASS end,"
                        SQL += " UsuarioInclusao = " & Funcoes.aspas(Usuario)
                        SQL += " from #b"
                        SQL += " where COD_IND_BEM = " & ds2.Tables("Tabela").Rows(cont).Item("COD_IND_BEM")

                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()

                        ' A closing 'BA' row, dated on the month's last day with all values zero,
                        ' is added when NUM_PARC has reached NrParcelasApropriar.
                        SQL = " insert G125 ("
                        SQL += " Ano,"
                        SQL += " Mes,"
                        SQL += " CaixaEntrada,"
                        SQL += " COD_IND_BEM,"
                        SQL += " DT_MOV,"
                        SQL += " TIPO_MOV,"
                        SQL += " VL_IMOB_ICMS_OP,"
                        SQL += " VL_IMOB_ICMS_ST,"
                        SQL += " VL_IMOB_ICMS_FRT,"
                        SQL += " VL_IMOB_ICMS_DIF,"
                        SQL += " NUM_PARC,"
                        SQL += " VL_PARC_PASS,"
                        SQL += " UsuarioInclusao)"
                        SQL += " Select "
                        SQL += " Ano = " & ANO & ","
                        SQL += " Mes = " & MES & ","
                        SQL += " CaixaEntrada,"
                        SQL += " COD_IND_BEM,"
                        SQL += " DT_MOV = " & Funcoes.SQLDate(Funcoes.Func_Ultimo_Dia_Mes(ANO, MES), "S", "smalldatetime") & ","
                        SQL += " 'BA',"
                        SQL += " 0,"
                        SQL += " 0,"
                        SQL += " 0,"
                        SQL += " 0,"
                        SQL += " 0,"
                        SQL += " 0,"
                        SQL += " UsuarioInclusao = " & Funcoes.aspas(Usuario)
                        SQL += " from #b"
                        SQL += " where COD_IND_BEM = " & ds2.Tables("Tabela").Rows(cont).Item("COD_IND_BEM")
                        SQL += " and NUM_PARC = NrParcelasApropriar"

                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()

                        ' Document details go to G130 only for the movement types 'IM', 'IA', 'MC'
                        ' and 'AT'.
                        SQL = "INSERT INTO G130("
                        SQL += "ANO,"
                        SQL += "MES,"
                        SQL += "CaixaEntrada,"
                        SQL += "COD_IND_BEM,"
                        SQL += "TIPO_MOV,"
                        SQL += "IND_EMIT,"
                        SQL += "COD_PART,"
                        SQL += "COD_MOD,"
                        SQL += "SERIE,"
                        SQL += "NUM_DOC,"
                        SQL += "CHV_NFE_CTE,"
                        SQL += "DT_DOC,"
                        SQL += "NUM_ITEM,"
                        SQL += "COD_ITEM,"
                        SQL += "NroLRE,"
                        SQL += "FolhaLRE,"
                        SQL += "NUM_DA,"
                        SQL += "QTDE,"
                        SQL += "UNID)"
                        SQL += " Select "
                        SQL += " Ano = " & ANO & ","
                        SQL += " Mes = " & MES & ","
                        SQL += " CaixaEntrada,"
                        SQL += " COD_IND_BEM,"
                        SQL += " TIPO_MOV,"
                        SQL += " IND_EMIT,"
                        SQL += " COD_PART,"
                        SQL += " COD_MOD,"
                        SQL += " SERIE,"
                        SQL += " NUM_DOC,"
                        SQL += " CHV_NFE_CTE,"
                        SQL += " DT_DOC,"
                        SQL += " NUM_ITEM,"
                        SQL += " COD_ITEM,"
                        SQL += " NroLRE,"
                        SQL += " FolhaLRE,"
                        SQL += " NUM_DA,"
                        SQL += " QTDE,"
                        SQL += " UNID"
                        SQL += " from #b"
                        SQL += " where COD_IND_BEM = " & ds2.Tables("Tabela").Rows(cont).Item("COD_IND_BEM")
                        SQL += " and TIPO_MOV in ('IM','IA','MC','AT')"

                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()

                        ' G140 gets the same document fields plus the four ICMS amounts as applied
                        ' values, under the same movement filter.
                        SQL = "INSERT INTO G140("
                        SQL += "CaixaEntrada,"
                        SQL += "ANO,"
                        SQL += "MES,"
                        SQL += "COD_IND_BEM,"
                        SQL += "TIPO_MOV,"
                        SQL += "IND_EMIT,"
                        SQL += "COD_PART,"
                        SQL += "COD_MOD,"
                        SQL += "SERIE,"
                        SQL += "NUM_DOC,"
                        SQL += "CHV_NFE_CTE,"
                        SQL += "NUM_ITEM,"
                        SQL += "COD_ITEM,"
                        SQL += "QTDE,"
                        SQL += "UNID,"
                        SQL += "VL_ICMS_OP_APLICADO,"
                        SQL += "VL_ICMS_ST_APLICADO,"
                        SQL += "VL_ICMS_FRT_APLICADO,"
                        SQL += "VL_ICMS_DIF_APLICADO)"
                        SQL += " Select "
                        SQL += " CaixaEntrada,"
                        SQL += " Ano = " & ANO & ","
                        SQL += " Mes = " & MES & ","
                        SQL += " COD_IND_BEM,"
                        SQL += " TIPO_MOV,"
                        SQL += " IND_EMIT,"
                        SQL += " COD_PART,"
                        SQL += " COD_MOD,"
                        SQL += " SERIE,"
                        SQL += " NUM_DOC,"
                        SQL += " CHV_NFE_CTE,"
                        SQL += " NUM_ITEM,"
                        SQL += " COD_ITEM,"
                        SQL += " QTDE,"
                        SQL += " UNID,"
                        SQL += " VL_IMOB_ICMS_OP,"
                        SQL += " VL_IMOB_ICMS_ST,"
                        SQL += " VL_IMOB_ICMS_FRT,"
                        SQL += " VL_IMOB_ICMS_DIF"
                        SQL += " from #b"
                        SQL += " where COD_IND_BEM = " & ds2.Tables("Tabela").Rows(cont).Item("COD_IND_BEM")
                        SQL += " and TIPO_MOV in ('IM','IA','MC','AT')"

                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()


                        ' Persists the asset's new state for the next month: the period becomes
                        ' the last calculated month, and the movement becomes 'BA' once NUM_PARC
                        ' equals NrParcelasApropriar. The join matches COD_IND_BEM in #b against
                        ' CodigoBem in Buffer_Bem.
                        SQL = " Update Buffer_Bem"
                        SQL += " set Ultimo_Mes_Calculado = " & MES & ","
                        SQL += " " & vbTab & "Ultimo_Ano_Calculado = " & ANO & ","
                        SQL += " " & vbTab & "Ultima_ParcelaApropriada = b.NUM_PARC,"
                        SQL += " " & vbTab & "Ultimo_TIPO_MOV = case when NUM_PARC = b.NrParcelasApropriar then 'BA' else TIPO_MOV end,"
                        SQL += "    DIFERENCA = b.DIFERENCA, "

                        ' G126VL_PARC_PASS keeps the installment value only for extemporaneous
                        ' assets; a positive value flags the asset extemporaneous on the next run.
                        SQL += "    G126VL_PARC_PASS = case when EXTEMPORANEA = 'S' then  b.VL_PARC_PASS else 0 end,"

                        SQL += " " & vbTab & "VL_TRIB_OC = b.VL_TRIB_OC,"
                        SQL += " " & vbTab & "VL_TOTAL = b.VL_TOTAL,"
                        SQL += " " & vbTab & "VL_PARC_APROP = b.VL_PARC_APROP,"
                        SQL += " " & vbTab & "IND_PER_SAI = b.IND_PER_SAI"
                        SQL += " from #b b"
                        SQL += " where COD_IND_BEM = CodigoBem"
                        SQL += " and COD_IND_BEM = " & ds2.Tables("Tabela").Rows(cont).Item("COD_IND_BEM")
                        SQL += " AND Buffer_Bem.CaixaEntrada=" & Funcoes.aspas(CaixaEntrada)

                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()


                        ' After the last asset the DataSet is cleared and the label rebuilds #b
                        ' and #t; processed assets now have a G125 row and drop out of #t.
                        If ds2.Tables("Tabela").Rows.Count - 1 = cont Then
                            ds2.Clear()
                            GoTo GoFor '-- em caso de mais de um MES pulado
                        End If
                    Next

SaiWhile1P:
                ElseIf CriterioPeriodoCalculoBlocoG = "A" Then


' The "A" rollout follows the same repeat-until-empty pattern. It differs in three ways: the ratio
' comes from the figures computed in this call, zero-ratio assets are not dropped, and no
' extemporaneous flag is tracked.
GoFor2:

                    SQL = " IF OBJECT_ID('tempdb.dbo.#b', 'U') IS NOT NULL "
                    SQL += " DROP TABLE #b; "
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    SQL = " IF OBJECT_ID('tempdb.dbo.#t', 'U') IS NOT NULL "
                    SQL += " DROP TABLE #t; "
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    SQL = " select Ano = " & Funcoes.aspas(AnoPos) & ","
                    SQL += " Mes = " & Funcoes.aspas(MesPos) & ","
                    SQL += " CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & ","
                    SQL += " COD_IND_BEM = CodigoBem,"
                    SQL += " DT_MOV = " & Funcoes.aspas(AnoPos & "-" & MesPos & "-01") & ","
                    SQL += " TIPO_MOV = convert(char(2),b.Ultimo_TIPO_MOV),  "
                    SQL += " b.VL_IMOB_ICMS_OP,"
                    SQL += " b.VL_IMOB_ICMS_ST,"
                    SQL += " b.VL_IMOB_ICMS_FRT,"
                    SQL += " b.VL_IMOB_ICMS_DIF,"
                    SQL += " NUM_PARC = b.Ultima_ParcelaApropriada,"
                    SQL += " b.VL_PARC_PASS,"
                    SQL += " DT_INI = " & Funcoes.SQLDate("01-" & MES & "-" & ANO, "S", "smalldatetime") & ","
                    SQL += " DT_FIM = " & Funcoes.SQLDate(Funcoes.Func_Ultimo_Dia_Mes(ANO, MES), "S", "smalldatetime") & ","
                    ' VL_TRIB_OC keeps the asset's stored value, while VL_TOTAL and IND_PER_SAI
                    ' are injected from the class fields computed above.
                    SQL += " VL_TRIB_OC = isnull(b.VL_TRIB_OC,0), "
                    SQL += " VL_TOTAL = " & Funcoes.SQLDecimal(VL_TOTAL) & ","
                    SQL += " IND_PER_SAI = " & Funcoes.SQLDecimal(IND_PER_SAI) & ","
                    SQL += " VL_PARC_APROP = isnull(b.VL_PARC_APROP,0), "
                    SQL += "b.IND_EMIT,"
                    SQL += "b.COD_PART,"
                    SQL += "b.COD_MOD,"
                    SQL += "b.SERIE,"
                    SQL += "b.NUM_DOC,"
                    SQL += "b.CHV_NFE_CTE,"
                    SQL += "b.DT_DOC,"
                    SQL += "b.NUM_ITEM,"
                    SQL += "b.COD_ITEM,"
                    SQL += "b.NroLRE,"
                    SQL += "b.FolhaLRE,"
                    SQL += "b.NUM_DA,"
                    SQL += "b.QTDE,"
                    SQL += "b.UNID,"
                    SQL += " Ultimo_TIPO_MOV,"
                    SQL += " Ultima_ParcelaApropriada,"
                    SQL += " Ultimo_Ano_Calculado,"
                    SQL += " Ultimo_Mes_Calculado,"
                    SQL += " NrParcelasApropriar "
                    SQL += " into #b"
                    SQL += " from Buffer_Bem b"
                    SQL += " where Ultimo_TIPO_MOV NOT IN ('BA', 'AT', 'PE', 'OT')"
                    SQL += " AND CaixaEntrada=" & Funcoes.aspas(CaixaEntrada)
                    ' Same selection as the "P" branch, except the first clause, which takes
                    ' assets acquired in or after the period instead of exactly in it.
                    SQL += " and (((((convert(varchar(4),Ultimo_Ano_Calculado)) + right('00'+convert(varchar(2),Ultimo_Mes_Calculado),2)) <= " & ANO & MES
                    SQL += " and convert(varchar(4),year(DataImobilizacaoBem)) + right('00'+convert(varchar(2),month(DataImobilizacaoBem)),2) >= " & ANO & MES & ")"

                    SQL += " or (Ultimo_Mes_Calculado IS NULL and Ultimo_Ano_Calculado IS NULL "
                    SQL += " and convert(varchar(4),year(DataImobilizacaoBem)) + right('00'+convert(varchar(2),month(DataImobilizacaoBem)),2) >= " & ANO & MES & ")"

                    SQL += " or ((convert(varchar(4),Ultimo_Ano_Calculado)) + right('00'+convert(varchar(2),Ultimo_Mes_Calculado),2)) <= " & ANO & MES
                    SQL += " and convert(varchar(4),year(DataImobilizacaoBem)) + right('00'+convert(varchar(2),month(DataImobilizacaoBem)),2) <= " & ANO & MES & ")"
                    SQL += " or (Ultimo_Mes_Calculado = " & MES & " and Ultimo_Ano_Calculado = " & ANO
                    SQL += " and convert(varchar(4),year(DataImobilizacaoBem)) + right('00'+convert(varchar(2),month(DataImobilizacaoBem)),2) <= " & ANO & MES & "))"

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    Dim SQLCount2 As String = ""

                    SQL = " select count(*) from #b"

                    cmd.CommandText = SQL
                    ' An empty #b ends the rollout; otherwise the loop below repeats until #t has
                    ' no rows.
                    SQLCount2 = cmd.ExecuteScalar()
                    If SQLCount2 = 0 Then
                        GoTo SaiWhile1A
                    End If


                    Dim da2A = New OleDbDataAdapter
                    Dim ds2A = New DataSet
                    Dim DtUltimoMesCalculadoA As String = ""

                    ' The SELECT INTO and the final select run as one batch, and the adapter fills
                    ' from the result rows ordered by COD_IND_BEM.
                    SQL = " select "
                    SQL += " DIFERENCA = (DATEDIFF(MONTH, convert(varchar, CONCAT(b.Ultimo_Mes_Calculado,'/01/',b.Ultimo_Ano_Calculado), 112), convert(varchar, CONCAT(" & MES & ",'/01/'," & ANO & "), 112))), "
                    SQL += " b.Ultimo_Mes_Calculado, b.Ultimo_Ano_Calculado, "

                    SQL += " b.COD_IND_BEM, "
                    SQL += " BAIXA = case when NUM_PARC = NrParcelasApropriar then 'S' else 'N' end,"

                    SQL += " INICIAL = case when not exists (select g.COD_IND_BEM from G125 g"
                    SQL += "                                where g.CaixaEntrada = b.CaixaEntrada"
                    SQL += "                                and g.COD_IND_BEM = b.COD_IND_BEM"
                    SQL += "                                and g.Ano = b.Ultimo_Ano_Calculado and g.Mes = b.Ultimo_Mes_Calculado) then 'S' else 'N' end"

                    SQL += " into #t"
                    SQL += " from #b b"
                    SQL += " where  not exists (select g.COD_IND_BEM from G125 g"
                    SQL += " where g.CaixaEntrada = b.CaixaEntrada"
                    SQL += " and g.COD_IND_BEM = b.COD_IND_BEM"
                    SQL += " and g.Ano = " & ANO & " and g.Mes = " & MES & ")"
                    SQL += "select * from #t order by COD_IND_BEM "

                    cmd.CommandText = SQL

                    da2A.SelectCommand = cmd
                    da2A.Fill(ds2A, "Tabela")

                    Dim contA As Integer
                    Dim DIFERENCAA As String
                    Dim DIFERENCAA_RF As String
                    Dim ContMesDifA As String

                    For contA = 0 To ds2A.Tables("Tabela").Rows.Count - 1

                        ' The "A" criterion shortens the gap by one month: 3 becomes 2, while 1
                        ' and 0 become 1. DIFERENCAA keeps this adjusted gap for the start-month
                        ' calculation.
                        DIFERENCAA_RF = ds2A.Tables("Tabela")(contA)("DIFERENCA")

                        If DIFERENCAA_RF - 1 = 0 Or DIFERENCAA_RF = 0 Then
                            DIFERENCAA_RF = 1
                        Else
                            DIFERENCAA_RF = DIFERENCAA_RF - 1
                        End If

                        DIFERENCAA = DIFERENCAA_RF

                        ContMesDifA = 0

                        ' A negative adjusted gap is raised to 2 so the loop still runs, while
                        ' DIFERENCAA keeps the negative value.
                        If DIFERENCAA_RF <= 0 Then
                            DIFERENCAA_RF = 2 '-- força entrar no WHILE
                        End If

                        Dim xG110AntA As New G110(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

                        ' The start month is the period moved back by the adjusted gap: period
                        ' month 4 with DIFERENCA 3 (adjusted to 2) gives month 2.
                        Dim dtUltimoMesA As Date = CDate("01/" & MES & "/" & ANO).AddMonths(IIf(DIFERENCAA = 0, 1, DIFERENCAA) * -1)

                        Dim MesUltimoCalculadoA As String = Format(dtUltimoMesA.Month, "00")
                        Dim AnoUltimoCalculadoA As String = Format(dtUltimoMesA.Year, "0000")

                        xG110AntA.MES = MesAnt
                        xG110AntA.ANO = AnoAnt

                        ' Same one-time advance as in "P", skipped for a first-entry or fully
                        ' appropriated asset.
                        If DIFERENCAA_RF >= 1 And ds2A.Tables("Tabela").Rows(contA).Item("INICIAL") = "N" And ds2A.Tables("Tabela").Rows(contA).Item("BAIXA") = "N" Then

                            SQL = " Update #b"
                            SQL += " set TIPO_MOV = 'SI', "
                            SQL += " " & vbTab & " NUM_PARC = (NUM_PARC + 1) "
                            SQL += " where Ultimo_TIPO_MOV in ('SI', 'ID', 'IA', 'MC', 'IM')"
                            SQL += " and COD_IND_BEM = " & ds2A.Tables("Tabela").Rows(contA).Item("COD_IND_BEM")
                            cmd.CommandText = SQL
                            cmd.ExecuteNonQuery()

                        End If

                        ' One G126 row per adjusted month. Example: adjusted gap 2 with NUM_PARC 5
                        ' writes installments 6 and 7 for the start month and the one after.
                        ' Unlike "P", a first-entry asset is not cut to a single row.
                        Do While DIFERENCAA_RF > ContMesDifA

                            If ds2A.Tables("Tabela").Rows(contA).Item("BAIXA") = "S" Then
                                ContMesDifA = 0
                            End If

                            SQL = " insert G126 ("
                            SQL += " Ano,"
                            SQL += " Mes,"
                            SQL += " CaixaEntrada,"
                            SQL += " COD_IND_BEM,"
                            SQL += " TIPO_MOV,"
                            SQL += " DT_INI,"
                            SQL += " DT_FIM,"
                            SQL += " NUM_PARC,"
                            SQL += " VL_PARC_PASS,"
                            SQL += " VL_TRIB_OC,"
                            SQL += " VL_TOTAL,"
                            SQL += " IND_PER_SAI,"
                            SQL += " VL_PARC_APROP,"
                            SQL += " UsuarioInclusao)"
                            SQL += " Select "
                            SQL += " Ano = " & ANO & ","
                            SQL += " Mes = " & MES & ","
                            SQL += " CaixaEntrada,"
                            SQL += " COD_IND_BEM,"
                            SQL += " TIPO_MOV,"

                            SQL += " DT_INI = DATEADD(MONTH," & ContMesDifA & ",CONCAT(" & MesUltimoCalculadoA & ",'/01/'," & AnoUltimoCalculadoA & ")), "
                            SQL += " DT_FIM = EOMONTH(CONCAT(" & MesUltimoCalculadoA & ",'/01/'," & AnoUltimoCalculadoA & ")," & ContMesDifA & "),"

                            SQL += " NUM_PARC,"
                            SQL += " VL_PARC_PASS,"
                            SQL += " VL_TRIB_OC,"
                            SQL += " VL_TOTAL,"
                            SQL += " IND_PER_SAI,"
                            SQL += " VL_PARC_APROP,"
                            SQL += " UsuarioInclusao = " & Funcoes.aspas(Usuario)
                            SQL += " from #b"
                            SQL += " where COD_IND_BEM = " & ds2A.Tables("Tabela").Rows(contA).Item("COD_IND_BEM")
                            SQL += " and Ultimo_TIPO_MOV in ('SI', 'ID', 'IA', 'MC', 'IM')"

                            cmd.CommandText = SQL
                            cmd.ExecuteNonQuery()

                            ContMesDifA = ContMesDifA + 1

                            ' A fully appropriated asset gets a single row.
                            If ds2A.Tables("Tabela").Rows(contA).Item("BAIXA") = "S" Or DIFERENCAA = 0 Then
                                ContMesDifA = DIFERENCAA_RF
                            End If

                            ' The next installment is prepared only while months remain, so
                            ' NUM_PARC ends at the last one written.
                            If Not ContMesDifA = DIFERENCAA_RF Then
                                SQL = " Update #b"
                                SQL += " set TIPO_MOV = 'SI', "
                                SQL += " " & vbTab & " NUM_PARC = (NUM_PARC + 1) "
                                SQL += " where Ultimo_TIPO_MOV in ('SI', 'ID', 'IA', 'MC', 'IM')"
                                SQL += " and COD_IND_BEM = " & ds2A.Tables("Tabela").Rows(contA).Item("COD_IND_BEM")
                                cmd.CommandText = SQL
                                cmd.ExecuteNonQuery()

                            End If
                        Loop

                        ' Under "A" the period's G125 row has NUM_PARC and VL_PARC_PASS set to 0
                        ' for every asset, the installments being recorded in G126.
                        SQL = " insert G125 ("
                        SQL += " Ano,"
                        SQL += " Mes,"
                        SQL += " CaixaEntrada,"
                        SQL += " COD_IND_BEM,"
                        SQL += " DT_MOV,"
                        SQL += " TIPO_MOV,"
                        SQL += " VL_IMOB_ICMS_OP,"
                        SQL += " VL_IMOB_ICMS_ST,"
                        SQL += " VL_IMOB_ICMS_FRT,"
                        SQL += " VL_IMOB_ICMS_DIF,"
                        SQL += " NUM_PARC,"
                        SQL += " VL_PARC_PASS,"
                        SQL += " UsuarioInclusao)"
                        SQL += " Select "
                        SQL += " Ano = " & ANO & ","
                        SQL += " Mes = " & MES & ","
                        SQL += " CaixaEntrada,"
                        SQL += " COD_IND_BEM,"
                        SQL += " DT_MOV = " & Funcoes.aspas(ANO & "-" & MES & "-01") & ","
                        SQL += " TIPO_MOV,"
                        SQL += " VL_IMOB_ICMS_OP,"
                        SQL += " VL_IMOB_ICMS_ST,"
                        SQL += " VL_IMOB_ICMS_FRT,"
                        SQL += " VL_IMOB_ICMS_DIF,"
                        SQL += " 0,"
                        SQL += " 0,"
                        SQL += " UsuarioInclusao = " & Funcoes.aspas(Usuario)
                        SQL += " from #b"
                        SQL += " where COD_IND_BEM = " & ds2A.Tables("Tabela").Rows(contA).Item("COD_IND_BEM")

                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()

                        ' A closing 'BA' row is added when the installment count is reached, as in
                        ' the "P" branch.
                        SQL = " insert G125 ("
                        SQL += " Ano,"
                        SQL += " Mes,"
                        SQL += " CaixaEntrada,"
                        SQL += " COD_IND_BEM,"
                        SQL += " DT_MOV,"
                        SQL += " TIPO_MOV,"
                        SQL += " VL_IMOB_ICMS_OP,"
                        SQL += " VL_IMOB_ICMS_ST,"
                        SQL += " VL_IMOB_ICMS_FRT,"
                        SQL += " VL_IMOB_ICMS_DIF,"
                        SQL += " NUM_PARC,"
                        SQL += " VL_PARC_PASS,"
                        SQL += " UsuarioInclusao)"
                        SQL += " Select "
                        SQL += " Ano = " & ANO & ","
                        SQL += " Mes = " & MES & ","
                        SQL += " CaixaEntrada,"
                        SQL += " COD_IND_BEM,"
                        SQL += " DT_MOV = " & Funcoes.SQLDate(Funcoes.Func_Ultimo_Dia_Mes(ANO, MES), "S", "smalldatetime") & ","
                        SQL += " 'BA',"
                        SQL += " 0,"
                        SQL += " 0,"
                        SQL += " 0,"
                        SQL += " 0,"
                        SQL += " 0,"
                        SQL += " 0,"
                        SQL += " UsuarioInclusao = " & Funcoes.aspas(Usuario)
                        SQL += " from #b"
                        SQL += " where NUM_PARC = NrParcelasApropriar"
                        SQL += " and COD_IND_BEM = " & ds2A.Tables("Tabela").Rows(contA).Item("COD_IND_BEM")

                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()

                        ' G130 and then G140 receive the same document and ICMS data as in "P",
                        ' filtered to 'IM', 'IA', 'MC' and 'AT'.
                        SQL = "INSERT INTO G130("
                        SQL += "ANO,"
                        SQL += "MES,"
                        SQL += "CaixaEntrada,"
                        SQL += "COD_IND_BEM,"
                        SQL += "TIPO_MOV,"
                        SQL += "IND_EMIT,"
                        SQL += "COD_PART,"
                        SQL += "COD_MOD,"
                        SQL += "SERIE,"
                        SQL += "NUM_DOC,"
                        SQL += "CHV_NFE_CTE,"
                        SQL += "DT_DOC,"
                        SQL += "NUM_ITEM,"
                        SQL += "COD_ITEM,"
                        SQL += "NroLRE,"
                        SQL += "FolhaLRE,"
                        SQL += "NUM_DA,"
                        SQL += "QTDE,"
                        SQL += "UNID)"
                        SQL += " Select "
                        SQL += " Ano = " & ANO & ","
                        SQL += " Mes = " & MES & ","
                        SQL += " CaixaEntrada,"
                        SQL += " COD_IND_BEM,"
                        SQL += " TIPO_MOV,"
                        SQL += " IND_EMIT,"
                        SQL += " COD_PART,"
                        SQL += " COD_MOD,"
                        SQL += " SERIE,"
                        SQL += " NUM_DOC,"
                        SQL += " CHV_NFE_CTE,"
                        SQL += " DT_DOC,"
                        SQL += " NUM_ITEM,"
                        SQL += " COD_ITEM,"
                        SQL += " NroLRE,"
                        SQL += " FolhaLRE,"
                        SQL += " NUM_DA,"
                        SQL += " QTDE,"
                        SQL += " UNID"
                        SQL += " from #b"
                        SQL += " where COD_IND_BEM = " & ds2A.Tables("Tabela").Rows(contA).Item("COD_IND_BEM")
                        SQL += " and TIPO_MOV in ('IM','IA','MC','AT')"

                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()

                        SQL = "INSERT INTO G140("
                        SQL += "CaixaEntrada,"
                        SQL += "ANO,"
                        SQL += "MES,"
                        SQL += "COD_IND_BEM,"
                        SQL += "TIPO_MOV,"
                        SQL += "IND_EMIT,"
                        SQL += "COD_PART,"
                        SQL += "COD_MOD,"
                        SQL += "SERIE,"
                        SQL += "NUM_DOC,"
                        SQL += "CHV_NFE_CTE,"
                        SQL += "NUM_ITEM,"
                        SQL += "COD_ITEM,"
                        SQL += "QTDE,"
                        SQL += "UNID,"
                        SQL += "VL_ICMS_OP_APLICADO,"
                        SQL += "VL_ICMS_ST_APLICADO,"
                        SQL += "VL_ICMS_FRT_APLICADO,"
                        SQL += "VL_ICMS_DIF_APLICADO)"
                        SQL += " Select "
                        SQL += " CaixaEntrada,"
                        SQL += " Ano = " & ANO & ","
                        SQL += " Mes = " & MES & ","
                        SQL += " COD_IND_BEM,"
                        SQL += " TIPO_MOV,"
                        SQL += " IND_EMIT,"
                        SQL += " COD_PART,"
                        SQL += " COD_MOD,"
                        SQL += " SERIE,"
                        SQL += " NUM_DOC,"
                        SQL += " CHV_NFE_CTE,"
                        SQL += " NUM_ITEM,"
                        SQL += " COD_ITEM,"
                        SQL += " QTDE,"
                        SQL += " UNID,"
                        SQL += " VL_IMOB_ICMS_OP,"
                        SQL += " VL_IMOB_ICMS_ST,"
                        SQL += " VL_IMOB_ICMS_FRT,"
                        SQL += " VL_IMOB_ICMS_DIF"
                        SQL += " from #b"
                        SQL += " where COD_IND_BEM = " & ds2A.Tables("Tabela").Rows(contA).Item("COD_IND_BEM")
                        SQL += " and TIPO_MOV in ('IM','IA','MC','AT')"

                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()


                        ' Persists the new state. Unlike "P", DIFERENCA is not written back, and
                        ' G126VL_PARC_PASS takes VL_PARC_PASS whatever the asset's dates.
                        SQL = " Update Buffer_Bem"
                        SQL += " set Ultimo_Mes_Calculado = " & MES & ","
                        SQL += " " & vbTab & "Ultimo_Ano_Calculado = " & ANO & ","
                        SQL += " " & vbTab & "Ultima_ParcelaApropriada = b.NUM_PARC,"
                        SQL += "    Ultimo_TIPO_MOV = case when b.NUM_PARC = b.NrParcelasApropriar then 'BA' else b.TIPO_MOV end, "
                        SQL += " " & vbTab & "G126VL_PARC_PASS = b.VL_PARC_PASS,"
                        SQL += " " & vbTab & "VL_TRIB_OC = b.VL_TRIB_OC,"
                        SQL += " " & vbTab & "VL_TOTAL = b.VL_TOTAL,"
                        SQL += " " & vbTab & "VL_PARC_APROP = b.VL_PARC_APROP,"
                        SQL += " " & vbTab & "IND_PER_SAI = b.IND_PER_SAI"
                        SQL += " from #b b"
                        SQL += " where COD_IND_BEM = CodigoBem"
                        SQL += " and COD_IND_BEM = " & ds2A.Tables("Tabela").Rows(contA).Item("COD_IND_BEM")
                        SQL += " AND Buffer_Bem.CaixaEntrada=" & Funcoes.aspas(CaixaEntrada)

                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()


                        ' Rebuilds and repeats until #t is empty, as with the "P" label.
                        If ds2A.Tables("Tabela").Rows.Count - 1 = contA Then
                            ds2A.Clear()
                            GoTo GoFor2
                        End If
                    Next

SaiWhile1A:
                End If
            Else
                '-- não deve ser excluído se for escritura
                If DB.State = ConnectionState.Closed Then DB.Open()

                ' With no positive detail output total, the period's G125 rows for the company are
                ' removed, matching the period through the same YYYYMM key built from Ano and Mes.
                SQL = " Delete from G125 " &
                      " where CaixaEntrada = " & CaixaEntrada &
                      " and convert(varchar(4),Ano) + right('00'+convert(varchar(2),Mes),2) = " & ANO & MES
                If CriterioPeriodoCalculoBlocoG = "P" Then
                ElseIf CriterioPeriodoCalculoBlocoG = "A" Then
                    ' Under "A" the rows with NUM_PARC 0 and TIPO_MOV 'IM' or 'IA' are kept; under
                    ' "P" every row of the period is deleted.
                    SQL += " and (NUM_PARC <> 0 or TIPO_MOV not in ('IM','IA'))"
                End If
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

                ' G126 is cleared with the same period and criterion rule.
                SQL = " Delete from G126 " &
                      " where CaixaEntrada = " & CaixaEntrada &
                      " and convert(varchar(4),Ano) + right('00'+convert(varchar(2),Mes),2) = " & ANO & MES
                If CriterioPeriodoCalculoBlocoG = "P" Then
                ElseIf CriterioPeriodoCalculoBlocoG = "A" Then
                    SQL += " and (NUM_PARC <> 0 or TIPO_MOV not in ('IM','IA'))"
                End If
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()
            End If

            ' Saved again after the rollout or deletion with the same class fields, whichever
            ' branch ran.
            If Not Me.SalvarG110("A") Then
                MsgBox("Erro ao Salvar o Cálculo do G110!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
                Exit Sub
            End If

            ' Finally checks the state as well, so closing here does not lead to a second Close.
            If DB.State = ConnectionState.Open Then DB.Close()

        Catch ex As OleDbException
            ' Database errors and any other exception are shown in a message box and not rethrown;
            ' statements that ran before the error are not undone here.
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            ' Runs on every exit, including the Exit Sub calls inside Try and Catch.
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try


    End Sub

#End Region

End Class
