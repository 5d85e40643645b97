''' <summary>
''' The CONTMATIC (DOC FISCAL) file of frmIntFisc: for every month from PeriodoDe to PeriodoAte the
''' procedure (Procedure) returns the fiscal documents of the inbox, filtered by operation
''' (IND_OPER: "0" entries, "1" exits, empty both) and by the document type chosen on the screen;
''' each returned row becomes one line of the month's file, its columns in order between "|", as
''' the procedure lays them out. The caller fills the public fields first.
''' </summary>
Public Class Contmatic

    Public Procedure As String = ""
    Public ConnectionString As String = ""
    Public IND_OPER As String = ""
    Public PeriodoDe As Date
    Public PeriodoAte As Date
    Public CaixaEntrada As String = ""
    Public CaixaEntradaUF As String = ""
    Public Caminho As String = ""
    Public Apelido As String = ""
    Public cmbTipoDocumento As ComboBox
    Public MySettingsConnectionStringMYGASGER As String = ""
    Public MySettingsUsuarioLogin As String = ""
    Public TSPED As String = "N"

    ''' <summary>One line of the file: the row's values between "|", dates as ddMMyyyy, amounts with a comma.</summary>
    Public Shared Function LinhaContmatic(ByVal Linha As DataRow) As String
        Dim Texto As String = "|"
        For Each Coluna As DataColumn In Linha.Table.Columns
            Dim Valor As Object = Linha(Coluna)
            If IsDBNull(Valor) Then
                Texto &= "|"
            ElseIf TypeOf Valor Is Date Then
                Texto &= Format(CDate(Valor), "ddMMyyyy") & "|"
            ElseIf TypeOf Valor Is Decimal Or TypeOf Valor Is Double Or TypeOf Valor Is Single Then
                Texto &= Format(CDec(Valor), "0.00").Replace(".", ",") & "|"
            Else
                Texto &= Valor.ToString.Trim.Replace("|", " ") & "|"
            End If
        Next
        Return Texto
    End Function

    ''' <summary>The file of one month: Caminho + CONTMATIC_&lt;Apelido&gt;_&lt;yyyyMM&gt;_&lt;CaixaEntrada&gt;.TXT.</summary>
    Public Function NomeArquivo(ByVal Mes As Date) As String
        Return Caminho & "CONTMATIC_" & Apelido.Trim & "_" & Format(Mes, "yyyyMM") & "_" & CaixaEntrada.Trim & ".TXT"
    End Function

    Public Sub GerarCONTMATIC(ByRef ProgressBar As ToolStripProgressBar, ByRef Label As Label)
        Dim Mes As New Date(PeriodoDe.Year, PeriodoDe.Month, 1)
        Dim Ultimo As New Date(PeriodoAte.Year, PeriodoAte.Month, 1)
        Dim TipoDocumento As String = If(cmbTipoDocumento Is Nothing, "", cmbTipoDocumento.Text.Trim)
        Dim Gerados As New List(Of String)

        Try
            Using DB As New OleDb.OleDbConnection(ConnectionString)
                DB.Open()
                While Mes <= Ultimo
                    Label.Text = "Status: Gerando CONTMATIC " & Format(Mes, "MM/yyyy")
                    System.Windows.Forms.Application.DoEvents()

                    Dim Dados As New DataSet
                    Using cmd As New OleDb.OleDbCommand("EXEC " & Procedure & " ?, ?, ?, ?, ?, ?", DB)
                        cmd.CommandTimeout = 0
                        cmd.Parameters.AddWithValue("@CaixaEntrada", CaixaEntrada)
                        cmd.Parameters.AddWithValue("@Ano", Format(Mes, "yyyy"))
                        cmd.Parameters.AddWithValue("@Mes", Format(Mes, "MM"))
                        cmd.Parameters.AddWithValue("@IND_OPER", IND_OPER)
                        cmd.Parameters.AddWithValue("@TipoDocumento", TipoDocumento)
                        cmd.Parameters.AddWithValue("@UF", CaixaEntradaUF)
                        Using da As New OleDb.OleDbDataAdapter(cmd)
                            da.Fill(Dados)
                        End Using
                    End Using

                    Dim Arquivo As String = NomeArquivo(Mes)
                    If System.IO.File.Exists(Arquivo) Then System.IO.File.Delete(Arquivo)
                    Dim Linhas As New List(Of String)
                    For Each Tabela As DataTable In Dados.Tables
                        For Each Linha As DataRow In Tabela.Rows
                            Linhas.Add(LinhaContmatic(Linha))
                        Next
                    Next
                    ProgressBar.Visible = True
                    ProgressBar.Maximum = Math.Max(Linhas.Count, 1)
                    ProgressBar.Value = 0
                    System.IO.File.WriteAllLines(Arquivo, Linhas, System.Text.Encoding.Default)
                    ProgressBar.Value = ProgressBar.Maximum
                    Gerados.Add(Arquivo)
                    Mes = Mes.AddMonths(1)
                End While
            End Using

            If TSPED = "S" Then
                Dim Malote As New TORROREXFuncoes.TSPEDMalote(MySettingsConnectionStringMYGASGER, ConnectionString)
                Malote.ProcessarMaloteEntrega(CaixaEntrada, Format(PeriodoAte, "yyyy"), Format(PeriodoAte, "MM"), "CONTMATIC", "", MySettingsUsuarioLogin)
            End If
            Label.Text = ""
            MsgBox("Arquivo(s) Gerado(s):" & vbCrLf & String.Join(vbCrLf, Gerados), MsgBoxStyle.Information, "MENSAGEM")
        Catch ex As Exception
            If TSPED = "S" Then
                Dim Malote As New TORROREXFuncoes.TSPEDMalote(MySettingsConnectionStringMYGASGER, ConnectionString)
                Malote.ProcessarMaloteEntrega(CaixaEntrada, Format(PeriodoAte, "yyyy"), Format(PeriodoAte, "MM"), "CONTMATIC", ex.ToString, MySettingsUsuarioLogin)
            End If
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            ProgressBar.Visible = False
        End Try
    End Sub

End Class
