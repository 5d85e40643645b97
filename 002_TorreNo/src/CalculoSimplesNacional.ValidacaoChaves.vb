' Compares eight tax-option strings and a calculation base against the rows of a grid, and reads a
' state code and a state's municipality list from the database. The database methods share the
' class's DB connection, cmd command and SQL string: each sets the connection string, opens DB,
' runs a freshly built query and closes DB again, so their calls must not overlap.
Option Explicit On

Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Imports System.Math
Imports System.Data.OleDb

Partial Public Class CalculoSimplesNacional

#Region "VARIÁVELS CLASSE"
#End Region

    ''' <summary>
    ''' Returns False only when a row with a nonzero base has all eight options equal to the
    ''' arguments but a different base; for example, matching options with BaseCalculo "100" against
    ''' a row base of 200 gives False, while an empty grid gives True.
    ''' </summary>
    Public Function ValidaChaves(ByVal datagrid As DataGridView, ByVal OpcaoCofins As String, ByVal OpcaoCSLL As String, ByVal OpcaoICMS As String, ByVal OpcaoCPP As String, ByVal OpcaoIRPJ As String, ByVal OpcaoPIS As String, ByVal OpcaoIPI As String, ByVal OpcaoISS As String, ByVal BaseCalculo As String)

        Dim i As Integer = 0
        Dim x As Integer = datagrid.Rows.Count - 1
        Dim rBaseCalculo As Double
        Dim rOpcaoCofins, rOpcaoCSLL, rOpcaoICMS, rOpcaoCPP, rOpcaoIRPJ, rOpcaoPIS, rOpcaoIPI, rOpcaoISS As String

        For i = i To x
            rBaseCalculo = datagrid.Rows(i).Cells("rBaseCalculo").Value
            rOpcaoCofins = datagrid.Rows(i).Cells("rOpcaoCofins").Value
            rOpcaoCSLL = datagrid.Rows(i).Cells("rOpcaoCSLL").Value
            rOpcaoICMS = datagrid.Rows(i).Cells("rOpcaoICMS").Value
            rOpcaoCPP = datagrid.Rows(i).Cells("rOpcaoCPP").Value
            rOpcaoIRPJ = datagrid.Rows(i).Cells("rOpcaoIRPJ").Value
            rOpcaoPIS = datagrid.Rows(i).Cells("rOpcaoPIS").Value
            rOpcaoIPI = datagrid.Rows(i).Cells("rOpcaoIPI").Value
            rOpcaoISS = datagrid.Rows(i).Cells("rOpcaoISS").Value

            ' A row whose base is zero never causes a rejection.
            If rBaseCalculo = 0 Then
                ValidaChaves = True
            Else
                If OpcaoCofins = rOpcaoCofins And _
                    OpcaoCSLL = rOpcaoCSLL And _
                    OpcaoICMS = rOpcaoICMS And _
                    OpcaoCPP = rOpcaoCPP And _
                    OpcaoIRPJ = rOpcaoIRPJ And _
                    OpcaoPIS = rOpcaoPIS And _
                    OpcaoIPI = rOpcaoIPI And _
                    OpcaoISS = rOpcaoISS And _
                    BaseCalculo <> rBaseCalculo Then

                    Return False

                End If
            End If
        Next
        Return True
    End Function

    Public Function BuscaUFPadrao(ByVal CaixaEntrada As String)

        ' DB is closed first because its connection string can be set only while it is closed.
        If DB.State = ConnectionState.Open Then DB.Close()
        BuscaUFPadrao = ""
        DB.ConnectionString = Diversos.ConnectionStringDB
        cmd.Connection = DB
        If DB.State = ConnectionState.Closed Then DB.Open()
        SQL = " Select UF"
        SQL = SQL & " from TORROREXCaixaEntrada (Nolock) "
        SQL += " Where Identificacao = " & Funcoes.aspas(CaixaEntrada)
        cmd.CommandTimeout = 0
        cmd.CommandText = SQL
        ' ExecuteScalar gives the UF of the first matching row, or Nothing when no entry has that
        ' identification.
        BuscaUFPadrao = cmd.ExecuteScalar()
        If DB.State = ConnectionState.Open Then DB.Close()

    End Function

    Public Function PopulaColuna(ByRef dataset As DataSet, ByVal UF As String)

        PopulaColuna = False
        Try
            DB.ConnectionString = Diversos.ConnectionStringDB
            cmd.Connection = DB
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = "select Codigo, Cidade from TORROREXMunicipio "
            SQL = SQL & "where UF = " & Funcoes.CodigoUFCodigo(UF)
            cmd.CommandTimeout = 0
            cmd.CommandText = SQL
            ' Clear empties every table already in the dataset; Fill then adds the municipalities
            ' under the table name TORROREXMatrizAnexoSN, creating that table if it is absent.
            dataset.Clear()
            Dim da = New OleDbDataAdapter
            da.SelectCommand = cmd
            da.Fill(dataset, "TORROREXMatrizAnexoSN")
            PopulaColuna = True
            GoTo SGT
        Catch ex As Exception
            MsgBox("Ocorreu um erro ao recalcular. Reveja os valores e tente novamente.", vbCritical, "MENSAGEM")
            GoTo NGT
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
SGT:    PopulaColuna = True
NGT:
    End Function
End Class
