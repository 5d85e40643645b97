' Loads one product's federal tax row (IPI, PIS and COFINS) into a Windows form and limits what
' the user can copy out of it. On Load, the form disables most editing controls. It then reads a
' single EFDMatrizProdutosFederal row, matched on lblProduto and on the two validity dates already
' in the text boxes, and copies each column into the text box whose name is the column name with a
' txt prefix. btnSalvar and btnSair both close the form; they differ only in the S or N they leave
' in lblFlagSalvar. Key and Deactivate handlers overwrite the clipboard with a fixed string
' whenever MatrizExportarSefaz is False.
Imports System.Data.OleDb
Imports System.Data.SqlClient

Imports Microsoft.Win32

Partial Public Class MatrizConsultaFederal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs before the form is shown, so lblProduto, txtVigenciaInicial and txtVigenciaFinal must
    ''' already hold the lookup key when it fires. If no row matches, the tax text boxes keep
    ''' whatever they held before.
    ''' </summary>
    Private Sub MatrizConsultaFederal_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Both spreadsheet buttons start hidden. When the UsuarioMatrizPRD check below returns
        ' True, it assigns the same hidden state, so neither button is shown after Load.
        Me.btnUploadExcel.Visible = False
        Me.btnExportExcel.Visible = False

        Dim objMatriz As New MatrizProdutos(ConnectionStringRFDCAT)
        If objMatriz.UsuarioMatrizPRD(My.Settings.UsuarioLogin) = True Then
            Me.btnUploadExcel.Visible = False
            Me.btnExportExcel.Visible = False
        End If

        ' Only Salvar and Sair stay usable. Editing, filtering, adding, deleting, searching and
        ' consistency actions are disabled, and btnAplicarParaProducao is hidden rather than
        ' disabled.
        Me.btnSalvar.Enabled = True
        Me.btnSair.Enabled = True
        Me.btnEditar.Enabled = False
        Me.btnCopyPasteUF.Enabled = False
        Me.btnAplicarParaProducao.Visible = False
        Me.btnFiltros.Enabled = False
        Me.btnAdicionar.Enabled = False
        Me.btnExcluir.Enabled = False
        Me.btnPesquisar.Enabled = False
        Me.btnConsistir.Enabled = False

        ' The date and observation boxes are read-only here; txtVigenciaInicial and
        ' txtVigenciaFinal supply the keys for the lookup below.
        Me.txtDataVigenciaInicio.Enabled = False
        Me.txtVigenciaInicial.Enabled = False
        Me.txtVigenciaFinal.Enabled = False
        Me.txtobs.Enabled = False


        Dim conn As New OleDbConnection
        Dim comm As New OleDbCommand
        Dim dr As OleDbDataReader

        Dim SQlQuery As String = ""


        ' The same connection string feeds MatrizProdutos above, so both reads go to the same
        ' database.
        conn.ConnectionString = ConnectionStringRFDCAT

        comm.Connection = conn


        Try

            ' A newly created OleDbConnection is Closed, so on this path the Open always runs.
            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If

            '--------------------------------------------------------------------------------------
            'PIS/PASEP COFINS
            '--------------------------------------------------------------------------------------

            SQlQuery = "SELECT Produto,"
            ' The reader below looks up every value by name, so the order of this list does not
            ' matter. Each name the reader asks for must appear here, though; otherwise dr(...)
            ' throws and the general Catch shows the message.
            SQlQuery += "VigenciaInicio,"
            SQlQuery += "VigenciaFinal,"
            SQlQuery += " IPI,"
            SQlQuery += " cEnq,"
            SQlQuery += " ValorIPIPauta,"
            SQlQuery += " IndicadorApuracaoIPI,"
            SQlQuery += " LRealPISValor,"
            SQlQuery += " LRealPISMonofasico,"
            SQlQuery += " LPresPISValor,"
            SQlQuery += " LPresPISMonofasico,"
            SQlQuery += " LRealCOFINSValor,"
            SQlQuery += " LRealCOFINSMonofasico,"
            SQlQuery += " LPresCOFINSValor,"
            SQlQuery += " LPresCOFINSMonofasico,"
            SQlQuery += " UnidPISCOFINS,"
            SQlQuery += " CSTIpi0,"
            SQlQuery += " LeiIPI0,"
            SQlQuery += " NatRecPIS0,"
            SQlQuery += " CSTPISSaida0,"
            SQlQuery += " CSTPISSaidaLP0,"
            SQlQuery += " LRealPISAliqSaida0,"
            SQlQuery += " LPresPISAliq0,"
            SQlQuery += " NatRecCOFINS0,"
            SQlQuery += " CSTCOFINSSaida0,"
            SQlQuery += " CSTCOFINSSaidaLP0,"
            SQlQuery += " LRealCOFINSAliqSaida0,"
            SQlQuery += " LPresCOFINSAliq0,"
            SQlQuery += " CSTPIS0,"
            SQlQuery += " CSTPISLP0,"
            SQlQuery += " LRealPISAliq0,"
            SQlQuery += " CSTCOFINS0,"
            SQlQuery += " CSTCOFINSLP0,"
            SQlQuery += " LRealCOFINSAliq0,"
            SQlQuery += " LeiPIS0,"
            SQlQuery += " LeiCOFINS0,"
            ' The columns come in three parallel groups (suffix 0, suffix 2 and no suffix), and
            ' each group holds the same IPI, PIS and COFINS fields.
            SQlQuery += " CSTIpi2,"
            SQlQuery += " LeiIPI2,"
            SQlQuery += " NatRecPIS2,"
            SQlQuery += " CSTPISSaida2,"
            SQlQuery += " CSTPISSaidaLP2,"
            SQlQuery += " LRealPISAliqSaida2,"
            SQlQuery += " LPresPISAliq2,"
            SQlQuery += " NatRecCOFINS2,"
            SQlQuery += " CSTCOFINSSaida2,"
            SQlQuery += " CSTCOFINSSaidaLP2,"
            SQlQuery += " LRealCOFINSAliqSaida2,"
            SQlQuery += " LPresCOFINSAliq2,"
            SQlQuery += " CSTPIS2,"
            SQlQuery += " CSTPISLP2,"
            SQlQuery += " LRealPISAliq2,"
            SQlQuery += " CSTCOFINS2,"
            SQlQuery += " CSTCOFINSLP2,"
            SQlQuery += " LRealCOFINSAliq2,"
            SQlQuery += " LeiPIS2,"
            SQlQuery += " LeiCOFINS2,"

            SQlQuery += " CSTIpi,"
            SQlQuery += " LeiIPI,"
            SQlQuery += " NatRecPIS,"
            SQlQuery += " CSTPISSaida,"
            SQlQuery += " CSTPISSaidaLP,"
            SQlQuery += " LRealPISAliqSaida,"
            SQlQuery += " LPresPISAliq,"
            SQlQuery += " NatRecCOFINS,"
            SQlQuery += " CSTCOFINSSaida,"
            SQlQuery += " CSTCOFINSSaidaLP,"
            SQlQuery += " LRealCOFINSAliqSaida,"
            SQlQuery += " LPresCOFINSAliq,"
            SQlQuery += " CSTPIS,"
            SQlQuery += " CSTPISLP,"
            SQlQuery += " LRealPISAliq,"
            SQlQuery += " CSTCOFINS,"
            SQlQuery += " CSTCOFINSLP,"
            SQlQuery += " LRealCOFINSAliq,"
            SQlQuery += " LeiPIS,"
            SQlQuery += " LeiCOFINS"

            ' NOLOCK lets the read go ahead without waiting on writers' locks, at the cost of
            ' possibly seeing uncommitted data.
            SQlQuery += " FROM EFDMatrizProdutosFederal WITH (NOLOCK)"
            ' OleDb binds ? placeholders by position, not by the name given to AddWithValue, so
            ' @Produto fills this first and only placeholder. Any ? placed earlier in the text
            ' would take this value instead.
            SQlQuery += " WHERE Produto = ?"
            comm.Parameters.AddWithValue("@Produto", Me.lblProduto.Text)

            '------ DATAS
            SQlQuery += " AND VigenciaInicio = " & SQLDate(txtVigenciaInicial.Text)
            ' Both dates are appended to the text through SQLDate rather than bound, so they do
            ' not count among the positional parameters.
            SQlQuery += " AND VigenciaFinal = " & SQLDate(txtVigenciaFinal.Text)

            comm.CommandText = SQlQuery


            dr = comm.ExecuteReader()

            ' Only the first row is read; any further rows with the same product and dates are
            ' ignored. A DBNull column becomes an empty string through ToString, and Trim strips
            ' surrounding spaces, so "ABC   " shows as "ABC".
            If dr.Read Then
                Me.txtIPI.Text = dr("IPI").ToString.Trim
                Me.txtcEnq.Text = dr("cEnq").ToString.Trim
                Me.txtValorIPIPauta.Text = dr("ValorIPIPauta").ToString.Trim
                Me.txtIndicadorApuracaoIPI.Text = dr("IndicadorApuracaoIPI").ToString.Trim

                Me.txtLRealPISValor.Text = dr("LRealPISValor").ToString.Trim
                Me.txtLRealPISMonofasico.Text = dr("LRealPISMonofasico").ToString.Trim
                Me.txtLPresPISValor.Text = dr("LPresPISValor").ToString.Trim
                Me.txtLPresPISMonofasico.Text = dr("LPresPISMonofasico").ToString.Trim
                Me.txtLRealCOFINSValor.Text = dr("LRealCOFINSValor").ToString.Trim
                Me.txtLRealCOFINSMonofasico.Text = dr("LRealCOFINSMonofasico").ToString.Trim
                Me.txtLPresCOFINSValor.Text = dr("LPresCOFINSValor").ToString.Trim
                Me.txtLPresCOFINSMonofasico.Text = dr("LPresCOFINSMonofasico").ToString.Trim
                Me.txtUnidPISCOFINS.Text = dr("UnidPISCOFINS").ToString.Trim

                ' Each box is named txt plus its column, so txtCSTPIS0 shows CSTPIS0. The F1
                ' handler uses the same pattern to recover the column name.
                Me.txtCSTIpi0.Text = dr("CSTIpi0").ToString.Trim

                Me.txtLeiIPI0.Text = dr("LeiIPI0").ToString.Trim
                Me.txtNatRecPIS0.Text = dr("NatRecPIS0").ToString.Trim
                Me.txtCSTPISSaida0.Text = dr("CSTPISSaida0").ToString.Trim
                Me.txtCSTPISSaidaLP0.Text = dr("CSTPISSaidaLP0").ToString.Trim
                Me.txtLRealPISAliqSaida0.Text = dr("LRealPISAliqSaida0").ToString.Trim
                Me.txtLPresPISAliq0.Text = dr("LPresPISAliq0").ToString.Trim
                Me.txtNatRecCOFINS0.Text = dr("NatRecCOFINS0").ToString.Trim
                Me.txtCSTCOFINSSaida0.Text = dr("CSTCOFINSSaida0").ToString.Trim
                Me.txtCSTCOFINSSaidaLP0.Text = dr("CSTCOFINSSaidaLP0").ToString.Trim
                Me.txtLRealCOFINSAliqSaida0.Text = dr("LRealCOFINSAliqSaida0").ToString.Trim
                Me.txtLPresCOFINSAliq0.Text = dr("LPresCOFINSAliq0").ToString.Trim
                Me.txtCSTPIS0.Text = dr("CSTPIS0").ToString.Trim
                Me.txtCSTPISLP0.Text = dr("CSTPISLP0").ToString.Trim
                Me.txtLRealPISAliq0.Text = dr("LRealPISAliq0").ToString.Trim
                Me.txtCSTCOFINS0.Text = dr("CSTCOFINS0").ToString.Trim
                Me.txtCSTCOFINSLP0.Text = dr("CSTCOFINSLP0").ToString.Trim
                Me.txtLRealCOFINSAliq0.Text = dr("LRealCOFINSAliq0").ToString.Trim

                Me.txtLeiPIS0.Text = dr("LeiPIS0").ToString.Trim
                Me.txtLeiCOFINS0.Text = dr("LeiCOFINS0").ToString.Trim

                Me.txtCSTIpi2.Text = dr("CSTIpi2").ToString.Trim

                Me.txtLeiIPI2.Text = dr("LeiIPI2").ToString.Trim
                Me.txtNatRecPIS2.Text = dr("NatRecPIS2").ToString.Trim
                Me.txtCSTPISSaida2.Text = dr("CSTPISSaida2").ToString.Trim
                Me.txtCSTPISSaidaLP2.Text = dr("CSTPISSaidaLP2").ToString.Trim
                Me.txtLRealPISAliqSaida2.Text = dr("LRealPISAliqSaida2").ToString.Trim
                Me.txtLPresPISAliq2.Text = dr("LPresPISAliq2").ToString.Trim
                Me.txtNatRecCOFINS2.Text = dr("NatRecCOFINS2").ToString.Trim
                Me.txtCSTCOFINSSaida2.Text = dr("CSTCOFINSSaida2").ToString.Trim
                Me.txtCSTCOFINSSaidaLP2.Text = dr("CSTCOFINSSaidaLP2").ToString.Trim
                Me.txtLRealCOFINSAliqSaida2.Text = dr("LRealCOFINSAliqSaida2").ToString.Trim
                Me.txtLPresCOFINSAliq2.Text = dr("LPresCOFINSAliq2").ToString.Trim
                Me.txtCSTPIS2.Text = dr("CSTPIS2").ToString.Trim
                Me.txtCSTPISLP2.Text = dr("CSTPISLP2").ToString.Trim
                Me.txtLRealPISAliq2.Text = dr("LRealPISAliq2").ToString.Trim
                Me.txtCSTCOFINS2.Text = dr("CSTCOFINS2").ToString.Trim
                Me.txtCSTCOFINSLP2.Text = dr("CSTCOFINSLP2").ToString.Trim
                Me.txtLRealCOFINSAliq2.Text = dr("LRealCOFINSAliq2").ToString.Trim

                Me.txtLeiPIS2.Text = dr("LeiPIS2").ToString.Trim
                Me.txtLeiCOFINS2.Text = dr("LeiCOFINS2").ToString.Trim

                '----------------------------------------------
                ' NORMAL
                '----------------------------------------------

                Me.txtCSTIpi.Text = dr("CSTIpi").ToString.Trim

                Me.txtLeiIPI.Text = dr("LeiIPI").ToString.Trim
                Me.txtNatRecPIS.Text = dr("NatRecPIS").ToString.Trim
                Me.txtCSTPISSaida.Text = dr("CSTPISSaida").ToString.Trim
                Me.txtCSTPISSaidaLP.Text = dr("CSTPISSaidaLP").ToString.Trim
                Me.txtLRealPISAliqSaida.Text = dr("LRealPISAliqSaida").ToString.Trim
                Me.txtLPresPISAliq.Text = dr("LPresPISAliq").ToString.Trim
                Me.txtNatRecCOFINS.Text = dr("NatRecCOFINS").ToString.Trim
                Me.txtCSTCOFINSSaida.Text = dr("CSTCOFINSSaida").ToString.Trim
                Me.txtCSTCOFINSSaidaLP.Text = dr("CSTCOFINSSaidaLP").ToString.Trim
                Me.txtLRealCOFINSAliqSaida.Text = dr("LRealCOFINSAliqSaida").ToString.Trim
                Me.txtLPresCOFINSAliq.Text = dr("LPresCOFINSAliq").ToString.Trim
                Me.txtCSTPIS.Text = dr("CSTPIS").ToString.Trim
                Me.txtCSTPISLP.Text = dr("CSTPISLP").ToString.Trim
                Me.txtLRealPISAliq.Text = dr("LRealPISAliq").ToString.Trim
                Me.txtCSTCOFINS.Text = dr("CSTCOFINS").ToString.Trim
                Me.txtCSTCOFINSLP.Text = dr("CSTCOFINSLP").ToString.Trim
                Me.txtLRealCOFINSAliq.Text = dr("LRealCOFINSAliq").ToString.Trim

                Me.txtLeiPIS.Text = dr("LeiPIS").ToString.Trim
                Me.txtLeiCOFINS.Text = dr("LeiCOFINS").ToString.Trim
            End If

            ' Reached only when no exception occurs; the Finally block closes the connection on
            ' every path.
            dr.Close()
        Catch ex As OleDbException
            ' OleDbException must come before Exception because Catch clauses are tried in order;
            ' if the general clause came first, it would also take database errors and this
            ' message would never appear.
            MsgBox("Erro No Banco de Dados: " & ex.Message & "", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")
        Finally
            '@@ Fecho a conexao com o BD
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Leaves N in lblFlagSalvar, the opposite of the S set by btnSalvar, and closes without any
    ''' prompt.
    ''' </summary>
    Private Sub btnSair_Click(sender As System.Object, e As System.EventArgs) Handles btnSair.Click
        Me.lblFlagSalvar.Text = "N"
        Me.Close()
    End Sub

    Private Sub btnSalvar_Click(sender As System.Object, e As System.EventArgs) Handles btnSalvar.Click

        ' The permission check comes first, so a user without MatrizManutencaoSefaz is refused
        ' before the confirmation is shown.
        If MatrizManutencaoSefaz = False Then
            MsgBox("Voce Não Tem Permissão para esta Funcionalidade.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Deseja Salvar?" & "", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        ' Saving here consists only of marking S and closing; this method writes no data.
        Me.lblFlagSalvar.Text = "S"
        Me.Close()
    End Sub
    ''' <summary>
    ''' Bound to both KeyDown and KeyUp, so each keystroke runs this body twice: once on press and
    ''' once on release.
    ''' </summary>
    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown, Me.KeyUp

        ' ex is declared here so that the Catch below reuses this variable instead of declaring
        ' its own.
        Dim ex As Exception
        Dim sMsg As String = ""

        ' F1 shows the focused control's name with txt removed, so txtLeiPIS2 shows LeiPIS2, which
        ' is the matching database column.
        If e.KeyCode = Keys.F1 Then
            If Me.ActiveControl.Name Is Nothing = False Then
                MsgBox(Me.ActiveControl.Name.ToString.Replace("txt", ""))
            End If
        ElseIf MatrizExportarSefaz = False Then
            ' When exporting is not permitted, Ctrl+C replaces the clipboard contents with a fixed
            ' marker string. Because = binds tighter than And, both comparisons are evaluated and
            ' then combined. Since KeyUp runs this too, the marker is written again on release.
            If e.Control And e.KeyCode = Keys.C Then
                Try
                    Clipboard.Clear()
                    ' DoEvents between Clear and SetDataObject lets pending window messages run
                    ' before the clipboard is written.
                    Application.DoEvents()
                    Clipboard.SetDataObject("copia_não_autorizada")
                    Application.DoEvents()
                Catch ex
                    ' The match ignores case because both sides are upper-cased. An out-of-memory
                    ' message is shown bare, and any other message gets the Erro no Clipboard
                    ' prefix.
                    If ex.Message.ToUpper.IndexOf("OutOfMemory".ToUpper) >= 0 Then
                        MsgBox(ex.Message)
                    Else
                        MsgBox("Erro no Clipboard: " & ex.Message)
                    End If
                End Try
            End If
        Else
            If e.Control And e.KeyCode = Keys.V And Me.ActiveControl.Name = "DataGridView1" Then

            End If
        End If

    End Sub

    ''' <summary>
    ''' Applies the same clipboard overwrite whenever the form loses activation, so anything copied
    ''' while it was active is replaced as soon as the user switches away, with no key press needed.
    ''' </summary>
    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        If MatrizExportarSefaz = False Then
            ' ExternalException, which Clipboard raises when it cannot open the clipboard, is
            ' swallowed so that deactivation never shows an error; any other exception type is not
            ' caught here.
            Try
                Clipboard.Clear()
                Application.DoEvents()
                Clipboard.SetDataObject("copia_não_autorizada")
                Application.DoEvents()
            Catch ex As System.Runtime.InteropServices.ExternalException
            End Try
        End If
    End Sub

End Class
