' Reads and deletes rows of the G125, G126 and G130 registers and the Buffer_Bem asset table, and
' binds the results to DataGridView controls. Every method shares the class-level connection DB,
' command cmd, SQL string and adapter dtAdapter: it opens DB if closed, clears cmd.Parameters,
' builds SQL with ? placeholders filled by AdicionarParametro in the same order, runs it, and
' closes DB again in Finally. Key values come from instance fields such as CaixaEntrada, ANO, MES,
' COD_IND_BEM and TIPO_MOV, so the caller must set them before calling. Database and other errors
' are shown in a MsgBox instead of being thrown.
Imports System.Data.OleDb
Imports TORROREXFuncoes

Partial Public Class CIAP

    'G126


    'G130


    'G125


    'Buffer_Bem/Bem

    'CIAP

#Region "CIAP"

    ''' <summary>
    ''' Adds one value to the shared command. OleDb binds parameters by position, not by name, so
    ''' calls must follow the order of the ? marks in SQL.
    ''' </summary>
    Private Sub AdicionarParametro(ByVal Nome As String, ByVal Valor As String)
        ' A Nothing value becomes an empty string. A field left unset then matches only rows whose
        ' column holds '' instead of leaving the placeholder without a value.
        cmd.Parameters.AddWithValue(Nome, If(Valor, ""))
    End Sub

    ''' <summary>
    ''' Deletes the G130 rows that match the full document key held in the instance fields, then
    ''' logs the deletion. Returns True only when no exception occurred.
    ''' </summary>
    Public Function ExcluirRegistroG130(ByVal ExcluirTodoCodigoAjuste As Boolean) As Boolean

        Dim Op As Boolean
        Op = False

        Try
            If (DB.State = ConnectionState.Closed) Then
                DB.Open()
            End If

            ' Clears parameters left from an earlier call. Without this they would shift the
            ' positional binding.
            cmd.Parameters.Clear()
            SQL = ("DELETE G130")
            SQL += (" WHERE CaixaEntrada=?")
            AdicionarParametro("CaixaEntrada", CaixaEntrada)
            SQL += (" AND ANO=?")
            AdicionarParametro("ANO", ANO)
            SQL += (" AND MES=?")
            AdicionarParametro("MES", MES)
            SQL += (" AND COD_IND_BEM=?")
            AdicionarParametro("COD_IND_BEM", COD_IND_BEM)
            SQL += (" AND TIPO_MOV=?")
            AdicionarParametro("TIPO_MOV", TIPO_MOV)
            SQL += (" AND IND_EMIT=?")
            AdicionarParametro("IND_EMIT", IND_EMIT)
            SQL += (" AND COD_PART=?")
            AdicionarParametro("COD_PART", COD_PART)
            SQL += (" AND COD_MOD=?")
            AdicionarParametro("COD_MOD", COD_MOD)
            SQL += (" AND SERIE=?")
            AdicionarParametro("SERIE", SERIE)
            SQL += (" AND NUM_DOC=?")
            AdicionarParametro("NUM_DOC", NUM_DOC)
            SQL += (" AND CHV_NFE_CTE=?")
            AdicionarParametro("CHV_NFE_CTE", CHV_NFE_CTE)
            SQL += (" AND NUM_ITEM=?")
            AdicionarParametro("NUM_ITEM", NUM_ITEM)
            SQL += (" AND COD_ITEM=?")
            AdicionarParametro("COD_ITEM", COD_ITEM)
            ' A field that matches no row deletes nothing and raises no error, so the method still
            ' returns True.
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()


            ' The log entry is written after every delete that does not throw, even one that
            ' removed zero rows.
            Dim DadosSPED As New DadosSPED(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
            DadosSPED.LEVAR_GravaLogOperacoes(Now(), Usuario, "CIAP", "E", "G130 - COD_IND_BEM: " & COD_IND_BEM & " TIPO_MOV:" & TIPO_MOV)


            If (DB.State = ConnectionState.Open) Then
                DB.Close()
            End If
        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " + ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            ' Exit Function returns the function's implicit result, which was never set, so the
            ' caller gets False. The Finally block still runs.
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            cmd.Parameters.Clear()
            If (DB.State = ConnectionState.Open) Then
                DB.Close()
            End If
        End Try

        Op = True
        Return Op

    End Function

    ''' <summary>
    ''' Fills the caller's DataSet with every Buffer_Bem asset of the current CaixaEntrada and binds
    ''' it to the grid. Filtro and SomenteAprop narrow the rows.
    ''' </summary>
    Public Sub PopulaGridBens(ByRef dgv As DataGridView, ByVal Filtro As String, ByVal SomenteAprop As Boolean, ByVal dsDados As DataSet)

        Try
            ' Removes the old columns before rebinding, so columns from a previous source do not
            ' linger.
            dgv.Columns.Clear()

            If (DB.State = ConnectionState.Closed) Then
                DB.Open()
            End If

            cmd.Parameters.Clear()
            SQL = "SELECT "
            SQL += " CodigoBem,"
            SQL += " CaixaEntrada,"
            SQL += " Tipo,"
            SQL += " Descricao,"
            SQL += " DataImobilizacaoBem,"
            SQL += " NrParcelasApropriar,"
            SQL += " DescricaoUsoBem,"
            SQL += " VidaUtilMeses,"
            SQL += " CodigoBemPrincipal,"
            SQL += " ContaContabilBem,"
            SQL += " CentroCustoBem,"
            SQL += " DescricaoCentroCustoBem,"
            SQL += " DataInclusaoCentroCustoBem,"
            SQL += " ParcelaInicial, "
            SQL += " TIPO_MOVInicial, "
            SQL += " Ultimo_TIPO_MOV,"
            SQL += " Ultima_ParcelaApropriada,"
            ' Turns a missing last calculated month or year into '' so the grid shows blanks
            ' instead of nulls.
            SQL += " Ultimo_Mes_Calculado = isnull(Ultimo_Mes_Calculado,''),"
            SQL += " Ultimo_Ano_Calculado = isnull(Ultimo_Ano_Calculado,''),"
            ' 'S' when at least one G125 row exists for this asset in the same CaixaEntrada,
            ' otherwise 'N'.
            SQL += " [UsoCIAP] = isnull((select top 1 'S' from G125 g where g.COD_IND_BEM = Buffer_Bem.CodigoBem and g.CaixaEntrada = Buffer_Bem.CaixaEntrada),'N'), "
            ' Earliest G125 month and year as MM/Ano. STR(3,2) gives ' 3', and replacing the space
            ' gives '03', so month 3 shows as "03/" followed by the year.
            SQL += " [UsoCIAPDesde] = isnull((select TOP 1 Data = CONCAT(REPLACE(STR(Mes, 2), SPACE(1), '0'),'/',Ano) from G125 g where g.COD_IND_BEM = Buffer_Bem.CodigoBem and g.CaixaEntrada = Buffer_Bem.CaixaEntrada order by Ano, Mes),''),"
            SQL += " VL_IMOB_ICMS_OP,"
            SQL += " VL_IMOB_ICMS_ST,"
            SQL += " VL_IMOB_ICMS_FRT,"
            SQL += " VL_IMOB_ICMS_DIF,"
            SQL += " VL_PARC_PASS,"
            SQL += " COD_PART,"
            SQL += " IND_EMIT,"
            SQL += " COD_MOD,"
            SQL += " SERIE,"
            SQL += " NUM_DOC,"
            SQL += " CHV_NFE_CTE,"
            SQL += " DT_DOC,"
            SQL += " DT_E_S,"
            SQL += " NUM_ITEM,"
            SQL += " COD_ITEM,"
            SQL += " NroLRE,"
            SQL += " FolhaLRE,"
            SQL += " NUM_DA,"
            SQL += " QTDE,"
            SQL += " UNID,"
            SQL += " OrigemCalculo,"
            SQL += " UsuarioInclusao,"
            ' The fixed user 'devuser' gets a literal label. Any other value is looked up by CPF
            ' in the user table on the linked server, and the result is NULL when no match exists.
            SQL += " [NomeUsuario] = case UsuarioInclusao when 'devuser' then 'Usuário de Desenvolvimento' else (select Nome from  [BRANCO].[mygasger].dbo.TORROREXUsuariosADMIN r where r.CPF = UsuarioInclusao) end,"
            SQL += " DataInclusao,"
            SQL += " VL_TRIB_OC,"
            SQL += " VL_TOTAL,"
            SQL += " IND_PER_SAI,"
            SQL += " VL_PARC_APROP,"
            SQL += " G126VL_PARC_PASS "
            ' NOLOCK reads without shared locks, so rows from uncommitted transactions may appear.
            SQL += " FROM Buffer_Bem (nolock)"

            SQL += (" WHERE CaixaEntrada = ?")
            AdicionarParametro("CaixaEntrada", CaixaEntrada)
            ' Only the first two characters of Filtro are compared, e.g. "AP - ..." filters on
            ' 'AP'. A non-empty Filtro shorter than two characters makes Substring throw, which
            ' lands in the generic Catch.
            If Filtro <> "<Todos>" And Filtro <> "" Then
                SQL += (" AND Ultimo_TIPO_MOV = ?")
                AdicionarParametro("Ultimo_TIPO_MOV", Filtro.Substring(0, 2))
            End If

            'SOMENTE APROPRIADOS
            If SomenteAprop Then
                ' Keeps only assets whose last movement type is set and is none of BA, AT, PE or
                ' OT. This can combine with the Filtro condition.
                SQL += (" AND (Ultimo_TIPO_MOV not in ('BA','AT','PE','OT') and LEN(isnull(Ultimo_TIPO_MOV,'')) > 0)")
            End If


            ' Numeric order, so code "10" comes after "9". A CodigoBem that cannot convert to int
            ' fails the whole query and shows as a database error.
            SQL += (" order by convert(int,CodigoBem)")

            cmd.CommandText = SQL
            dtAdapter.SelectCommand = cmd
            ' Fill writes into the caller's DataSet rather than a new one, so anything already in
            ' its Tabela table stays there beside the new rows.
            dtAdapter.Fill(dsDados, "Tabela")

            If (DB.State = ConnectionState.Open) Then
                DB.Close()
            End If

            ' The grid is bound only after the connection closes. The filled DataSet does not need
            ' it.
            dgv.DataSource = dsDados
            dgv.DataMember = "Tabela"

        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " + ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            cmd.Parameters.Clear()
            If (DB.State = ConnectionState.Open) Then
                DB.Close()
            End If
        End Try

    End Sub


    ''' <summary>
    ''' Shows the G126 installment rows for the asset and movement type currently set on the
    ''' instance. The month and year filter uses the instance fields ANO and MES.
    ''' </summary>
    Public Sub PopulaGridG126(ByRef dgv As DataGridView, ByVal _Mes As String, ByVal _Ano As String)


        Try

            dgv.Columns.Clear()

            If (DB.State = ConnectionState.Closed) Then
                DB.Open()
            End If

            cmd.Parameters.Clear()
            ' Columns are listed explicitly, so the grid shows exactly these eight in this order.
            SQL = "SELECT COD_IND_BEM, TIPO_MOV, NUM_PARC, VL_PARC_PASS, VL_TRIB_OC, VL_TOTAL, IND_PER_SAI, VL_PARC_APROP FROM G126 (nolock)"
            SQL += (" WHERE CaixaEntrada=?")
            AdicionarParametro("CaixaEntrada", CaixaEntrada)
            SQL += (" AND ANO=?")
            AdicionarParametro("ANO", ANO)
            SQL += (" AND MES=?")
            AdicionarParametro("MES", MES)
            SQL += (" AND COD_IND_BEM=?")
            AdicionarParametro("COD_IND_BEM", COD_IND_BEM)
            SQL += (" AND TIPO_MOV=?")
            AdicionarParametro("TIPO_MOV", TIPO_MOV)

            cmd.CommandText = SQL
            dtAdapter.SelectCommand = cmd
            ' A new class-level DataSet for each fill, so only this result's rows and columns
            ' show, and a grid filled before on this instance keeps its own.
            DataSet = New DataSet
            dtAdapter.Fill(DataSet, "Tabela")

            If (DB.State = ConnectionState.Open) Then
                DB.Close()
            End If

            ' If the query or Fill fails, this binding is skipped and the grid is left with its
            ' columns cleared.
            dgv.DataSource = DataSet
            dgv.DataMember = "Tabela"

        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " + ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            cmd.Parameters.Clear()
            If (DB.State = ConnectionState.Open) Then
                DB.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Shows the G130 document rows for the same key fields as the G126 grid: CaixaEntrada, ANO,
    ''' MES, COD_IND_BEM and TIPO_MOV, all taken from the instance.
    ''' </summary>
    Public Sub PopulaGridG130(ByRef dgv As DataGridView, ByVal _Mes As String, ByVal _Ano As String)

        Try

            dgv.Columns.Clear()

            If (DB.State = ConnectionState.Closed) Then
                DB.Open()
            End If

            cmd.Parameters.Clear()
            ' DT_DOC, NUM_DA, QTDE and UNID are read here, although the delete key in
            ' ExcluirRegistroG130 does not use them.
            SQL = "SELECT COD_IND_BEM, TIPO_MOV, IND_EMIT, COD_PART, COD_MOD, SERIE, NUM_DOC, CHV_NFE_CTE, DT_DOC, NUM_ITEM, COD_ITEM, NUM_DA,"
            SQL += (" QTDE, UNID")
            SQL += (" FROM G130 (nolock)")
            SQL += (" WHERE CaixaEntrada=?")
            AdicionarParametro("CaixaEntrada", CaixaEntrada)
            SQL += (" AND ANO=?")
            AdicionarParametro("ANO", ANO)
            SQL += (" AND MES=?")
            AdicionarParametro("MES", MES)
            SQL += (" AND COD_IND_BEM=?")
            AdicionarParametro("COD_IND_BEM", COD_IND_BEM)
            SQL += (" AND TIPO_MOV=?")
            AdicionarParametro("TIPO_MOV", TIPO_MOV)

            cmd.CommandText = SQL
            dtAdapter.SelectCommand = cmd
            ' A fresh DataSet, as in the G126 grid, so rows from an earlier fill on this instance
            ' do not mix in.
            DataSet = New DataSet
            dtAdapter.Fill(DataSet, "Tabela")

            If (DB.State = ConnectionState.Open) Then
                DB.Close()
            End If

            ' Binding happens only after a successful fill. On any exception the grid keeps no
            ' columns.
            dgv.DataSource = DataSet
            dgv.DataMember = "Tabela"

        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " + ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            cmd.Parameters.Clear()
            If (DB.State = ConnectionState.Open) Then
                DB.Close()
            End If
        End Try

    End Sub

#End Region

End Class
