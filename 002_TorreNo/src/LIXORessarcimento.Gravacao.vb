' Saves the results of a reimbursement calculation for one CaixaEntrada, year and month, replacing
' whatever was saved before for that same key. SalvarRessarcimento builds each statement in the
' class-level SQL field and runs it through the shared cmd and DB members inside a single OleDb
' transaction. It first deletes the earlier Buffer_RessarcRef, Buffer_Ressarc, R1200 and R1210
' rows, then inserts one Buffer_Ressarc row per Tabela row and one Buffer_RessarcRef row per
' TabelaRef row. Either all of it commits or, on any error, none of it stays.
Imports System.Data.OleDb

Partial Public Class LIXORessarcimento
#Region "Variáveis Globais"

#End Region
#Region "Lancamento do Icms Presumido"

#Region "Funções/Subs para o cálculo de Ressarcimento"
    ''' <summary>
    ''' Returns True only when every delete and insert succeeded and the transaction committed; any
    ''' failure shows a message box, rolls back and returns False. Both tables must hold every
    ''' column read below by name, otherwise Item throws and the whole save is undone.
    ''' </summary>
    Public Function SalvarRessarcimento(ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String,
                                        ByRef Tabela As DataTable, ByRef TabelaRef As DataTable, ByRef ProgressBar As ProgressBar, ByRef gbStatus As GroupBox) As Boolean
        Dim retorno As Boolean = False
        ' Declared outside the Try so the Finally block can decide whether a rollback is still
        ' needed.
        Dim trans As OleDbTransaction = Nothing
        Try
            DB.ConnectionString = ConnectionStringCENTRALIZADOR
            cmd.Connection = DB
            ' Opened only if closed, but the Finally block closes it in every case, so callers
            ' should not expect the connection to stay open afterwards.
            If DB.State = ConnectionState.Closed Then DB.Open()
            ' Every command below is bound to this transaction, so the deletes and inserts are
            ' applied together or not at all.
            trans = DB.BeginTransaction()
            cmd.Transaction = trans
            gbStatus.Visible = True
            ProgressBar.Value = 0
            ' The whole save runs on the UI thread, so DoEvents is what lets the status box and
            ' progress bar repaint between steps.
            Application.DoEvents()

            ''delete dos anteriores
            gbStatus.Text = "Excluindo Regristros Anteriores..."
            Application.DoEvents()

            ' Reference rows go first because they are found through Buffer_Ressarc rows with the
            ' same PKNotaSaida; deleting Buffer_Ressarc first would leave nothing for the EXISTS
            ' subquery to match, and the old reference rows would remain.
            SQL = " Delete Buffer_RessarcRef"
            SQL += " where exists (Select 1 from Buffer_Ressarc b"
            SQL += " where b.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL += " and b.Ano = " & Funcoes.aspas(Ano)
            SQL += " and b.Mes = " & Funcoes.aspas(Mes)
            SQL += " and b.PKNotaSaida = Buffer_RessarcRef.PKNotaSaida)"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' Buffer_Ressarc, R1200 and R1210 are all cleared with the same CaixaEntrada, Ano and
            ' Mes filter taken from the arguments.
            SQL = "Delete Buffer_Ressarc"
            SQL += " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL += " and Ano = " & Funcoes.aspas(Ano)
            SQL += " and Mes = " & Funcoes.aspas(Mes)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            ''delete dos anteriores
            SQL = "Delete R1200"
            SQL += " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL += " and Ano = " & Funcoes.aspas(Ano)
            SQL += " and Mes = " & Funcoes.aspas(Mes)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            ''delete dos anteriores
            SQL = "Delete R1210"
            SQL += " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL += " and Ano = " & Funcoes.aspas(Ano)
            SQL += " and Mes = " & Funcoes.aspas(Mes)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ''Insert 
            gbStatus.Text = "Inserindo Documentos no banco de Dados..."
            ' With an empty table the loop body never runs and nothing is inserted into
            ' Buffer_Ressarc.
            ProgressBar.Maximum = Tabela.Rows.Count
            For A = 0 To Tabela.Rows.Count - 1
                ProgressBar.Value = A
                Application.DoEvents()

                ' One INSERT per row: text values go through Funcoes.aspas, the date through
                ' Funcoes.SQLDate and numeric columns through Funcoes.SQLDecimal, and the column
                ' list must stay in the same order as the values appended below.
                SQL = " Insert Buffer_Ressarc ("
                SQL += " Ano,"
                SQL += " Mes,"
                SQL += " CaixaEntrada,"
                SQL += " IND_OPER,"
                SQL += " IND_EMIT,"
                SQL += " COD_PART,"
                SQL += " COD_MOD,"
                SQL += " COD_SIT,"
                SQL += " SER,"
                SQL += " NUM_DOC,"
                SQL += " C170_NUM_ITEM,"
                SQL += " C170_COD_ITEM,"
                SQL += " PKNotaSaida,"
                SQL += " DT_DOC,"
                SQL += " CHV_NFE,"
                SQL += " C170_CFOP,"
                SQL += " C170_DESCR_COMPL,"
                SQL += " R150_PART_NOME,"
                SQL += " FatorConvEstoque,"
                SQL += " Atividade,"
                SQL += " C170_QTD,"
                SQL += " C170_UNID,"
                SQL += " C170_VL_ITEM,"
                SQL += " C170_ALIQ_ICMS_CADPROD,"
                SQL += " C170_ALIQ_ICMS_ST_CADPROD "
                SQL += " ) Values ("

                ' Ano and Mes come from the row while CaixaEntrada comes from the argument, so a
                ' row whose Ano or Mes differs from the arguments is not matched by the deletes
                ' above on a later save for the same key.
                SQL += Funcoes.aspas(Tabela.Rows(A).Item("Ano").ToString) & ","
                SQL += Funcoes.aspas(Tabela.Rows(A).Item("Mes").ToString) & ","
                SQL += Funcoes.aspas(CaixaEntrada) & ","
                SQL += Funcoes.aspas(Tabela.Rows(A).Item("IND_OPER").ToString) & ","
                SQL += Funcoes.aspas(Tabela.Rows(A).Item("IND_EMIT").ToString) & ","
                SQL += Funcoes.aspas(Tabela.Rows(A).Item("COD_PART").ToString) & ","
                SQL += Funcoes.aspas(Tabela.Rows(A).Item("COD_MOD").ToString) & ","
                SQL += Funcoes.aspas(Tabela.Rows(A).Item("COD_SIT").ToString) & ","
                SQL += Funcoes.aspas(Tabela.Rows(A).Item("SER").ToString) & ","
                SQL += Funcoes.aspas(Tabela.Rows(A).Item("NUM_DOC").ToString) & ","
                SQL += Funcoes.aspas(Tabela.Rows(A).Item("C170_NUM_ITEM").ToString) & ","
                SQL += Funcoes.aspas(Tabela.Rows(A).Item("C170_COD_ITEM").ToString) & ","
                SQL += Funcoes.aspas(Tabela.Rows(A).Item("PKNotaSaida").ToString) & ","
                SQL += Funcoes.SQLDate(Tabela.Rows(A).Item("DT_DOC").ToString, "S", "") & ","
                SQL += Funcoes.aspas(Tabela.Rows(A).Item("CHV_NFE").ToString) & ","
                SQL += Funcoes.aspas(Tabela.Rows(A).Item("C170_CFOP").ToString) & ","
                SQL += Funcoes.aspas(Tabela.Rows(A).Item("C170_DESCR_COMPL").ToString) & ","
                SQL += Funcoes.aspas(Tabela.Rows(A).Item("R150_PART_NOME").ToString) & ","
                SQL += Funcoes.SQLDecimal(Tabela.Rows(A).Item("FatorConvEstoque").ToString) & ","
                SQL += Funcoes.aspas(Tabela.Rows(A).Item("Atividade").ToString) & ","
                SQL += Funcoes.SQLDecimal(Tabela.Rows(A).Item("C170_QTD").ToString) & ","
                SQL += Funcoes.aspas(Tabela.Rows(A).Item("C170_UNID").ToString) & ","
                SQL += Funcoes.SQLDecimal(Tabela.Rows(A).Item("C170_VL_ITEM").ToString) & ","
                SQL += Funcoes.SQLDecimal(Tabela.Rows(A).Item("C170_ALIQ_ICMS_CADPROD").ToString) & ","
                SQL += Funcoes.SQLDecimal(Tabela.Rows(A).Item("C170_ALIQ_ICMS_ST_CADPROD").ToString) & ")"

                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()
            Next
            ''Insert 

            ''Insert 
            gbStatus.Text = "Inserindo Documentos Referenciados no banco de Dados..."
            ProgressBar.Value = 0
            Application.DoEvents()

            ProgressBar.Maximum = TabelaRef.Rows.Count
            For A = 0 To TabelaRef.Rows.Count - 1
                ProgressBar.Value = A
                Application.DoEvents()

                ' PKNotaSaida links each reference row to its note, which is what the first delete
                ' relies on to clear these rows on the next save.
                SQL = " Insert Buffer_RessarcRef ("
                SQL += " PKNotaSaida,"
                SQL += " R_Ano,"
                SQL += " R_Mes,"
                SQL += " R_IND_OPER,"
                SQL += " R_IND_EMIT,"
                SQL += " R_COD_PART,"
                SQL += " R_COD_MOD,"
                SQL += " R_COD_SIT,"
                SQL += " R_SER,"
                SQL += " R_NUM_DOC,"
                SQL += " R_C170_NUM_ITEM,"
                SQL += " R_C170_COD_ITEM,"
                SQL += " DT_E_S,"
                SQL += " CHV_NFE,"
                SQL += " C170_CFOP,"
                SQL += " R_C170_DESCR_COMPL,"
                SQL += " R_R150_PART_NOME,"
                SQL += " R_FatorConvEstoque,"
                SQL += " Atividade,"
                SQL += " C170_QTD,"
                SQL += " C170_UNID,"
                SQL += " C170_VL_ITEM,"
                SQL += " C170_VL_ICMS,"
                SQL += " C170_VL_ICMS_ST,"
                SQL += " NUM_DA,"
                SQL += " ValorICMSCalculado,"
                SQL += " ValorICMSSubsCalculado"
                SQL += " ) Values ("

                SQL += Funcoes.aspas(TabelaRef.Rows(A).Item("PKNotaSaida").ToString) & ","
                SQL += Funcoes.aspas(TabelaRef.Rows(A).Item("R_Ano").ToString) & ","
                SQL += Funcoes.aspas(TabelaRef.Rows(A).Item("R_Mes").ToString) & ","
                SQL += Funcoes.aspas(TabelaRef.Rows(A).Item("R_IND_OPER").ToString) & ","
                SQL += Funcoes.aspas(TabelaRef.Rows(A).Item("R_IND_EMIT").ToString) & ","
                SQL += Funcoes.aspas(TabelaRef.Rows(A).Item("R_COD_PART").ToString) & ","
                SQL += Funcoes.aspas(TabelaRef.Rows(A).Item("R_COD_MOD").ToString) & ","
                SQL += Funcoes.aspas(TabelaRef.Rows(A).Item("R_COD_SIT").ToString) & ","
                SQL += Funcoes.aspas(TabelaRef.Rows(A).Item("R_SER").ToString) & ","
                SQL += Funcoes.aspas(TabelaRef.Rows(A).Item("R_NUM_DOC").ToString) & ","
                SQL += Funcoes.aspas(TabelaRef.Rows(A).Item("R_C170_NUM_ITEM").ToString) & ","
                SQL += Funcoes.aspas(TabelaRef.Rows(A).Item("R_C170_COD_ITEM").ToString) & ","
                SQL += Funcoes.SQLDate(TabelaRef.Rows(A).Item("DT_E_S").ToString, "S", "") & ","
                SQL += Funcoes.aspas(TabelaRef.Rows(A).Item("CHV_NFE").ToString) & ","
                SQL += Funcoes.aspas(TabelaRef.Rows(A).Item("C170_CFOP").ToString) & ","
                ' Source and target names differ here: C170_DESCR_COMPL, R150_PART_NOME and
                ' FatorConvEstoque fill the R_-prefixed columns, while R_C170_QTD fills C170_QTD,
                ' so TabelaRef must use exactly these source names.
                SQL += Funcoes.aspas(TabelaRef.Rows(A).Item("C170_DESCR_COMPL").ToString) & ","
                SQL += Funcoes.aspas(TabelaRef.Rows(A).Item("R150_PART_NOME").ToString) & ","
                SQL += Funcoes.SQLDecimal(TabelaRef.Rows(A).Item("FatorConvEstoque").ToString) & ","
                SQL += Funcoes.aspas(TabelaRef.Rows(A).Item("Atividade").ToString) & ","
                SQL += Funcoes.SQLDecimal(TabelaRef.Rows(A).Item("R_C170_QTD").ToString) & ","
                SQL += Funcoes.aspas(TabelaRef.Rows(A).Item("C170_UNID").ToString) & ","
                SQL += Funcoes.SQLDecimal(TabelaRef.Rows(A).Item("C170_VL_ITEM").ToString) & ","
                SQL += Funcoes.SQLDecimal(TabelaRef.Rows(A).Item("C170_VL_ICMS").ToString) & ","
                SQL += Funcoes.SQLDecimal(TabelaRef.Rows(A).Item("C170_VL_ICMS_ST").ToString) & ","
                SQL += Funcoes.aspas(TabelaRef.Rows(A).Item("NUM_DA").ToString) & ","
                SQL += Funcoes.SQLDecimal(TabelaRef.Rows(A).Item("ValorICMSCalculado").ToString) & ","
                SQL += Funcoes.SQLDecimal(TabelaRef.Rows(A).Item("ValorICMSSubsCalculado").ToString) & ")"

                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()
            Next
            ''Insert 

            trans.Commit()
            ' Reached only after both loops finish and the commit succeeds, making this the sole
            ' path to a True result.
            retorno = True
        Catch ex As OleDbException
            ' Database errors and other errors are worded differently, but both fall through to
            ' the Finally block, which undoes the uncommitted work.
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            ' After a successful commit the transaction's Connection becomes Nothing, so the
            ' rollback runs only when the commit was not reached.
            If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then trans.Rollback()
            ' Detaches the finished transaction so later statements run through the shared cmd are
            ' not bound to it.
            cmd.Transaction = Nothing
            If DB.State = ConnectionState.Open Then DB.Close()
            ' Hidden on success and failure alike, so the status box shows only while the save is
            ' running.
            gbStatus.Visible = False
        End Try
        Return retorno
    End Function
#End Region
#End Region
End Class
