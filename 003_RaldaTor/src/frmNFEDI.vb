''' <summary>
''' Dialog for editing a list of DI records that travel as one delimited string: the caller sets
''' DadosDI, Descricao and TelaOrigem, shows the form, then reads DadosDI and Abortou after it
''' closes. Load passes the incoming string and the grid to FormataDataGridDI. Adding a record
''' rebuilds the string from the grid rows, appends the new record and passes it back to
''' FormataDataGridDI. Saving rebuilds the string from the grid once more. Field locking is
''' recomputed after every change to the row count.
''' </summary>
Public Class frmNFEDI
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Public TelaOrigem As String = ""
    Public DadosDI As String = ""
    Public Descricao As String = ""
    Public Abortou As Boolean = False

    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click

        ' MontaStringDadosDI ends every record with "*", so the last character is dropped: "A*B*"
        ' becomes "A*B". An empty grid yields "", and the length check avoids calling Substring(0,
        ' -1).
        DadosDI = MontaStringDadosDI()

        If DadosDI.Trim.Length > 0 Then
            DadosDI = DadosDI.Substring(0, DadosDI.Length - 1)
        End If

        ' Abortou False tells the caller that DadosDI holds saved data; Exit sets it True instead.
        Me.Abortou = False

        Me.Close()

        Me.Dispose()

    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Abortou = True
        Me.Close()

        Me.Dispose()

    End Sub

    Private Sub frmNFEDI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.lblDescricao.Text = Me.Descricao

        Me.txtnDI.Text = ""
        ' These placeholders fail IsDate, so an untouched date field is rejected when a record is
        ' added.
        Me.txtdDesemb.Text = "__/__/____"
        Me.txtdDI.Text = "__/__/____"
        Me.txtxLocDesemb.Text = ""
        Me.txtUFDesemb.Text = ""
        Me.txtcExportador.Text = ""
        Me.txtnAdicao.Text = ""
        Me.txtnSeqAdic.Text = ""
        Me.txtcFabricante.Text = ""
        Me.txtvDescDI.Text = ""

        ' The grid must be filled before TravaDestravaCamposDI runs, because that method decides
        ' from the row count.
        Funcoes.FormataDataGridDI(Me.DataGridDI, Me.DadosDI)

        TravaDestravaCamposDI()

        ' When opened from "GFE", Add, Remove and Save are disabled, leaving only Exit, which
        ' reports Abortou True.
        If Me.TelaOrigem = "GFE" Then
            Me.cmdAdicionar.Enabled = False
            Me.cmdRemover.Enabled = False
            btnSalvar.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' DI number, dates, place, UF and exporter are shared by every record, so they are locked
    ''' while any row exists; later additions reuse the shown values. Removing the last row unlocks
    ''' them.
    ''' </summary>
    Private Sub TravaDestravaCamposDI()
        If Me.DataGridDI.Rows.Count > 0 Then
            txtnDI.Enabled = False
            txtdDI.Enabled = False
            txtxLocDesemb.Enabled = False
            txtUFDesemb.Enabled = False
            txtdDesemb.Enabled = False
            txtcExportador.Enabled = False
        Else
            txtnDI.Enabled = True
            txtdDI.Enabled = True
            txtxLocDesemb.Enabled = True
            txtUFDesemb.Enabled = True
            txtdDesemb.Enabled = True
            txtcExportador.Enabled = True
        End If
    End Sub

    Private Sub cmdAdicionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdicionar.Click

        ' Checks run in order, and the first failing field gets a message and focus. Val turns
        ' text such as "abc" into 0, which rejects the addition and sequence numbers. The discount
        ' is optional, and a comma is accepted as the decimal mark.
        If txtnDI.Text.Trim.Length = 0 Then
            MsgBox("Número da DI Inválido", vbInformation, "MENSAGEM")
            txtnDI.Focus()
            Exit Sub
        ElseIf IsDate(txtdDI.Text) = False Then
            MsgBox("Data da DI Inválida", vbInformation, "MENSAGEM")
            txtdDI.Focus()
            Exit Sub
        ElseIf Me.txtxLocDesemb.Text.Trim.Length = 0 Then
            MsgBox("Local de Desembaraço Inválido", vbInformation, "MENSAGEM")
            txtxLocDesemb.Focus()
            Exit Sub
        ElseIf Me.txtUFDesemb.Text.Trim.Length = 0 Then
            MsgBox("UF de Desembaraço Inválido", vbInformation, "MENSAGEM")
            txtUFDesemb.Focus()
            Exit Sub
        ElseIf IsDate(Me.txtdDesemb.Text) = False Then
            MsgBox("Data Desembaraço da DI Inválida", vbInformation, "MENSAGEM")
            txtdDesemb.Focus()
            Exit Sub
        ElseIf Me.txtcExportador.Text.Trim.Length = 0 Then
            MsgBox("Código Exportador Inválido", vbInformation, "MENSAGEM")
            txtcExportador.Focus()
            Exit Sub
        ElseIf Val(Me.txtnAdicao.Text.Trim) = 0 Then
            MsgBox("Número da Adição da DI Inválido", vbInformation, "MENSAGEM")
            txtnAdicao.Focus()
            Exit Sub
        ElseIf Val(Me.txtnSeqAdic.Text.Trim) = 0 Then
            MsgBox("Número da Sequencia de Adição da DI Inválido", vbInformation, "MENSAGEM")
            txtnSeqAdic.Focus()
            Exit Sub
        ElseIf Me.txtcFabricante.Text.Trim.Length = 0 Then
            MsgBox("Código Fabricante Inválido", vbInformation, "MENSAGEM")
            txtcFabricante.Focus()
            Exit Sub
        ElseIf Me.txtvDescDI.Text.Trim.Length <> 0 AndAlso Not IsNumeric(Me.txtvDescDI.Text.Trim.Replace(",", ".")) Then
            MsgBox("Valor Desconto da Sequencia de Adição da DI Inválido", vbInformation, "MENSAGEM")
            txtvDescDI.Focus()
            Exit Sub
        End If

        ' The comparison is numeric, so "1" and "001" count as the same addition and sequence.
        For i As Integer = 0 To Me.DataGridDI.Rows.Count - 1
            If Val(Me.DataGridDI.Rows(i).Cells("nAdicao").Value) = Val(Me.txtnAdicao.Text.Trim) Then
                If Val(Me.DataGridDI.Rows(i).Cells("nSeqAdic").Value) = Val(Me.txtnSeqAdic.Text.Trim) Then
                    MsgBox("Sequencial Desta Adição Ja Incluída", vbInformation, "MENSAGEM")
                    Exit Sub
                End If
            End If
        Next

        ' The string is rebuilt from the grid, so removed rows drop out. The new record is
        ' appended after the last "*" without a terminator of its own.
        Me.DadosDI = MontaStringDadosDI()

        Me.DadosDI = DadosDI & txtnDI.Text & ";"
        Me.DadosDI = DadosDI & txtdDI.Text & ";"
        Me.DadosDI = DadosDI & txtxLocDesemb.Text & ";"
        Me.DadosDI = DadosDI & txtUFDesemb.Text & ";"
        Me.DadosDI = DadosDI & txtdDesemb.Text & ";"
        Me.DadosDI = DadosDI & txtcExportador.Text & ";"
        ' Padded to three digits, so 7 becomes "007".
        Me.DadosDI = DadosDI & Format(Val(Me.txtnAdicao.Text), "000") & ";"
        Me.DadosDI = DadosDI & Format(Val(Me.txtnSeqAdic.Text), "000") & ";"
        Me.DadosDI = DadosDI & txtcFabricante.Text & ";"

        ' Val reads only a period as the decimal mark, hence the first Replace. The second Replace
        ' forces a period even if Format uses a comma. Example: "12,5" becomes 12.5, then "12.50";
        ' an empty field gives "0.00".
        DadosDI &= Format(Val(Me.txtvDescDI.Text.Trim.Replace(",", ".")), "#0.00").Replace(",", ".")

        Funcoes.FormataDataGridDI(Me.DataGridDI, Me.DadosDI)

        TravaDestravaCamposDI()

        ' Header fields keep their values for the next record of the same DI.
        Me.txtnAdicao.Text = ""
        Me.txtnSeqAdic.Text = ""
        Me.txtcFabricante.Text = ""
        Me.txtvDescDI.Text = ""
        Me.txtnAdicao.Focus()

    End Sub

    Private Sub txtnAdicao_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtnAdicao.LostFocus
        ' A non-numeric entry becomes "000".
        Me.txtnAdicao.Text = Format(Val(Me.txtnAdicao.Text), "000")
    End Sub

    Private Sub txtnSeqAdic_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtnSeqAdic.LostFocus
        Me.txtnSeqAdic.Text = Format(Val(Me.txtnSeqAdic.Text), "000")
    End Sub

    ''' <summary>
    ''' Serializes each grid row as ten ";"-separated fields in fixed column order, each record
    ''' ending in "*". An empty grid returns "".
    ''' </summary>
    Private Function MontaStringDadosDI() As String
        Dim RtnStr As String = ""

        For i As Integer = 0 To Me.DataGridDI.Rows.Count - 1

            RtnStr = RtnStr & DataGridDI.Rows(i).Cells("nDI").Value.ToString.Trim & ";"
            RtnStr = RtnStr & DataGridDI.Rows(i).Cells("dDI").Value.ToString.Trim & ";"
            RtnStr = RtnStr & DataGridDI.Rows(i).Cells("xLocDesemb").Value.ToString.Trim & ";"
            RtnStr = RtnStr & DataGridDI.Rows(i).Cells("UFDesemb").Value.ToString.Trim & ";"
            RtnStr = RtnStr & DataGridDI.Rows(i).Cells("dDesemb").Value.ToString.Trim & ";"
            RtnStr = RtnStr & DataGridDI.Rows(i).Cells("cExportador").Value.ToString.Trim & ";"
            RtnStr = RtnStr & DataGridDI.Rows(i).Cells("nAdicao").Value.ToString.Trim & ";"
            RtnStr = RtnStr & DataGridDI.Rows(i).Cells("nSeqAdic").Value.ToString.Trim & ";"
            RtnStr = RtnStr & DataGridDI.Rows(i).Cells("cFabricante").Value.ToString.Trim & ";"

            RtnStr &= DataGridDI.Rows(i).Cells("vDescDI").Value.ToString.Trim

            RtnStr &= "*"

        Next

        Return RtnStr

    End Function

    ''' <summary>
    ''' Only the grid row is removed; DadosDI reflects the change only after the next Add or Save
    ''' rebuilds it from the grid.
    ''' </summary>
    Private Sub cmdRemover_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemover.Click
        If Me.DataGridDI.CurrentCell IsNot Nothing Then
            Me.DataGridDI.Rows.RemoveAt(Me.DataGridDI.CurrentCell.RowIndex)
        End If
        TravaDestravaCamposDI()
    End Sub
End Class
