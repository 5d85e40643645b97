' Loads fixed-width records in the layout stored for model "ECF" and shows each record type in its
' own grid on the form. MontaECF first reads the layout rows into parallel arrays, then builds one
' DataTable per record type with columns c1..cN plus SeqRegistro. It fills those tables either
' from the RFDRegistros rows matching the form's identification fields or, when ArquivoFonte names
' a file, from that file line by line. The first three characters of each record choose the table,
' and each layout entry cuts one field out of the record by start and length. Finally it binds the
' tables to the grids, titles and styles the columns, hands the layout arrays to
' GuardaLeiauteColunas and selects a tab, while also resetting and refilling the form-level
' MfAdicional, ModeloECF, NroUsuario and txtEAD.Text.
Imports System.Data.SqlClient
Imports TORROREXFuncoes.Funcoes
Imports HtmlAgilityPack
Imports System.Data
Imports System.Data.OleDb
Imports System.Linq
Imports System.IO
Imports System.Text

Partial Public Class frm05
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds all eleven grids from scratch on every call. ArquivoFonte must not be Nothing,
    ''' because it is trimmed before the mode is chosen. In database mode DataMovimento and
    ''' DataMovimentoAte must convert with CDate; otherwise the general Catch shows the message and
    ''' no grid is rebound.
    ''' </summary>
    Sub MontaECF()

        ' Parallel arrays describing the layout: index n holds one field's type, column number,
        ' title, length, start, end, format and mask across all eight arrays. Index 0 is never
        ' filled, so every loop over them runs from 1 to UBound.
        Dim Tipo(), Coluna(), Descricao(), Tamanho(), Inicio(), fim(), Formato(), Mascara() As String
        Dim Comando As String
        Dim Sequencia As Integer
        Dim rc As OleDbDataReader

        ' The E13 buttons are hidden in both modes. The E02 and E12 buttons are hidden only in
        ' file mode, further down.
        btnNovoE13.Visible = False
        btnSalvarE13.Visible = False

        Dim cnn As New OleDbConnection()
        Dim cmd As New OleDbCommand

        cnn.ConnectionString = My.Settings.ConnectionStringDB
        cmd.Connection = cnn

        ' Cleared first so values from an earlier load do not survive when the new data has no E02
        ' or EAD record.
        MfAdicional = ""
        ModeloECF = ""
        NroUsuario = ""
        txtEAD.Text = ""

        ' Sizing each array to the single slot 0 makes UBound 0 when the layout query returns no
        ' rows, so every For 1 To UBound loop is skipped and the tables get only SeqRegistro.
        ReDim Preserve Tipo(0)
        ReDim Preserve Coluna(0)
        ReDim Preserve Descricao(0)
        ReDim Preserve Tamanho(0)
        ReDim Preserve Inicio(0)
        ReDim Preserve fim(0)
        ReDim Preserve Formato(0)
        ReDim Preserve Mascara(0)

        Try
            If cnn.State = ConnectionState.Closed Then
                cnn.Open()
            End If

            ' Ordering by Tipo then Coluna keeps each type's fields together and in column order.
            ' The column-creation loop and the field-cutting loop both rely on that order.
            Comando = "select * from RFDLayOut (nolock)"
            Comando = Comando & " where modelo = " & aspas("ECF")

            Comando = Comando & " order by Tipo,Coluna"

            cmd.Connection = cnn
            cmd.CommandText = Comando
            rc = cmd.ExecuteReader()
            Sequencia = 0
            ' Every row read grows all eight arrays by one slot and fills slot Sequencia, so n
            ' layout rows give UBound n. For example, the third row lands in index 3.
            Do While rc.Read()
                Sequencia = Sequencia + 1
                ReDim Preserve Tipo(Sequencia)
                ReDim Preserve Coluna(Sequencia)
                ReDim Preserve Descricao(Sequencia)
                ReDim Preserve Tamanho(Sequencia)
                ReDim Preserve Inicio(Sequencia)
                ReDim Preserve fim(Sequencia)
                ReDim Preserve Formato(Sequencia)
                ReDim Preserve Mascara(Sequencia)
                Tipo(Sequencia) = rc.Item("Tipo").ToString.Trim
                Coluna(Sequencia) = rc.Item("Coluna").ToString.Trim
                ' Proper case turns a description such as "NUMERO DO ITEM" into "Numero Do Item",
                ' which later becomes the grid header text.
                Descricao(Sequencia) = StrConv(rc.Item("Descricao").ToString.Trim, vbProperCase)
                Tamanho(Sequencia) = rc.Item("Tamanho").ToString.Trim
                Inicio(Sequencia) = rc.Item("Inicio").ToString.Trim
                fim(Sequencia) = rc.Item("fim").ToString.Trim
                Formato(Sequencia) = rc.Item("Formato").ToString.Trim
                Mascara(Sequencia) = rc.Item("Mascara").ToString.Trim
            Loop

            ' The second query reuses the same command and connection, so this reader has to be
            ' closed before that query runs.
            rc.Close()

            ' Only these eleven record types get a table. Layout rows or records of any other type
            ' are read but never shown.
            Dim Tabela00 = New DataTable("Tabela00")
            Dim Tabela01 = New DataTable("Tabela01")
            Dim Tabela02 = New DataTable("Tabela02")

            Dim Tabela12 = New DataTable("Tabela12")
            Dim Tabela13 = New DataTable("Tabela13")
            Dim Tabela14 = New DataTable("Tabela14")
            Dim Tabela15 = New DataTable("Tabela15")
            Dim Tabela16 = New DataTable("Tabela16")
            Dim Tabela19 = New DataTable("Tabela19")
            Dim Tabela20 = New DataTable("Tabela20")
            Dim Tabela21 = New DataTable("Tabela21")
            Dim ColumnName As String
            Dim Titulo As String

            ' Adds one column per layout entry of a known type, named by position within its own
            ' table. For example, three E01 entries create c1, c2 and c3 in Tabela01 in Coluna
            ' order. Titulo is not used in this loop.
            For n = 1 To UBound(Tipo)
                Dim Opcao As String = Tipo(n)
                Titulo = Descricao(n)
                If Opcao = "E00" Then
                    ColumnName = "c" & Trim(Tabela00.Columns.Count + 1)
                    Tabela00.Columns.Add(ColumnName)
                ElseIf Opcao = "E01" Then
                    ColumnName = "c" & Trim(Tabela01.Columns.Count + 1)
                    Tabela01.Columns.Add(ColumnName)
                ElseIf Opcao = "E02" Then
                    ColumnName = "c" & Trim(Tabela02.Columns.Count + 1)
                    Tabela02.Columns.Add(ColumnName)
                ElseIf Opcao = "E12" Then
                    ColumnName = "c" & Trim(Tabela12.Columns.Count + 1)
                    Tabela12.Columns.Add(ColumnName)
                ElseIf Opcao = "E13" Then
                    ColumnName = "c" & Trim(Tabela13.Columns.Count + 1)
                    Tabela13.Columns.Add(ColumnName)
                ElseIf Opcao = "E14" Then
                    ColumnName = "c" & Trim(Tabela14.Columns.Count + 1)
                    Tabela14.Columns.Add(ColumnName)
                ElseIf Opcao = "E15" Then
                    ColumnName = "c" & Trim(Tabela15.Columns.Count + 1)
                    Tabela15.Columns.Add(ColumnName)
                ElseIf Opcao = "E16" Then
                    ColumnName = "c" & Trim(Tabela16.Columns.Count + 1)
                    Tabela16.Columns.Add(ColumnName)
                ElseIf Opcao = "E19" Then
                    ColumnName = "c" & Trim(Tabela19.Columns.Count + 1)
                    Tabela19.Columns.Add(ColumnName)
                ElseIf Opcao = "E20" Then
                    ColumnName = "c" & Trim(Tabela20.Columns.Count + 1)
                    Tabela20.Columns.Add(ColumnName)
                ElseIf Opcao = "E21" Then
                    ColumnName = "c" & Trim(Tabela21.Columns.Count + 1)
                    Tabela21.Columns.Add(ColumnName)
                End If

            Next

            ' SeqRegistro is added after all layout columns, so it is always the last column.
            ' Field indexes Campo - 1 never reach it, and the read-only setting further down finds
            ' it as the grid's last column.
            Tabela00.Columns.Add("SeqRegistro")
            Tabela01.Columns.Add("SeqRegistro")
            Tabela02.Columns.Add("SeqRegistro")
            Tabela12.Columns.Add("SeqRegistro")
            Tabela13.Columns.Add("SeqRegistro")
            Tabela14.Columns.Add("SeqRegistro")
            Tabela15.Columns.Add("SeqRegistro")
            Tabela16.Columns.Add("SeqRegistro")
            Tabela19.Columns.Add("SeqRegistro")
            Tabela20.Columns.Add("SeqRegistro")
            Tabela21.Columns.Add("SeqRegistro")

            ' Gives row an initial value so it is never Nothing. A record whose type matches none
            ' of the branches below keeps whatever row was assigned before, but nothing is written
            ' into it or added.
            Dim row As DataRow = Tabela00.NewRow()

            ' An empty ArquivoFonte means the records come from the database. Otherwise they are
            ' read from the named file.
            If ArquivoFonte.Trim().Length = 0 Then

                ' OleDb binds the ? markers by position, so the AddWithValue calls must stay in
                ' the same order as the markers in the text. The parameter names do not decide the
                ' binding.
                Comando = "select * from RFDRegistros (nolock)"
                Comando = Comando & " where identificacao = ?"
                ' Concatenating "" turns a Nothing field into an empty string, so a parameter
                ' value is always supplied.
                cmd.Parameters.AddWithValue("@Identificacao", Identificacao & "")
                Comando = Comando & " and   Modelo = ?"
                cmd.Parameters.AddWithValue("@Modelo", Modelo & "")
                Comando = Comando & " and   NroFabricacao = ?"
                cmd.Parameters.AddWithValue("@NroFabricacao", NroFabricacao & "")
                Comando = Comando & " and   DataMovimento = ?"
                ' The dates are passed as yyyy/MM/dd text rather than as date values, so the
                ' comparison depends on how the column accepts that string.
                cmd.Parameters.AddWithValue("@DataMovimento", Format(CDate(DataMovimento), "yyyy/MM/dd"))
                Comando = Comando & " and   DataMovimentoAte = ?"
                cmd.Parameters.AddWithValue("@DataMovimentoAte", Format(CDate(DataMovimentoAte), "yyyy/MM/dd"))
                ' SeqRecepcao goes into the SQL text through SQLDecimal instead of being a bound
                ' parameter. It is the only filter built this way.
                Comando = Comando & " and   SeqRecepcao   = " & SQLDecimal(SeqRecepcao)

                ' Records enter the tables in SeqRegistro order, which is the row order shown in
                ' each grid.
                Comando = Comando & " order by SeqRegistro"

                cmd.Connection = cnn
                cmd.CommandText = Comando
                rc = cmd.ExecuteReader()

                Do While rc.Read()
                    ' The type is the first three characters of the stored record. A record
                    ' shorter than three characters throws, which the general Catch reports before
                    ' any grid is bound.
                    Dim Opcao As String = rc.Item("Registro").ToString.Substring(0, 3)
                    If Opcao = "E00" Then
                        row = Tabela00.NewRow()
                    ElseIf Opcao = "E01" Then
                        row = Tabela01.NewRow()
                    ElseIf Opcao = "E02" Then
                        row = Tabela02.NewRow()
                    ElseIf Opcao = "E12" Then
                        row = Tabela12.NewRow()
                    ElseIf Opcao = "E13" Then
                        row = Tabela13.NewRow()
                    ElseIf Opcao = "E14" Then
                        row = Tabela14.NewRow()
                    ElseIf Opcao = "E15" Then
                        row = Tabela15.NewRow()
                    ElseIf Opcao = "E16" Then
                        row = Tabela16.NewRow()
                    ElseIf Opcao = "E19" Then
                        row = Tabela19.NewRow()
                    ElseIf Opcao = "E20" Then
                        row = Tabela20.NewRow()
                    ElseIf Opcao = "E21" Then
                        row = Tabela21.NewRow()
                    ElseIf Opcao = "EAD" Then
                        ' EAD records have no layout fields to cut. The jump skips field parsing,
                        ' and the record is copied to txtEAD at the join point.
                        GoTo ProximoEAD
                    End If
                    ' The outer loop only finds the first layout entry for this type. The inner
                    ' loop then writes that entry and every later matching one. Exit For stops the
                    ' outer scan so the fields are not written a second time from a later starting
                    ' point.
                    For n = 1 To UBound(Tipo)
                        If Tipo(n) = Opcao Then
                            Dim Campo As Integer
                            Dim Conta As Integer
                            Dim Tam As Integer
                            Dim Frm As String
                            Dim Msk As String
                            Dim Vlr As String
                            For m = n To UBound(Tipo)
                                If Tipo(m) = Opcao Then
                                    ' Val turns the stored text into numbers. Text that is not
                                    ' numeric gives 0, and a Coluna of 0 would index row(-1) and
                                    ' throw.
                                    Campo = Val(Coluna(m))
                                    Tam = Val(Tamanho(m))
                                    Conta = Val(Inicio(m))
                                    Frm = Trim(Formato(m))
                                    Msk = Trim(Mascara(m))
                                    Vlr = ""
                                    ' Mid is 1-based. For example, Inicio 5 and Tamanho 3 take
                                    ' characters 5 to 7. If the record is shorter, Mid returns
                                    ' what remains, or an empty string when the start is past the
                                    ' end.
                                    Dim Valor As String = Mid(rc.Item("Registro"), Conta, Tam)
                                    ' X is stored trimmed, D and H are re-punctuated, and N is
                                    ' stored trimmed. Any other format code leaves Vlr empty, so
                                    ' that cell shows blank.
                                    If Frm = "X" Then
                                        Vlr = Trim(Valor)
                                    ElseIf Frm = "D" Then
                                        ' Expects eight characters laid out year, month, day and
                                        ' rewrites them as DD/MM/YYYY. A field shorter than eight
                                        ' characters makes Substring throw, which ends the whole
                                        ' load through the general Catch.
                                        Vlr = Valor.Substring(6, 2) & "/" & Valor.Substring(4, 2) & "/" & Valor.Substring(0, 4)
                                    ElseIf Frm = "H" Then
                                        ' Expects six digits. For example, 143005 becomes
                                        ' 14:30:05. Fewer than six characters throws the same way
                                        ' as a short date.
                                        Vlr = Valor.Substring(0, 2) & ":" & Valor.Substring(2, 2) & ":" & Valor.Substring(4, 2)
                                    ElseIf Frm = "N" Then
                                        ' Numeric fields are stored as the trimmed digits whether
                                        ' or not a mask is set, so the mask never changes the
                                        ' displayed value here.
                                        If Len(Trim(Msk)) = 0 Then
                                            Vlr = Trim(Valor)
                                        Else
                                            If (Opcao = "E15" And (Campo = 11 Or Campo = 13)) Then
                                                Vlr = Trim(Valor)
                                            Else
                                                Vlr = Trim(Valor)
                                            End If
                                        End If
                                    End If
                                    ' Coluna is 1-based and DataRow indexes are 0-based. For
                                    ' example, Coluna 3 writes index 2, which is c3 only if the
                                    ' type's Coluna values run 1, 2, 3 without gaps, matching the
                                    ' order in which the columns were created.
                                    row(Campo - 1) = Vlr
                                    If Opcao = "E02" Then
                                        ' These three values are cut from fixed positions in the
                                        ' raw record, not from the layout: character 24,
                                        ' characters 25 to 44, and characters 271 to 272. They are
                                        ' set again for every E02 field, and the last E02 record
                                        ' read wins. This happens only in database mode.
                                        MfAdicional = Mid(rc.Item("Registro"), 24, 1).Trim
                                        ModeloECF = Mid(rc.Item("Registro"), 25, 20).Trim
                                        NroUsuario = Mid(rc.Item("Registro"), 271, 2).Trim
                                    End If
                                End If
                            Next
                            Exit For
                        End If
                    Next
