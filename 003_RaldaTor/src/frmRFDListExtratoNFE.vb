' Prints an NF-e extract for a date range and a chosen set of inboxes (caixas de entrada). On load
' the form lists the inboxes of the economic group picked in cmbGrupoEconomico, and the user moves
' them between the available list ListaItensGrupoEconomico and the chosen list ListaCaixasEntrada.
' On print it builds a positional-parameter OleDb query over RFDNFE joined to RFDNota1 and copies
' the result into a ZALSALIX_RelNF table. That table is shown in a Crystal report viewer, either
' one row per note (analytical) or as grouped counts with running totals (synthetic). The caller
' fills ComboGrupoEconomico before loading and sets Centralizador before printing.
Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Imports System.Data.OleDb
Imports System
Imports Crystal = CrystalDecisions.CrystalReports.Engine
Imports System.Xml
Imports CrystalDecisions.Shared
Imports System.Web

Public Class frmRFDListExtratoNFE

    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes

    ''' <summary>
    ''' Filled by the caller before the form is shown. Its item strings are read only once, in Load,
    ''' and it must hold at least one item because Load selects index 0.
    ''' </summary>
    Public ComboGrupoEconomico As New ToolStripComboBox
    ''' <summary>
    ''' Copied into ObsFisco of every report row, so whatever the caller sets here appears on the
    ''' printed extract.
    ''' </summary>
    Public Centralizador As String
    Private Sub frmNFE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Defaults the range to the first day of the current month. When the value changes this
        ' fires txtDe_ValueChanged, which overwrites txtAte, so txtAte has to be set after this
        ' line.
        txtDe.Value = CDate("01" & "/" & Format(Now, "MM/yyyy"))
        txtAte.Value = CDate(Format(Now, "dd/MM/yyyy"))

        Dim Contador As Integer

        For Contador = 0 To ComboGrupoEconomico.Items.Count - 1
            cmbGrupoEconomico.Items.Add(ComboGrupoEconomico.Items(Contador).ToString)
        Next

        ' Selecting the first group raises cmbGrupoEconomico_SelectedIndexChanged, which loads the
        ' available inbox list for that group.
        cmbGrupoEconomico.SelectedIndex = 0

    End Sub


    Private Sub btnSair_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub txtDe_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDe.ValueChanged
        ' Any change of the start date collapses the range to that single day, so the end date has
        ' to be picked after the start date.
        txtAte.Value = txtDe.Value
    End Sub

    ''' <summary>
    ''' Rebuilds the available inbox list for the selected group. A scratch ToolStripComboBox is
    ''' filled by the CaixaEntrada helper, and its entries are copied into ListaItensGrupoEconomico,
    ''' leaving out the catch-all entry and any text already listed. ListaCaixasEntrada is not
    ''' touched, so inboxes already chosen stay chosen when the group changes.
    ''' </summary>
    Private Sub cmbGrupoEconomico_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbGrupoEconomico.SelectedIndexChanged

        ListaItensGrupoEconomico.Items.Clear()

        Dim Teste As New ToolStripComboBox, TemNoGrupoEconomico As Boolean
        Dim CaixasGrupoEconomico As String = ""
        Dim Caixa As New TORROREXFuncoes.CaixaEntrada(My.Settings.ConnectionStringDB2, My.Settings.ConnectionStringDB)

        ' A zero AdminUser setting, including any text that Val reads as 0, uses
        ' PopulaComboCaixaEntrada. Any other value uses PopulaComboCaixaEntrada2 with the same
        ' arguments.
        If Val(My.Settings.AdminUser) = 0 Then
            Caixa.PopulaComboCaixaEntrada(Teste, cmbGrupoEconomico.Text, My.Settings.UsuarioLogin, False, My.Settings.AdminUser, My.Settings.CaixasEntradasRestritas, My.Settings.EstaServidorHistorico)
        Else
            Caixa.PopulaComboCaixaEntrada2(Teste, cmbGrupoEconomico.Text, My.Settings.UsuarioLogin, False, My.Settings.AdminUser, My.Settings.CaixasEntradasRestritas, My.Settings.EstaServidorHistorico)
        End If

        For Contador = 0 To Teste.Items.Count - 1

            CaixasGrupoEconomico = Teste.Items(Contador).ToString

            ' The catch-all "todas as caixas" option is not a single inbox, so it is kept out of
            ' the selectable list.
            If CaixasGrupoEconomico <> "<todas as caixas de entrada que tenho permissão>" Then

                TemNoGrupoEconomico = False
                ' Duplicate check by exact text, so an inbox the helper returns twice is listed
                ' once, at its first position.
                For Contador2 = 0 To ListaItensGrupoEconomico.Items.Count - 1

                    If ListaItensGrupoEconomico.Items(Contador2).ToString = CaixasGrupoEconomico Then
                        TemNoGrupoEconomico = True
                        Exit For
                    End If

                Next

                If TemNoGrupoEconomico = False Then
                    ListaItensGrupoEconomico.Items.Add(CaixasGrupoEconomico)

                End If

            End If

        Next
    End Sub

    Private Sub btnSelecionar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelecionar.Click
        Dim Contador As Integer

        ' The loop bound is read once, so there is one pass per selected item. Each pass moves the
        ' item at SelectedIndex, the lowest selected index, whose text is what Text returns. After
        ' RemoveAt, the next selected item becomes SelectedIndex. For example, with two items
        ' selected, two passes run, and each takes the first selected item still in the list.
        For Contador = 0 To ListaItensGrupoEconomico.SelectedItems.Count - 1
            ListaCaixasEntrada.Items.Add(ListaItensGrupoEconomico.Text)
            ListaItensGrupoEconomico.Items.RemoveAt(ListaItensGrupoEconomico.SelectedIndex)
        Next
    End Sub

    Private Sub btnDeselecionar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeselecionar.Click
        Dim Contador As Integer

        ' Same move in the other direction. Each returned inbox is appended at the end of the
        ' available list rather than put back in its former place.
        For Contador = 0 To ListaCaixasEntrada.SelectedItems.Count - 1
            ListaItensGrupoEconomico.Items.Add(ListaCaixasEntrada.Text)
            ListaCaixasEntrada.Items.RemoveAt(ListaCaixasEntrada.SelectedIndex)
        Next
    End Sub

    Private Sub btnLimparTodos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLimpar.Click
        Dim Contador As Integer

        ' Every chosen inbox is appended to the available list before ListaCaixasEntrada is
        ' cleared, so none is lost.
        For Contador = 0 To ListaCaixasEntrada.Items.Count - 1
            ListaItensGrupoEconomico.Items.Add(ListaCaixasEntrada.Items(Contador))
        Next

        ListaCaixasEntrada.Items.Clear()

    End Sub

    ''' <summary>
    ''' Builds and runs the extract query, maps its rows into the report table and shows the report.
    ''' The date range, the chosen inboxes, the analytical/synthetic option and the
    ''' emission/recording option all shape the SQL text and its parameters.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        Dim Contador As Integer, sSQL As String
        Dim sqlCmd As OleDbCommand, DataSet, DataSetAgregado As DataSet, DataAdapter As OleDbDataAdapter
        Dim VistaDoDados As ZALSALIX_Relatorios.ZALSALIX_RelNFDataTable, Linha As ZALSALIX_Relatorios.ZALSALIX_RelNFRow
        Dim Data1, Data2, Grupo As String
        Dim QtdeEntrada As Integer = 0
        Dim QtdeSaida As Integer = 0

        Data1 = ""
        Data2 = ""
        ' The dates are passed as yyyy-MM-dd strings. The end-of-day time is appended below so
        ' that the last day of the range is included.
        Data1 = Format(txtDe.Value, "yyyy-MM-dd")
        Data2 = Format(txtAte.Value, "yyyy-MM-dd")

        ' Answering No returns before any connection is opened.
        If MsgBox("Deseja Imprimir o Extrato das NFEs da Base de Dados?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = vbNo Then
            Exit Sub
        End If

        Grupo = ""
        ' Adds one "?" placeholder per chosen inbox, then cuts the trailing comma; three inboxes
        ' give "?,?,?". With none chosen, Grupo stays empty and the IN list has no values.
        For iX = 0 To ListaCaixasEntrada.Items.Count - 1
            Grupo = Grupo & "?,"
        Next
        If Len(Grupo) > 0 Then Grupo = Mid(Grupo, 1, Len(Grupo) - 1)

        Dim cnx As New OleDbConnection
        sqlCmd = New OleDbCommand
        cnx.ConnectionString = My.Settings.ConnectionStringDB
        sqlCmd.Connection = cnx
        ' Zero removes the command time limit, so a long extract waits for the database instead of
        ' timing out.
        sqlCmd.CommandTimeout = 0
        ' OleDb binds "?" by position, so the inbox values must be added before the date values,
        ' in the same order as the IN list and the date conditions appear in the SQL. Each value
        ' is the last 14 characters of the list entry's text.
        For iX = 0 To ListaCaixasEntrada.Items.Count - 1
            sqlCmd.Parameters.AddWithValue("?", Microsoft.VisualBasic.Right(ListaCaixasEntrada.Items(iX).ToString, 14))
        Next
        Try
            If cnx.State = ConnectionState.Closed Then
                cnx.Open()
            End If
            sSQL = "SELECT"

            ' Analytical mode returns one row per note. Tipo is 'Entrada' when the matching
            ' RFDNota1 row has a non-empty TipoEntrada and 'Saída' otherwise. Status codes 4, 7, X
            ' and C become labels, and any other code gives NULL because the CASE has no ELSE.
            If opcAnalítico.Checked Then
                sSQL += " a.CaixaEntrada,"
                sSQL += " NomeCaixaEntrada = (SELECT Nome FROM RFDCaixaEntrada e WHERE e.Identificacao = a.CaixaEntrada),"
                sSQL += " a.Serie,"
                sSQL += " a.NumeroNFE,"
                sSQL += " a.DataEmissao,"
                sSQL += " a.CNPJCPFEmitente,"
                sSQL += " a.RazaoSocialEmitente,"
                sSQL += " a.CNPJCPF,"
                sSQL += " a.RazaoSocial,"
                sSQL += " Tipo= CASE WHEN LEN(b.TipoEntrada) > 0 THEN 'Entrada' ELSE 'Saída' END,"
                sSQL += " a.ChaveAcessoNFE,"
                sSQL += " Status=   CASE"
                sSQL += "               WHEN a.Status = '4' THEN 'Processadas pela SEFAZ'"
                sSQL += "               WHEN a.Status = '7' THEN 'Canceladas e Denegadas'"
                sSQL += "               WHEN a.Status = 'X' THEN 'Impedidas para o SPED'"
                sSQL += "               WHEN a.Status = 'C' THEN 'Canceladas ainda sem XML'"
                sSQL += "           END,"
                sSQL += " a.CodigoResposta,"
                sSQL += " a.DataHoraGravacao,"
                sSQL += " a.DataHoraContabil,"
                sSQL += " b.DataHoraImpSPED"
            Else
                ' Synthetic mode first stores counts per inbox, entry type and status in the
                ' temporary table #t. The second SELECT appended below reads it back in the same
                ' batch.
                If opcSintetico.Checked Then
                    sSQL += " a.CaixaEntrada,"
                    sSQL += " b.TipoEntrada,"
                    sSQL += " a.Status,"
                    sSQL += " Qtde = COUNT(*)"
                    sSQL += " INTO #t"
                End If
            End If
            ' A note is matched to RFDNota1 by inbox, emitter CNPJ/CPF, series and number.
            sSQL += " FROM RFDNFE a, RFDNota1 b"
            sSQL += " WHERE (a.CaixaEntrada=b.CaixaEntrada)"
            sSQL += " AND (a.CaixaEntrada IN (" & Grupo & "))"
            sSQL += " AND (a.CNPJCPFEmitente=b.CNPJCPFEmitente)"
            sSQL += " AND (a.Serie=b.Serie)"
            sSQL += " AND (a.Numero=b.Numero)"
            ' The recording-date filter runs to 23:59:59 of the end day and the emission-date
            ' filter to 23:59. If neither option is checked, no date filter is added.
            If opcDataGravacao.Checked Then
                sSQL += " AND (a.DataHoraGravacao >=?)"
                sSQL += " AND (a.DataHoraGravacao <=?)"
                sqlCmd.Parameters.AddWithValue("?", Data1)
                sqlCmd.Parameters.AddWithValue("?", Data2 & " 23:59:59")
            ElseIf opcDataEmissao.Checked Then
                sSQL += " AND (a.DataEmissao >=?)"
                sSQL += " AND (a.DataEmissao <=?)"
                sqlCmd.Parameters.AddWithValue("?", Data1)
                sqlCmd.Parameters.AddWithValue("?", Data2 & " 23:59")
            End If
            If opcSintetico.Checked Then
                sSQL += " GROUP BY a.CaixaEntrada, b.TipoEntrada, a.Status"
            End If
            If opcAnalítico.Checked Then
                sSQL += " ORDER BY a.CaixaEntrada, Tipo, a.Status"
            End If
            ' SELECT INTO returns no rows, so the first table the adapter fills comes from this
            ' second SELECT. Each #t row puts its count in QtdeEntrada or QtdeSaida according to
            ' its type, with 0 in the other, and Tipo here is 'E' or 'S'.
            If opcSintetico.Checked Then
                sSQL += " SELECT"
                sSQL += " CaixaEntrada,"
                sSQL += " NomeCaixaEntrada = (SELECT Nome FROM RFDCaixaEntrada e WHERE e.Identificacao = CaixaEntrada),"
                sSQL += " Tipo	    =	CASE    WHEN LEN(TipoEntrada) > 0 THEN 'E' ELSE 'S' END,"
                sSQL += " Status    =   CASE    WHEN Status = '4' THEN 'Processadas pela SEFAZ'"
                sSQL += "                       WHEN Status = '7' THEN 'Canceladas e Denegadas'"
                sSQL += "                       WHEN Status = 'X' THEN 'Impedidas para o SPED'"
                sSQL += "                       WHEN Status = 'C' THEN 'Canceladas ainda sem XML'"
                sSQL += " 				END,"
                sSQL += " QtdeEntrada = CASE    WHEN LEN(TipoEntrada) > 0 THEN Qtde ELSE 0 END,"
                sSQL += " QtdeSaida	=   CASE    WHEN LEN(TipoEntrada) > 0 THEN 0 ELSE Qtde END"
                sSQL += " FROM #t"
            End If
            sqlCmd.CommandText = sSQL

            DataSet = New DataSet
            DataAdapter = New OleDbDataAdapter
            DataAdapter.SelectCommand = sqlCmd
            DataAdapter.Fill(DataSet)

            ' The connection is closed as soon as the data is read. The Finally block closes it
            ' again if an exception left it open.
            If cnx.State = ConnectionState.Open Then cnx.Close()

            VistaDoDados = New ZALSALIX_Relatorios.ZALSALIX_RelNFDataTable
            VistaDoDados.Namespace = "RelNF"
            ' Report fields are reused for other meanings. IESubst holds the inbox id and its
            ' upper-cased name, CST the status label and infAdProd the response code. DataEntrada
            ' holds the recording time, DataSaida the accounting time and DataEntradaSaida the
            ' SPED import time.
            If opcAnalítico.Checked Then
                For Contador = 0 To DataSet.Tables(0).Rows.Count - 1
                    Linha = VistaDoDados.NewRow
                    Linha.ObsFisco = Centralizador
                    ' Period header such as "( Data Emissão ) - " followed by both dates in
                    ' dd/MM/yyyy, repeated on every row.
                    Linha.Descricao = "( Data " & IIf(opcDataGravacao.Checked, "Gravação", "Emissão") & " ) - " & Format(txtDe.Value, "dd/MM/yyyy") & " a " & Format(txtAte.Value, "dd/MM/yyyy")
                    Linha.IESubst = DataSet.Tables(0).Rows(Contador)("CaixaEntrada").ToString & " - " & DataSet.Tables(0).Rows(Contador)("NomeCaixaEntrada").ToString.ToUpper
                    Linha.Serie = DataSet.Tables(0).Rows(Contador)("Serie").ToString.Trim
                    Linha.Numero = DataSet.Tables(0).Rows(Contador)("NumeroNFE").ToString
                    Linha.DataEmissao = Format(CDate(DataSet.Tables(0).Rows(Contador)("DataEmissao").ToString.Trim), "dd/MM/yyyy")
                    ' For incoming notes the counterpart shown is the emitter. For outgoing ones
                    ' it is the party in CNPJCPF/RazaoSocial.
                    If (DataSet.Tables(0).Rows(Contador)("Tipo").ToString.Trim = "Entrada") Then
                        Linha.CnpjCpf = DataSet.Tables(0).Rows(Contador)("CNPJCPFEmitente").ToString.Trim & " - " & DataSet.Tables(0).Rows(Contador)("RazaoSocialEmitente").ToString.Trim.ToUpper
                    Else
                        Linha.CnpjCpf = DataSet.Tables(0).Rows(Contador)("CNPJCPF").ToString.Trim & " - " & DataSet.Tables(0).Rows(Contador)("RazaoSocial").ToString.ToUpper.Trim
                    End If
                    Linha.TipoRegistro = DataSet.Tables(0).Rows(Contador)("Tipo").ToString.Trim
                    Linha.ChaveAcessoNFE = DataSet.Tables(0).Rows(Contador)("ChaveAcessoNFE").ToString.Trim
                    Linha.CST = DataSet.Tables(0).Rows(Contador)("Status").ToString.Trim
                    Linha.infAdProd = DataSet.Tables(0).Rows(Contador)("CodigoResposta").ToString.Trim
                    ' A NULL column becomes an empty string, which IsDate rejects, so the field is
                    ' left unset instead of reaching CDate.
                    If IsDate(DataSet.Tables(0).Rows(Contador)("DataHoraGravacao").ToString.Trim) Then
                        Linha.DataEntrada = Format(CDate(DataSet.Tables(0).Rows(Contador)("DataHoraGravacao").ToString.Trim), "dd/MM/yyyy HH:mm")
                    End If
                    If IsDate(DataSet.Tables(0).Rows(Contador)("DataHoraContabil").ToString.Trim) Then
                        Linha.DataSaida = Format(CDate(DataSet.Tables(0).Rows(Contador)("DataHoraContabil").ToString.Trim), "dd/MM/yyyy HH:mm")
                    End If
                    If IsDate(DataSet.Tables(0).Rows(Contador)("DataHoraImpSPED").ToString.Trim) Then
                        Linha.DataEntradaSaida = Format(CDate(DataSet.Tables(0).Rows(Contador)("DataHoraImpSPED").ToString.Trim), "dd/MM/yyyy HH:mm")
                    End If
                    VistaDoDados.Rows.Add(Linha)
                Next
            Else
                If opcSintetico.Checked Then

                    For Contador = 0 To DataSet.Tables(0).Rows.Count - 1

                        Linha = VistaDoDados.NewRow
                        Linha.ObsFisco = Centralizador
                        Linha.Descricao = "( Data " & IIf(opcDataGravacao.Checked, "Gravação", "Emissão") & " ) - " & Format(txtDe.Value, "dd/MM/yyyy") & " a " & Format(txtAte.Value, "dd/MM/yyyy")
                        Linha.IESubst = DataSet.Tables(0).Rows(Contador)("CaixaEntrada").ToString & " - " & DataSet.Tables(0).Rows(Contador)("NomeCaixaEntrada").ToString.ToUpper
                        Linha.TipoRegistro = DataSet.Tables(0).Rows(Contador)("Tipo").ToString.Trim
                        Linha.CST = DataSet.Tables(0).Rows(Contador)("Status").ToString.Trim
                        ' The counts go into DataEntrada and DataSaida, and a zero is shown as
                        ' blank.
                        Linha.DataEntrada = IIf(DataSet.Tables(0).Rows(Contador)("QtdeEntrada").ToString.Trim = "0", "", DataSet.Tables(0).Rows(Contador)("QtdeEntrada").ToString.Trim)
                        Linha.DataSaida = IIf(DataSet.Tables(0).Rows(Contador)("QtdeSaida").ToString.Trim = "0", "", DataSet.Tables(0).Rows(Contador)("QtdeSaida").ToString.Trim)
                        ' ValUni and ValTot carry running totals, so the last row holds the grand
                        ' totals. For example, rows (entrada 5, saída 0) then (0, 3) give ValUni 5
                        ' then 5, and ValTot 0 then 3.
                        QtdeEntrada += CInt(DataSet.Tables(0).Rows(Contador)("QtdeEntrada").ToString.Trim)
                        QtdeSaida += CInt(DataSet.Tables(0).Rows(Contador)("QtdeSaida").ToString.Trim)
                        Linha.ValUni = CStr(QtdeEntrada)
                        Linha.ValTot = CStr(QtdeSaida)
                        VistaDoDados.Rows.Add(Linha)

                    Next
                End If
            End If

            DataSetAgregado = New DataSet
            ' The report receives a dataset holding only this table.
            DataSetAgregado.Tables.Add(VistaDoDados)

            Dim Rel As New TorreNo.rptViewer
            ' rptExtratoNFE lays out the analytical rows and rptExtratoNFESint the synthetic ones.
            ' ShowDialog blocks this form until the viewer is closed.
            If opcAnalítico.Checked Then
                Dim RelNF As New rptExtratoNFE
                RelNF.SetDataSource(DataSetAgregado)
                Rel.rptDocument = RelNF
            ElseIf opcSintetico.Checked Then
                Dim RelNF As New rptExtratoNFESint
                RelNF.SetDataSource(DataSetAgregado)
                Rel.rptDocument = RelNF
            End If
            Rel.ShowDialog()

        Catch ex As OleDbException
            ' Database errors are shown with the "Aviso do Banco de Dados" prefix. Any other
            ' error, such as a value CDate or CInt cannot convert during row mapping, shows its
            ' bare message.
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            If cnx.State = ConnectionState.Open Then cnx.Close()
        End Try

    End Sub

End Class
