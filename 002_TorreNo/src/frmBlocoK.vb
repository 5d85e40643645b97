''' <summary>
''' Import and export of the Bloco K registers (K200 to K302) through the BlocoK class: Modelo
''' shows the layout of the register chosen, Exportar writes the grid to a spreadsheet, Importar
''' reads a ";"-separated CSV (or a spreadsheet) whose first line names the columns, Validar checks
''' every row for the month in dtpCompetencia (problems go into the InconsitImp column) and Gravar
''' stores the rows once they passed. The historic database allows no storing.
''' </summary>
Public Class frmBlocoK
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>The register whose rows passed Validar; "" until they do, and again after any change.</summary>
    Private RegistroValidado As String = ""

    Public CaixaEntrada As String = ""
    Public ConnectionStringSPED As String = ""
    Public MySettingsConnectionStringMYGASGER As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    Public PRD As String = "S"
    Public INTE As String = ""
    Public TSPED As String = "N"
    Public UsuarioLogin As String = ""
    Public TelaOrigem As String = ""
    Public EstaServidorHistorico As String = ""
    Public TipoLeiauteK010 As String = ""

    Private Sub frmBlocoK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ConnectionStringSPED.Trim.Length <> 0 Then
            Dim Competencia As String = Format(Now(), "yyyy")
            Dim CompetenciaNumerica As String = Format(Now(), "MM")
            Dim CurrCOMPETENCIA As New TORROREXFuncoes.TSPEDCompetencia(MySettingsConnectionStringCENTRALIZADOR)
            CurrCOMPETENCIA.CompetenciaAtual(CaixaEntrada, Competencia, CompetenciaNumerica)
            dtpCompetencia.Value = "01/" & CompetenciaNumerica & "/" & Competencia
        End If
        cmbRegistro.SelectedIndex = 0
        btnGravar.Enabled = False
    End Sub

    Private Sub cmbRegistro_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRegistro.SelectedIndexChanged, dtpCompetencia.ValueChanged
        dtg.DataSource = Nothing
        dtg.Columns.Clear()
        RegistroValidado = ""
        btnGravar.Enabled = False
    End Sub

    Private Sub btnModelo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModelo.Click
        Dim oBlocoK As New BlocoK(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        RegistroValidado = ""
        btnGravar.Enabled = False
        Select Case cmbRegistro.Text
            Case "K200" : oBlocoK.PopulaGridImpExpK200(dtg)
            Case "K210" : oBlocoK.PopulaGridImpExpK210(dtg)
            Case "K215" : oBlocoK.PopulaGridImpExpK215(dtg)
            Case "K220" : oBlocoK.PopulaGridImpExpK220(dtg)
            Case "K230" : oBlocoK.PopulaGridImpExpK230(dtg)
            Case "K235" : oBlocoK.PopulaGridImpExpK235(dtg)
            Case "K250" : oBlocoK.PopulaGridImpExpK250(dtg)
            Case "K255" : oBlocoK.PopulaGridImpExpK255(dtg)
            Case "K260" : oBlocoK.PopulaGridImpExpK260(dtg)
            Case "K265" : oBlocoK.PopulaGridImpExpK265(dtg)
            Case "K270" : oBlocoK.PopulaGridImpExpK270(dtg)
            Case "K275" : oBlocoK.PopulaGridImpExpK275(dtg)
            Case "K280" : oBlocoK.PopulaGridImpExpK280(dtg)
            Case "K290" : oBlocoK.PopulaGridImpExpK290(dtg)
            Case "K291" : oBlocoK.PopulaGridImpExpK291(dtg)
            Case "K292" : oBlocoK.PopulaGridImpExpK292(dtg)
            Case "K300" : oBlocoK.PopulaGridImpExpK300(dtg)
            Case "K301" : oBlocoK.PopulaGridImpExpK301(dtg)
            Case "K302" : oBlocoK.PopulaGridImpExpK302(dtg)
        End Select
    End Sub

    Private Sub btnExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportar.Click
        If dtg.Columns.Count = 0 Then
            MsgBox("Não Há Dados Para Exportar!", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        TORROREXFuncoes.TORROREXMonitorFuncoes.ExportToExcel(dtg, "", False, True)
    End Sub

    Private Sub btnImportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportar.Click
        Dim Arquivo As New OpenFileDialog
        Arquivo.Title = "Importar " & cmbRegistro.Text
        Arquivo.Filter = "Arquivos CSV (*.csv)|*.csv|Planilhas (*.xlsx)|*.xlsx"
        If Arquivo.ShowDialog() <> DialogResult.OK Then Exit Sub

        RegistroValidado = ""
        btnGravar.Enabled = False
        dtg.DataSource = Nothing
        dtg.Columns.Clear()
        Try
            Dim Tabela As DataTable
            If IO.Path.GetExtension(Arquivo.FileName).ToLower = ".csv" Then
                Tabela = LeCSV(IO.File.ReadAllLines(Arquivo.FileName, System.Text.Encoding.Default))
            Else
                Tabela = New DataTable
                Dim CarregaExcel As New TORROREXFuncoes.ExportarExcelUsingOpenXml
                CarregaExcel.ImportExcel(Tabela, Arquivo.FileName)
                If Not Tabela.Columns.Contains("InconsitImp") Then Tabela.Columns.Add("InconsitImp")
            End If
            dtg.DataSource = Tabela
            dtg.Columns("InconsitImp").Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

    ''' <summary>
    ''' The rows of a ";"-separated file: the first line names the columns (all text), blank lines
    ''' are skipped, surrounding quotes are dropped, and the InconsitImp column the checks write
    ''' into is added at the end.
    ''' </summary>
    Private Shared Function LeCSV(ByVal Linhas As String()) As DataTable
        Dim Tabela As New DataTable
        Dim Cabecalho As Boolean = True
        For Each Linha As String In Linhas
            If Linha.Trim.Length = 0 Then Continue For
            Dim Campos As String() = Linha.Split(";"c).Select(Function(c) c.Trim.Trim(""""c)).ToArray
            If Cabecalho Then
                For Each Nome As String In Campos
                    Tabela.Columns.Add(Nome)
                Next
                If Not Tabela.Columns.Contains("InconsitImp") Then Tabela.Columns.Add("InconsitImp")
                Cabecalho = False
            Else
                Dim Registro As DataRow = Tabela.NewRow
                For i As Integer = 0 To Math.Min(Campos.Length, Tabela.Columns.Count) - 1
                    Registro(i) = Campos(i)
                Next
                Tabela.Rows.Add(Registro)
            End If
        Next
        Return Tabela
    End Function

    Private Sub btnValidar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidar.Click
        If dtg.Rows.Count = 0 Or Not dtg.Columns.Contains("InconsitImp") Then
            MsgBox("Importe o Arquivo do Registro " & cmbRegistro.Text & " Antes de Validar!", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        Dim oBlocoK As New BlocoK(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        Dim Mes As String = Format(dtpCompetencia.Value.Month, "00")
        Dim Ano As String = Format(dtpCompetencia.Value.Year, "0000")
        Dim Valido As Boolean
        Me.Cursor = Cursors.WaitCursor
        Select Case cmbRegistro.Text
            Case "K200" : Valido = oBlocoK.ValidaImportacaoK200(dtg, Mes, Ano, pb, PRD)
            Case "K215" : Valido = oBlocoK.ValidaImportacaoK215(dtg, Mes, Ano, pb, PRD)
            Case "K220" : Valido = oBlocoK.ValidaImportacaoK220(dtg, Mes, Ano, pb, PRD)
            Case "K230" : Valido = oBlocoK.ValidaImportacaoK230(dtg, Mes, Ano, pb, PRD)
            Case "K235" : Valido = oBlocoK.ValidaImportacaoK235(dtg, Mes, Ano, pb, PRD)
            Case "K255" : Valido = oBlocoK.ValidaImportacaoK255(dtg, Mes, Ano, pb, PRD)
            Case "K280" : Valido = oBlocoK.ValidaImportacaoK280(dtg, Mes, Ano, pb, PRD)
            Case "K290" : Valido = oBlocoK.ValidaImportacaoK290(dtg, Mes, Ano, pb, PRD)
            Case "K291" : Valido = oBlocoK.ValidaImportacaoK291(dtg, Mes, Ano, pb, PRD)
            Case "K292" : Valido = oBlocoK.ValidaImportacaoK292(dtg, Mes, Ano, pb, PRD)
            Case "K300" : Valido = oBlocoK.ValidaImportacaoK300(dtg, Mes, Ano, pb, PRD)
            Case "K301" : Valido = oBlocoK.ValidaImportacaoK301(dtg, Mes, Ano, pb, PRD)
            Case "K302" : Valido = oBlocoK.ValidaImportacaoK302(dtg, Mes, Ano, pb, PRD)
            Case Else
                Me.Cursor = Cursors.Default
                MsgBox("O Registro " & cmbRegistro.Text & " Não Possui Validação de Importação!", MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub
        End Select
        Me.Cursor = Cursors.Default
        pb.Visible = False

        RegistroValidado = If(Valido, cmbRegistro.Text, "")
        ' Only K200 has a store step (GravaImportacaoBlocoK200).
        btnGravar.Enabled = Valido And cmbRegistro.Text = "K200"
        If Valido Then
            MsgBox("Validação Concluída Sem Inconsistências!", MsgBoxStyle.Information, "MENSAGEM")
        Else
            MsgBox("Existem Inconsistências! Verifique a Coluna InconsitImp.", MsgBoxStyle.Exclamation, "MENSAGEM")
        End If
    End Sub

    Private Sub btnGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravar.Click
        If EstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If RegistroValidado <> "K200" Or cmbRegistro.Text <> "K200" Then
            MsgBox("Valide a Importação do Registro K200 Antes de Gravar!", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        If MsgBox("Deseja Gravar os Registros Importados?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim oBlocoK As New BlocoK(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        Me.Cursor = Cursors.WaitCursor
        Dim Gravado As Boolean = oBlocoK.GravaImportacaoBlocoK200(dtg, pb)
        Me.Cursor = Cursors.Default
        pb.Visible = False
        If Gravado Then
            RegistroValidado = ""
            btnGravar.Enabled = False
            MsgBox("Importação Gravada!", MsgBoxStyle.Information, "MENSAGEM")
        End If
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub
End Class
