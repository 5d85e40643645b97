' Runs the ECF file audit for the current mailbox (Identificacao) through the stored procedure
' PrRFDAuditoriaECF, selecting its action with an @Funcao code: 'L' lists results, 'P' processes,
' 'J' justifies an error and 'S' saves. ProcessarAuditoria first finds the distinct fabrication
' number and reception sequence pairs still pending in the period, then calls the procedure once
' per pair or once for the whole period, and binds the results to a grid and an error filter
' combo. AssumirErro, SalvarAuditoria and BuscarErrosAuditoria each issue one statement. All
' methods share the class members DB, cmd and SQL, and each opens DB if it is closed and closes it
' again in Finally.
Option Explicit On

Imports System.Data.OleDb

Imports System.Runtime.InteropServices



Imports HtmlAgilityPack

Partial Public Class Arquivos

#Region "Auditoria"

    ''' <summary>
    ''' Returns True when every step succeeds; database errors are rethrown with a "Aviso do Banco
    ''' de Dados" prefix and other errors are rethrown as new exceptions carrying only the message,
    ''' so the caller must catch them.
    ''' </summary>
    Public Function ProcessarAuditoria(ByRef DataGridView1 As DataGridView, ByRef cmbErros As ComboBox, ByVal WorkStation As String, ByVal Ano As String, ByVal Mes As String, ByVal Dia As String, ByVal Funcao As String, ByVal NroFabricacao As String, ByVal SeqRecepcao As String, ByVal TSPED As String, ByVal ModoSilencioso As Boolean) As Boolean
        Dim bRetorno As Boolean = False

        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            Dim dtCaixas As New DataTable
            ' The date is built as text from the parts as given, so the caller must pass
            ' zero-padded values to get a yyyy-MM-dd string the query compares correctly.
            Dim DataMovimento As String = Ano & "-" & Mes & "-" & Dia
            Dim DataMaximaMovimento = DataMovimento


            Dim adp As New OleDbDataAdapter

            ' With no day, the range spans the whole month: the first of the next month minus one
            ' day gives the last day, e.g. Mes "04" yields Ano-04-01 to Ano-04-30. The CDate call
            ' reads "01/Mes/Ano" under the current culture, so it assumes a day-first date format.
            If Dia = "" Then
                DataMovimento = Ano & "-" & Mes & "-01"
                DataMaximaMovimento = Ano & "-" & Mes & "-" & DateAdd(DateInterval.Day, -1, CDate("01/" & Mes & "/" & Ano).AddMonths(1)).Day

            End If

            dtCaixas.Clear()
            ' Pending files are ECF files in the range that have a fabrication number and either
            ' no Sefaz protocol yet or a stored Sefaz message; (nolock) reads without waiting on
            ' locks.
            SQL = " select distinct NroFabricacao, SeqRecepcao from RFDArquivos (nolock) "
            SQL &= " where" & vbTab & "Identificacao" & vbTab & "= " & Funcoes.aspas(Identificacao)
            SQL &= " and" & vbTab & "modelo" & vbTab & vbTab & vbTab & "= 'ECF'"
            SQL &= " and" & vbTab & "DataMovimento" & vbTab & ">= " & Funcoes.aspas(DataMovimento)
            SQL &= " and" & vbTab & "DataMovimento" & vbTab & "<= " & Funcoes.aspas(DataMaximaMovimento)
            SQL &= " and" & vbTab & "isnull(NroFabricacao,'') <> '' "
            SQL &= " and" & vbTab & "( isnull(rtrim(ProtocoloSefaz),'') = '' OR isnull(UltimaMensagemSefaz,'') <> '' )"

            If NroFabricacao.Trim <> "" Then SQL &= " and NroFabricacao = " & Funcoes.aspas(NroFabricacao.Trim)

            ' A CommandTimeout of 0 lets the audit run without a time limit.
            cmd.CommandTimeout = 0
            cmd.CommandText = SQL
            adp.SelectCommand = cmd
            adp.Fill(dtCaixas)

            Dim DataSet1 As New DataSet
            Dim adTabela As New OleDbDataAdapter
            ' Listing with no pending files makes one call without @NroFabricacao and
            ' @SeqRecepcao. Processing ('P') with no pending files goes to the Else branch, where
            ' the loop does nothing and only the closing listing call runs.
            If dtCaixas.Rows.Count = 0 And Funcao = "L" Then
                SQL = "exec PrRFDAuditoriaECF "
                SQL &= " @Estacao = " & Funcoes.aspas(WorkStation) & ","
                SQL &= " @Funcao = " & Funcoes.aspas(Funcao) & ","
                SQL &= " @Identificacao = " & Funcoes.aspas(Identificacao) & ","
                SQL &= " @Ano = " & Funcoes.aspas(Ano) & ","
                SQL &= " @Mes = " & Funcoes.aspas(Mes) & ","
                SQL &= " @Usuario = " & Funcoes.aspas(My.Settings.UsuarioLogin) & ","
                SQL &= " @Dia = " & Funcoes.aspas(Dia.Trim)
                If Funcao = "P" Then SQL &= ", @TSPED = " & Funcoes.aspas(TSPED)
                cmd.CommandTimeout = 0
                cmd.CommandText = SQL
                adTabela.SelectCommand = cmd
                adTabela.Fill(DataSet1, "Tabela")

            Else

                ' Each pending pair gets its own call. Under 'P' the call is executed without
                ' reading results; otherwise each Fill appends that call's rows to the same
                ' "Tabela" table.
                For i As Integer = 0 To dtCaixas.Rows.Count - 1

                    SQL = "exec PrRFDAuditoriaECF "
                    SQL &= " @Estacao = " & Funcoes.aspas(WorkStation) & ","
                    SQL &= " @Funcao = " & Funcoes.aspas(Funcao) & ","
                    SQL &= " @Identificacao = " & Funcoes.aspas(Identificacao) & ","
                    SQL &= " @Ano = " & Funcoes.aspas(Ano) & ","
                    SQL &= " @Mes = " & Funcoes.aspas(Mes) & ","
                    SQL &= " @Usuario = " & Funcoes.aspas(My.Settings.UsuarioLogin) & ","
                    SQL &= " @Dia = " & Funcoes.aspas(Dia.Trim)
                    SQL &= ", @NroFabricacao = " & Funcoes.aspas(dtCaixas.Rows(i)("NroFabricacao").ToString.Trim)
                    SQL &= ", @SeqRecepcao = " & Funcoes.aspas(dtCaixas.Rows(i)("SeqRecepcao").ToString.Trim)
                    If Funcao = "P" Then SQL &= ", @TSPED = " & Funcoes.aspas(TSPED)
                    cmd.CommandTimeout = 0
                    cmd.CommandText = SQL

                    If Funcao = "P" Then
                        cmd.ExecuteNonQuery()

                    Else
                        adTabela.SelectCommand = cmd
                        adTabela.Fill(DataSet1, "Tabela")
                    End If

                Next

                ' After processing, one more call with @Funcao 'L' for the whole period loads the
                ' results the grid shows, so the display reflects the new audit state.
                If Funcao = "P" Then

                    SQL = "exec PrRFDAuditoriaECF "
                    SQL &= " @Estacao = " & Funcoes.aspas(WorkStation) & ","
                    SQL &= " @Funcao = " & Funcoes.aspas("L") & ","
                    SQL &= " @Identificacao = " & Funcoes.aspas(Identificacao) & ","
                    SQL &= " @Ano = " & Funcoes.aspas(Ano) & ","
                    SQL &= " @Mes = " & Funcoes.aspas(Mes) & ","
                    SQL &= " @Usuario = " & Funcoes.aspas(My.Settings.UsuarioLogin) & ","
                    SQL &= " @Dia = " & Funcoes.aspas(Dia.Trim)
                    If Funcao = "P" Then SQL &= ", @TSPED = " & Funcoes.aspas(TSPED)
                    cmd.CommandTimeout = 0
                    cmd.CommandText = SQL

                    adTabela.SelectCommand = cmd
                    adTabela.Fill(DataSet1, "Tabela")

                End If

            End If

            ' The grid and combo are refreshed only when the audit was not limited to one file
            ' (either filter is blank). A single-file audit only reports completion and, unless
            ' ModoSilencioso is set, asks the user to refresh the grid.
            If (NroFabricacao.Trim.Length = 0 Or SeqRecepcao.Trim.Length = 0) Then

                DataGridView1.DataSource = DataSet1
                DataGridView1.DataMember = "Tabela"

                cmbErros.Items.Clear()
                cmbErros.Items.Add("<todos erros/alertas>")
                ' When Fill names the first result set "Tabela", a second result set from the
                ' procedure becomes Tables(1). Its "erro" column feeds the filter list, so the
                ' procedure must return at least two result sets here.
                For j As Integer = 0 To DataSet1.Tables(1).Rows.Count - 1
                    cmbErros.Items.Add(RetornaDescricaoErrosAlertasECF(DataSet1.Tables(1).Rows(j)("erro").ToString.Trim))
                Next

            Else

                If Not ModoSilencioso Then
                    MsgBox("Auditoria Concluida! Faça o Refresh da Grid para Verificar o Resultado!" _
                      , MsgBoxStyle.Exclamation, "MENSAGEM")
                End If

            End If

            bRetorno = True

        Catch ex As OleDbException

            Throw New Exception("Aviso do Banco de Dados: " & ex.Message)

        Catch ex As Exception

            Throw New Exception(ex.Message)

        Finally

            ' Closing in Finally releases the connection even when an exception is rethrown.
            If DB.State = ConnectionState.Open Then DB.Close()

        End Try

        Return bRetorno
    End Function

    ''' <summary>
    ''' Marks ErroJustificado as justified for the file held in the class members NroFabricacao and
    ''' SeqRecepcao. Errors are shown in a message box, any open objTran is rolled back, and the
    ''' function returns False.
    ''' </summary>
    Public Function AssumirErro(ByVal WorkStation As String, ByVal Ano As String, ByVal Mes As String, ByVal Dia As String, ByVal ErroJustificado As String) As Boolean
        Dim bRetorno As Boolean = False

        Try

            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "exec PrRFDAuditoriaECF "
            SQL &= " @Estacao = " & Funcoes.aspas(WorkStation) & ","
            SQL &= " @Funcao = 'J',"
            SQL &= " @Ano = " & Funcoes.aspas(Ano) & ","
            SQL &= " @Mes = " & Funcoes.aspas(Mes) & ","
            SQL &= " @Identificacao = " & Funcoes.aspas(Identificacao) & ","
            SQL &= " @Usuario = " & Funcoes.aspas(My.Settings.UsuarioLogin) & ","
            SQL &= " @Dia = " & Funcoes.aspas(Dia) & ","
            SQL &= " @NroFabricacao = " & Funcoes.aspas(NroFabricacao) & ","
            ' Val sends the sequence unquoted as a number; it reads leading digits, so "12a"
            ' becomes 12 and non-numeric text becomes 0.
            SQL &= " @SeqRecepcao = " & Val(SeqRecepcao) & ","
            SQL &= " @ErroJustificado = " & Funcoes.aspas(ErroJustificado)

            cmd.CommandTimeout = 0
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' This early close leaves the Finally check with nothing to do on success.
            If DB.State = ConnectionState.Open Then DB.Close()
            bRetorno = True

        Catch ex As OleDbException

            If Not objTran Is Nothing Then objTran.Rollback()

            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")

        Catch ex As Exception

            If Not objTran Is Nothing Then objTran.Rollback()

            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")

        Finally

            If DB.State = ConnectionState.Open Then DB.Close()

        End Try

        Return bRetorno
    End Function

    Public Function SalvarAuditoria(ByVal WorkStation As String, ByVal Ano As String, ByVal Mes As String) As Boolean
        Dim bRetorno As Boolean = False

        Try

            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "exec PrRFDAuditoriaECF "
            SQL &= " @Estacao = " & Funcoes.aspas(WorkStation) & ","
            SQL &= " @Funcao = 'S',"
            SQL &= " @Ano = " & Funcoes.aspas(Ano) & ","
            SQL &= " @Mes = " & Funcoes.aspas(Mes) & ","
            ' The combo's placeholder for all permitted mailboxes is sent as NULL, not as its
            ' text.
            If Identificacao = "<todas as caixas de entrada que tenho permissão>" Then
                SQL &= " @Identificacao = NULL,"
            Else
                SQL &= " @Identificacao = " & Funcoes.aspas(Identificacao) & ","
            End If
            SQL &= " @Usuario = " & Funcoes.aspas(My.Settings.UsuarioLogin)

            cmd.CommandTimeout = 0
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            If DB.State = ConnectionState.Open Then DB.Close()
            bRetorno = True

        Catch ex As OleDbException

            If Not objTran Is Nothing Then objTran.Rollback()

            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")

        Catch ex As Exception

            If Not objTran Is Nothing Then objTran.Rollback()

            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")

        Finally

            If DB.State = ConnectionState.Open Then DB.Close()

        End Try

        Return bRetorno
    End Function

    ''' <summary>
    ''' Matching is exact on the two-character code, so "1" or " 01" falls through to
    ''' "&lt;indefinido&gt;"; callers trim the value first.
    ''' </summary>
    Public Function RetornaDescricaoErrosAlertasECF(ByVal Erro As String) As String

        If Erro = "00" Then Return "00 - Arquivo Indefinido Junto a SEFAZ"
        If Erro = "01" Then Return "01 - Ausencia ou Multiplos E02"
        If Erro = "02" Then Return "02 - E02 com Valores Absurdos/Inválidos"
        If Erro = "03" Then Return "03 - Ausencia ou Multiplos E12"
        If Erro = "04" Then Return "04 - E12 com Valores Absurdos/Inválidos"
        If Erro = "05" Then Return "05 - Diferença Entre E14 e E15"
        If Erro = "06" Then Return "06 - E12 com Valor Venda Bruta sem E14 e/ou E15"
        If Erro = "07" Then Return "07 - PLU com caracteres inválidos importação SPED"
        If Erro = "08" Then Return "08 - PLU com totalizadores diferentes entre si"
        If Erro = "09" Then Return "09 - E14 com Valores Absurdos/Inválidos"
        If Erro = "10" Then Return "10 - E15 com Valores Inválidos (Qtde ou Qtde Canc ou Val.Item)"
        If Erro = "11" Then Return "11 - Ausencia de E14 com E15 ou vice-versa"
        If Erro = "12" Then Return "12 - Totalizadores E13 divergente Venda Bruta E12"
        If Erro = "13" Then Return "13 - Totalizadores no E15 Inexistentes no E13"
        If Erro = "14" Then Return "14 - COOs Duplicados no E14"
        If Erro = "15" Then Return "15 - Totalizadores no E13 Inexistentes no E15"
        If Erro = "16" Then Return "16 - COOs no E15 Inexistentes no E14"
        If Erro = "17" Then Return "17 - COOs no E14 Inexistentes no E15"
        If Erro = "18" Then Return "18 - Totalizadores Inexistentes no E15"
        If Erro = "97" Then Return "97 - Arquivo Faltando em Reserva"
        If Erro = "98" Then Return "98 - Arquivo Faltando em Manutenção"
        If Erro = "99" Then Return "99 - Arquivo Faltando"

        Return "<indefinido>"

    End Function

    ''' <summary>
    ''' Returns the DIFERENCA text stored for the file identified by the class members. Returns an
    ''' empty string when no row matches or an error occurs, in which case the error is only shown
    ''' to the user.
    ''' </summary>
    Public Function BuscarErrosAuditoria(ByVal Estacao As String) As String
        Dim RetornoDB As String = ""

        Try

            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "select DIFERENCA from RFDArquivos_Audit (nolock)"
            SQL &= " where Estacao = " & Funcoes.aspas(Estacao)
            SQL &= " and   identificacao = " & Funcoes.aspas(Identificacao)
            ' DataMovimento is parsed with CDate under the current culture and reformatted as
            ' yyyy/MM/dd for the comparison.
            SQL &= " and   DataMovimento = " & Funcoes.aspas(Format(CDate(DataMovimento), "yyyy/MM/dd"))
            SQL &= " and   NroFabricacao = " & Funcoes.aspas(NroFabricacao)
            SQL &= " and   SeqRecepcao   = " & Funcoes.SQLDecimal(SeqRecepcao)

            cmd.CommandText = SQL
            RS = cmd.ExecuteReader

            ' If several rows match, each read overwrites the result, so the last row returned
            ' wins.
            Do While RS.Read

                RetornoDB = RS("DIFERENCA").ToString

            Loop

            RS.Close()

        Catch ex As OleDbException

            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")

        Finally

            If DB.State = ConnectionState.Open Then DB.Close()
        End Try


        Return RetornoDB
    End Function

#End Region


End Class
