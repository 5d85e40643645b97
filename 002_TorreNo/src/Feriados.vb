' Keeps a holiday table in a central database and copies it to other databases. Each holiday is a
' national (F), state (E) or city (M) entry. The public fields Data, Tipo, UF, CodigoCidade and
' Descricao act as both input and output: callers set them before PopulaGrid, Excluir, Salvar,
' SelectItem or VerificaFeriados, and SelectItem fills them from the row it finds. Every method
' reuses the one connection and command. Each sets the connection string, opens the connection if
' it is closed, and closes it in Finally, so calls must not overlap. RetornaVencimentoUtil calls
' VerificaFeriados repeatedly to move a due date forward to the next business day.
Imports System.Data.OleDb
Imports TORROREXFuncoes.TORROREXMonitorFuncoes


Public Class Feriados

#Region " DECLARACOES"

    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes

    ''' <summary>
    ''' Shared by every method. Its ConnectionString is reassigned on each call, which OleDb allows
    ''' only while the connection is closed, so each method closes it in Finally.
    ''' </summary>
    Dim DB As New OleDbConnection
    Dim cmd As New OleDb.OleDbCommand
    ''' <summary>
    ''' Declared, but no method here opens a transaction, so each statement commits on its own.
    ''' </summary>
    Dim objTran As OleDb.OleDbTransaction
    Dim DataSet As New DataSet
    Dim dtAdapter As New OleDbDataAdapter

    Dim RS As OleDb.OleDbDataReader
    Dim SQL As String
    Dim ConnectionStringMYGASGER As String
    Dim ConnectionStringCENTRALIZADOR As String

    ''' <summary>
    ''' Holds the date as text; every query passes it through Funcoes.SQLDate. RetornaVencimentoUtil
    ''' overwrites it with each date it tests.
    ''' </summary>
    Public Data As String = ""
    Public Tipo As String = ""
    Public UF As String = ""
    Public Cidade As String = ""
    ''' <summary>
    ''' Compared against TORROREXMunicipio.codigo in the joins, and written as the first part of the
    ''' "code - name" combo text.
    ''' </summary>
    Public CodigoCidade As String = ""
    Public Descricao As String = ""

#End Region

    ''' <summary>
    ''' Stores the two connection strings. MYGASGER is used only for the UF and city combos;
    ''' CENTRALIZADOR is used for the holiday table and for the synchronisation.
    ''' </summary>
    Public Sub New(ByVal _ConnectionStringMYGASGER As String, ByVal _ConnectionStringCENTRALIZADOR As String)
        ConnectionStringCENTRALIZADOR = _ConnectionStringCENTRALIZADOR
        ConnectionStringMYGASGER = _ConnectionStringMYGASGER
        cmd.Connection = DB
    End Sub

    ''' <summary>
    ''' Rebinds the grid to a fresh DataSet each time. The grid is cleared first so columns from an
    ''' earlier binding do not stay behind.
    ''' </summary>
    Public Sub PopulaGrid(ByRef DataGridView1 As DataGridView)
        Try
            DataGridView1.DataSource = Nothing
            DataGridView1.Rows.Clear()
            DataGridView1.Columns.Clear()

            DB.ConnectionString = ConnectionStringCENTRALIZADOR

            cmd.Connection = DB

            If (DB.State = ConnectionState.Closed) Then
                DB.Open()
            End If

            ' Data is returned as dd/mm/yyyy text (style 103), which does not sort by date, so
            ' DataGuia keeps the raw date for the order by. For example, 02/01 sorts before 01/02
            ' as text, but DataGuia puts 01/02 first. cmbCidade builds the same "code - name" text
            ' that PopulaComboCidades adds to its combo.
            SQL = " Select distinct Data = convert(CHAR,f.Data,103),Tipo,CodigoCidade = codigo,f.UF,Descricao,m.Cidade,cmbCidade = codigo + ' - ' + m.Cidade, DataGuia = f.data"
            SQL = SQL & " from TORROREXFeriados f "
            SQL = SQL & " left join TORROREXMunicipio m on (codigoCidade = codigo) "
            SQL = SQL & " Where 1=1 "

            ' An empty or unknown Tipo adds no filter, so every holiday is listed. UF applies only
            ' to E and M, and CodigoCidade only to M. Blank values skip their filter.
            If Tipo = "F" Then
                SQL = SQL & " and  Tipo ='F'"
            ElseIf Tipo = "E" Then
                SQL = SQL & " and  Tipo ='E'"
                If UF.Trim <> "" Then
                    SQL += " and f.UF = " & Funcoes.aspas(UF)
                End If
            ElseIf Tipo = "M" Then
                SQL = SQL & " and  Tipo ='M'"
                If UF.Trim <> "" Then
                    SQL += " and f.UF = " & Funcoes.aspas(UF)
                End If
                If CodigoCidade.Trim <> "" Then
                    SQL += " and f.CodigoCidade = " & Funcoes.aspas(CodigoCidade)
                End If
            End If

            SQL = SQL & " order by  DataGuia"

            cmd.CommandText = SQL

            Dim ds00 As New DataSet, da00 As New OleDbDataAdapter

            da00.SelectCommand = cmd
            ' The adapter opens and closes the connection itself only when the connection starts
            ' closed. Here it is already open, so the Finally below closes it.
            da00.Fill(ds00, "Tabela")
            DataGridView1.DataSource = ds00
            DataGridView1.DataMember = "Tabela"

        Catch odbcx As OleDbException
            MsgBox("Mensagem do Banco de Dados: " & odbcx.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            Dim Message As String
            Message = ex.Message
            MsgBox("Mensagem de Processamento: " & Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If (DB.State = ConnectionState.Open) Then
                DB.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when the delete ran without an exception, even if it matched no rows.
    ''' Errors are shown in a message box and give False.
    ''' </summary>
    Public Function Excluir() As Boolean

        Excluir = False

        Try

            DB.ConnectionString = ConnectionStringCENTRALIZADOR
            cmd.Connection = DB

            If (DB.State = ConnectionState.Closed) Then
                DB.Open()
            End If

            ' This deletes every row with this Data and Tipo (and, for Tipo M, this CodigoCidade;
            ' for Tipo E, this UF).
            SQL = "Delete TORROREXFeriados "
            SQL = SQL & " Where Data = " & Funcoes.SQLDate(Data, "S", "")
            SQL += " And Tipo =" & Funcoes.aspas(Tipo)
            If Tipo = "M" Then
                ' OleDb binds ? markers by position, not by name, so this parameter must be the
                ' only one added.
                SQL += " And CodigoCidade = ?"
                cmd.Parameters.AddWithValue("@CodigoCidade", CodigoCidade)
            ElseIf Tipo = "E" Then
                SQL += " And UF = ?"
                cmd.Parameters.AddWithValue("@UF", UF)
            End If

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            Excluir = True

        Catch odbcx As OleDbException
            MsgBox("Mensagem do Banco de Dados: " & odbcx.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            ' Clearing the parameters matters because cmd is shared. A parameter left over would
            ' be sent with the next command, which has no matching ? marker.
            cmd.Parameters.Clear()
            If (DB.State = ConnectionState.Open) Then
                DB.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Acao "I" inserts. Any other value, including an empty string, runs the update branch.
    ''' </summary>
    Public Function Salvar(ByVal Acao As String) As Boolean

        Salvar = False

        Try

            DB.ConnectionString = ConnectionStringCENTRALIZADOR
            cmd.Connection = DB

            If (DB.State = ConnectionState.Closed) Then
                DB.Open()
            End If

            If Acao = "I" Then
                SQL = "Insert TORROREXFeriados ("
                SQL = SQL + "Data,"
                SQL = SQL + "Tipo,"
                SQL = SQL + "UF,"
                SQL = SQL + "CodigoCidade,"
                SQL = SQL + "Descricao"
                SQL = SQL + ") values ("
                ' A duplicate insert depends on the database's constraints. If an OleDbException
                ' is raised, the message box shows it and the function returns False.
                SQL = SQL & Funcoes.SQLDate(Data, "S", "") & ","
                SQL += Funcoes.aspas(Tipo) & ","
                SQL += Funcoes.aspas(UF) & ","
                SQL += Funcoes.aspas(CodigoCidade) & ","
                SQL += Funcoes.aspas(Descricao) & ")"
            Else
                ' Data and Tipo, plus CodigoCidade for Tipo M and UF for Tipo E, form the key in the
                ' where clause, so an update cannot change them.
                ' A key with no matching row changes nothing and still returns True.
                SQL = "Update TORROREXFeriados Set "
                SQL += "Tipo  = " & Funcoes.aspas(Tipo) & ","
                SQL += "UF = " & Funcoes.aspas(UF) & ","
                SQL += "CodigoCidade   = " & Funcoes.aspas(CodigoCidade) & ","
                SQL += "Descricao  = " & Funcoes.aspas(Descricao)
                SQL = SQL & " Where Data = " & Funcoes.SQLDate(Data, "S", "")
                SQL += " AND Tipo = " & Funcoes.aspas(Tipo)
                If Tipo = "M" Then
                    SQL += " AND CodigoCidade = ?"
                    cmd.Parameters.AddWithValue("@CodigoCidade", CodigoCidade)
                ElseIf Tipo = "E" Then
                    SQL += " AND UF = ?"
                    cmd.Parameters.AddWithValue("@UF", UF)
                End If
            End If

            cmd.CommandText = SQL

            cmd.ExecuteNonQuery()

            Salvar = True

        Catch odbcx As OleDbException
            MsgBox("Mensagem do Banco de Dados: " & odbcx.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            cmd.Parameters.Clear()
            If (DB.State = ConnectionState.Open) Then
                DB.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Looks up a holiday by Data and Tipo only; UF and CodigoCidade are not in the filter. When a
    ''' row is found, it fills the public fields and returns True. Cidade comes back empty when no
    ''' municipality matches, because of the left join.
    ''' </summary>
    Public Function SelectItem() As Boolean

        SelectItem = False

        Try
            DB.ConnectionString = ConnectionStringCENTRALIZADOR

            cmd.Connection = DB

            If (DB.State = ConnectionState.Closed) Then
                DB.Open()
            End If

            SQL = "Select f.*,Cidade From TORROREXFeriados f "
            SQL = SQL + " left join TORROREXMunicipio m on (CodigoCidade = codigo)"

            SQL = SQL + " Where Data = " & Funcoes.SQLDate(Data, "S", "")

            SQL += " And Tipo = " & Funcoes.aspas(Tipo)

            cmd.CommandText = SQL

            RS = cmd.ExecuteReader

            If RS.Read Then
                ' Data is replaced by the stored value turned into text, so its format now follows
                ' the provider's date-to-string conversion, not the caller's original text.
                Data = RS.GetValue(RS.GetOrdinal("Data")).ToString.Trim
                Tipo = RS.GetValue(RS.GetOrdinal("Tipo")).ToString.Trim
                UF = RS.GetValue(RS.GetOrdinal("UF")).ToString.Trim
                CodigoCidade = RS.GetValue(RS.GetOrdinal("CodigoCidade")).ToString.Trim
                Cidade = RS.GetValue(RS.GetOrdinal("Cidade")).ToString.Trim
                Descricao = RS.GetValue(RS.GetOrdinal("Descricao")).ToString.Trim
                SelectItem = True
            End If

            RS.Close()

        Catch odbcx As OleDbException
            MsgBox("Erro No Banco de Dados: " & odbcx.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If (DB.State = ConnectionState.Open) Then
                DB.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Returns True if any holiday of any Tipo, UF or city falls on Data. If the query fails, it
    ''' shows a message and returns False, so RetornaVencimentoUtil treats that day as not a
    ''' holiday.
    ''' </summary>
    Public Function VerificaFeriados() As Boolean

        VerificaFeriados = False

        Try
            DB.ConnectionString = ConnectionStringCENTRALIZADOR

            cmd.Connection = DB

            If (DB.State = ConnectionState.Closed) Then
                DB.Open()
            End If

            SQL = "Select 1 From TORROREXFeriados"
            SQL = SQL & " Where Data = " & Funcoes.SQLDate(Data, "S", "")

            cmd.CommandText = SQL

            RS = cmd.ExecuteReader

            If RS.Read Then
                VerificaFeriados = True
            End If

            RS.Close()

        Catch odbcx As OleDbException
            MsgBox("Erro No Banco de Dados: " & odbcx.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If (DB.State = ConnectionState.Open) Then
                DB.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Fills the combo with distinct UFs of active CaixaEntrada rows from the MYGASGER database,
    ''' after a leading blank item. The DORMENIA check is tested first. When it is true, the
    ''' CaixaEntradaBaseRelacionaProdu filter is ignored even if one is given.
    ''' </summary>
    Public Sub PopulaComboUF(ByRef Combo As ComboBox, ByVal CaixaEntrada As String, ByVal CaixaEntradaBaseRelacionaProdu As String)

        Try
            Combo.Items.Clear()

            DB.ConnectionString = ConnectionStringMYGASGER

            cmd.Connection = DB

            If (DB.State = ConnectionState.Closed) Then
                DB.Open()
            End If

            SQL = " Select Distinct UF "
            SQL = SQL & " from TORROREXCaixaEntrada "
            SQL = SQL & " Where Status ='A' "

            If (Funcoes.VerificaCaixaEntradaDormenia(ConnectionStringMYGASGER, CaixaEntrada)) Then
                SQL = SQL & " and GrupoEconomico ='DORMENIA' "
            ElseIf (CaixaEntradaBaseRelacionaProdu.Trim.Length > 0) Then
                SQL += " and CaixaEntradaBaseRelacionaProdu = " & Funcoes.aspas(CaixaEntradaBaseRelacionaProdu)
            End If

            cmd.CommandText = SQL

            RS = cmd.ExecuteReader

            ' The blank first item lets the user select "no UF", which PopulaGrid treats as no
            ' filter.
            Combo.Items.Add("")

            While RS.Read
                Combo.Items.Add(RS.GetValue(RS.GetOrdinal("UF")).ToString.Trim)
            End While

            RS.Close()

        Catch odbcx As OleDbException
            Throw New Exception("Aviso do Banco de Dados: " + odbcx.Message)
        Catch Ex As Exception
            Throw New Exception("Mensagem do Processamento: " + Ex.Message)
        Finally
            If (DB.State = ConnectionState.Open) Then
                DB.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Fills the combo with "code - name" entries for active CaixaEntrada cities in the given UF.
    ''' It uses the same DORMENIA and CaixaEntradaBaseRelacionaProdu precedence as PopulaComboUF and
    ''' the same leading blank item.
    ''' </summary>
    Public Sub PopulaComboCidades(ByRef Combo As ComboBox, ByVal CaixaEntrada As String, ByVal UF As String, ByVal CaixaEntradaBaseRelacionaProdu As String)

        Try

            Combo.Items.Clear()

            DB.ConnectionString = ConnectionStringMYGASGER

            cmd.Connection = DB

            If (DB.State = ConnectionState.Closed) Then
                DB.Open()
            End If

            SQL = " Select Distinct CodigoCidade,Cidade "
            SQL = SQL & " from TORROREXCaixaEntrada "
            SQL = SQL & " Where Status ='A'   "
            SQL += " and UF = " & Funcoes.aspas(UF)

            If (Funcoes.VerificaCaixaEntradaDormenia(ConnectionStringMYGASGER, CaixaEntrada)) Then
                SQL = SQL & " and  GrupoEconomico ='DORMENIA' "
            ElseIf (CaixaEntradaBaseRelacionaProdu.Trim.Length > 0) Then
                SQL += " and   CaixaEntradaBaseRelacionaProdu = " & Funcoes.aspas(CaixaEntradaBaseRelacionaProdu)
            End If

            cmd.CommandText = SQL

            RS = cmd.ExecuteReader

            Combo.Items.Add("")

            While RS.Read
                Combo.Items.Add(RS.GetValue(RS.GetOrdinal("CodigoCidade")).ToString.Trim + " - " + RS.GetValue(RS.GetOrdinal("Cidade")).ToString.Trim)
            End While

            RS.Close()

        Catch odbcx As OleDbException
            Throw New Exception("Aviso do Banco de Dados: " + odbcx.Message)
        Catch Ex As Exception
            Throw New Exception("Mensagem do Processamento: " + Ex.Message)
        Finally
            If (DB.State = ConnectionState.Open) Then
                DB.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Copies the holidays of the database named CaixaEntrada to every other database listed in
    ''' BasesGrupo.NomeDatabaseSPED. It works in three steps on one open connection. The temporary
    ''' table #Feriados lives only in that connection's session, so the connection must stay open
    ''' from the create statement to the last insert.
    ''' </summary>
    Public Function SincronizaBasesGrupo(ByVal CaixaEntrada As String, ByRef BasesGrupo As DataTable, ByRef lblStatus As Label, ByRef lblProgressBar As ToolStripLabel, ByRef Progressbar As ToolStripProgressBar) As Boolean

        SincronizaBasesGrupo = False

        Try

            DB.ConnectionString = ConnectionStringCENTRALIZADOR

            cmd.Connection = DB

            If (DB.State = ConnectionState.Closed) Then
                DB.Open()
            End If

            Dim NomeBase As String = ""

            ' Application.DoEvents lets the labels repaint during this long loop on the UI thread.
            lblStatus.Text = "Status: (Passo 1/3) Efetuando a Leitura do Cadastro de Feriados"
            Application.DoEvents()

            SQL = "Create table #Feriados ("
            SQL = SQL & " Data date,"
            SQL = SQL & " Tipo char(1),"
            SQL = SQL & " CodigoCidade char(7),"
            SQL = SQL & " UF Char(2),"
            SQL = SQL & " Descricao varchar(100),"
            SQL = SQL & " NomeDatabaseSPED varchar(25) )"

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' Only the row whose name equals CaixaEntrada is read, so #Feriados ends up holding
            ' just the source database's holidays. If no row matches, #Feriados stays empty, and
            ' step 3 still deletes every target table.
            For i As Integer = 0 To BasesGrupo.Rows.Count - 1

                NomeBase = "[" & BasesGrupo.Rows(i)("NomeDatabaseSPED").ToString.Trim & "].dbo.TORROREXFeriados"

                lblStatus.Text = " Status: (Passo 2/3) Inventariar Cadastro de Feriados (" & BasesGrupo.Rows(i)("NomeDatabaseSPED").ToString.Trim & ")"
                Application.DoEvents()

                If BasesGrupo.Rows(i)("NomeDatabaseSPED").ToString.Trim = CaixaEntrada Then

                    SQL = "insert #Feriados ("
                    SQL = SQL & "Data,"
                    SQL = SQL & "Tipo,"
                    SQL = SQL & "CodigoCidade,"
                    SQL = SQL & "UF,"
                    SQL = SQL & "Descricao,"
                    SQL = SQL & "NomeDatabaseSPED)"
                    SQL = SQL & " select o.Data,"
                    SQL = SQL & "o.Tipo,"
                    SQL = SQL & "o.CodigoCidade,"
                    SQL = SQL & "o.UF,"
                    SQL = SQL & "o.Descricao,"
                    SQL += " NomeDatabaseSPED = " & Funcoes.aspas(BasesGrupo.Rows(i)("NomeDatabaseSPED").ToString.Trim)
                    SQL = SQL & " from " & NomeBase & " o (nolock)"

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                End If

                ' The caller's starting Value and Maximum are used as given. Both loops add one
                ' per BasesGrupo row, so Maximum must be at least the row count. Otherwise setting
                ' Value throws, and the error is rethrown below as a processing message.
                Progressbar.Value = Progressbar.Value + 1
                lblProgressBar.Text = Progressbar.Value & "/" & Progressbar.Maximum
                Application.DoEvents()

            Next

            lblProgressBar.Text = ""
            ' Resetting to zero lets step 3 count from the start again with the same Maximum.
            Progressbar.Minimum = 0
            Progressbar.Value = 0

            For i As Integer = 0 To BasesGrupo.Rows.Count - 1

                NomeBase = "[" & BasesGrupo.Rows(i)("NomeDatabaseSPED").ToString.Trim & "].dbo.TORROREXFeriados"

                lblStatus.Text = "Status: (Passo 3/3) Atualizando/Inserindo nas Bases (" & BasesGrupo.Rows(i)("NomeDatabaseSPED").ToString.Trim & ")"
                Application.DoEvents()

                ' Every database except the source is emptied and refilled. The source database
                ' itself is never written.
                If BasesGrupo.Rows(i)("NomeDatabaseSPED").ToString.Trim <> CaixaEntrada Then

                    ' Removes all existing holidays in the target, so holidays entered only in
                    ' that database are lost.
                    SQL = "DELETE FROM " & NomeBase
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    SQL = "insert " & NomeBase & "("
                    SQL = SQL & "Data,"
                    SQL = SQL & "Tipo,"
                    SQL = SQL & "CodigoCidade,"
                    SQL = SQL & "UF,"
                    SQL = SQL & "Descricao)"
                    SQL = SQL & " select distinct o.Data,"
                    SQL = SQL & "o.Tipo,"
                    SQL = SQL & "o.CodigoCidade,"
                    SQL = SQL & "o.UF,"
                    SQL = SQL & "o.Descricao"
                    ' The join to this base's TORROREXCaixaEntrada keeps state holidays only for a
                    ' UF that appears there, and city holidays only for a CodigoCidade that
                    ' appears there. National ones always pass. Each matching CaixaEntrada row
                    ' repeats the holiday, and distinct collapses the repeats. For example, three
                    ' rows with UF SP still give one row per SP holiday.
                    SQL = SQL & " from #Feriados o , [" & BasesGrupo.Rows(i)("NomeDatabaseSPED").ToString.Trim & "].dbo.TORROREXCaixaEntrada c "
                    ' The not exists check compares Data and Tipo only.
                    SQL = SQL & " where not exists ( select 1 from " & NomeBase & " d (nolock)"
                    SQL = SQL & " where d.Data = o.Data"
                    SQL = SQL & " and d.Tipo = o.Tipo )"
                    SQL = SQL & " and ((o.Tipo = 'F') or (o.Tipo = 'E' and o.UF = c.UF) or (o.Tipo = 'M' and o.CodigoCidade = c.CodigoCidade))"

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()


                End If

                Progressbar.Value = Progressbar.Value + 1
                lblProgressBar.Text = Progressbar.Value & "/" & Progressbar.Maximum
                Application.DoEvents()

            Next

            SincronizaBasesGrupo = True

        Catch odbcx As OleDbException
            Throw New Exception("Aviso do Banco de Dados: " & odbcx.Message)
        Catch Ex As Exception
            Throw New Exception("Mensagem do Processamento: " & Ex.Message)
        Finally
            If (DB.State = ConnectionState.Open) Then
                DB.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Counts holidays of every Tipo from Data up to today. between includes both ends. Data is
    ''' untyped and goes straight to SQLDate. Errors show a message and give 0.
    ''' </summary>
    Public Function ContaFeriadosPeriodo(ByVal Data) As Integer

        ContaFeriadosPeriodo = 0

        Try
            DB.ConnectionString = ConnectionStringCENTRALIZADOR

            cmd.Connection = DB

            If (DB.State = ConnectionState.Closed) Then
                DB.Open()
            End If

            SQL = "Select Qtde = count(*) From TORROREXFeriados"
            SQL = SQL & " Where Data between " & Funcoes.SQLDate(Data, "S", "") & " and " & Funcoes.SQLDate(Now, "S", "")

            cmd.CommandText = SQL

            RS = cmd.ExecuteReader

            If RS.Read Then
                ' The count is read as text and converted implicitly to the Integer return value.
                ContaFeriadosPeriodo = RS.GetValue(RS.GetOrdinal("Qtde")).ToString
            End If

            RS.Close()

        Catch odbcx As OleDbException
            MsgBox("Erro No Banco de Dados: " & odbcx.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If (DB.State = ConnectionState.Open) Then
                DB.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Moves a date forward until it is neither a holiday nor a weekend. For example, a Saturday
    ''' that is not a holiday jumps two days to Monday. If that Monday is a holiday, the next check
    ''' moves it to Tuesday. A date that is already a business day comes back unchanged.
    ''' </summary>
    Public Function RetornaVencimentoUtil(ByVal Data As Date) As Date

        Dim VctoUtil = Data

VerificaProximoVenctoUtil:

        ' Sets the shared Data field so VerificaFeriados tests this date. The Date is turned into
        ' text here, and the field keeps the last date tested after the function returns.
        Me.Data = VctoUtil

        ' The holiday check comes before the weekend checks. A holiday on a Saturday moves one day
        ' to Sunday, and the next check moves it on to Monday.
        If (VerificaFeriados()) Then

            VctoUtil = DateAdd(DateInterval.Day, 1, VctoUtil)

        ElseIf (VctoUtil.DayOfWeek = DayOfWeek.Sunday) Then

            VctoUtil = DateAdd(DateInterval.Day, 1, VctoUtil)

        ElseIf (VctoUtil.DayOfWeek = DayOfWeek.Saturday) Then

            VctoUtil = DateAdd(DateInterval.Day, 2, VctoUtil)

        Else

            GoTo EndLoop

        End If

        ' Loops back to test the new date. The loop ends only when a day passes all three checks,
        ' so it runs one query per date it tests.
        GoTo VerificaProximoVenctoUtil

EndLoop:

        Return VctoUtil

    End Function

End Class
