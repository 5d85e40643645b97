' Saves combinations of checked tax-percentage columns and checked activities as named rows in the
' EFDMatrizCenariosColunas table, and handles a few other controls on the same form. The save
' handler checks the column, name and activity checkboxes and asks for confirmation. It then opens
' the form's DB connection if needed and issues one INSERT per checked column and checked
' activity, reusing the form-level SQL string and cmd object for each statement. On success it
' calls the refresh and edit button handlers and clears the name box, and the connection is closed
' on every path that reached the Try. The back handler hides the panels and resets the column
' choices, and the interstate checkbox handler unchecks the internal-operations option and
' controls the two UF list boxes.
Imports System.Data.OleDb
Imports TORROREXFuncoes
Partial Public Class EFDMatrizCenarios
    Inherits System.Windows.Forms.Form


#Region "Funçoes"
#End Region


#Region "DB"
#End Region

    ''' <summary>
    ''' Rows are built one at a time with no loop. Each of the eleven column checkboxes has a block
    ''' that inserts one row per checked activity, so the number of rows equals checked columns
    ''' times checked activities. For example, with chkaliquota and chkfcp checked and chkInd and
    ''' chkVar checked, four rows are inserted in this order: pICMS/0, pICMS/1, pFCP/0, pFCP/1, all
    ''' with the same Nome. One click writes at most 11 × 3 = 33 rows.
    ''' </summary>
    Private Sub btnSalvarCombo_Click(sender As Object, e As EventArgs) Handles btnSalvarCombo.Click
        ' Validation runs in a fixed order and stops at the first failure, showing a single
        ' message. It checks that a column is selected, then that the name is not empty, then that
        ' an activity is selected. VB's And evaluates every operand, so all eleven checkboxes are
        ' read each time.
        If chkaliquota.Checked = False And chkreducao.Checked = False And chkfcp.Checked = False And chkiva.Checked = False _
        And chkaliquotast.Checked = False And chkreducaost.Checked = False And chkfcpst.Checked = False And chkcst.Checked = False _
        And chkpreducbcefetiva.Checked = False And chkpaliqicmsefetiva.Checked = False And chkpICMSUFDest.Checked = False Then
            ' Reached only when all eleven column checkboxes are unchecked; nothing is written and
            ' the connection is not touched.
            MsgBox("Favor selecionar uma coluna.", MsgBoxStyle.Information, "MENSAGEM")
        ElseIf txtaddcombo.Text = "" Then
            ' At least one column is checked here, but the name box holds no text.
            MsgBox("Favor digitar o nome da linha.", MsgBoxStyle.Information, "MENSAGEM")
        ElseIf chkAtc.Checked = False And chkInd.Checked = False And chkVar.Checked = False Then
            ' Only chkAtc, chkInd and chkVar count as activities, and any one of them is enough to
            ' pass.
            MsgBox("Favor selecionar uma atividade.", MsgBoxStyle.Information, "MENSAGEM")
        Else
            ' Answering No leaves before the Try, so the connection is neither opened nor closed
            ' and no row is written.
            If MsgBox("Deseja Salvar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = vbNo Then Exit Sub
            ' Everything from opening the connection to the follow-up handler calls shares this
            ' one Try, so a failure at any point is reported the same way.
            Try
                ' The connection is opened only when it is closed. The Finally closes it whenever
                ' it is open, so after this handler it is left closed, even if it was already open
                ' before the click.
                If DB.State = ConnectionState.Closed Then DB.Open()

                'PICMS
                If chkaliquota.Checked = True Then
                    '############ IND ############
                    If chkInd.Checked = True Then
                        ' Each block restarts the shared SQL string with a plain assignment, then
                        ' appends the fixed column list Coluna, Tela, Ativ, Nome. The same
                        ' four-value shape is repeated in all 33 blocks, so a change to this
                        ' table's columns has to be made in every one of them.
                        SQL = " Insert EFDMatrizCenariosColunas ("
                        SQL += " Coluna,"
                        SQL += " Tela,"
                        SQL += " Ativ,"
                        SQL += " Nome"
                        SQL += " ) Values ( "
                        ' Coluna and Tela are literals. Every row this handler writes has Tela
                        ' 'I', and only Coluna and Ativ change from block to block.
                        SQL += " 'pICMS',"
                        SQL += " 'I',"
                        ' Activity codes are fixed per checkbox: chkInd writes '0', chkVar '1' and
                        ' chkAtc '2'. The blocks still run in the order Ind, Atc, Var, so the
                        ' codes are not written in ascending order.
                        SQL += " '0'," 'ATIVIDADE
                        ' Nome is the typed name, trimmed, with each lowercase "x." changed to
                        ' "X.". It is passed through Funcoes.aspas and spliced in as the fourth
                        ' value just before the closing parenthesis. For example, "  3x.1 "
                        ' becomes "3X.1" before the helper sees it; an existing "X." is left as is
                        ' because Replace is case-sensitive. The same expression is evaluated
                        ' again in every block, so all rows from one click share one Nome.
                        SQL += Funcoes.aspas(txtaddcombo.Text.Trim.Replace("x.", "X."))
                        SQL += ")"
                        ' Each statement runs as soon as it is built. If it throws, control jumps
                        ' to the Catch and none of the later blocks run.
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                    End If

                    'PICMS
                    '############ ATC ############
                    If chkAtc.Checked = True Then
                        ' This is the same pICMS row as the block above, written for the Atc
                        ' activity with Ativ '2'.
                        SQL = " Insert EFDMatrizCenariosColunas ("
                        SQL += " Coluna,"
                        SQL += " Tela,"
                        SQL += " Ativ,"
                        SQL += " Nome"
                        SQL += " ) Values ( "
                        SQL += " 'pICMS',"
                        SQL += " 'I',"
                        SQL += " '2'," 'ATIVIDADE
                        SQL += Funcoes.aspas(txtaddcombo.Text.Trim.Replace("x.", "X."))
                        SQL += ")"
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                    End If

                    'PICMS
                    '############ VAR ############
                    If chkVar.Checked = True Then
                        ' This is the pICMS row for the Var activity, stored with Ativ '1'.
                        SQL = " Insert EFDMatrizCenariosColunas ("
                        SQL += " Coluna,"
                        SQL += " Tela,"
                        SQL += " Ativ,"
                        SQL += " Nome"
                        SQL += " ) Values ( "
                        SQL += " 'pICMS',"
                        SQL += " 'I',"
                        SQL += " '1'," 'ATIVIDADE
                        SQL += Funcoes.aspas(txtaddcombo.Text.Trim.Replace("x.", "X."))
                        SQL += ")"
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                    End If

                End If

                'PREDUCBC
                If chkreducao.Checked = True Then
                    'PREDUCBC
                    '############ IND ############
                    If chkInd.Checked = True Then
                        ' The reduction checkbox chkreducao writes column pRedBC. Its activity
                        ' blocks and codes follow the same Ind, Atc, Var pattern as pICMS.
                        SQL = " Insert EFDMatrizCenariosColunas ("
                        SQL += " Coluna,"
                        SQL += " Tela,"
                        SQL += " Ativ,"
                        SQL += " Nome"
                        SQL += " ) Values ( "
                        SQL += " 'pRedBC',"
                        SQL += " 'I',"
                        SQL += " '0'," 'ATIVIDADE
                        SQL += Funcoes.aspas(txtaddcombo.Text.Trim.Replace("x.", "X."))
                        SQL += ")"
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                    End If

                    'PREDUCBC
                    '############ ATC ############
                    If chkAtc.Checked = True Then
                        ' This is the pRedBC row for Atc, Ativ '2'.
                        SQL = " Insert EFDMatrizCenariosColunas ("
                        SQL += " Coluna,"
                        SQL += " Tela,"
                        SQL += " Ativ,"
                        SQL += " Nome"
                        SQL += " ) Values ( "
                        SQL += " 'pRedBC',"
                        SQL += " 'I',"
                        SQL += " '2'," 'ATIVIDADE
                        SQL += Funcoes.aspas(txtaddcombo.Text.Trim.Replace("x.", "X."))
                        SQL += ")"
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                    End If

                    'PREDUCBC
                    '############ VAR ############
                    If chkVar.Checked = True Then
                        ' This is the pRedBC row for Var, Ativ '1'.
                        SQL = " Insert EFDMatrizCenariosColunas ("
                        SQL += " Coluna,"
                        SQL += " Tela,"
                        SQL += " Ativ,"
                        SQL += " Nome"
                        SQL += " ) Values ( "
                        SQL += " 'pRedBC',"
                        SQL += " 'I',"
                        SQL += " '1'," 'ATIVIDADE
                        SQL += Funcoes.aspas(txtaddcombo.Text.Trim.Replace("x.", "X."))
                        SQL += ")"
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                    End If
                End If

                'PFCP
                If chkfcp.Checked = True Then
                    'PFCP
                    '############ IND ############
                    If chkInd.Checked = True Then
                        ' chkfcp maps to column pFCP, with one row per checked activity.
                        SQL = " Insert EFDMatrizCenariosColunas ("
                        SQL += " Coluna,"
                        SQL += " Tela,"
                        SQL += " Ativ,"
                        SQL += " Nome"
                        SQL += " ) Values ( "
                        SQL += " 'pFCP',"
                        SQL += " 'I',"
                        SQL += " '0'," 'ATIVIDADE
                        SQL += Funcoes.aspas(txtaddcombo.Text.Trim.Replace("x.", "X."))
                        SQL += ")"
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                    End If

                    'PFCP
                    '############ ATC ############
                    If chkAtc.Checked = True Then
                        SQL = " Insert EFDMatrizCenariosColunas ("
                        SQL += " Coluna,"
                        SQL += " Tela,"
                        SQL += " Ativ,"
                        SQL += " Nome"
                        SQL += " ) Values ( "
                        SQL += " 'pFCP',"
                        SQL += " 'I',"
                        SQL += " '2'," 'ATIVIDADE
                        SQL += Funcoes.aspas(txtaddcombo.Text.Trim.Replace("x.", "X."))
                        SQL += ")"
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                    End If

                    'PFCP
                    '############ VAR ############
                    If chkVar.Checked = True Then
                        SQL = " Insert EFDMatrizCenariosColunas ("
                        SQL += " Coluna,"
                        SQL += " Tela,"
                        SQL += " Ativ,"
                        SQL += " Nome"
                        SQL += " ) Values ( "
                        SQL += " 'pFCP',"
                        SQL += " 'I',"
                        SQL += " '1'," 'ATIVIDADE
                        SQL += Funcoes.aspas(txtaddcombo.Text.Trim.Replace("x.", "X."))
                        SQL += ")"
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                    End If
                End If

                'PMVAST
                If chkiva.Checked = True Then
                    'PMVAST
                    '############ IND ############
                    If chkInd.Checked = True Then
                        ' chkiva stores rows under column pMVAST; the stored name does not follow
                        ' the checkbox name.
                        SQL = " Insert EFDMatrizCenariosColunas ("
                        SQL += " Coluna,"
                        SQL += " Tela,"
                        SQL += " Ativ,"
                        SQL += " Nome"
                        SQL += " ) Values ( "
                        SQL += " 'pMVAST',"
                        SQL += " 'I',"
                        SQL += " '0'," 'ATIVIDADE
                        SQL += Funcoes.aspas(txtaddcombo.Text.Trim.Replace("x.", "X."))
                        SQL += ")"
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                    End If

                    'PMVAST
                    '############ ATC ############
                    If chkAtc.Checked = True Then
                        SQL = " Insert EFDMatrizCenariosColunas ("
                        SQL += " Coluna,"
                        SQL += " Tela,"
                        SQL += " Ativ,"
                        SQL += " Nome"
                        SQL += " ) Values ( "
                        SQL += " 'pMVAST',"
                        SQL += " 'I',"
                        SQL += " '2'," 'ATIVIDADE
                        SQL += Funcoes.aspas(txtaddcombo.Text.Trim.Replace("x.", "X."))
                        SQL += ")"
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                    End If

                    'PMVAST
                    '############ VAR ############
                    If chkVar.Checked = True Then
                        SQL = " Insert EFDMatrizCenariosColunas ("
                        SQL += " Coluna,"
                        SQL += " Tela,"
                        SQL += " Ativ,"
                        SQL += " Nome"
                        SQL += " ) Values ( "
                        SQL += " 'pMVAST',"
                        SQL += " 'I',"
                        SQL += " '1'," 'ATIVIDADE
                        SQL += Funcoes.aspas(txtaddcombo.Text.Trim.Replace("x.", "X."))
                        SQL += ")"
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                    End If
                End If

                'PICMSST
                If chkaliquotast.Checked = True Then
                    'PICMSST
                    '############ IND ############
                    If chkInd.Checked = True Then
                        ' chkaliquotast maps to pICMSST, and as in every column, the Ind row comes
                        ' first with Ativ '0'.
                        SQL = " Insert EFDMatrizCenariosColunas ("
                        SQL += " Coluna,"
                        SQL += " Tela,"
                        SQL += " Ativ,"
                        SQL += " Nome"
                        SQL += " ) Values ( "
                        SQL += " 'pICMSST',"
                        SQL += " 'I',"
                        SQL += " '0'," 'ATIVIDADE
                        SQL += Funcoes.aspas(txtaddcombo.Text.Trim.Replace("x.", "X."))
                        SQL += ")"
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                    End If

                    'PICMSST
                    '############ ATC ############
                    If chkAtc.Checked = True Then
                        SQL = " Insert EFDMatrizCenariosColunas ("
                        SQL += " Coluna,"
                        SQL += " Tela,"
                        SQL += " Ativ,"
                        SQL += " Nome"
                        SQL += " ) Values ( "
                        SQL += " 'pICMSST',"
                        SQL += " 'I',"
                        SQL += " '2'," 'ATIVIDADE
                        SQL += Funcoes.aspas(txtaddcombo.Text.Trim.Replace("x.", "X."))
                        SQL += ")"
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                    End If

                    'PICMSST
                    '############ VAR ############
                    If chkVar.Checked = True Then
                        SQL = " Insert EFDMatrizCenariosColunas ("
                        SQL += " Coluna,"
                        SQL += " Tela,"
                        SQL += " Ativ,"
                        SQL += " Nome"
                        SQL += " ) Values ( "
                        SQL += " 'pICMSST',"
                        SQL += " 'I',"
                        SQL += " '1'," 'ATIVIDADE
                        SQL += Funcoes.aspas(txtaddcombo.Text.Trim.Replace("x.", "X."))
                        SQL += ")"
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                    End If
                End If

                'PREDUCBCST
                If chkreducaost.Checked = True Then
                    'PREDUCBCST
                    '############ IND ############
                    If chkInd.Checked = True Then
                        ' chkreducaost maps to pRedBCST.
                        SQL = " Insert EFDMatrizCenariosColunas ("
                        SQL += " Coluna,"
                        SQL += " Tela,"
                        SQL += " Ativ,"
                        SQL += " Nome"
                        SQL += " ) Values ( "
                        SQL += " 'pRedBCST',"
                        SQL += " 'I',"
                        SQL += " '0'," 'ATIVIDADE
                        SQL += Funcoes.aspas(txtaddcombo.Text.Trim.Replace("x.", "X."))
                        SQL += ")"
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                    End If

                    'PREDUCBCST
                    '############ ATC ############
                    If chkAtc.Checked = True Then
                        SQL = " Insert EFDMatrizCenariosColunas ("
                        SQL += " Coluna,"
                        SQL += " Tela,"
                        SQL += " Ativ,"
                        SQL += " Nome"
                        SQL += " ) Values ( "
                        SQL += " 'pRedBCST',"
                        SQL += " 'I',"
                        SQL += " '2'," 'ATIVIDADE
                        SQL += Funcoes.aspas(txtaddcombo.Text.Trim.Replace("x.", "X."))
                        SQL += ")"
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                    End If

                    'PREDUCBCST
                    '############ VAR ############
                    If chkVar.Checked = True Then
                        SQL = " Insert EFDMatrizCenariosColunas ("
                        SQL += " Coluna,"
                        SQL += " Tela,"
                        SQL += " Ativ,"
                        SQL += " Nome"
                        SQL += " ) Values ( "
                        SQL += " 'pRedBCST',"
                        SQL += " 'I',"
                        SQL += " '1'," 'ATIVIDADE
                        SQL += Funcoes.aspas(txtaddcombo.Text.Trim.Replace("x.", "X."))
                        SQL += ")"
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                    End If
                End If

                'PFCPST
                If chkfcpst.Checked = True Then
                    'PFCPST
                    '############ IND ############
                    If chkInd.Checked = True Then
                        ' chkfcpst maps to pFCPST.
                        SQL = " Insert EFDMatrizCenariosColunas ("
                        SQL += " Coluna,"
                        SQL += " Tela,"
                        SQL += " Ativ,"
                        SQL += " Nome"
                        SQL += " ) Values ( "
                        SQL += " 'pFCPST',"
                        SQL += " 'I',"
                        SQL += " '0'," 'ATIVIDADE
                        SQL += Funcoes.aspas(txtaddcombo.Text.Trim.Replace("x.", "X."))
                        SQL += ")"
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                    End If

                    'PFCPST
                    '############ ATC ############
                    If chkAtc.Checked = True Then
                        SQL = " Insert EFDMatrizCenariosColunas ("
                        SQL += " Coluna,"
                        SQL += " Tela,"
                        SQL += " Ativ,"
                        SQL += " Nome"
                        SQL += " ) Values ( "
                        SQL += " 'pFCPST',"
                        SQL += " 'I',"
                        SQL += " '2'," 'ATIVIDADE
                        SQL += Funcoes.aspas(txtaddcombo.Text.Trim.Replace("x.", "X."))
                        SQL += ")"
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                    End If

                    'PFCPST
                    '############ VAR ############
                    If chkVar.Checked = True Then
                        SQL = " Insert EFDMatrizCenariosColunas ("
                        SQL += " Coluna,"
                        SQL += " Tela,"
                        SQL += " Ativ,"
                        SQL += " Nome"
                        SQL += " ) Values ( "
                        SQL += " 'pFCPST',"
                        SQL += " 'I',"
                        SQL += " '1'," 'ATIVIDADE
                        SQL += Funcoes.aspas(txtaddcombo.Text.Trim.Replace("x.", "X."))
                        SQL += ")"
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                    End If
                End If


                ' Checking chkcst stores rows with Coluna 'AliqInter'. No block in this handler
                ' writes a column named after CST, so rows from this checkbox are found under
                ' AliqInter.
                If chkcst.Checked = True Then
                    'ALIQINTER
                    '############ IND ############
                    If chkInd.Checked = True Then
                        SQL = " Insert EFDMatrizCenariosColunas ("
                        SQL += " Coluna,"
                        SQL += " Tela,"
                        SQL += " Ativ,"
                        SQL += " Nome"
                        SQL += " ) Values ( "
                        ' AliqInter is the only column name here without the lowercase p prefix
                        ' used by the other ten.
                        SQL += " 'AliqInter',"
                        SQL += " 'I',"
                        SQL += " '0'," 'ATIVIDADE
                        SQL += Funcoes.aspas(txtaddcombo.Text.Trim.Replace("x.", "X."))
                        SQL += ")"
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                    End If

                    'ALIQINTER
                    '############ ATC ############
                    If chkAtc.Checked = True Then
                        SQL = " Insert EFDMatrizCenariosColunas ("
                        SQL += " Coluna,"
                        SQL += " Tela,"
                        SQL += " Ativ,"
                        SQL += " Nome"
                        SQL += " ) Values ( "
                        SQL += " 'AliqInter',"
                        SQL += " 'I',"
                        SQL += " '2'," 'ATIVIDADE
                        SQL += Funcoes.aspas(txtaddcombo.Text.Trim.Replace("x.", "X."))
                        SQL += ")"
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                    End If

                    'ALIQINTER
                    '############ VAR ############
                    If chkVar.Checked = True Then
                        SQL = " Insert EFDMatrizCenariosColunas ("
                        SQL += " Coluna,"
                        SQL += " Tela,"
                        SQL += " Ativ,"
                        SQL += " Nome"
                        SQL += " ) Values ( "
                        SQL += " 'AliqInter',"
                        SQL += " 'I',"
                        SQL += " '1'," 'ATIVIDADE
                        SQL += Funcoes.aspas(txtaddcombo.Text.Trim.Replace("x.", "X."))
                        SQL += ")"
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                    End If
                End If


                ' chkpreducbcefetiva maps to pRedBCEfetiva.
                If chkpreducbcefetiva.Checked = True Then
                    'PREDUCBCEFETIVA
                    '############ IND ############
                    If chkInd.Checked = True Then
                        SQL = " Insert EFDMatrizCenariosColunas ("
                        SQL += " Coluna,"
                        SQL += " Tela,"
                        SQL += " Ativ,"
                        SQL += " Nome"
                        SQL += " ) Values ( "
                        SQL += " 'pRedBCEfetiva',"
                        SQL += " 'I',"
                        SQL += " '0'," 'ATIVIDADE
                        SQL += Funcoes.aspas(txtaddcombo.Text.Trim.Replace("x.", "X."))
                        SQL += ")"
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                    End If

                    'PREDUCBCEFETIVA
                    '############ ATC ############
                    If chkAtc.Checked = True Then
                        SQL = " Insert EFDMatrizCenariosColunas ("
                        SQL += " Coluna,"
                        SQL += " Tela,"
                        SQL += " Ativ,"
                        SQL += " Nome"
                        SQL += " ) Values ( "
                        SQL += " 'pRedBCEfetiva',"
                        SQL += " 'I',"
                        SQL += " '2'," 'ATIVIDADE
                        SQL += Funcoes.aspas(txtaddcombo.Text.Trim.Replace("x.", "X."))
                        SQL += ")"
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                    End If

                    'PREDUCBCEFETIVA
                    '############ VAR ############
                    If chkVar.Checked = True Then
                        SQL = " Insert EFDMatrizCenariosColunas ("
                        SQL += " Coluna,"
                        SQL += " Tela,"
                        SQL += " Ativ,"
                        SQL += " Nome"
                        SQL += " ) Values ( "
                        SQL += " 'pRedBCEfetiva',"
                        SQL += " 'I',"
                        SQL += " '1'," 'ATIVIDADE
                        SQL += Funcoes.aspas(txtaddcombo.Text.Trim.Replace("x.", "X."))
                        SQL += ")"
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                    End If
                End If

                ' chkpaliqicmsefetiva maps to pAliqICMSEfetiva.
                If chkpaliqicmsefetiva.Checked = True Then
                    'PALIQICMSEFETIVA
                    '############ IND ############
                    If chkInd.Checked = True Then
                        SQL = " Insert EFDMatrizCenariosColunas ("
                        SQL += " Coluna,"
                        SQL += " Tela,"
                        SQL += " Ativ,"
                        SQL += " Nome"
                        SQL += " ) Values ( "
                        SQL += " 'pAliqICMSEfetiva',"
                        SQL += " 'I',"
                        SQL += " '0'," 'ATIVIDADE
                        SQL += Funcoes.aspas(txtaddcombo.Text.Trim.Replace("x.", "X."))
                        SQL += ")"
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                    End If

                    'PALIQICMSEFETIVA
                    '############ ATC ############
                    If chkAtc.Checked = True Then
                        SQL = " Insert EFDMatrizCenariosColunas ("
                        SQL += " Coluna,"
                        SQL += " Tela,"
                        SQL += " Ativ,"
                        SQL += " Nome"
                        SQL += " ) Values ( "
                        SQL += " 'pAliqICMSEfetiva',"
                        SQL += " 'I',"
                        SQL += " '2'," 'ATIVIDADE
                        SQL += Funcoes.aspas(txtaddcombo.Text.Trim.Replace("x.", "X."))
                        SQL += ")"
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                    End If

                    'PALIQICMSEFETIVA
                    '############ VAR ############
                    If chkVar.Checked = True Then
                        SQL = " Insert EFDMatrizCenariosColunas ("
                        SQL += " Coluna,"
                        SQL += " Tela,"
                        SQL += " Ativ,"
                        SQL += " Nome"
                        SQL += " ) Values ( "
                        SQL += " 'pAliqICMSEfetiva',"
                        SQL += " 'I',"
                        SQL += " '1'," 'ATIVIDADE
                        SQL += Funcoes.aspas(txtaddcombo.Text.Trim.Replace("x.", "X."))
                        SQL += ")"
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                    End If
                End If


                ' chkpICMSUFDest maps to pICMSUFDest. This is the last column block, so once it
                ' finishes all requested rows have been written.
                If chkpICMSUFDest.Checked = True Then
                    'PICMSUFDEST
                    '############ IND ############
                    If chkInd.Checked = True Then
                        SQL = " Insert EFDMatrizCenariosColunas ("
                        SQL += " Coluna,"
                        SQL += " Tela,"
                        SQL += " Ativ,"
                        SQL += " Nome"
                        SQL += " ) Values ( "
                        SQL += " 'pICMSUFDest',"
                        SQL += " 'I',"
                        SQL += " '0'," 'ATIVIDADE
                        SQL += Funcoes.aspas(txtaddcombo.Text.Trim.Replace("x.", "X."))
                        SQL += ")"
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                    End If

                    'PICMSUFDEST
                    '############ ATC ############
                    If chkAtc.Checked = True Then
                        SQL = " Insert EFDMatrizCenariosColunas ("
                        SQL += " Coluna,"
                        SQL += " Tela,"
                        SQL += " Ativ,"
                        SQL += " Nome"
                        SQL += " ) Values ( "
                        SQL += " 'pICMSUFDest',"
                        SQL += " 'I',"
                        SQL += " '2'," 'ATIVIDADE
                        SQL += Funcoes.aspas(txtaddcombo.Text.Trim.Replace("x.", "X."))
                        SQL += ")"
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                    End If

                    'PICMSUFDEST
                    '############ VAR ############
                    If chkVar.Checked = True Then
                        SQL = " Insert EFDMatrizCenariosColunas ("
                        SQL += " Coluna,"
                        SQL += " Tela,"
                        SQL += " Ativ,"
                        SQL += " Nome"
                        SQL += " ) Values ( "
                        SQL += " 'pICMSUFDest',"
                        SQL += " 'I',"
                        SQL += " '1'," 'ATIVIDADE
                        SQL += Funcoes.aspas(txtaddcombo.Text.Trim.Replace("x.", "X."))
                        SQL += ")"
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                    End If
                End If


                ' Reached only when every insert succeeded. The message does not say how many rows
                ' were added.
                MsgBox("Coluna(s) adicionada(s) com sucesso!", MsgBoxStyle.Information, "MENSAGEM")
                ' The refresh and edit handlers are called directly with this click's sender and
                ' arguments, in that order, and still inside the Try. An exception from either is
                ' shown by the same Catch, and the connection is closed only after both return.
                btnRefresh_Click(sender, e)
                btnEditar_Click(sender, e)
                ' Only the name box is cleared. The column and activity checkboxes stay checked,
                ' so saving again with a new name repeats the same combinations.
                txtaddcombo.Text = ""
            Catch ex As Exception
                ' Any failure, from opening the connection through the two called handlers, is
                ' shown as a message and the handler exits. The Finally still runs before the
                ' exit, and the name box keeps its text because the clearing line was skipped.
                MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                Exit Sub
            Finally
                ' This runs on success, on error and after the Exit Sub in the Catch. Checking
                ' State first avoids calling Close when the open attempt itself failed.
                If DB.State = ConnectionState.Open Then DB.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Hides all four group boxes (filter, new-record and result panels as well as the add panel)
    ''' and unchecks the same eleven column checkboxes the save handler tests.
    ''' </summary>
    Private Sub btnvoltarcombo_Click(sender As Object, e As EventArgs) Handles btnvoltarcombo.Click
        GroupAddCombo.Visible = False
        GroupBoxFiltro.Visible = False
        GroupBoxNovo.Visible = False
        GroupBoxResultado.Visible = False
        ' Only column checkboxes are reset here. chkAtc, chkInd and chkVar keep their state after
        ' this handler.
        chkaliquota.Checked = False
        chkreducao.Checked = False
        chkfcp.Checked = False
        chkiva.Checked = False
        chkaliquotast.Checked = False
        chkreducaost.Checked = False
        chkfcpst.Checked = False
        chkcst.Checked = False
        chkpICMSUFDest.Checked = False
        chkpaliqicmsefetiva.Checked = False
        chkpreducbcefetiva.Checked = False
        ' With every column unchecked and the name cleared, a save right after this stops at the
        ' first validation message.
        txtaddcombo.Text = ""
    End Sub

    ''' <summary>
    ''' Handles both directions of the interstate checkbox. Checking it turns off the
    ''' internal-operations option and locks both UF lists. Unchecking it unlocks the lists only
    ''' when the internal option is also off.
    ''' </summary>
    Private Sub chkOpInterEst_CheckedChanged(sender As Object, e As EventArgs) Handles chkOpInterEst.CheckedChanged
        If chkOpInterEst.Checked = True Then
            ' Selections are cleared before the lists are disabled, so no earlier UF choice stays
            ' selected in a list the user can no longer change.
            LBUFEmit.ClearSelected()
            LBUFDest.ClearSelected()
            LBUFEmit.Enabled = False
            LBUFDest.Enabled = False
            ' Unchecking chkOpInternas raises its CheckedChanged event when the value actually
            ' changes, so anything handling that event runs before this handler returns.
            chkOpInternas.Checked = False
        Else
            ' If the internal-operations option is still checked, the lists are left exactly as
            ' they are, enabled or not; this handler does not decide their state in that case.
            If chkOpInternas.Checked = False Then
                LBUFEmit.Enabled = True
                LBUFDest.Enabled = True
            End If
        End If
    End Sub

End Class
