' Saves the rows of two grids on this form into database tables over OleDb: IBPT tax rates by NCM
' code, UF, EX and start date go into EFDMatrizNCMIBPT2, and old-to-new referential mappings by
' EAN go into EFDGestaoNCM. Each save method opens its own connection and walks its grid row by
' row. It builds every SQL statement as text, and each value goes in through Parametro, which
' appends a positional parameter and returns its "?" placeholder. Parameters are cleared before
' each statement and must be added in placeholder order. Both methods drive the shared
' ProgressBar1 and lblUltimoRegistro and report errors by message box.
Imports System.Data.OleDb

Partial Public Class TORROREXMatrizImpostos_TIPI2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Supplies MyVal, used to screen the Municipal rate, and SQLDecimal, whose result is written
    ''' straight into the SQL text for each rate rather than through a parameter, so it adds no
    ''' placeholder.
    ''' </summary>
    Dim Funcoes As TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' Only read by the ElseIf that leads to the UPDATE branch in SalvarEFDMatrizNCMIBPT.
    ''' </summary>
    Dim OrigemPlanilha As Boolean
    ''' <summary>
    ''' Shared by both save methods: reset to zero with Maximum set to the grid's row count, stepped
    ''' once per written row, and hidden again in Finally.
    ''' </summary>
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents lblUltimoRegistro As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' Source of SalvarEFDMatrizNCMIBPT, read by the column names Codigo, UF, EX, Descricao,
    ''' NacionalFederal, ImportadosFederal, Estadual, Municipal, VigenciaInicio and VigenciaFim.
    ''' </summary>
    Friend WithEvents dgvEFDMatrizNCMIBPT2 As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Source of SalvarEFDGestaoNCM, read by the column names EAN, REFERENCIAL_DE,
    ''' REFERENCIAL_PARA, DATA_INICIO and DATA_FIM.
    ''' </summary>
    Friend WithEvents dgvEFDGestaoNCM As System.Windows.Forms.DataGridView

    'EFD MATRIZ NCMIBPT
    Public Function SalvarEFDMatrizNCMIBPT() As Boolean
        Dim Cn As New OleDbConnection
        Dim oCMD As New OleDbCommand
        Dim tDataReader As OleDbDataReader
        Dim vSQL As String = ""
        Dim Executou As Boolean = False
        Dim X As Integer
        Dim VigenciaExcluir As String
        Try
            Cn.ConnectionString = Diversos.ConnectionStringDB2
            oCMD.Connection = Cn
            If Cn.State = ConnectionState.Closed Then Cn.Open()
            Me.ProgressBar1.Minimum = 0
            Me.ProgressBar1.Value = 0
            Me.ProgressBar1.Maximum = Me.dgvEFDMatrizNCMIBPT2.Rows.Count
            Me.ProgressBar1.Visible = True
            Me.lblUltimoRegistro.Visible = True
            Dim contRegistros As Integer = 0
            oCMD.Parameters.Clear()
            vSQL = "SELECT COUNT(Vigenciainicio) AS VIGENCIAS from EFDMatrizNCMIBPT2 "
            ' The UF of the first row alone decides which vigência is pruned; an empty grid makes
            ' Rows(0) throw, which the generic Catch reports before anything is written. Grouping
            ' by Vigenciainicio returns one row per distinct start date, so counting rows counts
            ' distinct dates.
            vSQL += " WHERE  UF = " & Parametro(oCMD, Me.dgvEFDMatrizNCMIBPT2.Rows(0).Cells("UF").Value.ToString().Trim())
            vSQL += " group by Vigenciainicio"
            oCMD.CommandText = vSQL
            tDataReader = oCMD.ExecuteReader()
            Do While tDataReader.Read
                contRegistros += 1
            Loop
            tDataReader.Close()
            ' With two or more start dates stored for this UF, every row of the earliest one is
            ' deleted. Example: rows starting 2023-01-01 and 2023-07-01 give a count of 2, MIN
            ' returns 2023-01-01, and that vigência is removed before the grid rows are saved.
            If contRegistros > 1 Then
                VigenciaExcluir = ""
                oCMD.Parameters.Clear()
                vSQL = "SELECT MIN(Vigenciainicio) AS VIGENCIA from EFDMatrizNCMIBPT2 "
                vSQL += " WHERE  UF = " & Parametro(oCMD, Me.dgvEFDMatrizNCMIBPT2.Rows(0).Cells("UF").Value.ToString().Trim())
                oCMD.CommandText = vSQL
                tDataReader = oCMD.ExecuteReader()
                Do While tDataReader.Read
                    ' MIN without GROUP BY yields a single row, formatted with date and time for
                    ' the DELETE's comparison.
                    VigenciaExcluir = Format(CDate(tDataReader("VIGENCIA")), "yyyy-MM-dd HH:mm:ss")
                Loop
                tDataReader.Close()
                oCMD.Parameters.Clear()
                vSQL = "DELETE EFDMatrizNCMIBPT2"
                vSQL += " WHERE  UF = " & Parametro(oCMD, Me.dgvEFDMatrizNCMIBPT2.Rows(0).Cells("UF").Value.ToString().Trim())
                vSQL += " AND    Vigenciainicio  = " & Parametro(oCMD, VigenciaExcluir)
                oCMD.CommandText = vSQL
                oCMD.ExecuteNonQuery()
            End If
            For X = 0 To dgvEFDMatrizNCMIBPT2.Rows.Count - 1
                ' Rows whose Municipal rate, as read by MyVal, is not zero are skipped entirely
                ' and not counted on the progress bar, so only rows with a zero Municipal rate are
                ' saved.
                If Funcoes.MyVal(Me.dgvEFDMatrizNCMIBPT2.Rows(X).Cells("Municipal").Value.ToString().Trim()) <> 0 Then Continue For
                oCMD.Parameters.Clear()
                vSQL = "SELECT * FROM EFDMatrizNCM"
                ' Codigo is split by position: characters 1-4 are Capitulo and 5-8 are Item, so
                ' "12345678" gives "1234" and "5678". Mid returns shorter or empty text for a
                ' short code instead of failing.
                vSQL += " WHERE Capitulo =" & Parametro(oCMD, Mid(Me.dgvEFDMatrizNCMIBPT2.Rows(X).Cells("Codigo").Value.ToString().Trim(), 1, 4))
                vSQL += " AND    Item    =" & Parametro(oCMD, Mid(Me.dgvEFDMatrizNCMIBPT2.Rows(X).Cells("Codigo").Value.ToString().Trim(), 5, 4))
                oCMD.CommandText = vSQL
                tDataReader = oCMD.ExecuteReader()
                ' A code absent from EFDMatrizNCM is skipped without a message. Such rows still
                ' let Executou end True and leave the progress bar short of its maximum.
                If tDataReader.Read = False Then
                    tDataReader.Close()
                Else
                    tDataReader.Close()
                    Dim vAcao As String = "I"
                    oCMD.Parameters.Clear()
                    ' Returns the literal 'A' when a row with the same Capitulo, Item, UF, EX and
                    ' start date exists; otherwise vAcao keeps "I" and the row is inserted.
                    vSQL = "SELECT Acao= 'A' FROM EFDMatrizNCMIBPT2"
                    vSQL += " WHERE Capitulo         =" & Parametro(oCMD, Mid(Me.dgvEFDMatrizNCMIBPT2.Rows(X).Cells("Codigo").Value.ToString().Trim(), 1, 4))
                    vSQL += " AND    Item            =" & Parametro(oCMD, Mid(Me.dgvEFDMatrizNCMIBPT2.Rows(X).Cells("Codigo").Value.ToString().Trim(), 5, 4))
                    vSQL += " AND    UF              =" & Parametro(oCMD, Me.dgvEFDMatrizNCMIBPT2.Rows(X).Cells("UF").Value.ToString().Trim())
                    ' A numeric nonzero EX is padded to three digits ("7" becomes "007"); zero or
                    ' non-numeric text, including empty, is used as typed. The INSERT and UPDATE
                    ' apply the same rule, so all three statements build the key alike.
                    If Val(Me.dgvEFDMatrizNCMIBPT2.Rows(X).Cells("EX").Value.ToString().Trim()) <> 0 Then
                        vSQL += " AND    EX =" & Parametro(oCMD, Format(Val(Me.dgvEFDMatrizNCMIBPT2.Rows(X).Cells("EX").Value.ToString().Trim()), "000"))
                    Else
                        vSQL += " AND    EX =" & Parametro(oCMD, Me.dgvEFDMatrizNCMIBPT2.Rows(X).Cells("EX").Value.ToString().Trim())
                    End If
                    ' The lookup compares the start date without a time part, while the INSERT and
                    ' UPDATE pass it with " 00:00".
                    vSQL += " AND    VigenciaInicio  = " & Parametro(oCMD, Format(CDate(Me.dgvEFDMatrizNCMIBPT2.Rows(X).Cells("VigenciaInicio").Value.ToString().Trim()), "yyyy-MM-dd"))
                    oCMD.CommandText = vSQL
                    tDataReader = oCMD.ExecuteReader()
                    If tDataReader.Read = True Then
                        vAcao = tDataReader("Acao").ToString().Trim()
                    End If
                    tDataReader.Close()
                    If vAcao = "I" Then
                        oCMD.Parameters.Clear()
                        vSQL = "INSERT EFDMatrizNCMIBPT2 ("
                        vSQL += "Capitulo,"
                        vSQL += "Item,"
                        vSQL += "Descricao,"
                        vSQL += "EX,"
                        vSQL += "UF,"
                        vSQL += "AliqIBPTFedNac,"
                        vSQL += "AliqIBPTFedImp,"
                        vSQL += "AliqIBPTEst,"
                        vSQL += "AliqIBPTMun,"
                        vSQL += "VigenciaInicio,"
                        vSQL += "VigenciaFinal"
                        vSQL += ") VALUES ("
                        ' Values are added in the same order as the column list above, since each
                        ' Parametro call takes the next positional slot.
                        vSQL += Parametro(oCMD, Mid(Me.dgvEFDMatrizNCMIBPT2.Rows(X).Cells("Codigo").Value.ToString().Trim(), 1, 4)) & ","  '"Capitulo,"
                        vSQL += Parametro(oCMD, Mid(Me.dgvEFDMatrizNCMIBPT2.Rows(X).Cells("Codigo").Value.ToString().Trim(), 5, 4)) & ","  '"Item,"
                        vSQL += Parametro(oCMD, Me.dgvEFDMatrizNCMIBPT2.Rows(X).Cells("Descricao").Value.ToString().Trim()) & ","  '"Descricao,"
                        If Val(Me.dgvEFDMatrizNCMIBPT2.Rows(X).Cells("EX").Value.ToString().Trim()) <> 0 Then
                            vSQL += Parametro(oCMD, Format(Val(Me.dgvEFDMatrizNCMIBPT2.Rows(X).Cells("EX").Value.ToString().Trim()), "000")) & ","
                        Else
                            vSQL += Parametro(oCMD, Me.dgvEFDMatrizNCMIBPT2.Rows(X).Cells("EX").Value.ToString().Trim()) & ","  '"EX,"
                        End If
                        vSQL += Parametro(oCMD, Me.dgvEFDMatrizNCMIBPT2.Rows(X).Cells("UF").Value.ToString().Trim()) & ","  '"UF,"
                        vSQL += Funcoes.SQLDecimal(Me.dgvEFDMatrizNCMIBPT2.Rows(X).Cells("NacionalFederal").Value.ToString().Trim()) & ","  '"AliqIBPTFedNac,"
                        vSQL += Funcoes.SQLDecimal(Me.dgvEFDMatrizNCMIBPT2.Rows(X).Cells("ImportadosFederal").Value.ToString().Trim()) & ","  '"AliqIBPTFedImp,"
                        vSQL += Funcoes.SQLDecimal(Me.dgvEFDMatrizNCMIBPT2.Rows(X).Cells("Estadual").Value.ToString().Trim()) & ","  '"AliqIBPTEst,"
                        vSQL += Funcoes.SQLDecimal(Me.dgvEFDMatrizNCMIBPT2.Rows(X).Cells("Municipal").Value.ToString().Trim()) & ","  '"AliqIBPTMun,"
                        ' The start is stored at 00:00 and the end at 23:59, so the vigência spans
                        ' both whole days; CDate throws on text that is not a date, ending the
                        ' save through the Catch.
                        vSQL += Parametro(oCMD, Format(CDate(Me.dgvEFDMatrizNCMIBPT2.Rows(X).Cells("VigenciaInicio").Value.ToString().Trim()), "yyyy-MM-dd") & " 00:00") & ","  '"VigenciaInicio,"
                        vSQL += Parametro(oCMD, Format(CDate(Me.dgvEFDMatrizNCMIBPT2.Rows(X).Cells("VigenciaFim").Value.ToString().Trim()), "yyyy-MM-dd") & " 23:59")  '"VigenciaFinal"
                        vSQL += ")"
                    ElseIf vAcao = "A" Or OrigemPlanilha Then
                        oCMD.Parameters.Clear()
                        vSQL = "UPDATE EFDMatrizNCMIBPT2 SET "
                        vSQL += "AliqIBPTFedNac      =" & Funcoes.SQLDecimal(Me.dgvEFDMatrizNCMIBPT2.Rows(X).Cells("NacionalFederal").Value.ToString().Trim()) & ","
                        vSQL += "AliqIBPTFedImp      =" & Funcoes.SQLDecimal(Me.dgvEFDMatrizNCMIBPT2.Rows(X).Cells("ImportadosFederal").Value.ToString().Trim()) & ","
                        vSQL += "AliqIBPTEst         =" & Funcoes.SQLDecimal(Me.dgvEFDMatrizNCMIBPT2.Rows(X).Cells("Estadual").Value.ToString().Trim()) & ","
                        vSQL += "AliqIBPTMun         =" & Funcoes.SQLDecimal(Me.dgvEFDMatrizNCMIBPT2.Rows(X).Cells("Municipal").Value.ToString().Trim()) & ","
                        vSQL += "Descricao           =" & Parametro(oCMD, Me.dgvEFDMatrizNCMIBPT2.Rows(X).Cells("Descricao").Value.ToString().Trim())
                        vSQL += " WHERE  Capitulo    =" & Parametro(oCMD, Mid(Me.dgvEFDMatrizNCMIBPT2.Rows(X).Cells("Codigo").Value.ToString().Trim(), 1, 4))
                        vSQL += " AND    Item        =" & Parametro(oCMD, Mid(Me.dgvEFDMatrizNCMIBPT2.Rows(X).Cells("Codigo").Value.ToString().Trim(), 5, 4))
                        ' Here the start date carries " 00:00", the same form the INSERT stores.
                        vSQL += " AND VigenciaInicio = " & Parametro(oCMD, Format(CDate(Me.dgvEFDMatrizNCMIBPT2.Rows(X).Cells("VigenciaInicio").Value.ToString().Trim()), "yyyy-MM-dd") & " 00:00")
                        If Val(Me.dgvEFDMatrizNCMIBPT2.Rows(X).Cells("EX").Value.ToString().Trim()) <> 0 Then
                            vSQL += " AND EX = " & Parametro(oCMD, Format(Val(Me.dgvEFDMatrizNCMIBPT2.Rows(X).Cells("EX").Value.ToString().Trim()), "000"))
                        Else
                            vSQL += " AND EX = " & Parametro(oCMD, Me.dgvEFDMatrizNCMIBPT2.Rows(X).Cells("EX").Value.ToString().Trim())
                        End If
                        vSQL += " AND UF =" & Parametro(oCMD, Me.dgvEFDMatrizNCMIBPT2.Rows(X).Cells("UF").Value.ToString().Trim())
                    End If
                    oCMD.CommandText = vSQL
                    oCMD.ExecuteNonQuery()
                    ' Counts only rows that reached a write; the label shows the eight code
                    ' characters and the grid index.
                    Me.ProgressBar1.Value += 1
                    Me.lblUltimoRegistro.Text = "Último NCM : " & Mid(Me.dgvEFDMatrizNCMIBPT2.Rows(X).Cells("Codigo").Value.ToString().Trim(), 1, 4) & Mid(Me.dgvEFDMatrizNCMIBPT2.Rows(X).Cells("Codigo").Value.ToString().Trim(), 5, 4) & "  - Linha: " & Str(X)
                    ' Lets the form process pending messages so the bar and label repaint while
                    ' the loop keeps the UI thread busy.
                    Application.DoEvents()
                End If
            Next
            Executou = True
        Catch OleDbEx As OleDbException
            MsgBox("Mensagem do Banco de Dados: " & OleDbEx.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch Ex As Exception
            MsgBox("Mensagem: " & Ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            ' Runs on success and failure alike, so the connection is closed and the progress
            ' controls are hidden however the method ends.
            If Cn.State = System.Data.ConnectionState.Open Then Cn.Close()
            ' This message appears only when every row was saved, as the returned Executou
            ' also tells.
            If Executou Then MsgBox("Processamento Concluido com Sucesso", MsgBoxStyle.Information, "MENSAGEM")
            Me.ProgressBar1.Visible = False
            Me.lblUltimoRegistro.Visible = False
        End Try
        Return Executou
    End Function
    'EFD GESTAO NCM
    Public Function SalvarEFDGestaoNCM() As Boolean
        Dim Cn As New OleDbConnection
        Dim oCMD As New OleDbCommand
        Dim vSQL As String = ""
        Dim Executou As Boolean = False
        Dim X As Integer
        Try
            Cn.ConnectionString = Diversos.ConnectionStringDB2
            oCMD.Connection = Cn
            If Cn.State = ConnectionState.Closed Then Cn.Open()
            Me.ProgressBar1.Minimum = 0
            Me.ProgressBar1.Value = 0
            Me.ProgressBar1.Maximum = Me.dgvEFDGestaoNCM.Rows.Count
            Me.ProgressBar1.Visible = True
            Me.lblUltimoRegistro.Visible = True
            For X = 0 To dgvEFDGestaoNCM.Rows.Count - 1
                oCMD.Parameters.Clear()
                vSQL = "DELETE EFDGestaoNCM"
                vSQL += " WHERE  EAN = " & Parametro(oCMD, Me.dgvEFDGestaoNCM.Rows(X).Cells("EAN").Value.ToString().Trim())
                ' REFERENCIAL_DE needs at least eight characters: Substring(0, 4) and Substring(4,
                ' 4) take "1234" and "5678" from "12345678". Shorter text throws
                ' ArgumentOutOfRangeException and stops the loop with earlier rows already saved.
                vSQL += " and  capitulo_Ant = " & Parametro(oCMD, Me.dgvEFDGestaoNCM.Rows(X).Cells("REFERENCIAL_DE").Value.ToString().Trim.Substring(0, 4))
                vSQL += " and  item_Ant = " & Parametro(oCMD, Me.dgvEFDGestaoNCM.Rows(X).Cells("REFERENCIAL_DE").Value.ToString().Trim.Substring(4, 4))
                vSQL += " and  ProdutoReferencialSPED_Ant = " & Parametro(oCMD, Me.dgvEFDGestaoNCM.Rows(X).Cells("REFERENCIAL_DE").Value.ToString().Trim)
                ' Matched on the date alone, while the INSERT stores it with " 00:00".
                vSQL += " and  DataInicioVigencia = " & Parametro(oCMD, Format(CDate(Me.dgvEFDGestaoNCM.Rows(X).Cells("DATA_INICIO").Value.ToString().Trim()), "yyyy-MM-dd"))
                oCMD.CommandText = vSQL
                oCMD.ExecuteNonQuery()
                oCMD.Parameters.Clear()
                vSQL = "INSERT EFDGestaoNCM ("
                vSQL += "EAN,"
                vSQL += "capitulo_Ant,"
                vSQL += "item_Ant,"
                vSQL += "ProdutoReferencialSPED_Ant,"
                vSQL += "capitulo,"
                vSQL += "item,"
                vSQL += "ProdutoReferencialSPED,"
                vSQL += "DataInicioVigencia,"
                vSQL += "DataFimVigencia,"
                vSQL += "Usuario,"
                vSQL += "DataInclusao"
                vSQL += ") VALUES ("
                vSQL += Parametro(oCMD, Me.dgvEFDGestaoNCM.Rows(X).Cells("EAN").Value.ToString().Trim()) & ","  '"EAN,"
                vSQL += Parametro(oCMD, Me.dgvEFDGestaoNCM.Rows(X).Cells("REFERENCIAL_DE").Value.ToString().Trim.Substring(0, 4)) & ","  '"capitulo_Ant,"
                vSQL += Parametro(oCMD, Me.dgvEFDGestaoNCM.Rows(X).Cells("REFERENCIAL_DE").Value.ToString().Trim.Substring(4, 4)) & ","  '"item_Ant,"
                vSQL += Parametro(oCMD, Me.dgvEFDGestaoNCM.Rows(X).Cells("REFERENCIAL_DE").Value.ToString().Trim()) & ","  '"ProdutoReferencialSPED_Ant,"
                ' The new referential is split the same way as the old one and has the same
                ' eight-character requirement.
                vSQL += Parametro(oCMD, Me.dgvEFDGestaoNCM.Rows(X).Cells("REFERENCIAL_PARA").Value.ToString().Trim.Substring(0, 4)) & ","  '"capitulo,"
                vSQL += Parametro(oCMD, Me.dgvEFDGestaoNCM.Rows(X).Cells("REFERENCIAL_PARA").Value.ToString().Trim.Substring(4, 4)) & ","  '"item,"
                vSQL += Parametro(oCMD, Me.dgvEFDGestaoNCM.Rows(X).Cells("REFERENCIAL_PARA").Value.ToString().Trim()) & ","  '"ProdutoReferencialSPED,"
                vSQL += Parametro(oCMD, Format(CDate(Me.dgvEFDGestaoNCM.Rows(X).Cells("DATA_INICIO").Value.ToString().Trim()), "yyyy-MM-dd") & " 00:00") & ","  '"DataInicioVigencia,"
                vSQL += Parametro(oCMD, Format(CDate(Me.dgvEFDGestaoNCM.Rows(X).Cells("DATA_FIM").Value.ToString().Trim()), "yyyy-MM-dd") & " 23:59") & ","  '"DataFimVigencia,"
                ' The user comes from application settings, and DataInclusao is set by the
                ' database server's GETDATE() rather than the client clock.
                vSQL += Parametro(oCMD, My.Settings.UsuarioLogin) & ","  '"Usuario,"
                vSQL += "GETDATE()"  'DataInclusao,
                vSQL += ")"
                oCMD.CommandText = vSQL
                oCMD.ExecuteNonQuery()
                Me.ProgressBar1.Value += 1
                Me.lblUltimoRegistro.Text = "Último Referencial De : " & Me.dgvEFDGestaoNCM.Rows(X).Cells("REFERENCIAL_DE").Value.ToString().Trim() & "  - Linha: " & Str(X)
                Application.DoEvents()
            Next
            Executou = True
        Catch OleDbEx As OleDbException
            MsgBox("Mensagem do Banco de Dados: " & OleDbEx.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch Ex As Exception
            MsgBox("Mensagem: " & Ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If Cn.State = System.Data.ConnectionState.Open Then Cn.Close()
            If Executou Then MsgBox("Processamento Concluido com Sucesso", MsgBoxStyle.Information, "MENSAGEM")
            Me.ProgressBar1.Visible = False
            Me.lblUltimoRegistro.Visible = False
        End Try
        Return Executou
    End Function

    Private Function Parametro(ByVal Comando As OleDbCommand, ByVal Valor As String) As String
        Comando.Parameters.AddWithValue("@p" & Comando.Parameters.Count.ToString(), Valor)
        Return "?"
    End Function
End Class