' Join point for all record types. Each recognised type gets its key and is appended to its table,
' and EAD goes to the text box.
ProximoEAD:
                    If Opcao = "E00" Then
                        ' SeqRegistro is copied from the database row, so each grid row carries
                        ' the stored record's own sequence number.
                        row("SeqRegistro") = rc.Item("SeqRegistro")
                        Tabela00.Rows.Add(row)
                    ElseIf Opcao = "E01" Then
                        row("SeqRegistro") = rc.Item("SeqRegistro")
                        Tabela01.Rows.Add(row)
                    ElseIf Opcao = "E02" Then
                        row("SeqRegistro") = rc.Item("SeqRegistro")
                        Tabela02.Rows.Add(row)
                    ElseIf Opcao = "E12" Then
                        row("SeqRegistro") = rc.Item("SeqRegistro")
                        Tabela12.Rows.Add(row)
                    ElseIf Opcao = "E13" Then
                        row("SeqRegistro") = rc.Item("SeqRegistro")
                        Tabela13.Rows.Add(row)
                    ElseIf Opcao = "E14" Then
                        row("SeqRegistro") = rc.Item("SeqRegistro")
                        Tabela14.Rows.Add(row)
                    ElseIf Opcao = "E15" Then
                        row("SeqRegistro") = rc.Item("SeqRegistro")
                        Tabela15.Rows.Add(row)
                    ElseIf Opcao = "E16" Then
                        row("SeqRegistro") = rc.Item("SeqRegistro")
                        Tabela16.Rows.Add(row)
                    ElseIf Opcao = "E19" Then
                        row("SeqRegistro") = rc.Item("SeqRegistro")
                        Tabela19.Rows.Add(row)
                    ElseIf Opcao = "E20" Then
                        row("SeqRegistro") = rc.Item("SeqRegistro")
                        Tabela20.Rows.Add(row)
                    ElseIf Opcao = "E21" Then
                        row("SeqRegistro") = rc.Item("SeqRegistro")
                        Tabela21.Rows.Add(row)
                    ElseIf Opcao = "EAD" Then
                        ' If several EAD records exist, the last one read is what stays in the
                        ' text box.
                        txtEAD.Text = rc.Item("Registro").ToString.Trim
                    End If
                Loop

                rc.Close()

            Else

                ' In file mode the E02 and E12 buttons are hidden as well as the E13 ones hidden
                ' at the start.
                btnNovoE02.Visible = False
                btnSalvarE02.Visible = False
                btnNovoE12.Visible = False
                btnSalvarE12.Visible = False

                ' Code page 1252 is single-byte, so each byte of the file becomes exactly one
                ' character. Mid positions therefore match byte positions in the fixed-width
                ' lines.
                Dim Codificacao As Encoding = Encoding.GetEncoding(1252)
                ' Using disposes the reader even when a malformed line throws partway through the
                ' file.
                Using objReader As New StreamReader(ArquivoFonte, Codificacao)
                Dim Linha As String
                Dim Sequencia2 As Long = 0

                ' Read-ahead pattern: one line is read before the loop and the next at the end of
                ' each pass. An empty file yields Nothing here, and the loop body never runs.
                Linha = objReader.ReadLine()

                ' After the last line is read, EndOfStream is already True but Linha still holds
                ' that line, so it is processed. The following ReadLine returns Nothing and ends
                ' the loop.
                Do While Not objReader.EndOfStream OrElse Linha IsNot Nothing
                    ' Counts every line, including EAD and unrecognised types, so SeqRegistro in
                    ' file mode equals the 1-based line number in the file.
                    Sequencia2 = Sequencia2 + 1
                    ' A blank or very short line throws here, and the general Catch shows the
                    ' message with no grid rebound.
                    Dim Opcao As String = Linha.ToString.Substring(0, 3)
                    If Opcao = "E00" Then
                        row = Tabela00.NewRow()
                    ElseIf Opcao = "E01" Then
                        row = Tabela01.NewRow()
                    ElseIf Opcao = "E02" Then
                        row = Tabela02.NewRow()
                    ElseIf Opcao = "E12" Then
                        row = Tabela12.NewRow()
                    ElseIf Opcao = "E13" Then
                        row = Tabela13.NewRow()
                    ElseIf Opcao = "E14" Then
                        row = Tabela14.NewRow()
                    ElseIf Opcao = "E15" Then
                        row = Tabela15.NewRow()
                    ElseIf Opcao = "E16" Then
                        row = Tabela16.NewRow()
                    ElseIf Opcao = "E19" Then
                        row = Tabela19.NewRow()
                    ElseIf Opcao = "E20" Then
                        row = Tabela20.NewRow()
                    ElseIf Opcao = "E21" Then
                        row = Tabela21.NewRow()
                    ElseIf Opcao = "EAD" Then
                        ' Unlike the database branch, the EAD text is set here before the jump,
                        ' and the join point below has no EAD branch.
                        txtEAD.Text = Linha.Trim
                        GoTo ProximoEAD1
                    End If
                    For n = 1 To UBound(Tipo)
                        If Tipo(n) = Opcao Then
                            Dim Campo As Integer
                            Dim Conta As Integer
                            Dim Tam As Integer
                            Dim Frm As String
                            Dim Msk As String
                            Dim Vlr As String
                            For m = n To UBound(Tipo)
                                If Tipo(m) = Opcao Then
                                    Campo = Val(Coluna(m))
                                    Tam = Val(Tamanho(m))
                                    Conta = Val(Inicio(m))
                                    Frm = Trim(Formato(m))
                                    Msk = Trim(Mascara(m))
                                    Vlr = ""
                                    ' Fields are cut with the same start, length and format rules
                                    ' as in the database branch.
                                    Dim Valor As String = Mid(Linha, Conta, Tam)
                                    If Frm = "X" Then
                                        Vlr = Trim(Valor)
                                    ElseIf Frm = "D" Then
                                        Vlr = Valor.Substring(6, 2) & "/" & Valor.Substring(4, 2) & "/" & Valor.Substring(0, 4)
                                    ElseIf Frm = "H" Then
                                        Vlr = Valor.Substring(0, 2) & ":" & Valor.Substring(2, 2) & ":" & Valor.Substring(4, 2)
                                    ElseIf Frm = "N" Then
                                        If Len(Trim(Msk)) = 0 Then
                                            Vlr = Trim(Valor)
                                        Else
                                            If (Opcao = "E15" And (Campo = 11 Or Campo = 13)) Then
                                                Vlr = Trim(Valor)
                                            Else
                                                Vlr = Trim(Valor)
                                            End If
                                        End If
                                    End If
                                    ' This branch does not extract the E02 values, so MfAdicional,
                                    ' ModeloECF and NroUsuario stay empty after a file load.
                                    row(Campo - 1) = Vlr
                                End If
                            Next
                            Exit For
                        End If
                    Next
