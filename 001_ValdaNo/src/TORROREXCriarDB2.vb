' Creates a SQL Server database from a template database and then prepares its contents and its
' registration. CriarDatabaseNoServidor backs up the template over a fixed administrative
' connection to a shared folder. It then works on the destination connection: it restores that
' file under the new name, renames the logical files, switches context, recreates the application
' user and runs a first full backup whose batch MontaComando1oBackup builds. SincronizaSetupRFDNFE
' refills reference tables from the linked server BRANCO, and SetupCaixaEntrada copies or updates
' one inbox row and activates it on the master. The path functions map a server name and file
' extension to fixed folders, and each database method opens its own connection, closes it in
' Finally and rethrows failures as a plain Exception carrying only the message text.
Imports System.IO
Imports System.Data.OleDb
Imports System.Windows.Forms.Cursor

Imports Ionic.Utils.Zip
Imports TORROREXFuncoes.GarbeBexFuncoes


''' <summary>
''' Holds no per-call state apart from the Funcoes helper, since every method builds its connection,
''' command and SQL text in local variables.
''' </summary>
Public Class TORROREXCriarDB2
    ''Cria o Objeto da Classe com as Funções

    Private Funcoes As New TORROREXFuncoes.GarbeBexFuncoes

    ''' <summary>
    ''' Doubles each closing bracket so the value can sit inside [ ] as an identifier, e.g. "Ab]c"
    ''' becomes "Ab]]c", which SQL Server reads back as Ab]c; callers add the surrounding brackets
    ''' themselves.
    ''' </summary>
    Private Function EscapaNomeSql(ByVal Nome As String) As String
        Return Replace(Nome, "]", "]]")
    End Function

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a '...' literal, e.g. "O'Neil" becomes
    ''' "O''Neil"; used for file paths, logical file names and values, while bracketed identifiers
    ''' go through EscapaNomeSql instead.
    ''' </summary>
    Private Function EscapaTextoSql(ByVal Texto As String) As String
        Return Replace(Texto, "'", "''")
    End Function

    ''' <summary>
    ''' DatabaseTemplate is both the source database and the prefix of its logical files
    ''' (&lt;template&gt;_Data and &lt;template&gt;_Log). PathDatabase and PathLogDatabase are
    ''' folders on the destination server, and IPServidorDestino only feeds the instance name used
    ''' in the first backup's file name. Steps run strictly in order and any failure throws at once,
    ''' so work already done stays in place; for example, if the user step fails, the restored
    ''' database remains on the server.
    ''' </summary>
    Public Sub CriarDatabaseNoServidor(ByVal IDSolicitacao As String, ByVal DatabaseTemplate As String, ByVal ConnectionStringDBDestino As String, ByVal PathDatabase As String, ByVal PathLogDatabase As String, ByVal IPServidorDestino As String, ByVal NomeDatabase As String)
        Funcoes.NovaGravaLogOperacao("", "", "", "IDSolicitacao = " & IDSolicitacao & " - Iniciando o Processamento ...")


        Dim Cmd As OleDbCommand
        Dim Conn As New OleDbConnection
        Dim Sql As String
        Dim ComandoBackup As String = ""
        Dim PathTemplateBackup As String = ""
        Dim ConnectionStringDBDBA As String

        Cmd = New OleDbCommand
        Cmd.Connection = Conn
        ' Zero means the command waits without limit, which the backup and restore statements of
        ' large databases may need.
        Cmd.CommandTimeout = 0

        ' The template's server writes the .BAK here and the destination server reads it back, so
        ' both SQL Server services must be able to reach this share.
        PathTemplateBackup = "\\fileserver.example\TempCreateDatabase\"
        ' The template backup always runs on this fixed DBA server, whatever the destination; the
        ' password is fetched again on each call.
        ConnectionStringDBDBA = "Provider=SQLOLEDB.1;Data Source=sql.branco.example,21433;Initial Catalog=DBA;User ID=createdatabase;password=" & Funcoes.BuscaSenhaCreateDatabase() & ";LANGUAGE=us_english;Use Procedure for Prepare=1;Connection Lifetime=0;Max Pool Size=100;Pooling=True"

        Funcoes.NovaGravaLogOperacao("", "", "", "IDSolicitacao = " & IDSolicitacao & " - Efetuando Backup do Database Template: " & DatabaseTemplate & " ...")
        ''Backup do Database TEMPLATE usado como base
        Try
            ' Conn is reused for two servers; OleDbConnection rejects a new ConnectionString while
            ' open, which is why the Finally below closes it before the destination string is set.
            Conn.ConnectionString = ConnectionStringDBDBA
            If (Conn.State = ConnectionState.Closed) Then
                Conn.Open()
            End If
            ' For a template named Modelo the file is Modelo.BAK in the share; FORMAT and INIT
            ' overwrite any earlier backup in that file, so it holds a single backup set, and that
            ' set is the one the restore below reads.
            ComandoBackup = "BACKUP DATABASE [" & EscapaNomeSql(DatabaseTemplate) & "] TO DISK = '" & PathTemplateBackup & "\" & EscapaTextoSql(DatabaseTemplate) & ".BAK' WITH FORMAT, INIT, COMPRESSION,  NAME = '" & EscapaTextoSql(DatabaseTemplate) & "', DESCRIPTION = 'Executado por Criacao Database'"
            Cmd.CommandText = ComandoBackup
            Cmd.ExecuteNonQuery()
        Catch Erro As Exception
            ' Only the message text is carried forward, prefixed with the step so the caller's log
            ' shows which command failed.
            Throw New Exception("Erro no Comando Backup da Base Template: " & Erro.Message)
        Finally
            If (Conn.State = ConnectionState.Open) Then
                Conn.Close()
            End If
        End Try


        Try
            ' All remaining steps share this one open destination connection, so the context
            ' switch made further down applies to the user and backup statements that follow it.
            Conn.ConnectionString = ConnectionStringDBDestino
            If (Conn.State = ConnectionState.Closed) Then
                Conn.Open()
            End If
            Funcoes.NovaGravaLogOperacao("", "", "", "IDSolicitacao = " & IDSolicitacao & " - Efetuando o Restore do Database Template como:  " & NomeDatabase & " ...")
            ''Restore do Database TEMPLATE usado como base
            Try
                ' Example: template Modelo, NomeDatabase Cliente1 and PathDatabase D:\Data give
                ' D:\Data\Cliente1.MDF, with the log at PathLogDatabase\Cliente1.LDF. MOVE must
                ' name the template's logical files exactly as Modelo_Data and Modelo_Log, or the
                ' restore fails. With no REPLACE option, SQL Server refuses to restore over an
                ' existing database made from a different one, so NomeDatabase is expected to be
                ' new. RECOVERY brings the database online for the next steps.
                Sql = "RESTORE DATABASE [" & EscapaNomeSql(NomeDatabase) & "] FROM  DISK = '" & PathTemplateBackup & "\" & EscapaTextoSql(DatabaseTemplate) & ".BAK'"
                Sql = Sql & " WITH"
                Sql = Sql & " MOVE '" & EscapaTextoSql(DatabaseTemplate) & "_Data'" & " TO		'" & EscapaTextoSql(PathDatabase) & "\" & EscapaTextoSql(NomeDatabase) & ".MDF',"
                Sql = Sql & " MOVE '" & EscapaTextoSql(DatabaseTemplate) & "_Log'" & " TO		'" & EscapaTextoSql(PathLogDatabase) & "\" & EscapaTextoSql(NomeDatabase) & ".LDF',"
                Sql = Sql & " RECOVERY"

                Cmd.CommandText = Sql
                Cmd.ExecuteNonQuery()

            Catch Erro As Exception
                Throw New Exception("Erro no Comando Restore da Base Template: " & Erro.Message)
            End Try


            Funcoes.NovaGravaLogOperacao("", "", "", "IDSolicitacao = " & IDSolicitacao & " - Ajustando o Nome Logico do Database ...")
            ''Alter Database do Database para ajustar nome logico do arquivo
            Try
                Sql = ""
                ' After a restore the logical names still carry the template's prefix; both ALTER
                ' statements run in one batch and rename them to Cliente1_Data and Cliente1_Log,
                ' matching the <name>_Data and <name>_Log pattern that the restore step relies on.
                ' Physical files are untouched. The old name is an identifier, hence brackets,
                ' while NEWNAME is a literal, hence quotes.
                Sql = Sql & " ALTER DATABASE [" & EscapaNomeSql(NomeDatabase) & "] MODIFY FILE ( NAME = [" & EscapaNomeSql(DatabaseTemplate & "_Data") & "], NEWNAME = '" & EscapaTextoSql(NomeDatabase) & "_Data' )"
                Sql = Sql & " ALTER DATABASE [" & EscapaNomeSql(NomeDatabase) & "] MODIFY FILE ( NAME = [" & EscapaNomeSql(DatabaseTemplate & "_Log") & "], NEWNAME = '" & EscapaTextoSql(NomeDatabase) & "_Log' )"

                Cmd.CommandText = Sql
                Cmd.ExecuteNonQuery()

            Catch Erro As Exception
                Throw New Exception("Erro no Comando Alter Database para Renomear Nome Logico: " & Erro.Message)
            End Try

            Funcoes.NovaGravaLogOperacao("", "", "", "IDSolicitacao = " & IDSolicitacao & " - Mudando o Contexto do Database da Conexão Destino para o Database: " & NomeDatabase & " ...")
            ''Muda o Contexto da Conexão para o Database Destino
            Try
                Dim NomeDB As String
                ' Makes the new database the connection's current one, so the unqualified DROP
                ' USER, CREATE USER and role statements below act on it and not on the login's
                ' default database.
                NomeDB = "[" & NomeDatabase & "]"
                Conn.ChangeDatabase(NomeDB)
            Catch Erro As Exception
                Throw New Exception("Erro no Trocar o Contexto do Database: " & Erro.Message)
            End Try

            Funcoes.NovaGravaLogOperacao("", "", "", "IDSolicitacao = " & IDSolicitacao & " - Ajustando o Usuario 'taldato' ...")
            ''Recria o usuario da aplicacao no Database
            Try
                ' DROP USER fails when the restored database has no user named taldato, so the
                ' template must carry that user. Dropping and recreating it ties the database user
                ' to the taldato login of this server, because the restored user still holds the
                ' security identifier from the template's server. GRANT EXECUTE TO PUBLIC lets
                ' every user of the database execute its procedures and functions.
                Sql = "DROP USER [taldato]"
                Sql = Sql & " CREATE USER [taldato] FOR LOGIN [taldato] WITH DEFAULT_SCHEMA=[dbo]"
                ' Role membership gives taldato read and write access to every user table without
                ' any object-level grants.
                Sql = Sql & " exec sys.sp_addrolemember @membername = 'taldato', @rolename = 'db_datareader'"
                Sql = Sql & " exec sys.sp_addrolemember @membername = 'taldato', @rolename = 'db_datawriter'"
                Sql = Sql & " GRANT EXECUTE TO PUBLIC"
                ' The five statements go to the server as a single batch in one call.
                Cmd.CommandText = Sql
                Cmd.ExecuteNonQuery()
            Catch Erro As Exception
                Throw New Exception("Erro no Comando DROP/CREATE USER [taldato]: " & Erro.Message)
            End Try

            Funcoes.NovaGravaLogOperacao("", "", "", "IDSolicitacao = " & IDSolicitacao & " - Efetuando o 1o. Backup FULL para a Rotina do Backup DIFF ...")
            ''Executa 1o. Backup FULL para habilitar o backup DIFF
            Try
                ' The destination instance name, looked up from IPServidorDestino, becomes part of
                ' the backup file name built in MontaComando1oBackup; the batch runs in the new
                ' database's context.
                Sql = MontaComando1oBackup(NomeDatabase, Funcoes.RetornaNomeInstanciaServidorLocalRemoto(IPServidorDestino), PathTemplateBackup, DatabaseTemplate)
                Cmd.CommandText = Sql
                Cmd.ExecuteNonQuery()
            Catch Erro As Exception
                Dim sErro As String = Erro.Message
                ' An error whose message contains this exact, case-sensitive English text leaves
                ' the empty branch and the step is treated as successful; any other message aborts
                ' with the step prefix.
                If (sErro.IndexOf("Changed database context to") >= 0) Then
                Else
                    Throw New Exception("Erro ao Efetuar o 1o. Backup FULL: " & Erro.Message)
                End If
            End Try

        Catch Erro As Exception
            ' Inner exceptions already carry a step prefix, so rewrapping only the message keeps
            ' that prefix intact; the Finally closes the destination connection on both success
            ' and failure.
            Throw New Exception(Erro.Message)
        Finally
            If (Conn.State = ConnectionState.Open) Then
                Conn.Close()
            End If
        End Try
        ' Reached only when every step completed, since each failure throws before this line.
        Funcoes.NovaGravaLogOperacao("", "", "", "IDSolicitacao = " & IDSolicitacao & " - FIM DO PROCESSAMENTO")

    End Sub

    ''' <summary>
    ''' Replaces the reference tables of the destination database with the copies read from the
    ''' linked server BRANCO. Tarefa is compared to "CriarDBNfe" ignoring case. That value loads
    ''' WebServicesURL and seeds TORROREXParametros. Any other value loads TORROREXRegrasConvCFOP
    ''' instead.
    ''' </summary>
    Sub SincronizaSetupRFDNFE(ByVal ConnectionStringDBDestino As String, ByVal Tarefa As String)

        Dim Cmd As OleDbCommand
        Dim Conn As New OleDbConnection
        Dim Sql As String

        '****** Verifica Conexão no Banco do Centralizador

        Conn.ConnectionString = ConnectionStringDBDestino

        Cmd = New OleDbCommand
        Cmd.Connection = Conn
        ' No timeout, because the statements below copy whole tables across the linked server.
        Cmd.CommandTimeout = 0


        '****** Sincroniza Tabela de Itens
        Dim EtapaAtual As String = ""

        ' Tarefa is read inside the Try, so a Nothing value surfaces as a NullReferenceException
        ' wrapped with the stage name "Sincronizacao Tabelas Matrizes".
        Try
            If (Conn.State = ConnectionState.Closed) Then
                Conn.Open()
            End If

            ' EtapaAtual names the stage in progress and is put in front of any error message by
            ' the handlers at the end.
            EtapaAtual = "Sincronizacao Tabelas Matrizes"

            ' XACT_ABORT ON makes a runtime error roll back the whole transaction, so no table is
            ' left emptied but not refilled when a later insert or linked-server read fails.
            Sql = " SET XACT_ABORT ON BEGIN TRAN"

            ' Each reference table is emptied and refilled completely, inside the same transaction
            ' as all the others.
            Sql = Sql & " delete	TORROREXCfop" & vbCrLf
            Sql = Sql & " insert	TORROREXCfop (CFOP,descricao)" & vbCrLf
            ' Dots are stripped from the code, so 1.102 is stored as 1102. The filter drops rows
            ' whose code is NULL, empty or ends in a blank, since SQL Server compares ' ' equal to
            ' '' after padding and NULL never satisfies <>.
            Sql = Sql & " select	CFO = replace(CFO,'.',''), Descricao from [BRANCO].[MYGASGER].dbo.TaldaToMatrizCFOP with (NOLOCK)" & vbCrLf
            Sql = Sql & " where	right(cfo,1) <> ''" & vbCrLf

            Sql = Sql & " delete	NCMItem" & vbCrLf
            Sql = Sql & " insert	NCMItem (capitulo,item,descricao)" & vbCrLf
            Sql = Sql & " select	capitulo,item,descricao from [BRANCO].[MYGASGER].dbo.EFDMatrizNCM with (NOLOCK)" & vbCrLf

            Sql = Sql & " delete	TORROREXMunicipio" & vbCrLf
            Sql = Sql & " insert	TORROREXMunicipio (Codigo, UF, Cidade)" & vbCrLf
            Sql = Sql & " select	Codigo, UF, Cidade from [BRANCO].[MYGASGER].dbo.TORROREXMatrizMunicipio with (NOLOCK)" & vbCrLf

            Sql = Sql & " delete	TORROREXPaises" & vbCrLf
            Sql = Sql & " insert	TORROREXPaises (Codigo, Pais)" & vbCrLf
            Sql = Sql & " select	Codigo, Pais from [BRANCO].[MYGASGER].dbo.TORROREXMatrizPaises with (NOLOCK)" & vbCrLf

            ' Both sides are upper-cased, so "criardbnfe" and "CRIARDBNFE" both match.
            If Tarefa.ToUpper = "CriarDBNfe".ToUpper Then

                Sql = Sql & " delete	WebServicesURL" & vbCrLf
                Sql = Sql & " insert	WebServicesURL (UF, Ambiente, Versao, Servico, URL, cMod)" & vbCrLf
                ' An Ambiente of '1' becomes 'P' and every other value, '2' included, becomes 'H'.
                ' The WSAutorizadores tables have no linked-server prefix, so they are read from
                ' the destination database itself.
                Sql = Sql & " select	UF = u.UF," _
                              & " Ambiente = case when u.Ambiente = '1' then 'P' else 'H' end," _
                              & " Versao = u.Versao," _
                              & " Servico = u.Servico," _
                              & " URL =  w.URL," _
                              & " cMod = u.Modelo"

                ' An inner join written with a comma: a URL row pairs with a UF row only when
                ' Ambiente, Autorizador, Modelo and Servico all match. Only model 55 in NORMAL
                ' mode is kept.
                Sql = Sql & " from   WSAutorizadoresURL w With (NOLOCK), WSAutorizadoresUF u With (NOLOCK)"
                Sql = Sql & " where	w.Ambiente		= u.Ambiente"
                Sql = Sql & " And    w.Autorizador   = u.Autorizador"
                Sql = Sql & " and    w.Modelo		= u.Modelo"
                Sql = Sql & " And    w.Servico       = u.Servico"
                Sql = Sql & " and    u.Modelo        = '55'"
                Sql = Sql & " And    u.Modalidade    = 'NORMAL'"

            Else

                ' Used for every Tarefa other than CriarDBNfe; the conversion rules are copied
                ' column by column from the master table, in the same order on both sides.
                Sql = Sql & " delete	TORROREXRegrasConvCFOP"

                Sql = Sql & " insert into TORROREXRegrasConvCFOP ("
                Sql = Sql & " TipoImposto,"
                Sql = Sql & " NomeRegra,"
                Sql = Sql & " CFOP,"
                Sql = Sql & " CST,"
                Sql = Sql & " Aplicacao,"
                Sql = Sql & " CFOPPara,"
                Sql = Sql & " CSTPara,"
                Sql = Sql & " RF_TomarCreditoIPI,"
                Sql = Sql & " RF_TomarCreditoPIS,"
                Sql = Sql & " RF_TomarCreditoCOFINS,"
                Sql = Sql & " RF_TomarCreditoICMS,"
                Sql = Sql & " RF_TomarCreditoICMSST )" & vbCrLf
                Sql = Sql & " select "
                Sql = Sql & " TipoImposto,"
                Sql = Sql & " NomeRegra,"
                Sql = Sql & " CFOP,"
                Sql = Sql & " CST,"
                Sql = Sql & " Aplicacao,"
                Sql = Sql & " CFOPPara,"
                Sql = Sql & " CSTPara,"
                Sql = Sql & " RF_TomarCreditoIPI,"
                Sql = Sql & " RF_TomarCreditoPIS,"
                Sql = Sql & " RF_TomarCreditoCOFINS,"
                Sql = Sql & " RF_TomarCreditoICMS,"
                Sql = Sql & " RF_TomarCreditoICMSST"
                Sql = Sql & " from	BRANCO.MYGASGER.dbo.TORROREXMatrizRegrasConvCFOP a" & vbCrLf

            End If

            ' Ends the transaction opened at the start of the batch; all the delete and insert
            ' statements above travel as one command text.
            Sql = Sql & " COMMIT"

            Cmd.CommandText = Sql
            Cmd.ExecuteNonQuery()


            ' Runs after the commit, outside the transaction, so a failure here leaves the
            ' refreshed reference tables in place.
            If Tarefa.ToUpper = "CriarDBNfe".ToUpper Then

                'Parametros
                EtapaAtual = "Inserindo Tabela TORROREXParametros"

                Sql = " INSERT INTO TORROREXParametros ("
                Sql = Sql & " PathBackupDatabase,"
                Sql = Sql & " TORROREXServerIP,"
                Sql = Sql & " TORROREXServerPorta,"
                Sql = Sql & " TORROREXServerConnectionTimeoutMSec,"
                Sql = Sql & " TORROREXServerTemCertificadoA3,"
                Sql = Sql & " PathIntegracaoNFE,"
                Sql = Sql & " IntervaloIntegracaoNFE,"
                Sql = Sql & " TotalControl,"
                Sql = Sql & " StatusIntegracaoNFE,"
                Sql = Sql & " AssinarXML,"
                Sql = Sql & " AmbienteOperacao,"
                Sql = Sql & " DataHoraUltimoAlertaBackupDatabase )"

                Sql = Sql & " select "
                Sql = Sql & " PathBackupDatabase = '',"
                Sql = Sql & " TORROREXServerIP = '127.0.0.1',"
                Sql = Sql & " TORROREXServerPorta = 7373,"
                Sql = Sql & " TORROREXServerConnectionTimeoutMSec = 0,"
                Sql = Sql & " TORROREXServerTemCertificadoA3 = 'S',"
                Sql = Sql & " PathIntegracaoNFE = '',"
                Sql = Sql & " IntervaloIntegracaoNFE = 0,"
                Sql = Sql & " TotalControl = 'N',"
                Sql = Sql & " StatusIntegracaoNFE = 'I',"
                Sql = Sql & " AssinarXML = '1',"
                Sql = Sql & " AmbienteOperacao = 'P',"
                Sql = Sql & " DataHoraUltimoAlertaBackupDatabase = GETDATE()"
                ' The default parameter row is inserted only when the table is empty, so running
                ' again never replaces an existing configuration.
                Sql = Sql & " where (select count(*) from TORROREXParametros ) = 0"

                Cmd.CommandText = Sql
                Cmd.ExecuteNonQuery()
            End If

        Catch Erro As OleDbException
            ' Both handlers produce the same text, e.g. "Na Etapa: Inserindo Tabela
            ' TORROREXParametros - <server message>", with the message trimmed.
            Throw New Exception("Na Etapa: " & EtapaAtual & " - " & Erro.Message.Trim())
        Catch Erro As Exception
            Throw New Exception("Na Etapa: " & EtapaAtual & " - " & Erro.Message.Trim())

        Finally
            If (Conn.State = ConnectionState.Open) Then
                Conn.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Returns a fragment that starts with " and", so it must be appended after an existing WHERE
    ''' condition. "C", "S", "P" and "I" all get the same exclusion list, and any other value,
    ''' compared exactly and with case, returns "" and filters nothing.
    ''' </summary>
    Private Function MontaEscopoTabelas(ByVal ModeloBase As String) As String

        Dim Comando As String = ""

        If ModeloBase = "C" Then
            Comando = Comando & " and object_name(id) not in ( 'dtproperties' ,'sysdiagrams' )"
        ElseIf ModeloBase = "S" Then
            Comando = Comando & " and object_name(id) not in ( 'dtproperties' ,'sysdiagrams' )"
        ElseIf ModeloBase = "P" Then
            Comando = Comando & " and object_name(id) not in ( 'dtproperties' ,'sysdiagrams' )"
        ElseIf ModeloBase = "I" Then
            Comando = Comando & " and object_name(id) not in ( 'dtproperties' ,'sysdiagrams' )"
        End If

        MontaEscopoTabelas = Comando

    End Function

    ''' <summary>
    ''' Unlike the table fragment, this one starts with " where", so it must be the first condition
    ''' of the query it is appended to. Every value other than the four listed models returns "".
    ''' </summary>
    Private Function MontaEscopoFuncoes(ByVal ModeloBase As String) As String

        Dim Comando As String = ""

        If ModeloBase = "C" Then
            Comando = Comando & " where name in ('fnSplit', 'IsAllDigits', 'SoNumeros', 'NovoCalculaDigitoEAN')"
        ElseIf ModeloBase = "S" Then
            Comando = Comando & " where name in ('fnSplit', 'IsAllDigits', 'SoNumeros', 'NovoCalculaDigitoEAN')"
        ElseIf ModeloBase = "P" Then
            Comando = Comando & " where name in ('fnSplit', 'IsAllDigits', 'SoNumeros', 'NovoCalculaDigitoEAN')"
        ElseIf ModeloBase = "I" Then
            Comando = Comando & " where name in ('fnSplit', 'IsAllDigits', 'SoNumeros', 'NovoCalculaDigitoEAN')"
        End If

        MontaEscopoFuncoes = Comando

    End Function

    ''' <summary>
    ''' Only model "C" restricts procedures to names beginning with TORROREX or Pr; whether LIKE
    ''' ignores case depends on the database collation. Every other model returns "".
    ''' </summary>
    Private Function MontaEscopoProcedures(ByVal ModeloBase As String) As String

        Dim Comando As String = ""

        If ModeloBase = "C" Then
            Comando = Comando & " and ( name like 'TORROREX%' or name like 'Pr%' )"
        End If

        MontaEscopoProcedures = Comando

    End Function

    ''' <summary>
    ''' Matching uses a substring of the trimmed, upper-cased server name, tested in the order
    ''' below, and the first hit wins. For example, "srv-azul01" becomes "SRV-AZUL01", which
    ''' contains AZUL. The extension is compared exactly, so "mdf" in lower case, an unknown
    ''' extension or an unmatched server all return "". A Nothing server name throws.
    ''' </summary>
    Function SP3_RetornaPathServidor(ByVal ServidorCentralizador As String, ByVal ExtensaoArquivo As String) As String

        Dim PathServidor As String = ""

        If ServidorCentralizador.Trim.ToUpper.IndexOf("BRANCO") >= 0 Then 'Servidores: Servidor Branco
            If ExtensaoArquivo = "MDF" Then
                PathServidor = ("C:\ClusterStorage\DATA_BRANCO\SQL_DATA")
            ElseIf ExtensaoArquivo = "LDF" Then
                PathServidor = ("C:\ClusterStorage\LOG_BRANCO\SQL_LOG")
            ElseIf ExtensaoArquivo = "BAK" Then
                PathServidor = ("C:\ClusterStorage\BACKUP\BKP_FULL\BRANCO")
            End If
        ElseIf ServidorCentralizador.Trim.ToUpper.IndexOf("AMARELO") >= 0 Then 'Servidores: Servidor AMARELO
            If ExtensaoArquivo = "MDF" Then
                PathServidor = ("C:\ClusterStorage\DATA_AMARELO\SQL_DATA")
            ElseIf ExtensaoArquivo = "LDF" Then
                PathServidor = ("C:\ClusterStorage\LOG_AMARELO\SQL_LOG")
            ElseIf ExtensaoArquivo = "BAK" Then
                PathServidor = ("C:\ClusterStorage\BACKUP\BKP_FULL\AMARELO")
            End If
        ElseIf ServidorCentralizador.Trim.ToUpper.IndexOf("AZUL") >= 0 Then 'Servidores: Servidor AZUL
            If ExtensaoArquivo = "MDF" Then
                PathServidor = ("C:\ClusterStorage\DATA_AZUL\SQL_DATA")
            ElseIf ExtensaoArquivo = "LDF" Then
                PathServidor = ("C:\ClusterStorage\LOG_AZUL\SQL_LOG")
            ElseIf ExtensaoArquivo = "BAK" Then
                PathServidor = ("C:\ClusterStorage\BACKUP\BKP_FULL\AZUL")
            End If
        ElseIf ServidorCentralizador.Trim.ToUpper.IndexOf("VERDE") >= 0 Then 'Servidores: Servidor VERDE
            If ExtensaoArquivo = "MDF" Then
                PathServidor = ("C:\ClusterStorage\DATA_VERDE\SQL_DATA")
            ElseIf ExtensaoArquivo = "LDF" Then
                PathServidor = ("C:\ClusterStorage\LOG_VERDE\SQL_LOG")
            ElseIf ExtensaoArquivo = "BAK" Then
                PathServidor = ("C:\ClusterStorage\BACKUP\BKP_FULL\VERDE")
            End If
        ElseIf ServidorCentralizador.Trim.ToUpper.IndexOf("VERMELHO") >= 0 Then 'Servidores: Servidor VERMELHO
            If ExtensaoArquivo = "MDF" Then
                PathServidor = ("C:\ClusterStorage\DATA_VERMELHO\SQL_DATA")
            ElseIf ExtensaoArquivo = "LDF" Then
                PathServidor = ("C:\ClusterStorage\LOG_VERMELHO\SQL_LOG")
            ElseIf ExtensaoArquivo = "BAK" Then
                PathServidor = ("C:\ClusterStorage\BACKUP\BKP_FULL\VERMELHO")
            End If
        ElseIf ServidorCentralizador.Trim.ToUpper.IndexOf("ROXO") >= 0 Then 'Servidores: Servidor ROXO
            If ExtensaoArquivo = "MDF" Then
                PathServidor = ("C:\ClusterStorage\DATA_ROXO\SQL_DATA")
            ElseIf ExtensaoArquivo = "LDF" Then
                PathServidor = ("C:\ClusterStorage\LOG_ROXO\SQL_LOG")
            ElseIf ExtensaoArquivo = "BAK" Then
                PathServidor = ("C:\ClusterStorage\BACKUP\BKP_FULL\ROXO")
            End If
        ElseIf ServidorCentralizador.Trim.ToUpper.IndexOf("PRETO") >= 0 Then 'Servidores: Servidor PRETO
            If ExtensaoArquivo = "MDF" Then
                PathServidor = ("C:\ClusterStorage\DATA_PRETO\SQL_DATA")
            ElseIf ExtensaoArquivo = "LDF" Then
                PathServidor = ("C:\ClusterStorage\LOG_PRETO\SQL_LOG")
            ElseIf ExtensaoArquivo = "BAK" Then
                PathServidor = ("C:\ClusterStorage\BACKUP\BKP_FULL\PRETO")
            End If
        End If


        Return PathServidor

    End Function

    ''' <summary>
    ''' Same server matching as SP3_RetornaPathServidor, plus an "SQL" extension. For MDF the path
    ''' also depends on ModeloBase, compared after Trim and with case: "GarbeBex" or "C", "SPED",
    ''' "S" or "P", "INV" or "I", and "RFDNFE". An unlisted model returns "" for MDF only. LDF, BAK
    ''' and SQL do not depend on the model.
    ''' </summary>
    Function OLD_RetornaPathServidor(ByVal ServidorCentralizador As String, ByVal ExtensaoArquivo As String, ByVal ModeloBase As String) As String

        ' A server that matches no name, or an extension other than MDF, LDF, BAK and SQL, leaves
        ' the result "".
        Dim PathServidor As String = ""

        If ServidorCentralizador.Trim.ToUpper.IndexOf("BRANCO") >= 0 Then 'Servidores: Servidor Branco
            If ExtensaoArquivo = "MDF" Then
                ' Example: server "Amarelo-01", extension "MDF", ModeloBase " S " gives
                ' P:\SQLDatabases\SPED once trimmed, while "sped" in lower case matches nothing
                ' and returns "". VB's Or evaluates every comparison, so a Nothing ModeloBase
                ' throws whenever the extension is MDF.
                If ModeloBase.Trim = "GarbeBex" Or ModeloBase.Trim = "C" Then
                    PathServidor = ("L:\SQLDatabases\CENTRALIZADOR")
                ElseIf ModeloBase.Trim = "SPED" Or ModeloBase.Trim = "S" Or ModeloBase.Trim = "P" Then
                    PathServidor = ("L:\SQLDatabases\SPED")
                ElseIf ModeloBase.Trim = "INV" Or ModeloBase.Trim = "I" Then
                    PathServidor = ("L:\SQLDatabases\INV")
                ElseIf ModeloBase.Trim = "RFDNFE" Then
                    PathServidor = ("L:\SQLDatabases\RFDNFE")
                End If
            ElseIf ExtensaoArquivo = "LDF" Then
                PathServidor = ("R:\SQLDatabases\TRANSACTLOG")
            ElseIf ExtensaoArquivo = "BAK" Then
                PathServidor = ("R:\SQLDatabasesBAK")
            ElseIf ExtensaoArquivo = "SQL" Then
                PathServidor = ("E:\")
            End If
        ElseIf ServidorCentralizador.Trim.ToUpper.IndexOf("AMARELO") >= 0 Then 'Servidores: Servidor AMARELO
            If ExtensaoArquivo = "MDF" Then
                If ModeloBase.Trim = "GarbeBex" Or ModeloBase.Trim = "C" Then
                    PathServidor = ("P:\SQLDatabases\CENTRALIZADOR")
                ElseIf ModeloBase.Trim = "SPED" Or ModeloBase.Trim = "S" Or ModeloBase.Trim = "P" Then
                    PathServidor = ("P:\SQLDatabases\SPED")
                ElseIf ModeloBase.Trim = "INV" Or ModeloBase.Trim = "I" Then
                    PathServidor = ("P:\SQLDatabases\INV")
                ElseIf ModeloBase.Trim = "RFDNFE" Then
                    PathServidor = ("P:\SQLDatabases\RFDNFE")
                End If
            ElseIf ExtensaoArquivo = "LDF" Then
                PathServidor = ("V:\SQLDatabases\TRANSACTLOG")
            ElseIf ExtensaoArquivo = "BAK" Then
                PathServidor = ("V:\SQLDatabasesBAK")
            ElseIf ExtensaoArquivo = "SQL" Then
                PathServidor = ("J:\")
            End If
        ElseIf ServidorCentralizador.Trim.ToUpper.IndexOf("AZUL") >= 0 Then 'Servidores: Servidor AZUL
            If ExtensaoArquivo = "MDF" Then
                If ModeloBase.Trim = "GarbeBex" Or ModeloBase.Trim = "C" Then
                    PathServidor = ("N:\SQLDatabases\CENTRALIZADOR")
                ElseIf ModeloBase.Trim = "SPED" Or ModeloBase.Trim = "S" Or ModeloBase.Trim = "P" Then
                    PathServidor = ("N:\SQLDatabases\SPED")
                ElseIf ModeloBase.Trim = "INV" Or ModeloBase.Trim = "I" Then
                    PathServidor = ("N:\SQLDatabases\INV")
                ElseIf ModeloBase.Trim = "RFDNFE" Then
                    PathServidor = ("N:\SQLDatabases\RFDNFE")
                End If
            ElseIf ExtensaoArquivo = "LDF" Then
                PathServidor = ("T:\SQLDatabases\TRANSACTLOG")
            ElseIf ExtensaoArquivo = "BAK" Then
                PathServidor = ("T:\SQLDatabasesBAK")
            ElseIf ExtensaoArquivo = "SQL" Then
                PathServidor = ("G:\")
            End If
        ElseIf ServidorCentralizador.Trim.ToUpper.IndexOf("VERDE") >= 0 Then 'Servidores: Servidor VERDE
            If ExtensaoArquivo = "MDF" Then
                If ModeloBase.Trim = "GarbeBex" Or ModeloBase.Trim = "C" Then
                    PathServidor = ("O:\SQLDatabases\CENTRALIZADOR")
                ElseIf ModeloBase.Trim = "SPED" Or ModeloBase.Trim = "S" Or ModeloBase.Trim = "P" Then
                    PathServidor = ("O:\SQLDatabases\SPED")
                ElseIf ModeloBase.Trim = "INV" Or ModeloBase.Trim = "I" Then
                    PathServidor = ("O:\SQLDatabases\INV")
                ElseIf ModeloBase.Trim = "RFDNFE" Then
                    PathServidor = ("O:\SQLDatabases\RFDNFE")
                End If
            ElseIf ExtensaoArquivo = "LDF" Then
                PathServidor = ("U:\SQLDatabases\TRANSACTLOG")
            ElseIf ExtensaoArquivo = "BAK" Then
                PathServidor = ("U:\SQLDatabasesBAK")
            ElseIf ExtensaoArquivo = "SQL" Then
                PathServidor = ("I:\")
            End If
        ElseIf ServidorCentralizador.Trim.ToUpper.IndexOf("VERMELHO") >= 0 Then 'Servidores: Servidor VERMELHO
            If ExtensaoArquivo = "MDF" Then
                If ModeloBase.Trim = "GarbeBex" Or ModeloBase.Trim = "C" Then
                    PathServidor = ("M:\SQLDatabases\CENTRALIZADOR")
                ElseIf ModeloBase.Trim = "SPED" Or ModeloBase.Trim = "S" Or ModeloBase.Trim = "P" Then
                    PathServidor = ("M:\SQLDatabases\SPED")
                ElseIf ModeloBase.Trim = "INV" Or ModeloBase.Trim = "I" Then
                    PathServidor = ("M:\SQLDatabases\INV")
                ElseIf ModeloBase.Trim = "RFDNFE" Then
                    PathServidor = ("M:\SQLDatabases\RFDNFE")
                End If
            ElseIf ExtensaoArquivo = "LDF" Then
                PathServidor = ("S:\SQLDatabases\TRANSACTLOG")
            ElseIf ExtensaoArquivo = "BAK" Then
                PathServidor = ("S:\SQLDatabasesBAK")
            ElseIf ExtensaoArquivo = "SQL" Then
                PathServidor = ("F:\")
            End If
        ElseIf ServidorCentralizador.Trim.ToUpper.IndexOf("PRETO") >= 0 Then 'Servidores: Servidor PRETO
            If ExtensaoArquivo = "MDF" Then
                If ModeloBase.Trim = "GarbeBex" Or ModeloBase.Trim = "C" Then
                    PathServidor = ("Q:\SQLDatabases\CENTRALIZADOR")
                ElseIf ModeloBase.Trim = "SPED" Or ModeloBase.Trim = "S" Or ModeloBase.Trim = "P" Then
                    PathServidor = ("Q:\SQLDatabases\SPED")
                ElseIf ModeloBase.Trim = "INV" Or ModeloBase.Trim = "I" Then
                    PathServidor = ("Q:\SQLDatabases\INV")
                ElseIf ModeloBase.Trim = "RFDNFE" Then
                    PathServidor = ("Q:\SQLDatabases\RFDNFE")
                End If
            ElseIf ExtensaoArquivo = "LDF" Then
                PathServidor = ("Q:\SQLDatabases\TRANSACTLOG")
            ElseIf ExtensaoArquivo = "BAK" Then
                PathServidor = ("Q:\SQLDatabasesBAK")
            ElseIf ExtensaoArquivo = "SQL" Then
                PathServidor = ("K:\")
            End If
        End If

        Return PathServidor

    End Function
    ''' <summary>
    ''' The record is checked and written on the centralizer database that serves CaixaEntrada; the
    ''' status changes go to the master through the linked server BRANCO. Unlike the other database
    ''' methods, no stage prefix is added to errors.
    ''' </summary>
    Sub SetupCaixaEntrada(ByVal Centralizador As String, ByVal CaixaEntrada As String, ByVal IDSolicitacao As String)

        Dim Servidor As String = ""
        Dim Instancia As String = ""
        Dim ConnectionStringCentralizador As String = ""
        Dim CNFantasia As String = ""
        Dim CNRazao As String = ""
        Dim CNCnpj As String = ""
        Dim CNInscEstadual As String = ""
        Dim CNLogradouro As String = ""
        Dim CNNumero As String = ""
        Dim CNBairro As String = ""
        Dim CNCidade As String = ""

        ' Fixed lookup inputs: the online base type and the "C" model.
        Dim TipoBase As String = "ONLI"
        Dim ModeloBase As String = "C"

        ' Servidor and Instancia start empty and are used right after this call to build the
        ' connection string, so this lookup is what supplies them.
        Funcoes.RecuperaServidoresDatabases2(Servidor, Instancia, CNFantasia, CNRazao, CNCnpj, CNInscEstadual, CNLogradouro, CNNumero, CNBairro, CNCidade, Diversos.ConnectionStringDB2, Centralizador, CaixaEntrada, TipoBase, ModeloBase)
        ConnectionStringCentralizador = Funcoes.RetornaProviderDatabaseCentralizador(Instancia, "P", Servidor, "", "", "", "")

        ''**********************
        Dim Cmd As OleDbCommand
        Dim Conn As New OleDbConnection
        Dim Sql As String

        '****** Verifica Conexão no Banco do Centralizador

        Conn.ConnectionString = ConnectionStringCentralizador

        Cmd = New OleDbCommand
        Cmd.Connection = Conn
        ' A 60-second limit, unlike the unlimited timeout elsewhere, since these statements touch
        ' single rows.
        Cmd.CommandTimeout = 60

        Try
            If (Conn.State = ConnectionState.Closed) Then
                Conn.Open()
            End If

            Dim Reader As OleDbDataReader
            Dim Encontrou As Boolean = False

            ' Only existence matters: Read returns True when at least one row has this
            ' Identificacao, and that choice selects between insert and update.
            Sql = "select * " & " from TORROREXCaixaEntrada e with (NOLOCK)"
            Sql = Sql & " where e.Identificacao = " & Funcoes.aspas(CaixaEntrada)

            Cmd.CommandText = Sql
            Reader = Cmd.ExecuteReader()
            Encontrou = Reader.Read()
            ' The reader must be closed before Cmd runs again, because an OleDb connection allows
            ' only one open data reader.
            Reader.Close()

            If Encontrou = False Then
                Funcoes.NovaGravaLogOperacao("", "", "", "IDSolicitacao = " & IDSolicitacao & " - Insert Caixa de Entrada")

                ' The row is copied from the master, filtered by both Centralizador and
                ' Identificacao, with Ativo forced to 'S' and both manifestation flags to 'N'. If
                ' the master has no such row, nothing is inserted and no error is raised. The
                ' insert list and the select list must keep the same column order.
                Sql = "insert into TORROREXCaixaEntrada ("
                Sql = Sql & "Identificacao," _
                        & "Nome," _
                        & "Endereco," _
                        & "Bairro," _
                        & "Nro," _
                        & "Complemento," _
                        & "CodigoCidade," _
                        & "Cidade," _
                        & "UF," _
                        & "CEP," _
                        & "email," _
                        & "Telefone," _
                        & "IE," _
                        & "codigoacesso," _
                        & "OptanteSimplesNacional," _
                        & "RegimeTributario," _
                        & "IndAtiv," _
                        & "Contato," _
                        & "CNAE," _
                        & "OBS," _
                        & "Ativo," _
                        & "ECF," _
                        & "NFE," _
                        & "BAK," _
                        & "PRD," _
                        & "nfvc," _
                        & "nf1," _
                        & "SPED," _
                        & "DefaulUsoNFEntrada," _
                        & "CNPJInterventor," _
                        & "VinculaManifestacaoValidacao," _
                        & "Manifestacao" _
                        & ")"

                Sql = Sql & " SELECT "
                Sql = Sql & "Identificacao," _
                            & "Nome," _
                            & "Endereco," _
                            & "Bairro," _
                            & "Nro," _
                            & "Complemento," _
                            & "CodigoCidade," _
                            & "Cidade," _
                            & "UF," _
                            & "CEP," _
                            & "email," _
                            & "Telefone," _
                            & "IE," _
                            & "codigoacesso," _
                            & "OptanteSimplesNacional," _
                            & "RegimeTributario," _
                            & "IndAtiv," _
                            & "Contato," _
                            & "CNAE," _
                            & "OBS," _
                            & "Ativo = 'S'," _
                            & "ECF," _
                            & "NFE," _
                            & "BAK," _
                            & "PRD," _
                            & "nfvc," _
                            & "nf1," _
                            & "SPED," _
                            & "DefaulUsoNFEntrada," _
                            & "CNPJInterventor," _
                            & "VinculaManifestacaoValidacao = 'N'," _
                            & "Manifestacao = 'N'"
                Sql = Sql & " from [BRANCO].MYGASGER.dbo.TORROREXCaixaEntrada e WITH (NOLOCK)"
                Sql = Sql & " where e.Centralizador = " & Funcoes.aspas(Centralizador)
                Sql = Sql & " and e.Identificacao = " & Funcoes.aspas(CaixaEntrada)

            Else
                'Caso Já exista trecho abaixo quando necessário faz update com campos que podem ser alterados
                Funcoes.NovaGravaLogOperacao("", "", "", "IDSolicitacao = " & IDSolicitacao & " - Update Caixa de Entrada")

                ' Only these seven flag columns are refreshed from the master; Nome, address and
                ' the other columns keep their local values. The last condition binds the local
                ' row to its master row, and with no match nothing changes.
                Sql = "update TORROREXCaixaEntrada SET "
                Sql = Sql _
                        & "OptanteSimplesNacional  = e.OptanteSimplesNacional," _
                        & "RegimeTributario        = e.RegimeTributario," _
                        & "IndAtiv                 = e.IndAtiv," _
                        & "ECF                     = e.ECF," _
                        & "NFE                     = e.NFE," _
                        & "BAK                     = e.BAK," _
                        & "PRD                     = e.PRD"

                Sql = Sql & " from [BRANCO].MYGASGER.dbo.TORROREXCaixaEntrada e WITH (NOLOCK)"
                Sql = Sql & " where e.Centralizador = " & Funcoes.aspas(Centralizador)
                Sql = Sql & " and e.Identificacao = " & Funcoes.aspas(CaixaEntrada)
                Sql = Sql & " and TORROREXCaixaEntrada.Identificacao = e.Identificacao"

            End If

            Cmd.CommandText = Sql
            Cmd.ExecuteNonQuery()

            Funcoes.NovaGravaLogOperacao("", "", "", "IDSolicitacao = " & IDSolicitacao & " - Ativando Centralizador Se Status = 'T'")
            ' Only a centralizer whose Status is still 'T' becomes 'A'; rows in any other status
            ' are left alone, so repeated runs change nothing further.
            Sql = "update [BRANCO].MYGASGER.dbo.TORROREXCentralizador SET "
            Sql = Sql & "Status = 'A'"
            Sql = Sql & " where Identificacao = " & Funcoes.aspas(Centralizador)
            Sql = Sql & " and Status = 'T'"

            Cmd.CommandText = Sql
            Cmd.ExecuteNonQuery()

            Funcoes.NovaGravaLogOperacao("", "", "", "IDSolicitacao = " & IDSolicitacao & " - Ativando Caixa de Entrada de Status = 'T' para 'A'")
            ' Same rule for the inbox row: 'T' becomes 'A', limited to this centralizer and inbox.
            Sql = "update [BRANCO].MYGASGER.dbo.TORROREXCaixaEntrada SET "
            Sql = Sql & "Status = 'A'"
            Sql = Sql & " where Centralizador = " & Funcoes.aspas(Centralizador)
            Sql = Sql & " and Identificacao = " & Funcoes.aspas(CaixaEntrada)
            Sql = Sql & " and Status = 'T'"

            Cmd.CommandText = Sql
            Cmd.ExecuteNonQuery()

        Catch Erro As OleDbException
            ' Both handlers rethrow only the trimmed message text, with no stage prefix.
            Throw New Exception(Erro.Message.Trim())
        Catch Erro As Exception
            Throw New Exception(Erro.Message.Trim())
        Finally
            If (Conn.State = ConnectionState.Open) Then
                Conn.Close()
            End If
        End Try
        '******************** FIM CAIXA DE ENTRADA
    End Sub
    ''' <summary>
    ''' Returns a T-SQL batch; the file name is computed on the server when the batch runs.
    ''' PathTemporarioBackup and DatabaseTemplate do not appear in the text, and the target folder
    ''' is fixed inside the statement.
    ''' </summary>
    Function MontaComando1oBackup(ByVal NomeDB As String, ByVal Servidor As String, ByVal PathTemporarioBackup As String, ByVal DatabaseTemplate As String) As String
        Dim Sql As String = ""

        Sql = Sql & " declare	@SQL				nvarchar(max)," & vbCrLf
        Sql = Sql & "           @NomeDB				sysname," & vbCrLf
        Sql = Sql & " 			@NomeArquivoBackup	varchar(100)," & vbCrLf
        Sql = Sql & " 			@Servidor			varchar(50)," & vbCrLf
        Sql = Sql & " 			@SufixoBAK			varchar(20)," & vbCrLf
        Sql = Sql & " 			@PrecisaMapearY		char(1)" & vbCrLf
        ' Quotes are escaped twice. EscapaTextoSql protects the outer literal, so O'X is sent as
        ' 'O''X' and @NomeDB holds O'X. REPLACE then doubles it again to O''X inside the dynamic
        ' string, and QUOTENAME brackets it as an identifier.
        Sql = Sql & " select	@NomeDB = '" & EscapaTextoSql(NomeDB) & "'" & vbCrLf
        Sql = Sql & " select	@Servidor	= '" & EscapaTextoSql(Servidor) & "'" & vbCrLf
        ' Style 100 starts with the three-letter month name and style 103 with the two-digit day,
        ' so the suffix has the form MMMdd. With INIT, backups of the same database taken on the
        ' same day of the same month overwrite one another.
        Sql = Sql & " select	@SufixoBAK = left(convert(varchar(30),getdate(),100),3)+left(convert(varchar(30),getdate(),103),2)" & vbCrLf
        ' For example, database Cliente1 on instance INST1 gives Cliente1_INST1_ plus the suffix.
        ' Assigning to varchar(100) silently cuts anything longer than 100 characters.
        Sql = Sql & " select	@NomeArquivoBackup = @NomeDB + '_' + @Servidor + '_' + @SufixoBAK" & vbCrLf
        Sql = Sql & " Set	@SQL = 'BACKUP DATABASE ' + QUOTENAME(@NomeDB) + ' TO  DISK = ''C:\ClusterStorage\Backup\' + REPLACE(@NomeArquivoBackup, '''', '''''') + '.BAK'' WITH FORMAT, INIT, COMPRESSION,  NAME = ''' + REPLACE(@NomeDB, '''', '''''') + ''', DESCRIPTION = ''Executado por Criacao Database'''" & vbCrLf
        ' EXEC runs the composed BACKUP statement in the same batch and on the same connection
        ' that sent it.
        Sql = Sql & " EXEC (@SQL)" & vbCrLf

        MontaComando1oBackup = Sql

    End Function

End Class
