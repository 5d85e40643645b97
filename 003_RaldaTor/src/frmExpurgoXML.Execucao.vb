' Runs an extraction of the documents listed in the grid for the chosen model, then records the
' run as files in the chosen folder. btnExecutar_Click builds one shared file prefix and writes a
' .TXT log, an .XML extract of the table the exporter filled, and a _CAB.XML header. If no error
' was flagged, it passes these to DisparaRPT, which reads the header back and exports a PDF
' protocol from the report. The process flag SemaforProcesso, set at the start of a run, is what
' lets Escape in the KeyDown handler raise the Semaforo flag.
Imports System
Imports System.IO
Imports System.Web

Imports System.Data
Imports System.Data.SqlClient

Imports System.Drawing.Printing

Imports System.Xml
Imports System.Security.Cryptography.X509Certificates

Imports System.Windows.Forms

Imports System.Reflection.Assembly

Imports RaldaTor.TORROREXFuncoes
Imports RaldaTor.Modelo_ZALSALIX

Imports System.Xml.XPath
Imports System.Data.OleDb


Partial Public Class frmExpurgoXML
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Escape only sets Semaforo to "E" once a run has marked SemaforProcesso as "R"; before the
    ''' first run the key is ignored.
    ''' </summary>
    Private Sub frmExpurgoXML_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If Me.SemaforProcesso = "R" Then
            If e.KeyCode = Keys.Escape Then
                Me.Semaforo = "E"
            End If
        End If


    End Sub
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.DB.ConnectionString = My.Settings.ConnectionStringDB
        Me.cmd.Connection = Me.DB
        ' A CommandTimeout of zero removes the time limit, so long database commands on this
        ' connection are never cut off by a timeout.
        Me.cmd.CommandTimeout = 0

        Me.cmbModelo.Items.Clear()

        ' These texts are compared exactly, case included, with cmbModelo.Text in
        ' btnExecutar_Click to choose the exporter, so a new entry needs a matching branch there.
        Me.cmbModelo.Items.Add("NFE")
        Me.cmbModelo.Items.Add("NF3e")
        Me.cmbModelo.Items.Add("NFCom")
        Me.cmbModelo.Items.Add("CTE")
        Me.cmbModelo.Items.Add("SAT")
        Me.cmbModelo.Items.Add("NFC")
        Me.cmbModelo.Items.Add("ECF")

        ' With no model selected, a run would match no exporter and would write an empty extract.
        Me.cmbModelo.SelectedIndex = -1

        Me.txtDe.Text = Now
        Me.txtAte.Text = Now
        Me.LimpaTela()

    End Sub
    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Resets the grid and the status labels; removing the grid's columns also leaves it with no
    ''' rows, so btnExecutar_Click refuses to run until the grid is filled again.
    ''' </summary>
    Private Sub LimpaTela()
        Me.DataGridView1.Columns.Clear()
        Me.txtLOG.Text = ""
        Me.ProgressBar1.Visible = False
        Me.lblDataHora.Visible = False
        Me.lblDataHora.Text = "Data/Hora Inicio:"
        Me.lblQtde.Text = "Qtde Registros na GRID:"
    End Sub
    ''' <summary>
    ''' Checks that the grid has rows, a folder is chosen and the user confirms, and only then
    ''' writes any file.
    ''' </summary>
    Private Sub btnExecutar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExecutar.Click

        If Me.DataGridView1.Rows.Count = 0 Then
            MsgBox("Nenhum Registro Selecionado Na GRID Para Extração!", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If Me.txtDiretorio.Text.Trim.Length = 0 Then
            MsgBox("Nenhuma Pasta Para Receber a Extração dos Arquivos Foi Selecionada!", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("CONFIRMA A EXTRAÇÃO AGORA ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        ' Marks the run as in progress so Escape can signal the exporter through Semaforo.
        Me.SemaforProcesso = "R"

        Dim Tabela As New ZALSALIX_Relatorios.ZALSALIX_RelExpurgoXMLECFDataTable
        Tabela.Namespace = "relatorio"

        Dim ErroNaPrecaucaoDaExtracao As Boolean = False

        ' The PDF, XML and TXT files share this prefix: Protocolo-Expurgo-, then the centralizer
        ' id, the inbox, the model, the key-read time as yyyyMMddHHmmss and the two range dates as
        ' yyyyMMdd. CDate throws if the stored key-read time does not parse as a date.
        Dim Prefixo As String = "Protocolo-Expurgo-" & My.Settings.IDCentralizador & "_" & Me.CaixaEntrada & "_" & Me.cmbModelo.Text & "_" & Format(CDate(Me.DataHoraChavesLidaParaProcessamentoDBAExpurgo), "yyyyMMddHHmmss") & "_" & Format(Me.txtDe.Value, "yyyyMMdd") & "_" & Format(Me.txtAte.Value, "yyyyMMdd")

        Dim Arquivo_ProtocoloPDF As String = Me.txtDiretorio.Text & "\" & Prefixo & ".PDF"
        Dim Arquivo_Extraidos As String = Me.txtDiretorio.Text & "\" & Prefixo & ".XML"

        Me.ArquivoLOG = Me.txtDiretorio.Text & "\" & Prefixo & ".TXT"

        Me.txtLOG.Text = ""

        ' The bar's maximum is one step per grid row.
        Me.ProgressBar1.Maximum = Me.DataGridView1.Rows.Count
        Me.ProgressBar1.Visible = True

        Me.DataHoraInicioExtracao = Format(Now, "dd/MM/yyyy HH:mm:ss")

        Me.lblDataHora.Text = "Data/Hora Inicio: " & Me.DataHoraInicioExtracao
        Me.lblDataHora.Visible = True

        GravaLOG("**** INICIO DO Processamento: " & Me.DataHoraInicioExtracao, Me.ArquivoLOG)
        GravaLOG("Criando LOG deste Processamento dos Arquivos Extraidos: " & Me.ArquivoLOG, Me.ArquivoLOG)
        GravaLOG("Criando PDF para Relatorio Final: " & Arquivo_ProtocoloPDF, Me.ArquivoLOG)
        GravaLOG("Criando Extrato dos Arquivos Extraidos: " & Arquivo_Extraidos, Me.ArquivoLOG)


        ' Only the branch whose text equals the model runs; the error flag is read only after this
        ' call, so its value at that point decides whether the PDF is produced.
        If Me.cmbModelo.Text = "NFE" Then
            Me.ExportaNFE(Tabela, ErroNaPrecaucaoDaExtracao)
        End If

        If Me.cmbModelo.Text = "NF3e" Then
            Me.ExportaNF3e(Tabela, ErroNaPrecaucaoDaExtracao)
        End If

        If Me.cmbModelo.Text = "NFCom" Then
            Me.ExportaNFCom(Tabela, ErroNaPrecaucaoDaExtracao)
        End If

        If Me.cmbModelo.Text = "CTE" Then
            Me.ExportaCTE(Tabela, ErroNaPrecaucaoDaExtracao)
        End If

        If Me.cmbModelo.Text = "NFC" Then
            Me.ExportaNFC(Tabela, ErroNaPrecaucaoDaExtracao)
        End If

        If Me.cmbModelo.Text = "SAT" Then
            Me.ExportaSAT(Tabela, ErroNaPrecaucaoDaExtracao)
        End If

        If Me.cmbModelo.Text = "ECF" Then
            Me.ExportaECF(Tabela, ErroNaPrecaucaoDaExtracao)
        End If


        GravaLOG("Gerando Dados para o Extrato dos Arquivos Extraidos: " & Arquivo_Extraidos, Me.ArquivoLOG)
        ' The extract holds the rows in Tabela, and the header below counts them as QtdeExtraidos.
        Tabela.WriteXml(Arquivo_Extraidos)

        ' CRIA O XML DO CABEÇALHO
        Dim Arquivo_Cab As String = Arquivo_Extraidos.Replace(".XML", "_CAB.XML")

        ' MONTA UM XML PARA TELA DO CABEÇALHO
        Dim XMLCab As String
        ' The header is built by hand as one registro element under cab. DataSet.ReadXml in
        ' DisparaRPT turns it into one table with a single row whose columns are these element
        ' names.
        XMLCab = "<?xml version=""1.0"" standalone=""yes""?>"
        XMLCab = XMLCab & vbNewLine & "<cab>"
        XMLCab = XMLCab & vbNewLine & "<registro>"

        ' Only "&" is removed from the names and only angle brackets are swapped in the model.
        ' Other text goes into the XML as it is.
        XMLCab = XMLCab & vbNewLine & "<Centralizador>" & My.Settings.IDCentralizador & " - " & My.Settings.NomeCentralizador.Replace("&", "") & "</Centralizador>"

        XMLCab = XMLCab & vbNewLine & "<CaixaEntrada>" & CaixaEntrada & " - " & Me.NomeCaixaEntradaSelecionada.Replace("&", "") & "</CaixaEntrada>"
        ' Periodo holds the extraction start time taken above, not the txtDe/txtAte range.
        XMLCab = XMLCab & vbNewLine & "<Periodo>" & DataHoraInicioExtracao & "</Periodo>"

        XMLCab = XMLCab & vbNewLine & "<ModeloDocumento>" & Me.cmbModelo.Text.Replace("<", "(").Replace(">", ")") & "</ModeloDocumento>"
        XMLCab = XMLCab & vbNewLine & "<LocalidadeData>" & Format(Now, "dd/MM/yyyy") & "</LocalidadeData>"
        XMLCab = XMLCab & vbNewLine & "<Assinatura>PRILAVO</Assinatura>"


        ' QtdeSelecionados and ExtentesGrid both receive the grid row count, so the report shows
        ' the same number twice.
        XMLCab = XMLCab & vbNewLine & "<QtdeExtraidos>" & Tabela.Rows.Count & "</QtdeExtraidos>"
        XMLCab = XMLCab & vbNewLine & "<QtdeSelecionados>" & Me.DataGridView1.Rows.Count & "</QtdeSelecionados>"

        XMLCab = XMLCab & vbNewLine & "<ExtentesGrid>" & Me.DataGridView1.Rows.Count & "</ExtentesGrid>"

        XMLCab = XMLCab & vbNewLine & "<DataHoraChavesLidaParaProcessamento>" & Format(CDate(Me.DataHoraChavesLidaParaProcessamentoDBAExpurgo), "dd/MM/yyyy HH:mm:ss") & "</DataHoraChavesLidaParaProcessamento>"

        XMLCab = XMLCab & vbNewLine & "</registro>"
        XMLCab = XMLCab & vbNewLine & "</cab>"

        File.WriteAllText(Arquivo_Cab, XMLCab)

        ' If the exporter flagged an error, no PDF is made. A report failure is caught, logged and
        ' turned into the same error state, so the summary message below still appears.
        If ErroNaPrecaucaoDaExtracao = True Then
            ' IMPEDE O DISPARO DO RPT COM ERRO
        Else
            Try
                Me.DisparaRPT(Tabela, Arquivo_ProtocoloPDF, Arquivo_Cab)

            Catch ex As Exception
                GravaLOG("ERRO AO GERAR O RELATORIO DE PROTOCOLO: " & ex.Message, Me.ArquivoLOG)
                ErroNaPrecaucaoDaExtracao = True
                MsgBox("ERRO AO GERAR O RELATORIO DE PROTOCOLO: " & ex.Message, MsgBoxStyle.Exclamation, "MENSAGEM")
            End Try
        End If

        ' The final log line and message depend only on the flag. The log's path is always
        ' reported, including when the run succeeds.
        If ErroNaPrecaucaoDaExtracao = False Then
            GravaLOG("Concluído Com SUCESSO!" & vbNewLine & vbNewLine & "VERIFIQUE O PDF Protocolo de Entrega na Pasta: " & Arquivo_ProtocoloPDF, Me.ArquivoLOG)
            MsgBox("Concluido Com SUCESSO!" & vbNewLine & vbNewLine & "VERIFIQUE O PDF Protocolo de Entrega na Pasta: " & Arquivo_ProtocoloPDF, MsgBoxStyle.Exclamation, "MENSAGEM")
        Else
            GravaLOG("Concluido Com ERROS! Verifique o LOG!", Me.ArquivoLOG)
            MsgBox("Concluido Com ERROS" & vbNewLine & vbNewLine & "VERIFIQUE O LOG em: " & Me.ArquivoLOG, MsgBoxStyle.Exclamation, "MENSAGEM")

        End If
        GravaLOG("VERIFIQUE Tmabém este LOG Salvo em: " & Me.ArquivoLOG, Me.ArquivoLOG)

        GravaLOG("*** FIM DO PROCESSAMENTO", Me.ArquivoLOG)


    End Sub

    ''' <summary>
    ''' Reads the header values back from the _CAB file rather than from the form. It puts them into
    ''' the report's formula fields, binds Tabela as the data source, exports the PDF and then shows
    ''' the report.
    ''' </summary>
    Private Sub DisparaRPT(ByRef Tabela As ZALSALIX_Relatorios.ZALSALIX_RelExpurgoXMLECFDataTable, ByRef ArquivoPDF As String, ByVal ArquivoDBXML_Cab As String)

        GravaLOG("Gerando o PDF: " & ArquivoPDF, Me.ArquivoLOG)

        Dim DataSet1 As New DataSet
        ' Each value is read from table 0, row 0. This relies on the header holding exactly one
        ' registro element.
        DataSet1.ReadXml(ArquivoDBXML_Cab)

        Dim Centralizador As String = DataSet1.Tables(0).Rows(0)("Centralizador").ToString.Trim
        Dim CaixaEntrada As String = DataSet1.Tables(0).Rows(0)("CaixaEntrada").ToString.Trim
        Dim Periodo As String = DataSet1.Tables(0).Rows(0)("Periodo").ToString.Trim

        Dim ModeloDocumento As String = DataSet1.Tables(0).Rows(0)("ModeloDocumento").ToString.Trim

        Dim LocalidadeData As String = DataSet1.Tables(0).Rows(0)("LocalidadeData").ToString.Trim

        Dim Assinatura As String = DataSet1.Tables(0).Rows(0)("Assinatura").ToString.Trim

        Dim QtdeExtraidos As String = DataSet1.Tables(0).Rows(0)("QtdeExtraidos").ToString.Trim
        Dim QtdeSelecionados As String = DataSet1.Tables(0).Rows(0)("QtdeSelecionados").ToString.Trim

        Dim QtdeGrid As String = DataSet1.Tables(0).Rows(0)("ExtentesGrid").ToString.Trim
        Dim DataHoraChavesLidaParaProcessamento As String = DataSet1.Tables(0).Rows(0)("DataHoraChavesLidaParaProcessamento").ToString.Trim


        Dim DS As New DataSet

        ' A DataTable can belong to only one DataSet, so adding it here would throw if Tabela were
        ' already in another.
        DS.Tables.Add(Tabela)

        Dim Relat As New rptListagemProtocoloDeExpurgo

        Relat.SetDataSource(DS)

        ' Example: 10 extracted, 12 in the grid gives "Qtde de Registros Extraidos na pasta:  10 /
        ' Selecionados da Grid: 12 / Existente na Grid: 12 / Lidos p/ Grid em: …".
        Dim Info As String = "Qtde de Registros Extraidos na pasta:  " & QtdeExtraidos
        Info = Info & " / Selecionados da Grid: " & QtdeSelecionados
        Info = Info & " / Existente na Grid: " & QtdeGrid
        Info = Info & " / Lidos p/ Grid em: " & DataHoraChavesLidaParaProcessamento

        Dim LocalGeracao As String = "Gerado em " & Me.txtDiretorio.Text & "  (Usuario: " & My.Settings.UsuarioLogin & ")"
        LocalGeracao = LocalGeracao & " - " & Info

        ' Each value is wrapped in single quotes as a Crystal string literal. The value itself
        ' must not contain a single quote, except LocalGeracao, whose quotes are doubled.
        Relat.DataDefinition.FormulaFields("Centralizador").Text = "'" & Centralizador & "'"
        Relat.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & CaixaEntrada & "'"

        Relat.DataDefinition.FormulaFields("Periodo").Text = "'" & Periodo & "'"
        Relat.DataDefinition.FormulaFields("ModeloDocumento").Text = "'" & ModeloDocumento & "'"


        Relat.DataDefinition.FormulaFields("Localidade").Text = "'São Paulo, " & LocalidadeData & "'"

        Relat.DataDefinition.FormulaFields("Assinatura").Text = "'" & Assinatura & "'"


        Relat.DataDefinition.FormulaFields("LocalGeracao").Text = "'" & LocalGeracao.Replace("'", "''") & "'"

        ' The PDF is written before the viewer opens, so it exists even if the user just closes
        ' the preview.
        Relat.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, ArquivoPDF)

        Dim Rel As New TorreNo.rptViewer

        Rel.rptDocument = Relat
        ' ShowDialog blocks until the viewer closes, so the success line is logged only after
        ' that.
        Rel.ShowDialog()
        Rel.Dispose()
        Relat.Dispose()

        GravaLOG("PDF Gerado com Sucesso.", Me.ArquivoLOG)

    End Sub


End Class
