' Windows form for choosing a year and a set of CFOP codes, with the codes loaded from the
' centralizer database. Load fills the year list and then calls CarregaCFOPs. That method uses
' ConnectionStringCENTRALIZADOR, so the caller must set it before the form loads. The connection,
' command, adapter and DataSet are shared fields that are reused on every load. The mark-all
' button toggles the check state of every listed CFOP.
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports TORROREXFuncoes


Public Class RFDApuracaoImpostos

#Region "Definicoes de Variaveis"

    'Definicao de variaveis
    Private Funcoes As New TORROREXMonitorFuncoes

    Private DB As New OleDbConnection
    Private cmd As New OleDbCommand
    Private objTran As OleDbTransaction
    Private DataSet As New DataSet
    Private dtAdapter As New OleDbDataAdapter
    Private RS As OleDbDataReader
    Private SQL As String

    Public ConnectionStringSPED As String = ""
    Public ConnectionStringCENTRALIZADOR As String = ""
    Public ConnectionStringMYGASGER As String = ""
    Public CaixaEntrada As String = ""

    ''' <summary>
    ''' Check state that the next mark-all click applies. It starts True, so the first click checks
    ''' all items.
    ''' </summary>
    Private MarcaTodos As Boolean = True

#End Region

    Private Sub btnSair_Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs _
    ) Handles btnSair.Click

        Me.Close()
        Me.Dispose()

    End Sub

    Private Sub RFDApuracaoImpostos_Load( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs _
    ) Handles MyBase.Load

        ' Adds six years, from the current year back five. Index 0 selects the current year.
        cmbAno.Items.Add(DateTime.Now.Year)
        cmbAno.Items.Add(DateTime.Now.Year - 1)
        cmbAno.Items.Add(DateTime.Now.Year - 2)
        cmbAno.Items.Add(DateTime.Now.Year - 3)
        cmbAno.Items.Add(DateTime.Now.Year - 4)
        cmbAno.Items.Add(DateTime.Now.Year - 5)
        cmbAno.SelectedIndex = 0

        '' Carrega CFOPs
        CarregaCFOPs()

    End Sub

    Private Sub CarregaCFOPs()
        Try
            If listcfop.Items.Count > 0 Then listcfop.Items.Clear()

            ' Clears the tables so that Fill writes a fresh "Tabela" instead of adding rows to one
            ' from an earlier load.
            DataSet.Tables.Clear()

            DB.ConnectionString = ConnectionStringCENTRALIZADOR
            cmd.Connection = DB

            If DB.State = ConnectionState.Closed Then DB.Open()

            cmd.CommandText = SQL
            ' A timeout of 0 makes the query wait without a limit.
            cmd.CommandTimeout = 0

            ' Only codes in this fixed list that also exist in rfdcfop are listed.
            SQL = "select CFOP, descricao from rfdcfop where CFOP in ('1102','1152','1202','1253','1302','1303',"
            SQL &= "'1403','1406', '1409', '1411','1551','1552','1555','1556','1557','1604','1651',"
            SQL &= " '1653','1908','1910','1916','1922','1949','2102','2303','2403','2406', '2551',"
            SQL &= " '2556','2910','2949','5102', '5152','5202', '5405','5409','5411','5412','5551',"
            SQL &= " '5552', '5554','5557','5910', '5913','5915','5929','5949','6202','6411','6556',"
            SQL &= " '6909','6949')"


            cmd.CommandText = SQL

            dtAdapter.SelectCommand = cmd
            dtAdapter.Fill(DataSet, "Tabela")

            ' Percorre a tabela carregando os CFOPs na lista
            Dim tabela As DataRow
            For Each tabela In DataSet.Tables("Tabela").Rows

                ' Each item reads as code and description, for example "5102 - " followed by its
                ' descricao.
                listcfop.Items.Add(tabela("CFOP") & " - " & tabela("descricao"))

            Next tabela

        Catch ex As OleDbException

            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")

        Finally
            ' Closing here releases the connection after both success and error.
            If DB.State = ConnectionState.Open Then DB.Close()

        End Try

    End Sub

    Private Sub btnMarcarTodos_Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs _
    ) Handles btnMarcarTodos.Click

        Try

            For idx As Integer = 0 To listcfop.Items.Count - 1
                listcfop.SetItemChecked(idx, MarcaTodos)
            Next

            ' After the first click checks all items, this becomes False, so the second click
            ' unchecks them.
            MarcaTodos = Not MarcaTodos

        Catch
        End Try

    End Sub

End Class
