' Fills the rule columns of the scenario grid dtgCenario with expression names chosen from each
' row's emitter and destination data, and exports DataGridView4 to Excel. btnRegras only prepares
' the work: it ticks the column boxes and opens GroupBoxSelecao. btnOK then walks the grid once
' and writes only into columns whose CBCol box is ticked, while btnCancelar closes the panel
' without writing. For interstate rows, btnOK may look up the rate between the two states in
' TORROREXAliquotaICMSInterUF through the shared cmd and dtAdapter, show the result in dtgICMS and
' read it back from there. Neither handler changes the grid unless chkRegras is ticked.
Imports TORROREXFuncoes
Imports System.Data
Imports System.Data.OleDb
Imports TelriLor.Diversos

Partial Public Class EFDMatrizCenarios
    Inherits System.Windows.Forms.Form

#Region "Comando Base Dados "

#End Region

    ''' <summary>
    ''' Switches the form to the add-combo panel: it shows GroupAddCombo and hides the filter, new
    ''' and result panels. It then unticks every chk box and empties txtaddcombo so each new entry
    ''' starts blank. btnOK reads only chkRegras and the CBCol boxes, so resetting these chk boxes
    ''' does not change which columns the rules fill.
    ''' </summary>
    Private Sub btnaddcombo_Click_1(sender As Object, e As EventArgs) Handles btnaddcombo.Click
        GroupAddCombo.Visible = True
        GroupBoxFiltro.Visible = False
        GroupBoxNovo.Visible = False
        GroupBoxResultado.Visible = False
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
        txtaddcombo.Text = ""
    End Sub

