' Maintains rows of the RFDCodAjusteE111 table through a class whose public fields act as the
' current record: callers set CodigoAjuste and the other fields, then call the insert, update,
' delete or lookup method, and SelectItem writes the row it finds back into those same fields.
' Each method opens the shared connection only if it is closed, builds one SQL text into the
' shared SQL field and command, and closes the connection in its Finally block, so calls on one
' instance must not overlap. Database and other errors are shown in a message box rather than
' raised, and the Boolean methods then return False.
Imports System.Data.OleDb

Public Class ManutencaoCodAjuste
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Private DB As New OleDbConnection
    Private cmd As New OleDbCommand
    Private objTran As OleDbTransaction
    Public DataSet As New DataSet
    Private dtAdapter As New OleDb.OleDbDataAdapter
    Private RS As System.Data.OleDb.OleDbDataReader
    Private SQL As String

    ''' <summary>
    ''' Key of the current record: the row that SelectItem, AtualizarManutCodAjuste and
    ''' ExcluirRegistro look up by this value.
    ''' </summary>
    Public CodigoAjuste As String = ""
    Public DescricaoPropria As String = ""
    ''' <summary>
    ''' Column COD_AJ_APUR; PopulaGrid filters on its first two characters as the UF and on its
    ''' length as the record type.
    ''' </summary>
    Public COD_AJ_APUR As String = ""
    ''' <summary>
    ''' The field name differs from its column DESCR_COMPL_AJ; each query maps between the two by
    ''' hand.
    ''' </summary>
    Public DESCRI_COMPL_AJ As String = ""
    Public FundamentacaoLegalParaGIA As String = ""
    ''' <summary>
    ''' Stored in the column Observacao.
    ''' </summary>
    Public Observacoes As String = ""
    ''' <summary>
    ''' No method shown reads this field; inside PopulaGrid the parameter of the same name shadows
    ''' it.
    ''' </summary>
    Public UF As String = ""


    ''' <summary>
    ''' Only stores the connection string and binds the shared command to the connection; nothing is
    ''' opened until a method runs.
    ''' </summary>
    Public Sub New(ByVal ConnectionString As String)
        DB.ConnectionString = ConnectionString
        cmd.Connection = DB
    End Sub

    ''' <summary>
    ''' Binds the grid to the adjustment codes whose first two COD_AJ_APUR characters equal UF. For
    ''' example, UF "SP" with Registro "E111" keeps only 8-character codes starting with SP, "C197"
    ''' keeps 10-character ones, and any other Registro applies the UF filter alone.
    ''' </summary>
    Public Sub PopulaGrid(ByRef DataGridView1 As DataGridView, _
                          ByVal UF As String, _
                          ByVal Registro As String)
        Try
            ' Columns are cleared first so columns from an earlier binding do not remain beside
            ' the new ones.
            DataGridView1.Columns.Clear()
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = " Select "
            SQL += " CodigoAjuste,"
            SQL += " DescricaoPropria,"
            SQL += " COD_AJ_APUR," ' Codigo Link com GIA
            SQL += " DESCR_COMPL_AJ," ' Descrição Link com GIA
            SQL += " Observacao," 'Complemento Legal ou Fundamentacao
            SQL += " FundamentacaoLegalParaGIA"
            SQL += " From RFDCodAjusteE111 with(nolock) "
            ' Single quotes in UF are doubled so the value stays inside the SQL string literal.
            SQL += " WHERE substring(COD_AJ_APUR, 1, 2) = '" & Replace(UF, "'", "''") & "'"
            If Registro = "E111" Then '8
                SQL += " AND len(COD_AJ_APUR) = 8"
            ElseIf Registro = "C197" Then '10
                SQL += " AND len(COD_AJ_APUR) = 10"
            End If
            cmd.CommandText = SQL
            ' A new DataSet per call, so results of an earlier call are never merged into this
            ' one.
            Dim dsGrid As New DataSet
            dtAdapter.SelectCommand = cmd
            dtAdapter.Fill(dsGrid, "Tabela")
            DataGridView1.DataSource = dsGrid
            DataGridView1.DataMember = "Tabela"
        Catch ex As OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes by both CodigoAjuste and COD_AJ_APUR, so both fields must hold the row's current
    ''' values, as they do after SelectItem; a statement that matches no row still returns True.
    ''' </summary>
    Public Function ExcluirRegistro() As Boolean
        ExcluirRegistro = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "Delete RFDCodAjusteE111 "
            SQL += " Where CodigoAjuste = " & Funcoes.aspas(CodigoAjuste)
            SQL += " And COD_AJ_APUR =" & Funcoes.aspas(COD_AJ_APUR)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ExcluirRegistro = True

        Catch ex As OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Function

    ''' <summary>
    ''' Inserts the current fields as a new row; CodigoAjuste is not in the column list, so its
    ''' field value plays no part here, and True only means the statement ran.
    ''' </summary>
    Public Function SalvarManutCodAjuste() As Boolean
        SalvarManutCodAjuste = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = "Insert Into RFDCodAjusteE111 ("
            SQL += " DescricaoPropria,"
            SQL += " COD_AJ_APUR,"
            SQL += " DESCR_COMPL_AJ,"
            SQL += " Observacao,"
            SQL += " FundamentacaoLegalParaGIA"
            SQL += ") values ("
            SQL += Funcoes.aspas(DescricaoPropria) & ","
            SQL += Funcoes.aspas(COD_AJ_APUR) & ","
            SQL += Funcoes.aspas(DESCRI_COMPL_AJ) & ","
            SQL += Funcoes.aspas(Observacoes) & ","
            SQL += Funcoes.aspas(FundamentacaoLegalParaGIA) & ")"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            SalvarManutCodAjuste = True

        Catch ex As OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Function

    ''' <summary>
    ''' Copies the row whose CodigoAjuste equals the field into all record fields, trimmed, and
    ''' returns that key; when no row matches, the fields keep their previous values and the result
    ''' stays an empty string.
    ''' </summary>
    Public Function SelectItem() As String
        SelectItem = ""
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = "Select * From RFDCodAjusteE111 (nolock)"
            SQL += " Where CodigoAjuste = " & Funcoes.aspas(CodigoAjuste)
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            ' Only the first matching row is read.
            If RS.Read Then
                SelectItem = RS("CodigoAjuste")
                CodigoAjuste = RS("CodigoAjuste").ToString.Trim
                DescricaoPropria = RS("DescricaoPropria").ToString.Trim
                DESCRI_COMPL_AJ = RS("DESCR_COMPL_AJ").ToString.Trim
                COD_AJ_APUR = RS("COD_AJ_APUR").ToString.Trim
                Observacoes = RS("Observacao").ToString.Trim
                FundamentacaoLegalParaGIA = RS("FundamentacaoLegalParaGIA").ToString.Trim
            End If
            RS.Close()
        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Function

    ''' <summary>
    ''' Overwrites every column except the key for the row matching CodigoAjuste; changing
    ''' COD_AJ_APUR here moves the row to another UF or record type in PopulaGrid's filter.
    ''' </summary>
    Public Function AtualizarManutCodAjuste() As Boolean
        AtualizarManutCodAjuste = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "Update RFDCodAjusteE111 Set "
            SQL += "DescricaoPropria   = " & Funcoes.aspas(DescricaoPropria) & ","
            SQL += "COD_AJ_APUR        = " & Funcoes.aspas(COD_AJ_APUR) & ","
            SQL += "DESCR_COMPL_AJ     = " & Funcoes.aspas(DESCRI_COMPL_AJ) & ","
            SQL += "Observacao        = " & Funcoes.aspas(Observacoes) & ","
            SQL += "FundamentacaoLegalParaGIA = " & Funcoes.aspas(FundamentacaoLegalParaGIA)
            SQL += " where CodigoAjuste = " & Funcoes.aspas(CodigoAjuste)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            AtualizarManutCodAjuste = True

        Catch ex As OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Function

    ''' <summary>
    ''' Items are appended and the combo is not cleared here: a blank item goes first, then each
    ''' distinct UF from RFDCAIXAENTRADA, trimmed.
    ''' </summary>
    Public Sub Traz_UFs(ByRef ComboUF As ComboBox)
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = "SELECT DISTINCT UF FROM RFDCAIXAENTRADA"
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            ComboUF.Items.Add(" ")
            While RS.Read
                ComboUF.Items.Add(RS(0).ToString.Trim)
            End While
            RS.Close()
        Catch ex As OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub
End Class
