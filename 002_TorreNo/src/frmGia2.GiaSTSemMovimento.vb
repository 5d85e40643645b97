' Builds and appends "sem movimento" GIA-ST records to the output file, saves the declarant's
' details, and enables the save button only while the ST tab is shown. For each selected UF,
' GIA_ST_SemMovimento looks up the substitute registration for the form's ANO and MES. It then
' writes one fixed-width line with all amounts zeroed and the declarant fields taken from the text
' boxes. Both the generator and the save button run ConsistenciasDeclaranteGIAST first and stop if
' it returns False.
Imports TORROREXFuncoes
Imports System.Data.OleDb
Partial Public Class frmGia2
    Inherits System.Windows.Forms.Form

#Region "SIMPLES_NACIONAL"


    Private Sub GIA_ST_SemMovimento()
        Try
            If Not ConsistenciasDeclaranteGIAST() Then Exit Sub
            Dim AUF As New List(Of String)
            ' "Todas" expands to every entry in the combo box; Remove then drops the first "Todas"
            ' item so it is not emitted as a UF.
            If cmbUF.Text = "Todas" Then
                For Each UF As Object In cmbUF.Items
                    AUF.Add(UF.ToString)
                Next
                AUF.Remove("Todas")
            Else
                AUF.Add(cmbUF.Text)
            End If

            ' Stays "1" when neither the Normal nor the Substitutiva option is checked.
            Dim IndicadorDeRetificacao As String = "1"

            If rbNormalST.Checked Then
                IndicadorDeRetificacao = "N"
            ElseIf rbSubstitutivaST.Checked Then
                IndicadorDeRetificacao = "S"
            End If

            For Each UF As String In AUF
                ' A new CaixaEntrada is built per UF, with its DB connection string set before the
                ' lookup.
                Dim OCaixaEntrada As New CaixaEntrada(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)
                OCaixaEntrada.DB.ConnectionString = Diversos.ConnectionStringDB
                OCaixaEntrada.Identificacao = CaixaEntrada
                ' Looks up the substitute registration in force for this UF in the period, so each
                ' UF's line can carry a different one.
                Dim IE_Subs As String = OCaixaEntrada.SelecionaIESubsVigentePorUF(UF, ANO, MES)

                ' Plain assignment rather than &= restarts Registro for each UF, so lines never
                ' accumulate earlier UFs' text.
                Registro = "A0"
                Registro &= "GST"
                Registro &= "03"
                Registro &= MES & ANO
                Registro &= IE_Subs.ToString.Trim.PadRight(14, " ")
                Registro &= "S" 'Indicador de Preenchimento
                Registro &= IndicadorDeRetificacao
                ' Six pairs of an 8-zero field and a 15-digit zero amount follow.
                Registro &= "".PadRight(8, "0"c)
                Registro &= "0".PadLeft(15, "0"c)
                Registro &= "".PadRight(8, "0"c)
                Registro &= "0".PadLeft(15, "0"c)
                Registro &= "".PadRight(8, "0"c)
                Registro &= "0".PadLeft(15, "0"c)
                Registro &= "".PadRight(8, "0"c)
                Registro &= "0".PadLeft(15, "0"c)
                Registro &= "".PadRight(8, "0"c)
                Registro &= "0".PadLeft(15, "0"c)
                Registro &= "".PadRight(8, "0"c)
                Registro &= "0".PadLeft(15, "0"c)
                Registro &= UF.PadRight(2, " ")
                ' Fifteen 15-digit zero amounts follow.
                Registro &= "0".PadLeft(15, "0"c)
                Registro &= "0".PadLeft(15, "0"c)
                Registro &= "0".PadLeft(15, "0"c)
                Registro &= "0".PadLeft(15, "0"c)
                Registro &= "0".PadLeft(15, "0"c)
                Registro &= "0".PadLeft(15, "0"c)
                Registro &= "0".PadLeft(15, "0"c)
                Registro &= "0".PadLeft(15, "0"c)
                Registro &= "0".PadLeft(15, "0"c)
                Registro &= "0".PadLeft(15, "0"c)
                Registro &= "0".PadLeft(15, "0"c)
                Registro &= "0".PadLeft(15, "0"c)
                Registro &= "0".PadLeft(15, "0"c)
                Registro &= "0".PadLeft(15, "0"c)
                Registro &= "0".PadLeft(15, "0"c)
                ' PadRight and PadLeft only pad and never cut, so every later field stays at its
                ' offset only while each input fits its width, e.g. 46 for the name.
                Registro &= CaixaEntrada.PadRight(14, " ")
                Registro &= txtNomeDeclarante.Text.PadRight(46, " ")
                Registro &= txtCPFDeclarante.Text.PadRight(11, " ")
                Registro &= txtCargoDeclante.Text.PadRight(30, " ")
                ' Numeric contact fields are zero-filled on the left, so a DDD of "11" becomes
                ' "0011".
                Registro &= txtDDDeclarante.Text.PadLeft(4, "0")
                Registro &= txtTelefoneDeclarente.Text.PadLeft(9, "0")
                Registro &= txtDDDFaxDeclarante.Text.PadLeft(4, "0")
                Registro &= txtFaxDeclarante.Text.PadLeft(9, "0")
                Registro &= txtEmailDeclarante.Text.PadRight(80, " ")
                Registro &= txtLocalDeclarante.Text.PadRight(30, " ")
                ' Writes the day the file is generated as yyyyMMdd, not the reference period.
                Registro &= Format(Date.Now, "yyyyMMdd")
                Registro &= "".PadRight(65, " ")
                Registro &= "".PadRight(60, " ") 'DESCRICAO_OBSERVACAO-001
                Registro &= "".PadRight(60, " ") 'DESCRICAO_OBSERVACAO-002
                Registro &= "".PadRight(60, " ") 'DESCRICAO_OBSERVACAO-003
                Registro &= "N" 'INDICADOR_AJUSTE
                Registro &= "N" 'INDICADOR_DIPAM_SP
                Registro &= "".PadRight(6, " ") 'LOTE_DOCUMENTO_ARRECADACAO_PAGAMENTO
                ' Three 6-digit zero fields, a 15-digit zero, an "N" flag, then eleven 15-digit
                ' zeros close the record.
                Registro &= "0".PadLeft(6, "0")
                Registro &= "0".PadLeft(6, "0")
                Registro &= "0".PadLeft(6, "0")
                Registro &= "0".PadLeft(15, "0")
                Registro &= "N"
                Registro &= "0".PadLeft(15, "0")
                Registro &= "0".PadLeft(15, "0")
                Registro &= "0".PadLeft(15, "0")
                Registro &= "0".PadLeft(15, "0")
                Registro &= "0".PadLeft(15, "0")
                Registro &= "0".PadLeft(15, "0")
                Registro &= "0".PadLeft(15, "0")
                Registro &= "0".PadLeft(15, "0")
                Registro &= "0".PadLeft(15, "0")
                Registro &= "0".PadLeft(15, "0")
                Registro &= "0".PadLeft(15, "0")
                ' Appends rather than overwrites, so each UF adds one line after whatever
                ' ArquivoSaida already holds, in the system's default ANSI encoding.
                System.IO.File.AppendAllText(ArquivoSaida, Registro & vbNewLine, System.Text.Encoding.Default)
            Next
            MsgBox("Processamento Concluído! Arquivo Gerado Sem Movimento!", MsgBoxStyle.Information, "MENSAGEM DE ERRO")
        Catch ex As Exception
            ' When TSPED is "S", the full exception text is also sent through TSPEDMalote for this
            ' CaixaEntrada and period before the message is shown.
            If TSPED = "S" Then
                Dim OTSPEDMalote As New TSPEDMalote(ConnectionStringMyGASGER, ConnectionStringCENTRALIZADOR)
                OTSPEDMalote.ProcessarMaloteEntrega(CaixaEntrada, ANO, MES, "GIA", ex.ToString, MySettingsUsuarioLogin)
            End If
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Saves the same declarant fields that the generator writes, after the same validation,
    ''' through TORROREXGia.AtualizaDeclarante.
    ''' </summary>
    Private Sub btnSalvarDeclaranteGIAST_Click(sender As System.Object, e As System.EventArgs) Handles btnSalvarDeclaranteGIAST.Click
        Try
            If Not ConsistenciasDeclaranteGIAST() Then Exit Sub
            TORROREXGia.AtualizaDeclarante(txtNomeDeclarante.Text, txtCPFDeclarante.Text, txtCargoDeclante.Text, txtDDDeclarante.Text, txtTelefoneDeclarente.Text, txtDDDFaxDeclarante.Text, txtFaxDeclarante.Text, txtEmailDeclarante.Text, txtLocalDeclarante.Text)
            MsgBox("Dados do Declarante salvos com sucesso!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
        Catch ex As Exception
            MsgBox("Erro ao Salvar Dados do Declarante: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub




#End Region

    Private Sub TabControl1_Selected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles TabControl1.Selected
        ' Compares the tab by reference, so the save button is enabled only on tabST and disabled
        ' on every other tab.
        If TabControl1.SelectedTab Is tabST Then
            btnSalvarDeclaranteGIAST.Enabled = True
        Else
            btnSalvarDeclaranteGIAST.Enabled = False
        End If
    End Sub

End Class
