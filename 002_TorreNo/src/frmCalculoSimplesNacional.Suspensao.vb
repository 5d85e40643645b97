' Shows and fills a suspended-tax details panel when the user clicks a cell reading "Exigibilidade
' Suspensa" in dtgAnexo1, and hides the panel for any other cell. The click handler passes the
' row's CodRegistro and the clicked column's name to PreencheInformacoesSusp. That method finds
' the matching record in TORROREXImpostoSN and picks the column family for that tax by the column
' name. It then writes the values into the first row of dtgMotivoSusp and sets the lblTextoSusp
' caption. Ending a cell edit in dtgFaturamento or dtgFolhaPgto reruns
' CalculaTotaisGridFaturamento.
Partial Public Class frmCalculoSimplesNacional
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Imposto must equal one of the exact strings tested below, and the COFINS branch expects
    ''' "OpcaoCofins" with no "col" prefix. If Imposto matches no branch, the locals stay "" and the
    ''' label keeps its old text. A row is still added, with an empty rImpostoSusp. If no record
    ''' matches CodRegistro, the grid stays empty but the panel is still shown.
    ''' </summary>
    Private Sub PreencheInformacoesSusp(CodRegistro As String, Imposto As String)
        Try
            Dim MotivoSusp As String = ""
            Dim NumProcessoSusp As String = ""
            Dim Vara As String = ""
            Dim UFProc As String = ""
            Dim MunProc As String = ""
            Dim DepositoJudicial As String = ""
            Dim rCampoImposto As String = ""
            ' Clearing first leaves only the row added below, so every later write can address it
            ' as Rows(0).
            dtgMotivoSusp.Rows.Clear()
            For i As Integer = 0 To TORROREXImpostoSN.Rows.Count - 1
                ' The cell value is an Object compared to a String with late binding, so the match
                ' is made on the converted values.
                If TORROREXImpostoSN.Rows(i).Cells("rCodigoRegistro").Value = CodRegistro Then
                    With TORROREXImpostoSN.Rows(i)
                        If Imposto = "OpcaoCofins" Then
                            ' IIf evaluates both arguments, so each cell is read twice. A DBNull
                            ' value becomes "" and any other value is converted to String on
                            ' assignment. Every branch follows this pattern for its six columns:
                            ' motive, process number, court, UF, city code and deposit flag.
                            MotivoSusp = IIf(IsDBNull(.Cells("rOpcaoCofinsSuspensaoMotivo").Value) = True, "", .Cells("rOpcaoCofinsSuspensaoMotivo").Value)
                            NumProcessoSusp = IIf(IsDBNull(.Cells("rOpcaoCofinsSuspensaoProcesso").Value) = True, "", .Cells("rOpcaoCofinsSuspensaoProcesso").Value)
                            Vara = IIf(IsDBNull(.Cells("rOpcaoCofinsSuspensaoVara").Value) = True, "", .Cells("rOpcaoCofinsSuspensaoVara").Value)
                            UFProc = IIf(IsDBNull(.Cells("rOpcaoCofinsSuspensaoUF").Value) = True, "", .Cells("rOpcaoCofinsSuspensaoUF").Value)
                            MunProc = IIf(IsDBNull(.Cells("rOpcaoCofinsSuspensaoCodigoCidade").Value) = True, "", .Cells("rOpcaoCofinsSuspensaoCodigoCidade").Value)
                            DepositoJudicial = IIf(IsDBNull(.Cells("rOpcaoCofinsSuspensaoComDeposito").Value) = True, "", .Cells("rOpcaoCofinsSuspensaoComDeposito").Value)
                            rCampoImposto = "COFINS"
                            lblTextoSusp.Text = "Prestação de informações referentes à Exigibilidade Suspensa de COFINS"
                        ElseIf Imposto = "colCSLL" Then
                            ' This line addresses TORROREXImpostoSN.Rows(i) in full rather than
                            ' through the With block, but it reads the same row.
                            MotivoSusp = IIf(IsDBNull(TORROREXImpostoSN.Rows(i).Cells("rOpcaoCSLLSuspensaoMotivo").Value) = True, "", TORROREXImpostoSN.Rows(i).Cells("rOpcaoCSLLSuspensaoMotivo").Value)
                            NumProcessoSusp = IIf(IsDBNull(.Cells("rOpcaoCSLLSuspensaoProcesso").Value) = True, "", .Cells("rOpcaoCSLLSuspensaoProcesso").Value)
                            Vara = IIf(IsDBNull(.Cells("rOpcaoCSLLSuspensaoVara").Value) = True, "", .Cells("rOpcaoCSLLSuspensaoVara").Value)
                            UFProc = IIf(IsDBNull(.Cells("rOpcaoCSLLSuspensaoUF").Value) = True, "", .Cells("rOpcaoCSLLSuspensaoUF").Value)
                            MunProc = IIf(IsDBNull(.Cells("rOpcaoCSLLSuspensaoCodigoCidade").Value) = True, "", .Cells("rOpcaoCSLLSuspensaoCodigoCidade").Value)
                            DepositoJudicial = IIf(IsDBNull(.Cells("rOpcaoCSLLSuspensaoComDeposito").Value) = True, "", .Cells("rOpcaoCSLLSuspensaoComDeposito").Value)
                            rCampoImposto = "CSLL"
                            lblTextoSusp.Text = "Prestação de informações referentes à Exigibilidade Suspensa de CSLL"
                        ElseIf Imposto = "colICMS" Then
                            MotivoSusp = IIf(IsDBNull(.Cells("rOpcaoICMSSuspensaoMotivo").Value) = True, "", .Cells("rOpcaoICMSSuspensaoMotivo").Value)
                            NumProcessoSusp = IIf(IsDBNull(.Cells("rOpcaoICMSSuspensaoProcesso").Value) = True, "", .Cells("rOpcaoICMSSuspensaoProcesso").Value)
                            Vara = IIf(IsDBNull(.Cells("rOpcaoICMSSuspensaoVara").Value) = True, "", .Cells("rOpcaoICMSSuspensaoVara").Value)
                            UFProc = IIf(IsDBNull(.Cells("rOpcaoICMSSuspensaoUF").Value) = True, "", .Cells("rOpcaoICMSSuspensaoUF").Value)
                            MunProc = IIf(IsDBNull(.Cells("rOpcaoICMSSuspensaoCodigoCidade").Value) = True, "", .Cells("rOpcaoICMSSuspensaoCodigoCidade").Value)
                            DepositoJudicial = IIf(IsDBNull(.Cells("rOpcaoICMSSuspensaoComDeposito").Value) = True, "", .Cells("rOpcaoICMSSuspensaoComDeposito").Value)
                            rCampoImposto = "ICMS"
                            lblTextoSusp.Text = "Prestação de informações referentes à Exigibilidade Suspensa de ICMS"
                        ElseIf Imposto = "colINSS" Then
                            ' The INSS column maps to the CPP-prefixed fields, while the stored
                            ' tax label stays "INSS".
                            MotivoSusp = IIf(IsDBNull(.Cells("rOpcaoCPPSuspensaoMotivo").Value) = True, "", .Cells("rOpcaoCPPSuspensaoMotivo").Value)
                            NumProcessoSusp = IIf(IsDBNull(.Cells("rOpcaoCPPSuspensaoProcesso").Value) = True, "", .Cells("rOpcaoCPPSuspensaoProcesso").Value)
                            Vara = IIf(IsDBNull(.Cells("rOpcaoCPPSuspensaoVara").Value) = True, "", .Cells("rOpcaoCPPSuspensaoVara").Value)
                            UFProc = IIf(IsDBNull(.Cells("rOpcaoCPPSuspensaoUF").Value) = True, "", .Cells("rOpcaoCPPSuspensaoUF").Value)
                            MunProc = IIf(IsDBNull(.Cells("rOpcaoCPPSuspensaoCodigoCidade").Value) = True, "", .Cells("rOpcaoCPPSuspensaoCodigoCidade").Value)
                            DepositoJudicial = IIf(IsDBNull(.Cells("rOpcaoCPPSuspensaoComDeposito").Value) = True, "", .Cells("rOpcaoCPPSuspensaoComDeposito").Value)
                            rCampoImposto = "INSS"
                            lblTextoSusp.Text = "Prestação de informações referentes à Exigibilidade Suspensa de INSS/CPP"
                        ElseIf Imposto = "colIRPJ" Then
                            MotivoSusp = IIf(IsDBNull(.Cells("rOpcaoIRPJSuspensaoMotivo").Value) = True, "", .Cells("rOpcaoIRPJSuspensaoMotivo").Value)
                            NumProcessoSusp = IIf(IsDBNull(.Cells("rOpcaoIRPJSuspensaoProcesso").Value) = True, "", .Cells("rOpcaoIRPJSuspensaoProcesso").Value)
                            Vara = IIf(IsDBNull(.Cells("rOpcaoIRPJSuspensaoVara").Value) = True, "", .Cells("rOpcaoIRPJSuspensaoVara").Value)
                            UFProc = IIf(IsDBNull(.Cells("rOpcaoIRPJSuspensaoUF").Value) = True, "", .Cells("rOpcaoIRPJSuspensaoUF").Value)
                            MunProc = IIf(IsDBNull(.Cells("rOpcaoIRPJSuspensaoCodigoCidade").Value) = True, "", .Cells("rOpcaoIRPJSuspensaoCodigoCidade").Value)
                            DepositoJudicial = IIf(IsDBNull(.Cells("rOpcaoIRPJSuspensaoComDeposito").Value) = True, "", .Cells("rOpcaoIRPJSuspensaoComDeposito").Value)
                            rCampoImposto = "IRPJ"
                            lblTextoSusp.Text = "Prestação de informações referentes à Exigibilidade Suspensa de IRPJ"
                        ElseIf Imposto = "colPIS" Then
                            MotivoSusp = IIf(IsDBNull(.Cells("rOpcaoPISSuspensaoMotivo").Value) = True, "", .Cells("rOpcaoPISSuspensaoMotivo").Value)
                            NumProcessoSusp = IIf(IsDBNull(.Cells("rOpcaoPISSuspensaoProcesso").Value) = True, "", .Cells("rOpcaoPISSuspensaoProcesso").Value)
                            Vara = IIf(IsDBNull(.Cells("rOpcaoPISSuspensaoVara").Value) = True, "", .Cells("rOpcaoPISSuspensaoVara").Value)
                            UFProc = IIf(IsDBNull(.Cells("rOpcaoPISSuspensaoUF").Value) = True, "", .Cells("rOpcaoPISSuspensaoUF").Value)
                            MunProc = IIf(IsDBNull(.Cells("rOpcaoPISSuspensaoCodigoCidade").Value) = True, "", .Cells("rOpcaoPISSuspensaoCodigoCidade").Value)
                            DepositoJudicial = IIf(IsDBNull(.Cells("rOpcaoPISSuspensaoComDeposito").Value) = True, "", .Cells("rOpcaoPISSuspensaoComDeposito").Value)
                            rCampoImposto = "PIS"
                            lblTextoSusp.Text = "Prestação de informações referentes à Exigibilidade Suspensa de PIS"
                        ElseIf Imposto = "colIPI" Then
                            MotivoSusp = IIf(IsDBNull(.Cells("rOpcaoIPISuspensaoMotivo").Value) = True, "", .Cells("rOpcaoIPISuspensaoMotivo").Value)
                            NumProcessoSusp = IIf(IsDBNull(.Cells("rOpcaoIPISuspensaoProcesso").Value) = True, "", .Cells("rOpcaoIPISuspensaoProcesso").Value)
                            Vara = IIf(IsDBNull(.Cells("rOpcaoIPISuspensaoVara").Value) = True, "", .Cells("rOpcaoIPISuspensaoVara").Value)
                            UFProc = IIf(IsDBNull(.Cells("rOpcaoIPISuspensaoUF").Value) = True, "", .Cells("rOpcaoIPISuspensaoUF").Value)
                            MunProc = IIf(IsDBNull(.Cells("rOpcaoIPISuspensaoCodigoCidade").Value) = True, "", .Cells("rOpcaoIPISuspensaoCodigoCidade").Value)
                            DepositoJudicial = IIf(IsDBNull(.Cells("rOpcaoIPISuspensaoComDeposito").Value) = True, "", .Cells("rOpcaoIPISuspensaoComDeposito").Value)
                            rCampoImposto = "IPI"
                            lblTextoSusp.Text = "Prestação de informações referentes à Exigibilidade Suspensa de IPI"
                        ElseIf Imposto = "colISS" Then
                            MotivoSusp = IIf(IsDBNull(.Cells("rOpcaoISSSuspensaoMotivo").Value) = True, "", .Cells("rOpcaoISSSuspensaoMotivo").Value)
                            NumProcessoSusp = IIf(IsDBNull(.Cells("rOpcaoISSSuspensaoProcesso").Value) = True, "", .Cells("rOpcaoISSSuspensaoProcesso").Value)
                            Vara = IIf(IsDBNull(.Cells("rOpcaoISSSuspensaoVara").Value) = True, "", .Cells("rOpcaoISSSuspensaoVara").Value)
                            UFProc = IIf(IsDBNull(.Cells("rOpcaoISSSuspensaoUF").Value) = True, "", .Cells("rOpcaoISSSuspensaoUF").Value)
                            MunProc = IIf(IsDBNull(.Cells("rOpcaoISSSuspensaoCodigoCidade").Value) = True, "", .Cells("rOpcaoISSSuspensaoCodigoCidade").Value)
                            DepositoJudicial = IIf(IsDBNull(.Cells("rOpcaoISSSuspensaoComDeposito").Value) = True, "", .Cells("rOpcaoISSSuspensaoComDeposito").Value)
                            rCampoImposto = "ISS"
                            lblTextoSusp.Text = "Prestação de informações referentes à Exigibilidade Suspensa de ISS"
                        End If
                        ' The grid was cleared at the start, so the row added here is the one at
                        ' index 0.
                        dtgMotivoSusp.Rows.Add()
                        dtgMotivoSusp.Rows(0).Cells("MotivSusp").Value = MotivoSusp
                        dtgMotivoSusp.Rows(0).Cells("NumProc").Value = NumProcessoSusp
                        dtgMotivoSusp.Rows(0).Cells("Vara").Value = Vara
                        dtgMotivoSusp.Rows(0).Cells("UF").Value = UFProc
                        ' Passes the UF column name, row 0 and both the UF and the city code to
                        ' PopulaColunaMun, which handles the city selection for that row.
                        If Not UFProc Is Nothing Or Not MunProc Is Nothing Then
                            PopulaColunaMun("UF", 0, UFProc, MunProc)
                        End If
                        ' An empty deposit value leaves the Deposito cell at the new row's
                        ' default. Otherwise the string is converted late for each comparison. For
                        ' example, "True" or "1" sets the checkbox and "False" or "0" clears it,
                        ' while a string that converts to neither Boolean nor a number raises an
                        ' exception and ends in the Catch below.
                        If Not DepositoJudicial Is Nothing AndAlso DepositoJudicial <> "" Then
                            If DepositoJudicial = True Then
                                dtgMotivoSusp.Rows(0).Cells("Deposito").Value = True
                            ElseIf DepositoJudicial = 1 Then
                                dtgMotivoSusp.Rows(0).Cells("Deposito").Value = True
                            Else
                                dtgMotivoSusp.Rows(0).Cells("Deposito").Value = False
                            End If
                        End If
                        ' The tax label and record code are kept on the row itself, so the grid
                        ' row carries which record and which tax it describes.
                        dtgMotivoSusp.Rows(0).Cells("rImpostoSusp").Value = rCampoImposto
                        dtgMotivoSusp.Rows(0).Cells("rCodRegistro").Value = CodRegistro
                        ' Only the first record whose code matches is loaded, and any later
                        ' duplicates are ignored.
                        Exit For
                    End With
                End If
            Next
            ' The panel is shown whether or not a record was found.
            pnlMotivoSuspCOFINS.Visible = True
        Catch ex As Exception
            ' On any failure the grid is reset to a single blank row and the panel is still shown.
            ' The user then gets an empty form plus the error message rather than a partly filled
            ' row.
            dtgMotivoSusp.Rows.Clear()
            dtgMotivoSusp.Rows.Add()
            pnlMotivoSuspCOFINS.Visible = True
            MessageBox.Show("Erro ao carregar as informações de suspensão: " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The text of the clicked cell decides whether the panel opens, and the name of its column
    ''' decides which tax is loaded. Renaming a dtgAnexo1 column therefore breaks the match in
    ''' PreencheInformacoesSusp. Any exception here, for example from a cell value that cannot be
    ''' compared to the string, is swallowed with no message.
    ''' </summary>
    Private Sub dtgAnexo1_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgAnexo1.CellClick
        Try
            If dtgAnexo1.CurrentCell.Value = "Exigibilidade Suspensa" Then
                ' The record code comes from the CodRegistro column of the current row, not from
                ' the clicked column.
                PreencheInformacoesSusp(dtgAnexo1.CurrentRow.Cells("CodRegistro").Value, dtgAnexo1.CurrentCell.OwningColumn.Name)
            Else
                ' Clicking any other cell closes the details panel.
                pnlMotivoSuspCOFINS.Visible = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves both grids, so an edit in either one triggers the same totals
    ''' recalculation.
    ''' </summary>
    Private Sub dtgFaturamento_CellEndEdit_1(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgFaturamento.CellEndEdit, dtgFolhaPgto.CellEndEdit
        CalculaTotaisGridFaturamento()
    End Sub
End Class