' Appends the row with the line counter as its key. EAD and unrecognised lines fall through
' without adding anything.
ProximoEAD1:

                    If Opcao = "E00" Then
                        row("SeqRegistro") = Sequencia2
                        Tabela00.Rows.Add(row)
                    ElseIf Opcao = "E01" Then
                        row("SeqRegistro") = Sequencia2
                        Tabela01.Rows.Add(row)
                    ElseIf Opcao = "E02" Then
                        row("SeqRegistro") = Sequencia2
                        Tabela02.Rows.Add(row)
                    ElseIf Opcao = "E12" Then
                        row("SeqRegistro") = Sequencia2
                        Tabela12.Rows.Add(row)
                    ElseIf Opcao = "E13" Then
                        row("SeqRegistro") = Sequencia2
                        Tabela13.Rows.Add(row)
                    ElseIf Opcao = "E14" Then
                        row("SeqRegistro") = Sequencia2
                        Tabela14.Rows.Add(row)
                    ElseIf Opcao = "E15" Then
                        row("SeqRegistro") = Sequencia2
                        Tabela15.Rows.Add(row)
                    ElseIf Opcao = "E16" Then
                        row("SeqRegistro") = Sequencia2
                        Tabela16.Rows.Add(row)
                    ElseIf Opcao = "E19" Then
                        row("SeqRegistro") = Sequencia2
                        Tabela19.Rows.Add(row)
                    ElseIf Opcao = "E20" Then
                        row("SeqRegistro") = Sequencia2
                        Tabela20.Rows.Add(row)
                    ElseIf Opcao = "E21" Then
                        row("SeqRegistro") = Sequencia2
                        Tabela21.Rows.Add(row)
                    End If

                    ' Advances the read-ahead. This must stay at the end of the body, or the last
                    ' line would be skipped or processed twice.
                    Linha = objReader.ReadLine()
                Loop

                ' Closing explicitly before End Using is harmless, since disposal closes the
                ' reader as well.
                objReader.Close()
                End Using

            End If

            ' Each table gets its own DataSet, and the grid finds it through DataMember. That
            ' string must equal the name given to the DataTable when it was created.
            Dim ds00 As New DataSet()
            ds00.Tables.Add(Tabela00)
            tab00.DataSource = ds00
            tab00.DataMember = "Tabela00"

            Dim ds01 As New DataSet()
            ds01.Tables.Add(Tabela01)
            tab01.DataSource = ds01
            tab01.DataMember = "Tabela01"

            Dim ds02 As New DataSet()
            ds02.Tables.Add(Tabela02)
            tab02.DataSource = ds02
            tab02.DataMember = "Tabela02"

            Dim ds12 As New DataSet()
            ds12.Tables.Add(Tabela12)
            tab12.DataSource = ds12
            tab12.DataMember = "Tabela12"

            Dim ds13 As New DataSet()
            ds13.Tables.Add(Tabela13)
            tab13.DataSource = ds13
            tab13.DataMember = "Tabela13"

            Dim ds14 As New DataSet()
            ds14.Tables.Add(Tabela14)
            tab14.DataSource = ds14
            tab14.DataMember = "Tabela14"

            Dim ds15 As New DataSet()
            ds15.Tables.Add(Tabela15)
            tab15.DataSource = ds15
            tab15.DataMember = "Tabela15"

            Dim ds16 As New DataSet()
            ds16.Tables.Add(Tabela16)
            tab16.DataSource = ds16
            tab16.DataMember = "Tabela16"

            Dim ds19 As New DataSet()
            ds19.Tables.Add(Tabela19)
            tab19.DataSource = ds19
            tab19.DataMember = "Tabela19"

            Dim ds20 As New DataSet()
            ds20.Tables.Add(Tabela20)
            tab20.DataSource = ds20
            tab20.DataMember = "Tabela20"

            Dim ds21 As New DataSet()
            ds21.Tables.Add(Tabela21)
            tab21.DataSource = ds21
            tab21.DataMember = "Tabela21"

            ' Per-type counters rebuild the same c1..cN names in the same layout order used when
            ' the columns were created. So the k-th layout entry of a type titles column ck with
            ' its Descricao.
            Dim arq00 As Integer = 0
            Dim arq01 As Integer = 0
            Dim arq02 As Integer = 0
            Dim arq12 As Integer = 0
            Dim arq13 As Integer = 0
            Dim arq14 As Integer = 0
            Dim arq15 As Integer = 0
            Dim arq16 As Integer = 0
            Dim arq19 As Integer = 0
            Dim arq20 As Integer = 0
            Dim arq21 As Integer = 0

            For n = 1 To UBound(Tipo)
                Dim Opcao As String = Tipo(n)
                Titulo = Descricao(n)
                If Opcao = "E00" Then
                    arq00 = arq00 + 1
                    ColumnName = "c" & Trim(arq00)
                    ' Looking columns up by name assumes the grid generated its columns from the
                    ' bound table, with names matching the DataTable column names.
                    tab00.Columns(ColumnName).HeaderText = Titulo
                    tab00.Columns(ColumnName).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    tab00.Columns(ColumnName).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    tab00.Columns(ColumnName).ReadOnly = True
                ElseIf Opcao = "E01" Then
                    arq01 = arq01 + 1
                    ColumnName = "c" & Trim(arq01)
                    tab01.Columns(ColumnName).HeaderText = Titulo
                    tab01.Columns(ColumnName).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    tab01.Columns(ColumnName).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    tab01.Columns(ColumnName).ReadOnly = True
                ElseIf Opcao = "E02" Then
                    arq02 = arq02 + 1
                    ColumnName = "c" & Trim(arq02)
                    tab02.Columns(ColumnName).HeaderText = Titulo
                    tab02.Columns(ColumnName).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    tab02.Columns(ColumnName).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    tab02.Columns(ColumnName).ReadOnly = True
                ElseIf Opcao = "E12" Then
                    arq12 = arq12 + 1
                    ColumnName = "c" & Trim(arq12)
                    tab12.Columns(ColumnName).HeaderText = Titulo
                    tab12.Columns(ColumnName).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    tab12.Columns(ColumnName).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    tab12.Columns(ColumnName).ReadOnly = True
                ElseIf Opcao = "E13" Then
                    arq13 = arq13 + 1
                    ColumnName = "c" & Trim(arq13)
                    tab13.Columns(ColumnName).HeaderText = Titulo
                    tab13.Columns(ColumnName).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    tab13.Columns(ColumnName).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    tab13.Columns(ColumnName).ReadOnly = True
                ElseIf Opcao = "E14" Then
                    arq14 = arq14 + 1
                    ColumnName = "c" & Trim(arq14)
                    tab14.Columns(ColumnName).HeaderText = Titulo
                    tab14.Columns(ColumnName).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    tab14.Columns(ColumnName).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    tab14.Columns(ColumnName).ReadOnly = True
                    ' The 19th E14 column is the one layout column left editable. It is the reason
                    ' tab14 is the only grid whose cells can change.
                    If arq14 = 19 Then
                        tab14.Columns(ColumnName).ReadOnly = False
                    End If
                ElseIf Opcao = "E15" Then
                    arq15 = arq15 + 1
                    ColumnName = "c" & Trim(arq15)
                    tab15.Columns(ColumnName).HeaderText = Titulo
                    tab15.Columns(ColumnName).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    tab15.Columns(ColumnName).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    tab15.Columns(ColumnName).ReadOnly = True
                ElseIf Opcao = "E16" Then
                    arq16 = arq16 + 1
                    ColumnName = "c" & Trim(arq16)
                    tab16.Columns(ColumnName).HeaderText = Titulo
                    tab16.Columns(ColumnName).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    tab16.Columns(ColumnName).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    tab16.Columns(ColumnName).ReadOnly = True
                ElseIf Opcao = "E19" Then
                    arq19 = arq19 + 1
                    ColumnName = "c" & Trim(arq19)
                    tab19.Columns(ColumnName).HeaderText = Titulo
                    tab19.Columns(ColumnName).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    tab19.Columns(ColumnName).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    tab19.Columns(ColumnName).ReadOnly = True
                ElseIf Opcao = "E20" Then
                    arq20 = arq20 + 1
                    ColumnName = "c" & Trim(arq20)
                    tab20.Columns(ColumnName).HeaderText = Titulo
                    tab20.Columns(ColumnName).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    tab20.Columns(ColumnName).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    tab20.Columns(ColumnName).ReadOnly = True
                ElseIf Opcao = "E21" Then
                    arq21 = arq21 + 1
                    ColumnName = "c" & Trim(arq21)
                    tab21.Columns(ColumnName).HeaderText = Titulo
                    tab21.Columns(ColumnName).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    tab21.Columns(ColumnName).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    tab21.Columns(ColumnName).ReadOnly = True
                End If
            Next
            ' Receives the layout arrays with their unused slot 0 still in place, after the grids
            ' are bound and titled.
            GuardaLeiauteColunas(Tipo, Inicio, Tamanho, Formato)

            ' The last grid column is SeqRegistro, added after the layout columns. The layout
            ' columns were already made read-only above, so this locks the key column.
            tab00.Columns(tab00.Columns.Count - 1).ReadOnly = True
            tab01.Columns(tab01.Columns.Count - 1).ReadOnly = True
            tab02.Columns(tab02.Columns.Count - 1).ReadOnly = True
            tab12.Columns(tab12.Columns.Count - 1).ReadOnly = True
            tab13.Columns(tab13.Columns.Count - 1).ReadOnly = True
            tab14.Columns(tab14.Columns.Count - 1).ReadOnly = True
            tab15.Columns(tab15.Columns.Count - 1).ReadOnly = True
            tab16.Columns(tab16.Columns.Count - 1).ReadOnly = True
            tab19.Columns(tab19.Columns.Count - 1).ReadOnly = True
            tab20.Columns(tab20.Columns.Count - 1).ReadOnly = True
            tab21.Columns(tab21.Columns.Count - 1).ReadOnly = True

            tab00.DefaultCellStyle.WrapMode = DataGridViewTriState.[True]
            tab01.DefaultCellStyle.WrapMode = DataGridViewTriState.[True]
            tab02.DefaultCellStyle.WrapMode = DataGridViewTriState.[True]
            tab12.DefaultCellStyle.WrapMode = DataGridViewTriState.[True]
            tab13.DefaultCellStyle.WrapMode = DataGridViewTriState.[True]
            ' tab14 is the only grid without word wrap. Every other grid wraps its cell text.
            tab14.DefaultCellStyle.WrapMode = DataGridViewTriState.[False]
            tab15.DefaultCellStyle.WrapMode = DataGridViewTriState.[True]
            tab16.DefaultCellStyle.WrapMode = DataGridViewTriState.[True]
            tab19.DefaultCellStyle.WrapMode = DataGridViewTriState.[True]
            tab20.DefaultCellStyle.WrapMode = DataGridViewTriState.[True]
            tab21.DefaultCellStyle.WrapMode = DataGridViewTriState.[True]

            ' With row adding and deleting disabled, each grid keeps exactly the rows loaded from
            ' the records.
            tab00.AllowUserToAddRows = False
            tab01.AllowUserToAddRows = False
            tab02.AllowUserToAddRows = False
            tab12.AllowUserToAddRows = False
            tab13.AllowUserToAddRows = False
            tab14.AllowUserToAddRows = False
            tab15.AllowUserToAddRows = False
            tab16.AllowUserToAddRows = False
            tab19.AllowUserToAddRows = False
            tab20.AllowUserToAddRows = False
            tab21.AllowUserToAddRows = False

            tab00.AllowUserToDeleteRows = False
            tab01.AllowUserToDeleteRows = False
            tab02.AllowUserToDeleteRows = False
            tab12.AllowUserToDeleteRows = False
            tab13.AllowUserToDeleteRows = False
            tab14.AllowUserToDeleteRows = False
            tab15.AllowUserToDeleteRows = False
            tab16.AllowUserToDeleteRows = False
            tab19.AllowUserToDeleteRows = False
            tab20.AllowUserToDeleteRows = False
            tab21.AllowUserToDeleteRows = False

            tab00.AllowUserToResizeColumns = True
            tab01.AllowUserToResizeColumns = True
            tab02.AllowUserToResizeColumns = True
            tab12.AllowUserToResizeColumns = True
            tab13.AllowUserToResizeColumns = True
            tab14.AllowUserToResizeColumns = True
            tab15.AllowUserToResizeColumns = True
            tab16.AllowUserToResizeColumns = True
            tab19.AllowUserToResizeColumns = True
            tab20.AllowUserToResizeColumns = True
            tab21.AllowUserToResizeColumns = True

            tab00.AllowUserToResizeRows = False
            tab01.AllowUserToResizeRows = False
            tab02.AllowUserToResizeRows = False
            tab12.AllowUserToResizeRows = False
            tab13.AllowUserToResizeRows = False
            tab14.AllowUserToResizeRows = False
            tab15.AllowUserToResizeRows = False
            tab16.AllowUserToResizeRows = False
            tab19.AllowUserToResizeRows = False
            tab20.AllowUserToResizeRows = False
            tab21.AllowUserToResizeRows = False
            ' Cor azul no fundo
            Dim MyDefaultCellStyle As New DataGridViewCellStyle()
            ' A single style object is shared by all eleven grids, so changing it later changes
            ' the alternating rows of every grid at once.
            MyDefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
            tab00.AlternatingRowsDefaultCellStyle = MyDefaultCellStyle
            tab01.AlternatingRowsDefaultCellStyle = MyDefaultCellStyle
            tab02.AlternatingRowsDefaultCellStyle = MyDefaultCellStyle
            tab12.AlternatingRowsDefaultCellStyle = MyDefaultCellStyle
            tab13.AlternatingRowsDefaultCellStyle = MyDefaultCellStyle
            tab14.AlternatingRowsDefaultCellStyle = MyDefaultCellStyle
            tab15.AlternatingRowsDefaultCellStyle = MyDefaultCellStyle
            tab16.AlternatingRowsDefaultCellStyle = MyDefaultCellStyle
            tab19.AlternatingRowsDefaultCellStyle = MyDefaultCellStyle
            tab20.AlternatingRowsDefaultCellStyle = MyDefaultCellStyle
            tab21.AlternatingRowsDefaultCellStyle = MyDefaultCellStyle

            tab00.MultiSelect = True
            tab01.MultiSelect = True
            tab02.MultiSelect = True
            tab12.MultiSelect = True
            tab13.MultiSelect = True
            tab14.MultiSelect = True
            tab15.MultiSelect = True
            tab16.MultiSelect = True
            tab19.MultiSelect = True
            tab20.MultiSelect = True
            tab21.MultiSelect = True

            ' Cell selection with MultiSelect lets the user pick individual cells across rows and
            ' columns rather than whole rows.
            tab00.SelectionMode = DataGridViewSelectionMode.CellSelect
            tab01.SelectionMode = DataGridViewSelectionMode.CellSelect
            tab02.SelectionMode = DataGridViewSelectionMode.CellSelect
            tab12.SelectionMode = DataGridViewSelectionMode.CellSelect
            tab13.SelectionMode = DataGridViewSelectionMode.CellSelect
            tab14.SelectionMode = DataGridViewSelectionMode.CellSelect
            tab15.SelectionMode = DataGridViewSelectionMode.CellSelect
            tab16.SelectionMode = DataGridViewSelectionMode.CellSelect
            tab19.SelectionMode = DataGridViewSelectionMode.CellSelect
            tab20.SelectionMode = DataGridViewSelectionMode.CellSelect
            tab21.SelectionMode = DataGridViewSelectionMode.CellSelect

            tab00.RowHeadersVisible = False
            tab01.RowHeadersVisible = False
            tab02.RowHeadersVisible = False
            tab12.RowHeadersVisible = False
            tab13.RowHeadersVisible = False
            tab14.RowHeadersVisible = False
            tab15.RowHeadersVisible = False
            tab16.RowHeadersVisible = False
            tab19.RowHeadersVisible = False
            tab20.RowHeadersVisible = False
            tab21.RowHeadersVisible = False

            ' Sizing runs after binding and titling, so the widths fit both the header texts and
            ' the loaded values.
            tab00.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
            tab01.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
            tab02.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
            tab12.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
            tab13.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
            tab14.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
            tab15.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
            tab16.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
            tab19.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
            tab20.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
            tab21.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)

            ' Tab indexes are zero-based, so 5 opens the sixth page.
            tab.SelectTab(5)

            ' Closes on success. The Finally block checks the state again, so the connection is
            ' not closed twice.
            If cnn.State = ConnectionState.Open Then cnn.Close()

        Catch ex As OleDbException
            ' A database error closes the whole form after the message.
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Me.Close()
        Catch ex As Exception
            ' Any other error, such as a short record or a bad date, only shows the message and
            ' leaves the form open with whatever was bound before.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            ' Runs on every path, so the connection is closed whether the load succeeded or
            ' failed.
            If cnn.State = ConnectionState.Open Then cnn.Close()
        End Try

    End Sub

End Class