#Region "Programar Botoes"

    ''' <summary>
    ''' Prepares the selection step rather than applying rules. It preselects every CBCol column box
    ''' and shows GroupBoxSelecao, where btnOK does the actual writing.
    ''' </summary>
    Private Sub btnRegras_Click(sender As Object, e As EventArgs) Handles btnRegras.Click

        ' The empty-grid check comes first, so the selection panel never opens over a grid with no
        ' rows.
        If dtgCenario.Rows.Count = 0 Then
            MsgBox("Não há dados no grid", MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        End If


        ' With chkRegras unticked the handler ends here without any message, so the selection
        ' panel opens only when rules are requested.
        If chkRegras.Checked = True Then
            CBColAliquota.Checked = True
            CBColReducao.Checked = True
            CBColFCP.Checked = True
            CBColIva.Checked = True
            CBColAliquotaST.Checked = True
            CBColReducaoST.Checked = True
            CBColFCPST.Checked = True
            CBColCST.Checked = True
            CBColpReducBCEfetiva.Checked = True
            CBColpAliqICMSEfetiva.Checked = True
            ' CBLimpar starts unticked on every opening, so by default dtgICMS keeps showing the
            ' latest rate lookup; ticking it clears dtgICMS after each read.
            CBLimpar.Checked = False
            MsgBox("Favor Selecionar Quais Colunas Aplicar as Regars.", MsgBoxStyle.Exclamation, "MENSAGEM")
            GroupBoxSelecao.Visible = True
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Applies the rules row by row. Each row takes one of two paths: emitter and destination
    ''' states differ (interstate), or they are equal and further filters apply. Within a path,
    ''' EmitAtiv "0", "1" or "2" picks the variant of each expression name, and a CBCol box gates
    ''' each column. Unticked columns, and rows that match no branch, keep their current values.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        If dtgCenario.Rows.Count = 0 Then
            MsgBox("Não há dados no grid", MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        End If


        If chkRegras.Checked = True Then

            ' Maximum is the row count while Value runs from 0 to RowCount - 1, so Value stays in
            ' range. DoEvents runs only once, before the loop, so pending window messages are
            ' processed then and not between rows.
            ProgressBar1.Maximum = Me.dtgCenario.RowCount
            Application.DoEvents()

            ' i doubles as the progress value, so the bar advances one step per grid row.
            For i As Integer = 0 To Me.dtgCenario.RowCount - 1


                Me.ProgressBar1.Value = i


                ' Different emitter and destination states send the row down the interstate path;
                ' equal states go to the Else branch much further down. The comparison uses the
                ' raw cell values, not trimmed text.
                If dtgCenario.Rows(i).Cells("EmitUF").Value <> dtgCenario.Rows(i).Cells("DestUF").Value Then
                    ' With Trib4Perc = "S" the rate name is fixed to the Aliq1 variant and no
                    ' database lookup is made. Otherwise the rate stored for the two states
                    ' chooses between the Aliq2 and Aliq3 variants.
                    If dtgCenario.Rows(i).Cells("Trib4Perc").Value = "S" Then


                        If CBColAliquota.Checked = True Then
                            ' Throughout the interstate path EmitAtiv maps to a name variant: "0"
                            ' to Ind, "1" to Var and "2" to Atc. Any other value leaves c_Aliquota
                            ' as it was.
                            If dtgCenario.Rows(i).Cells("EmitAtiv").Value.ToString.Trim = "0" Then
                                dtgCenario.Rows(i).Cells("c_Aliquota").Value = "o.ICMSReducOpeInterIndAliq1InterEst"
                            ElseIf dtgCenario.Rows(i).Cells("EmitAtiv").Value.ToString.Trim = "1" Then
                                dtgCenario.Rows(i).Cells("c_Aliquota").Value = "o.ICMSReducOpeInterVarAliq1InterEst"
                            ElseIf dtgCenario.Rows(i).Cells("EmitAtiv").Value.ToString.Trim = "2" Then
                                dtgCenario.Rows(i).Cells("c_Aliquota").Value = "o.ICMSReducOpeInterAtcAliq1InterEst"
                            End If
                        End If

                    Else
                        Dim DataSet As New DataSet
                        Dim dtAdapter As New OleDbDataAdapter
                        Dim aliq2 As Byte = 0

                        ' Builds the lookup for the rate row between origin and destination
                        ' states. WITH (nolock) is a SQL Server table hint that reads without
                        ' taking shared locks, so the lookup does not wait on concurrent writers.
                        SQL = "SELECT UF,"
                        SQL += " ICMS,"
                        SQL += " UFOrigem"

                        SQL += " FROM TORROREXAliquotaICMSInterUF WITH (nolock)"

                        SQL += " WHERE UFOrigem = ?"
                        SQL += " AND UF = ?"

                        ' OleDb binds ? placeholders by position and ignores the parameter names.
                        ' The two AddWithValue calls must therefore stay in the same order as the
                        ' ? marks: origin state first, then destination. Parameters are cleared
                        ' first because the same cmd is reused for every row.
                        cmd.CommandText = SQL
                        cmd.Parameters.Clear()
                        cmd.Parameters.AddWithValue("@UFOrigem", dtgCenario.Rows(i).Cells("EmitUF").Value.ToString.Trim)
                        cmd.Parameters.AddWithValue("@UF", dtgCenario.Rows(i).Cells("DestUF").Value.ToString.Trim)
                        ' Each row fills a new DataSet under the table name TabelaAliq, and
                        ' DataMember is set to that same name so dtgICMS shows this table. The
                        ' rate is then read from dtgICMS's first row, not directly from the
                        ' DataSet.
                        Me.dtAdapter.SelectCommand = cmd
                        Me.dtAdapter.Fill(DataSet, "TabelaAliq")
                        dtgICMS.DataSource = DataSet
                        dtgICMS.DataMember = "TabelaAliq"
                        ' A state pair with no rate row, or an ICMS text that does not convert
                        ' to a whole number from 0 to 255, leaves aliq2 at 0. Only 12 and 7 are
                        ' matched below; any other rate leaves c_Aliquota as it was.
                        Try
                            aliq2 = CByte(dtgICMS.Rows(0).Cells("ICMS").Value.ToString.Trim)
                        Catch ex As Exception
                            aliq2 = 0
                        End Try

                        ' This clear runs after aliq2 has been read. If it were moved above the
                        ' read, the ICMS column would be gone and the Try would always fall back
                        ' to 0. When CBLimpar is unticked, dtgICMS goes on showing the most recent
                        ' lookup after the loop ends.
                        If CBLimpar.Checked = True Then
                            dtgICMS.Columns.Clear()
                            DataSet.Clear()
                            DataSet.Reset()
                        End If

                        ' Worked example: EmitAtiv "1" with a table rate of 12 writes
                        ' o.ICMSReducOpeInterVarAliq3InterEst, and a rate of 7 writes the Aliq2
                        ' variant. aliq2 = "12" compares a Byte with a string, and Visual Basic
                        ' converts the string to a number before comparing.
                        If dtgCenario.Rows(i).Cells("EmitAtiv").Value.ToString.Trim = "0" Then
                            If CBColAliquota.Checked = True Then
                                If aliq2 = "12" Then
                                    dtgCenario.Rows(i).Cells("c_Aliquota").Value = "o.ICMSReducOpeInterIndAliq3InterEst"
                                Else
                                    If aliq2 = "7" Then
                                        dtgCenario.Rows(i).Cells("c_Aliquota").Value = "o.ICMSReducOpeInterIndAliq2InterEst"
                                    End If
                                End If
                            End If

                        ElseIf dtgCenario.Rows(i).Cells("EmitAtiv").Value.ToString.Trim = "1" Then
                            If CBColAliquota.Checked = True Then
                                If aliq2 = "12" Then
                                    dtgCenario.Rows(i).Cells("c_Aliquota").Value = "o.ICMSReducOpeInterVarAliq3InterEst"
                                Else
                                    If aliq2 = "7" Then
                                        dtgCenario.Rows(i).Cells("c_Aliquota").Value = "o.ICMSReducOpeInterVarAliq2InterEst"
                                    End If
                                End If
                            End If

                        ElseIf dtgCenario.Rows(i).Cells("EmitAtiv").Value.ToString.Trim = "2" Then
                            If CBColAliquota.Checked = True Then
                                If aliq2 = "12" Then
                                    dtgCenario.Rows(i).Cells("c_Aliquota").Value = "o.ICMSReducOpeInterAtcAliq3InterEst"
                                Else
                                    If aliq2 = "7" Then
                                        dtgCenario.Rows(i).Cells("c_Aliquota").Value = "o.ICMSReducOpeInterAtcAliq2InterEst"
                                    End If
                                End If
                            End If

                        End If

                    End If

                    ' The reduction name is derived from whatever c_Aliquota holds at this point,
                    ' so this step depends on the rate step above having run first. If
                    ' CBColAliquota was unticked, the reduction follows the rate name already in
                    ' the cell. EmitAtiv is compared here without Trim, unlike in the rate step,
                    ' so a padded value matches none of these branches.
                    If dtgCenario.Rows(i).Cells("EmitAtiv").Value = "0" Then
                        If CBColReducao.Checked = True Then
                            ' Each rate variant maps to the reduction with the same number: Aliq2
                            ' to Reduc2, Aliq3 to Reduc3 and Aliq1 to Reduc1. For example,
                            ' IndAliq3 gives IndReduc3. Any other c_Aliquota value leaves
                            ' c_Reducao unchanged.
                            If dtgCenario.Rows(i).Cells("c_Aliquota").Value = "o.ICMSReducOpeInterIndAliq2InterEst" Then
                                dtgCenario.Rows(i).Cells("c_Reducao").Value = "o.ICMSReducOpeInterIndReduc2InterEst"
                            ElseIf dtgCenario.Rows(i).Cells("c_Aliquota").Value = "o.ICMSReducOpeInterIndAliq3InterEst" Then
                                dtgCenario.Rows(i).Cells("c_Reducao").Value = "o.ICMSReducOpeInterIndReduc3InterEst"
                            ElseIf dtgCenario.Rows(i).Cells("c_Aliquota").Value = "o.ICMSReducOpeInterIndAliq1InterEst" Then
                                If dtgCenario.Rows(i).Cells("EmitUF").Value <> dtgCenario.Rows(i).Cells("DestUF").Value Then
                                    dtgCenario.Rows(i).Cells("c_Reducao").Value = "o.ICMSReducOpeInterIndReduc1InterEst"
                                End If
                            End If
                        End If

                        ' For this activity FCP-ST and FCP receive the same expression name, and
                        ' the same pairing holds for activities "1" and "2" below.
                        If CBColFCPST.Checked = True Then
                            dtgCenario.Rows(i).Cells("c_FCPST").Value = "d.ICMSAliqOpeIntFCPInterEst"
                        End If
                        If CBColFCP.Checked = True Then
                            dtgCenario.Rows(i).Cells("c_FCP").Value = "d.ICMSAliqOpeIntFCPInterEst"
                        End If
                        If CBColCST.Checked = True Then
                            dtgCenario.Rows(i).Cells("c_CST").Value = "o.SaidaCST0InterEst"
                        End If

                    ElseIf dtgCenario.Rows(i).Cells("EmitAtiv").Value = "2" Then
                        ' Activity "2" follows the same number pairing with the Atc names, e.g.
                        ' AtcAliq2 gives AtcReduc2.
                        If CBColReducao.Checked = True Then
                            If dtgCenario.Rows(i).Cells("c_Aliquota").Value = "o.ICMSReducOpeInterAtcAliq2InterEst" Then
                                dtgCenario.Rows(i).Cells("c_Reducao").Value = "o.ICMSReducOpeInterAtcReduc2InterEst"
                            ElseIf dtgCenario.Rows(i).Cells("c_Aliquota").Value = "o.ICMSReducOpeInterAtcAliq3InterEst" Then
                                dtgCenario.Rows(i).Cells("c_Reducao").Value = "o.ICMSReducOpeInterAtcReduc3InterEst"
                            ElseIf dtgCenario.Rows(i).Cells("c_Aliquota").Value = "o.ICMSReducOpeInterAtcAliq1InterEst" Then
                                If dtgCenario.Rows(i).Cells("EmitUF").Value <> dtgCenario.Rows(i).Cells("DestUF").Value Then
                                    dtgCenario.Rows(i).Cells("c_Reducao").Value = "o.ICMSReducOpeInterAtcReduc1InterEst"
                                End If
                            End If
                        End If

                        If CBColFCPST.Checked = True Then
                            ' This branch writes FCP-ST, FCP and CST by cell position (38, 34 and
                            ' 32), while the other activities use column names. Adding, removing
                            ' or reordering grid columns therefore changes which cells these three
                            ' writes reach.
                            dtgCenario.Rows(i).Cells(38).Value = "d.ICMSAliqOpeIntFCPAtcInterEst"
                        End If
                        If CBColFCP.Checked = True Then
                            dtgCenario.Rows(i).Cells(34).Value = "d.ICMSAliqOpeIntFCPAtcInterEst"
                        End If
                        If CBColCST.Checked = True Then
                            dtgCenario.Rows(i).Cells(32).Value = "o.SaidaCST2InterEst"
                        End If

                    ElseIf dtgCenario.Rows(i).Cells("EmitAtiv").Value = "1" Then
                        ' Checking activity "1" after "2" here, while the rate step checks it
                        ' second, changes nothing, because the three values are mutually
                        ' exclusive.
                        If CBColReducao.Checked = True Then
                            If dtgCenario.Rows(i).Cells("c_Aliquota").Value = "o.ICMSReducOpeInterVarAliq2InterEst" Then
                                dtgCenario.Rows(i).Cells("c_Reducao").Value = "o.ICMSReducOpeInterVarReduc2InterEst"
                            ElseIf dtgCenario.Rows(i).Cells("c_Aliquota").Value = "o.ICMSReducOpeInterVarAliq3InterEst" Then
                                dtgCenario.Rows(i).Cells("c_Reducao").Value = "o.ICMSReducOpeInterVarReduc3InterEst"
                            ElseIf dtgCenario.Rows(i).Cells("c_Aliquota").Value = "o.ICMSReducOpeInterVarAliq1InterEst" Then
                                If dtgCenario.Rows(i).Cells("EmitUF").Value <> dtgCenario.Rows(i).Cells("DestUF").Value Then
                                    dtgCenario.Rows(i).Cells("c_Reducao").Value = "o.ICMSReducOpeInterVarReduc1InterEst"
                                End If
                            End If
                        End If

                        If CBColFCPST.Checked = True Then
                            dtgCenario.Rows(i).Cells("c_FCPST").Value = "d.ICMSAliqOpeIntFCPVarInterEst"
                        End If
                        If CBColFCP.Checked = True Then
                            dtgCenario.Rows(i).Cells("c_FCP").Value = "d.ICMSAliqOpeIntFCPVarInterEst"
                        End If
                        If CBColCST.Checked = True Then
                            dtgCenario.Rows(i).Cells("c_CST").Value = "o.SaidaCSTInterEst"
                        End If


                    End If
                    ' The ST rate and ST reduction names are the same for every interstate row,
                    ' whatever EmitAtiv holds, including Trib4Perc = "S" rows and values outside
                    ' "0" to "2".
                    If CBColAliquotaST.Checked = True Then
                        dtgCenario.Rows(i).Cells("c_AliquotaST").Value = "d.ICMSAliqOpeInt"
                    End If
                    If CBColReducaoST.Checked = True Then
                        dtgCenario.Rows(i).Cells("c_ReducaoST").Value = "d.ICMSReducOpeInt"
                    End If

                Else
                    ' The same-state path requires EmitRegEsp "0", EmitSNAC "N" and Trib4Perc "N"
                    ' together; a row failing any of them is left unchanged. DestAtiv then splits
                    ' the path: "N" uses the Destinacao "3"/"4" rules, and any other value uses
                    ' the Destinacao "1"/"2" rules.
                    If dtgCenario.Rows(i).Cells("EmitRegEsp").Value = "0" Then
                        If dtgCenario.Rows(i).Cells("EmitSNAC").Value = "N" Then
                            If dtgCenario.Rows(i).Cells("Trib4Perc").Value = "N" Then
                                If dtgCenario.Rows(i).Cells("DestAtiv").Value = "N" Then

                                    ' Or evaluates both comparisons. A row with any other
                                    ' Destinacao gets no changes in this branch.
                                    Dim ID_Destinacao As Boolean = dtgCenario.Rows(i).Cells("Destinacao").Value = "3" Or dtgCenario.Rows(i).Cells("Destinacao").Value = "4"

                                    If ID_Destinacao = True Then
                                        ' EmitAtiv chooses the name suffix: "0" gives the names
                                        ' ending in 0, "1" the names without a suffix, and "2" the
                                        ' names ending in 2. In this branch IVA and all three ST
                                        ' columns receive the literal X.0 instead of an expression
                                        ' name, and the reduction uses the ConsFinal names.
                                        If dtgCenario.Rows(i).Cells("EmitAtiv").Value = "0" Then
                                            If CBColCST.Checked = True Then
                                                dtgCenario.Rows(i).Cells("c_CST").Value = "o.SaidaCSTECF0"
                                            End If
                                            If CBColAliquota.Checked = True Then
                                                dtgCenario.Rows(i).Cells("c_Aliquota").Value = "o.SaidaICMSAliq0"
                                            End If
                                            If CBColFCP.Checked = True Then
                                                dtgCenario.Rows(i).Cells("c_FCP").Value = "o.SaidaICMSAliqFCP0"
                                            End If
                                            If CBColReducao.Checked = True Then
                                                dtgCenario.Rows(i).Cells("c_Reducao").Value = "o.SaidaICMSAliqConsFinalReducao0"
                                            End If
                                            If CBColIva.Checked = True Then
                                                dtgCenario.Rows(i).Cells("c_IVA").Value = "X.0"
                                            End If
                                            If CBColAliquotaST.Checked = True Then
                                                dtgCenario.Rows(i).Cells("c_AliquotaST").Value = "X.0"
                                            End If
                                            If CBColFCPST.Checked = True Then
                                                dtgCenario.Rows(i).Cells("c_FCPST").Value = "X.0"
                                            End If
                                            If CBColReducaoST.Checked = True Then
                                                dtgCenario.Rows(i).Cells("c_ReducaoST").Value = "X.0"
                                            End If

                                        ElseIf dtgCenario.Rows(i).Cells("EmitAtiv").Value = "1" Then
                                            If CBColCST.Checked = True Then
                                                dtgCenario.Rows(i).Cells("c_CST").Value = "o.SaidaCSTECF"
                                            End If
                                            If CBColAliquota.Checked = True Then
                                                dtgCenario.Rows(i).Cells("c_Aliquota").Value = "o.SaidaICMSAliq"
                                            End If
                                            If CBColFCP.Checked = True Then
                                                dtgCenario.Rows(i).Cells("c_FCP").Value = "o.SaidaICMSAliqFCP"
                                            End If
                                            If CBColReducao.Checked = True Then
                                                dtgCenario.Rows(i).Cells("c_Reducao").Value = "o.SaidaICMSAliqConsFinalReducao"
                                            End If
                                            If CBColIva.Checked = True Then
                                                dtgCenario.Rows(i).Cells("c_IVA").Value = "X.0"
                                            End If
                                            If CBColAliquotaST.Checked = True Then
                                                dtgCenario.Rows(i).Cells("c_AliquotaST").Value = "X.0"
                                            End If
                                            If CBColFCPST.Checked = True Then
                                                dtgCenario.Rows(i).Cells("c_FCPST").Value = "X.0"
                                            End If
                                            If CBColReducaoST.Checked = True Then
                                                dtgCenario.Rows(i).Cells("c_ReducaoST").Value = "X.0"
                                            End If

                                        ElseIf dtgCenario.Rows(i).Cells("EmitAtiv").Value = "2" Then
                                            If CBColCST.Checked = True Then
                                                dtgCenario.Rows(i).Cells("c_CST").Value = "o.SaidaCSTECF2"
                                            End If
                                            If CBColAliquota.Checked = True Then
                                                dtgCenario.Rows(i).Cells("c_Aliquota").Value = "o.SaidaICMSAliq2"
                                            End If
                                            If CBColFCP.Checked = True Then
                                                dtgCenario.Rows(i).Cells("c_FCP").Value = "o.SaidaICMSAliqFCP2"
                                            End If
                                            If CBColReducao.Checked = True Then
                                                dtgCenario.Rows(i).Cells("c_Reducao").Value = "o.SaidaICMSAliqConsFinalReducao2"
                                            End If
                                            If CBColIva.Checked = True Then
                                                dtgCenario.Rows(i).Cells("c_IVA").Value = "X.0"
                                            End If
                                            If CBColAliquotaST.Checked = True Then
                                                dtgCenario.Rows(i).Cells("c_AliquotaST").Value = "X.0"
                                            End If
                                            If CBColFCPST.Checked = True Then
                                                dtgCenario.Rows(i).Cells("c_FCPST").Value = "X.0"
                                            End If
                                            If CBColReducaoST.Checked = True Then
                                                dtgCenario.Rows(i).Cells("c_ReducaoST").Value = "X.0"
                                            End If
                                        End If

                                    End If

                                Else
                                    ' When DestAtiv is not "N", only Destinacao "1" or "2" is
                                    ' handled; other values leave the row unchanged.
                                    Dim ID_Destinacao As Boolean = dtgCenario.Rows(i).Cells("Destinacao").Value = "1" Or dtgCenario.Rows(i).Cells("Destinacao").Value = "2"
                                    If ID_Destinacao = True Then
                                        ' Unlike the DestAtiv "N" branch, the ST columns here
                                        ' reuse the expression names of their non-ST counterparts,
                                        ' and the reduction uses SaidaICMSAliqReducao rather than
                                        ' the ConsFinal names. IVA gets IVAOpeInt, IVAOpeIntVar or
                                        ' IVAOpeIntAtc for EmitAtiv "0", "1" or "2".
                                        If dtgCenario.Rows(i).Cells("EmitAtiv").Value = "0" Then
                                            If CBColCST.Checked = True Then
                                                dtgCenario.Rows(i).Cells("c_CST").Value = "o.SaidaCST0"
                                            End If
                                            If CBColAliquota.Checked = True Then
                                                dtgCenario.Rows(i).Cells("c_Aliquota").Value = "o.SaidaICMSAliq0"
                                            End If
                                            If CBColFCP.Checked = True Then
                                                dtgCenario.Rows(i).Cells("c_FCP").Value = "o.SaidaICMSAliqFCP0"
                                            End If
                                            If CBColReducao.Checked = True Then
                                                dtgCenario.Rows(i).Cells("c_Reducao").Value = "o.SaidaICMSAliqReducao0"
                                            End If
                                            If CBColIva.Checked = True Then
                                                dtgCenario.Rows(i).Cells("c_IVA").Value = "o.IVAOpeInt"
                                            End If
                                            If CBColAliquotaST.Checked = True Then
                                                dtgCenario.Rows(i).Cells("c_AliquotaST").Value = "o.SaidaICMSAliq0"
                                            End If
                                            If CBColFCPST.Checked = True Then
                                                dtgCenario.Rows(i).Cells("c_FCPST").Value = "o.SaidaICMSAliqFCP0"
                                            End If
                                            If CBColReducaoST.Checked = True Then
                                                dtgCenario.Rows(i).Cells("c_ReducaoST").Value = "o.SaidaICMSAliqReducao0"
                                            End If


                                        ElseIf dtgCenario.Rows(i).Cells("EmitAtiv").Value = "1" Then

                                            If CBColCST.Checked = True Then
                                                dtgCenario.Rows(i).Cells("c_CST").Value = "o.SaidaCST"
                                            End If
                                            If CBColAliquota.Checked = True Then
                                                dtgCenario.Rows(i).Cells("c_Aliquota").Value = "o.SaidaICMSAliq"
                                            End If
                                            If CBColFCP.Checked = True Then
                                                dtgCenario.Rows(i).Cells("c_FCP").Value = "o.SaidaICMSAliqFCP"
                                            End If
                                            If CBColReducao.Checked = True Then
                                                dtgCenario.Rows(i).Cells("c_Reducao").Value = "o.SaidaICMSAliqReducao"
                                            End If
                                            If CBColIva.Checked = True Then
                                                dtgCenario.Rows(i).Cells("c_IVA").Value = "o.IVAOpeIntVar"
                                            End If
                                            If CBColAliquotaST.Checked = True Then
                                                dtgCenario.Rows(i).Cells("c_AliquotaST").Value = "o.SaidaICMSAliq"
                                            End If
                                            If CBColFCPST.Checked = True Then
                                                dtgCenario.Rows(i).Cells("c_FCPST").Value = "o.SaidaICMSAliqFCP"
                                            End If
                                            If CBColReducaoST.Checked = True Then
                                                dtgCenario.Rows(i).Cells("c_ReducaoST").Value = "o.SaidaICMSAliqReducao"
                                            End If

                                        ElseIf dtgCenario.Rows(i).Cells("EmitAtiv").Value = "2" Then
                                            If CBColCST.Checked = True Then
                                                dtgCenario.Rows(i).Cells("c_CST").Value = "o.SaidaCST2"
                                            End If
                                            If CBColAliquota.Checked = True Then
                                                dtgCenario.Rows(i).Cells("c_Aliquota").Value = "o.SaidaICMSAliq2"
                                            End If
                                            If CBColFCP.Checked = True Then
                                                dtgCenario.Rows(i).Cells("c_FCP").Value = "o.SaidaICMSAliqFCP2"
                                            End If
                                            If CBColReducao.Checked = True Then
                                                dtgCenario.Rows(i).Cells("c_Reducao").Value = "o.SaidaICMSAliqReducao2"
                                            End If
                                            If CBColIva.Checked = True Then
                                                dtgCenario.Rows(i).Cells("c_IVA").Value = "o.IVAOpeIntAtc"
                                            End If
                                            If CBColAliquotaST.Checked = True Then
                                                dtgCenario.Rows(i).Cells("c_AliquotaST").Value = "o.SaidaICMSAliq2"
                                            End If
                                            If CBColFCPST.Checked = True Then
                                                dtgCenario.Rows(i).Cells("c_FCPST").Value = "o.SaidaICMSAliqFCP2"
                                            End If
                                            If CBColReducaoST.Checked = True Then
                                                dtgCenario.Rows(i).Cells("c_ReducaoST").Value = "o.SaidaICMSAliqReducao2"
                                            End If

                                        End If

                                    End If

                                End If

                            End If

                        End If

                    End If

                End If

            Next

        End If


        ' These lines sit outside the If, so the confirmation appears and the panel closes even
        ' when chkRegras is unticked and nothing was written. Resetting Value to 0 readies the bar
        ' for the next run.
        MsgBox("Regras Aplicadas com Sucesso.", MsgBoxStyle.Information, "MENSAGEM DE ERRO")
        GroupBoxSelecao.Visible = False
        ProgressBar1.Value = 0

    End Sub

#End Region

    ''' <summary>
    ''' Closes the column-selection panel without touching the grid. The CBCol ticks stay as they
    ''' are until btnRegras ticks them all again.
    ''' </summary>
    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        GroupBoxSelecao.Visible = False

    End Sub

    ''' <summary>
    ''' Exports DataGridView4 to Excel. An empty grid does nothing and shows no message, and the
    ''' MatrizExportarSefaz permission is checked only after that, so a user without it sees the
    ''' refusal only when there is data.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles btnExcel.Click

        If DataGridView4.RowCount = 0 Then
        Else

            If MatrizExportarSefaz = False Then
                MsgBox("Voce Não Tem Permissão para esta Funcionalidade.", vbInformation, "MENSAGEM")
                Exit Sub

            End If
            ' Header texts are overwritten with the column names before the export, so the
            ' exported header row shows the names. The on-screen headers also stay changed after
            ' the export finishes.
            For Coluna As Integer = 0 To Me.DataGridView4.Columns.Count - 1
                DataGridView4.Columns(Coluna).HeaderText = DataGridView4.Columns(Coluna).Name
            Next
            Call Funcoes.ExportToExcel(DataGridView4, "", False, False)
        End If
    End Sub
End Class
