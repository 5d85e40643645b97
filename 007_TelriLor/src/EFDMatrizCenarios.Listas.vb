' Fills the form's lookup list boxes and combo boxes for scenario operations, states (UF), special
' regimes and emitter and recipient activity and destination codes, and toggles the state lists
' when internal operations are selected. Each loader puts a query in the shared SQL text, runs it
' through the shared cmd and dtAdapter into a named table of DataSet, binds dtgUF to that table
' and reads the grid rows to build the list items. Because dtgUF is rebound by every loader, it
' only ever shows the table loaded last.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports TORROREXFuncoes.Mensagem
Imports TORROREXFuncoes.Funcoes
Imports TORROREXFuncoes

Partial Public Class EFDMatrizCenarios
   Inherits System.Windows.Forms.Form

   Public Function CarregarLabelOperacao() As Boolean

      ' WITH (NOLOCK) reads without taking shared locks, so rows that another transaction has not
      ' yet committed can appear in the lists.
      SQL = " SELECT Operacao,"
      SQL &= " Descricao"
      SQL &= " FROM EFDMatrizCenarioOperacoes WITH (NOLOCK)"
      SQL &= " ORDER BY Operacao"

      cmd.CommandText = SQL
      dtAdapter.SelectCommand = cmd
      ' Fill adds rows to the DataSet table named here. The lists below are not cleared first, so
      ' calling this loader a second time adds every item again.
      dtAdapter.Fill(DataSet, "TabelaOp")

      dtgUF.DataSource = DataSet
      dtgUF.DataMember = "TabelaOp"
      dtgUF.DefaultCellStyle.WrapMode = DataGridViewTriState.True
      ' This must be set before the loop. If it were left on, the grid would add a blank new-row
      ' placeholder whose cell Value is Nothing, and calling ToString on it would throw.
      dtgUF.AllowUserToAddRows = False

      ' Each entry is built as code plus a hyphen plus description, with both parts trimmed. For
      ' example, Operacao "01 " with Descricao "Venda" becomes "01-Venda", and the list box and
      ' the combo box get the same text.
      For i As Integer = 0 To dtgUF.Rows.Count - 1
         LBOperacao.Items.Add(dtgUF.Rows(i).Cells("Operacao").Value.ToString.Trim + "-" + dtgUF.Rows(i).Cells("Descricao").Value.ToString.Trim)
         CBOperacao.Items.Add(dtgUF.Rows(i).Cells("Operacao").Value.ToString.Trim + "-" + dtgUF.Rows(i).Cells("Descricao").Value.ToString.Trim)
      Next
   End Function

   Public Function CarregarLabelUF() As Boolean

      SQL = "SELECT  UF"
      SQL &= " FROM EFDMatrizUF WITH (NOLOCK)"
      SQL &= " ORDER BY UF"

      cmd.CommandText = SQL
      dtAdapter.SelectCommand = cmd
      dtAdapter.Fill(DataSet, "TabelaUF")

      dtgUF.DataSource = DataSet
      dtgUF.DataMember = "TabelaUF"
      dtgUF.DefaultCellStyle.WrapMode = DataGridViewTriState.True
      dtgUF.AllowUserToAddRows = False

      For i As Integer = 0 To dtgUF.Rows.Count - 1
         ' Each state code goes into all four controls, the emitter and destination list boxes and
         ' combo boxes, so they always hold the same set of codes in the same order.
         LBUFDest.Items.Add(dtgUF.Rows(i).Cells("UF").Value.ToString.Trim)
         LBUFEmit.Items.Add(dtgUF.Rows(i).Cells("UF").Value.ToString.Trim)
         CBUFDest.Items.Add(dtgUF.Rows(i).Cells("UF").Value.ToString.Trim)
         CBUFEmit.Items.Add(dtgUF.Rows(i).Cells("UF").Value.ToString.Trim)
      Next
   End Function

   ''' <summary>
   ''' Works like the operation loader, but reads the special-regime table and fills only the
   ''' emitter-side controls.
   ''' </summary>
   Public Function CarregaRegEsp() As Boolean

      SQL = " SELECT RegEsp,"
      SQL &= " Descricao"
      SQL &= " FROM EFDMatrizCenarioRegEsp WITH (NOLOCK)"
      SQL &= " ORDER BY RegEsp"

      cmd.CommandText = SQL
      dtAdapter.SelectCommand = cmd
      dtAdapter.Fill(DataSet, "TabelaRegEsp")

      dtgUF.DataSource = DataSet
      dtgUF.DataMember = "TabelaRegEsp"
      dtgUF.DefaultCellStyle.WrapMode = DataGridViewTriState.True
      dtgUF.AllowUserToAddRows = False

      For i As Integer = 0 To dtgUF.Rows.Count - 1
         LBRegimeEspEmit.Items.Add(dtgUF.Rows(i).Cells("RegEsp").Value.ToString.Trim + "-" + dtgUF.Rows(i).Cells("Descricao").Value.ToString.Trim)
         CBRegimeEspEmit.Items.Add(dtgUF.Rows(i).Cells("RegEsp").Value.ToString.Trim + "-" + dtgUF.Rows(i).Cells("Descricao").Value.ToString.Trim)
      Next
   End Function

   ''' <summary>
   ''' Builds "EmitAtiv-Descricao" entries for the emitter activity list box and combo box.
   ''' </summary>
   Public Function CarregaAtivEmit() As Boolean

      SQL = " SELECT EmitAtiv,"
      SQL &= " Descricao"
      SQL &= " FROM EFDMatrizCenarioNatEmissor WITH (NOLOCK)"
      SQL &= " ORDER BY EmitAtiv"

      cmd.CommandText = SQL
      dtAdapter.SelectCommand = cmd
      dtAdapter.Fill(DataSet, "TabelaEmitAtiv")

      dtgUF.DataSource = DataSet
      dtgUF.DataMember = "TabelaEmitAtiv"
      dtgUF.DefaultCellStyle.WrapMode = DataGridViewTriState.True
      dtgUF.AllowUserToAddRows = False

      For i As Integer = 0 To dtgUF.Rows.Count - 1
         LBAtivEmit.Items.Add(dtgUF.Rows(i).Cells("EmitAtiv").Value.ToString.Trim + "-" + dtgUF.Rows(i).Cells("Descricao").Value.ToString.Trim)
         CBAtivEmit.Items.Add(dtgUF.Rows(i).Cells("EmitAtiv").Value.ToString.Trim + "-" + dtgUF.Rows(i).Cells("Descricao").Value.ToString.Trim)
      Next
   End Function

   ''' <summary>
   ''' Builds "Destinacao-Descricao" entries for the destination list box and combo box.
   ''' </summary>
   Public Function CarregaDestinacao() As Boolean

      SQL = " SELECT Destinacao,"
      SQL &= " Descricao"
      SQL &= " FROM EFDMatrizCenarioDestinacao WITH (NOLOCK)"
      SQL &= " ORDER BY Destinacao"

      cmd.CommandText = SQL
      dtAdapter.SelectCommand = cmd
      dtAdapter.Fill(DataSet, "TabelaDest")

      dtgUF.DataSource = DataSet
      dtgUF.DataMember = "TabelaDest"
      dtgUF.DefaultCellStyle.WrapMode = DataGridViewTriState.True
      dtgUF.AllowUserToAddRows = False

      For i As Integer = 0 To dtgUF.Rows.Count - 1
         LBDestinacao.Items.Add(dtgUF.Rows(i).Cells("Destinacao").Value.ToString.Trim + "-" + dtgUF.Rows(i).Cells("Descricao").Value.ToString.Trim)
         CBDestinacao.Items.Add(dtgUF.Rows(i).Cells("Destinacao").Value.ToString.Trim + "-" + dtgUF.Rows(i).Cells("Descricao").Value.ToString.Trim)
      Next
   End Function

   ''' <summary>
   ''' Builds "DestAtiv-Descricao" entries for the recipient activity list box and combo box.
   ''' </summary>
   Public Function CarregaAtivDest() As Boolean

      SQL = " SELECT DestAtiv,"
      SQL &= " Descricao"
      SQL &= " FROM EFDMatrizCenarioNatDestinatario WITH (NOLOCK)"
      SQL &= " ORDER BY DestAtiv"

      cmd.CommandText = SQL
      dtAdapter.SelectCommand = cmd
      dtAdapter.Fill(DataSet, "TabelaDestAtiv")

      dtgUF.DataSource = DataSet
      dtgUF.DataMember = "TabelaDestAtiv"
      dtgUF.DefaultCellStyle.WrapMode = DataGridViewTriState.True
      dtgUF.AllowUserToAddRows = False

      For i As Integer = 0 To dtgUF.Rows.Count - 1
         LBAtivDest.Items.Add(dtgUF.Rows(i).Cells("DestAtiv").Value.ToString.Trim + "-" + dtgUF.Rows(i).Cells("Descricao").Value.ToString.Trim)
         CBAtivDest.Items.Add(dtgUF.Rows(i).Cells("DestAtiv").Value.ToString.Trim + "-" + dtgUF.Rows(i).Cells("Descricao").Value.ToString.Trim)
      Next
   End Function

   Private Sub chkOpInternas_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOpInternas.CheckedChanged
      ' Checking the internal-operations box clears any state selection and locks both state list
      ' boxes. It also unchecks chkOpInterEst, so the two boxes are never checked together.
      If chkOpInternas.Checked = True Then
         LBUFEmit.ClearSelected()
         LBUFDest.ClearSelected()
         LBUFEmit.Enabled = False
         LBUFDest.Enabled = False
         chkOpInterEst.Checked = False
      Else
         ' The state lists are re-enabled only when chkOpInterEst is also unchecked. If that box
         ' is still checked, the lists stay disabled.
         If chkOpInterEst.Checked = False Then
            LBUFEmit.Enabled = True
            LBUFDest.Enabled = True
         End If
      End If
   End Sub

End Class
