' Looks up the city of an inbound-box record and rebuilds the item grid's columns. Both methods
' belong to the same partial class. The lookup uses the class's shared DB connection, SQL string
' and cmd command. It opens the connection only if it is closed, and always closes it again when
' it finishes. The grid method clears any existing binding, rows and columns, then re-adds bound
' text and combo columns. Each column's Name matches its DataPropertyName, so a data source bound
' later fills them by column name.
Imports System.Data.OleDb

Partial Public Class NFServico

   ''' <summary>
   ''' With no As clause this returns Object: the Cidade of the first matching row, Nothing when no
   ''' row matches, or DBNull when that Cidade is null.
   ''' </summary>
   Public Function MunicipioCaixaEntrada(ByVal caixaentrada As String)

      Try
         ' The Finally block closes the connection even if the caller had opened it, so callers
         ' cannot rely on it staying open after this call.
         If DB.State = ConnectionState.Closed Then
            DB.Open()
         End If

         SQL = "select Cidade from TORROREXCaixaEntrada where Identificacao = ?"

         cmd.CommandText = SQL
         cmd.Parameters.Clear()
         ' OleDb binds "?" parameters by position, so the name is ignored; a Nothing argument is
         ' replaced by String.Empty so the parameter always carries a value.
         cmd.Parameters.AddWithValue("?", If(caixaentrada, String.Empty))
         Return cmd.ExecuteScalar()

      Catch ex As OleDb.OleDbException
         ' Both handlers rethrow a plain Exception with a prefixed message and no inner exception,
         ' so the original type and stack trace are lost.
         Throw New Exception("Aviso do Banco de Dados: " & ex.Message)
      Catch e As Exception
         Throw New Exception("Mensagem do Processamento: " & e.Message)
      Finally
         ' The command is shared, so clearing its parameters stops this lookup's value from
         ' leaking into the next query.
         If cmd IsNot Nothing Then
            cmd.Parameters.Clear()
         End If
         If DB.State = ConnectionState.Open Then
            DB.Close()
         End If
      End Try
   End Function

   '******************************************************************************************************************
   '** Cria DataGirdView D100
   '******************************************************************************************************************
   Public Sub CriaColunasDataGridItens(ByRef DataGridItens As DataGridView)
      ' limpar colunas caso TPL mude
      DataGridItens.DataSource = Nothing
      ' The DataSource is detached first because a DataGridView refuses Rows.Clear while it is
      ' data-bound.
      DataGridItens.Rows.Clear()
      DataGridItens.Columns.Clear()
      DataGridItens.Columns.Add("NUM_ITEM", "Sequencial")
      DataGridItens.Columns("NUM_ITEM").DataPropertyName = "NUM_ITEM"

      DataGridItens.Columns.Add("COD_ITEM", "Código")
      DataGridItens.Columns("COD_ITEM").DataPropertyName = "COD_ITEM"

      DataGridItens.Columns.Add("DESCR_COMPL", "Descrição")
      DataGridItens.Columns("DESCR_COMPL").DataPropertyName = "DESCR_COMPL"

      DataGridItens.Columns.Add("VL_ITEM", "Valor do Item")
      DataGridItens.Columns("VL_ITEM").DataPropertyName = "VL_ITEM"

      DataGridItens.Columns.Add("VL_DESC", "Desconto")
      DataGridItens.Columns("VL_DESC").DataPropertyName = "VL_DESC"

      ' This Tabelas instance is used only to fill the credit-origin combo; the other combos are
      ' filled by Funcoes helpers.
      Dim tabelas = New TORROREXFuncoes.Tabelas()
      Dim c1 = New DataGridViewComboBoxColumn()
      ' The helper supplies the combo items, whose getText and getValue members the next lines use
      ' as display text and stored value.
      Funcoes.CriaTabela_437(Nothing, c1, Nothing, False, "")
      c1.Name = "NAT_BC_CRED"
      c1.HeaderText = "Base de Cálculo"
      c1.DisplayMember = "getText"
      c1.ValueMember = "getValue"
      c1.DataPropertyName = "NAT_BC_CRED"
      DataGridItens.Columns.Add(c1)
      DataGridItens.Columns("NAT_BC_CRED").DataPropertyName = "NAT_BC_CRED"

      Dim c2 = New DataGridViewComboBoxColumn()
      tabelas.CriaTabelaIndicadorOrigemCredito(c2, Nothing, Nothing, "")
      c2.Name = "IND_ORIG_CRED"
      c2.HeaderText = "Origem Crédito"
      c2.DisplayMember = "getText"
      c2.ValueMember = "getValue"
      c2.DataPropertyName = "IND_ORIG_CRED"
      DataGridItens.Columns.Add(c2)
      DataGridItens.Columns("IND_ORIG_CRED").DataPropertyName = "IND_ORIG_CRED"

      Dim c4 = New DataGridViewComboBoxColumn()
      ' Both the PIS and COFINS helpers receive "T" as their fourth argument.
      Funcoes.CriaComboTributacaoPIS(c4, Nothing, Nothing, "T")
      c4.Name = "CST_PIS"
      c4.HeaderText = "Situação Tributária PIS"
      c4.DisplayMember = "getText"
      c4.ValueMember = "getValue"
      c4.DataPropertyName = "CST_PIS"
      DataGridItens.Columns.Add(c4)
      DataGridItens.Columns("CST_PIS").DataPropertyName = "CST_PIS"

      ' Base, rate and tax columns are plain text columns; no totals are computed here, and values
      ' come only from the bound data.
      DataGridItens.Columns.Add("VL_BC_PIS", "Base Cálculo PIS")
      DataGridItens.Columns("VL_BC_PIS").DataPropertyName = "VL_BC_PIS"

      DataGridItens.Columns.Add("ALIQ_PIS", "Alíq.PIS")
      DataGridItens.Columns("ALIQ_PIS").DataPropertyName = "ALIQ_PIS"

      DataGridItens.Columns.Add("VL_PIS", "Valor PIS")
      DataGridItens.Columns("VL_PIS").DataPropertyName = "VL_PIS"

      Dim c5 = New DataGridViewComboBoxColumn()
      Funcoes.CriaComboTributacaoCOFINS(c5, Nothing, Nothing, "T")
      c5.Name = "CST_COFINS"
      c5.HeaderText = "Situação Tributária COFINS"
      c5.DisplayMember = "getText"
      c5.ValueMember = "getValue"
      c5.DataPropertyName = "CST_COFINS"
      DataGridItens.Columns.Add(c5)
      DataGridItens.Columns("CST_COFINS").DataPropertyName = "CST_COFINS"

      DataGridItens.Columns.Add("VL_BC_COFINS", "Base Cálculo COFINS")
      DataGridItens.Columns("VL_BC_COFINS").DataPropertyName = "VL_BC_COFINS"

      DataGridItens.Columns.Add("ALIQ_COFINS", "Alíq. COFINS")
      DataGridItens.Columns("ALIQ_COFINS").DataPropertyName = "ALIQ_COFINS"

      DataGridItens.Columns.Add("VL_COFINS", "Valor COFINS")
      DataGridItens.Columns("VL_COFINS").DataPropertyName = "VL_COFINS"

      DataGridItens.Columns.Add("COD_CTA", "Conta Analítica")
      DataGridItens.Columns("COD_CTA").DataPropertyName = "COD_CTA"

      DataGridItens.Columns.Add("COD_CCUS", "Centro de Custos")
      DataGridItens.Columns("COD_CCUS").DataPropertyName = "COD_CCUS"
   End Sub

End Class
