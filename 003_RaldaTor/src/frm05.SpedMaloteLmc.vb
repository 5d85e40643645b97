Partial Public Class frm05
    Inherits System.Windows.Forms.Form

    ''' <summary>The grid of the register on the chosen tab (each tab holds one).</summary>
    Private Function GridSelecionada() As DataGridView
        If tab.SelectedTab Is Nothing Then Return Nothing
        Return tab.SelectedTab.Controls.OfType(Of DataGridView)().FirstOrDefault()
    End Function

    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        Dim Grid As DataGridView = GridSelecionada()
        If Grid Is Nothing OrElse Grid.Rows.Count = 0 Then
            MsgBox("Não Há Registros Listados Para Exportar", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Funcoes.ExportToExcel(Grid, "", False, False)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The sum of the whole column of the cell under the cursor, in the grid of the chosen tab;
    ''' the values are read with a comma or a dot as decimal separator.
    ''' </summary>
    Private Sub btnSomar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSomar.Click
        Dim Grid As DataGridView = GridSelecionada()
        If Grid Is Nothing OrElse Grid.CurrentCell Is Nothing Then
            MsgBox("Posicione o Cursor na Coluna a Somar", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        Dim Total As Decimal = SomaColuna(Grid, Grid.CurrentCell.ColumnIndex)
        MsgBox(Grid.Columns(Grid.CurrentCell.ColumnIndex).HeaderText & ": " & Format(Total, "#,##0.00"), MsgBoxStyle.Information, "SOMA DA COLUNA")
    End Sub

    Public Shared Function SomaColuna(ByVal Grid As DataGridView, ByVal Coluna As Integer) As Decimal
        Dim Total As Decimal = 0
        For Each Linha As DataGridViewRow In Grid.Rows
            If Linha.IsNewRow Then Continue For
            Total += CDec(Val(If(Linha.Cells(Coluna).Value, "").ToString.Trim.Replace(",", ".")))
        Next
        Return Total
    End Function

    ''' <summary>Puts the cursor on the first row of the chosen grid whose COO column holds the COO typed.</summary>
    Private Sub btnLocalizarCOO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLocalizarCOO.Click
        Dim Grid As DataGridView = GridSelecionada()
        If Grid Is Nothing OrElse txtlocalizarCOO.Text.Trim.Length = 0 Then Exit Sub
        Dim Coluna As DataGridViewColumn = Grid.Columns.Cast(Of DataGridViewColumn)().FirstOrDefault(Function(c) c.HeaderText.ToUpper.Contains("COO"))
        If Coluna Is Nothing Then
            MsgBox("Este Registro Não Possui COO", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        For Each Linha As DataGridViewRow In Grid.Rows
            If Not Linha.IsNewRow AndAlso Val(If(Linha.Cells(Coluna.Index).Value, "").ToString) = Val(txtlocalizarCOO.Text) Then
                Grid.CurrentCell = Linha.Cells(Coluna.Index)
                Exit Sub
            End If
        Next
        MsgBox("COO Não Localizado", MsgBoxStyle.Information, "MENSAGEM")
    End Sub

    ''' <summary>
    ''' The layout of each field column (RFDLayOut: start, size and format X, N, D or H), kept in
    ''' the column's Tag as the headers are set, so that edited rows can be checked and written
    ''' back as register lines.
    ''' </summary>
    Private Sub GuardaLeiauteColunas(ByVal Tipo() As String, ByVal Inicio() As String, ByVal Tamanho() As String, ByVal Formato() As String)
        Dim Contador As New Dictionary(Of String, Integer)
        For n As Integer = 1 To UBound(Tipo)
            Dim Achados() As Control = Me.Controls.Find("tab" & Mid(Tipo(n), 2), True)
            If Achados.Length = 0 OrElse Not TypeOf Achados(0) Is DataGridView Then Continue For
            Dim Grid As DataGridView = CType(Achados(0), DataGridView)
            If Not Contador.ContainsKey(Tipo(n)) Then Contador(Tipo(n)) = 0
            Contador(Tipo(n)) += 1
            If Grid.Columns.Contains("c" & Contador(Tipo(n))) Then
                Grid.Columns("c" & Contador(Tipo(n))).Tag = New CampoLeiaute(Val(Inicio(n)), Val(Tamanho(n)), Formato(n).Trim)
            End If
        Next
    End Sub

    ''' <summary>One field of a register line: 1-based start, size and format (X, N, D, H).</summary>
    Public Class CampoLeiaute
        Public Inicio As Integer
        Public Tamanho As Integer
        Public Formato As String
        Public Sub New(ByVal Inicio As Integer, ByVal Tamanho As Integer, ByVal Formato As String)
            Me.Inicio = Inicio
            Me.Tamanho = Tamanho
            Me.Formato = Formato
        End Sub
    End Class

    ''' <summary>
    ''' Whether a value typed in a field fits its layout: a date as dd/MM/yyyy (D), a time as
    ''' HH:mm:ss (H), digits only (N) and no longer than the field; a blank value is accepted.
    ''' </summary>
    Public Shared Function ValorValidoLeiaute(ByVal Valor As String, ByVal Campo As CampoLeiaute) As Boolean
        Valor = Valor.Trim
        If Valor.Length = 0 OrElse Campo Is Nothing Then Return True
        Select Case Campo.Formato
            Case "D"
                Return Valor.Length = 10 AndAlso Date.TryParseExact(Valor, "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, Nothing)
            Case "H"
                Return Valor.Length = 8 AndAlso Date.TryParseExact(Valor, "HH:mm:ss", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, Nothing)
            Case "N"
                Return Valor.Length <= Campo.Tamanho AndAlso Valor.All(Function(c) Char.IsDigit(c))
            Case Else
                Return Valor.Length <= Campo.Tamanho
        End Select
    End Function

    ''' <summary>
    ''' The register line of a grid row, as MontaECF reads it back: each field at its start, text
    ''' left-aligned with spaces, numbers right-aligned with zeros, dates as yyyyMMdd and times as
    ''' HHmmss.
    ''' </summary>
    Public Shared Function MontaRegistroLeiaute(ByVal Valores As IList(Of String), ByVal Campos As IList(Of CampoLeiaute)) As String
        Dim Linha As New System.Text.StringBuilder
        For n As Integer = 0 To Campos.Count - 1
            Dim Campo As CampoLeiaute = Campos(n)
            If Campo Is Nothing Then Continue For
            Dim Valor As String = If(Valores(n), "").Trim
            Select Case Campo.Formato
                Case "D"
                    If Valor.Length = 10 Then Valor = Valor.Substring(6, 4) & Valor.Substring(3, 2) & Valor.Substring(0, 2)
                Case "H"
                    Valor = Valor.Replace(":", "")
                Case "N"
                    Valor = Valor.PadLeft(Campo.Tamanho, "0"c)
            End Select
            Valor = Valor.PadRight(Campo.Tamanho).Substring(0, Campo.Tamanho)
            If Linha.Length < Campo.Inicio - 1 Then Linha.Append(" "c, Campo.Inicio - 1 - Linha.Length)
            Linha.Remove(Campo.Inicio - 1, Math.Min(Campo.Tamanho, Linha.Length - (Campo.Inicio - 1)))
            Linha.Insert(Campo.Inicio - 1, Valor)
        Next
        Return Linha.ToString
    End Function

    ''' <summary>A new register: a blank row (the register type in its first field) whose fields are opened for typing.</summary>
    Private Sub btnNovoE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNovoE02.Click, btnNovoE12.Click, btnNovoE13.Click
        Dim Tipo As String = "E" & CType(sender, Control).Name.Substring(CType(sender, Control).Name.Length - 2)
        Dim Grid As DataGridView = CType(Me.Controls.Find("tab" & Mid(Tipo, 2), True)(0), DataGridView)
        Dim Tabela As DataTable = TryCast(Grid.DataSource, DataSet)?.Tables(Grid.DataMember)
        If Tabela Is Nothing Then Exit Sub
        Dim Linha As DataRow = Tabela.NewRow
        If Tabela.Columns.Contains("c1") Then Linha("c1") = Tipo
        Tabela.Rows.Add(Linha)
        For Each Coluna As DataGridViewColumn In Grid.Columns
            Coluna.ReadOnly = (Coluna.Name = "SeqRegistro")
        Next
        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.Red
        Grid.CurrentCell = Grid.Rows(Grid.Rows.Count - 1).Cells(0)
    End Sub

    ''' <summary>Writes every new or changed (red) row of the register as its line (Arquivos.SalvarE021213).</summary>
    Private Sub btnSalvarE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSalvarE02.Click, btnSalvarE12.Click, btnSalvarE13.Click
        Dim Tipo As String = "E" & CType(sender, Control).Name.Substring(CType(sender, Control).Name.Length - 2)
        Dim Grid As DataGridView = CType(Me.Controls.Find("tab" & Mid(Tipo, 2), True)(0), DataGridView)
        Grid.EndEdit()
        Dim Campos As List(Of CampoLeiaute) = Grid.Columns.Cast(Of DataGridViewColumn)().Select(Function(c) TryCast(c.Tag, CampoLeiaute)).ToList
        Dim Al As New Arquivos
        Al.Identificacao = Identificacao
        Al.Modelo = Modelo
        Al.NroFabricacao = NroFabricacao
        Al.DataMovimento = DataMovimento
        Al.DataMovimentoAte = DataMovimentoAte
        Al.SeqRecepcao = SeqRecepcao
        Try
            For Each Linha As DataGridViewRow In Grid.Rows
                If Linha.DefaultCellStyle.ForeColor <> Color.Red Then Continue For
                Dim Valores As List(Of String) = Linha.Cells.Cast(Of DataGridViewCell)().Select(Function(c) If(c.Value, "").ToString).ToList
                Al.SalvarE021213(MontaRegistroLeiaute(Valores, Campos), Tipo, System.Net.Dns.GetHostName, My.Settings.UsuarioLogin)
                Linha.DefaultCellStyle.ForeColor = Color.Black
            Next
            MsgBox("Registros " & Tipo & " Gravados", MsgBoxStyle.Information, "MENSAGEM")
        Catch ex As Exception
            MsgBox("Erro ao Gravar os Registros " & Tipo & ": " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

    ''' <summary>
    ''' A value changed in a register grid must fit its field's layout, and the CPF/CNPJ of the E14
    ''' must hold 11 or 14 digits (AtualizaCPF writes it padded to 14); the row is then marked as
    ''' changed.
    ''' </summary>
    Private Sub tab_CellValidating(ByVal sender As Object, ByVal e As DataGridViewCellValidatingEventArgs) Handles tab02.CellValidating, tab12.CellValidating, tab13.CellValidating, tab14.CellValidating
        Dim Grid As DataGridView = CType(sender, DataGridView)
        If Grid.Columns(e.ColumnIndex).ReadOnly Then Exit Sub
        Dim Valor As String = If(e.FormattedValue, "").ToString.Trim
        If Valor = If(Grid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value, "").ToString.Trim Then Exit Sub
        If Not ValorValidoAlterado(Valor, TryCast(Grid.Columns(e.ColumnIndex).Tag, CampoLeiaute), Grid Is tab14) Then
            MsgBox("Valor Inválido Para o Campo " & Grid.Columns(e.ColumnIndex).HeaderText, MsgBoxStyle.Exclamation, "MENSAGEM")
            e.Cancel = True
            Exit Sub
        End If
        Grid.Rows(e.RowIndex).Tag = "Alterada"
    End Sub

    Public Shared Function ValorValidoAlterado(ByVal Valor As String, ByVal Campo As CampoLeiaute, ByVal CPFCNPJ As Boolean) As Boolean
        If Not CPFCNPJ Then Return ValorValidoLeiaute(Valor, Campo)
        Return (Valor.Length = 11 OrElse Valor.Length = 14) AndAlso Valor.All(Function(c) Char.IsDigit(c))
    End Function

    ''' <summary>A changed row turns red: it is what btnSalvar (E02, E12, E13) and, for the E14 CPFs, btnSair save.</summary>
    Private Sub tab_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles tab02.CellEndEdit, tab12.CellEndEdit, tab13.CellEndEdit, tab14.CellEndEdit
        Dim Linha As DataGridViewRow = CType(sender, DataGridView).Rows(e.RowIndex)
        If CStr(Linha.Tag) = "Alterada" Then Linha.DefaultCellStyle.ForeColor = Color.Red
    End Sub

    ''' <summary>
    ''' Filters the E15 items: by COO or by partial totalizer (the column whose title names it)
    ''' equal to the value typed, by error 10 (a quantity or value field that is not a number),
    ''' or shows them all.
    ''' </summary>
    Private Sub btnFiltrarCOO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFiltrarCOO.Click
        Dim Tabela As DataTable = TryCast(tab15.DataSource, DataSet)?.Tables(tab15.DataMember)
        If Tabela Is Nothing Then Exit Sub
        Tabela.DefaultView.RowFilter = FiltroE15(tab15, cmbFiltroE15.Text, txtFiltroCOO.Text)
    End Sub

    Private Sub cmbFiltroE15_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFiltroE15.SelectedIndexChanged
        txtFiltroCOO.Enabled = (cmbFiltroE15.Text = "COO" OrElse cmbFiltroE15.Text = "Totalizador")
        If Not txtFiltroCOO.Enabled Then txtFiltroCOO.Text = ""
        btnFiltrarCOO_Click(sender, e)
    End Sub

    Public Shared Function FiltroE15(ByVal Grid As DataGridView, ByVal Opcao As String, ByVal Valor As String) As String
        Select Case Opcao
            Case "COO", "Totalizador"
                If Valor.Trim.Length = 0 Then Return ""
                Dim Coluna As DataGridViewColumn = Grid.Columns.Cast(Of DataGridViewColumn)().FirstOrDefault(Function(c) c.HeaderText.ToUpper.Contains(Opcao.ToUpper))
                If Coluna Is Nothing Then Return ""
                Return "Convert([" & Coluna.DataPropertyName & "], 'System.String') = '" & Valor.Trim.Replace("'", "''") & "'"
            Case "Erro:10"
                Dim Tabela As DataTable = TryCast(Grid.DataSource, DataSet)?.Tables(Grid.DataMember)
                Dim Colunas As List(Of String) = Grid.Columns.Cast(Of DataGridViewColumn)().Where(
                    Function(c) TypeOf c.Tag Is CampoLeiaute AndAlso CType(c.Tag, CampoLeiaute).Formato = "N" AndAlso
                        (c.HeaderText.ToUpper.Contains("QUANT") OrElse c.HeaderText.ToUpper.Contains("QTDE") OrElse c.HeaderText.ToUpper.Contains("VALOR"))).Select(Function(c) c.DataPropertyName).ToList
                Dim Sequencias As New List(Of String)
                If Tabela IsNot Nothing Then
                    For Each Linha As DataRow In Tabela.Rows
                        If Colunas.Any(Function(c) Linha(c).ToString.Trim.Length = 0 OrElse Not Linha(c).ToString.Trim.All(Function(ch) Char.IsDigit(ch))) Then
                            Sequencias.Add("'" & Linha("SeqRegistro").ToString.Replace("'", "''") & "'")
                        End If
                    Next
                End If
                If Sequencias.Count = 0 Then Return "SeqRegistro IS NULL AND SeqRegistro IS NOT NULL"
                Return "Convert(SeqRegistro, 'System.String') IN (" & String.Join(",", Sequencias) & ")"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' The partial totalizers calculated from the E15 items, as frmValida's E13 x E15 check sums
    ''' them: the item's value (c16) per totalizer code (c17) for the items not cancelled (c18 =
    ''' "N"); the cancelled items' values together under "CAN-T" when they are not zero.
    ''' </summary>
    Public Shared Function TotalizaE15(ByVal E15 As DataTable) As Dictionary(Of String, Decimal)
        Dim Totais As New Dictionary(Of String, Decimal)
        Dim Cancelados As Decimal = 0
        For Each Linha As DataRow In E15.Rows
            Dim Valor As Decimal = CDec(Val(Linha("c16").ToString.Replace(",", ".")))
            If Linha("c18").ToString = "N" Then
                Dim Codigo As String = Linha("c17").ToString.Trim.ToUpper
                If Not Totais.ContainsKey(Codigo) Then Totais(Codigo) = 0
                Totais(Codigo) += Valor
            Else
                Cancelados += Valor
            End If
        Next
        If Cancelados <> 0 Then Totais("CAN-T") = Cancelados
        Return Totais
    End Function

    Private Function TabelaDoGrid(ByVal Grid As DataGridView) As DataTable
        Return TryCast(Grid.DataSource, DataSet)?.Tables(Grid.DataMember)
    End Function

    ''' <summary>
    ''' Lists the totalizers whose E13 value (c8) differs from the value calculated from the E15,
    ''' and those the E15 has and the E13 lacks; the divergent E13 rows are shown in yellow.
    ''' </summary>
    Private Sub btnCompararE13_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCompararE13.Click
        Dim E13 As DataTable = TabelaDoGrid(tab13)
        Dim E15 As DataTable = TabelaDoGrid(tab15)
        If E13 Is Nothing OrElse E15 Is Nothing Then Exit Sub
        Dim Totais As Dictionary(Of String, Decimal) = TotalizaE15(E15)
        Dim Divergencias As String = CompararE13(E13, Totais)
        For Each Linha As DataGridViewRow In tab13.Rows
            Dim Codigo As String = If(Linha.Cells("c7").Value, "").ToString.Trim.ToUpper
            Dim Divergente As Boolean = Totais.ContainsKey(Codigo) AndAlso CDec(Val(If(Linha.Cells("c8").Value, "").ToString)) <> Totais(Codigo)
            Linha.DefaultCellStyle.BackColor = If(Divergente, Color.Yellow, Color.Empty)
        Next
        MsgBox(If(Divergencias.Length = 0, "Valores da E13 Conferem com a E15", Divergencias), MsgBoxStyle.Information, "CALCULADO x EXISTENTE")
    End Sub

    Public Shared Function CompararE13(ByVal E13 As DataTable, ByVal Totais As Dictionary(Of String, Decimal)) As String
        Dim Texto As New System.Text.StringBuilder
        For Each Total As KeyValuePair(Of String, Decimal) In Totais
            Dim Linha As DataRow = E13.Rows.Cast(Of DataRow)().FirstOrDefault(Function(r) r("c7").ToString.Trim.ToUpper = Total.Key)
            If Linha Is Nothing Then
                Texto.AppendLine("Totalizador " & Total.Key & ": Não Localizado na E13 (Calculado " & Total.Value & ")")
            ElseIf CDec(Val(Linha("c8").ToString)) <> Total.Value Then
                Texto.AppendLine("Totalizador " & Total.Key & ": Calculado " & Total.Value & " x Existente " & CDec(Val(Linha("c8").ToString)))
            End If
        Next
        Return Texto.ToString
    End Function

    ''' <summary>
    ''' Puts the values calculated from the E15 into the E13: the value (c8) of each totalizer,
    ''' and a new row (with the identification fields of the first E13 row) for a totalizer the
    ''' E13 lacks. The changed rows turn red and the E13 can then be saved.
    ''' </summary>
    Private Sub btnGerarE13_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGerarE13.Click
        Dim E13 As DataTable = TabelaDoGrid(tab13)
        Dim E15 As DataTable = TabelaDoGrid(tab15)
        If E13 Is Nothing OrElse E15 Is Nothing Then Exit Sub
        Dim Alteradas As List(Of DataRow) = GerarE13(E13, TotalizaE15(E15))
        For Each Linha As DataGridViewRow In tab13.Rows
            Dim Registro As DataRow = CType(Linha.DataBoundItem, DataRowView).Row
            If Alteradas.Contains(Registro) Then Linha.DefaultCellStyle.ForeColor = Color.Red
        Next
        btnNovoE13.Visible = True
        btnSalvarE13.Visible = True
        MsgBox(Alteradas.Count & " Registro(s) E13 Gerado(s)/Alterado(s)", MsgBoxStyle.Information, "MENSAGEM")
    End Sub

    Public Shared Function GerarE13(ByVal E13 As DataTable, ByVal Totais As Dictionary(Of String, Decimal)) As List(Of DataRow)
        Dim Alteradas As New List(Of DataRow)
        For Each Total As KeyValuePair(Of String, Decimal) In Totais
            Dim Linha As DataRow = E13.Rows.Cast(Of DataRow)().FirstOrDefault(Function(r) r("c7").ToString.Trim.ToUpper = Total.Key)
            If Linha Is Nothing Then
                Linha = E13.NewRow
                If E13.Rows.Count > 0 Then
                    For Each Coluna As String In {"c1", "c2", "c3", "c4", "c5", "c6"}
                        If E13.Columns.Contains(Coluna) Then Linha(Coluna) = E13.Rows(0)(Coluna)
                    Next
                End If
                Linha("c7") = Total.Key
                E13.Rows.Add(Linha)
            ElseIf CDec(Val(Linha("c8").ToString)) = Total.Value Then
                Continue For
            End If
            Linha("c8") = Format(Total.Value, "0")
            Alteradas.Add(Linha)
        Next
        Return Alteradas
    End Function

End Class
