' Reads the fixed-width record layout for model ECF from RFDLayOut, then parses ECF records into
' one DataTable per record type. The records come from RFDRegistros in the database when
' ArquivoFonte is blank, and otherwise line by line from the text file ArquivoFonte names. Each
' layout row becomes one column of its type's table, named c1, c2 and so on. Its Inicio and
' Tamanho pick the slice of the record that fills that column. The tables are then bound to the
' grids tab00 through tab21, whose headers come from the layout descriptions. The method also
' clears and refills the form-level values MfAdicional, ModeloECF, NroUsuario and txtEAD, so they
' hold only what this load found.
Partial Public Class frm05_Ajustar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Everything after the button changes runs inside one Try. Grids are bound only after all
    ''' records are parsed, so a failure during parsing shows a message box and leaves each grid
    ''' bound to whatever it held before.
    ''' </summary>
    Private Sub MontaECF_OLD()

        ' The E13 add and save buttons are hidden on every load. The file branch further down also
        ' hides the E02 and E12 ones.
        btnNovoE13.Visible = False
        btnSalvarE13.Visible = False


        Dim ConexaoSQL As OleDb.OleDbConnection
        Dim ComandoSQL As OleDb.OleDbCommand
        Dim i As Integer
        Dim j As Integer
        Dim X As String
        Dim Item As Integer
        Dim Typ As Integer
        Dim Pos As Integer
        Dim TipoVal As String
        Dim Mask As String
        Dim sCampo As String
        Dim Texto As String


        ConexaoSQL = New OleDb.OleDbConnection
        ComandoSQL = New OleDb.OleDbCommand

        ' The connection is opened inside the Try and closed both at its end and in its Finally,
        ' so leaving the Try by an exception does not leave it open.
        ConexaoSQL.ConnectionString = My.Settings.ConnectionStringDB
        ComandoSQL.Connection = ConexaoSQL


        ' These are cleared before parsing so a load that finds no E02 record keeps them empty
        ' instead of holding the previous load's values; a file load never sets the first three,
        ' so they stay empty after it.
        MfAdicional = "" '24
        ModeloECF = "" '25   (20)
        NroUsuario = "" '271 (2)
        txtEAD.Text = ""


        Dim vtTipo() As String
        Dim vtColuna() As String
        Dim vtDescricao() As String
        Dim vtTamanho() As String
        Dim vtInicio() As String
        Dim vtFim() As String
        Dim vtFormato() As String
        Dim vtMascara() As String

        ' Slot 0 of each parallel array stays unused and layout rows are stored from index 1, so
        ' UBound gives the row count and every loop over the layout starts at 1. With no layout
        ' rows UBound is 0 and those loops do not run at all.
        ReDim Preserve vtTipo(0)
        ReDim Preserve vtColuna(0)
        ReDim Preserve vtDescricao(0)
        ReDim Preserve vtTamanho(0)
        ReDim Preserve vtInicio(0)
        ReDim Preserve vtFim(0)
        ReDim Preserve vtFormato(0)
        ReDim Preserve vtMascara(0)


        Try


            ' One connection serves both the layout query and the records query; the first
            ' DataReader is closed before the second ExecuteReader runs on it.
            If ConexaoSQL.State = ConnectionState.Closed Then ConexaoSQL.Open()

            ' Ordering by Tipo then Coluna keeps each type's fields contiguous and in column
            ' order, which the column-creation loop, the field lookup and the header loop all
            ' depend on.
            X = "select * from RFDLayOut (nolock)"
            X = X & " where modelo = " & aspas("ECF")
            X = X + " order by Tipo,Coluna"

            ComandoSQL.Connection = ConexaoSQL
            ComandoSQL.CommandText = X
            Dim DR As OleDb.OleDbDataReader
            DR = ComandoSQL.ExecuteReader

            ' Item counts the layout rows read. Each pass grows all eight arrays together, so one
            ' index points at the same layout row in every array.
            Item = 0
            While DR.Read = True
                Item = Item + 1
                ReDim Preserve vtTipo(Item)
                ReDim Preserve vtColuna(Item)
                ReDim Preserve vtDescricao(Item)
                ReDim Preserve vtTamanho(Item)
                ReDim Preserve vtInicio(Item)
                ReDim Preserve vtFim(Item)
                ReDim Preserve vtFormato(Item)
                ReDim Preserve vtMascara(Item)

                ' Every layout value is kept as trimmed text, so the format letter and mask tests
                ' below compare clean strings and Val reads the numbers.
                vtTipo(Item) = DR.Item("Tipo").ToString.Trim
                vtColuna(Item) = DR.Item("Coluna").ToString.Trim
                ' Descriptions are put in proper case here because they become the grid column
                ' headers at the end.
                vtDescricao(Item) = StrConv(DR.Item("Descricao").ToString.Trim, VbStrConv.ProperCase)
                vtTamanho(Item) = DR.Item("Tamanho").ToString.Trim
                vtInicio(Item) = DR.Item("Inicio").ToString.Trim
                vtFim(Item) = DR.Item("fim").ToString.Trim
                vtFormato(Item) = DR.Item("Formato").ToString.Trim
                vtMascara(Item) = DR.Item("Mascara").ToString.Trim
            End While

            DR.Close()


            '-----------------------------------------------------
            Dim TBE00 As New DataTable("Tabela00")
            ' There is one table per record type handled here. Records of any other type, apart
            ' from EAD, are never added to a table.
            Dim TBE01 As New DataTable("Tabela01")
            Dim TBE02 As New DataTable("Tabela02")
            Dim TBE12 As New DataTable("Tabela12")
            Dim TBE13 As New DataTable("Tabela13")
            Dim TBE14 As New DataTable("Tabela14")
            Dim TBE15 As New DataTable("Tabela15")
            Dim TBE16 As New DataTable("Tabela16")
            Dim TBE19 As New DataTable("Tabela19")
            Dim TBE20 As New DataTable("Tabela20")
            Dim TBE21 As New DataTable("Tabela21")


            ' Walks the layout in query order and gives each type's table one text column per
            ' layout row, named c plus the running column count; three E01 layout rows give TBE01
            ' the columns c1, c2 and c3.
            For Item = 1 To UBound(vtTipo)
                Dim yTipo As String = vtTipo(Item)
                Dim yDescricao As String = vtDescricao(Item)

                If yTipo = "E00" Then
                    ' Trim here turns the integer count into text, producing names such as c4.
                    Dim YYY As String = "c" + Microsoft.VisualBasic.Trim(TBE00.Columns.Count + 1)
                    TBE00.Columns.Add(YYY)
                ElseIf yTipo = "E01" Then
                    Dim YYY As String = "c" + Microsoft.VisualBasic.Trim(TBE01.Columns.Count + 1)
                    TBE01.Columns.Add(YYY)
                ElseIf yTipo = "E02" Then
                    Dim YYY As String = "c" + Microsoft.VisualBasic.Trim(TBE02.Columns.Count + 1)
                    TBE02.Columns.Add(YYY)
                ElseIf yTipo = "E12" Then
                    Dim YYY As String = "c" + Microsoft.VisualBasic.Trim(TBE12.Columns.Count + 1)
                    TBE12.Columns.Add(YYY)
                ElseIf yTipo = "E13" Then
                    Dim YYY As String = "c" + Microsoft.VisualBasic.Trim(TBE13.Columns.Count + 1)
                    TBE13.Columns.Add(YYY)
                ElseIf yTipo = "E14" Then
                    Dim YYY As String = "c" + Microsoft.VisualBasic.Trim(TBE14.Columns.Count + 1)
                    TBE14.Columns.Add(YYY)
                ElseIf yTipo = "E15" Then
                    Dim YYY As String = "c" + Microsoft.VisualBasic.Trim(TBE15.Columns.Count + 1)
                    TBE15.Columns.Add(YYY)
                ElseIf yTipo = "E16" Then
                    Dim YYY As String = "c" + Microsoft.VisualBasic.Trim(TBE16.Columns.Count + 1)
                    TBE16.Columns.Add(YYY)
                ElseIf yTipo = "E19" Then
                    Dim YYY As String = "c" + Microsoft.VisualBasic.Trim(TBE19.Columns.Count + 1)
                    TBE19.Columns.Add(YYY)
                ElseIf yTipo = "E20" Then
                    Dim YYY As String = "c" + Microsoft.VisualBasic.Trim(TBE20.Columns.Count + 1)
                    TBE20.Columns.Add(YYY)
                ElseIf yTipo = "E21" Then
                    Dim YYY As String = "c" + Microsoft.VisualBasic.Trim(TBE21.Columns.Count + 1)
                    TBE21.Columns.Add(YYY)
                End If

            Next

            ' SeqRegistro is added after all layout columns, so it is the last column of every
            ' table; the grid code near the end locks the last column on that basis.
            TBE00.Columns.Add("SeqRegistro")
            TBE01.Columns.Add("SeqRegistro")
            TBE02.Columns.Add("SeqRegistro")
            TBE12.Columns.Add("SeqRegistro")
            TBE13.Columns.Add("SeqRegistro")
            TBE14.Columns.Add("SeqRegistro")
            TBE15.Columns.Add("SeqRegistro")
            TBE16.Columns.Add("SeqRegistro")
            TBE19.Columns.Add("SeqRegistro")
            TBE20.Columns.Add("SeqRegistro")
            TBE21.Columns.Add("SeqRegistro")

            '-----------------------------------------------------



            Dim Reg As DataRow
            ' Reg starts as an unattached E00 row so it is never Nothing. When a record's type
            ' matches none of the branches below, Reg still refers to the previous row object.
            Reg = TBE00.NewRow

            ' A blank ArquivoFonte selects the database path; any other value is opened as the
            ' path of a text file of records.
            If ArquivoFonte.Trim.Length = 0 Then
                'BANCO DE DADOS-----------------------------------------------------
                X = "select * from RFDRegistros (nolock)"
                ' OleDb placeholders are positional, so the AddWithValue calls below must keep the
                ' same order as these question marks: identification, model, serial, start date,
                ' end date.
                X = X + " where identificacao = ?"
                X = X + " and   Modelo = ?"
                X = X + " and   NroFabricacao = ?"
                X = X + " and   DataMovimento = ?"

                X = X + " and   DataMovimentoAte = ?"
                ' SeqRecepcao is not a parameter; SQLDecimal formats it straight into the command
                ' text.
                X = X + " and   SeqRecepcao   = " + SQLDecimal(SeqRecepcao)
                X = X + " order by SeqRegistro"

                ComandoSQL.Connection = ConexaoSQL
                ComandoSQL.CommandText = X
                ' The command is a new local object and the layout query added no parameters, so
                ' these five are the only ones in the collection.
                ComandoSQL.Parameters.AddWithValue("?", Identificacao)
                ComandoSQL.Parameters.AddWithValue("?", Modelo)
                ComandoSQL.Parameters.AddWithValue("?", NroFabricacao)
                ' Both dates are passed as yyyy/MM/dd text, not as date values. CDate throws on a
                ' value it cannot convert, which ends the load in the generic Catch.
                ComandoSQL.Parameters.AddWithValue("?", CDate(DataMovimento).ToString("yyyy/MM/dd"))
                ComandoSQL.Parameters.AddWithValue("?", CDate(DataMovimentoAte).ToString("yyyy/MM/dd"))
                DR = ComandoSQL.ExecuteReader
                While DR.Read = True

                    ' The first three characters of the record name its type, such as E14 or EAD.
                    ' A record shorter than three characters makes Substring throw.
                    Dim Tipo As String = DR.Item("Registro").ToString.Substring(0, 3)

                    ' Each type takes a fresh row from its own table, so the row already carries
                    ' that type's c columns and SeqRegistro.
                    If Tipo = "E00" Then
                        Reg = TBE00.NewRow
                    ElseIf Tipo = "E01" Then
                        Reg = TBE01.NewRow
                    ElseIf Tipo = "E02" Then
                        Reg = TBE02.NewRow
                    ElseIf Tipo = "E12" Then
                        Reg = TBE12.NewRow
                    ElseIf Tipo = "E13" Then
                        Reg = TBE13.NewRow
                    ElseIf Tipo = "E14" Then
                        Reg = TBE14.NewRow
                    ElseIf Tipo = "E15" Then
                        Reg = TBE15.NewRow
                    ElseIf Tipo = "E16" Then
                        Reg = TBE16.NewRow
                    ElseIf Tipo = "E19" Then
                        Reg = TBE19.NewRow
                    ElseIf Tipo = "E20" Then
                        Reg = TBE20.NewRow
                    ElseIf Tipo = "E21" Then
                        Reg = TBE21.NewRow
                    ElseIf Tipo = "EAD" Then
                        ' EAD records have no layout fields. The jump skips the field loop and
                        ' lands where the text is copied into txtEAD.
                        GoTo Linha_EAD
                    End If


                    ' Finds the first layout row of this type; the inner loop then runs from there
                    ' to the end of the layout. Exit For stops the outer loop, so the fields are
                    ' filled once. Because of the ordering, the matching rows are contiguous and
                    ' the inner test skips any later types.
                    For i = 1 To UBound(vtTipo)

                        If vtTipo(i) = Tipo Then
                            For j = i To UBound(vtTipo)
                                If vtTipo(j) = Tipo Then
                                    ' Val reads the leading number of the text and gives 0 when
                                    ' there is none. Coluna becomes the 1-based field number,
                                    ' Tamanho the slice length and Inicio the 1-based start
                                    ' position within the record.
                                    Item = Val(vtColuna(j))
                                    Typ = Val(vtTamanho(j))
                                    Pos = Val(vtInicio(j))
                                    TipoVal = Trim(vtFormato(j))
                                    Mask = Trim(vtMascara(j))

                                    sCampo = ""
                                    ' Mid is 1-based and returns a shorter or empty string when
                                    ' the record ends early. For example, Pos 5 and Typ 8 on a
                                    ' 9-character record yield only the five characters at
                                    ' positions 5 to 9.
                                    Texto = Mid(DR.Item("Registro"), Pos, Typ)

                                    ' The format letter decides how the slice is turned into
                                    ' display text; any letter other than X, D, H or N leaves an
                                    ' empty string in the column.
                                    If TipoVal = "X" Then
                                        sCampo = Trim(Texto)
                                    ElseIf TipoVal = "D" Then
                                        ' A D field arrives as eight digits, year then month then
                                        ' day, and is rearranged to day/month/year with slashes. A
                                        ' slice shorter than eight characters makes Substring
                                        ' throw.
                                        sCampo = Texto.Substring(6, 2) + "/" + Texto.Substring(4, 2) + "/" + Texto.Substring(0, 4)
                                    ElseIf TipoVal = "H" Then
                                        ' An H field of six digits becomes hh:mm:ss, so 143005
                                        ' becomes 14:30:05. A slice shorter than six characters
                                        ' throws.
                                        sCampo = Texto.Substring(0, 2) + ":" + Texto.Substring(2, 2) + ":" + Texto.Substring(4, 2)
                                    ElseIf TipoVal = "N" Then
                                        ' Each N branch stores the slice as trimmed text, whether
                                        ' or not the layout gives a mask.
                                        If Len(Trim(Mask)) = 0 Then
                                            sCampo = Trim(Texto)
                                        Else
                                            If Tipo = "E15" And (Item = 11 Or Item = 13) Then
                                                sCampo = Trim(Texto)
                                            Else
                                                sCampo = Trim(Texto)
                                            End If
                                        End If
                                    End If

                                    ' Coluna is 1-based and DataRow indexes are 0-based, so Coluna
                                    ' 3 writes index 2. That is column c3 when the type's Coluna
                                    ' values run 1, 2, 3 in order. A Coluna that Val reads as 0
                                    ' gives index -1 and throws.
                                    Reg.Item(Item - 1) = sCampo

                                    ' For E02 records, three values are cut from fixed positions
                                    ' of the raw record: one character at 24, twenty at 25 and two
                                    ' at 271. They are rewritten on every field pass, and when
                                    ' several E02 records exist the last one read wins.
                                    If Tipo = "E02" Then

                                        MfAdicional = Mid(DR.Item("Registro"), 24, 1).Trim()  'MfAdicional
                                        ModeloECF = Mid(DR.Item("Registro"), 25, 20).Trim()   'ECF-IF
                                        NroUsuario = Mid(DR.Item("Registro"), 271, 2).Trim()

                                    End If

                                End If
                            Next
                            Exit For
                        End If
                    Next

' The normal path and the EAD jump meet here. The filled row takes its sequence number from the
' stored record and is appended to its table; a type with no branch adds nothing.
Linha_EAD:
                    If Tipo = "E00" Then
                        Reg.Item("SeqRegistro") = DR.Item("SeqRegistro")
                        TBE00.Rows.Add(Reg)
                    ElseIf Tipo = "E01" Then
                        Reg.Item("SeqRegistro") = DR.Item("SeqRegistro")
                        TBE01.Rows.Add(Reg)
                    ElseIf Tipo = "E02" Then
                        Reg.Item("SeqRegistro") = DR.Item("SeqRegistro")
                        TBE02.Rows.Add(Reg)
                    ElseIf Tipo = "E12" Then
                        Reg.Item("SeqRegistro") = DR.Item("SeqRegistro")
                        TBE12.Rows.Add(Reg)
                    ElseIf Tipo = "E13" Then
                        Reg.Item("SeqRegistro") = DR.Item("SeqRegistro")
                        TBE13.Rows.Add(Reg)
                    ElseIf Tipo = "E14" Then
                        Reg.Item("SeqRegistro") = DR.Item("SeqRegistro")
                        TBE14.Rows.Add(Reg)
                    ElseIf Tipo = "E15" Then
                        Reg.Item("SeqRegistro") = DR.Item("SeqRegistro")
                        TBE15.Rows.Add(Reg)
                    ElseIf Tipo = "E16" Then
                        Reg.Item("SeqRegistro") = DR.Item("SeqRegistro")
                        TBE16.Rows.Add(Reg)
                    ElseIf Tipo = "E19" Then
                        Reg.Item("SeqRegistro") = DR.Item("SeqRegistro")
                        TBE19.Rows.Add(Reg)
                    ElseIf Tipo = "E20" Then
                        Reg.Item("SeqRegistro") = DR.Item("SeqRegistro")
                        TBE20.Rows.Add(Reg)
                    ElseIf Tipo = "E21" Then
                        Reg.Item("SeqRegistro") = DR.Item("SeqRegistro")
                        TBE21.Rows.Add(Reg)
                    ElseIf Tipo = "EAD" Then

                        ' The EAD record is kept whole and trimmed in txtEAD. With several EAD
                        ' records, the last one read remains.
                        txtEAD.Text = DR.Item("Registro").ToString.Trim

                    End If


                End While

                DR.Close()


            Else


                'ARQUIVO FONTE-----------------------------------------------------
                btnNovoE02.Visible = False
                ' After a file load, the E02 and E12 add and save buttons are hidden along with
                ' the E13 ones hidden at the start.
                btnSalvarE02.Visible = False
                btnNovoE12.Visible = False
                btnSalvarE12.Visible = False

                Dim ENCODING_DBF As System.Text.Encoding
                Dim LEITOR As System.IO.StreamReader

                ' Code page 1252 is a single-byte encoding, so each byte of the file becomes one
                ' character and the Mid positions below count file bytes.
                ENCODING_DBF = System.Text.Encoding.GetEncoding(1252)
                LEITOR = New System.IO.StreamReader(ArquivoFonte, ENCODING_DBF)
                ' The inner Try lets the Finally close the reader even when a line fails to parse;
                ' the exception still travels on to the outer Catch.
                Try
                Dim Seq As Long = 0

                ' The first line is read before the loop and each next one at its bottom, so X
                ' always holds the line being parsed.
                X = LEITOR.ReadLine

                ' The loop runs while a line is in hand. Testing X keeps the last line from being
                ' skipped when EndOfStream is already True after reading it. An empty file gives
                ' Nothing at once, so the loop never runs.
                While (LEITOR.EndOfStream = False) OrElse Not (X Is Nothing)

                    '------------------------------------------------
                    Seq = Seq + 1
                    ' Seq counts every line, including EAD and unrecognised ones, so SeqRegistro
                    ' in file mode is the 1-based line number: the fourth line gets 4. A blank
                    ' line makes Substring throw.
                    Dim Tipo As String = X.ToString.Substring(0, 3)

                    If Tipo = "E00" Then
                        Reg = TBE00.NewRow
                    ElseIf Tipo = "E01" Then
                        Reg = TBE01.NewRow
                    ElseIf Tipo = "E02" Then
                        Reg = TBE02.NewRow
                    ElseIf Tipo = "E12" Then
                        Reg = TBE12.NewRow
                    ElseIf Tipo = "E13" Then
                        Reg = TBE13.NewRow
                    ElseIf Tipo = "E14" Then
                        Reg = TBE14.NewRow
                    ElseIf Tipo = "E15" Then
                        Reg = TBE15.NewRow
                    ElseIf Tipo = "E16" Then
                        Reg = TBE16.NewRow
                    ElseIf Tipo = "E19" Then
                        Reg = TBE19.NewRow
                    ElseIf Tipo = "E20" Then
                        Reg = TBE20.NewRow
                    ElseIf Tipo = "E21" Then
                        Reg = TBE21.NewRow
                    ElseIf Tipo = "EAD" Then
                        ' Here txtEAD is set before the jump, since the code after the label has
                        ' no EAD branch for file lines.
                        txtEAD.Text = X.Trim
                        GoTo LINHA_EAD_TXT
                    End If

                    For i = 1 To UBound(vtTipo)
                        If vtTipo(i) = Tipo Then
                            For j = i To UBound(vtTipo)
                                If vtTipo(j) = Tipo Then
                                    Item = Val(vtColuna(j))
                                    Typ = Val(vtTamanho(j))
                                    Pos = Val(vtInicio(j))
                                    TipoVal = Trim(vtFormato(j))
                                    Mask = Trim(vtMascara(j))

                                    sCampo = ""
                                    ' Slicing and formatting follow the same rules as the database
                                    ' branch, applied to the file line instead of the Registro
                                    ' column; no E02 values are captured on this path.
                                    Texto = Mid(X, Pos, Typ)

                                    If TipoVal = "X" Then
                                        sCampo = Trim(Texto)
                                    ElseIf TipoVal = "D" Then
                                        sCampo = Texto.Substring(6, 2) + "/" + Texto.Substring(4, 2) + "/" + Texto.Substring(0, 4)
                                    ElseIf TipoVal = "H" Then
                                        sCampo = Texto.Substring(0, 2) + ":" + Texto.Substring(2, 2) + ":" + Texto.Substring(4, 2)
                                    ElseIf TipoVal = "N" Then
                                        If Len(Trim(Mask)) = 0 Then
                                            sCampo = Trim(Texto)
                                        Else
                                            If Tipo = "E15" And (Item = 11 Or Item = 13) Then
                                                sCampo = Trim(Texto)
                                            Else
                                                sCampo = Trim(Texto)
                                            End If
                                        End If
                                    End If

                                    ' Uses the same 1-based Coluna to 0-based index mapping as the
                                    ' database branch.
                                    Reg.Item(Item - 1) = sCampo


                                End If
                            Next
                            Exit For
                        End If
                    Next


LINHA_EAD_TXT:

                    If Tipo = "E00" Then
                        ' File rows take the running line count as SeqRegistro rather than a
                        ' stored value.
                        Reg.Item("SeqRegistro") = Seq
                        TBE00.Rows.Add(Reg)
                    ElseIf Tipo = "E01" Then
                        Reg.Item("SeqRegistro") = Seq
                        TBE01.Rows.Add(Reg)
                    ElseIf Tipo = "E02" Then
                        Reg.Item("SeqRegistro") = Seq
                        TBE02.Rows.Add(Reg)
                    ElseIf Tipo = "E12" Then
                        Reg.Item("SeqRegistro") = Seq
                        TBE12.Rows.Add(Reg)
                    ElseIf Tipo = "E13" Then
                        Reg.Item("SeqRegistro") = Seq
                        TBE13.Rows.Add(Reg)
                    ElseIf Tipo = "E14" Then
                        Reg.Item("SeqRegistro") = Seq
                        TBE14.Rows.Add(Reg)
                    ElseIf Tipo = "E15" Then
                        Reg.Item("SeqRegistro") = Seq
                        TBE15.Rows.Add(Reg)
                    ElseIf Tipo = "E16" Then
                        Reg.Item("SeqRegistro") = Seq
                        TBE16.Rows.Add(Reg)
                    ElseIf Tipo = "E19" Then
                        Reg.Item("SeqRegistro") = Seq
                        TBE19.Rows.Add(Reg)
                    ElseIf Tipo = "E20" Then
                        Reg.Item("SeqRegistro") = Seq
                        TBE20.Rows.Add(Reg)
                    ElseIf Tipo = "E21" Then
                        Reg.Item("SeqRegistro") = Seq
                        TBE21.Rows.Add(Reg)
                    End If

                    ' Reading the next line here advances the loop. Once the file is exhausted,
                    ' ReadLine returns Nothing and the While condition ends the loop.
                    X = LEITOR.ReadLine

                End While

                Finally
                    ' Closes the file whether the loop ended normally or through an exception.
                    LEITOR.Close()
                End Try

            End If

            ' Each table goes into its own DataSet. Each grid is bound with DataMember set to the
            ' name given when the table was created, so the two texts must match.
            Dim ds00 As New DataSet
            Dim ds01 As New DataSet
            Dim ds02 As New DataSet
            Dim ds12 As New DataSet
            Dim ds13 As New DataSet
            Dim ds14 As New DataSet
            Dim ds15 As New DataSet
            Dim ds16 As New DataSet
            Dim ds19 As New DataSet
            Dim ds20 As New DataSet
            Dim ds21 As New DataSet

            ds00.Tables.Add(TBE00)
            ' Binding replaces whatever the grid showed before. Columns generated from the table
            ' carry the table's column names, which the header loop below looks up.
            tab00.DataSource = ds00
            tab00.DataMember = "Tabela00"

            ds01.Tables.Add(TBE01)
            tab01.DataSource = ds01
            tab01.DataMember = "Tabela01"

            ds02.Tables.Add(TBE02)
            tab02.DataSource = ds02
            tab02.DataMember = "Tabela02"

            ds12.Tables.Add(TBE12)
            tab12.DataSource = ds12
            tab12.DataMember = "Tabela12"

            ds13.Tables.Add(TBE13)
            tab13.DataSource = ds13
            tab13.DataMember = "Tabela13"

            ds14.Tables.Add(TBE14)
            tab14.DataSource = ds14
            tab14.DataMember = "Tabela14"

            ds15.Tables.Add(TBE15)
            tab15.DataSource = ds15
            tab15.DataMember = "Tabela15"

            ds16.Tables.Add(TBE16)
            tab16.DataSource = ds16
            tab16.DataMember = "Tabela16"

            ds19.Tables.Add(TBE19)
            tab19.DataSource = ds19
            tab19.DataMember = "Tabela19"

            ds20.Tables.Add(TBE20)
            tab20.DataSource = ds20
            tab20.DataMember = "Tabela20"

            ds21.Tables.Add(TBE21)
            tab21.DataSource = ds21
            tab21.DataMember = "Tabela21"


            ' These counters rebuild the same c names as the column-creation loop by walking the
            ' layout in the same order, so the nth layout row of a type labels column cn.
            Dim E00 As Integer = 0
            Dim E01 As Integer = 0
            Dim E02 As Integer = 0
            Dim E12 As Integer = 0
            Dim E13 As Integer = 0
            Dim E14 As Integer = 0
            Dim E15 As Integer = 0
            Dim E16 As Integer = 0
            Dim E19 As Integer = 0
            Dim E20 As Integer = 0
            Dim E21 As Integer = 0

            For Item = 1 To UBound(vtTipo)
                Dim yTipo As String = vtTipo(Item)
                Dim yDescricao As String = vtDescricao(Item)

                If yTipo = "E00" Then
                    E00 = E00 + 1
                    Dim YYY As String = "c" + Microsoft.VisualBasic.Trim(E00)
                    ' Columns.Item throws if the grid has no column of that name, which ends the
                    ' load in the generic Catch after the grids are already bound.
                    Me.tab00.Columns.Item(YYY).HeaderText = yDescricao
                    Me.tab00.Columns.Item(YYY).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    Me.tab00.Columns.Item(YYY).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    Me.tab00.Columns.Item(YYY).ReadOnly = True
                ElseIf yTipo = "E01" Then
                    E01 = E01 + 1
                    Dim YYY As String = "c" + Microsoft.VisualBasic.Trim(E01)
                    Me.tab01.Columns.Item(YYY).HeaderText = yDescricao
                    Me.tab01.Columns.Item(YYY).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    Me.tab01.Columns.Item(YYY).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    Me.tab01.Columns.Item(YYY).ReadOnly = True
                ElseIf yTipo = "E02" Then
                    E02 = E02 + 1
                    Dim YYY As String = "c" + Microsoft.VisualBasic.Trim(E02)
                    Me.tab02.Columns.Item(YYY).HeaderText = yDescricao
                    Me.tab02.Columns.Item(YYY).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    Me.tab02.Columns.Item(YYY).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    Me.tab02.Columns.Item(YYY).ReadOnly = True
                ElseIf yTipo = "E12" Then
                    E12 = E12 + 1
                    Dim YYY As String = "c" + Microsoft.VisualBasic.Trim(E12)
                    Me.tab12.Columns.Item(YYY).HeaderText = yDescricao
                    Me.tab12.Columns.Item(YYY).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    Me.tab12.Columns.Item(YYY).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    Me.tab12.Columns.Item(YYY).ReadOnly = True
                ElseIf yTipo = "E13" Then
                    E13 = E13 + 1
                    Dim YYY As String = "c" + Microsoft.VisualBasic.Trim(E13)
                    Me.tab13.Columns.Item(YYY).HeaderText = yDescricao
                    Me.tab13.Columns.Item(YYY).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    Me.tab13.Columns.Item(YYY).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    Me.tab13.Columns.Item(YYY).ReadOnly = True
                ElseIf yTipo = "E14" Then
                    E14 = E14 + 1
                    Dim YYY As String = "c" + Microsoft.VisualBasic.Trim(E14)
                    Me.tab14.Columns.Item(YYY).HeaderText = yDescricao
                    Me.tab14.Columns.Item(YYY).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    Me.tab14.Columns.Item(YYY).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                    Me.tab14.Columns.Item(YYY).ReadOnly = True
                    ' Of all the columns labelled here, the nineteenth E14 column, c19, is the one
                    ' whose ReadOnly is turned back off; every other labelled column stays
                    ' read-only.
                    If E14 = 19 Then
                        Me.tab14.Columns.Item(YYY).ReadOnly = False
                    End If

                ElseIf yTipo = "E15" Then
                    E15 = E15 + 1
                    Dim YYY As String = "c" + Microsoft.VisualBasic.Trim(E15)
                    Me.tab15.Columns.Item(YYY).HeaderText = yDescricao
                    Me.tab15.Columns.Item(YYY).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    Me.tab15.Columns.Item(YYY).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    Me.tab15.Columns.Item(YYY).ReadOnly = True
                ElseIf yTipo = "E16" Then
                    E16 = E16 + 1
                    Dim YYY As String = "c" + Microsoft.VisualBasic.Trim(E16)
                    Me.tab16.Columns.Item(YYY).HeaderText = yDescricao
                    Me.tab16.Columns.Item(YYY).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    Me.tab16.Columns.Item(YYY).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    Me.tab16.Columns.Item(YYY).ReadOnly = True
                ElseIf yTipo = "E19" Then
                    E19 = E19 + 1
                    Dim YYY As String = "c" + Microsoft.VisualBasic.Trim(E19)
                    Me.tab19.Columns.Item(YYY).HeaderText = yDescricao
                    Me.tab19.Columns.Item(YYY).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    Me.tab19.Columns.Item(YYY).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    Me.tab19.Columns.Item(YYY).ReadOnly = True
                ElseIf yTipo = "E20" Then
                    E20 = E20 + 1
                    Dim YYY As String = "c" + Microsoft.VisualBasic.Trim(E20)
                    Me.tab20.Columns.Item(YYY).HeaderText = yDescricao
                    Me.tab20.Columns.Item(YYY).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    Me.tab20.Columns.Item(YYY).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    Me.tab20.Columns.Item(YYY).ReadOnly = True
                ElseIf yTipo = "E21" Then
                    E21 = E21 + 1
                    Dim YYY As String = "c" + Microsoft.VisualBasic.Trim(E21)
                    Me.tab21.Columns.Item(YYY).HeaderText = yDescricao
                    Me.tab21.Columns.Item(YYY).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    Me.tab21.Columns.Item(YYY).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    Me.tab21.Columns.Item(YYY).ReadOnly = True
                End If

            Next

            ' The last grid column is locked as well. For columns generated from the table, that
            ' is SeqRegistro, which the layout loop above never touches.
            Me.tab00.Columns.Item(Me.tab00.Columns.Count - 1).ReadOnly = True
            Me.tab01.Columns.Item(Me.tab01.Columns.Count - 1).ReadOnly = True
            Me.tab02.Columns.Item(Me.tab02.Columns.Count - 1).ReadOnly = True
            Me.tab12.Columns.Item(Me.tab12.Columns.Count - 1).ReadOnly = True
            Me.tab13.Columns.Item(Me.tab13.Columns.Count - 1).ReadOnly = True
            Me.tab14.Columns.Item(Me.tab14.Columns.Count - 1).ReadOnly = True
            Me.tab15.Columns.Item(Me.tab15.Columns.Count - 1).ReadOnly = True
            Me.tab16.Columns.Item(Me.tab16.Columns.Count - 1).ReadOnly = True
            Me.tab19.Columns.Item(Me.tab19.Columns.Count - 1).ReadOnly = True
            Me.tab20.Columns.Item(Me.tab20.Columns.Count - 1).ReadOnly = True
            Me.tab21.Columns.Item(Me.tab21.Columns.Count - 1).ReadOnly = True

            Me.tab00.DefaultCellStyle.WrapMode = DataGridViewTriState.True
            Me.tab01.DefaultCellStyle.WrapMode = DataGridViewTriState.True
            Me.tab02.DefaultCellStyle.WrapMode = DataGridViewTriState.True
            Me.tab12.DefaultCellStyle.WrapMode = DataGridViewTriState.True
            Me.tab13.DefaultCellStyle.WrapMode = DataGridViewTriState.True
            ' tab14 is the one grid set not to wrap, keeping its cell text on a single line.
            Me.tab14.DefaultCellStyle.WrapMode = DataGridViewTriState.False
            Me.tab15.DefaultCellStyle.WrapMode = DataGridViewTriState.True
            Me.tab16.DefaultCellStyle.WrapMode = DataGridViewTriState.True
            Me.tab19.DefaultCellStyle.WrapMode = DataGridViewTriState.True
            Me.tab20.DefaultCellStyle.WrapMode = DataGridViewTriState.True
            Me.tab21.DefaultCellStyle.WrapMode = DataGridViewTriState.True

            ' Users cannot add or delete rows in these grids, so rows come only from the parsed
            ' records.
            Me.tab00.AllowUserToAddRows = False
            Me.tab01.AllowUserToAddRows = False
            Me.tab02.AllowUserToAddRows = False
            Me.tab12.AllowUserToAddRows = False
            Me.tab13.AllowUserToAddRows = False
            Me.tab14.AllowUserToAddRows = False
            Me.tab15.AllowUserToAddRows = False
            Me.tab16.AllowUserToAddRows = False
            Me.tab19.AllowUserToAddRows = False
            Me.tab20.AllowUserToAddRows = False
            Me.tab21.AllowUserToAddRows = False

            Me.tab00.AllowUserToDeleteRows = False
            Me.tab01.AllowUserToDeleteRows = False
            Me.tab02.AllowUserToDeleteRows = False
            Me.tab12.AllowUserToDeleteRows = False
            Me.tab13.AllowUserToDeleteRows = False
            Me.tab14.AllowUserToDeleteRows = False
            Me.tab15.AllowUserToDeleteRows = False
            Me.tab16.AllowUserToDeleteRows = False
            Me.tab19.AllowUserToDeleteRows = False
            Me.tab20.AllowUserToDeleteRows = False
            Me.tab21.AllowUserToDeleteRows = False

            Me.tab00.AllowUserToResizeColumns = True
            Me.tab01.AllowUserToResizeColumns = True
            Me.tab02.AllowUserToResizeColumns = True
            Me.tab12.AllowUserToResizeColumns = True
            Me.tab13.AllowUserToResizeColumns = True
            Me.tab14.AllowUserToResizeColumns = True
            Me.tab15.AllowUserToResizeColumns = True
            Me.tab16.AllowUserToResizeColumns = True
            Me.tab19.AllowUserToResizeColumns = True
            Me.tab20.AllowUserToResizeColumns = True
            Me.tab21.AllowUserToResizeColumns = True

            Me.tab00.AllowUserToResizeRows = False
            Me.tab01.AllowUserToResizeRows = False
            Me.tab02.AllowUserToResizeRows = False
            Me.tab12.AllowUserToResizeRows = False
            Me.tab13.AllowUserToResizeRows = False
            Me.tab14.AllowUserToResizeRows = False
            Me.tab15.AllowUserToResizeRows = False
            Me.tab16.AllowUserToResizeRows = False
            Me.tab19.AllowUserToResizeRows = False
            Me.tab20.AllowUserToResizeRows = False
            Me.tab21.AllowUserToResizeRows = False

            Dim Estilo As New DataGridViewCellStyle
            ' One style object is shared by all eleven grids, so a later change to it would tint
            ' the alternating rows of every grid.
            Estilo.BackColor = Color.FromArgb(216, 228, 248)

            Me.tab00.AlternatingRowsDefaultCellStyle = Estilo
            Me.tab01.AlternatingRowsDefaultCellStyle = Estilo
            Me.tab02.AlternatingRowsDefaultCellStyle = Estilo
            Me.tab12.AlternatingRowsDefaultCellStyle = Estilo
            Me.tab13.AlternatingRowsDefaultCellStyle = Estilo
            Me.tab14.AlternatingRowsDefaultCellStyle = Estilo
            Me.tab15.AlternatingRowsDefaultCellStyle = Estilo
            Me.tab16.AlternatingRowsDefaultCellStyle = Estilo
            Me.tab19.AlternatingRowsDefaultCellStyle = Estilo
            Me.tab20.AlternatingRowsDefaultCellStyle = Estilo
            Me.tab21.AlternatingRowsDefaultCellStyle = Estilo

            Me.tab00.MultiSelect = True
            Me.tab01.MultiSelect = True
            Me.tab02.MultiSelect = True
            Me.tab12.MultiSelect = True
            Me.tab13.MultiSelect = True
            Me.tab14.MultiSelect = True
            Me.tab15.MultiSelect = True
            Me.tab16.MultiSelect = True
            Me.tab19.MultiSelect = True
            Me.tab20.MultiSelect = True
            Me.tab21.MultiSelect = True

            Me.tab00.SelectionMode = DataGridViewSelectionMode.CellSelect
            Me.tab01.SelectionMode = DataGridViewSelectionMode.CellSelect
            Me.tab02.SelectionMode = DataGridViewSelectionMode.CellSelect
            Me.tab12.SelectionMode = DataGridViewSelectionMode.CellSelect
            Me.tab13.SelectionMode = DataGridViewSelectionMode.CellSelect
            Me.tab14.SelectionMode = DataGridViewSelectionMode.CellSelect
            Me.tab15.SelectionMode = DataGridViewSelectionMode.CellSelect
            Me.tab16.SelectionMode = DataGridViewSelectionMode.CellSelect
            Me.tab19.SelectionMode = DataGridViewSelectionMode.CellSelect
            Me.tab20.SelectionMode = DataGridViewSelectionMode.CellSelect
            Me.tab21.SelectionMode = DataGridViewSelectionMode.CellSelect

            Me.tab00.RowHeadersVisible = False
            Me.tab01.RowHeadersVisible = False
            Me.tab02.RowHeadersVisible = False
            Me.tab12.RowHeadersVisible = False
            Me.tab13.RowHeadersVisible = False
            Me.tab14.RowHeadersVisible = False
            Me.tab15.RowHeadersVisible = False
            Me.tab16.RowHeadersVisible = False
            Me.tab19.RowHeadersVisible = False
            Me.tab20.RowHeadersVisible = False
            Me.tab21.RowHeadersVisible = False

            ' Widths are fitted to all cells, headers included, after binding, so they reflect the
            ' loaded data and the new header texts.
            Me.tab00.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
            Me.tab01.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
            Me.tab02.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
            Me.tab12.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
            Me.tab13.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
            Me.tab14.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
            Me.tab15.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
            Me.tab16.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
            Me.tab19.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
            Me.tab20.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
            Me.tab21.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)

            ' SelectTab takes a zero-based index, so the sixth page of the tab control is brought
            ' to the front after loading.
            Me.tab.SelectTab(5)


            ' Closing here and again in the Finally does no harm, because both check State first.
            If ConexaoSQL.State = ConnectionState.Open Then ConexaoSQL.Close()

        Catch eBD As OleDb.OleDbException
            ' A database error shows its message and closes the form.
            MsgBox("Aviso do Banco de Dados: " & eBD.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Me.Close()
        Catch Ex As Exception
            ' Any other error shows its message but leaves the form open. This covers a failed
            ' date conversion, a record or line too short to slice, or a missing grid column.
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            If ConexaoSQL.State = ConnectionState.Open Then ConexaoSQL.Close()
        End Try

    End Sub


End Class
