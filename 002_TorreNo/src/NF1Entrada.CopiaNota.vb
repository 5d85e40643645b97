' Methods of the partial NF1Entrada class that read and copy stored note records through
' class-level members: the OleDb connection DB, the command cmd, the reader RS and the SQL string.
' Each method opens DB if it is closed, clears cmd's parameters, builds SQL with positional "?"
' placeholders filled in order through AdicionarParametro, and in Finally closes DB and clears the
' parameters again. CopiarXML2NF1 duplicates a note and its items under a new issuer, series and
' number inside one transaction. EncontraDadosRemetenteUltimaNF, SelectParticipante and
' SelectCaixaEntradaUF load fields into class members, and BuscaNomeCidade resolves a city code
' from its name or a name from its code. Because cmd, RS and SQL are shared, calls on one instance
' must not run at the same time.
Imports System.Data.OleDb
Partial Public Class NF1Entrada

    ''' <summary>
    ''' The source note is identified by the class members CaixaEntrada, Numero, Serie and
    ''' CNPJCPFEmitente. The copy gets Destinatario as both its issuer and its CnpjCpf, the given
    ''' series and number, and the given address fields.
    ''' </summary>
    Public Sub CopiarXML2NF1(ByVal Destinatario As String, _
                             ByVal _Serie As String, _
                             ByVal _Numero As String, _
                             ByVal _RazaoSocial As String, _
                             ByVal _Endereco As String, _
                             ByVal _Nro As String, _
                             ByVal _Bairro As String, _
                             ByVal _CodigoCidade As String, _
                             ByVal _Cidade As String, _
                             ByVal _UF As String, _
                             ByVal _CEP As String)
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            ' cmd.Transaction must be set, so the count and the batch run inside objTran and can
            ' be rolled back together.
            objTran = DB.BeginTransaction()
            cmd.Transaction = objTran

            cmd.Parameters.Clear()

            ' The source note is counted first, as the temp tables of the batch below do not
            ' outlive it.
            cmd.CommandText = "select count(*) from TORROREXNota1 with (nolock) where CaixaEntrada = ? and Numero = ? and Serie = ? and CNPJCPFEmitente = ?"
            AdicionarParametro(CaixaEntrada)
            ' Val turns the trimmed text into a Double, so "0012" is sent as 12 and non-numeric
            ' text is sent as 0.
            AdicionarParametro(Val(Numero.Trim()))
            AdicionarParametro(Val(Serie.Trim()))
            AdicionarParametro(CNPJCPFEmitente)
            If CInt(cmd.ExecuteScalar()) = 0 Then
                Throw New Exception("Nota Fiscal de Origem Não Encontrada. Nenhuma Copia Efetuada.")
            End If
            cmd.Parameters.Clear()

            ' The whole batch goes to the server as one command, so parameters must be added in
            ' the exact order of the "?" marks: 4 for #nf, 4 for #it, 12 for the #nf update and 3
            ' for the #it update, 23 in all.
            SQL = "select * into #nf from TORROREXNota1 with (nolock)"
            SQL &= " where CaixaEntrada = ?"
            SQL &= " and Numero  = ?"
            SQL &= " and Serie   = ?"
            SQL &= " and CNPJCPFEmitente = ?"
            AdicionarParametro(CaixaEntrada)
            AdicionarParametro(Val(Numero.Trim()))
            AdicionarParametro(Val(Serie.Trim()))
            AdicionarParametro(CNPJCPFEmitente)

            SQL &= " select * into #it from TORROREXNota1Item with (nolock)"
            SQL &= " where CaixaEntrada = ?"
            SQL &= " and Numero  = ?"
            SQL &= " and Serie   = ?"
            SQL &= " and CNPJCPFEmitente = ?"
            AdicionarParametro(CaixaEntrada)
            AdicionarParametro(Val(Numero.Trim()))
            AdicionarParametro(Val(Serie.Trim()))
            AdicionarParametro(CNPJCPFEmitente)

            ' Neither update has a WHERE clause, so every row copied into #nf or #it is rewritten.
            ' The copy becomes model '01' with no NF-e key or number, and TipoEntrada is set to
            ' 'X'.
            SQL &= " update #nf set "
            SQL &= "CNPJCPFEmitente = ?,"
            SQL &= "serie = ?,"
            SQL &= "Numero = ?,"
            SQL &= "ModeloDocumento = '01',"
            SQL &= "ChaveAcessoNFE = null,"
            SQL &= "NumeroNFE = null,"
            SQL &= "TipoSaida = '',"
            SQL &= "TipoEntrada = 'X',"
            SQL &= "CnpjCpf    = ?,"
            SQL &= "RazaoSocial = ?,"
            SQL &= "Endereco = ?,"
            SQL &= "Nro = ?,"
            SQL &= "Bairro = ?,"
            SQL &= "CodigoCidade = ?,"
            SQL &= "Cidade = ?,"
            SQL &= "UF = ?,"
            SQL &= "CEP = ?"
            ' Destinatario is bound twice, first for CNPJCPFEmitente and then for CnpjCpf.
            AdicionarParametro(Destinatario)
            AdicionarParametro(_Serie)
            AdicionarParametro(_Numero)
            AdicionarParametro(Destinatario)
            AdicionarParametro(_RazaoSocial)
            AdicionarParametro(_Endereco)
            AdicionarParametro(_Nro)
            AdicionarParametro(_Bairro)
            AdicionarParametro(_CodigoCidade)
            AdicionarParametro(_Cidade)
            AdicionarParametro(_UF)
            AdicionarParametro(_CEP)

            SQL &= " update #it set "
            SQL &= "CNPJCPFEmitente = ?,"
            SQL &= "serie = ?,"
            SQL &= "Numero = ?"
            AdicionarParametro(Destinatario)
            AdicionarParametro(_Serie)
            AdicionarParametro(_Numero)

            ' "insert ... select *" depends on #nf and #it having the same column order as their
            ' source tables, which holds because both were built with "select * into" from those
            ' same tables.
            SQL &= " insert TORROREXNota1 select * from #nf"
            SQL &= " insert TORROREXNota1Item select * from #it"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()


            ' Commit happens only after the batch returns without error, and the success message
            ' is shown only after the commit.
            objTran.Commit()

            MsgBox("Copia Efetuada Com Sucesso! Verifique Na Tela de Lançamentos de Notas Fiscais Não Eletronicas", MsgBoxStyle.Information, "MENSAGEM")

        Catch ex As OleDbException
            ' Rollback errors are swallowed, so the caller gets a new Exception carrying only the
            ' prefixed message text, not the original exception.
            Dim mensagem As String = ex.Message
            If objTran IsNot Nothing Then
                Try
                    objTran.Rollback()
                Catch
                End Try
            End If
            Throw New Exception("Aviso do Banco de Dados: " & mensagem)
        Catch ex As Exception
            Dim mensagem As String = ex.Message
            If objTran IsNot Nothing Then
                Try
                    objTran.Rollback()
                Catch
                End Try
            End If
            Throw New Exception("Mensagem do Processamento: " & mensagem)
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
            cmd.Parameters.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' OleDb binds parameters by position and ignores the "?" name. Nothing is replaced by an empty
    ''' string, so every placeholder receives a value.
    ''' </summary>
    Private Sub AdicionarParametro(ByVal valor As Object)
        cmd.Parameters.AddWithValue("?", If(valor, CObj(String.Empty)))
    End Sub
    ''' <summary>
    ''' Runs two queries. The first finds the most recent note by DataEmissao for the member CnpjCpf
    ''' in the given inbox, adding an issuer filter only when CNPJCPFEmitente is not blank. The
    ''' second reloads that note's address fields. Returns True only when the second query finds a
    ''' row.
    ''' </summary>
    Public Function EncontraDadosRemetenteUltimaNF(ByVal MySettingsCaixaEntradaCorrente As String) As Boolean
        EncontraDadosRemetenteUltimaNF = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            ' Serie and Numero are cleared first, so a miss in the first query leaves Numero blank
            ' and skips the second query.
            Serie = ""
            Numero = ""
            Dim _CnpjCPF As String = ""

            cmd.Parameters.Clear()
            SQL = "select top 1 Serie, Numero, CnpjCpf from TORROREXNota1"
            SQL &= " where CNPJCPF = ?"
            SQL &= " and CaixaEntrada = ?"
            ' The CnpjCpf member is the lookup key here and is overwritten with the stored value
            ' when the second query finds a row.
            AdicionarParametro(CnpjCpf)
            AdicionarParametro(MySettingsCaixaEntradaCorrente)
            If CNPJCPFEmitente.Trim.Length <> 0 Then
                SQL &= " and CNPJCPFEmitente = ?"
                AdicionarParametro(CNPJCPFEmitente)
            End If
            SQL &= " order by DataEmissao desc"
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader()
            If RS.Read Then
                Numero = RS.Item("Numero").ToString.Trim
                Serie = RS.Item("Serie").ToString.Trim
                _CnpjCPF = RS.Item("CnpjCpf").ToString.Trim
            End If
            RS.Close()
            If Numero.Trim.Length <> 0 Then
                cmd.Parameters.Clear()
                SQL = "select n1.* "
                SQL &= ", email = isnull(( select Email from TORROREXDestinatarios"
                SQL &= " where CaixaEntrada = ?"
                SQL &= " and CnpjCpf = n1.CnpjCpf ), '')"
                SQL &= " from TORROREXNota1 n1"
                SQL &= " where n1.Numero  = ?"
                SQL &= " and n1.Serie = ?"
                SQL &= " and n1.CaixaEntrada = ?"
                ' The first "?" lies inside the email subquery, so the inbox is bound before
                ' Numero. The order is inbox, Val(Numero), Serie, inbox, then the optional CnpjCpf
                ' and issuer.
                AdicionarParametro(MySettingsCaixaEntradaCorrente)
                ' Numero is bound as a number through Val, while Serie is bound as text.
                AdicionarParametro(Val(Numero))
                AdicionarParametro(Serie)
                AdicionarParametro(MySettingsCaixaEntradaCorrente)
                If _CnpjCPF.Trim.Length <> 0 Then
                    SQL &= " and n1.CNPJCPF = ?"
                    AdicionarParametro(_CnpjCPF)
                End If
                If CNPJCPFEmitente.Trim.Length <> 0 Then
                    SQL &= " and n1.CNPJCPFEmitente = ?"
                    AdicionarParametro(CNPJCPFEmitente)
                End If
                cmd.CommandText = SQL
                RS = cmd.ExecuteReader()
                If RS.Read Then
                    ' Every loaded field is trimmed and then passed through Funcoes.ParseCharXML
                    ' with False before it is stored in its member.
                    CnpjCpf = Funcoes.ParseCharXML(RS.Item("CnpjCpf").ToString.Trim, False)
                    RazaoSocial = Funcoes.ParseCharXML(RS.Item("RazaoSocial").ToString.Trim, False)
                    Endereco = Funcoes.ParseCharXML(RS.Item("Endereco").ToString.Trim, False)
                    Nro = Funcoes.ParseCharXML(RS.Item("Nro").ToString.Trim, False)
                    Complemento = Funcoes.ParseCharXML(RS.Item("Complemento").ToString.Trim, False)
                    Telefone = Funcoes.ParseCharXML(RS.Item("Telefone").ToString.Trim, False)
                    Bairro = Funcoes.ParseCharXML(RS.Item("Bairro").ToString.Trim, False)
                    CodigoCidade = Funcoes.ParseCharXML(RS.Item("CodigoCidade").ToString.Trim, False)
                    Cidade = Funcoes.ParseCharXML(RS.Item("Cidade").ToString.Trim, False)
                    CEP = Funcoes.ParseCharXML(RS.Item("CEP").ToString.Trim, False)
                    IE = Funcoes.ParseCharXML(RS.Item("IE").ToString.Trim, False)
                    IESubst = Funcoes.ParseCharXML(RS.Item("IESubst").ToString.Trim, False)
                    UF = Funcoes.ParseCharXML(RS.Item("UF").ToString.Trim, False)
                    CodObsFisco = Funcoes.ParseCharXML(RS.Item("CodObsFisco").ToString.Trim, False)
                    ObsFisco = Funcoes.ParseCharXML(RS.Item("ObsFisco").ToString.Trim, False)
                    ObsContribuinte = Funcoes.ParseCharXML(RS.Item("ObsContribuinte").ToString.Trim, False)
                    EncontraDadosRemetenteUltimaNF = True
                End If
                RS.Close()
            End If
        Catch ex As OleDbException
            Throw New Exception("Aviso do Banco de Dados: " & ex.Message)
        Catch ex As Exception
            Throw New Exception("Mensagem do Processamento: " & ex.Message)
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
            cmd.Parameters.Clear()
        End Try
    End Function
    ''' <summary>
    ''' Looks up Participante by the CnpjCpf member and fills the address and tax members. Unlike
    ''' the other lookups here, errors are shown in a message box and the function returns False
    ''' instead of throwing.
    ''' </summary>
    Public Function SelectParticipante() As Boolean
        SelectParticipante = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = "select CnpjCpf,"
            SQL &= "RazaoSocial,"
            SQL &= "Endereco,"
            SQL &= "Nro,"
            SQL &= "Complemento,"
            SQL &= "Bairro,"
            SQL &= "CodigoCidade,"
            SQL &= "CodigoPais,"
            SQL &= "Telefone,"
            SQL &= "IE,"
            SQL &= "Suframa,"
            SQL &= "Cidade,"
            SQL &= "Pais,"
            SQL &= "CEP,"
            SQL &= "UF,"
            SQL &= "RegimeTributario"
            SQL &= " from Participante (nolock)"
            SQL &= " where CnpjCpf  = ?"
            cmd.Parameters.Clear()
            AdicionarParametro(CnpjCpf)
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader()
            If RS.Read Then
                RazaoSocial = RS.Item("razaosocial").ToString.Trim
                Endereco = RS.Item("endereco").ToString.Trim
                Nro = RS.Item("Nro").ToString.Trim
                Complemento = RS.Item("Complemento").ToString.Trim
                Bairro = RS.Item("bairro").ToString.Trim
                CodigoCidade = RS.Item("CodigoCidade").ToString.Trim
                CodigoPais = RS.Item("CodigoPais").ToString.Trim
                Telefone = RS.Item("Telefone").ToString.Trim
                IE = RS.Item("IE").ToString.Trim
                Suframa = RS.Item("Suframa").ToString.Trim
                Cidade = RS.Item("Cidade").ToString.Trim
                Pais = RS.Item("Pais").ToString.Trim
                CEP = RS.Item("CEP").ToString.Trim
                UF = RS.Item("UF").ToString.Trim
                RegimeTributario = RS.Item("RegimeTributario").ToString.Trim
                SelectParticipante = True
            End If
            RS.Close()
        Catch ex As OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
            cmd.Parameters.Clear()
        End Try
    End Function
    ''' <summary>
    ''' Both arguments are ByRef, and the blank one is filled from the other. When both are blank,
    ''' the function returns False without touching the database.
    ''' </summary>
    Public Function BuscaNomeCidade(ByRef strCodigoCidade As String, ByRef strNomeCidade As String) As Boolean
        BuscaNomeCidade = False

        If strCodigoCidade.Trim = "" And strNomeCidade.Trim = "" Then
            BuscaNomeCidade = False
            Exit Function
        End If

        Try

            If DB.State = ConnectionState.Closed Then DB.Open()

            ' When the name is blank, the code cannot also be blank because of the earlier guard.
            ' So the name is fetched by code, and the code lookup below is skipped.
            If strNomeCidade.Trim.Length = 0 Then
                'PEGA NOME PELO CODIGO DA CIDADE - PARTICIPANTE
                SQL = "select NomeCidade = Cidade from TORROREXMunicipio where codigo = ?"
                cmd.Parameters.Clear()
                AdicionarParametro(strCodigoCidade)
                cmd.CommandText = SQL
                RS = cmd.ExecuteReader
                If RS.Read Then
                    strNomeCidade = RS.Item("NomeCidade").ToString.Trim
                End If
                RS.Close()
            End If

            If strCodigoCidade.Trim.Length = 0 Then
                'PEGA CODIGO MUNICIPIO PELO NOME DA CIDADE - PARTICIPANTE
                SQL = "select Codigo from TORROREXMunicipio where replace(replace(replace(replace(replace(replace(replace(replace(replace(replace(replace(upper(cidade), 'Ú', 'U'), 'Ã', 'A'), 'Â', 'A'), 'Á', 'A'), 'Ó', 'O'), 'Ô', 'O'), 'Õ', 'O'), 'Í', 'I'), 'Ç', 'C'), 'É', 'E'), 'Ê', 'E') = ?"
                cmd.Parameters.Clear()
                AdicionarParametro(strNomeCidade.ToString.ToUpper.Replace("Ã", "A").Replace("Â", "A").Replace("Á", "A").Replace("Ó", "O").Replace("Ô", "O").Replace("Õ", "O").Replace("Í", "I").Replace("Ç", "C").Replace("É", "E").Replace("Ê", "E").Replace("Ú", "U"))
                cmd.CommandText = SQL
                RS = cmd.ExecuteReader
                ' If several cities fold to the same name, the first row the reader returns is
                ' used.
                If RS.Read Then
                    strCodigoCidade = RS.Item("codigo").ToString.Trim
                End If
                RS.Close()
            End If

            ' A lookup that found nothing leaves its value blank and ends here. The Catch below
            ' wraps the message again, so the caller sees "Mensagem: Código ou Nome...".
            If strCodigoCidade.Trim = "" Or strNomeCidade.Trim = "" Then
                Throw New Exception("Código ou Nome de Cidade não Encontrado." & vbCrLf & "Participante não Cadastrado.")
            End If

            BuscaNomeCidade = True

        Catch ex As OleDbException
            Throw New Exception("Mensagem do Banco de Dados: " & ex.Message)
        Catch ex As Exception
            Throw New Exception("Mensagem: " & ex.Message)
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
            cmd.Parameters.Clear()
        End Try
    End Function
    ''' <summary>
    ''' Returns the UF of the inbox named by the CaixaEntrada member and sets IndAtiv through ByRef.
    ''' Errors, including a missing inbox row, are shown in a message box instead of being thrown,
    ''' so the caller gets "" and IndAtiv is left unchanged.
    ''' </summary>
    Public Function SelectCaixaEntradaUF(ByRef IndAtiv As String) As String
        SelectCaixaEntradaUF = ""
        ' This is the only method here that binds cmd to DB itself. The others rely on cmd already
        ' being bound to DB.
        cmd.Connection = DB
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "select * from TORROREXCaixaEntrada (nolock)"
            SQL &= " where Identificacao = ?"
            cmd.Parameters.Clear()
            AdicionarParametro(CaixaEntrada)
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader()
            If Not RS.Read Then
                Throw New Exception("Registro Não Mais Localizado Na Base de Dados do Centralizador")
            End If
            SelectCaixaEntradaUF = RS.Item("UF").ToString.Trim
            IndAtiv = RS.Item("IndAtiv").ToString.Trim
            RS.Close()
            If DB.State = ConnectionState.Open Then DB.Close()
        Catch ex As OleDbException
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
            cmd.Parameters.Clear()
        End Try
    End Function
End Class
