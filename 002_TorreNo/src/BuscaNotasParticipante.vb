' Windows Forms dialog that lists a service provider's notes in a read-only grid, with a selection
' checkbox on each row. On Load it builds the columns, styles the grid, then runs PreencheNotas.
' PreencheNotas hands the form's public connection strings, inbox, year, month and trimmed
' provider CNPJ to an R2010Funcoes instance, then rebuilds the columns. The caller must set those
' public fields before showing the form, because they are read only during Load.
Imports System.Data.OleDb
Imports TORROREXFuncoes
Public Class BuscaNotasParticipante

    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Public ConnectionStringCENTRALIZADOR As String = ""
    Public ConnectionStringLANROBEX As String = ""
    Public CaixaEntrada As String = ""
    ''' <summary>
    ''' Trimmed when copied; if a caller sets it to Nothing, Trim throws and the error lands in
    ''' PreencheNotas' message box.
    ''' </summary>
    Public CNPJPrestador As String = ""
    Public Ano As String = ""
    Public Mes As String = ""

    Private DB As New OleDbConnection
    Dim cmd As New System.Data.OleDb.OleDbCommand
    Private objTran As OleDbTransaction
    Public DataSet As New DataSet
    Dim dtAdapter As New OleDbDataAdapter
    Dim RS As OleDbDataReader
    Dim SQL As String

    ''' <summary>
    ''' FormataGrid sets only grid-level styles, so they survive when PreencheNotas clears and
    ''' re-adds the columns.
    ''' </summary>
    Private Sub BuscaCodPagto_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call CriaColunasNotas()
        Call FormataGrid()
        Call PreencheNotas()
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        ' Dispose after Close releases the form's controls and window handle at once.
        Me.Dispose()
    End Sub

    Private Sub PreencheNotas()

        Try
            Dim r2010 As New R2010Funcoes
            r2010.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            r2010.ConnectionStringLANROBEX = ConnectionStringLANROBEX
            r2010.CaixaEntrada = CaixaEntrada
            r2010.Ano = Ano
            r2010.Mes = Mes
            r2010.cnpjPrestador = CNPJPrestador.Trim

            Call CriaColunasNotas()

        Catch ex As Exception
            ' Any failure is shown in a critical box titled "MENSAGEM" and not rethrown, so the
            ' dialog stays open.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub


    Private Sub FormataGrid()
        ' Empty cells show as blank text instead of a placeholder.
        dtgNotas.DefaultCellStyle.NullValue = ""
        dtgNotas.DefaultCellStyle.WrapMode = DataGridViewTriState.False
        dtgNotas.AllowUserToAddRows = False
        dtgNotas.AllowUserToDeleteRows = False
        dtgNotas.AllowUserToResizeColumns = True
        dtgNotas.AllowUserToResizeRows = False
        Dim Dtc As New DataGridViewCellStyle()
        Dtc.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        dtgNotas.AlternatingRowsDefaultCellStyle = Dtc
        dtgNotas.MultiSelect = False
        dtgNotas.ReadOnly = True
        dtgNotas.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dtgNotas.RowHeadersVisible = False
    End Sub

    Private Sub CriaColunasNotas()
        ' Clearing first keeps repeated calls, from Load and from PreencheNotas, from duplicating
        ' columns.
        dtgNotas.Columns.Clear()

        ' The checkbox column has no name and sits at index 0, so it is reached by index; the
        ' named columns start at index 1.
        Dim idcol As New DataGridViewCheckBoxColumn
        idcol.HeaderText = "Selecionar"

        dtgNotas.Columns.Add(idcol)

        dtgNotas.Columns.Add("CaixaEntrada", "CNPJ origem")
        dtgNotas.Columns.Add("Nome", "Razão Social origem")
        dtgNotas.Columns.Add("serie", "Série")
        dtgNotas.Columns.Add("numDocto", "Número da nota")
        dtgNotas.Columns.Add("dtEmissaoNF", "Data de emissão")
        dtgNotas.Columns.Add("vlrBruto", "Valor bruto")
        dtgNotas.Columns.Add("obs", "Observações")
        dtgNotas.Columns.Add("tpServico", "Tipo de Serviço")
        dtgNotas.Columns.Add("vlrBaseRet", "Valor da base")
        dtgNotas.Columns.Add("vlrRetSub", "Valor da retenção de subcontratados")
        dtgNotas.Columns.Add("vlrRetencao", "Valor da retenção")
        dtgNotas.Columns.Add("vlrNRetPrinc", "Valor da retenção principal")

        dtgNotas.Columns.Add("vlrServicos15", "Valor de serviços - 15 anos de contribuição")
        dtgNotas.Columns.Add("vlrServicos20", "Valor de serviços - 20 anos de contribuição")
        dtgNotas.Columns.Add("vlrServicos25", "Valor de serviços - 25 anos de contribuição")
        dtgNotas.Columns.Add("vlrAdicional", "Adicional apurado")
        dtgNotas.Columns.Add("vlrNRetAdic", "Valor da retenção adicional")

    End Sub

End Class
